Public Class 倉儲控制表
    Private Sub 倉儲控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
    End Sub
End Class
