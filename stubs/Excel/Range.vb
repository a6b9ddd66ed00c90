' Stand-in for Microsoft.Office.Interop.Excel.Range: a block of cells (rows Row1-Row2, columns
' Col1-Col2) of one sheet. Values and formulas go to the ClosedXML cells; formatting goes to their
' style where ClosedXML has the same thing and is otherwise kept as set.
Public Class Range
    Friend ReadOnly Sheet As Worksheet
    Friend ReadOnly Row1, Col1, Row2, Col2 As Integer
    Private _font As Font, _interior As Interior, _borders As Borders
    Private _numberFormatLocal, _horizontal, _vertical, _orientation, _addIndent, _indent As Object
    Private _readingOrder, _columnWidth, _rowHeight As Object
    Private _wrap, _shrink As Object

    Friend Sub New(sheet As Worksheet, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
        Me.Sheet = sheet
        Me.Row1 = row1 : Me.Col1 = col1 : Me.Row2 = row2 : Me.Col2 = col2
    End Sub

    ''' <summary>Cells(r, c) is the cell r rows and c columns into this range; setting it sets that
    ''' cell's value. One index counts cells row by row.</summary>
    Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            Return Cell(RowIndex, ColumnIndex)
        End Get
        Set(value As Object)
            Cell(RowIndex, ColumnIndex).Value = value
        End Set
    End Property

    ''' <summary>One cell gives its value (Nothing when empty, Double, String, Boolean or Date);
    ''' more give a 1-based two-dimensional array. Setting writes every cell.</summary>
    Public Property Value As Object
        Get
            If Row1 = Row2 AndAlso Col1 = Col2 Then Return Take(Sheet.XL.Cell(Row1, Col1))
            Dim all = Array.CreateInstance(GetType(Object), {Row2 - Row1 + 1, Col2 - Col1 + 1}, {1, 1})
            For r = Row1 To Row2
                For c = Col1 To Col2
                    all.SetValue(Take(Sheet.XL.Cell(r, c)), r - Row1 + 1, c - Col1 + 1)
                Next
            Next
            Return all
        End Get
        Set(value As Object)
            For r = Row1 To Row2
                For c = Col1 To Col2
                    Put(Sheet.XL.Cell(r, c), value)
                Next
            Next
        End Set
    End Property

    Public Property NumberFormat As Object
        Get
            Return Sheet.XL.Cell(Row1, Col1).Style.NumberFormat.Format
        End Get
        Set(value As Object)
            Style().NumberFormat.Format = CStr(value)
        End Set
    End Property

    ''' <summary>The format in the words of a Traditional Chinese Excel; the file stores the
    ''' English colour name.</summary>
    Public Property NumberFormatLocal As Object
        Get
            Return _numberFormatLocal
        End Get
        Set(value As Object)
            _numberFormatLocal = value
            NumberFormat = CStr(value).Replace("[紅色]", "[Red]")
        End Set
    End Property

    Public ReadOnly Property Font As Font
        Get
            If _font Is Nothing Then _font = New Font(Me)
            Return _font
        End Get
    End Property

    Public ReadOnly Property Interior As Interior
        Get
            If _interior Is Nothing Then _interior = New Interior(Me)
            Return _interior
        End Get
    End Property

    Public ReadOnly Property Borders As Borders
        Get
            If _borders Is Nothing Then _borders = New Borders(Me)
            Return _borders
        End Get
    End Property

    Public Property ColumnWidth As Object
        Get
            Return _columnWidth
        End Get
        Set(value As Object)
            _columnWidth = value
            If Col1 = 1 AndAlso Col2 = XLHelper.MaxColumnNumber Then
                Sheet.XL.ColumnWidth = CDbl(value)
                For Each column In Sheet.XL.ColumnsUsed()
                    column.Width = CDbl(value)
                Next
            Else
                Sheet.XL.Columns(Col1, Col2).Width = CDbl(value)
            End If
        End Set
    End Property

    Public Property RowHeight As Object
        Get
            Return _rowHeight
        End Get
        Set(value As Object)
            _rowHeight = value
            If Row1 = 1 AndAlso Row2 = XLHelper.MaxRowNumber Then
                Sheet.XL.RowHeight = CDbl(value)
                For Each row In Sheet.XL.RowsUsed()
                    row.Height = CDbl(value)
                Next
            Else
                Sheet.XL.Rows(Row1, Row2).Height = CDbl(value)
            End If
        End Set
    End Property

    Public Property HorizontalAlignment As Object
        Get
            Return _horizontal
        End Get
        Set(value As Object)
            _horizontal = value
            If CInt(value) = Constants.xlCenter Then Style().Alignment.Horizontal = XLAlignmentHorizontalValues.Center
        End Set
    End Property

    Public Property VerticalAlignment As Object
        Get
            Return _vertical
        End Get
        Set(value As Object)
            _vertical = value
            If CInt(value) = Constants.xlCenter Then Style().Alignment.Vertical = XLAlignmentVerticalValues.Center
        End Set
    End Property

    Public Property WrapText As Object
        Get
            Return _wrap
        End Get
        Set(value As Object)
            _wrap = value
            Style().Alignment.WrapText = CBool(value)
        End Set
    End Property

    ''' <summary>Degrees from -90 to 90; ClosedXML writes a downward angle as 90 plus its size.</summary>
    Public Property Orientation As Object
        Get
            Return _orientation
        End Get
        Set(value As Object)
            _orientation = value
            Dim degrees = CInt(value)
            If degrees >= -90 AndAlso degrees <= 90 Then Style().Alignment.TextRotation = If(degrees < 0, 90 - degrees, degrees)
        End Set
    End Property

    Public Property AddIndent As Object
        Get
            Return _addIndent
        End Get
        Set(value As Object)
            _addIndent = value
        End Set
    End Property

    Public Property IndentLevel As Object
        Get
            Return _indent
        End Get
        Set(value As Object)
            _indent = value
            Style().Alignment.Indent = CInt(value)
        End Set
    End Property

    Public Property ShrinkToFit As Object
        Get
            Return _shrink
        End Get
        Set(value As Object)
            _shrink = value
            Style().Alignment.ShrinkToFit = CBool(value)
        End Set
    End Property

    Public Property ReadingOrder As Object
        Get
            Return _readingOrder
        End Get
        Set(value As Object)
            _readingOrder = value
            If CInt(value) = Constants.xlContext Then Style().Alignment.ReadingOrder = XLAlignmentReadingOrderValues.ContextDependent
        End Set
    End Property

    Public Property MergeCells As Object
        Get
            Return Sheet.XL.Range(Row1, Col1, Row2, Col2).IsMerged()
        End Get
        Set(value As Object)
            If CBool(value) Then Merge() Else Sheet.XL.Range(Row1, Col1, Row2, Col2).Unmerge()
        End Set
    End Property

    Public Sub Merge(Optional Across As Object = Nothing)
        Sheet.XL.Range(Row1, Col1, Row2, Col2).Merge()
    End Sub

    ''' <summary>As in Excel, only a range of the active sheet of the active workbook can be selected.</summary>
    Public Sub [Select]()
        If Sheet.Book.App.ActiveWorkbook IsNot Sheet.Book OrElse Sheet.Book.ActiveSheet IsNot Sheet Then
            Throw New COMException("Select method of Range class failed")
        End If
        Sheet.Selection = Me
    End Sub

    ''' <summary>The style to change: the sheet's, whole columns' or whole rows' where the range
    ''' covers them, so that no cell of a whole sheet is made one by one.</summary>
    Friend Function Style() As IXLStyle
        Dim allRows = Row1 = 1 AndAlso Row2 = XLHelper.MaxRowNumber
        Dim allColumns = Col1 = 1 AndAlso Col2 = XLHelper.MaxColumnNumber
        If allRows AndAlso allColumns Then Return Sheet.XL.Style
        If allRows Then Return Sheet.XL.Columns(Col1, Col2).Style
        If allColumns Then Return Sheet.XL.Rows(Row1, Row2).Style
        Return Sheet.XL.Range(Row1, Col1, Row2, Col2).Style
    End Function

    Private Function Cell(rowIndex As Object, columnIndex As Object) As Range
        Dim r, c As Integer
        If columnIndex Is Nothing OrElse TypeOf columnIndex Is System.Reflection.Missing Then
            Dim n = CInt(rowIndex) - 1
            Dim width = Col2 - Col1 + 1
            r = Row1 + n \ width
            c = Col1 + n Mod width
        Else
            r = Row1 + CInt(rowIndex) - 1
            c = Col1 + CInt(columnIndex) - 1
        End If
        Return New Range(Sheet, r, c, r, c)
    End Function

    Private Shared Function Take(cell As IXLCell) As Object
        Dim v As XLCellValue
        Try
            v = cell.Value
        Catch ex As Exception When cell.HasFormula
            v = cell.CachedValue
        End Try
        Select Case v.Type
            Case XLDataType.Blank : Return Nothing
            Case XLDataType.Boolean : Return v.GetBoolean()
            Case XLDataType.Number : Return v.GetNumber()
            Case XLDataType.Text : Return v.GetText()
            Case XLDataType.DateTime : Return v.GetDateTime()
            Case XLDataType.TimeSpan : Return v.GetUnifiedNumber()
            Case Else : Return v.ToString()
        End Select
    End Function

    ''' <summary>As Excel takes a value: text starting with "=" is a formula and text that reads
    ''' as a number is a number, except in a cell formatted as text ("@"), which keeps it as
    ''' text. Nothing and DBNull empty the cell.</summary>
    Private Shared Sub Put(cell As IXLCell, value As Object)
        If value Is Nothing OrElse TypeOf value Is DBNull Then
            cell.Value = Blank.Value
        ElseIf TypeOf value Is String Then
            Dim text = CStr(value), number As Double
            Dim asText = cell.Style.NumberFormat.Format = "@"
            If Not asText AndAlso text.StartsWith("=") Then
                cell.FormulaA1 = text
            ElseIf Not asText AndAlso Double.TryParse(text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, number) Then
                cell.Value = number
            Else
                cell.Value = text
            End If
        ElseIf TypeOf value Is Boolean Then
            cell.Value = CBool(value)
        ElseIf TypeOf value Is Date Then
            cell.Value = CDate(value)
        ElseIf IsNumeric(value) Then
            cell.Value = CDbl(value)
        Else
            cell.Value = value.ToString()
        End If
    End Sub
End Class
