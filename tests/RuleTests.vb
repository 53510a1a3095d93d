' The rules that the jobs rest on, each test a fault it would catch.
Public Class RuleTests
    Inherits HostTest

    ''' <summary>
    ''' Blank input is checked in both formats: RTF and HTML that hold only whitespace must each
    ''' leave the text empty. A reload must also drop both the old text and a target placed at the
    ''' start.
    ''' </summary>
    <Fact>
    Public Sub BlankInputEmptiesTheTextAndANewDocumentLeavesNothingOfTheOld()
        ctl.prp_SetValue = "{\rtf1\ansi First\par}"
        ' The value holds only a space, a tab and a line feed, so whitespace-only input is
        ' expected to count as blank rather than be loaded as text.
        ctl.prp_SetValue = " " & vbTab & vbLf
        Assert.Equal("", tx.Text)
        ctl.prp_SetHTMLValue = "<p>First</p>"
        ctl.prp_SetHTMLValue = "   "
        Assert.Equal("", tx.Text)
        ctl.prp_SetHTMLValue = "<p>First</p>"
        ' Collapsing the selection to position 0 puts the target "old" exactly where the lookup
        ' after the reload searches again.
        tx.Select(0, 0)
        tx.DocumentTargets.Add(New TXTextControl.DocumentTarget("old"))
        ctl.prp_SetValue = "{\rtf1\ansi Second\par}"
        Assert.DoesNotContain("First", tx.Text)
        tx.Select(0, 0)
        ' With the selection at 0, GetItem must find nothing, so a target that outlived the new
        ' document fails here.
        Assert.Null(tx.DocumentTargets.GetItem())
    End Sub

    <Fact>
    Public Sub ReadOnlySwallowsKeysAndShortcutsUntilSetFalse()
        tx.Text = "text"
        tx.SelectAll()
        ' Everything is selected and the clipboard holds text, so a paste that went through would
        ' change the text and Ctrl+B would bold it. The text and Bold asserts below catch either.
        Clipboard.SetText("pasted")
        ctl.prp_Readonly = True
        Assert.True(Key(Keys.Control Or Keys.V))
        Assert.True(Key(Keys.Control Or Keys.B))
        Dim press As New KeyPressEventArgs("x"c)
        ' The typed character is routed through the key-press handler by name. Handled must be set
        ' so "x" never reaches the text.
        Raise("OnKeyPress", press)
        Assert.True(press.Handled)
        Assert.Equal("text", tx.Text)
        Assert.False(tx.Selection.Bold)
        ctl.prp_Readonly = False
        ' Once read-only is cleared, a plain A must report False, so the blocking is lifted rather
        ' than kept.
        Assert.False(Key(Keys.A))
    End Sub

    <Fact>
    Public Sub CtrlBAndCtrlUToggleTheControlsOwnState()
        tx.Text = "word"
        tx.SelectAll()
        ' Bold is set on the selection directly, yet the first Ctrl+B still leaves it True and
        ' only the second clears it. So the shortcut flips a state held apart from the selection's
        ' formatting.
        tx.Selection.Bold = True
        Key(Keys.Control Or Keys.B)
        Assert.True(tx.Selection.Bold)
        Key(Keys.Control Or Keys.B)
        Assert.False(tx.Selection.Bold)
        Key(Keys.Control Or Keys.U)
        ' Underline is expected to switch on as ThickSingleLine, not a plain single line.
        Assert.Equal(TXTextControl.FontUnderlineStyle.ThickSingleLine, tx.Selection.Underline)
        Key(Keys.Control Or Keys.U)
        Assert.Equal(TXTextControl.FontUnderlineStyle.None, tx.Selection.Underline)
    End Sub

    <Fact>
    Public Sub ListLevelsStepByTheHangingIndentWithinOneToTen()
        Dim increase() As String = {"mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_IncreaseLevel"}
        Dim decrease() As String = {"mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_DecreaseLevel"}
        tx.Text = "item"
        ' Neither level item may be enabled before the paragraph is a list.
        Assert.False(Menu(increase).Enabled Or Menu(decrease).Enabled)
        Click("mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_Bullets")
        Assert.True(Menu(increase).Enabled)
        Assert.False(Menu(decrease).Enabled)
        Dim indent As Integer = tx.Selection.ListFormat.LeftIndent
        Click(increase)
        ' Each increase adds one HangingIndent to LeftIndent: with 360 and 360, increase gives 720
        ' and decrease returns 360, back at level 1.
        Assert.Equal(indent + tx.Selection.ListFormat.HangingIndent, tx.Selection.ListFormat.LeftIndent)
        Click(decrease)
        Assert.Equal(indent, tx.Selection.ListFormat.LeftIndent)
        Assert.Equal(1, tx.Selection.ListFormat.Level)
        ' Setting level 10 directly, with no click, checks that enabling reads the current level
        ' at its upper bound.
        tx.Selection.ListFormat.Level = 10
        Assert.False(Menu(increase).Enabled)
        Assert.True(Menu(decrease).Enabled)
    End Sub

    <Fact>
    Public Sub TableItemsFollowTheTableAtTheInputPosition()
        Dim tableItems()() As String = {
            New String() {"mnuTable", "mnuTable_Insert", "mnuTable_Insert_ColumnToTheLeft"},
            New String() {"mnuTable", "mnuTable_Insert", "mnuTable_Insert_ColumnToTheRight"},
            New String() {"mnuTable", "mnuTable_Insert", "mnuTable_Insert_RowAbove"},
            New String() {"mnuTable", "mnuTable_Insert", "mnuTable_Insert_RowBelow"},
            New String() {"mnuTable", "mnuTable_Delete", "mnuTable_Delete_Table"},
            New String() {"mnuTable", "mnuTable_Delete", "mnuTable_Delete_Column"},
            New String() {"mnuTable", "mnuTable_Delete", "mnuTable_Delete_Rows"},
            New String() {"mnuTable", "mnuTable_Select", "mnuTable_Select_Table"},
            New String() {"mnuTable", "mnuTable_Select", "mnuTable_Select_Row"},
            New String() {"mnuTable", "mnuTable_Select", "mnuTable_Select_Cell"},
            New String() {"mnuTable", "mnuTable_Properties"}}
        Dim insertTable() As String = {"mnuTable", "mnuTable_Insert", "mnuTable_Insert_Table"}
        tx.Text = "text"
        ' Every table item must be off outside a table, while Insert Table stays on.
        Assert.All(tableItems, Sub(path) Assert.False(Menu(path).Enabled, path.Last()))
        Assert.False(Menu("mnuTable", "mnuTable_Split").Enabled)
        Assert.True(Menu(insertTable).Enabled)
        ' A table of 1 row by 2 columns enables the items, but Split is expected only after
        ' RowBelow makes a second row.
        tx.Tables.Add(1, 2)
        Assert.All(tableItems, Sub(path) Assert.True(Menu(path).Enabled, path.Last()))
        Assert.False(Menu("mnuTable", "mnuTable_Split").Enabled)
        Assert.False(Menu(insertTable).Enabled)
        Click("mnuTable", "mnuTable_Insert", "mnuTable_Insert_RowBelow")
        Assert.True(Menu("mnuTable", "mnuTable_Split").Enabled)
    End Sub

    <Fact>
    Public Sub UndoAndRedoCaptionsNameThePendingAction()
        tx.Text = "word"
        tx.SelectAll()
        Click("mnuEdit", "mnuEdit_Cut")
        ' The caption names the last action, and after undo the Redo caption names it.
        Assert.Equal("Undo Cut", Menu("mnuEdit", "mnuEdit_Undo").Text)
        Click("mnuEdit", "mnuEdit_Undo")
        Assert.Equal("word", tx.Text)
        Assert.Equal("Redo Cut", Menu("mnuEdit", "mnuEdit_Redo").Text)
    End Sub

    <Fact>
    Public Sub ExportErrorsAreShownNotThrown()
        ' The folder "di5-missing" is expected not to exist, so the save fails and must surface as
        ' a MessageBoxForm, closed with OK, rather than an exception from Click.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "di5-missing", "x.rtf")
        Answering(Sub() Click("mnuFile", "mnuFile_Export"), FileAnswer(path, "Save"),
                  Sub(frm)
                      Assert.Equal("MessageBoxForm", frm.GetType().Name)
                      Press(frm, "OK")
                  End Sub)
    End Sub

    <Fact>
    Public Sub CancelInTheInputBoxKeepsTheTargetName()
        tx.DocumentTargets.Add(New TXTextControl.DocumentTarget("keep"))
        Answering(Sub() Click("mnuEdit", "mnuEdit_Target"),
                  Sub(frm)
                      ' "other" is typed before Cancel, so the name must stay "keep".
                      Find(Of TextBox)(frm, Function(txt) True).Text = "other"
                      Press(frm, "Cancel")
                  End Sub)
        Assert.Equal("keep", tx.DocumentTargets.GetItem().Name)
    End Sub
End Class
