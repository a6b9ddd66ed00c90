Public Class 業績運費明細表
    Private Sub 業績運費明細表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
    End Sub
End Class
