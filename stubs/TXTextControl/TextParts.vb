' Stand-in for the commercial TXTextControl library: the things that stand in the text, and their
' collections.

''' <summary>A range of the text that moves along when text before it changes.</summary>
Public MustInherit Class TextPart
    ''' <summary>The character that an image or a text frame stands as: a white square.</summary>
    Friend Const Placeholder As Char = ChrW(&H25A1)
    Friend Owner As TextControl
    Friend Start As Integer
    Friend Length As Integer

    ''' <summary>Whether text typed at the part's start goes into it rather than before it.</summary>
    Protected Overridable ReadOnly Property GrowsAtStart As Boolean
        Get
            Return False
        End Get
    End Property

    Friend Overridable Function Holds(ByVal position As Integer, ByVal endIncluded As Boolean) As Boolean
        Return position >= Start AndAlso (position < Start + Length OrElse (endIncluded AndAlso position = Start + Length))
    End Function

    ''' <summary>
    ''' Follows a change that replaced the removed characters at position by inserted ones. Returns
    ''' False when the change deleted the whole part.
    ''' </summary>
    Friend Function Moved(ByVal position As Integer, ByVal removed As Integer, ByVal inserted As Integer) As Boolean
        Dim hadText As Boolean = Length > 0
        Dim newStart As Integer = MovedPosition(Start, position, removed, inserted, Not GrowsAtStart)
        Dim newEnd As Integer = MovedPosition(Start + Length, position, removed, inserted, False)
        Start = newStart
        Length = Math.Max(newEnd - newStart, 0)
        Return Length > 0 OrElse Not hadText
    End Function

    Private Shared Function MovedPosition(ByVal x As Integer, ByVal position As Integer, ByVal removed As Integer,
                                         ByVal inserted As Integer, ByVal pushed As Boolean) As Integer
        If x < position OrElse (x = position AndAlso Not pushed) Then Return x
        If x >= position + removed Then Return x + inserted - removed
        Return If(pushed, position + inserted, position)
    End Function
End Class

Public Class TextPartCollection(Of T As TextPart)
    Protected ReadOnly Owner As TextControl

    Friend Sub New(ByVal owner As TextControl)
        Me.Owner = owner
    End Sub

    ''' <summary>The item at the input position, or Nothing.</summary>
    Public Function GetItem() As T
        Return Owner.PartAt(Of T)(Owner.SelectionStart)
    End Function

    Public Overridable ReadOnly Property CanAdd As Boolean
        Get
            Return Not Owner.ReadOnly
        End Get
    End Property
End Class

Public Class HypertextLink
    Inherits TextPart
    Private mText As String

    Public Sub New(ByVal text As String, ByVal target As String)
        mText = text
        Me.Target = target
    End Sub

    Public Property Target As String

    ''' <summary>The position just after the link's last character is not on the link.</summary>
    Friend Overrides Function Holds(ByVal position As Integer, ByVal endIncluded As Boolean) As Boolean
        Return MyBase.Holds(position, False)
    End Function

    ''' <summary>A new text on a link in the document replaces its text there.</summary>
    Public Property Text As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
            If Owner Is Nothing Then Return
            Owner.Rewrite(Me, value)
            HypertextLinkCollection.Mark(Me)
        End Set
    End Property
End Class

Public Class HypertextLinkCollection
    Inherits TextPartCollection(Of HypertextLink)

    Friend Sub New(ByVal owner As TextControl)
        MyBase.New(owner)
    End Sub

    ''' <summary>Inserts the link's text at the input position, blue and underlined.</summary>
    Public Sub Add(ByVal link As HypertextLink)
        Owner.InsertPart(link, link.Text)
        Mark(link)
    End Sub

    Friend Shared Sub Mark(ByVal link As HypertextLink)
        With link.Owner
            .Select(link.Start, link.Length)
            .SelectionColor = Color.Blue
            .SetFontStyle(FontStyle.Underline, True)
            .Select(link.Start + link.Length, 0)
        End With
    End Sub
End Class

''' <summary>Nothing in the project makes document links; the collection is only asked.</summary>
Public Class DocumentLink
    Inherits TextPart
End Class

Public Class DocumentTarget
    Inherits TextPart

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    Public Property Name As String
End Class

Public Class DocumentTargetCollection
    Inherits TextPartCollection(Of DocumentTarget)

    Friend Sub New(ByVal owner As TextControl)
        MyBase.New(owner)
    End Sub

    ''' <summary>Marks the input position.</summary>
    Public Sub Add(ByVal target As DocumentTarget)
        Owner.InsertPart(target, "")
    End Sub
End Class

''' <summary>An image; it stands in the text as one placeholder character.</summary>
Public Class Image
    Inherits TextPart

    Public Property FileName As String = ""
    Public Property Size As Size

    ''' <summary>The same image, in the same text control, starting at another position.</summary>
    Friend Function CopyAt(ByVal start As Integer) As Image
        Return New Image With {.Owner = Owner, .Start = start, .Length = Length, .FileName = FileName, .Size = Size}
    End Function
End Class

Public Class ImageCollection
    Inherits TextPartCollection(Of Image)

    Friend Sub New(ByVal owner As TextControl)
        MyBase.New(owner)
    End Sub

    ''' <summary>An image with no file name first asks for a file; cancelled, nothing is added.</summary>
    Public Sub Add(ByVal image As Image, ByVal alignment As HorizontalAlignment, ByVal textPosition As Integer, ByVal mode As ImageInsertionMode)
        If image.FileName = "" Then
            Using dlg As New OpenFileDialog With {.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files|*.*"}
                If dlg.ShowDialog() <> DialogResult.OK Then Return
                image.FileName = dlg.FileName
            End Using
        End If
        Using picture As System.Drawing.Image = System.Drawing.Image.FromFile(image.FileName)
            image.Size = picture.Size
        End Using
        Owner.InsertPart(image, TextPart.Placeholder)
    End Sub
End Class

''' <summary>A text frame; it stands in the text as one placeholder character.</summary>
Public Class TextFrame
    Inherits TextPart

    Public Sub New(ByVal size As Size)
        Me.Size = size
    End Sub

    Public Property Size As Size
End Class

Public Class TextFrameCollection
    Inherits TextPartCollection(Of TextFrame)

    Friend Sub New(ByVal owner As TextControl)
        MyBase.New(owner)
    End Sub

    Public Sub Add(ByVal frame As TextFrame, ByVal alignment As HorizontalAlignment, ByVal textPosition As Integer, ByVal mode As TextFrameInsertionMode)
        Owner.InsertPart(frame, TextPart.Placeholder)
    End Sub
End Class

Public Class HeaderFooter
    Friend Sub New(ByVal type As HeaderFooterType)
        Me.Type = type
    End Sub

    Public ReadOnly Property Type As HeaderFooterType
End Class

Public Class HeaderFooterCollection
    Friend ReadOnly Items As New List(Of HeaderFooter)

    Public Function GetItem(ByVal type As HeaderFooterType) As HeaderFooter
        Return Items.Find(Function(item) item.Type = type)
    End Function

    Public Sub Add(ByVal type As HeaderFooterType)
        If GetItem(type) Is Nothing Then Items.Add(New HeaderFooter(type))
    End Sub

    Public Sub Remove(ByVal type As HeaderFooterType)
        Items.Remove(GetItem(type))
    End Sub
End Class
