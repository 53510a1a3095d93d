''' <summary>
''' Exports the document of its text control to a file of the type the user chooses. Errors go up to
''' the caller.
''' </summary>
Public Class FileHandler
    Public TextControl As TXTextControl.TextControl

    Public Sub Export()
        Dim saveTypes() As TXTextControl.StreamType = {TXTextControl.StreamType.RichTextFormat, TXTextControl.StreamType.HTMLFormat, TXTextControl.StreamType.AdobePDF}
        Using dlgExport As New SaveFileDialog
            dlgExport.Filter = "Rich Text Format (*.rtf)|*.rtf|HTML (*.htm;*.html)|*.htm;*.html|Adobe PDF (*.pdf)|*.pdf"
            If dlgExport.ShowDialog() = DialogResult.OK Then
                TextControl.Save(dlgExport.FileName, saveTypes(dlgExport.FilterIndex - 1))
            End If
        End Using
    End Sub
End Class
