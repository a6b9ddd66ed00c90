Imports YD_ERP_SYS.My

''' <summary>
''' The test seeds the year 2032, a three-level account tree ending at 測郵資, and two approved
''' vouchers whose lines post to that account in March and May. It then picks the year on 營運報表, runs
''' the query, and reads the 測郵資 row's amounts from the yearly grid and two monthly grids.
''' </summary>
Public Class 營運報表Tests
    <Fact>
    Public Sub 年度與月份的科目金額()
        執行(Sub()
               以管理員身分()
               讀取("INSERT INTO 年份清單 (年份) VALUES (N'2032')")
               讀取("INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 抵銷科目, 停用, 顯示) VALUES (N'9601', N'測收支', N'測收支', N'測收支', N'1', 1, 0, 0, 1), (N'9601001', N'測營業', N'測收支', N'測營業', N'2', 1, 0, 0, 1), (N'9601001001', N'測郵資', N'測收支', N'測營業', N'3', 0, 0, 0, 1)")
               讀取("INSERT INTO 公帳控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期) VALUES (N'OE-20320310-001', N'管理員', N'2032/03/10', N'管理員', N'2032/03/10'), (N'OE-20320501-001', N'管理員', N'2032/05/01', N'管理員', N'2032/05/01')")
               讀取("INSERT INTO 公帳流水帳 (支付單號, 項次, 類別, 零用金, 支票數, 收入, 支出, 匯率) VALUES (N'OE-20320310-001', N'001', N'9601001001', 100, 0, 0, 0, 4.5), (N'OE-20320310-001', N'002', N'9601001001', 0, 0, 0, 200, 1), (N'OE-20320501-001', N'001', N'9601001001', 0, 0, 0, 50, 1)")
               Dim 表 = MyProject.Forms.營運報表
               開啟(表)
               ' The seeded year must be offered in the list before it is chosen.
               Assert.Contains("2032", 表.年份_cb.Items.Cast(Of String))
               表.年份_cb.Text = "2032"
               表.查詢_bt.PerformClick()
               ' 金額 reads one column of the 測郵資 row; 列 throws if the grid has no such row.
               Dim 金額 = Function(格 As DataGridView, 欄 As String) CDbl(格.Rows(列(格, "子細項", "測郵資")).Cells(欄).Value)
               Assert.Equal(200, 金額(表.清單_dgv, "細項金額"))
               Assert.Equal(200, 金額(表.清單_dgv, "主項金額"))
               Assert.Equal(250, 金額(表.三月份清單_dgv, "子項金額"))
               ' May holds a single line with a 支出 of 50, and that month's grid shows it as a
               ' negative amount.
               Assert.Equal(-50, 金額(表.五月份清單_dgv, "金額"))
           End Sub)
    End Sub
End Class
