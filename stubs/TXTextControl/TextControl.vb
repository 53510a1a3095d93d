' Stand-in for the commercial TXTextControl library (Windows-only, served by no registry). It is not
' a word processor: TextControl is a RichTextBox that keeps the library's members that DI5_Assistant
' and its forms call, and does their work on the RichTextBox's text.

''' <summary>
''' The text control. Links, targets, images, text frames and tables stand in the text as ranges that
''' move along as text before them is inserted or deleted.
''' </summary>
Public Class TextControl
    Inherits RichTextBox

    Public Event HypertextLinkClicked(ByVal sender As Object, ByVal e As HypertextLinkEventArgs)
    Public Event ImageRightClicked(ByVal sender As Object, ByVal e As ImageEventArgs)

    Public ReadOnly Property PageMargins As New PageMargins
    Public ReadOnly Property HypertextLinks As New HypertextLinkCollection(Me)
    Public ReadOnly Property DocumentLinks As New TextPartCollection(Of DocumentLink)(Me)
    Public ReadOnly Property DocumentTargets As New DocumentTargetCollection(Me)
    Public ReadOnly Property Images As New ImageCollection(Me)
    Public ReadOnly Property TextFrames As New TextFrameCollection(Me)
    Public ReadOnly Property HeadersAndFooters As New HeaderFooterCollection
    Public ReadOnly Property Tables As New TableCollection(Me)
    Public ReadOnly Property Selection As New Selection(Me)
    Public Property AllowUndo As Boolean = True
    Public Property TextFrameMarkerLines As Boolean = True

    ''' <summary>Every link, target, image, text frame and table in the text.</summary>
    Friend ReadOnly Parts As New List(Of TextPart)
    Friend ReadOnly ListFormats As New Dictionary(Of Integer, ListFormat)
    Private mLastText As String = ""
    Private mUndoName As String = ""
    Private mRedoName As String = ""
    Private mFindText As String = ""
    Private mButtonBar As ButtonBar
    Private mStatusBar As StatusBar

    Public Sub New()
        ' Ctrl+X, C, V and A reach the host's key handler instead. Tab separates table cells.
        ShortcutsEnabled = False
        AcceptsTab = True
    End Sub

    Public Property ButtonBar As ButtonBar
        Get
            Return mButtonBar
        End Get
        Set(ByVal value As ButtonBar)
            If mButtonBar IsNot Nothing Then mButtonBar.TextControl = Nothing
            mButtonBar = value
            If value IsNot Nothing Then value.TextControl = Me
        End Set
    End Property

    ''' <summary>The ruler draws its scale by itself; attaching only connects it.</summary>
    Public Property RulerBar As RulerBar

    Public Property StatusBar As StatusBar
        Get
            Return mStatusBar
        End Get
        Set(ByVal value As StatusBar)
            mStatusBar = value
            ShowPosition()
        End Set
    End Property

    Public Property EditMode As EditMode
        Get
            Return If(MyBase.ReadOnly, EditMode.ReadOnly, EditMode.Edit)
        End Get
        Set(ByVal value As EditMode)
            MyBase.ReadOnly = value = EditMode.ReadOnly
        End Set
    End Property

    Public Overloads Sub Load(ByVal text As String, ByVal type As StringStreamType)
        If type = StringStreamType.HTMLFormat Then
            Me.Text = DocumentWriter.FromHtml(text)
        Else
            Rtf = text
        End If
    End Sub

    Public Overloads Sub Save(ByRef text As String, ByVal type As StringStreamType)
        text = If(type = StringStreamType.HTMLFormat, DocumentWriter.ToHtml(Me.Text), Rtf)
    End Sub

    Public Overloads Sub Save(ByVal path As String, ByVal type As StreamType)
        Select Case type
            Case StreamType.HTMLFormat
                IO.File.WriteAllText(path, DocumentWriter.ToHtml(Text))
            Case StreamType.AdobePDF
                IO.File.WriteAllBytes(path, DocumentWriter.ToPdf(Text, PageMargins))
            Case Else
                IO.File.WriteAllText(path, Rtf)
        End Select
    End Sub

    Public Sub ResetContents()
        Parts.Clear()
        ListFormats.Clear()
        HeadersAndFooters.Items.Clear()
        Text = ""
    End Sub

    ''' <summary>Deletes the selection only.</summary>
    Public Shadows Sub Clear()
        mUndoName = "Delete"
        SelectedText = ""
    End Sub

    Public ReadOnly Property CanCopy As Boolean
        Get
            Return SelectionLength > 0
        End Get
    End Property

    Public Shadows ReadOnly Property CanPaste As Boolean
        Get
            Return Clipboard.ContainsText()
        End Get
    End Property

    Public Shadows ReadOnly Property CanUndo As Boolean
        Get
            Return AllowUndo AndAlso MyBase.CanUndo
        End Get
    End Property

    Public Shadows ReadOnly Property UndoActionName As String
        Get
            Return If(CanUndo, mUndoName, "")
        End Get
    End Property

    Public Shadows ReadOnly Property RedoActionName As String
        Get
            Return If(CanRedo, mRedoName, "")
        End Get
    End Property

    Public Shadows Sub SelectAll()
        [Select](0, TextLength)
    End Sub

    Public Shadows Sub Cut()
        mUndoName = "Cut"
        MyBase.Cut()
    End Sub

    Public Shadows Sub Paste()
        mUndoName = "Paste"
        MyBase.Paste(DataFormats.GetFormat(DataFormats.Text))
    End Sub

    Public Shadows Sub Undo()
        If Not CanUndo Then Return
        mRedoName = mUndoName
        MyBase.Undo()
    End Sub

    Public Shadows Sub Redo()
        If Not CanRedo Then Return
        mUndoName = mRedoName
        MyBase.Redo()
    End Sub

    ''' <summary>Asks for a text and selects its next occurrence after the selection.</summary>
    Public Overloads Sub Find()
        mFindText = Microsoft.VisualBasic.InputBox("Find what:", "Find", mFindText)
        If mFindText = "" Then Return
        Dim index As Integer = Text.IndexOf(mFindText, SelectionStart + SelectedText.Length, StringComparison.CurrentCultureIgnoreCase)
        If index >= 0 Then [Select](index, mFindText.Length)
    End Sub

    ''' <summary>Asks for a text and its replacement and replaces every occurrence.</summary>
    Public Sub Replace()
        Dim what As String = Microsoft.VisualBasic.InputBox("Find what:", "Replace", mFindText)
        If what = "" Then Return
        Dim replacement As String = Microsoft.VisualBasic.InputBox("Replace with:", "Replace")
        If replacement = "" Then Return
        mFindText = what
        Dim index As Integer = Text.IndexOf(what, StringComparison.CurrentCultureIgnoreCase)
        While index >= 0
            [Select](index, what.Length)
            SelectedText = replacement
            index = Text.IndexOf(what, index + replacement.Length, StringComparison.CurrentCultureIgnoreCase)
        End While
        mUndoName = "Replace"
    End Sub

    Public Sub FontDialog()
        Using dlg As New System.Windows.Forms.FontDialog With {.ShowColor = True, .Font = If(SelectionFont, Font), .Color = SelectionColor}
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                SelectionFont = dlg.Font
                SelectionColor = dlg.Color
            End If
        End Using
    End Sub

    Public Sub ParagraphFormatDialog()
        ShowPropertyDialog("Paragraph", New ParagraphFormat(Me))
    End Sub

    Public Sub TabDialog()
        ShowPropertyDialog("Tabs", New TabPositions(Me))
    End Sub

    Public Sub FormattingStylesDialog()
        ShowPropertyDialog("Styles", Selection)
    End Sub

    Public Sub ListFormatDialog()
        ShowPropertyDialog("Bullets and Numbering", Selection.ListFormat)
    End Sub

    Public Sub ImageAttributesDialog()
        ShowPropertyDialog("Image", Images.GetItem())
    End Sub

    Public Sub TextFrameAttributesDialog()
        ShowPropertyDialog("Text Frame", TextFrames.GetItem())
    End Sub

    Public Sub TableFormatDialog()
        ShowPropertyDialog("Table", Tables.GetItem())
    End Sub

    ''' <summary>The one small dialog behind every attributes dialog: its edits apply at once.</summary>
    Private Sub ShowPropertyDialog(ByVal title As String, ByVal target As Object)
        If target Is Nothing Then Return
        Using dlg As New Form With {.Text = title, .Size = New Size(360, 420), .StartPosition = FormStartPosition.CenterParent,
                                    .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
            Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            dlg.Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = target})
            dlg.Controls.Add(btnOK)
            dlg.AcceptButton = btnOK
            dlg.ShowDialog(Me)
        End Using
    End Sub

    Friend Function HasFontStyle(ByVal style As FontStyle) As Boolean
        Return (If(SelectionFont, Font).Style And style) = style
    End Function

    Friend Sub SetFontStyle(ByVal style As FontStyle, ByVal value As Boolean)
        Dim current As Font = If(SelectionFont, Font)
        SelectionFont = New Font(current, If(value, current.Style Or style, current.Style And Not style))
    End Sub

    ''' <summary>The number of the paragraph that holds a position, from 0.</summary>
    Friend Function ParagraphAt(ByVal position As Integer) As Integer
        Return Text.Substring(0, position).Split(ChrW(10)).Length - 1
    End Function

    ''' <summary>The part of type T at a position; with endIncluded, also the one ending there.</summary>
    Friend Function PartAt(Of T As TextPart)(ByVal position As Integer, Optional ByVal endIncluded As Boolean = True) As T
        Return Parts.OfType(Of T)().FirstOrDefault(Function(part) part.Holds(position, endIncluded))
    End Function

    ''' <summary>Puts a part's text at the input position and starts tracking it there.</summary>
    Friend Sub InsertPart(ByVal part As TextPart, ByVal partText As String)
        part.Owner = Me
        part.Start = SelectionStart
        If partText.Length > 0 Then SelectedText = partText
        part.Length = partText.Length
        Parts.Add(part)
    End Sub

    ''' <summary>Replaces a part's text; the part keeps its start and takes the new length.</summary>
    Friend Sub Rewrite(ByVal part As TextPart, ByVal partText As String)
        Parts.Remove(part)
        [Select](part.Start, part.Length)
        SelectedText = partText
        part.Length = partText.Length
        Parts.Add(part)
    End Sub

    Friend Sub RemovePart(ByVal part As TextPart)
        Parts.Remove(part)
        [Select](part.Start, part.Length)
        SelectedText = ""
    End Sub

    ''' <summary>Moves the parts along with the change between the last text and this one.</summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        Dim before As String = mLastText, after As String = Text
        Dim prefix As Integer = 0, suffix As Integer = 0
        While prefix < before.Length AndAlso prefix < after.Length AndAlso before(prefix) = after(prefix)
            prefix += 1
        End While
        While suffix < before.Length - prefix AndAlso suffix < after.Length - prefix AndAlso
              before(before.Length - 1 - suffix) = after(after.Length - 1 - suffix)
            suffix += 1
        End While
        Parts.RemoveAll(Function(part) Not part.Moved(prefix, before.Length - prefix - suffix, after.Length - prefix - suffix))
        mLastText = after
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If Not e.Handled Then mUndoName = "Typing"
    End Sub

    Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
        ShowPosition()
        MyBase.OnSelectionChanged(e)
    End Sub

    ''' <summary>Shows the line and column of the input position in the attached status bar.</summary>
    Private Sub ShowPosition()
        If mStatusBar Is Nothing Then Return
        Dim position As Integer = SelectionStart
        Dim lineStart As Integer = If(position = 0, 0, Text.LastIndexOf(ChrW(10), position - 1) + 1)
        mStatusBar.ShowPosition(ParagraphAt(position) + 1, position - lineStart + 1)
    End Sub

    ''' <summary>A left click on a link's text is reported; so is a right click on an image, which selects it.</summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' The index found may be the character boundary nearest the pointer: the character under
        ' the pointer is the one that starts left of it.
        Dim position As Integer = GetCharIndexFromPosition(e.Location)
        If position > 0 AndAlso GetPositionFromCharIndex(position).X > e.X Then position -= 1
        If e.Button = MouseButtons.Left Then
            Dim link As HypertextLink = PartAt(Of HypertextLink)(position, False)
            If link IsNot Nothing Then RaiseEvent HypertextLinkClicked(Me, New HypertextLinkEventArgs(link))
        ElseIf e.Button = MouseButtons.Right Then
            Dim img As Image = PartAt(Of Image)(position, False)
            If img Is Nothing Then Return
            [Select](img.Start, img.Length)
            RaiseEvent ImageRightClicked(Me, New ImageEventArgs(img))
        End If
    End Sub
End Class
