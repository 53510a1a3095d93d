' Stand-in for the commercial TXTextControl library: tables. A table stands in the text as one
' paragraph a row, its cells separated by tabs, so what is typed in a cell is kept in the text.

Public Enum TableAddPosition
    Before
    After
End Enum

Public Class Table
    Inherits TextPart

    ''' <summary>Text typed at the start of the first cell belongs to the table.</summary>
    Protected Overrides ReadOnly Property GrowsAtStart As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>The end of the table is the start of the paragraph after it.</summary>
    Friend Overrides Function Holds(ByVal position As Integer, ByVal endIncluded As Boolean) As Boolean
        Return MyBase.Holds(position, False)
    End Function

    Public ReadOnly Property Columns As New TableColumnCollection(Me)
    Public ReadOnly Property Rows As New TableRowCollection(Me)
    Public ReadOnly Property Cells As New TableCellCollection(Me)

    Public ReadOnly Property CanSplit As Boolean
        Get
            Return Grid().Count > 1
        End Get
    End Property

    Public Sub [Select]()
        Owner.Select(Start, Length)
    End Sub

    ''' <summary>
    ''' Splits at the current row into two tables with an empty paragraph between them. Before: the
    ''' current row begins the second table; After: the row below it does.
    ''' </summary>
    Public Sub Split(ByVal position As TableAddPosition)
        Dim cells As List(Of List(Of String)) = Grid()
        Dim row As Integer = CurrentRow()
        Dim firstRows As Integer = If(position = TableAddPosition.Before, row, row + 1)
        If firstRows = 0 OrElse firstRows = cells.Count Then Return
        Dim first As String = Serialize(cells.GetRange(0, firstRows))
        Dim second As String = Serialize(cells.GetRange(firstRows, cells.Count - firstRows))
        Owner.Rewrite(Me, first & vbLf & second)
        Length = first.Length
        Owner.Parts.Add(New Table With {.Owner = Owner, .Start = Start + first.Length + 1, .Length = second.Length})
        Owner.Select(Start + first.Length, 0)
    End Sub

    ''' <summary>The rows of the table, each a list of its cells' texts.</summary>
    Friend Function Grid() As List(Of List(Of String))
        Dim rowTexts() As String = Owner.Text.Substring(Start, Length - 1).Split(ChrW(10))
        Return rowTexts.Select(Function(rowText) rowText.Split(ChrW(9)).ToList()).ToList()
    End Function

    Friend Function CurrentRow() As Integer
        Return Owner.Text.Substring(Start, Owner.SelectionStart - Start).Split(ChrW(10)).Length - 1
    End Function

    Friend Function CurrentColumn() As Integer
        Return Owner.Text.Substring(Start, Owner.SelectionStart - Start).Split(ChrW(10)).Last().Split(ChrW(9)).Length - 1
    End Function

    ''' <summary>Where a cell's text starts in the document.</summary>
    Friend Function CellStart(ByVal cells As List(Of List(Of String)), ByVal row As Integer, ByVal column As Integer) As Integer
        Dim position As Integer = Start
        For r As Integer = 0 To row - 1
            position += String.Join(vbTab, cells(r)).Length + 1
        Next
        For c As Integer = 0 To column - 1
            position += cells(row)(c).Length + 1
        Next
        Return position
    End Function

    ''' <summary>Writes the cells back into the text and puts the input position into a cell.</summary>
    Friend Sub Rewrite(ByVal cells As List(Of List(Of String)), ByVal row As Integer, ByVal column As Integer)
        If cells.Count = 0 OrElse cells.All(Function(cellsOfRow) cellsOfRow.Count = 0) Then
            Owner.RemovePart(Me)
            Return
        End If
        Owner.Rewrite(Me, Serialize(cells))
        row = Math.Min(row, cells.Count - 1)
        Owner.Select(CellStart(cells, row, Math.Max(Math.Min(column, cells(row).Count - 1), 0)), 0)
    End Sub

    Friend Shared Function Serialize(ByVal cells As List(Of List(Of String))) As String
        Return String.Concat(cells.Select(Function(cellsOfRow) String.Join(vbTab, cellsOfRow) & vbLf))
    End Function
End Class

Public Class TableCollection
    Inherits TextPartCollection(Of Table)

    Friend Sub New(ByVal owner As TextControl)
        MyBase.New(owner)
    End Sub

    Public Property GridLines As Boolean = True

    ''' <summary>Tables are not nested.</summary>
    Public Overrides ReadOnly Property CanAdd As Boolean
        Get
            Return MyBase.CanAdd AndAlso GetItem() Is Nothing
        End Get
    End Property

    ''' <summary>Inserts an empty table in a paragraph of its own and puts the input position in its first cell.</summary>
    Public Sub Add(ByVal rows As Integer, ByVal columns As Integer)
        Dim position As Integer = Owner.SelectionStart
        If position > 0 AndAlso Owner.Text(position - 1) <> ChrW(10) Then Owner.SelectedText = vbLf
        Dim newTable As New Table
        Owner.InsertPart(newTable, Table.Serialize(Enumerable.Repeat(Enumerable.Repeat("", columns).ToList(), rows).ToList()))
        Owner.Select(newTable.Start, 0)
    End Sub

    Public Sub Remove()
        Dim table As Table = GetItem()
        If table IsNot Nothing Then Owner.RemovePart(table)
    End Sub
End Class

''' <summary>The columns or the rows of a table: they change while the document can be edited.</summary>
Public MustInherit Class TableLineCollection
    Protected ReadOnly mTable As Table

    Friend Sub New(ByVal table As Table)
        mTable = table
    End Sub

    Public ReadOnly Property CanAdd As Boolean
        Get
            Return Not mTable.Owner.ReadOnly
        End Get
    End Property

    Public ReadOnly Property CanRemove As Boolean
        Get
            Return CanAdd
        End Get
    End Property
End Class

Public Class TableColumnCollection
    Inherits TableLineCollection

    Friend Sub New(ByVal table As Table)
        MyBase.New(table)
    End Sub

    ''' <summary>Adds an empty column beside the current one, in every row; the input position stays in its cell.</summary>
    Public Sub Add(ByVal position As TableAddPosition)
        Dim cells As List(Of List(Of String)) = mTable.Grid()
        Dim column As Integer = mTable.CurrentColumn()
        Dim newColumn As Integer = column + If(position = TableAddPosition.After, 1, 0)
        For Each cellsOfRow As List(Of String) In cells
            cellsOfRow.Insert(Math.Min(newColumn, cellsOfRow.Count), "")
        Next
        mTable.Rewrite(cells, mTable.CurrentRow(), column + If(position = TableAddPosition.Before, 1, 0))
    End Sub

    ''' <summary>Removes the current column; without columns the table is gone.</summary>
    Public Sub Remove()
        Dim cells As List(Of List(Of String)) = mTable.Grid()
        Dim column As Integer = mTable.CurrentColumn()
        For Each cellsOfRow As List(Of String) In cells
            If column < cellsOfRow.Count Then cellsOfRow.RemoveAt(column)
        Next
        mTable.Rewrite(cells, mTable.CurrentRow(), column)
    End Sub
End Class

Public Class TableRowCollection
    Inherits TableLineCollection

    Friend Sub New(ByVal table As Table)
        MyBase.New(table)
    End Sub

    ''' <summary>Adds empty rows, as wide as the current one, above or below it; the input position stays.</summary>
    Public Sub Add(ByVal position As TableAddPosition, ByVal count As Integer)
        Dim cells As List(Of List(Of String)) = mTable.Grid()
        Dim row As Integer = mTable.CurrentRow()
        Dim emptyRow As List(Of String) = Enumerable.Repeat("", cells(row).Count).ToList()
        For i As Integer = 1 To count
            cells.Insert(row + If(position = TableAddPosition.After, 1, 0), New List(Of String)(emptyRow))
        Next
        mTable.Rewrite(cells, row + If(position = TableAddPosition.Before, count, 0), mTable.CurrentColumn())
    End Sub

    ''' <summary>Removes the current row; without rows the table is gone.</summary>
    Public Sub Remove()
        Dim cells As List(Of List(Of String)) = mTable.Grid()
        Dim row As Integer = mTable.CurrentRow()
        cells.RemoveAt(row)
        mTable.Rewrite(cells, row, mTable.CurrentColumn())
    End Sub

    Public Function GetItem() As TableRow
        Return New TableRow(mTable, mTable.CurrentRow())
    End Function
End Class

Public Class TableRow
    Private ReadOnly mTable As Table
    Private ReadOnly mRow As Integer

    Friend Sub New(ByVal table As Table, ByVal row As Integer)
        mTable = table
        mRow = row
    End Sub

    Public Sub [Select]()
        Dim cells As List(Of List(Of String)) = mTable.Grid()
        mTable.Owner.Select(mTable.CellStart(cells, mRow, 0), String.Join(vbTab, cells(mRow)).Length)
    End Sub
End Class

Public Class TableCellCollection
    Private ReadOnly mTable As Table

    Friend Sub New(ByVal table As Table)
        mTable = table
    End Sub

    Public Function GetItem() As TableCell
        Return New TableCell(mTable, mTable.CurrentRow(), mTable.CurrentColumn())
    End Function
End Class

Public Class TableCell
    Private ReadOnly mTable As Table
    Private ReadOnly mRow As Integer
    Private ReadOnly mColumn As Integer

    Friend Sub New(ByVal table As Table, ByVal row As Integer, ByVal column As Integer)
        mTable = table
        mRow = row
        mColumn = column
    End Sub

    Public Sub [Select]()
        Dim cells As List(Of List(Of String)) = mTable.Grid()
        mTable.Owner.Select(mTable.CellStart(cells, mRow, mColumn), cells(mRow)(mColumn).Length)
    End Sub
End Class
