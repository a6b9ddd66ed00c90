Imports YD_ERP_SYS.My

''' <summary>
''' The test creates a voucher for 2031/02/03 on 營運成本收支單申請. It adds two lines, the second through a
''' keyword search for the account and in 人民幣現金, and edits and saves the second line. It then
''' deletes the first line and finally the whole voucher, checking each step in 公帳控制表 and 公帳流水帳.
''' </summary>
Public Class 營運成本收支單申請Tests
    <Fact>
    Public Sub 收支單_added_with_lines_edited_renumbered_and_deleted()
        執行(Sub()
               以管理員身分()
               讀取("INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 抵銷科目, 停用, 顯示) VALUES (N'9801', N'測費用', N'測費用', N'測費用', N'1', 1, 0, 0, 1), (N'9801001', N'測管理費', N'測費用', N'測管理費', N'2', 1, 0, 0, 1), (N'9801001001', N'測文具雜支', N'測費用', N'測管理費', N'3', 0, 0, 0, 1)")
               讀取("INSERT INTO 歷史匯率表 (年, 月, 中心匯率, 美金匯率) VALUES (N'2031', N'02', 4.5, 30)")
               Dim 表 = MyProject.Forms.營運成本收支單申請
               開啟(表)
               表.申請日期_dtp.Value = #2/3/2031#
               表.新增_bt.PerformClick()
               ' The number is OE-, the request date, and a three-digit sequence, which is 001 for
               ' the first voucher of the day.
               Assert.Equal("OE-20310203-001", 表.營運成本收支單號_tb.Text)
               Assert.Equal("", 讀取("SELECT 審核人 FROM 公帳控制表 WHERE 支付單號 = N'OE-20310203-001'"))
               列(表.公帳控制表_dgv, "收支單號", "OE-20310203-001")

               表.ComboBox2.Text = "9801" : 表.ComboBox4.Text = "9801001" : 表.ComboBox6.Text = "9801001001"
               表.幣別_cb.Text = "台幣現金"
               表.新增項次_bt.PerformClick()
               表.關鍵字查詢會計科目_tb.Text = "測文具"
               表.ComboBox6.Text = ""
               表.科目查詢_bt.PerformClick()
               表.幣別_cb.Text = "人民幣現金"
               表.新增項次_bt.PerformClick()
               ' The 人民幣現金 line takes the 中心匯率 of 4.5 seeded for 2031/02.
               Assert.Equal(4.5, CDbl(讀取("SELECT 匯率 FROM 公帳流水帳 WHERE 支付單號 = N'OE-20310203-001' AND 項次 = N'002' AND 類別 = N'9801001001'")))

               表.費用清單_dgv.Item("用途", 1).Value = "紙張"
               表.費用清單_dgv.Item("支出", 1).Value = 300
               表.存檔_bt.PerformClick()
               表.費用清單_dgv.CurrentCell = 表.費用清單_dgv.Item("會計科目", 0)
               回答.Enqueue("OK")
               表.刪除項次_bt.PerformClick()
               Assert.Equal(1, 表.費用清單_dgv.Rows.Count)
               ' The surviving line, edited as row 1, is renumbered 001 and keeps its 紙張, 300 and
               ' 4.5.
               Assert.Equal(300.0, CDbl(讀取("SELECT 支出 FROM 公帳流水帳 WHERE 支付單號 = N'OE-20310203-001' AND 項次 = N'001' AND 明細 = N'紙張' AND 匯率 = 4.5")))

               表.公帳控制表_dgv.CurrentCell = 表.公帳控制表_dgv.Item(1, 列(表.公帳控制表_dgv, "收支單號", "OE-20310203-001"))
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Equal(0, 讀取("SELECT COUNT(*) FROM 公帳控制表 WHERE 支付單號 = N'OE-20310203-001'"))
               ' Deleting the voucher removes its lines as well as its control row.
               Assert.Equal(0, 讀取("SELECT COUNT(*) FROM 公帳流水帳 WHERE 支付單號 = N'OE-20310203-001'"))
           End Sub)
    End Sub
End Class
