''' <summary>
''' Adds or removes the header and the footer of tx.
''' </summary>
Public Class frmHeaderSettings
    ''' <summary>
    ''' Ticks one box for a header and one for a footer, according to whether tx has each when the
    ''' form loads. OK then adds each ticked item and removes each unticked one. tx must be assigned
    ''' before the form is shown, because the Load handler reads it.
    ''' </summary>
    Public tx As TXTextControl.TextControl

    Private Sub frmHeaderSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkHeader.Checked = tx.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header) IsNot Nothing
        chkFooter.Checked = tx.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Footer) IsNot Nothing
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ApplySetting(chkHeader, TXTextControl.HeaderFooterType.Header)
        ApplySetting(chkFooter, TXTextControl.HeaderFooterType.Footer)
    End Sub

    Private Sub ApplySetting(ByVal chkSetting As CheckBox, ByVal hfType As TXTextControl.HeaderFooterType)
        If chkSetting.Checked Then
            tx.HeadersAndFooters.Add(hfType)
        Else
            tx.HeadersAndFooters.Remove(hfType)
        End If
    End Sub

End Class
