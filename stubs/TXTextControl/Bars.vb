' Stand-in for the commercial TXTextControl library: the button, ruler and status bars.

''' <summary>Bold, italic and underline buttons that act on the attached text control's selection.</summary>
Public Class ButtonBar
    Inherits ToolStrip

    Friend TextControl As TextControl

    Public Sub New()
        MyBase.New()
        For Each style As FontStyle In {FontStyle.Bold, FontStyle.Italic, FontStyle.Underline}
            Dim button As New ToolStripButton(style.ToString().Substring(0, 1)) With {.Font = New Font(Font, style), .Tag = style}
            AddHandler button.Click, AddressOf Button_Click
            Items.Add(button)
        Next
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        If TextControl Is Nothing Then Return
        Dim style As FontStyle = CType(CType(sender, ToolStripItem).Tag, FontStyle)
        TextControl.SetFontStyle(style, Not TextControl.HasFontStyle(style))
    End Sub
End Class

''' <summary>A strip with an inch scale.</summary>
Public Class RulerBar
    Inherits Control

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim eighth As Single = e.Graphics.DpiX / 8
        For tick As Integer = 1 To CInt(Width / eighth)
            Dim x As Single = tick * eighth
            If tick Mod 8 = 0 Then
                e.Graphics.DrawString(CStr(tick \ 8), Font, SystemBrushes.ControlText, x - 4, 0)
            Else
                e.Graphics.DrawLine(SystemPens.ControlText, x, Height - If(tick Mod 4 = 0, 8, 4), x, Height)
            End If
        Next
    End Sub
End Class

''' <summary>Shows the line and column of the attached text control's input position.</summary>
Public Class StatusBar
    Inherits StatusStrip

    Private ReadOnly mPosition As New ToolStripStatusLabel

    Public Sub New()
        Items.Add(mPosition)
    End Sub

    Friend Sub ShowPosition(ByVal line As Integer, ByVal column As Integer)
        mPosition.Text = "Line " & line & ", Column " & column
    End Sub
End Class
