''' <summary>
''' Inserts a hyperlink, or edits the one at the input position of txMain.
''' </summary>
Public Class frmHyperlink
    Public txMain As TXTextControl.TextControl
    Private linkCurrent As TXTextControl.HypertextLink

    Private Sub frmHyperlink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On a link, its text and target are offered for editing. Elsewhere the selected text
        ' becomes the text of a new link.
        linkCurrent = txMain.HypertextLinks.GetItem()
        If linkCurrent Is Nothing Then
            txtText.Text = txMain.Selection.Text
        Else
            txtText.Text = linkCurrent.Text
            txtTarget.Text = linkCurrent.Target
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If linkCurrent Is Nothing Then
            txMain.HypertextLinks.Add(New TXTextControl.HypertextLink(txtText.Text, txtTarget.Text))
        Else
            linkCurrent.Text = txtText.Text
            linkCurrent.Target = txtTarget.Text
        End If
    End Sub

End Class
