Imports YD_ERP_SYS.My

''' <summary>
''' Tests of 銷售單審核 on orders entered through the 銷售單申請 screen.
''' </summary>
Public Class 銷售單審核Tests
    ' An order entered and saved through 銷售單申請 (customer, one line 3 × 200, a remark), waiting for approval.
    Private Shared Function 申請單() As String
        業務登入()
        Dim 申請 = CType(開啟("銷售單申請"), 銷售單申請)
        Dim 號 = 建單(申請)
        申請.銷售備註_bt.PerformClick()
        改(申請.銷售備註_dgv, 0, "備註", "搬運", "支出", 50)
        申請.存檔_bt.PerformClick()
        申請.Close()
        Return 號
    End Function

    ''' <summary>
    ''' With "" the screen opens with no order picked; otherwise the row with that 單號 is clicked.
    ''' </summary>
    Private Shared Function 開啟審核(號 As String) As 銷售單審核
        Dim 表 = CType(開啟("銷售單審核"), 銷售單審核)
        If 號 <> "" Then 點(表.銷售單據_dgv, "單號", 列(表.銷售單據_dgv, "單號", 號))
        Return 表
    End Function

    ''' <summary>
    ''' The 單號 column of the order grid, from top to bottom.
    ''' </summary>
    Private Shared Function 單(表 As 銷售單審核) As List(Of String)
        Return 表.銷售單據_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("單號").Value.ToString).ToList()
    End Function

    <Fact>
    Public Sub 待審清單_lists_orders_with_a_customer_and_all_not_void_when_checked()
        執行(Sub()
               Dim 號 = 申請單()
               寫("UPDATE 銷售控制表 SET 單位主管 = N'主管乙' WHERE 單號 = '" & 申請單() & "'")
               ' The second order has a 單位主管, so it counts as approved; Rows(0) relies on it being
               ' the only row with 主管乙.
               Dim 已審 = 查("SELECT 單號 FROM 銷售控制表 WHERE 單位主管 = N'主管乙'").Rows(0)(0).ToString
               Dim 表 = 開啟審核("")
               ' The screen opens as an MDI child of the main window.
               Assert.Same(MyProject.Forms.YD_ERP_SYS, 表.MdiParent)
               Assert.Contains(號, 單(表))
               ' Approved orders stay hidden until 已審核資料 is checked.
               Assert.DoesNotContain(已審, 單(表))
               表.已審核資料_ch.Checked = True
               Assert.Contains(號, 單(表))
               Assert.Contains(已審, 單(表))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 開啟_shows_header_customer_lines_remarks_payments_and_totals()
        執行(Sub()
               Dim 另 = 申請單()
               Dim 號 = 申請單()
               Dim 表 = 開啟審核(號)
               ' Picking another order first checks that the second pick replaces its data.
               For Each 選 In {另, 號}
                   點(表.銷售單據_dgv, "單號", 列(表.銷售單據_dgv, "單號", 選))
               Next
               明細欄位(表.銷售明細_dgv)
               Assert.Equal({號, "客" & 號, "02-" & 號}, {表.單號_tb.Text, 表.客戶_tb.Text, 表.電話1_tb.Text})
               Assert.Equal("S1001", 表.銷售明細_dgv.Item("料號", 0).Value)
               ' 3 × 200.
               Assert.Equal(600.0, CDbl(表.銷售明細_dgv.Item("售價", 0).Value))
               Assert.Equal("搬運", 表.銷售備註_dgv.Item("備註", 0).Value)
               ' With no payment yet, 未收餘額 is the whole 600.
               Assert.Equal(600, CInt(表.收款事項_dgv.Item("金額", 列(表.收款事項_dgv, "內容", "未收餘額")).Value))
               ' Profit 232 = 600 − 300 cost − 18 管銷 − 50 remark 支出; that 50 also appears as −50
               ' in 額外收支.
               Assert.Equal({"600", "300", "18", "50", "-50", "232"}, {表.售價小計_tb.Text, 表.物料成本_tb.Text, 表.管銷費用_tb.Text, 表.支出小計_tb.Text, 表.額外收支_tb.Text, 表.預估利潤_tb.Text})
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 編輯_lines_remarks_payments_saved_and_a_line_added_here_shows()
        執行(Sub()
               Dim 號 = 申請單()
               Dim 表 = 開啟審核(號)
               改(表.銷售明細_dgv, 0, "售價", 900)
               改(表.銷售備註_dgv, 0, "支出", 80)
               表.刷卡收款_bt.PerformClick()
               改(表.收款事項_dgv, 列(表.收款事項_dgv, "內容", "刷卡"), "金額", 1000)
               表.Reset_bt.PerformClick()
               表.Reset_bt.PerformClick()
               ' A card payment of 1,000 shows 50 tax and 20 commission.
               Assert.Equal({"1,000", "50", "20"}, {表.刷卡總和_tb.Text, 表.刷卡稅金_tb.Text, 表.刷卡傭金_tb.Text})
               ' The edits are already in the tables before 存檔 is pressed.
               Assert.Equal(300, CInt(查("SELECT 售價 FROM 銷售明細表 WHERE 單號 = '" & 號 & "'").Rows(0)(0)))
               Assert.Equal(80, CInt(查("SELECT 支出 FROM 銷售備註表 WHERE 單號 = '" & 號 & "'").Rows(0)(0)))
               Assert.Equal(1000, CInt(查("SELECT 金額 FROM 銷售收款事項 WHERE 單號 = '" & 號 & "' AND 內容 = N'刷卡'").Rows(0)(0)))
               表.查詢_tb.Text = "S1001"
               引發(表.查詢_tb, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
               點(表.物料清單_dgv, "料號", 0)
               表.訂購數量_nud.Value = 2 : 表.售價_nud.Value = 150
               表.選定內容加入庫存調整申請單_bt.PerformClick()
               ' The material added on this screen becomes a second line.
               Assert.Equal(2, 表.銷售明細_dgv.Rows.Count)
               ' Both lines carry 倉儲狀態 SW1.
               Assert.Equal({"SW1", "SW1"}, 查("SELECT 倉儲狀態 FROM 銷售明細表 WHERE 單號 = '" & 號 & "'").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
               表.Reset_bt.PerformClick()
               表.存檔_bt.PerformClick()
               ' The 銷售合計 box and the stored 銷貨總額 hold the same 1215.
               Assert.Equal({"1,215", "1215"}, {表.銷售合計_tb.Text, CInt(查("SELECT 銷貨總額 FROM 銷售控制表 WHERE 單號 = '" & 號 & "'").Rows(0)(0)).ToString})
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 核准_writes_approver_and_date_and_the_order_leaves_the_waiting_list()
        執行(Sub()
               Dim 號 = 申請單()
               Dim 表 = 開啟審核("")
               表.單據核准_bt.PerformClick()
               ' Approval is refused when no order is picked.
               Assert.Equal("沒有銷售單號，無法作業。", 訊息.Last())
               點(表.銷售單據_dgv, "單號", 列(表.銷售單據_dgv, "單號", 號))
               表.單據核准_bt.PerformClick()
               Assert.StartsWith("銷售單 [" & 號 & "] 審核完成", 訊息.Last())
               Dim 頭 = 查("SELECT 單位主管, 審核日期 FROM 銷售控制表 WHERE 單號 = '" & 號 & "'").Rows(0)
               ' The approver is recorded as 業務甲, with today's date as yyyy/MM/dd.
               Assert.Equal({"業務甲", Format(Today, "yyyy/MM/dd")}, {頭(0).ToString, 頭(1).ToString})
               ' An approved order leaves the waiting list at once.
               Assert.DoesNotContain(號, 單(表))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 作廢_marks_the_order_and_voids_its_warehouse_rows()
        執行(Sub()
               Dim 號 = 申請單()
               寫("INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉名編號, 料號, 入庫, 出庫, 審核人, 倉庫作業, 作業日期, 物料狀態, 訂製狀態, 採購單號) VALUES (N'SWV" & 號 & "', N'SXV" & 號 & "', N'SW1', N'S1001', 0, 0, N'', N'出庫', N'2026/01/03', N'SS1', N'MA0801', N'" & 號 & "')")
               Dim 表 = 開啟審核(號)
               ' The warehouse row linked by 採購單號 puts its 執行單號 into 調庫單號.
               Assert.Equal("SXV" & 號, 表.調庫單號_tb.Text)
               表.單據作廢_bt.PerformClick()
               Assert.StartsWith("銷售單 [" & 號 & "] 已完成單據作廢", 訊息.Last())
               ' Voiding puts 作廢- in front of the approver field.
               Assert.Equal("作廢-業務甲", 查("SELECT 單位主管 FROM 銷售控制表 WHERE 單號 = '" & 號 & "'").Rows(0)(0))
               Dim 倉 = 查("SELECT 審核人, 審核日期, 倉庫作業, 作業日期 FROM 倉儲明細表 WHERE 採購單號 = '" & 號 & "'").Rows(0)
               ' The warehouse row gets the void mark and today's date, and its 倉庫作業 and 作業日期 are
               ' cleared.
               Assert.Equal({"作廢 - 業務甲", Format(Today, "yyyy/MM/dd"), "", ""}, 倉.ItemArray.Select(Function(v) v.ToString).ToArray())
               表.已審核資料_ch.Checked = True
               ' A voided order stays hidden even when approved orders are shown.
               Assert.DoesNotContain(號, 單(表))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 刪除_removes_the_whole_order()
        執行(Sub()
               Dim 號 = 申請單()
               Dim 表 = 開啟審核(號)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               ' The row counts summed over all four order tables must be zero.
               Assert.Equal(0, {"銷售控制表", "銷售明細表", "銷售備註表", "銷售收款事項"}.Sum(Function(t) 查("SELECT 單號 FROM " & t & " WHERE 單號 = '" & 號 & "'").Rows.Count))
               Assert.DoesNotContain(號, 單(表))
               表.Close()
           End Sub)
    End Sub
End Class
