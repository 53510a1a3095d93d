' Stand-in for the commercial TXTextControl library: formatting, page margins, enumerations and
' event arguments.

Public Enum StringStreamType
    RichTextFormat
    HTMLFormat
End Enum

Public Enum StreamType
    RichTextFormat
    HTMLFormat
    AdobePDF
End Enum

Public Enum EditMode
    Edit
    [ReadOnly]
End Enum

Public Enum FontUnderlineStyle
    None
    ThickSingleLine
End Enum

Public Enum ListType
    NoList
    BulletedList
    NumberedList
End Enum

Public Enum NumberFormat
    ArabicNumbers
    CapitalLetters
    Letters
    RomanNumbers
    SmallRomanNumbers
End Enum

''' <summary>
''' Left is the only member in this stub, whereas TX Text Control's own enumeration also names other
''' alignments.
''' </summary>
Public Enum HorizontalAlignment
    Left
End Enum

Public Enum ImageInsertionMode
    AfterLine
End Enum

Public Enum TextFrameInsertionMode
    AfterLine
End Enum

Public Enum HeaderFooterType
    Header
    Footer
End Enum

Public Class HypertextLinkEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal link As HypertextLink)
        HypertextLink = link
    End Sub

    Public ReadOnly Property HypertextLink As HypertextLink
End Class

Public Class ImageEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal image As Image)
        Me.Image = image
    End Sub

    Public ReadOnly Property Image As Image
End Class

''' <summary>Page margins in hundredths of an inch.</summary>
Public Class PageMargins
    Public Property Left As Integer
    Public Property Right As Integer
    Public Property Top As Integer
    Public Property Bottom As Integer
End Class

''' <summary>The character formatting of the selection, and the list format of its paragraph.</summary>
Public Class Selection
    Private ReadOnly mOwner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        mOwner = owner
    End Sub

    Public Property Bold As Boolean
        Get
            Return mOwner.HasFontStyle(FontStyle.Bold)
        End Get
        Set(ByVal value As Boolean)
            mOwner.SetFontStyle(FontStyle.Bold, value)
        End Set
    End Property

    Public Property Underline As FontUnderlineStyle
        Get
            ' Any underline reads back as ThickSingleLine here, and any style but None sets the
            ' RichTextBox's one plain underline, whereas TX Text Control keeps the underline style
            ' that was set.
            Return If(mOwner.HasFontStyle(FontStyle.Underline), FontUnderlineStyle.ThickSingleLine, FontUnderlineStyle.None)
        End Get
        Set(ByVal value As FontUnderlineStyle)
            mOwner.SetFontStyle(FontStyle.Underline, value <> FontUnderlineStyle.None)
        End Set
    End Property

    Public Property ForeColor As Color
        Get
            Return mOwner.SelectionColor
        End Get
        Set(ByVal value As Color)
            mOwner.SelectionColor = value
        End Set
    End Property

    Public Property TextBackColor As Color
        Get
            Return mOwner.SelectionBackColor
        End Get
        Set(ByVal value As Color)
            mOwner.SelectionBackColor = value
        End Set
    End Property

    Public Property Text As String
        Get
            Return mOwner.SelectedText
        End Get
        Set(ByVal value As String)
            mOwner.SelectedText = value
        End Set
    End Property

    ''' <summary>The list format of the selected paragraphs, which each keep their own.</summary>
    Public ReadOnly Property ListFormat As ListFormat
        Get
            Return New ListFormat(mOwner)
        End Get
    End Property
End Class

''' <summary>The list format that one paragraph keeps. Indents are in twips.</summary>
Friend Class ParagraphListFormat
    Friend Type As ListType
    Friend NumberFormat As NumberFormat
    Friend Level As Integer = 1
    Friend HangingIndent As Integer = 360
    Friend LeftIndent As Integer
End Class

''' <summary>
''' The list format of the selected paragraphs: read from the first of them and set on each. Indents
''' are in twips; the left indent is shown on screen.
''' </summary>
Public Class ListFormat
    Private ReadOnly mOwner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        mOwner = owner
    End Sub

    Public Property Type As ListType
        Get
            Return Paragraphs()(0).Type
        End Get
        Set(ByVal value As ListType)
            Paragraphs().ForEach(Sub(paragraph) paragraph.Type = value)
            ' Any list type, numbered ones too, turns on the RichTextBox's bullet in this stub,
            ' whereas TX Text Control numbers a numbered list; NumberFormat, Level and
            ' HangingIndent are only stored here.
            mOwner.SelectionBullet = value <> ListType.NoList
        End Set
    End Property

    Public Property NumberFormat As NumberFormat
        Get
            Return Paragraphs()(0).NumberFormat
        End Get
        Set(ByVal value As NumberFormat)
            Paragraphs().ForEach(Sub(paragraph) paragraph.NumberFormat = value)
        End Set
    End Property

    Public Property Level As Integer
        Get
            Return Paragraphs()(0).Level
        End Get
        Set(ByVal value As Integer)
            Paragraphs().ForEach(Sub(paragraph) paragraph.Level = value)
        End Set
    End Property

    Public Property HangingIndent As Integer
        Get
            Return Paragraphs()(0).HangingIndent
        End Get
        Set(ByVal value As Integer)
            Paragraphs().ForEach(Sub(paragraph) paragraph.HangingIndent = value)
        End Set
    End Property

    Public Property LeftIndent As Integer
        Get
            Return Paragraphs()(0).LeftIndent
        End Get
        Set(ByVal value As Integer)
            Paragraphs().ForEach(Sub(paragraph) paragraph.LeftIndent = value)
            ' The indent shown is the twips divided by 15, as at 96 dots an inch, so a left indent
            ' of 720 twips shows as 48 pixels.
            mOwner.SelectionIndent = value \ 15
        End Set
    End Property

    ''' <summary>The selected paragraphs' own list formats, made as they are first asked for.</summary>
    Private Function Paragraphs() As List(Of ParagraphListFormat)
        Dim formats As New List(Of ParagraphListFormat)
        Dim first As Integer = mOwner.ParagraphAt(mOwner.SelectionStart)
        For paragraph As Integer = first To mOwner.ParagraphAt(mOwner.SelectionStart + Math.Max(mOwner.SelectedText.Length - 1, 0))
            If Not mOwner.ListFormats.ContainsKey(paragraph) Then mOwner.ListFormats(paragraph) = New ParagraphListFormat
            formats.Add(mOwner.ListFormats(paragraph))
        Next
        Return formats
    End Function
End Class

''' <summary>The alignment and indents (in pixels) of the selected paragraphs.</summary>
Public Class ParagraphFormat
    Private ReadOnly mOwner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        mOwner = owner
    End Sub

    Public Property Alignment As System.Windows.Forms.HorizontalAlignment
        Get
            Return mOwner.SelectionAlignment
        End Get
        Set(ByVal value As System.Windows.Forms.HorizontalAlignment)
            mOwner.SelectionAlignment = value
        End Set
    End Property

    Public Property LeftIndent As Integer
        Get
            Return mOwner.SelectionIndent
        End Get
        Set(ByVal value As Integer)
            mOwner.SelectionIndent = value
        End Set
    End Property

    Public Property RightIndent As Integer
        Get
            Return mOwner.SelectionRightIndent
        End Get
        Set(ByVal value As Integer)
            mOwner.SelectionRightIndent = value
        End Set
    End Property
End Class

''' <summary>The tab positions (in pixels) of the selected paragraphs.</summary>
Public Class TabPositions
    Private ReadOnly mOwner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        mOwner = owner
    End Sub

    Public Property Tabs As Integer()
        Get
            Return mOwner.SelectionTabs
        End Get
        Set(ByVal value As Integer())
            mOwner.SelectionTabs = value
        End Set
    End Property
End Class
