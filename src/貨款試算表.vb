Public Class 貨款試算表
    Private Sub 貨款試算表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    '業務只看自己的單號 (廠商彙總讀 PA19, 物料明細讀 PA20 為單號開頭、PA19 為料號開頭)
    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        PA19 = 業務號碼
        Set_清單(廠商彙總_dgv, AddressOf SQL_業務系統管理.SQL_貨款試算表_廠商彙總)
        PA20 = 業務號碼
        PA19 = ""
        Set_清單(物料明細_dgv, AddressOf SQL_業務系統管理.SQL_貨款試算表_物料明細)
    End Sub
End Class
