' 待補: placeholders for the screens whose issues are open; each screen's issue replaces its part and this file goes.
Partial Public Class 業績獎金彙總表
    Private Sub BB(ByVal xlApp As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet) '待補
        Throw New NotImplementedException()
    End Sub
End Class
Partial Public Class 財務_收支單一覽表
    Private Sub AA(ByVal xlApp As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet) '待補
        Throw New NotImplementedException()
    End Sub
    Private Sub BB(ByVal xlApp As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet) '待補
        Throw New NotImplementedException()
    End Sub
    Private Sub CC(ByVal xlApp As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet) '待補
        Throw New NotImplementedException()
    End Sub
End Class
