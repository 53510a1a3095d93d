''' <summary>
''' A host form with DI5_Assistant docked to fill. A file named on the command line is loaded as RTF.
''' </summary>
Module Program
    Private WithEvents ctlAssistant As DI5_Assistant.DI5_Assistant

    <STAThread()> _
    Sub Main(ByVal args() As String)
        Dim frmHost As New Form With {.Text = "DI5_Assistant", .Size = New Size(800, 600)}
        ctlAssistant = New DI5_Assistant.DI5_Assistant With {.Dock = DockStyle.Fill}
        frmHost.Controls.Add(ctlAssistant)
        ctlAssistant.prp_ShowButtonBar = True
        ctlAssistant.prp_ShowRulerBar = True
        ctlAssistant.prp_ShowStatusBar = True
        If args.Length > 0 Then ctlAssistant.prp_SetValue = IO.File.ReadAllText(args(0))
        Application.Run(frmHost)
    End Sub

    Private Sub ctlAssistant_EVT_HyperLinkClicked(ByVal sHyperText As String, ByVal sLinkTarget As String) Handles ctlAssistant.EVT_HyperLinkClicked
        MessageBox.Show(sHyperText & vbCrLf & sLinkTarget, "Hyperlink")
    End Sub
End Module
