' Stand-in for Microsoft.Office.Interop.Excel.Worksheet: one ClosedXML sheet, with the selection
' that Application.Selection returns while the sheet is active.
Public Class Worksheet
    Friend ReadOnly Book As Workbook
    Friend ReadOnly XL As IXLWorksheet
    Friend Selection As Range

    Friend Sub New(book As Workbook, xl As IXLWorksheet)
        Me.Book = book
        Me.XL = xl
        Selection = New Range(Me, 1, 1, 1, 1)
    End Sub

    Public Property Name As String
        Get
            Return XL.Name
        End Get
        Set(value As String)
            XL.Name = value
        End Set
    End Property

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
        End Get
    End Property

    Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
        Get
            Dim first = Place(Cell1)
            If Cell2 Is Nothing OrElse TypeOf Cell2 Is System.Reflection.Missing Then Return first
            Dim last = Place(Cell2)
            Return New Range(Me, Math.Min(first.Row1, last.Row1), Math.Min(first.Col1, last.Col1),
                             Math.Max(first.Row2, last.Row2), Math.Max(first.Col2, last.Col2))
        End Get
    End Property

    ''' <summary>Columns("A:A") is the whole of column A.</summary>
    Public ReadOnly Property Columns(Optional Index As Object = Nothing) As Range
        Get
            If Index Is Nothing OrElse TypeOf Index Is System.Reflection.Missing Then Return Cells
            If TypeOf Index Is String Then Return Place(Index)
            Return New Range(Me, 1, CInt(Index), XLHelper.MaxRowNumber, CInt(Index))
        End Get
    End Property

    Public ReadOnly Property PageSetup As PageSetup
        Get
            Return New PageSetup(Me)
        End Get
    End Property

    Public Sub Activate()
        Book.Activate()
        Book.ActiveSheet = Me
    End Sub

    Public Sub [Select]()
        Activate()
    End Sub

    Public Sub Delete()
        If Book.XL.Worksheets.Count = 1 Then Throw New COMException("A workbook must contain at least one visible worksheet.")
        ' Deletes at once with no confirmation, unlike Excel, which asks before deleting a sheet
        ' while DisplayAlerts is True.
        XL.Delete()
        Book.Forget(Me)
        If Book.ActiveSheet Is Me Then Book.ActiveSheet = Book.Sheet(Book.XL.Worksheet(1))
    End Sub

    ''' <summary>
    ''' Saves as Excel does for each FileFormat: the whole workbook as .xlsx (the default) or .xls, or
    ''' this sheet alone as .csv, each cell's shown text, a field with a comma or quote quoted.
    ''' </summary>
    Public Sub SaveAs(Filename As String, Optional FileFormat As Object = Nothing)
        Dim format As XlFileFormat = If(FileFormat, XlFileFormat.xlOpenXMLWorkbook)
        If System.IO.Path.GetExtension(Filename) = "" Then Filename &= If(format = XlFileFormat.xlCSV, ".csv", If(format = XlFileFormat.xlExcel8, ".xls", ".xlsx"))
        If format = XlFileFormat.xlCSV Then
            System.IO.File.WriteAllLines(Filename, XL.RangeUsed().Rows().Select(Function(r) String.Join(",", r.Cells().Select(Function(c) c.GetFormattedString()).Select(
                Function(t) If(t.IndexOfAny({","c, """"c}) < 0, t, """" & t.Replace("""", """""") & """")))))
        Else
            Book.Write(Filename, format = XlFileFormat.xlExcel8)
        End If
        ' Only the path is updated; the workbook's Name keeps its old value, unlike Excel, where
        ' SaveAs renames the workbook after the new file.
        Book.Path = Filename
    End Sub

    Private Function Place(cell As Object) As Range
        If TypeOf cell Is Range Then Return cell
        Dim a = XL.Range(CStr(cell)).RangeAddress
        Dim rows = {a.FirstAddress.RowNumber, a.LastAddress.RowNumber}, columns = {a.FirstAddress.ColumnNumber, a.LastAddress.ColumnNumber}
        If rows.Min() < 1 OrElse columns.Min() < 1 Then Throw New COMException("Exception from HRESULT: 0x800A03EC (no such range: " & CStr(cell) & ")")
        Return New Range(Me, rows.Min(), columns.Min(), rows.Max(), columns.Max())
    End Function
End Class
