Imports YD_ERP_SYS.My

' 採購應付帳款 run as a user would: purchase lines entered through SQL_採購控制表_新增 (what 一般申請_採購單 writes),
' the screen opened from the main window, moved to a month of its own (each test has its own month and supplier).
Public Class 採購應付帳款Tests

    ''' <summary>
    ''' Both suppliers are set up with different settlement days. PA11 (day 30) pays its 350 of
    ''' lines plus a 150 外埔 entry, and PA12 (day 5) has only its 200 外埔 entry.
    ''' </summary>
    <Fact>
    Public Sub 月結表_totals_the_suppliers_with_their_外埔_and_shows_the_lines_of_one()
        執行(Sub()
               Dim 月 = #2031/01/15#
               準備("PA11", 月)
               寫("INSERT INTO 供應商資料表 (編號, 簡稱, 結算日) VALUES (N'PA12', N'簡PA12', 5)",
                 "INSERT INTO 採購外埔表 (流水號, 日期, 供應商, 備註, 金額, 過帳日期) VALUES (N'W11', N'2031/01/12', N'簡PA11', N'外埔', 150, N'2031/01/20')",
                 "INSERT INTO 採購外埔表 (流水號, 日期, 供應商, 備註, 金額, 過帳日期) VALUES (N'W12', N'2031/01/12', N'簡PA12', N'外埔', 200, N'2031/01/20')")
               Dim 表 = 開啟(月)
               Try
                   Dim 甲 = 列(表.供應商1_dgv, "PA11"), 乙 = 列(表.供應商1_dgv, "PA12")
                   ' 2 × 100 + 3 × 50 + 150 = 500, all on the personal side while no company share
                   ' is set.
                   Assert.Equal(500.0, CDbl(甲.Cells("當月貨款").Value))
                   Assert.Equal(500.0, CDbl(甲.Cells("個人").Value))
                   ' Settlement day 30 in February clamps to the month's last day, 2031/02/28;
                   ' PA12's day 5 gives 2031/02/05.
                   Assert.Equal("2031/02/28", 甲.Cells("票期").Value)
                   Assert.Equal("簡PA12", 乙.Cells("供應商").Value)
                   Assert.Equal("2031/02/05", 乙.Cells("票期").Value)
                   ' The paid total sums both suppliers: 500 + 200 = 700.
                   Assert.Equal("700", 表.實付金額_tb.Text)
                   表.採購明細_bt.PerformClick()
                   ' The detail grid holds PA11's two purchase lines, since PA12 has none.
                   Assert.Equal(2, 表.採購清單_dgv.Rows.Count)
                   點(表.採購清單_dgv, 1)
                   Assert.Equal("簡PA11", 表.供應商_tb.Text)
                   ' A clicked line fills the edit boxes, with the amount formatted with thousands
                   ' separators and no decimals.
                   Assert.Equal(Format(CDbl(表.採購清單_dgv("金額", 1).Value), "#,##0"), 表.採購金額1_tb.Text)
                   表.補充備註_bt.PerformClick()
                   ' The 外埔 grid lists two rows, as many as were seeded for the month.
                   Assert.Equal(2, 表.外埔報表_dgv.Rows.Count)
                   表.開啟供應商資料表_bt.PerformClick()
                   Assert.True(MyProject.Forms.供應商資料表.Visible)
                   MyProject.Forms.供應商資料表.Close()
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    ''' <summary>
    ''' With 倍 at 10 the lines become 2 × 1000 + 3 × 500 = 3500.
    ''' </summary>
    <Fact>
    Public Sub 編輯_recomputes_the_shares_and_totals_and_normalises_票期()
        執行(Sub()
               Dim 月 = #2031/02/15#
               準備("PA21", 月, 10)
               Dim 表 = 開啟(月)
               Try
                   Dim 甲 = 列(表.供應商1_dgv, "PA21")
                   編輯(表.供應商1_dgv, "公司%", 甲.Index, "60")
                   編輯(表.供應商1_dgv, "其他扣款", 甲.Index, "50")
                   ' 3500 − 50 = 3450 to pay. Sixty percent of it, 2070, is the company's share
                   ' and 1380 the personal share.
                   Assert.Equal(3450.0, CDbl(甲.Cells("實付金額").Value))
                   Assert.Equal(2070.0, CDbl(甲.Cells("公司").Value))
                   Assert.Equal("2,070", 表.公司實付_tb.Text)
                   Assert.Equal("1,380", 表.個人實付_tb.Text)
                   ' A detail quantity edit runs Set_合記計算 again over the formatted totals.
                   表.採購明細_bt.PerformClick()
                   編輯(表.採購清單_dgv, "數量", 0, "2")
                   ' The totals read back unchanged, so recomputing over the formatted text still
                   ' gives 3,450 and its split.
                   Assert.Equal({"3,450", "2,070", "1,380"}, {表.實付金額_tb.Text, 表.公司實付_tb.Text, 表.個人實付_tb.Text})
                   點(表.採購清單_dgv, 0)
                   編輯(表.供應商1_dgv, "票期", 甲.Index, "2031/4/5")
                   ' A date typed without leading zeros is stored back as yyyy/MM/dd.
                   Assert.Equal("2031/04/05", 甲.Cells("票期").Value)
                   Assert.Equal(Format(CDbl(表.採購清單_dgv("金額", 0).Value), "#,##0"), 表.採購金額1_tb.Text) 'a supplier edit formats it again
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 存檔_keeps_one_statement_row_a_month_and_reads_it_back()
        執行(Sub()
               Dim 月 = #2031/03/15#
               準備("PA31", 月)
               Dim 表 = 開啟(月)
               Try
                   Dim 甲 = 列(表.供應商1_dgv, "PA31")
                   編輯(表.供應商1_dgv, "稅金%", 甲.Index, "5")
                   編輯(表.供應商1_dgv, "公司%", 甲.Index, "60")
                   表.存檔_bt.PerformClick()
                   表.存檔_bt.PerformClick()
                   ' Saving twice still leaves one row for 2031/03 and PA31, so the second save
                   ' replaces the first rather than adding one.
                   Assert.Contains("存檔完成!!", 訊息)
                   Dim 存 = 查("SELECT 稅金比例, 公司比例, 票期 FROM 採購對帳單 WHERE 月份 = N'2031/03' AND 編號 = N'PA31'")
                   Assert.Equal(1, 存.Rows.Count)
                   Assert.Equal(60.0, CDbl(存.Rows(0)("公司比例")))
               Finally
                   表.Close()
               End Try
               表 = 開啟(月)
               Try
                   Dim 甲 = 列(表.供應商1_dgv, "PA31")
                   Assert.Equal(5.0, CDbl(甲.Cells("稅金%").Value))
                   ' After reopening, the saved percentages are applied: 350 less 5% tax is 332.5,
                   ' and 60% of that is 199.5.
                   Assert.Equal(199.5, CDbl(甲.Cells("公司").Value))
                   ' The first totals row carries the due date (settlement day 30 of April) and
                   ' the company sum.
                   Assert.Equal("2031/04/30", 表.合計_dgv.Rows(0).Cells("票期").Value)
                   Assert.Equal(199.5, CDbl(表.合計_dgv.Rows(0).Cells("公司").Value))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 明細_posts_saves_and_returns_lines_and_remarks()
        執行(Sub()
               Dim 月 = #2031/04/15#
               準備("PA41", 月)
               寫("INSERT INTO 採購外埔表 (流水號, 日期, 供應商, 備註, 金額, 過帳日期) VALUES (N'W41', N'2031/04/12', N'簡PA41', N'外埔', 80, N'2031/04/20')")
               Dim 表 = 開啟(月)
               Try
                   表.採購明細_bt.PerformClick()
                   點(表.採購清單_dgv, 0)
                   ' The serial of the clicked line identifies it in 採購控制表 for the checks that
                   ' follow.
                   Dim 號 = 表.資料流水號_tb.Text
                   表.日期5_dtp.Value = #2031/04/20#
                   表.指定_bt.PerformClick()
                   表.採購清單_dgv("數量", 0).Value = 4
                   表.明細表存檔_bt.PerformClick()
                   Assert.Contains("修改完成。", 訊息)
                   Dim 行 = 查("SELECT 數量, 採購總價, 過帳日期 FROM 採購控制表 WHERE 資料流水號 = N'" & 號 & "'").Rows(0)
                   Assert.Equal(4.0, CDbl(行("數量")))
                   Assert.Equal("2031/04/20", 行("過帳日期"))
                   ' The total is recomputed from the new quantity: 4 × the line's stored cost.
                   Assert.Equal(4 * CDbl(查("SELECT 成本 FROM 採購控制表 WHERE 資料流水號 = N'" & 號 & "'").Rows(0)(0)), CDbl(行("採購總價")))
                   點(表.採購清單_dgv, 0)
                   號 = 表.資料流水號_tb.Text
                   表.應負帳款退回_bt.PerformClick()
                   Assert.Contains("帳務退回完成!!", 訊息)
                   Assert.Equal(1, 表.採購清單_dgv.Rows.Count)
                   行 = 查("SELECT 已審核, 過帳日期 FROM 採購控制表 WHERE 資料流水號 = N'" & 號 & "'").Rows(0)
                   Assert.False(CBool(行("已審核")))
                   Assert.Equal("", 行("過帳日期"))
                   表.補充備註_bt.PerformClick()
                   點(表.外埔報表_dgv, 0)
                   表.應負帳款退回_bt.PerformClick()
                   Assert.Equal("", 查("SELECT 過帳日期 FROM 採購外埔表 WHERE 流水號 = N'W41'").Rows(0)(0))
                   Assert.Equal(0, 表.外埔報表_dgv.Rows.Count)
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 匯出Excel_writes_the_statement_its_totals_and_the_票期_block()
        執行(Sub()
               Dim 月 = #2031/05/15#
               準備("PA51", 月)
               Dim 表 = 開啟(月)
               Try
                   編輯(表.供應商1_dgv, "公司%", 列(表.供應商1_dgv, "PA51").Index, "60")
                   表.存檔_bt.PerformClick()
                   表.匯出Excel_bt.PerformClick()
                   Assert.Contains("列印完成!!!", 訊息)
                   ' The worksheet object is read from the form's private field xlSheet by
                   ' reflection, since the form keeps it after exporting.
                   Dim 頁 = 表.GetType().GetField("xlSheet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(表)
                   Assert.Equal("範例公司-採購應付帳款 - 2031/05", 頁.Range("A1").Value)
                   ' Row 3 holds PA51: 350 of goods and 350 to pay, due 2031/06/30, with the 60/40
                   ' split of 210 and 140.
                   Assert.Equal({"PA51", "簡PA51", 350.0, 350.0, "2031/06/30", 210.0, 140.0}, {"A3", "B3", "C3", "G3", "H3", "I3", "J3"}.Select(Function(格) 頁.Range(格).Value))
                   Assert.Equal("合計", 頁.Range("A4").Value)
                   Assert.Equal(210.0, 頁.Range("I4").Value)
                   ' A separate block from row 7 groups the company amount by due date.
                   Assert.Equal({"票期", "2031/06/30", 210.0}, {"H7", "H8", "I8"}.Select(Function(格) 頁.Range(格).Value))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 轉財務系統_makes_the_voucher_and_again_replaces_it_keeping_the_approval()
        執行(Sub()
               Dim 月 = #2031/06/15#
               準備("PA61", 月)
               Dim 表 = 開啟(月)
               Try
                   編輯(表.供應商1_dgv, "公司%", 列(表.供應商1_dgv, "PA61").Index, "60")
                   表.轉財務系統_bt.PerformClick()
                   ' A company part and a personal part make two requests. The voucher number
                   ' carries 2031/06/25, the last day of the 26th-to-25th accounting month.
                   Assert.Contains("單據轉完成，申請2筆。公司1筆、個人1筆。", 訊息)
                   Const 單號 = "OE-20310625-001"
                   Dim 帳 = 查("SELECT 支出, 類別, 銀行, 流水號, 備註 FROM 公帳流水帳 WHERE 支付單號 = N'" & 單號 & "' ORDER BY 項次")
                   Assert.Equal(2, 帳.Rows.Count)
                   ' Lines come back in 項次 order: the company's 210 first, the personal 140
                   ' second. The first is charged to the selected sub-account and paid from 台幣現金.
                   Assert.Equal(210.0, CDbl(帳.Rows(0)("支出")))
                   Assert.Equal(140.0, CDbl(帳.Rows(1)("支出")))
                   Assert.Equal(表.子會科編號_cb.Text, 帳.Rows(0)("類別"))
                   Assert.Equal("台幣現金", 帳.Rows(0)("銀行"))
                   ' The two line serials are consecutive.
                   Assert.Equal("B31073100", 帳.Rows(0)("流水號"))
                   Assert.Equal("B31073101", 帳.Rows(1)("流水號"))
                   寫("UPDATE 公帳控制表 SET 審核人 = N'主管', 審核日期 = N'2031/06/30', 出納 = N'主管', 出納日期 = N'2031/06/30' WHERE 支付單號 = N'" & 單號 & "'")
                   訊息.Clear()
                   回答.Enqueue("OK")
                   表.轉財務系統_bt.PerformClick()
                   ' A second transfer finds the existing voucher and asks before replacing it;
                   ' the queued OK accepts.
                   Assert.Contains("已有財務資料是否更新?", 訊息)
                   Dim 頭 = 查("SELECT 審核人 FROM 公帳控制表 WHERE 支付單號 LIKE N'OE-20310625-%'")
                   ' Only one header remains for that date, and the approver written earlier is
                   ' kept.
                   Assert.Equal(1, 頭.Rows.Count)
                   Assert.Equal("主管", 頭.Rows(0)(0))
                   帳 = 查("SELECT 出納, 公帳, 出納日期 FROM 公帳流水帳 WHERE 支付單號 = N'" & 單號 & "'")
                   Assert.Equal(2, 帳.Rows.Count)
                   ' The rebuilt lines carry the approval over: 出納 is set on the first, 公帳 on the
                   ' second, and the cashier date is kept.
                   Assert.True(CBool(帳.Rows(0)("出納")) And CBool(帳.Rows(1)("公帳")))
                   Assert.Equal("2031/06/30", 帳.Rows(0)("出納日期"))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 轉財務系統_without_a_currency_makes_no_voucher()
        執行(Sub()
               Dim 月 = #2031/07/15#
               準備("PA71", 月)
               Dim 表 = 開啟(月)
               Try
                   表.幣別_cb.SelectedIndex = -1
                   表.轉財務系統_bt.PerformClick()
                   ' With no currency selected the transfer stops with a message and writes no
                   ' header for 2031/07/25.
                   Assert.Contains("沒有選擇會計科目或幣別。", 訊息)
                   Assert.Equal(0, 查("SELECT 支付單號 FROM 公帳控制表 WHERE 支付單號 LIKE N'OE-20310725-%'").Rows.Count)
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    ' Supplier 代號 (結算日 30) with two approved purchase lines, 2 × 100 and 3 × 50 (costs times 倍), arriving on day 10 of 月.
    Private Shared Sub 準備(代號 As String, 月 As Date, Optional 倍 As Double = 1)
        以管理員登入()
        ' Accounts, warehouse, state and customisation codes are seeded once per database, keyed
        ' on whether account 0901 exists.
        If 查("SELECT 編號 FROM 會計科目 WHERE 編號 = N'0901'").Rows.Count = 0 Then
            寫("INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 停用) VALUES (N'0901', N'應付測試', N'應付測試', N'應付測試', N'1', 1, 0)",
              "INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 停用) VALUES (N'0901-01', N'應付帳款', N'應付測試', N'應付帳款', N'2', 1, 0)",
              "INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'1', N'TW1', N'測試倉')",
              "INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'測試', N'T1')",
              "INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'測試', N'MA0901')")
            ' Adds six level-3 accounts, 0901-01-01 to 0901-01-06, under 應付帳款.
            For i = 1 To 6
                寫("INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 停用) VALUES (N'0901-01-0" & i & "', N'應付帳款" & i & "', N'應付測試', N'應付帳款', N'3', 0, 0)")
            Next
        End If
        寫("INSERT INTO 供應商資料表 (編號, 簡稱, 結算日) VALUES (N'" & 代號 & "', N'簡" & 代號 & "', 30)",
          "INSERT INTO 物料資料庫 (料號, 品名, 是否有圖) VALUES (N'" & 代號 & "-01', N'品" & 代號 & "', 0)")
        ' With 倍 at 1 the two lines total 2 × 100 + 3 × 50 = 350.
        Dim 數量 = {2.0, 3.0}, 成本 = {100.0, 50.0}
        For i = 0 To 1
            ' SQL_採購控制表_新增 takes no arguments, so these globals are set before each call; the two
            ' line ids are 代號-0 and 代號-1.
            PA1 = 代號 & "-" & i : PA2 = "S" & 代號 : PA3 = 代號 : PA4 = 代號 & "-01" : PA5 = "T1" : PA6 = "MA0901" : PA7 = "TW1" : PA8 = ""
            NU1 = 數量(i) : NU2 = 成本(i) * 倍 : NU3 = NU1 * NU2 : BL1 = True : PA13 = ""
            ' Order and apply dates are the 1st of the month and arrival the 10th, inside the
            ' 26th-to-25th window the screen shows.
            PA9 = gUserName : PA10 = Format(月, "yyyy/MM/01") : PA11 = PA10 : PA12 = Format(月, "yyyy/MM/10")
            SQL_採購控制表_新增()
            ' The shared conn is closed after each insert, before the globals are set for the next
            ' line.
            conn.Close()
        Next
    End Sub

    ' The screen opened from the main window's menu, moved (會計月) to the month of 月: the 26th of the month before to the 25th.
    Private Shared Function 開啟(月 As Date) As 採購應付帳款
        MyProject.Forms.YD_ERP_SYS.Show()
        ' Finds the item by its text under any top-level menu; First throws if no item has that
        ' text.
        MyProject.Forms.YD_ERP_SYS.選單_ms.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(區) 區.DropDownItems.Cast(Of ToolStripItem)).First(Function(項) 項.Text = "採購應付帳款").PerformClick()
        Dim 表 = MyProject.Forms.採購應付帳款
        表.中間日期_dtp.Value = 月.AddMonths(-1)
        表.下個月_bt.PerformClick()
        Return 表
    End Function

    Private Shared Function 列(格 As DataGridView, 編號 As String) As DataGridViewRow
        ' Single throws unless exactly one row has that 編號, so a duplicate or missing supplier row
        ' fails the test.
        Return 格.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("編號").Value.ToString = 編號)
    End Function

    ' A click on a row (CellClick has no programmatic trigger).
    Private Shared Sub 點(格 As DataGridView, 列號 As Integer)
        格.CurrentCell = 格.Rows(列號).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        格.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(格, {New DataGridViewCellEventArgs(格.CurrentCell.ColumnIndex, 列號)})
    End Sub

    ' Types 文字 into a cell and leaves it, as a user does.
    Private Shared Sub 編輯(格 As DataGridView, 欄 As String, 列號 As Integer, 文字 As String)
        格.CurrentCell = 格(欄, 列號)
        格.BeginEdit(True)
        格.EditingControl.Text = 文字
        格.EndEdit()
    End Sub

    Private Shared Sub 寫(ParamArray 句 As String())
        ' All statements share one open connection and run in order; the first one that fails
        ' throws and the rest are skipped.
        Using 連 As New SqlClient.SqlConnection(ConString)
            連.Open()
            For Each s In 句
                Using 令 As New SqlClient.SqlCommand(s, 連)
                    令.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function 查(s As String) As DataTable
        Dim 表 As New DataTable
        ' The adapter opens and closes its own connection from the connection string.
        Using 取 As New SqlClient.SqlDataAdapter(s, ConString)
            取.Fill(表)
        End Using
        Return 表
    End Function
End Class
