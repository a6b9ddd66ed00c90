Imports YD_ERP_SYS.My

Public Class 業績獎金彙總表Tests
    ' Two orders of salesperson 代號 credited in 月 (yyyy/MM), entered as the sales screens write them: the order,
    ' its 未收餘額 row, the bonus scale and the lines through the first commit's SQL Subs; shipping, amounts and the
    ' credit date (written by screens still open) as plain UPDATEs. Each test uses its own salesperson and month.
    ' Order 1: 30000 sales, cost 10000, freight 500 + derived 200, 2.5% tax 750, card fee 300, admin 1000, remark
    ' freight 400: gross profit 16850. Order 2: 10000 sales, cost 4000, invoice tax 500: gross profit 5500.
    Private Shared Sub 建立業績(代號 As String, 月 As String)
        財務_收支單一覽表Tests.登入()
        Dim 執行SQL As Action(Of String, Object()) = Sub(s, v) 財務_收支單一覽表Tests.執行SQL(s, v)
        執行SQL("INSERT INTO 人事資料表 (舊編, 姓名) VALUES (@p0, @p1)", {代號, "業務" & 代號})
        執行SQL("INSERT INTO 客戶資料表 (流水號, 舊編, 名稱, 地址) VALUES (@p1, @p0, N'甲客戶', N'台中市')", {"C" & 代號, "CL" & 代號.Substring(1).PadLeft(9, "0"c)})
        PA = "T" & 代號 : PA1 = "10000" : PA11 = "5" : PA2 = "0" : PA12 = "10"
        PA3 = "0" : PA4 = "0" : PA5 = "0" : PA6 = "0" : PA7 = "0" : PA8 = "0" : PA9 = "0" : PA10 = "0"
        PA13 = "0" : PA14 = "0" : PA15 = "0" : PA16 = "0" : PA17 = "0" : PA18 = "0" : PA19 = "0" : PA20 = "0"
        SQL_業績計算系統.SQL_獎金計算基礎_新增()
        conn.Close()
        For Each 單 In {({"1", "30000", "500", "1000", "0", "750", "300", "10", "100"}), ({"2", "10000", "0", "0", "500", "0", "0", "20", "40"})}
            PA = 代號 & "000" & 單(0) : PA1 = "PO" & (代號.Substring(1) & "000" & 單(0)).PadLeft(8, "0"c) : DTP = 月 & "/01" : DTP2 = DTP
            SQL_業務系統管理.SQL_銷售控制表_新增()
            conn.Close()
            PA1 = "ST" & (代號.Substring(1) & "000" & 單(0)).PadLeft(9, "0"c)
            SQL_業務系統管理.SQL_銷售收款事項_新增()
            conn.Close()
            PA3 = "SA" & (代號.Substring(1) & "000" & 單(0)).PadLeft(9, "0"c) : PA4 = PA : PA2 = "2001-0" & 單(0) : PA7 = "" : PA8 = "" : NU1 = 100 : NU2 = 單(8) : NU3 = 單(8) * 2 : PA9 = "" : BL2 = False : PA10 = "" : PA11 = "1"
            SQL_跨介面共用.SQL_銷售單申請_銷售明細表_新增()
            conn.Close()
            執行SQL("UPDATE 銷售控制表 SET 客戶編號 = @p1, 銷貨總額 = @p2, 運費 = @p3, 管銷費用 = @p4, 稅金 = @p5, 稅金另扣 = @p6, 刷卡費用 = @p7, 已出貨 = 1, 轉業績日期 = @p8, 獎金基礎 = @p9 WHERE 單號 = @p0",
                    {PA4, "C" & 代號, CDec(單(1)), CDec(單(2)), CDec(單(3)), CDec(單(4)), CDec(單(5)), CDec(單(6)), 月 & "/" & 單(7), "T" & 代號})
        Next
        執行SQL("INSERT INTO 銷售衍生運費 (單號, 支出) VALUES (@p0, 200)", {代號 & "0001"})
        執行SQL("INSERT INTO 銷售備註表 (單號, 備註, 收入, 支出) VALUES (@p0, N'外車運費', 0, 400)", {代號 & "0001"})
    End Sub

    Private Shared Function 開啟(中間日 As Date) As 業績獎金彙總表
        Dim 表 = CType(財務_收支單一覽表Tests.開啟("業績獎金彙總表"), 業績獎金彙總表)
        表.業務_cb.Text = ""
        表.中間日期_dtp.Value = 中間日.AddMonths(1)
        表.上個月_bt.PerformClick()
        Return 表
    End Function

    Private Shared Function 列(表 As DataGridView, 編號 As String) As DataGridViewRow
        Return 表.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("編號").Value.ToString = 編號)
    End Function

    <Fact>
    Public Sub 重新計算_fills_the_detail_per_order_and_the_tiered_bonus_per_salesperson()
        執行(Sub()
               建立業績("Q1", "2032/03")
               Dim 表 = 開啟(#2032/03/15#)
               Assert.Equal(#2032/03/01#, 表.開始日期_dtp.Value.Date)
               Assert.Equal(#2032/03/31#, 表.結束日期_dtp.Value.Date)
               Assert.Equal(16850D, CDec(列(表.獎金明細表_dgv, "Q10001").Cells("毛利").Value))
               Assert.Equal(700D, CDec(列(表.獎金明細表_dgv, "Q10001").Cells("運費").Value))
               Assert.Equal(400D, CDec(列(表.獎金明細表_dgv, "Q10001").Cells("其他(傭金)").Value))
               Assert.Equal(5500D, CDec(列(表.獎金明細表_dgv, "Q10002").Cells("毛利").Value))
               Dim 人 = 列(表.獎金彙總_dgv, "Q1")
               Assert.Equal("業務Q1", 人.Cells("姓名").Value)
               Assert.Equal(40000D, CDec(人.Cells("銷貨總額").Value))
               Assert.Equal(22350D, CDec(人.Cells("毛利").Value))
               Assert.Equal(1735D, CDec(人.Cells("獎金").Value)) '10000 x 5% + 12350 x 10%
               表.下個月_bt.PerformClick() 'April 2032: nothing credited
               Assert.Equal(0, 表.獎金明細表_dgv.Rows.Count)
               Assert.Equal(0, 表.獎金彙總_dgv.Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub 存檔_keeps_the_freight_figures_of_the_range()
        執行(Sub()
               Dim 表 = 開啟(#2032/05/15#)
               表.NUD2.Value = 1500
               表.NUD3.Value = 200
               表.NUD4.Value = 300
               Assert.Equal(2000D, 表.NUD5.Value)
               表.存檔_bt.PerformClick()
               表.NUD2.Value = 1600
               表.存檔_bt.PerformClick()
               Assert.Equal({"存檔完成。", "存檔完成。"}, 訊息)
               表.上個月_bt.PerformClick()
               Assert.Equal(0D, 表.NUD2.Value)
               表.下個月_bt.PerformClick()
               Assert.Equal({1600D, 200D, 300D, 2100D}, {表.NUD2.Value, 表.NUD3.Value, 表.NUD4.Value, 表.NUD5.Value})
               表.NUD2.Value = 0 : 表.NUD3.Value = 0 : 表.NUD4.Value = 0
           End Sub)
    End Sub

    <Fact>
    Public Sub 彙總表_明細表_switch_the_grid_a_selection_sums_and_the_font_changes()
        執行(Sub()
               建立業績("Q2", "2032/07")
               Dim 表 = 開啟(#2032/07/15#)
               表.明細表_bt.PerformClick()
               Assert.True(表.獎金明細表_dgv.Visible)
               Assert.False(表.獎金彙總_dgv.Visible)
               表.獎金明細表_dgv.ClearSelection()
               列(表.獎金明細表_dgv, "Q20001").Cells("銷貨總額").Selected = True
               財務_收支單一覽表Tests.點(表.獎金明細表_dgv, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               列(表.獎金明細表_dgv, "Q20002").Cells("銷貨總額").Selected = True
               財務_收支單一覽表Tests.點(表.獎金明細表_dgv, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               Assert.Equal("合計 : 40,000", MyProject.Forms.YD_ERP_SYS.合計_TSSL.Text)
               表.字體_NUD.Value = 12
               Assert.Equal(12.0F, 表.獎金明細表_dgv.RowsDefaultCellStyle.Font.Size)
               表.彙總表_bt.PerformClick()
               Assert.True(表.獎金彙總_dgv.Visible)
               Assert.False(表.獎金明細表_dgv.Visible)
               表.字體_NUD.Value = 9
           End Sub)
    End Sub

    <Fact>
    Public Sub 列印成EXCEL_writes_the_grid_shown_with_totals_and_freight_lines()
        執行(Sub()
               建立業績("Q3", "2032/09")
               Dim 表 = 開啟(#2032/09/15#)
               表.NUD2.Value = 800
               表.彙總表_bt.PerformClick()
               表.列印成EXCEL_bt.PerformClick()
               Dim 頁 = 財務_收支單一覽表Tests.工作表(表)
               Assert.Equal({"業績獎金彙總表", "Q3", "業務Q3", 40000.0, 22350.0, 1735.0}, {"A2", "A5", "B5", "C5", "K5", "L5"}.Select(Function(格) 頁.Range(格).Value))
               Assert.Equal("合計", 頁.Range("B6").Value)
               Assert.Equal({"扣運費(上月已結)", 800.0}, {頁.Range("C7").Value, 頁.Range("F7").Value})
               Assert.Equal("共計", 頁.Range("C10").Value)
               表.明細表_bt.PerformClick()
               表.列印成EXCEL_bt.PerformClick()
               頁 = 財務_收支單一覽表Tests.工作表(表)
               Assert.Equal({"業績明細表", "Q30001", "甲客戶", 16850.0, "Q30002"}, {"A2", "A5", "B5", "K5", "A6"}.Select(Function(格) 頁.Range(格).Value))
               Assert.Equal(40000.0, 頁.Range("C7").Value)
               Assert.Equal({"列印完成。", "列印完成。"}, 訊息)
               表.NUD2.Value = 0
               表.彙總表_bt.PerformClick()
           End Sub)
    End Sub
End Class
