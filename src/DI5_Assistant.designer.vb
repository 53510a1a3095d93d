<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DI5_Assistant
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DI5_Assistant))
        Me.ctrlBttnBar = New TXTextControl.ButtonBar
        Me.ctrlRulerBar = New TXTextControl.RulerBar
        Me.ctrlStatusBar = New TXTextControl.StatusBar
        Me.txtCtrl = New TXTextControl.TextControl
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile_PageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_PrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Undo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Redo = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit_Cut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Paste = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_SelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit_Find = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Replace = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem16 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit_Hyperlink = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit_Target = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsert_Image = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert_TextFrame = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsert_Hyperlink = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert_Target = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem17 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsert_PageBreak = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_Character = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_Paragraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_Tabs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_Attributes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_IncreaseLevel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_DecreaseLevel = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem28 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFormat_BulletsAndNumbering_ArabicNumbers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_CapitalLetters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_Letters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_RomanNumbers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_SmallRomanNumbers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_BulletsAndNumbering_Bullets = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_Styles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_HeadersAndFooters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_Image = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_TextFrame = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_TextFrameMarkerLines = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem20 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFormat_TextColor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_TextbackgroundColor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFormat_DocumentBackgroundColor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Insert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Insert_Table = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem21 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTable_Insert_ColumnToTheLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Insert_ColumnToTheRight = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem24 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTable_Insert_RowAbove = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Insert_RowBelow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Delete_Table = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Delete_Column = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Delete_Rows = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Split = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Split_Above = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Split_Below = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Select = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Select_Table = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Select_Row = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Select_Cell = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_GridLines = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTable_Properties = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ContextMenu_Img = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenu_Images_Cut = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenu_Images_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenu_Images_Paste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ContextMenu_Images_FormatImage = New System.Windows.Forms.ToolStripMenuItem
        Me.menuStrip1.SuspendLayout()
        Me.ContextMenu_Img.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlBttnBar
        '
        Me.ctrlBttnBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlBttnBar.Location = New System.Drawing.Point(0, 24)
        Me.ctrlBttnBar.Name = "ctrlBttnBar"
        Me.ctrlBttnBar.Size = New System.Drawing.Size(420, 28)
        Me.ctrlBttnBar.TabIndex = 0
        '
        'ctrlRulerBar
        '
        Me.ctrlRulerBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlRulerBar.Location = New System.Drawing.Point(0, 52)
        Me.ctrlRulerBar.Name = "ctrlRulerBar"
        Me.ctrlRulerBar.Size = New System.Drawing.Size(420, 25)
        Me.ctrlRulerBar.TabIndex = 1
        Me.ctrlRulerBar.Visible = False
        '
        'ctrlStatusBar
        '
        Me.ctrlStatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ctrlStatusBar.Location = New System.Drawing.Point(0, 423)
        Me.ctrlStatusBar.Name = "ctrlStatusBar"
        Me.ctrlStatusBar.Size = New System.Drawing.Size(420, 19)
        Me.ctrlStatusBar.TabIndex = 3
        '
        'txtCtrl
        '
        Me.txtCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCtrl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtCtrl.Location = New System.Drawing.Point(0, 77)
        Me.txtCtrl.Name = "txtCtrl"
        Me.txtCtrl.PageMargins.Bottom = 79
        Me.txtCtrl.PageMargins.Left = 79
        Me.txtCtrl.PageMargins.Right = 79
        Me.txtCtrl.PageMargins.Top = 79
        Me.txtCtrl.Size = New System.Drawing.Size(420, 346)
        Me.txtCtrl.TabIndex = 4
        '
        'menuStrip1
        '
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuInsert, Me.mnuFormat, Me.mnuTable})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(420, 24)
        Me.menuStrip1.TabIndex = 5
        Me.menuStrip1.Text = "menuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItem1, Me.mnuFile_Export, Me.menuItem6, Me.mnuFile_PageSetup, Me.mnuFile_PrintPreview, Me.mnuFile_Print, Me.menuItem10})
        Me.mnuFile.MergeIndex = 0
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        Me.mnuFile.Visible = False
        '
        'toolStripMenuItem1
        '
        Me.toolStripMenuItem1.Name = "toolStripMenuItem1"
        Me.toolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFile_Export
        '
        Me.mnuFile_Export.MergeIndex = 3
        Me.mnuFile_Export.Name = "mnuFile_Export"
        Me.mnuFile_Export.Size = New System.Drawing.Size(152, 22)
        Me.mnuFile_Export.Text = "&Export..."
        '
        'menuItem6
        '
        Me.menuItem6.MergeIndex = 4
        Me.menuItem6.Name = "menuItem6"
        Me.menuItem6.Size = New System.Drawing.Size(149, 6)
        Me.menuItem6.Visible = False
        '
        'mnuFile_PageSetup
        '
        Me.mnuFile_PageSetup.MergeIndex = 5
        Me.mnuFile_PageSetup.Name = "mnuFile_PageSetup"
        Me.mnuFile_PageSetup.Size = New System.Drawing.Size(152, 22)
        Me.mnuFile_PageSetup.Text = "Page Se&tup..."
        Me.mnuFile_PageSetup.Visible = False
        '
        'mnuFile_PrintPreview
        '
        Me.mnuFile_PrintPreview.Image = CType(resources.GetObject("mnuFile_PrintPreview.Image"), System.Drawing.Image)
        Me.mnuFile_PrintPreview.MergeIndex = 6
        Me.mnuFile_PrintPreview.Name = "mnuFile_PrintPreview"
        Me.mnuFile_PrintPreview.Size = New System.Drawing.Size(152, 22)
        Me.mnuFile_PrintPreview.Text = "Print Pre&view..."
        Me.mnuFile_PrintPreview.Visible = False
        '
        'mnuFile_Print
        '
        Me.mnuFile_Print.Image = CType(resources.GetObject("mnuFile_Print.Image"), System.Drawing.Image)
        Me.mnuFile_Print.MergeIndex = 7
        Me.mnuFile_Print.Name = "mnuFile_Print"
        Me.mnuFile_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuFile_Print.Size = New System.Drawing.Size(152, 22)
        Me.mnuFile_Print.Text = "&Print..."
        Me.mnuFile_Print.Visible = False
        '
        'menuItem10
        '
        Me.menuItem10.MergeIndex = 8
        Me.menuItem10.Name = "menuItem10"
        Me.menuItem10.Size = New System.Drawing.Size(149, 6)
        Me.menuItem10.Visible = False
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEdit_Undo, Me.mnuEdit_Redo, Me.menuItem4, Me.mnuEdit_Cut, Me.mnuEdit_Copy, Me.mnuEdit_Paste, Me.menuItem9, Me.mnuEdit_Delete, Me.mnuEdit_SelectAll, Me.menuItem13, Me.mnuEdit_Find, Me.mnuEdit_Replace, Me.menuItem16, Me.mnuEdit_Hyperlink, Me.mnuEdit_Target})
        Me.mnuEdit.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuEdit.MergeIndex = 1
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(37, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEdit_Undo
        '
        Me.mnuEdit_Undo.Image = CType(resources.GetObject("mnuEdit_Undo.Image"), System.Drawing.Image)
        Me.mnuEdit_Undo.MergeIndex = 0
        Me.mnuEdit_Undo.Name = "mnuEdit_Undo"
        Me.mnuEdit_Undo.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Undo.Text = "&Undo"
        '
        'mnuEdit_Redo
        '
        Me.mnuEdit_Redo.Image = CType(resources.GetObject("mnuEdit_Redo.Image"), System.Drawing.Image)
        Me.mnuEdit_Redo.MergeIndex = 1
        Me.mnuEdit_Redo.Name = "mnuEdit_Redo"
        Me.mnuEdit_Redo.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Redo.Text = "&Redo"
        '
        'menuItem4
        '
        Me.menuItem4.MergeIndex = 2
        Me.menuItem4.Name = "menuItem4"
        Me.menuItem4.Size = New System.Drawing.Size(164, 6)
        '
        'mnuEdit_Cut
        '
        Me.mnuEdit_Cut.Image = CType(resources.GetObject("mnuEdit_Cut.Image"), System.Drawing.Image)
        Me.mnuEdit_Cut.MergeIndex = 3
        Me.mnuEdit_Cut.Name = "mnuEdit_Cut"
        Me.mnuEdit_Cut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuEdit_Cut.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Cut.Text = "Cu&t"
        '
        'mnuEdit_Copy
        '
        Me.mnuEdit_Copy.Image = CType(resources.GetObject("mnuEdit_Copy.Image"), System.Drawing.Image)
        Me.mnuEdit_Copy.MergeIndex = 4
        Me.mnuEdit_Copy.Name = "mnuEdit_Copy"
        Me.mnuEdit_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuEdit_Copy.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Copy.Text = "&Copy"
        '
        'mnuEdit_Paste
        '
        Me.mnuEdit_Paste.Image = CType(resources.GetObject("mnuEdit_Paste.Image"), System.Drawing.Image)
        Me.mnuEdit_Paste.MergeIndex = 5
        Me.mnuEdit_Paste.Name = "mnuEdit_Paste"
        Me.mnuEdit_Paste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuEdit_Paste.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Paste.Text = "&Paste"
        '
        'menuItem9
        '
        Me.menuItem9.MergeIndex = 6
        Me.menuItem9.Name = "menuItem9"
        Me.menuItem9.Size = New System.Drawing.Size(164, 6)
        '
        'mnuEdit_Delete
        '
        Me.mnuEdit_Delete.Image = CType(resources.GetObject("mnuEdit_Delete.Image"), System.Drawing.Image)
        Me.mnuEdit_Delete.MergeIndex = 7
        Me.mnuEdit_Delete.Name = "mnuEdit_Delete"
        Me.mnuEdit_Delete.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Delete.Text = "&Delete"
        '
        'mnuEdit_SelectAll
        '
        Me.mnuEdit_SelectAll.MergeIndex = 8
        Me.mnuEdit_SelectAll.Name = "mnuEdit_SelectAll"
        Me.mnuEdit_SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuEdit_SelectAll.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_SelectAll.Text = "&Select All"
        '
        'menuItem13
        '
        Me.menuItem13.MergeIndex = 9
        Me.menuItem13.Name = "menuItem13"
        Me.menuItem13.Size = New System.Drawing.Size(164, 6)
        '
        'mnuEdit_Find
        '
        Me.mnuEdit_Find.Image = CType(resources.GetObject("mnuEdit_Find.Image"), System.Drawing.Image)
        Me.mnuEdit_Find.MergeIndex = 10
        Me.mnuEdit_Find.Name = "mnuEdit_Find"
        Me.mnuEdit_Find.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuEdit_Find.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Find.Text = "&Find"
        '
        'mnuEdit_Replace
        '
        Me.mnuEdit_Replace.Image = CType(resources.GetObject("mnuEdit_Replace.Image"), System.Drawing.Image)
        Me.mnuEdit_Replace.MergeIndex = 11
        Me.mnuEdit_Replace.Name = "mnuEdit_Replace"
        Me.mnuEdit_Replace.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuEdit_Replace.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Replace.Text = "&Replace"
        '
        'menuItem16
        '
        Me.menuItem16.MergeIndex = 12
        Me.menuItem16.Name = "menuItem16"
        Me.menuItem16.Size = New System.Drawing.Size(164, 6)
        '
        'mnuEdit_Hyperlink
        '
        Me.mnuEdit_Hyperlink.MergeIndex = 13
        Me.mnuEdit_Hyperlink.Name = "mnuEdit_Hyperlink"
        Me.mnuEdit_Hyperlink.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuEdit_Hyperlink.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Hyperlink.Text = "H&yperlink..."
        '
        'mnuEdit_Target
        '
        Me.mnuEdit_Target.MergeIndex = 14
        Me.mnuEdit_Target.Name = "mnuEdit_Target"
        Me.mnuEdit_Target.Size = New System.Drawing.Size(167, 22)
        Me.mnuEdit_Target.Text = "T&arget..."
        '
        'mnuInsert
        '
        Me.mnuInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuItem3, Me.mnuInsert_Image, Me.mnuInsert_TextFrame, Me.menuItem11, Me.mnuInsert_Hyperlink, Me.mnuInsert_Target, Me.menuItem17, Me.mnuInsert_PageBreak})
        Me.mnuInsert.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuInsert.MergeIndex = 3
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(48, 20)
        Me.mnuInsert.Text = "&Insert"
        '
        'menuItem3
        '
        Me.menuItem3.MergeIndex = 1
        Me.menuItem3.Name = "menuItem3"
        Me.menuItem3.Size = New System.Drawing.Size(127, 6)
        '
        'mnuInsert_Image
        '
        Me.mnuInsert_Image.MergeIndex = 2
        Me.mnuInsert_Image.Name = "mnuInsert_Image"
        Me.mnuInsert_Image.Size = New System.Drawing.Size(130, 22)
        Me.mnuInsert_Image.Text = "&Image..."
        '
        'mnuInsert_TextFrame
        '
        Me.mnuInsert_TextFrame.MergeIndex = 3
        Me.mnuInsert_TextFrame.Name = "mnuInsert_TextFrame"
        Me.mnuInsert_TextFrame.Size = New System.Drawing.Size(130, 22)
        Me.mnuInsert_TextFrame.Text = "Te&xt Frame"
        '
        'menuItem11
        '
        Me.menuItem11.MergeIndex = 4
        Me.menuItem11.Name = "menuItem11"
        Me.menuItem11.Size = New System.Drawing.Size(127, 6)
        '
        'mnuInsert_Hyperlink
        '
        Me.mnuInsert_Hyperlink.MergeIndex = 5
        Me.mnuInsert_Hyperlink.Name = "mnuInsert_Hyperlink"
        Me.mnuInsert_Hyperlink.Size = New System.Drawing.Size(130, 22)
        Me.mnuInsert_Hyperlink.Text = "&Hyperlink..."
        '
        'mnuInsert_Target
        '
        Me.mnuInsert_Target.MergeIndex = 6
        Me.mnuInsert_Target.Name = "mnuInsert_Target"
        Me.mnuInsert_Target.Size = New System.Drawing.Size(130, 22)
        Me.mnuInsert_Target.Text = "&Target..."
        '
        'menuItem17
        '
        Me.menuItem17.MergeIndex = 7
        Me.menuItem17.Name = "menuItem17"
        Me.menuItem17.Size = New System.Drawing.Size(127, 6)
        '
        'mnuInsert_PageBreak
        '
        Me.mnuInsert_PageBreak.MergeIndex = 8
        Me.mnuInsert_PageBreak.Name = "mnuInsert_PageBreak"
        Me.mnuInsert_PageBreak.Size = New System.Drawing.Size(130, 22)
        Me.mnuInsert_PageBreak.Text = "&Page Break"
        '
        'mnuFormat
        '
        Me.mnuFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFormat_Character, Me.mnuFormat_Paragraph, Me.mnuFormat_Tabs, Me.mnuFormat_BulletsAndNumbering, Me.mnuFormat_Styles, Me.mnuFormat_HeadersAndFooters, Me.mnuFormat_Image, Me.mnuFormat_TextFrame, Me.mnuFormat_TextFrameMarkerLines, Me.menuItem20, Me.mnuFormat_TextColor, Me.mnuFormat_TextbackgroundColor, Me.mnuFormat_DocumentBackgroundColor})
        Me.mnuFormat.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuFormat.MergeIndex = 4
        Me.mnuFormat.Name = "mnuFormat"
        Me.mnuFormat.Size = New System.Drawing.Size(53, 20)
        Me.mnuFormat.Text = "For&mat"
        '
        'mnuFormat_Character
        '
        Me.mnuFormat_Character.MergeIndex = 0
        Me.mnuFormat_Character.Name = "mnuFormat_Character"
        Me.mnuFormat_Character.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_Character.Text = "&Character..."
        '
        'mnuFormat_Paragraph
        '
        Me.mnuFormat_Paragraph.MergeIndex = 1
        Me.mnuFormat_Paragraph.Name = "mnuFormat_Paragraph"
        Me.mnuFormat_Paragraph.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_Paragraph.Text = "&Paragraph..."
        '
        'mnuFormat_Tabs
        '
        Me.mnuFormat_Tabs.MergeIndex = 2
        Me.mnuFormat_Tabs.Name = "mnuFormat_Tabs"
        Me.mnuFormat_Tabs.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_Tabs.Text = "&Tabs..."
        '
        'mnuFormat_BulletsAndNumbering
        '
        Me.mnuFormat_BulletsAndNumbering.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFormat_BulletsAndNumbering_Attributes, Me.mnuFormat_BulletsAndNumbering_IncreaseLevel, Me.mnuFormat_BulletsAndNumbering_DecreaseLevel, Me.menuItem28, Me.mnuFormat_BulletsAndNumbering_ArabicNumbers, Me.mnuFormat_BulletsAndNumbering_CapitalLetters, Me.mnuFormat_BulletsAndNumbering_Letters, Me.mnuFormat_BulletsAndNumbering_RomanNumbers, Me.mnuFormat_BulletsAndNumbering_SmallRomanNumbers, Me.mnuFormat_BulletsAndNumbering_Bullets})
        Me.mnuFormat_BulletsAndNumbering.MergeIndex = 3
        Me.mnuFormat_BulletsAndNumbering.Name = "mnuFormat_BulletsAndNumbering"
        Me.mnuFormat_BulletsAndNumbering.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_BulletsAndNumbering.Text = "Bullets And &Numbering"
        '
        'mnuFormat_BulletsAndNumbering_Attributes
        '
        Me.mnuFormat_BulletsAndNumbering_Attributes.MergeIndex = 0
        Me.mnuFormat_BulletsAndNumbering_Attributes.Name = "mnuFormat_BulletsAndNumbering_Attributes"
        Me.mnuFormat_BulletsAndNumbering_Attributes.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_Attributes.Text = "&Attributes..."
        '
        'mnuFormat_BulletsAndNumbering_IncreaseLevel
        '
        Me.mnuFormat_BulletsAndNumbering_IncreaseLevel.MergeIndex = 1
        Me.mnuFormat_BulletsAndNumbering_IncreaseLevel.Name = "mnuFormat_BulletsAndNumbering_IncreaseLevel"
        Me.mnuFormat_BulletsAndNumbering_IncreaseLevel.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_IncreaseLevel.Text = "&Increase Level"
        '
        'mnuFormat_BulletsAndNumbering_DecreaseLevel
        '
        Me.mnuFormat_BulletsAndNumbering_DecreaseLevel.MergeIndex = 2
        Me.mnuFormat_BulletsAndNumbering_DecreaseLevel.Name = "mnuFormat_BulletsAndNumbering_DecreaseLevel"
        Me.mnuFormat_BulletsAndNumbering_DecreaseLevel.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_DecreaseLevel.Text = "&Decrease Level"
        '
        'menuItem28
        '
        Me.menuItem28.MergeIndex = 3
        Me.menuItem28.Name = "menuItem28"
        Me.menuItem28.Size = New System.Drawing.Size(144, 6)
        '
        'mnuFormat_BulletsAndNumbering_ArabicNumbers
        '
        Me.mnuFormat_BulletsAndNumbering_ArabicNumbers.MergeIndex = 4
        Me.mnuFormat_BulletsAndNumbering_ArabicNumbers.Name = "mnuFormat_BulletsAndNumbering_ArabicNumbers"
        Me.mnuFormat_BulletsAndNumbering_ArabicNumbers.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_ArabicNumbers.Text = "&1, 2, 3"
        '
        'mnuFormat_BulletsAndNumbering_CapitalLetters
        '
        Me.mnuFormat_BulletsAndNumbering_CapitalLetters.MergeIndex = 5
        Me.mnuFormat_BulletsAndNumbering_CapitalLetters.Name = "mnuFormat_BulletsAndNumbering_CapitalLetters"
        Me.mnuFormat_BulletsAndNumbering_CapitalLetters.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_CapitalLetters.Text = "A, &B, C"
        '
        'mnuFormat_BulletsAndNumbering_Letters
        '
        Me.mnuFormat_BulletsAndNumbering_Letters.MergeIndex = 6
        Me.mnuFormat_BulletsAndNumbering_Letters.Name = "mnuFormat_BulletsAndNumbering_Letters"
        Me.mnuFormat_BulletsAndNumbering_Letters.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_Letters.Text = "a, b, &c"
        '
        'mnuFormat_BulletsAndNumbering_RomanNumbers
        '
        Me.mnuFormat_BulletsAndNumbering_RomanNumbers.MergeIndex = 7
        Me.mnuFormat_BulletsAndNumbering_RomanNumbers.Name = "mnuFormat_BulletsAndNumbering_RomanNumbers"
        Me.mnuFormat_BulletsAndNumbering_RomanNumbers.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_RomanNumbers.Text = "&I, II, III, IV"
        '
        'mnuFormat_BulletsAndNumbering_SmallRomanNumbers
        '
        Me.mnuFormat_BulletsAndNumbering_SmallRomanNumbers.MergeIndex = 8
        Me.mnuFormat_BulletsAndNumbering_SmallRomanNumbers.Name = "mnuFormat_BulletsAndNumbering_SmallRomanNumbers"
        Me.mnuFormat_BulletsAndNumbering_SmallRomanNumbers.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_SmallRomanNumbers.Text = "i, ii, iii, i&v"
        '
        'mnuFormat_BulletsAndNumbering_Bullets
        '
        Me.mnuFormat_BulletsAndNumbering_Bullets.MergeIndex = 9
        Me.mnuFormat_BulletsAndNumbering_Bullets.Name = "mnuFormat_BulletsAndNumbering_Bullets"
        Me.mnuFormat_BulletsAndNumbering_Bullets.Size = New System.Drawing.Size(147, 22)
        Me.mnuFormat_BulletsAndNumbering_Bullets.Text = "B&ullets"
        '
        'mnuFormat_Styles
        '
        Me.mnuFormat_Styles.MergeIndex = 4
        Me.mnuFormat_Styles.Name = "mnuFormat_Styles"
        Me.mnuFormat_Styles.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_Styles.Text = "&Styles..."
        '
        'mnuFormat_HeadersAndFooters
        '
        Me.mnuFormat_HeadersAndFooters.MergeIndex = 5
        Me.mnuFormat_HeadersAndFooters.Name = "mnuFormat_HeadersAndFooters"
        Me.mnuFormat_HeadersAndFooters.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_HeadersAndFooters.Text = "&Headers And Footers..."
        '
        'mnuFormat_Image
        '
        Me.mnuFormat_Image.MergeIndex = 6
        Me.mnuFormat_Image.Name = "mnuFormat_Image"
        Me.mnuFormat_Image.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_Image.Text = "&Image..."
        '
        'mnuFormat_TextFrame
        '
        Me.mnuFormat_TextFrame.MergeIndex = 7
        Me.mnuFormat_TextFrame.Name = "mnuFormat_TextFrame"
        Me.mnuFormat_TextFrame.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_TextFrame.Text = "Te&xt Frame..."
        '
        'mnuFormat_TextFrameMarkerLines
        '
        Me.mnuFormat_TextFrameMarkerLines.Checked = True
        Me.mnuFormat_TextFrameMarkerLines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuFormat_TextFrameMarkerLines.MergeIndex = 8
        Me.mnuFormat_TextFrameMarkerLines.Name = "mnuFormat_TextFrameMarkerLines"
        Me.mnuFormat_TextFrameMarkerLines.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_TextFrameMarkerLines.Text = "Text Frame &Marker Lines"
        '
        'menuItem20
        '
        Me.menuItem20.MergeIndex = 9
        Me.menuItem20.Name = "menuItem20"
        Me.menuItem20.Size = New System.Drawing.Size(218, 6)
        '
        'mnuFormat_TextColor
        '
        Me.mnuFormat_TextColor.MergeIndex = 10
        Me.mnuFormat_TextColor.Name = "mnuFormat_TextColor"
        Me.mnuFormat_TextColor.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_TextColor.Text = "T&ext Color..."
        '
        'mnuFormat_TextbackgroundColor
        '
        Me.mnuFormat_TextbackgroundColor.MergeIndex = 11
        Me.mnuFormat_TextbackgroundColor.Name = "mnuFormat_TextbackgroundColor"
        Me.mnuFormat_TextbackgroundColor.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_TextbackgroundColor.Text = "Text B&ackground Color..."
        '
        'mnuFormat_DocumentBackgroundColor
        '
        Me.mnuFormat_DocumentBackgroundColor.MergeIndex = 12
        Me.mnuFormat_DocumentBackgroundColor.Name = "mnuFormat_DocumentBackgroundColor"
        Me.mnuFormat_DocumentBackgroundColor.Size = New System.Drawing.Size(221, 22)
        Me.mnuFormat_DocumentBackgroundColor.Text = "Document &Background Color..."
        '
        'mnuTable
        '
        Me.mnuTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert, Me.mnuTable_Delete, Me.mnuTable_Split, Me.mnuTable_Select, Me.mnuTable_GridLines, Me.mnuTable_Properties})
        Me.mnuTable.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnuTable.MergeIndex = 5
        Me.mnuTable.Name = "mnuTable"
        Me.mnuTable.Size = New System.Drawing.Size(45, 20)
        Me.mnuTable.Text = "&Table"
        '
        'mnuTable_Insert
        '
        Me.mnuTable_Insert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert_Table, Me.menuItem21, Me.mnuTable_Insert_ColumnToTheLeft, Me.mnuTable_Insert_ColumnToTheRight, Me.menuItem24, Me.mnuTable_Insert_RowAbove, Me.mnuTable_Insert_RowBelow})
        Me.mnuTable_Insert.MergeIndex = 0
        Me.mnuTable_Insert.Name = "mnuTable_Insert"
        Me.mnuTable_Insert.Size = New System.Drawing.Size(135, 22)
        Me.mnuTable_Insert.Text = "&Insert"
        '
        'mnuTable_Insert_Table
        '
        Me.mnuTable_Insert_Table.MergeIndex = 0
        Me.mnuTable_Insert_Table.Name = "mnuTable_Insert_Table"
        Me.mnuTable_Insert_Table.Size = New System.Drawing.Size(173, 22)
        Me.mnuTable_Insert_Table.Text = "&Table"
        '
        'menuItem21
        '
        Me.menuItem21.MergeIndex = 1
        Me.menuItem21.Name = "menuItem21"
        Me.menuItem21.Size = New System.Drawing.Size(170, 6)
        '
        'mnuTable_Insert_ColumnToTheLeft
        '
        Me.mnuTable_Insert_ColumnToTheLeft.MergeIndex = 2
        Me.mnuTable_Insert_ColumnToTheLeft.Name = "mnuTable_Insert_ColumnToTheLeft"
        Me.mnuTable_Insert_ColumnToTheLeft.Size = New System.Drawing.Size(173, 22)
        Me.mnuTable_Insert_ColumnToTheLeft.Text = "Column To The &Left"
        '
        'mnuTable_Insert_ColumnToTheRight
        '
        Me.mnuTable_Insert_ColumnToTheRight.MergeIndex = 3
        Me.mnuTable_Insert_ColumnToTheRight.Name = "mnuTable_Insert_ColumnToTheRight"
        Me.mnuTable_Insert_ColumnToTheRight.Size = New System.Drawing.Size(173, 22)
        Me.mnuTable_Insert_ColumnToTheRight.Text = "Column To The &Right"
        '
        'menuItem24
        '
        Me.menuItem24.MergeIndex = 4
        Me.menuItem24.Name = "menuItem24"
        Me.menuItem24.Size = New System.Drawing.Size(170, 6)
        '
        'mnuTable_Insert_RowAbove
        '
        Me.mnuTable_Insert_RowAbove.MergeIndex = 5
        Me.mnuTable_Insert_RowAbove.Name = "mnuTable_Insert_RowAbove"
        Me.mnuTable_Insert_RowAbove.Size = New System.Drawing.Size(173, 22)
        Me.mnuTable_Insert_RowAbove.Text = "Row &Above"
        '
        'mnuTable_Insert_RowBelow
        '
        Me.mnuTable_Insert_RowBelow.MergeIndex = 6
        Me.mnuTable_Insert_RowBelow.Name = "mnuTable_Insert_RowBelow"
        Me.mnuTable_Insert_RowBelow.Size = New System.Drawing.Size(173, 22)
        Me.mnuTable_Insert_RowBelow.Text = "Row &Below"
        '
        'mnuTable_Delete
        '
        Me.mnuTable_Delete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Table, Me.mnuTable_Delete_Column, Me.mnuTable_Delete_Rows})
        Me.mnuTable_Delete.MergeIndex = 1
        Me.mnuTable_Delete.Name = "mnuTable_Delete"
        Me.mnuTable_Delete.Size = New System.Drawing.Size(135, 22)
        Me.mnuTable_Delete.Text = "&Delete"
        '
        'mnuTable_Delete_Table
        '
        Me.mnuTable_Delete_Table.MergeIndex = 0
        Me.mnuTable_Delete_Table.Name = "mnuTable_Delete_Table"
        Me.mnuTable_Delete_Table.Size = New System.Drawing.Size(109, 22)
        Me.mnuTable_Delete_Table.Text = "&Table"
        '
        'mnuTable_Delete_Column
        '
        Me.mnuTable_Delete_Column.MergeIndex = 1
        Me.mnuTable_Delete_Column.Name = "mnuTable_Delete_Column"
        Me.mnuTable_Delete_Column.Size = New System.Drawing.Size(109, 22)
        Me.mnuTable_Delete_Column.Text = "&Column"
        '
        'mnuTable_Delete_Rows
        '
        Me.mnuTable_Delete_Rows.MergeIndex = 2
        Me.mnuTable_Delete_Rows.Name = "mnuTable_Delete_Rows"
        Me.mnuTable_Delete_Rows.Size = New System.Drawing.Size(109, 22)
        Me.mnuTable_Delete_Rows.Text = "&Rows"
        '
        'mnuTable_Split
        '
        Me.mnuTable_Split.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Split_Above, Me.mnuTable_Split_Below})
        Me.mnuTable_Split.MergeIndex = 2
        Me.mnuTable_Split.Name = "mnuTable_Split"
        Me.mnuTable_Split.Size = New System.Drawing.Size(135, 22)
        Me.mnuTable_Split.Text = "&Split"
        '
        'mnuTable_Split_Above
        '
        Me.mnuTable_Split_Above.MergeIndex = 0
        Me.mnuTable_Split_Above.Name = "mnuTable_Split_Above"
        Me.mnuTable_Split_Above.Size = New System.Drawing.Size(105, 22)
        Me.mnuTable_Split_Above.Text = "&Above"
        '
        'mnuTable_Split_Below
        '
        Me.mnuTable_Split_Below.MergeIndex = 1
        Me.mnuTable_Split_Below.Name = "mnuTable_Split_Below"
        Me.mnuTable_Split_Below.Size = New System.Drawing.Size(105, 22)
        Me.mnuTable_Split_Below.Text = "&Below"
        '
        'mnuTable_Select
        '
        Me.mnuTable_Select.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Select_Table, Me.mnuTable_Select_Row, Me.mnuTable_Select_Cell})
        Me.mnuTable_Select.MergeIndex = 3
        Me.mnuTable_Select.Name = "mnuTable_Select"
        Me.mnuTable_Select.Size = New System.Drawing.Size(135, 22)
        Me.mnuTable_Select.Text = "S&elect"
        '
        'mnuTable_Select_Table
        '
        Me.mnuTable_Select_Table.MergeIndex = 0
        Me.mnuTable_Select_Table.Name = "mnuTable_Select_Table"
        Me.mnuTable_Select_Table.Size = New System.Drawing.Size(100, 22)
        Me.mnuTable_Select_Table.Text = "&Table"
        '
        'mnuTable_Select_Row
        '
        Me.mnuTable_Select_Row.MergeIndex = 1
        Me.mnuTable_Select_Row.Name = "mnuTable_Select_Row"
        Me.mnuTable_Select_Row.Size = New System.Drawing.Size(100, 22)
        Me.mnuTable_Select_Row.Text = "&Row"
        '
        'mnuTable_Select_Cell
        '
        Me.mnuTable_Select_Cell.MergeIndex = 2
        Me.mnuTable_Select_Cell.Name = "mnuTable_Select_Cell"
        Me.mnuTable_Select_Cell.Size = New System.Drawing.Size(100, 22)
        Me.mnuTable_Select_Cell.Text = "&Cell"
        '
        'mnuTable_GridLines
        '
        Me.mnuTable_GridLines.MergeIndex = 4
        Me.mnuTable_GridLines.Name = "mnuTable_GridLines"
        Me.mnuTable_GridLines.Size = New System.Drawing.Size(135, 22)
        Me.mnuTable_GridLines.Text = "&Grid Lines"
        '
        'mnuTable_Properties
        '
        Me.mnuTable_Properties.MergeIndex = 5
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
        Me.mnuTable_Properties.Size = New System.Drawing.Size(135, 22)
        Me.mnuTable_Properties.Text = "&Properties..."
        '
        'ContextMenu_Img
        '
        Me.ContextMenu_Img.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenu_Images_Cut, Me.ContextMenu_Images_Copy, Me.ContextMenu_Images_Paste, Me.ToolStripMenuItem2, Me.ContextMenu_Images_FormatImage})
        Me.ContextMenu_Img.Name = "ContextMenuStrip1"
        Me.ContextMenu_Img.Size = New System.Drawing.Size(142, 98)
        '
        'ContextMenu_Images_Cut
        '
        Me.ContextMenu_Images_Cut.Name = "ContextMenu_Images_Cut"
        Me.ContextMenu_Images_Cut.Size = New System.Drawing.Size(141, 22)
        Me.ContextMenu_Images_Cut.Text = "Cut"
        '
        'ContextMenu_Images_Copy
        '
        Me.ContextMenu_Images_Copy.Name = "ContextMenu_Images_Copy"
        Me.ContextMenu_Images_Copy.Size = New System.Drawing.Size(141, 22)
        Me.ContextMenu_Images_Copy.Text = "Copy"
        '
        'ContextMenu_Images_Paste
        '
        Me.ContextMenu_Images_Paste.Name = "ContextMenu_Images_Paste"
        Me.ContextMenu_Images_Paste.Size = New System.Drawing.Size(141, 22)
        Me.ContextMenu_Images_Paste.Text = "Paste"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(138, 6)
        '
        'ContextMenu_Images_FormatImage
        '
        Me.ContextMenu_Images_FormatImage.Name = "ContextMenu_Images_FormatImage"
        Me.ContextMenu_Images_FormatImage.Size = New System.Drawing.Size(141, 22)
        Me.ContextMenu_Images_FormatImage.Text = "Format Image"
        '
        'DI5_Assistant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtCtrl)
        Me.Controls.Add(Me.ctrlStatusBar)
        Me.Controls.Add(Me.ctrlRulerBar)
        Me.Controls.Add(Me.ctrlBttnBar)
        Me.Controls.Add(Me.menuStrip1)
        Me.Name = "DI5_Assistant"
        Me.Size = New System.Drawing.Size(420, 442)
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.ContextMenu_Img.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctrlBttnBar As TXTextControl.ButtonBar
    Friend WithEvents ctrlRulerBar As TXTextControl.RulerBar
    Friend WithEvents ctrlStatusBar As TXTextControl.StatusBar
    Public WithEvents txtCtrl As TXTextControl.TextControl
    Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Private WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuFile_Export As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuFile_PageSetup As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFile_PrintPreview As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFile_Print As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem10 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_Undo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_Redo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuEdit_Cut As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_Copy As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_Paste As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem9 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuEdit_Delete As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem13 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuEdit_Find As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_Replace As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem16 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuEdit_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuEdit_Target As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuInsert_Image As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuInsert_TextFrame As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem11 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuInsert_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuInsert_Target As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem17 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuInsert_PageBreak As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_Character As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_Paragraph As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_Tabs As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_Attributes As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_IncreaseLevel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_DecreaseLevel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem28 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuFormat_BulletsAndNumbering_ArabicNumbers As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_CapitalLetters As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_Letters As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_RomanNumbers As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_SmallRomanNumbers As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_BulletsAndNumbering_Bullets As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_Styles As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_HeadersAndFooters As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_Image As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_TextFrame As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_TextFrameMarkerLines As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem20 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuFormat_TextColor As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_TextbackgroundColor As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuFormat_DocumentBackgroundColor As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem21 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Insert_ColumnToTheLeft As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_ColumnToTheRight As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem24 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Insert_RowAbove As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_RowBelow As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Column As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Rows As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split_Above As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split_Below As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Row As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Cell As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_GridLines As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Properties As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ContextMenu_Img As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenu_Images_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Images_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Images_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenu_Images_FormatImage As System.Windows.Forms.ToolStripMenuItem

End Class
