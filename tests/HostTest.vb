' Joins DI5_Assistant as a host does, a shown form with the control docked in it, and acts as its
' user: menus are opened and clicked by name, keys reach its text control, and the modal dialogs
' that open are answered.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class HostTest
    Implements IDisposable

    Protected ReadOnly frmHost As New Form
    Protected ReadOnly ctl As New DI5_Assistant.DI5_Assistant With {.Dock = DockStyle.Fill}
    Protected ReadOnly tx As TXTextControl.TextControl = ctl.txtCtrl

    Protected Sub New()
        frmHost.Controls.Add(ctl)
        frmHost.Show()
    End Sub

    ''' <summary>Open menus are closed first: left open, they would paint for a disposed host.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Menu()
        frmHost.Dispose()
    End Sub

    ''' <summary>Opens each menu on the path, as a user does, and returns the last item.</summary>
    Protected Function Menu(ByVal ParamArray path() As String) As ToolStripMenuItem
        Dim items As ToolStripItemCollection = ctl.Controls.OfType(Of MenuStrip)().Single().Items
        Dim item As ToolStripMenuItem = Nothing
        For Each top As ToolStripMenuItem In items
            top.HideDropDown()
        Next
        For Each name As String In path
            If item IsNot Nothing AndAlso item.Available Then item.ShowDropDown()
            item = CType(items(name), ToolStripMenuItem)
            items = item.DropDownItems
        Next
        Return item
    End Function

    Protected Sub Click(ByVal ParamArray path() As String)
        Menu(path).PerformClick()
    End Sub

    ''' <summary>A key down and up on the text control; returns whether the key was swallowed.</summary>
    Protected Function Key(ByVal keyData As Keys) As Boolean
        Dim args As New KeyEventArgs(keyData)
        Raise("OnKeyDown", args)
        Raise("OnKeyUp", New KeyEventArgs(keyData))
        Return args.Handled
    End Function

    Protected Sub Raise(ByVal name As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tx, {args})
    End Sub

    ''' <summary>A click of a mouse button right of the middle of the character at a position.</summary>
    Protected Sub MouseClick(ByVal button As MouseButtons, ByVal position As Integer)
        Dim point As Point = tx.GetPositionFromCharIndex(position)
        Raise("OnMouseUp", New MouseEventArgs(button, 1, point.X + 5, point.Y + 2, 0))
    End Sub

    ''' <summary>
    ''' Runs an action and answers, in turn, each modal form that it opens. A form beyond the answers,
    ''' or one whose answer fails, is closed so that the test fails instead of waiting.
    ''' </summary>
    Protected Shared Sub Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim answered As Integer = 0
        Dim frmLast As Form = Nothing
        Dim failure As Exception = Nothing
        Using tmrAnswer As New Timer With {.Interval = 50}
            AddHandler tmrAnswer.Tick,
                Sub()
                    Dim frmModal As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(frm) frm.Modal AndAlso frm.Visible)
                    If frmModal Is Nothing OrElse frmModal Is frmLast Then Return
                    frmLast = frmModal
                    answered += 1
                    Try
                        answers(answered - 1)(frmModal)
                    Catch ex As Exception
                        failure = ex
                        frmModal.Close()
                    End Try
                End Sub
            tmrAnswer.Start()
            action()
        End Using
        If failure IsNot Nothing Then Throw failure
        Assert.Equal(answers.Length, answered)
    End Sub

    Protected Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T AndAlso match(CType(child, T)) Then Return CType(child, T)
            Dim found As T = Find(child, match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Protected Shared Sub Press(ByVal frm As Form, ByVal caption As String)
        Find(Of Button)(frm, Function(btn) btn.Text.Replace("&", "") = caption).PerformClick()
    End Sub

    Protected Shared ReadOnly Ok As Action(Of Form) = Sub(frm) Press(frm, "OK")

    ''' <summary>Types into a dialog's first text box and presses OK.</summary>
    Protected Shared Function Typed(ByVal text As String) As Action(Of Form)
        Return Sub(frm)
                   Find(Of TextBox)(frm, Function(txt) True).Text = text
                   Press(frm, "OK")
               End Sub
    End Function

    ''' <summary>Answers a file dialog with a path and, for a save dialog, a file type.</summary>
    Protected Shared Function FileAnswer(ByVal path As String, ByVal button As String, Optional ByVal typeIndex As Integer = 0) As Action(Of Form)
        Return Sub(frm)
                   Find(Of ComboBox)(frm, Function(cbo) cbo.DropDownStyle = ComboBoxStyle.DropDownList AndAlso cbo.Items.Count > typeIndex).SelectedIndex = typeIndex
                   Find(Of ComboBox)(frm, Function(cbo) cbo.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Press(frm, button)
               End Sub
    End Function
End Class
