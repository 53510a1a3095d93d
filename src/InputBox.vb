''' <summary>
''' A small modal dialog that asks for one value.
''' </summary>
Public Class InputBox

    ''' <summary>
    ''' OK writes the text back into value and returns True. Cancel returns False and leaves value
    ''' as it was.
    ''' </summary>
    Public Shared Function ShowInputBox(ByVal prompt As String, ByRef value As String) As Boolean
        Using frmInput As New InputBox
            frmInput.lblPrompt.Text = prompt
            frmInput.txtValue.Text = value
            If frmInput.ShowDialog() <> DialogResult.OK Then Return False
            value = frmInput.txtValue.Text
            Return True
        End Using
    End Function

End Class
