' Stand-in for Microsoft.Office.Interop.Excel.Workbooks: Add makes an empty workbook with one sheet,
' Open reads a real .xlsx through ClosedXML.
Public Class Workbooks
    Private Shared Count As Integer
    Private ReadOnly App As Application

    Friend Sub New(app As Application)
        Me.App = app
    End Sub

    Public Function Add(Optional Template As Object = Nothing) As Workbook
        Count += 1
        Dim xl As New XLWorkbook()
        xl.Worksheets.Add("Sheet1")
        Return New Workbook(App, xl, "Book" & Count, Nothing)
    End Function

    Public Function Open(Filename As String) As Workbook
        Return New Workbook(App, New XLWorkbook(Filename), System.IO.Path.GetFileNameWithoutExtension(Filename), Filename)
    End Function
End Class
