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
    Friend ReadOnly ListFormats As New Dictionary(Of Integer, ParagraphListFormat)
    Private mLastText As String = ""
    Private mUndoName As String = ""
    Private mRedoName As String = ""
    Private mFindText As String = ""
    Private mCopiedText As String = ""
    Private mCopiedImages As New List(Of Image)
    Private mButtonBar As ButtonBar
    Private mStatusBar As StatusBar

    Public Sub New()
        ' Ctrl+X, C, V and A reach the host's key handler instead. Tab is typed outside tables.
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

    ''' <summary>
    ''' Mono's RTF reader makes \page a line break, but keeps a form feed written as \'0c. Setting Rtf
    ''' raises no TextChanged, so the loaded text is taken as the last one here.
    ''' </summary>
    Public Overloads Sub Load(ByVal text As String, ByVal type As StringStreamType)
        If type = StringStreamType.HTMLFormat Then
            Me.Text = DocumentWriter.FromHtml(text)
        Else
            Rtf = System.Text.RegularExpressions.Regex.Replace(text, "\\\\|\\page(?![a-z]) ?", Function(word) If(word.Value = "\\", word.Value, "\'0c"))
            mLastText = Me.Text
        End If
    End Sub

    Public Overloads Sub Save(ByRef text As String, ByVal type As StringStreamType)
        text = If(type = StringStreamType.HTMLFormat, DocumentWriter.ToHtml(Me.Text), PagedRtf())
    End Sub

    Public Overloads Sub Save(ByVal path As String, ByVal type As StreamType)
        Select Case type
            Case StreamType.HTMLFormat
                IO.File.WriteAllText(path, DocumentWriter.ToHtml(Text))
            Case StreamType.AdobePDF
                IO.File.WriteAllBytes(path, DocumentWriter.ToPdf(Text, PageMargins))
            Case Else
                IO.File.WriteAllText(path, PagedRtf())
        End Select
    End Sub

    ''' <summary>
    ''' The document as RTF. Mono's writer puts a page break out as a bare form feed, and each character
    ''' above U+007F as \' with its code in hex, of more than two digits above U+00FF: those become \uN?.
    ''' The code of the next such character in the text tells where its digits end.
    ''' </summary>
    Private Function PagedRtf() As String
        Dim high As IEnumerator(Of Char) = Text.Where(Function(c) AscW(c) > 127).GetEnumerator()
        Return System.Text.RegularExpressions.Regex.Replace(Rtf.Replace(ControlChars.FormFeed, "\page "), "\\\\|\\'[0-9A-F]*",
            Function(word)
                If word.Value = "\\" OrElse Not high.MoveNext() OrElse AscW(high.Current) < 256 Then Return word.Value
                Dim code As Integer = AscW(high.Current)
                Return "\u" & If(code > 32767, code - 65536, code) & "?" & word.Value.Substring(2 + Hex(code).Length)
            End Function)
    End Function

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
        KeepCopied(AddressOf MyBase.Cut)
    End Sub

    Public Shadows Sub Copy()
        KeepCopied(AddressOf MyBase.Copy)
    End Sub

    ''' <summary>Cuts or copies the selection and keeps its text and images, with their offsets in it.</summary>
    Private Sub KeepCopied(ByVal copy As Action)
        Dim start As Integer = SelectionStart, selected As String = SelectedText
        Dim images As List(Of Image) = Parts.OfType(Of Image)().Where(Function(img) img.Start >= start AndAlso img.Start < start + selected.Length).
            Select(Function(img) img.CopyAt(img.Start - start)).ToList()
        copy()
        If selected.Length = 0 Then Return
        mCopiedText = selected
        mCopiedImages = images
    End Sub

    ''' <summary>
    ''' Pastes the clipboard's text; what was cut or copied here comes back with its images. Mono
    ''' pastes plain text with a "?" for the placeholder character, and Unicode text as it is.
    ''' </summary>
    Public Shadows Sub Paste()
        mUndoName = "Paste"
        Dim position As Integer = SelectionStart
        Dim copiedHere As Boolean = mCopiedText <> "" AndAlso Clipboard.GetText() = mCopiedText
        MyBase.Paste(DataFormats.GetFormat(DataFormats.UnicodeText))
        If Not copiedHere Then Return
        For Each copied As Image In mCopiedImages
            Parts.Add(copied.CopyAt(position + copied.Start))
        Next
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
        Return Text.Substring(0, Math.Min(position, Text.Length)).Split(ChrW(10)).Length - 1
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
        ' A list format stays with the line break that ends its paragraph: the formats of paragraphs
        ' whose break was removed go, later ones move. Text added at the end keeps the last one.
        If prefix < before.Length AndAlso ListFormats.Count > 0 Then
            Dim breaks = Function(part As String) part.Count(Function(c) c = ChrW(10))
            Dim first As Integer = breaks(before.Substring(0, prefix))
            Dim removed As Integer = breaks(before.Substring(prefix, before.Length - prefix - suffix))
            Dim inserted As Integer = breaks(after.Substring(prefix, after.Length - prefix - suffix))
            Dim moved = ListFormats.Where(Function(entry) entry.Key >= first).ToList()
            moved.ForEach(Sub(entry) ListFormats.Remove(entry.Key))
            For Each entry As KeyValuePair(Of Integer, ParagraphListFormat) In moved.Where(Function(kept) kept.Key >= first + removed)
                ListFormats(entry.Key + inserted - removed) = entry.Value
            Next
        End If
        mLastText = after
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' In a table, Tab moves to the start of the next cell and Shift+Tab to the one before; neither
    ''' changes the table.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        Dim table As Table = Tables.GetItem()
        If e.Handled OrElse e.KeyCode <> Keys.Tab OrElse table Is Nothing Then Return
        e.SuppressKeyPress = True
        Dim cells As List(Of List(Of String)) = table.Grid()
        Dim row As Integer = table.CurrentRow(), column As Integer = table.CurrentColumn() + If(e.Shift, -1, 1)
        If column < 0 AndAlso row > 0 Then
            row -= 1
            column = cells(row).Count - 1
        ElseIf column >= cells(row).Count AndAlso row < cells.Count - 1 Then
            row += 1
            column = 0
        End If
        If column >= 0 AndAlso column < cells(row).Count Then [Select](table.CellStart(cells, row, column), 0)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If Not e.Handled Then mUndoName = "Typing"
    End Sub

    Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
        ShowPosition()
        MyBase.OnSelectionChanged(e)
    End Sub

    ''' <summary>
    ''' Shows the line and column of the input position in the attached status bar. Under Mono the
    ''' input position can run past the end of the text.
    ''' </summary>
    Private Sub ShowPosition()
        If mStatusBar Is Nothing Then Return
        Dim position As Integer = Math.Min(SelectionStart, Text.Length)
        Dim lineStart As Integer = If(position = 0, 0, Text.LastIndexOf(ChrW(10), position - 1) + 1)
        mStatusBar.ShowPosition(ParagraphAt(position) + 1, position - lineStart + 1)
    End Sub

    ''' <summary>A left click on a link's text is reported; so is a right click on an image, which selects it.</summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' The index found may be the character boundary nearest the pointer: the character under
        ' the pointer is the one that starts left of it.
        Dim position As Integer = Math.Min(GetCharIndexFromPosition(e.Location), Text.Length)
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
