Public Class 銷售分析表
    Private Sub 銷售分析表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
    End Sub

    Private Sub Set_清單(ByVal 表 As DataGridView, ByVal 查詢 As Action)
        Dim ds As New DataSet
        表.DataSource = Nothing
        表.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        表.ColumnHeadersHeight = 25
        表.AllowUserToAddRows = False
        查詢()
        da.Fill(ds)
        表.DataSource = ds.Tables(0)
        conn.Close()
        表.Columns(0).Visible = False
    End Sub

    '業務只看自己的單號 (單號開頭為業務號碼)，其他人看全部
    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        PA19 = 業務號碼
        Set_清單(物料明細_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_物料明細)
        Set_清單(它項明細_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_它項明細)
        Set_清單(銷售備註_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_銷售備註)
        Set_清單(稅金_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_稅金)
        Set_清單(運費_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_運費)
        Set_清單(廠商彙總_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_廠商彙總)
    End Sub
End Class
