' Stand-in for Microsoft.Office.Interop.Excel.Workbook: one ClosedXML workbook, its sheets in tab
' order, the active sheet, and the file it came from or was saved to (Nothing while never saved).
Public Class Workbook
    Friend ReadOnly App As Application
    Friend ReadOnly XL As XLWorkbook
    Friend ReadOnly Name As String
    Friend Path As String
    Friend ActiveSheet As Worksheet
    Friend SheetsMade As Integer
    Private ReadOnly Wrappers As New Dictionary(Of IXLWorksheet, Worksheet)

    Friend Sub New(app As Application, xl As XLWorkbook, name As String, path As String)
        Me.App = app
        Me.XL = xl
        Me.Name = name
        Me.Path = path
        SheetsMade = xl.Worksheets.Count
        app.Open.Add(Me)
        app.ActiveWorkbook = Me
        ActiveSheet = Sheet(xl.Worksheet(1))
    End Sub

    Public ReadOnly Property Sheets As Sheets
        Get
            Return New Sheets(Me)
        End Get
    End Property

    Public ReadOnly Property Worksheets As Sheets
        Get
            Return New Sheets(Me)
        End Get
    End Property

    Public Sub Activate()
        App.ActiveWorkbook = Me
    End Sub

    ''' <summary>Closing never saves here: the program closes after SaveAs or with False.</summary>
    Public Sub Close(Optional SaveChanges As Object = Nothing)
        App.Open.Remove(Me)
        If App.ActiveWorkbook Is Me Then App.ActiveWorkbook = App.Open.LastOrDefault()
        XL.Dispose()
    End Sub

    Friend Function Sheet(ws As IXLWorksheet) As Worksheet
        If Not Wrappers.ContainsKey(ws) Then Wrappers(ws) = New Worksheet(Me, ws)
        Return Wrappers(ws)
    End Function

    Friend Sub Forget(sheet As Worksheet)
        Wrappers.Remove(sheet.XL)
    End Sub

    ''' <summary>
    ''' Writes the workbook as .xlsx whatever the file name's extension, as Excel does, or as .xls
    ''' (BIFF8, through NPOI) with each cell's value or formula.
    ''' </summary>
    Friend Sub Write(file As String, Optional xls As Boolean = False)
        Using stream As New FileStream(file, FileMode.Create)
            If Not xls Then XL.SaveAs(stream) : Return
            Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook()
            For Each ws In XL.Worksheets
                Dim sheet = book.CreateSheet(ws.Name)
                For Each c In ws.CellsUsed()
                    Dim cell = If(sheet.GetRow(c.Address.RowNumber - 1), sheet.CreateRow(c.Address.RowNumber - 1)).CreateCell(c.Address.ColumnNumber - 1)
                    If c.HasFormula Then
                        cell.SetCellFormula(c.FormulaA1.Replace(" ", ""))
                    ElseIf c.DataType = XLDataType.Number Then
                        cell.SetCellValue(c.GetDouble())
                    Else
                        cell.SetCellValue(c.GetFormattedString())
                    End If
                Next
            Next
            book.Write(stream)
        End Using
    End Sub
End Class
