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

    ''' <summary>Writes the workbook as .xlsx whatever the file name's extension, as Excel does.</summary>
    Friend Sub Write(file As String)
        Using stream As New FileStream(file, FileMode.Create)
            XL.SaveAs(stream)
        End Using
    End Sub
End Class
