''' <summary>
''' Asks for the number of rows and columns and inserts a table of that size into tx.
''' </summary>
Public Class frmInsertTable
    Public tx As TXTextControl.TextControl

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        tx.Tables.Add(CInt(numRows.Value), CInt(numColumns.Value))
    End Sub

End Class
