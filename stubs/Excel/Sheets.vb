' Stand-in for Microsoft.Office.Interop.Excel.Sheets (what Workbook.Sheets and Worksheets return):
' Item by 1-based position or by name, Add, and For Each in tab order.
Public Class Sheets
    Implements IEnumerable

    Private ReadOnly Book As Workbook

    Friend Sub New(book As Workbook)
        Me.Book = book
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Object
        Get
            If TypeOf Index Is String Then Return Book.Sheet(Book.XL.Worksheet(CStr(Index)))
            Return Book.Sheet(Book.XL.Worksheet(CInt(Index)))
        End Get
    End Property

    ''' <summary>Like Excel with no arguments: a new sheet goes in front of the active one and
    ''' becomes active. Only the no-argument form is called by the program.</summary>
    Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                        Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
        For Each arg In {Before, After, Count, Type}
            If arg IsNot Nothing AndAlso Not TypeOf arg Is System.Reflection.Missing Then
                Throw New NotSupportedException("Worksheets.Add takes no arguments here.")
            End If
        Next
        Dim name As String
        Do
            Book.SheetsMade += 1
            name = "Sheet" & Book.SheetsMade
        Loop While Book.XL.Worksheets.Contains(name)
        Dim sheet = Book.Sheet(Book.XL.Worksheets.Add(name, Book.ActiveSheet.XL.Position))
        sheet.Activate()
        Return sheet
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Book.XL.Worksheets.OrderBy(Function(ws) ws.Position).Select(Function(ws) Book.Sheet(ws)).ToList().GetEnumerator()
    End Function
End Class
