' 待補: placeholders for the screens whose issues are open; each screen's issue replaces its part and this file goes.
Partial Public Class 採購應付帳款
    Private Sub BB(ByVal xlApp As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet) '待補
        Throw New NotImplementedException()
    End Sub
End Class
