''' <summary>
''' Wraps a rich-text editing control, txtCtrl, in a user control. A host fills it and reads it back
''' through properties that carry RTF or HTML strings. Hyperlink clicks are reported back through
''' EVT_HyperLinkClicked. Each menu's DropDownOpening handler works out which items are enabled from
''' the caret and selection at that moment, and many Click handlers then act on the item at the
''' caret, relying on that enabling having run first. The mbReadonly flag set by prp_Readonly is
''' shared with the key handlers, which swallow keystrokes while it is set. The Load handler turns
''' undo on and hands txtCtrl to FileHandler1, which the File export command uses.
''' </summary>
Public Class DI5_Assistant
    ''' <summary>
    ''' Starts True, like the button and status bar flags below. Each flag is written and read only
    ''' inside its own prp_Show... setter, so it records the last value assigned rather than the
    ''' bar's actual visibility.
    ''' </summary>
    Private mbShowRulerBar As Boolean = True
    Private mbShowButtonBar As Boolean = True
    Private mbShowStatusBar As Boolean = True
    ''' <summary>
    ''' Defaults to False. The KeyDown, KeyPress and KeyUp handlers read it and mark every key event
    ''' as handled while it is True.
    ''' </summary>
    Private mbReadonly As Boolean
    ''' <summary>
    ''' Created along with this control, but it receives txtCtrl only in the Load handler.
    ''' mnuFile_Export_Click depends on that link.
    ''' </summary>
    Private FileHandler1 As New FileHandler
    ''' <summary>
    ''' Holds the toggle state for the Ctrl+B shortcut; mbUnderline does the same for Ctrl+U. Each
    ''' shortcut flips its flag and applies the new value to the current selection. The flag is
    ''' therefore the last value this code applied, not a format read back from the text.
    ''' </summary>
    Private mbBold As Boolean = False
    Private mbItalic As Boolean = False
    Private mbUnderline As Boolean = False
    ''' <summary>
    ''' Raised with the link's visible text and its target, so the host decides what a click should
    ''' do.
    ''' </summary>
    Public Event EVT_HyperLinkClicked(ByVal sHyperText As String, ByVal sLinkTarget As String)

    ''' <summary>
    ''' Serializes the whole document into an RTF string. sReturn is passed to Save with a string
    ''' stream type, and the filled string is returned.
    ''' </summary>
    Public ReadOnly Property prp_GetValue() As String
        Get
            Dim sReturn As String
            txtCtrl.Save(sReturn, TXTextControl.StringStreamType.RichTextFormat)
            Return sReturn
        End Get
    End Property

    ''' <summary>
    ''' Same as prp_GetValue but produces HTML. It pairs with prp_SetHTMLValue for a round trip.
    ''' </summary>
    Public ReadOnly Property prp_GetHTMLValue() As String
        Get
            Dim sReturn As String
            txtCtrl.Save(sReturn, TXTextControl.StringStreamType.HTMLFormat)
            Return sReturn
        End Get
    End Property

    ''' <summary>
    ''' Replaces the whole document with RTF. ResetControl runs first, so every load starts from an
    ''' emptied control. A value that is blank after trimming, such as three spaces, gives an empty
    ''' document instead of being passed to Load as RTF.
    ''' </summary>
    Public WriteOnly Property prp_SetValue() As String
        Set(ByVal value As String)
            ResetControl()
            If value.Trim.Length = 0 Then
                txtCtrl.Text = ""
            Else
                txtCtrl.Load(value, TXTextControl.StringStreamType.RichTextFormat)
            End If

        End Set
    End Property

    ''' <summary>
    ''' HTML counterpart of prp_SetValue, with the same reset first and the same rule that a blank
    ''' or whitespace-only value yields an empty document.
    ''' </summary>
    Public WriteOnly Property prp_SetHTMLValue() As String
        Set(ByVal value As String)
            ResetControl()
            If value.Trim.Length = 0 Then
                txtCtrl.Text = ""
            Else
                txtCtrl.Load(value, TXTextControl.StringStreamType.HTMLFormat)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Attaching and showing go together. True connects ctrlBttnBar to txtCtrl and makes it
    ''' visible. False sets ButtonBar to Nothing, detaching the bar, and hides it. The ruler and
    ''' status bar setters follow the same pattern.
    ''' </summary>
    Public WriteOnly Property prp_ShowButtonBar() As Boolean
        Set(ByVal value As Boolean)
            mbShowButtonBar = value
            If mbShowButtonBar = True Then
                txtCtrl.ButtonBar = Me.ctrlBttnBar
                Me.ctrlBttnBar.Visible = True
            Else
                txtCtrl.ButtonBar = Nothing
                Me.ctrlBttnBar.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' True attaches ctrlRulerBar to txtCtrl and shows it; False detaches it and hides it.
    ''' </summary>
    Public WriteOnly Property prp_ShowRulerBar() As Boolean
        Set(ByVal value As Boolean)
            mbShowRulerBar = value
            If mbShowRulerBar Then
                txtCtrl.RulerBar = Me.ctrlRulerBar
                Me.ctrlRulerBar.Visible = True
            Else
                txtCtrl.RulerBar = Nothing
                Me.ctrlRulerBar.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' True attaches ctrlStatusBar to txtCtrl and shows it; False detaches it and hides it.
    ''' </summary>
    Public WriteOnly Property prp_ShowStatusBar() As Boolean
        Set(ByVal value As Boolean)
            mbShowStatusBar = value
            If mbShowStatusBar = True Then
                txtCtrl.StatusBar = Me.ctrlStatusBar
                Me.ctrlStatusBar.Visible = True
            Else
                txtCtrl.StatusBar = Nothing
                Me.ctrlStatusBar.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' True makes the text control read-only with undo off, and sets mbReadonly, which the key
    ''' handlers check. False clears the flag and makes the text control editable with undo on.
    ''' </summary>
    Public WriteOnly Property prp_Readonly() As Boolean

        Set(ByVal value As Boolean)
            mbReadonly = value
            If mbReadonly Then
                Me.txtCtrl.EditMode = TXTextControl.EditMode.ReadOnly
                Me.txtCtrl.AllowUndo = False
            Else
                Me.txtCtrl.EditMode = TXTextControl.EditMode.Edit
                Me.txtCtrl.AllowUndo = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Works like a command. Assigning a string writes the document out in HTML, with that string
    ''' passed as the Save target. It uses the StreamType overload of Save, not the StringStreamType
    ''' overload used by the string getters.
    ''' </summary>
    Public WriteOnly Property prp_SaveHTML() As String
        Set(ByVal value As String)
            txtCtrl.Save(value, TXTextControl.StreamType.HTMLFormat)
        End Set
    End Property
    ''' <summary>
    ''' Same command pattern as prp_SaveHTML, but the output is in the AdobePDF stream type.
    ''' </summary>
    Public WriteOnly Property prp_SavePDF() As String
        Set(ByVal value As String)
            txtCtrl.Save(value, TXTextControl.StreamType.AdobePDF)
        End Set
    End Property

    ''' <summary>
    ''' Same command pattern as prp_SaveHTML, but the output is RTF.
    ''' </summary>
    Public WriteOnly Property prp_SaveRTF() As String
        Set(ByVal value As String)
            txtCtrl.Save(value, TXTextControl.StreamType.RichTextFormat)
        End Set
    End Property


    ''' <summary>
    ''' Each assignment adds the given link to the document's hypertext links. The setter only adds;
    ''' it never removes or replaces a link.
    ''' </summary>
    Public WriteOnly Property prp_SetHyperLink() As TXTextControl.HypertextLink
        Set(ByVal value As TXTextControl.HypertextLink)
            Me.txtCtrl.HypertextLinks.Add(value)
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the menu strip only. The editing methods and the context menu keep working
    ''' either way.
    ''' </summary>
    Public WriteOnly Property prp_ShowMenuStrip() As Boolean
        Set(ByVal value As Boolean)
            Me.menuStrip1.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' Runs when the user control loads. It sets undo on and gives FileHandler1 its text control.
    ''' </summary>
    Private Sub DI5_Assistant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtCtrl.AllowUndo = True
        FileHandler1.TextControl = txtCtrl
    End Sub

    ''' <summary>
    ''' Called by both value setters before loading. It empties txtCtrl's text and contents and
    ''' repaints the control and all three bars.
    ''' </summary>
    Private Sub ResetControl()
        Me.txtCtrl.Refresh()
        Me.txtCtrl.ResetText()
        Me.txtCtrl.ResetContents()
        Me.ctrlBttnBar.Refresh()
        Me.ctrlRulerBar.Refresh()
        Me.ctrlStatusBar.Refresh()

    End Sub

    ''' <summary>
    ''' Cut, Copy and Paste are public so a host can drive editing. The Edit menu and the image
    ''' context menu call these same methods.
    ''' </summary>
    Public Sub Cut()
        '// cut the selection and store it to the clipboard
        txtCtrl.Cut()
    End Sub

    Public Sub Copy()
        '// copy the selection and store it to the clipboard
        txtCtrl.Copy()
    End Sub

    Public Sub Paste()
        '// paste the content of the clipboard
        txtCtrl.Paste()
    End Sub

    ''' <summary>
    ''' The Edit menu enables Undo and Redo from CanUndo and CanRedo each time it opens.
    ''' </summary>
    Public Sub Undo()
        txtCtrl.Undo()
    End Sub

    Public Sub Redo()
        txtCtrl.Redo()
    End Sub

    Public Sub Find()
        txtCtrl.Find()
    End Sub


    ''' <summary>
    ''' Shows the image context menu at the mouse position. Cursor.Position is in screen coordinates
    ''' and Show with Me as owner takes a point relative to this control, so PointToClient converts
    ''' between the two.
    ''' </summary>
    Private Sub txtCtrl_ImageRightClicked( _
    ByVal sender As Object, _
    ByVal e As TXTextControl.ImageEventArgs) _
    Handles txtCtrl.ImageRightClicked

        '// show the context menu
        ContextMenu_Img.Show(Me, Me.PointToClient(Cursor.Position))

    End Sub

    ''' <summary>
    ''' Passes the clicked link's text and target on to the host through the public event.
    ''' </summary>
    Private Sub txtCtrl_HypertextLinkClicked( _
   ByVal sender As Object, _
   ByVal e As TXTextControl.HypertextLinkEventArgs) _
   Handles txtCtrl.HypertextLinkClicked

        RaiseEvent EVT_HyperLinkClicked(e.HypertextLink.Text, e.HypertextLink.Target)

    End Sub

    ''' <summary>
    ''' While read-only, every key-down is marked handled and the handler exits. Otherwise only Ctrl
    ''' combinations are examined: Ctrl+B and Ctrl+U flip the stored flags and apply them, and
    ''' Ctrl+X, C, V and A call the control's clipboard and select-all methods. Any other key is
    ''' left unhandled for the control.
    ''' </summary>
    Private Sub txtCtrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCtrl.KeyDown
        If Me.mbReadonly = True Then
            e.Handled = True
            Exit Sub
        End If

        If e.Control Then
            Select Case e.KeyCode

                Case Keys.B
                    ' Example: mbBold starts False. The first Ctrl+B sets it True and bolds the
                    ' selection, and the second sets it False. The flag is shared across all
                    ' selections, so moving the caret to other text does not reset it.
                    mbBold = Not mbBold
                    txtCtrl.Selection.Bold = mbBold

                ' Underline takes a style, not a Boolean. The flag maps True to ThickSingleLine
                ' and False to None, so two presses of Ctrl+U give ThickSingleLine and then None.
                Case Keys.U
                    mbUnderline = Not mbUnderline
                    If mbUnderline Then
                        txtCtrl.Selection.Underline = TXTextControl.FontUnderlineStyle.ThickSingleLine
                    Else
                        txtCtrl.Selection.Underline = TXTextControl.FontUnderlineStyle.None
                    End If

                Case Keys.X
                    txtCtrl.Cut()

                Case Keys.C
                    txtCtrl.Copy()

                Case Keys.V
                    txtCtrl.Paste()

                Case Keys.A
                    txtCtrl.SelectAll()

            End Select
        End If


    End Sub

    ''' <summary>
    ''' Repeats the read-only guard so that character input is also marked handled, not only
    ''' key-down.
    ''' </summary>
    Private Sub txtCtrl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCtrl.KeyPress
        If Me.mbReadonly = True Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same guard for key release, which covers all three key events while read-only.
    ''' </summary>
    Private Sub txtCtrl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCtrl.KeyUp
        If Me.mbReadonly = True Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Any exception from Export is shown in a message box instead of escaping the click handler.
    ''' </summary>
    Private Sub mnuFile_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Export.Click
        Try
            FileHandler1.Export()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control Words")
        End Try
    End Sub

    ''' <summary>
    ''' Runs as the Edit menu opens, so every item reflects the caret and selection at that moment.
    ''' Cut shares CanCopy with Copy. The Undo and Redo captions add the control's name for the
    ''' pending action after the verb.
    ''' </summary>
    Private Sub mnuEdit_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.DropDownOpening
        mnuEdit_Undo.Enabled = txtCtrl.CanUndo
        mnuEdit_Redo.Enabled = txtCtrl.CanRedo
        mnuEdit_Cut.Enabled = txtCtrl.CanCopy
        mnuEdit_Copy.Enabled = txtCtrl.CanCopy
        mnuEdit_Paste.Enabled = txtCtrl.CanPaste

        mnuEdit_Undo.Text = "Undo " + txtCtrl.UndoActionName
        mnuEdit_Redo.Text = "Redo " + txtCtrl.RedoActionName
        ' The link and target lookups sit in an empty Try. A failure leaves those two items as
        ' they were without stopping the menu from opening, and the states set above are already
        ' applied.
        Try

            ' Edit Hyperlink is enabled when GetItem() finds either a hypertext link or a document
            ' link at the caret. Nothing from both means there is no link to edit.
            Me.mnuEdit_Hyperlink.Enabled = _
                txtCtrl.HypertextLinks.GetItem() IsNot Nothing OrElse _
                txtCtrl.DocumentLinks.GetItem() IsNot Nothing

            mnuEdit_Target.Enabled = _
                txtCtrl.DocumentTargets.GetItem() IsNot Nothing

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' The menu handlers below route through the public methods, so the menu, the context menu and
    ''' the host all share one path.
    ''' </summary>
    Private Sub mnuEdit_Undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Undo.Click
        Undo()
    End Sub

    Private Sub mnuEdit_Redo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Redo.Click
        Redo()
    End Sub

    Private Sub mnuEdit_Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Cut.Click
        Cut()
    End Sub

    Private Sub mnuEdit_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Copy.Click
        Copy()
    End Sub

    Private Sub mnuEdit_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Paste.Click
        Paste()
    End Sub

    Private Sub mnuEdit_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Delete.Click
        txtCtrl.Clear()
    End Sub

    Private Sub mnuEdit_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_SelectAll.Click
        txtCtrl.SelectAll()
    End Sub

    Private Sub mnuEdit_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Find.Click
        Find()
    End Sub

    Private Sub mnuEdit_Replace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Replace.Click
        txtCtrl.Replace()
    End Sub

    ''' <summary>
    ''' frmHyperlink receives txtCtrl through txMain before it opens modally. Insert Hyperlink uses
    ''' the same dialog flow.
    ''' </summary>
    Private Sub mnuEdit_Hyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Hyperlink.Click
        Try
            Dim frmLink As New frmHyperlink
            frmLink.txMain = txtCtrl
            frmLink.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control Words")
        End Try
    End Sub

    ''' <summary>
    ''' Renames the document target at the caret. The current name is placed in strTargetName and
    ''' handed to InputBox.ShowInputBox. The code takes a True result as acceptance and reads the
    ''' edited name back from the same variable before assigning it. With no target at the caret,
    ''' nothing happens.
    ''' </summary>
    Private Sub mnuEdit_Target_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Target.Click
        Try
            Dim targetExisting As TXTextControl.DocumentTarget
            Dim strTargetName As String = ""
            targetExisting = txtCtrl.DocumentTargets.GetItem()
            If Not targetExisting Is Nothing Then
                strTargetName = targetExisting.Name
                If InputBox.ShowInputBox("Enter a name for this target:", strTargetName) Then
                    targetExisting.Name = strTargetName
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control Words")
        End Try
    End Sub

    ''' <summary>
    ''' Enables Insert Hyperlink and Insert Target from each collection's CanAdd. As in
    ''' mnuEdit_Popup, errors are ignored so the menu still opens.
    ''' </summary>
    Private Sub mnuInsert_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.DropDownOpening
        Try
            Me.mnuInsert_Hyperlink.Enabled = _
                Me.txtCtrl.HypertextLinks.CanAdd
            mnuInsert_Target.Enabled = _
                Me.txtCtrl.DocumentTargets.CanAdd

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Adds a new Image object left-aligned after the current line. Any exception from Add is
    ''' discarded, so nothing is inserted and no message appears.
    ''' </summary>
    Private Sub mnuInsert_Image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert_Image.Click
        Dim imgNew As TXTextControl.Image
        imgNew = New TXTextControl.Image
        Try
            txtCtrl.Images.Add(imgNew, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.ImageInsertionMode.AfterLine)
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Inserts a text frame of preferred size 2000 by 1000, in the control's own units,
    ''' left-aligned after the current line.
    ''' </summary>
    Private Sub mnuInsert_TextFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert_TextFrame.Click
        Dim frmNew As TXTextControl.TextFrame
        Dim szPrefSize As New Size(2000, 1000)
        frmNew = New TXTextControl.TextFrame(szPrefSize)
        txtCtrl.TextFrames.Add(frmNew, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.TextFrameInsertionMode.AfterLine)
    End Sub

    ''' <summary>
    ''' Same dialog flow as mnuEdit_Hyperlink_Click.
    ''' </summary>
    Private Sub mnuInsert_Hyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert_Hyperlink.Click
        Try
            Dim frmLink As New frmHyperlink
            frmLink.txMain = txtCtrl
            frmLink.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control Words")
        End Try
    End Sub

    ''' <summary>
    ''' The name starts out empty. A DocumentTarget is created and added only if the input box
    ''' returns True. Exceptions from creating or adding it are shown in a message box.
    ''' </summary>
    Private Sub mnuInsert_Target_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert_Target.Click
        Try
            Dim strTargetName As String = ""
            If InputBox.ShowInputBox("Target Name:", strTargetName) Then
                Dim targetNew As TXTextControl.DocumentTarget
                targetNew = New TXTextControl.DocumentTarget(strTargetName)
                txtCtrl.DocumentTargets.Add(targetNew)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control Words")
        End Try
    End Sub

    Private Sub mnuInsert_PageBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert_PageBreak.Click
        ' Assigning the form-feed character to Selection.Text replaces any selected text with the
        ' break.
        txtCtrl.Selection.Text = ControlChars.FormFeed
    End Sub

    ''' <summary>
    ''' Format Image and Format Text Frame are enabled only when one is found at the caret. The
    ''' marker-lines item mirrors the current setting as a check mark. The header and footer lookups
    ''' run in an empty Try, so a failure leaves that item's Enabled unchanged.
    ''' </summary>
    Private Sub mnuFormat_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat.DropDownOpening
        mnuFormat_Image.Enabled = txtCtrl.Images.GetItem() IsNot Nothing
        mnuFormat_TextFrame.Enabled = txtCtrl.TextFrames.GetItem() IsNot Nothing
        mnuFormat_TextFrameMarkerLines.Checked = txtCtrl.TextFrameMarkerLines
        Try
            Me.mnuFormat_HeadersAndFooters.Enabled = _
            txtCtrl.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header) IsNot Nothing OrElse _
            txtCtrl.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Footer) IsNot Nothing
        Catch
        End Try
    End Sub

    Private Sub mnuFormat_Character_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_Character.Click
        txtCtrl.FontDialog()
    End Sub

    Private Sub mnuFormat_Paragraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_Paragraph.Click
        txtCtrl.ParagraphFormatDialog()
    End Sub

    Private Sub mnuFormat_Tabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_Tabs.Click
        txtCtrl.TabDialog()
    End Sub

    Private Sub mnuFormat_Styles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_Styles.Click
        txtCtrl.FormattingStylesDialog()
    End Sub

    ''' <summary>
    ''' Wraps the public HeaderAttributes method in a message box handler, since that method itself
    ''' catches nothing.
    ''' </summary>
    Private Sub mnuFormat_HeadersAndFooters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_HeadersAndFooters.Click
        Try
            Call HeaderAttributes()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TX Text Control Words")
        End Try
    End Sub

    Private Sub mnuFormat_Image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_Image.Click
        txtCtrl.ImageAttributesDialog()
    End Sub

    Private Sub mnuFormat_TextFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_TextFrame.Click
        txtCtrl.TextFrameAttributesDialog()
    End Sub

    ''' <summary>
    ''' Flips the setting. Its check mark is refreshed by mnuFormat_Popup the next time the menu
    ''' opens.
    ''' </summary>
    Private Sub mnuFormat_TextFrameMarkerLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_TextFrameMarkerLines.Click
        txtCtrl.TextFrameMarkerLines = Not txtCtrl.TextFrameMarkerLines
    End Sub

    ''' <summary>
    ''' Text color and text background share ColorDialog1, so the dialog opens with the last color
    ''' chosen. Cancel leaves the selection unchanged.
    ''' </summary>
    Private Sub mnuFormat_TextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_TextColor.Click
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtCtrl.Selection.ForeColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub mnuFormat_TextbackgroundColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_TextbackgroundColor.Click
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtCtrl.Selection.TextBackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Sets BackColor on the control itself rather than on the selection, so it affects the whole
    ''' editing area.
    ''' </summary>
    Private Sub mnuFormat_DocumentBackgroundColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_DocumentBackgroundColor.Click
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtCtrl.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Sets the level limits for the selection's list. Increase is allowed only below level 10 and
    ''' decrease only above level 1, and neither is allowed outside a list. At level 10 increase is
    ''' disabled, and at level 1 decrease is disabled, so the click handlers keep the level from 1
    ''' to 10.
    ''' </summary>
    Private Sub mnuFormat_BulletsAndNumbering_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering.DropDownOpening
        Me.mnuFormat_BulletsAndNumbering_IncreaseLevel.Enabled = _
            (Me.txtCtrl.Selection.ListFormat.Type <> TXTextControl.ListType.NoList AndAlso Me.txtCtrl.Selection.ListFormat.Level < 10)

        Me.mnuFormat_BulletsAndNumbering_DecreaseLevel.Enabled = _
            (Me.txtCtrl.Selection.ListFormat.Type <> TXTextControl.ListType.NoList AndAlso Me.txtCtrl.Selection.ListFormat.Level > 1)

    End Sub

    Private Sub mnuFormat_BulletsAndNumbering_Attributes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_Attributes.Click
        txtCtrl.ListFormatDialog()
    End Sub

    ''' <summary>
    ''' The level and the indent move together, one HangingIndent per step. For example, level 2
    ''' with LeftIndent 720 and HangingIndent 360 becomes level 3 with LeftIndent 1080. Decreasing
    ''' reverses the change.
    ''' </summary>
    Private Sub mnuFormat_BulletsAndNumbering_IncreaseLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_IncreaseLevel.Click
        txtCtrl.Selection.ListFormat.Level += 1
        txtCtrl.Selection.ListFormat.LeftIndent += txtCtrl.Selection.ListFormat.HangingIndent
    End Sub

    Private Sub mnuFormat_BulletsAndNumbering_DecreaseLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_DecreaseLevel.Click
        txtCtrl.Selection.ListFormat.Level -= 1
        txtCtrl.Selection.ListFormat.LeftIndent -= txtCtrl.Selection.ListFormat.HangingIndent
    End Sub

    ''' <summary>
    ''' Type is set to NumberedList before NumberFormat, so a plain or bulleted paragraph becomes
    ''' numbered in the chosen format. The following numbering handlers do the same.
    ''' </summary>
    Private Sub mnuFormat_BulletsAndNumbering_ArabicNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_ArabicNumbers.Click
        txtCtrl.Selection.ListFormat.Type = TXTextControl.ListType.NumberedList
        txtCtrl.Selection.ListFormat.NumberFormat = TXTextControl.NumberFormat.ArabicNumbers
    End Sub

    Private Sub mnuFormat_BulletsAndNumbering_CapitalLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_CapitalLetters.Click
        txtCtrl.Selection.ListFormat.Type = TXTextControl.ListType.NumberedList
        txtCtrl.Selection.ListFormat.NumberFormat = TXTextControl.NumberFormat.CapitalLetters
    End Sub

    Private Sub mnuFormat_BulletsAndNumbering_Letters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_Letters.Click
        txtCtrl.Selection.ListFormat.Type = TXTextControl.ListType.NumberedList
        txtCtrl.Selection.ListFormat.NumberFormat = TXTextControl.NumberFormat.Letters
    End Sub

    Private Sub mnuFormat_BulletsAndNumbering_RomanNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_RomanNumbers.Click
        txtCtrl.Selection.ListFormat.Type = TXTextControl.ListType.NumberedList
        txtCtrl.Selection.ListFormat.NumberFormat = TXTextControl.NumberFormat.RomanNumbers
    End Sub

    Private Sub mnuFormat_BulletsAndNumbering_SmallRomanNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_SmallRomanNumbers.Click
        txtCtrl.Selection.ListFormat.Type = TXTextControl.ListType.NumberedList
        txtCtrl.Selection.ListFormat.NumberFormat = TXTextControl.NumberFormat.SmallRomanNumbers
    End Sub

    ''' <summary>
    ''' Only Type changes here; any NumberFormat set earlier stays on the list format.
    ''' </summary>
    Private Sub mnuFormat_BulletsAndNumbering_Bullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormat_BulletsAndNumbering_Bullets.Click
        txtCtrl.Selection.ListFormat.Type = TXTextControl.ListType.BulletedList
    End Sub

    ''' <summary>
    ''' Properties needs a table at the caret, and Split also needs that table's CanSplit. The grid
    ''' lines check mirrors the current setting of the Tables collection.
    ''' </summary>
    Private Sub mnuTable_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable.DropDownOpening
        Dim tableCurrent As TXTextControl.Table = txtCtrl.Tables.GetItem()
        mnuTable_Properties.Enabled = tableCurrent IsNot Nothing
        mnuTable_GridLines.Checked = txtCtrl.Tables.GridLines
        If tableCurrent IsNot Nothing Then
            mnuTable_Split.Enabled = tableCurrent.CanSplit
        Else
            mnuTable_Split.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Insert Table depends only on Tables.CanAdd. The column and row items need a table at the
    ''' caret. Both column directions share Columns.CanAdd, and both row directions share
    ''' Rows.CanAdd.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert.DropDownOpening
        mnuTable_Insert_Table.Enabled = txtCtrl.Tables.CanAdd
        Dim tableCurrent As TXTextControl.Table = txtCtrl.Tables.GetItem()
        If tableCurrent Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            mnuTable_Insert_ColumnToTheLeft.Enabled = tableCurrent.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = tableCurrent.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = tableCurrent.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = tableCurrent.Rows.CanAdd
        End If
    End Sub

    ''' <summary>
    ''' frmInsertTable receives txtCtrl through tx before it opens modally.
    ''' </summary>
    Private Sub mnuTable_Insert_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_Table.Click
        Dim frmInsert As New frmInsertTable
        frmInsert.tx = txtCtrl
        frmInsert.ShowDialog()
    End Sub

    ''' <summary>
    ''' The insert handlers below use GetItem() directly. They rely on mnuTable_Insert_Popup having
    ''' disabled them when no table is at the caret.
    ''' </summary>
    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click
        txtCtrl.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click
        txtCtrl.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.After)
    End Sub

    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowAbove.Click
        ' The count of 1 inserts a single row; Before and After choose which side of the caret row
        ' it goes.
        txtCtrl.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.Before, 1)
    End Sub

    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowBelow.Click
        txtCtrl.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.After, 1)
    End Sub

    ''' <summary>
    ''' The delete items need a table at the caret. Table and column deletion are both enabled from
    ''' Columns.CanRemove, and row deletion from Rows.CanRemove.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete.DropDownOpening
        Dim tableCurrent As TXTextControl.Table = txtCtrl.Tables.GetItem()
        If tableCurrent Is Nothing Then
            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
        Else
            mnuTable_Delete_Table.Enabled = tableCurrent.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = tableCurrent.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = tableCurrent.Rows.CanRemove
        End If
    End Sub

    Private Sub mnuTable_Delete_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Table.Click
        txtCtrl.Tables.Remove()
    End Sub

    ''' <summary>
    ''' Acts on the table at the caret. It is reachable only when mnuTable_Delete_Popup found one,
    ''' and the same holds for row removal below.
    ''' </summary>
    Private Sub mnuTable_Delete_Column_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Column.Click
        txtCtrl.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Rows.Click
        txtCtrl.Tables.GetItem().Rows.Remove()
    End Sub

    ''' <summary>
    ''' Reachable only when mnuTable_Popup found a table whose CanSplit is True. Before and After
    ''' pick the side of the caret where the table is divided.
    ''' </summary>
    Private Sub mnuTable_Split_Above_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Above.Click
        txtCtrl.Tables.GetItem().Split(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Split_Below_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Below.Click
        txtCtrl.Tables.GetItem().Split(TXTextControl.TableAddPosition.After)
    End Sub

    ''' <summary>
    ''' The row and cell are looked up only inside a table that was found; otherwise they stay
    ''' Nothing and all three items are disabled. The select handlers below rely on this to call
    ''' GetItem() without checks.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select.DropDownOpening
        Dim tableCurrent As TXTextControl.Table = Nothing
        Dim rowCurrent As TXTextControl.TableRow = Nothing

        Dim cellCurrent As TXTextControl.TableCell = Nothing

        tableCurrent = txtCtrl.Tables.GetItem()
        If tableCurrent IsNot Nothing Then
            rowCurrent = tableCurrent.Rows.GetItem()
            cellCurrent = tableCurrent.Cells.GetItem()
        End If

        mnuTable_Select_Table.Enabled = tableCurrent IsNot Nothing
        mnuTable_Select_Row.Enabled = rowCurrent IsNot Nothing
        mnuTable_Select_Cell.Enabled = cellCurrent IsNot Nothing
    End Sub

    Private Sub mnuTable_Select_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Table.Click
        txtCtrl.Tables.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Row.Click
        txtCtrl.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Cell.Click
        txtCtrl.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    ''' <summary>
    ''' Toggles the Tables collection's GridLines setting. mnuTable_Popup shows the current value as
    ''' a check mark.
    ''' </summary>
    Private Sub mnuTable_GridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_GridLines.Click
        txtCtrl.Tables.GridLines = Not txtCtrl.Tables.GridLines
    End Sub

    Private Sub mnuTable_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Properties.Click
        txtCtrl.TableFormatDialog()
    End Sub

    ''' <summary>
    ''' Runs as the image context menu opens. Cut and Copy share CanCopy, and Paste uses CanPaste.
    ''' </summary>
    Private Sub ContextMenu_Images_Popup(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Img.Opening
        ContextMenu_Images_Cut.Enabled = txtCtrl.CanCopy
        ContextMenu_Images_Copy.Enabled = txtCtrl.CanCopy
        ContextMenu_Images_Paste.Enabled = txtCtrl.CanPaste
    End Sub

    Private Sub ContextMenu_Images_Cut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu_Images_Cut.Click
        Call Cut()
    End Sub

    Private Sub ContextMenu_Images_Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu_Images_Copy.Click
        Call Copy()
    End Sub

    Private Sub ContextMenu_Images_Paste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu_Images_Paste.Click
        Call Paste()
    End Sub

    Private Sub ContextMenu_Images_FormatImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu_Images_FormatImage.Click
        txtCtrl.ImageAttributesDialog()
    End Sub

    ''' <summary>
    ''' Public, so a host can open the header and footer dialog directly. frmHeaderSettings receives
    ''' txtCtrl through tx before ShowDialog. Exceptions reach the caller here, whereas the menu
    ''' path catches them.
    ''' </summary>
    Public Sub HeaderAttributes()
        Dim frmHeader As New frmHeaderSettings
        frmHeader.tx = txtCtrl
        frmHeader.ShowDialog()
    End Sub


End Class
