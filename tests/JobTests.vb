' One short test for each job of shared/jobs.md, run through DI5_Assistant as a host and its user run it.
Public Class JobTests
    Inherits HostTest

    ''' <summary>
    ''' A minimal RTF document whose plain text is "Hello World"; several tests load it through
    ''' prp_SetValue so that the read-back value and the saved files have known words to look for.
    ''' </summary>
    Private Const TwoWords As String = "{\rtf1\ansi Hello World\par}"

    ''' <summary>
    ''' Each test that reads a file back uses its own name here, and Job04 deletes its file before
    ''' exporting so that a file left from an earlier run cannot make the check pass.
    ''' </summary>
    Private Shared Function TempFile(ByVal name As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "di5-" & name)
    End Function

    <Fact>
    Public Sub Job01_RtfGoesInAndComesBack()
        ' Writing prp_SetValue loads RTF and reading prp_GetValue gives RTF again, so both words
        ' must survive and the result must begin with the RTF header.
        ctl.prp_SetValue = TwoWords
        Assert.Contains("Hello", ctl.prp_GetValue)
        Assert.Contains("World", ctl.prp_GetValue)
        Assert.StartsWith("{\rtf", ctl.prp_GetValue)
        ' VB reads curly quotes in a string as its own quotes.
        Dim marks As String = "2 €20 " & ChrW(&H201C) & "quoted" & ChrW(&H201D) & " – ø"
        ' The plain text with non-ASCII marks goes through a full RTF write and read; StartsWith
        ' rather than Equal lets the read-back text carry anything after the marks.
        tx.Text = marks
        ctl.prp_SetValue = ctl.prp_GetValue
        Assert.StartsWith(marks, tx.Text)
    End Sub

    <Fact>
    Public Sub Job02_HtmlGoesInAndComesBack()
        ' The assertions expect the heading, the list item and each part of the paragraph split at
        ' br to become one line each, with the &amp; entity read as a plain ampersand; going out,
        ' each line comes back as its own p element with the ampersand escaped again.
        ctl.prp_SetHTMLValue = "<html><body><h1>Menu</h1><ul><li>Fish &amp; chips</li></ul><div><p>Peas<br>Salt</p></div></body></html>"
        Assert.Equal("Menu" & vbLf & "Fish & chips" & vbLf & "Peas" & vbLf & "Salt", tx.Text)
        Assert.Contains("<p>Fish &amp; chips</p>", ctl.prp_GetHTMLValue)
        Assert.Contains("<p>Salt</p>", ctl.prp_GetHTMLValue)
        ' Cells of one table row are expected on one line joined by a tab, and the space between
        ' the td elements must not reach the text.
        ctl.prp_SetHTMLValue = "<table><tr><td>Fee</td> <td>3</td></tr></table>"
        Assert.Equal("Fee" & vbTab & "3", tx.Text)
    End Sub

    <Fact>
    Public Sub Job03_SavesRtfHtmlAndPdfFiles()
        ctl.prp_SetValue = TwoWords
        ' Each setter takes a path and the file is read straight after, so the write must be
        ' finished when the setter returns; the PDF can be read as text because its header and the
        ' Tj text-showing operator are plain ASCII.
        ctl.prp_SaveRTF = TempFile("save.rtf")
        ctl.prp_SaveHTML = TempFile("save.html")
        ctl.prp_SavePDF = TempFile("save.pdf")
        Assert.Contains("Hello World", IO.File.ReadAllText(TempFile("save.rtf")))
        Assert.Contains("<p>Hello World</p>", IO.File.ReadAllText(TempFile("save.html")))
        Dim pdf As String = IO.File.ReadAllText(TempFile("save.pdf"))
        Assert.StartsWith("%PDF-", pdf)
        Assert.Contains("(Hello World) Tj", pdf)
    End Sub

    <Fact>
    Public Sub Job04_ExportWritesTheChosenType()
        ctl.prp_SetValue = TwoWords
        IO.File.Delete(TempFile("export.pdf"))
        ' FileAnswer selects entry 2 of the save dialog's type list, types the path and presses
        ' Save; the %PDF- header check is what shows that this entry produced a PDF.
        Answering(Sub() Click("mnuFile", "mnuFile_Export"), FileAnswer(TempFile("export.pdf"), "Save", 2))
        Assert.StartsWith("%PDF-", IO.File.ReadAllText(TempFile("export.pdf")))
    End Sub

    <Fact>
    Public Sub Job05_BarsAndMenuStripShowAndAttach()
        ' The ruler bar starts hidden. Showing a bar must both make it visible and attach that
        ' same object to the text control, and hiding it must detach it again, leaving the text
        ' control's bar Nothing.
        Assert.False(ctl.ctrlRulerBar.Visible)
        ctl.prp_ShowRulerBar = True
        ctl.prp_ShowButtonBar = True
        ctl.prp_ShowStatusBar = True
        Assert.True(ctl.ctrlRulerBar.Visible)
        Assert.Same(ctl.ctrlRulerBar, tx.RulerBar)
        Assert.Same(ctl.ctrlBttnBar, tx.ButtonBar)
        Assert.Same(ctl.ctrlStatusBar, tx.StatusBar)
        ctl.prp_ShowButtonBar = False
        ctl.prp_ShowRulerBar = False
        ctl.prp_ShowStatusBar = False
        ctl.prp_ShowMenuStrip = False
        Assert.False(ctl.ctrlBttnBar.Visible Or ctl.ctrlRulerBar.Visible Or ctl.ctrlStatusBar.Visible)
        Assert.True(tx.ButtonBar Is Nothing AndAlso tx.RulerBar Is Nothing AndAlso tx.StatusBar Is Nothing)
        ' The menu strip is found as HostTest.Menu finds it, as the single MenuStrip among the
        ' assistant's controls.
        Assert.False(ctl.Controls.OfType(Of MenuStrip)().Single().Visible)
    End Sub

    <Fact>
    Public Sub Job06_ReadOnlySwallowsKeys()
        ctl.prp_Readonly = True
        Assert.Equal(TXTextControl.EditMode.ReadOnly, tx.EditMode)
        ' Key returns the Handled flag of the key-down arguments, so True means the read-only
        ' control swallowed the A key; switching back to editing must also leave undo allowed.
        Assert.True(Key(Keys.A))
        ctl.prp_Readonly = False
        Assert.Equal(TXTextControl.EditMode.Edit, tx.EditMode)
        Assert.True(tx.AllowUndo)
    End Sub

    <Fact>
    Public Sub Job07_LinkClickReachesTheHost()
        Dim clicked As String = Nothing
        ' Text and target are joined with "|" so that one Equal checks both; the value stays
        ' Nothing until a click lands on the link.
        AddHandler ctl.EVT_HyperLinkClicked, Sub(sHyperText, sLinkTarget) clicked = sHyperText & "|" & sLinkTarget
        tx.Text = "See "
        tx.Select(4, 0)
        ctl.prp_SetHyperLink = New TXTextControl.HypertextLink("docs", "http://example.invalid/docs")
        ' The link goes in at the caret after "See ", so "docs" spans positions 4 to 7; MouseClick
        ' aims just right of a character's left edge, so position 1 is on the "e" of "See" and
        ' misses, and position 5 is on the "o" of "docs" and hits.
        MouseClick(MouseButtons.Left, 1)
        Assert.Null(clicked)
        MouseClick(MouseButtons.Left, 5)
        Assert.Equal("docs|http://example.invalid/docs", clicked)
    End Sub

    <Fact>
    Public Sub Job08_HyperlinkIsInsertedThenEdited()
        Answering(Sub() Click("mnuInsert", "mnuInsert_Hyperlink"),
                  Sub(frm)
                      ' The dialog's boxes are reached by control name; Mark leaves the caret just
                      ' after the new link, so the second insert, which sets only the text, lands
                      ' after "site".
                      frm.Controls("txtText").Text = "site"
                      frm.Controls("txtTarget").Text = "http://a.invalid"
                      Press(frm, "OK")
                  End Sub)
        Assert.Equal("site", tx.Text)
        Answering(Sub() Click("mnuInsert", "mnuInsert_Hyperlink"),
                  Sub(frm)
                      frm.Controls("txtText").Text = " more"
                      Press(frm, "OK")
                  End Sub)
        Assert.Equal("site more", tx.Text)
        ' Position 2 lies inside "site", so Edit Hyperlink is enabled and its dialog must show the
        ' first link's target.
        tx.Select(2, 0)
        Assert.True(Menu("mnuEdit", "mnuEdit_Hyperlink").Enabled)
        Answering(Sub() Click("mnuEdit", "mnuEdit_Hyperlink"),
                  Sub(frm)
                      Assert.Equal("http://a.invalid", frm.Controls("txtTarget").Text)
                      frm.Controls("txtText").Text = "page"
                      frm.Controls("txtTarget").Text = "http://b.invalid"
                      Press(frm, "OK")
                  End Sub)
        ' Setting a link's Text rewrites its range in the document, so "site" becomes "page" while
        ' " more" stays after it.
        Assert.Equal("page more", tx.Text)
        tx.Select(2, 0)
        ' GetItem asks PartAt for the link at SelectionStart; position 2 is inside "page", so the
        ' edited link is found with its new target.
        Assert.Equal("http://b.invalid", tx.HypertextLinks.GetItem().Target)
    End Sub

    <Fact>
    Public Sub Job09_TargetIsInsertedThenRenamed()
        tx.Text = "Intro"
        tx.Select(0, 0)
        ' No target exists yet, so Edit Target starts disabled; DocumentTargetCollection.Add
        ' inserts the target with no text at the caret, and the Edit menu must then find it there.
        Assert.False(Menu("mnuEdit", "mnuEdit_Target").Enabled)
        Answering(Sub() Click("mnuInsert", "mnuInsert_Target"), Typed("start"))
        Assert.True(Menu("mnuEdit", "mnuEdit_Target").Enabled)
        Answering(Sub() Click("mnuEdit", "mnuEdit_Target"), Typed("top"))
        Assert.Equal("top", tx.DocumentTargets.GetItem().Name)
    End Sub

    <Fact>
    Public Sub Job10_ClipboardAndUndo()
        tx.Text = "alpha beta"
        ' Selecting 0 to 5 takes "alpha"; once it is cut the selection is empty, so Copy must be
        ' disabled, and pasting at the end gives " betaalpha".
        tx.Select(0, 5)
        Assert.True(Menu("mnuEdit", "mnuEdit_Cut").Enabled)
        Key(Keys.Control Or Keys.C)
        Assert.Equal("alpha", Clipboard.GetText())
        Key(Keys.Control Or Keys.X)
        Assert.Equal(" beta", tx.Text)
        Assert.False(Menu("mnuEdit", "mnuEdit_Copy").Enabled)
        tx.Select(tx.TextLength, 0)
        Key(Keys.Control Or Keys.V)
        Assert.Equal(" betaalpha", tx.Text)
        ' Undo must take back only the paste and Redo restore it; Ctrl+A then selects the whole
        ' text for Delete to clear.
        Click("mnuEdit", "mnuEdit_Undo")
        Assert.Equal(" beta", tx.Text)
        Click("mnuEdit", "mnuEdit_Redo")
        Assert.Equal(" betaalpha", tx.Text)
        Key(Keys.Control Or Keys.A)
        Assert.Equal(tx.Text, tx.SelectedText)
        Click("mnuEdit", "mnuEdit_Delete")
        Assert.Equal("", tx.Text)
    End Sub

    <Fact>
    Public Sub Job11_FindAndReplace()
        tx.Text = "one two one"
        tx.Select(0, 0)
        ' Searching "one two one" from 0 finds the first "one" at 0; calling ctl.Find again must
        ' go past that match to the second one, which starts after "one two " at 8.
        Answering(Sub() Click("mnuEdit", "mnuEdit_Find"), Typed("one"))
        Assert.Equal(0, tx.SelectionStart)
        Answering(Sub() ctl.Find(), Typed("one"))
        Assert.Equal(8, tx.SelectionStart)
        Assert.Equal("one", tx.SelectedText)
        ' Replace opens two modal forms, answered in turn with the text to find and its
        ' replacement, and both matches must be replaced.
        Answering(Sub() Click("mnuEdit", "mnuEdit_Replace"), Typed("one"), Typed("three"))
        Assert.Equal("three two three", tx.Text)
    End Sub

    <Fact>
    Public Sub Job12_CharacterFormatting()
        tx.Text = "word"
        tx.SelectAll()
        Key(Keys.Control Or Keys.B)
        Key(Keys.Control Or Keys.U)
        Assert.True(tx.Selection.Bold)
        ' The test expects Ctrl+U to give the thick single underline, not the plain one.
        Assert.Equal(TXTextControl.FontUnderlineStyle.ThickSingleLine, tx.Selection.Underline)
        Answering(Sub() Click("mnuFormat", "mnuFormat_Character"),
                  Sub(frm)
                      Find(Of CheckBox)(frm, Function(chk) chk.Text = "Strikethrough").Checked = True
                      Press(frm, "OK")
                  End Sub)
        Assert.True(tx.SelectionFont.Strikeout)
        ' The answer clicks swatch 24 of the control whose type name is BaseColorControl by
        ' invoking its protected OnClick, as Raise does for the text control; since all three
        ' colour dialogs get the same swatch, text, text background and document background must
        ' end up equal and not black.
        Dim pickColor As Action(Of Form) = Sub(frm)
                                               Dim swatches As Control = Find(Of Control)(frm, Function(c) c.GetType().Name = "BaseColorControl")
                                               GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(swatches.Controls(24), {EventArgs.Empty})
                                               Press(frm, "OK")
                                           End Sub
        Answering(Sub() Click("mnuFormat", "mnuFormat_TextColor"), pickColor)
        Answering(Sub() Click("mnuFormat", "mnuFormat_TextbackgroundColor"), pickColor)
        Answering(Sub() Click("mnuFormat", "mnuFormat_DocumentBackgroundColor"), pickColor)
        Assert.NotEqual(Color.Black.ToArgb(), tx.SelectionColor.ToArgb())
        Assert.Equal(tx.SelectionColor.ToArgb(), tx.SelectionBackColor.ToArgb())
        Assert.Equal(tx.SelectionColor.ToArgb(), tx.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Job13_ParagraphTabAndStyleDialogs()
        tx.Text = "word"
        tx.SelectAll()
        ' The paragraph and tab dialogs only need to open and close with OK; the style dialog's
        ' PropertyGrid edits a Selection, and setting Bold there must reach the selected text.
        Answering(Sub() Click("mnuFormat", "mnuFormat_Paragraph"), Ok)
        Answering(Sub() Click("mnuFormat", "mnuFormat_Tabs"), Ok)
        Answering(Sub() Click("mnuFormat", "mnuFormat_Styles"),
                  Sub(frm)
                      Dim grid As PropertyGrid = Find(Of PropertyGrid)(frm, Function(g) True)
                      CType(grid.SelectedObject, TXTextControl.Selection).Bold = True
                      Press(frm, "OK")
                  End Sub)
        Assert.True(tx.SelectionFont.Bold)
    End Sub

    <Fact>
    Public Sub Job14_BulletsAndNumbering()
        ctl.prp_SetValue = "{\rtf1\ansi item}"
        ' Roman numbers makes a numbered list and Increase Level gives level 2; switching to
        ' bullets must keep the number format.
        Click("mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_RomanNumbers")
        Assert.Equal(TXTextControl.ListType.NumberedList, tx.Selection.ListFormat.Type)
        Assert.Equal(TXTextControl.NumberFormat.RomanNumbers, tx.Selection.ListFormat.NumberFormat)
        Click("mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_IncreaseLevel")
        Assert.Equal(2, tx.Selection.ListFormat.Level)
        Click("mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_Bullets")
        Assert.Equal(TXTextControl.ListType.BulletedList, tx.Selection.ListFormat.Type)
        Assert.Equal(TXTextControl.NumberFormat.RomanNumbers, tx.Selection.ListFormat.NumberFormat)
        Answering(Sub() Click("mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_Attributes"), Ok)
        tx.Select(0, 0)
        ' Inserting "title" and a line end before "item" must give a paragraph with no list, while
        ' "item", now at 6, keeps level 2.
        tx.SelectedText = "title" & vbLf
        tx.Select(0, 0)
        Assert.Equal(TXTextControl.ListType.NoList, tx.Selection.ListFormat.Type)
        tx.Select(6, 0)
        Assert.Equal(2, tx.Selection.ListFormat.Level)
        tx.SelectAll()
        ' With everything selected, capital letters must be reported both at the title at 0 and at
        ' the item at 6.
        Click("mnuFormat", "mnuFormat_BulletsAndNumbering", "mnuFormat_BulletsAndNumbering_CapitalLetters")
        Assert.All({0, 6}, Sub(position)
                               tx.Select(position, 0)
                               Assert.Equal(TXTextControl.NumberFormat.CapitalLetters, tx.Selection.ListFormat.NumberFormat)
                           End Sub)
    End Sub

    <Fact>
    Public Sub Job15_ImageInsertFormatAndContextMenu()
        Dim path As String = TempFile("image.png")
        Using bmp As New Bitmap(4, 3)
            ' A 4 by 3 bitmap serves as the image file; ImageCollection.Add reads its size from
            ' the file and inserts one placeholder character, so "ab" grows to 3 characters.
            bmp.Save(path)
        End Using
        tx.Text = "ab"
        tx.Select(1, 0)
        ' The caret at 1 is on no image, so Format Image is disabled until the image is inserted
        ' there.
        Assert.False(Menu("mnuFormat", "mnuFormat_Image").Enabled)
        Answering(Sub() Click("mnuInsert", "mnuInsert_Image"), FileAnswer(path, "Open"))
        Assert.Equal(3, tx.TextLength)
        Assert.True(Menu("mnuFormat", "mnuFormat_Image").Enabled)
        Answering(Sub() Click("mnuFormat", "mnuFormat_Image"), Ok)
        tx.Select(0, 0)
        ' A right click at position 1 hits the placeholder between "a" and "b" and must open the
        ' image context menu with Copy enabled.
        MouseClick(MouseButtons.Right, 1)
        Assert.True(ctl.ContextMenu_Img.Visible)
        Assert.True(ctl.ContextMenu_Images_Copy.Enabled)
        Answering(Sub() ctl.ContextMenu_Images_FormatImage.PerformClick(), Ok)
        ' Cutting removes the placeholder and leaves "ab"; after pasting, GetItem must find an
        ' image with the file name and size read at insertion.
        ctl.ContextMenu_Images_Cut.PerformClick()
        Assert.Equal("ab", tx.Text)
        Click("mnuEdit", "mnuEdit_Paste")
        Assert.Equal(path, tx.Images.GetItem().FileName)
        Assert.Equal(New Size(4, 3), tx.Images.GetItem().Size)
    End Sub

    <Fact>
    Public Sub Job16_TextFrames()
        ' Format Text Frame stays disabled until a frame exists; the inserted frame must have the
        ' size asserted.
        Assert.False(Menu("mnuFormat", "mnuFormat_TextFrame").Enabled)
        Click("mnuInsert", "mnuInsert_TextFrame")
        Assert.Equal(New Size(2000, 1000), tx.TextFrames.GetItem().Size)
        Assert.True(Menu("mnuFormat", "mnuFormat_TextFrame").Enabled)
        Answering(Sub() Click("mnuFormat", "mnuFormat_TextFrame"), Ok)
        ' One click must turn off both the control's marker lines and the menu's check mark.
        Click("mnuFormat", "mnuFormat_TextFrameMarkerLines")
        Assert.False(tx.TextFrameMarkerLines)
        Assert.False(Menu("mnuFormat", "mnuFormat_TextFrameMarkerLines").Checked)
    End Sub

    <Fact>
    Public Sub Job17_PageBreak()
        tx.Text = "ab"
        tx.Select(1, 0)
        Click("mnuInsert", "mnuInsert_PageBreak")
        ' The page break is a form feed character in the text, is written to RTF as the \page
        ' control word, and must read back as a form feed.
        Assert.Equal("a" & ControlChars.FormFeed & "b", tx.Text)
        Assert.Contains("a\page b", ctl.prp_GetValue)
        ctl.prp_SetValue = ctl.prp_GetValue
        Assert.StartsWith("a" & ControlChars.FormFeed & "b", tx.Text)
    End Sub

    <Fact>
    Public Sub Job18_HeadersAndFooters()
        ' Format Headers and Footers starts disabled, so the header dialog is opened through
        ' ctl.HeaderAttributes; checking chkHeader must enable the menu item and unchecking it
        ' there must disable it again.
        Assert.False(Menu("mnuFormat", "mnuFormat_HeadersAndFooters").Enabled)
        Answering(Sub() ctl.HeaderAttributes(),
                  Sub(frm)
                      CType(frm.Controls("chkHeader"), CheckBox).Checked = True
                      Press(frm, "OK")
                  End Sub)
        Assert.True(Menu("mnuFormat", "mnuFormat_HeadersAndFooters").Enabled)
        Answering(Sub() Click("mnuFormat", "mnuFormat_HeadersAndFooters"),
                  Sub(frm)
                      CType(frm.Controls("chkHeader"), CheckBox).Checked = False
                      Press(frm, "OK")
                  End Sub)
        Assert.False(Menu("mnuFormat", "mnuFormat_HeadersAndFooters").Enabled)
    End Sub

    <Fact>
    Public Sub Job19_Tables()
        Answering(Sub() Click("mnuTable", "mnuTable_Insert", "mnuTable_Insert_Table"),
                  Sub(frm)
                      frm.Controls("numRows").Text = "3"
                      frm.Controls("numColumns").Text = "2"
                      Press(frm, "OK")
                  End Sub)
        ' In the text each table row is its cells joined by a tab and ended by a line feed, so 3
        ' rows of 2 empty cells read as tab and line feed three times.
        Assert.Equal(vbTab & vbLf & vbTab & vbLf & vbTab & vbLf, tx.Text)
        Key(Keys.Tab)
        Key(Keys.Tab)
        ' Tab must move between cells instead of typing: from 0 the second Tab reaches 2, the
        ' first cell of row 2, and two Shift+Tab return to 0 with the text unchanged.
        Assert.Equal(2, tx.SelectionStart)
        Key(Keys.Shift Or Keys.Tab)
        Key(Keys.Shift Or Keys.Tab)
        Assert.Equal(0, tx.SelectionStart)
        Assert.Equal(vbTab & vbLf & vbTab & vbLf & vbTab & vbLf, tx.Text)
        tx.SelectedText = "A1"
        Click("mnuTable", "mnuTable_Insert", "mnuTable_Insert_ColumnToTheRight")
        Assert.Equal("A1" & vbTab & vbTab & vbLf & vbTab & vbTab & vbLf & vbTab & vbTab & vbLf, tx.Text)
        Click("mnuTable", "mnuTable_Insert", "mnuTable_Insert_RowBelow")
        ' After a column and a row are added, the caret in the last cell makes Delete Column drop
        ' the added column and Delete Rows the added row, leaving three rows of two cells with
        ' "A1" kept.
        tx.Select(tx.TextLength - 1, 0)
        Click("mnuTable", "mnuTable_Delete", "mnuTable_Delete_Column")
        Click("mnuTable", "mnuTable_Delete", "mnuTable_Delete_Rows")
        Assert.Equal("A1" & vbTab & vbLf & vbTab & vbLf & vbTab & vbLf, tx.Text)
        tx.Select(0, 0)
        Click("mnuTable", "mnuTable_Select", "mnuTable_Select_Cell")
        ' Select Cell from 0 must select only "A1", and Select Table the whole text, since the
        ' table is all of it.
        Assert.Equal("A1", tx.SelectedText)
        Click("mnuTable", "mnuTable_Select", "mnuTable_Select_Table")
        Assert.Equal(tx.Text, tx.SelectedText)
        tx.Select(0, 0)
        Click("mnuTable", "mnuTable_Split", "mnuTable_Split_Below")
        ' Splitting below the first row puts an empty line between it and the rest, so deleting
        ' the table at 0 must remove only that first row and leave the empty line and the second
        ' table.
        Assert.Equal("A1" & vbTab & vbLf & vbLf & vbTab & vbLf & vbTab & vbLf, tx.Text)
        Click("mnuTable", "mnuTable_GridLines")
        Assert.False(Menu("mnuTable", "mnuTable_GridLines").Checked)
        tx.Select(0, 0)
        Answering(Sub() Click("mnuTable", "mnuTable_Properties"), Ok)
        Click("mnuTable", "mnuTable_Delete", "mnuTable_Delete_Table")
        Assert.Equal(vbLf & vbTab & vbLf & vbTab & vbLf, tx.Text)
    End Sub
End Class
