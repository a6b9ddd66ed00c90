Public Class 人事資料表
    Private Sub 人事資料表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
    End Sub
End Class
