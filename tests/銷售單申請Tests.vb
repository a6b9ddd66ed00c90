Imports System.Reflection
Imports YD_ERP_SYS.My

' Shared by the 銷售單申請 and 銷售單審核 tests: a salesperson logged in, the warehouse, states and one material
' with stock (data of other screens, written straight to the database once), and orders entered through 申請.
Friend Module 銷售單測試
    ''' <summary>
    ''' 序 starts at a random six-digit value so that numbers from one run are unlikely to meet rows
    ''' left in the database by an earlier run. Six digits after a one-digit salesperson number give
    ''' the seven digits that 開立 demands.
    ''' </summary>
    Private 序 As Integer = New Random().Next(100000, 800000)
    ''' <summary>
    ''' Set once 建資料 has run, so that later logins in the same run do not insert the shared rows a
    ''' second time.
    ''' </summary>
    Private 已建 As Boolean

    ' Salesperson 1 (level 3, CC37 off: orders wait for approval) logs in through LoginForm1.
    Sub 業務登入()
        If Not 已建 Then 建資料()
        ' Clearing the combo first makes the text that 登入 sets a real change, even when the
        ' salesperson is already selected from an earlier test.
        MyProject.Forms.LoginForm1.使用者帳號_cb.Text = "" '登入 sets the account text, which must change to be taken
        登入("1", "s1")
        ' The login must leave the global user name and salesperson number set, because the
        ' screens and 建單 read them.
        Assert.Equal({"業務甲", "1"}, {gUserName, 業務號碼})
    End Sub

    Private Sub 建資料()
        ' Mono sends the pointer's moves to a closed MDI child under it, and the exception ends the application:
        ' the pointer is kept on the main window's menu line.
        Cursor.Position = New Drawing.Point(1200, 2)
        ' The seed rows are the salesperson with CC37 = 0, two level-A warehouses, two stock
        ' states, two custom states and a freight area with 起車 500. They also add a supplier,
        ' material S1001 with cost 100, and one receipt of 20 into SW1, which is the 20 the stock
        ' and 可用 checks expect.
        For Each 句 In {"INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 職稱, 級別, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19, CC20, CC21, CC22, CC23, CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37, ID卡號) VALUES (N'業務甲', N'1', N's1', N'業務', N'3', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, N'')",
                        "INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'A', N'SW1', N'銷一倉')",
                        "INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'A', N'SW2', N'銷二倉')",
                        "INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'銷庫存品', N'SS1')",
                        "INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'銷備品', N'SS2')",
                        "INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'銷標準', N'MA0801')",
                        "INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'銷訂製', N'MA0802')",
                        "INSERT INTO 送貨起車參數 (地區, 起車, 最低售額) VALUES (N'銷台北', 500, 30000)",
                        "INSERT INTO 供應商資料表 (編號, 簡稱, 停用) VALUES (N'2901', N'銷北一', 0)",
                        "INSERT INTO 物料資料庫 (料號, 供應商編號, 成本, 品名, 停用, 是否有圖, 最低庫存量) VALUES (N'S1001', N'2901', 100, N'銷測板材', 0, 0, 5)",
                        "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態, 採購單號) VALUES (N'WH000000001', N'SX0001', N'A', N'SW1', N'S1001', 20, 0, N'倉管', N'2026/01/02', N'入庫', N'2026/01/02', N'SS1', N'MA0801', N'')"}
            寫(句)
        Next
        已建 = True
    End Sub

    ''' <summary>
    ''' Each statement opens and disposes its own connection, so no connection or transaction is
    ''' shared between steps or tests.
    ''' </summary>
    Sub 寫(句 As String)
        Using 連 As New SqlClient.SqlConnection(ConString)
            連.Open()
            Call New SqlClient.SqlCommand(句, 連).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The adapter opens and closes the connection around Fill, so the result comes back already
    ''' detached from the database.
    ''' </summary>
    Function 查(句 As String) As DataTable
        Dim 表 As New DataTable
        Using 連 As New SqlClient.SqlConnection(ConString)
            ' A query with no rows leaves 表 empty, and callers that read Rows(0) then fail, which
            ' serves as a failing check.
            Call New SqlClient.SqlDataAdapter(句, 連).Fill(表)
        End Using
        Return 表
    End Function

    ''' <summary>
    ''' Example: with 序 at 123456 and salesperson "1", the counter becomes 123457 and the number
    ''' returned is "1123457". Every call within one run gives a different number.
    ''' </summary>
    Function 新單號(業務 As String) As String
        序 += 1
        Return 業務 & 序
    End Function

    ' Raises a control's event as the framework does (OnCellClick, OnCellEndEdit, OnKeyPress ...).
    Sub 引發(控制項 As Control, 方法 As String, 參數 As EventArgs)
        控制項.GetType().GetMethod(方法, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(控制項, {參數})
    End Sub

    ''' <summary>
    ''' The column is looked up by name and the row is given by index, so a missing column or row
    ''' throws before the event is raised.
    ''' </summary>
    Sub 點(格 As DataGridView, 欄 As String, 列 As Integer)
        引發(格, "OnCellClick", New DataGridViewCellEventArgs(格.Columns(欄).Index, 列))
    End Sub

    ''' <summary>
    ''' 欄值 alternates column and value and so must have an even length. Example: ("售價", 90, 5,
    ''' "銷二倉") sets 售價 to 90 and column 5 to 銷二倉.
    ''' </summary>
    Sub 改(格 As DataGridView, 列 As Integer, ParamArray 欄值 As Object())
        ' CellEndEdit is raised only once, after all the values are in, and only for the first
        ' column given. The screen's end-edit handler therefore sees every change together.
        For i = 0 To 欄值.Length - 1 Step 2 '欄 is a name or, for the inserted combo columns, an index
            格.Item(欄值(i), 列).Value = 欄值(i + 1)
        Next
        引發(格, "OnCellEndEdit", New DataGridViewCellEventArgs(格.Item(欄值(0), 列).ColumnIndex, 列))
    End Sub

    ' New order through 開立庫存調整單_bt with a new customer through 客戶資料驗證_bt; with a line it is saved
    ' by the first add (存檔2), else by 存檔_bt.
    Function 建單(表 As 銷售單申請, Optional 含一行 As Boolean = True) As String
        ' The number is built from whichever salesperson 業務_cb shows. This is how 刪除 gets an order
        ' that belongs to salesperson "2".
        Dim 號 = 新單號(表.業務_cb.Text)
        回答.Enqueue(號)
        表.開立庫存調整單_bt.PerformClick()
        表.客戶_tb.Text = "客" & 號 : 表.電話1_tb.Text = "02-" & 號
        回答.Enqueue("OK")
        表.客戶資料驗證_bt.PerformClick()
        ' 加一行 uses 3 pieces at 200, which is the 600 line total and the 630 with tax that later
        ' checks rely on.
        If 含一行 Then 加一行(表, 3, 200) Else 表.存檔_bt.PerformClick()
        Return 號
    End Function

    ' The line grid after reloads: its bound columns and the three dropdowns once, in the places the index-based settings give.
    Sub 明細欄位(格 As DataGridView)
        ' There are 21 columns in all. Only the 12 listed are visible, and they must appear in
        ' this order, each shown once.
        Assert.Equal(21, 格.Columns.Count)
        Assert.Equal({"項次", "料號", "品名", "倉名", "訂製", "狀態", "備註", "數量", "成本", "單價", "含稅", "售價"}, 格.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name))
    End Sub

    ''' <summary>
    ''' Enter in the search box fills the material list, and a click on its first row selects S1001.
    ''' Cost is always 100, matching the seeded material.
    ''' </summary>
    Sub 加一行(表 As 銷售單申請, 數量 As Integer, 售價 As Integer)
        表.查詢_tb.Text = "S1001"
        引發(表.查詢_tb, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        點(表.物料清單_dgv, "料號", 0)
        表.訂購數量_nud.Value = 數量 : 表.售價_nud.Value = 售價 : 表.成本_nud.Value = 100
        表.選定內容加入庫存調整申請單_bt.PerformClick()
    End Sub
End Module

Public Class 銷售單申請Tests
    <Fact>
    Public Sub 畫面_opens_from_the_menu_as_MDI_child_with_materials_and_own_orders()
        執行(Sub()
               業務登入()
               ' The first form is closed and the screen is opened again, so the order list and
               ' materials shown come from the database rather than from the earlier state.
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               Dim 號 = 建單(表, False)
               表.Close()
               表 = CType(開啟("銷售單申請"), 銷售單申請)
               Assert.Same(MyProject.Forms.YD_ERP_SYS, 表.MdiParent)
               Assert.Equal("1", 表.業務_cb.Text)
               Dim 物料 = 列(表.物料清單_dgv, "料號", "S1001")
               Assert.Equal("銷一倉", 表.物料清單_dgv.Item("倉名", 物料).Value)
               ' The stock column must show the 20 pieces from the seeded receipt row.
               Assert.Equal(20.0, CDbl(表.物料清單_dgv.Item("庫存", 物料).Value))
               Dim 單 = 表.銷售單據_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("單號").Value.ToString).ToList()
               Assert.Contains(號, 單)
               ' Every listed order number starts with "1", the logged-in salesperson's number, so
               ' orders of other salespeople are not listed.
               Assert.All(單, Sub(s) Assert.StartsWith("1", s))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 開立_asks_for_a_new_7_digit_number_and_writes_the_order_and_its_balance_row()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               Dim 舊 = 建單(表, False)
               Dim 號 = 新單號("1")
               ' The three bad answers are, in order, an existing number, five digits, and a
               ' letter inside seven characters. Each is refused with its own message, in that
               ' order.
               For Each 答 In {舊, "12345", "1x34567"}
                   回答.Enqueue(答)
                   表.開立庫存調整單_bt.PerformClick()
               Next
               Assert.Equal({"輸入的銷售單號重複。", "輸入的單號需要完整七個數字。", "請輸入數字。"}, 訊息.Where(Function(t) t.StartsWith("輸入") OrElse t.StartsWith("請輸入數字")).ToArray())
               ' The previous order's serial is read before the new one is made, so that the next
               ' assertion can derive the expected value.
               Dim 前 = 查("SELECT 流水號 FROM 銷售控制表 WHERE 單號 = '" & 舊 & "'").Rows(0)(0).ToString
               回答.Enqueue(號)
               表.開立庫存調整單_bt.PerformClick()
               Dim 頭 = 查("SELECT 流水號, 客戶編號, 單位主管, 業務人員 FROM 銷售控制表 WHERE 單號 = '" & 號 & "'")
               ' The serial is "PO" plus the previous one's last eight digits plus one. Example:
               ' PO00000041 gives PO00000042.
               Assert.Equal("PO" & Format(Val(Right(前, 8)) + 1, "00000000"), 頭.Rows(0)("流水號"))
               ' A newly opened order has no customer number and no unit manager. The
               ' salesperson's name is filled in from the login.
               Assert.Equal({"", "", "業務甲"}, {頭.Rows(0)("客戶編號"), 頭.Rows(0)("單位主管"), 頭.Rows(0)("業務人員")})
               Dim 款 = 查("SELECT 項次, 內容, 金額 FROM 銷售收款事項 WHERE 單號 = '" & 號 & "'")
               ' Each new order gets a balance row with item 0, content 未收餘額 and amount 0.
               Assert.Equal({"0", "未收餘額", "0"}, {款.Rows(0)(0).ToString, 款.Rows(0)(1).ToString, CInt(款.Rows(0)(2)).ToString})
               Assert.Equal(號, 表.單號_tb.Text)
               ' While an order is open, both opening another order and choosing from the order
               ' list are disabled.
               Assert.False(表.開立庫存調整單_bt.Enabled)
               Assert.False(表.銷售單據_dgv.Enabled)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 客戶_created_found_and_picked_through_客戶資料表()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               Dim 號 = 新單號("1")
               回答.Enqueue(號)
               表.開立庫存調整單_bt.PerformClick()
               表.銷售備註_bt.PerformClick()
               ' An action that saves refuses to run until a customer is set, and the refusal is
               ' the last message.
               Assert.StartsWith("銷售單據要指定完客戶才可存檔", 訊息.Last())
               表.客戶_tb.Text = "客" & 號 : 表.住址_tb.Text = "台北市"
               回答.Enqueue("OK")
               表.客戶資料驗證_bt.PerformClick()
               Assert.Equal("客戶資料新增完畢，請記得存檔。", 訊息.Last())
               Dim 客 = 查("SELECT 舊編, 地址 FROM 客戶資料表 WHERE 名稱 = N'客" & 號 & "'")
               Assert.Equal({表.客戶編號_tb.Text, "台北市"}, {客.Rows(0)(0).ToString, 客.Rows(0)(1).ToString})
               ' A new customer's number starts with the salesperson's number and is shown in
               ' 客戶編號_tb.
               Assert.StartsWith("1", 表.客戶編號_tb.Text)
               表.客戶編號_tb.Text = ""
               表.客戶_tb.Text = "客" & 號
               表.客戶資料驗證_bt.PerformClick()
               ' With the number cleared and an existing name entered, validation finds the saved
               ' customer instead of adding another.
               Assert.Equal(客.Rows(0)(0), 表.客戶編號_tb.Text)
               表.客戶編號_tb.Text = ""
               ' 客戶資料查詢_bt shows the picker modally, so the click does not return until the picker
               ' closes. The timer ticks inside that modal loop and works the picker from there.
               Dim 計時 As New Timer With {.Interval = 10}
               AddHandler 計時.Tick, Sub()
                                       Dim 挑 = Application.OpenForms.OfType(Of 客戶資料表).FirstOrDefault()
                                       ' The handler waits until the picker is visible, and stops
                                       ' the timer before acting so that it cannot run twice.
                                       If 挑 Is Nothing OrElse Not 挑.Visible Then Exit Sub
                                       計時.Stop()
                                       挑.查詢_tb.Text = "客" & 號
                                       挑.查詢_bt.PerformClick()
                                       挑.客戶_dgv.CurrentCell = 挑.客戶_dgv.Item("編號", 0)
                                       挑.指定_bt.PerformClick()
                                   End Sub
               計時.Start()
               表.客戶資料查詢_bt.PerformClick()
               Assert.Equal(客.Rows(0)(0), 表.客戶編號_tb.Text)
               ' Picking a customer also brings the stored address back into 住址_tb.
               Assert.Equal("台北市", 表.住址_tb.Text)
               寫("INSERT INTO 客戶資料表 (流水號, 舊編, 名稱) VALUES (N'CL000000000', N'19999', N'')") 'salesperson 1's last number
               表.客戶編號_tb.Text = "" : 表.客戶_tb.Text = "新客" & 號
               回答.Enqueue("OK")
               表.客戶資料驗證_bt.PerformClick()
               寫("DELETE 客戶資料表 WHERE 流水號 = N'CL000000000'")
               ' The temporary row is deleted before these checks, so it cannot affect later tests
               ' even if a check fails.
               Assert.Equal("此業務的客戶編號已達上限，無法新增客戶資料。", 訊息.Last())
               ' When the number limit is reached, no customer row is written.
               Assert.Equal(0, 查("SELECT 舊編 FROM 客戶資料表 WHERE 名稱 = N'新客" & 號 & "'").Rows.Count)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 客戶資料表_刪除_deletes_the_clicked_customer_after_OK_only()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               Dim 號 = 建單(表, False)
               ' Counts the customers whose name belongs to this order, before and after each
               ' delete.
               Dim 數 = Function() 查("SELECT 舊編 FROM 客戶資料表 WHERE 名稱 = N'客" & 號 & "'").Rows.Count
               ' -1 marks the count as not yet taken. It is recorded once, right after the first
               ' (Cancel) delete.
               Dim 取消後 = -1
               Dim 計時 As New Timer With {.Interval = 10}
               AddHandler 計時.Tick, Sub()
                                       Dim 挑 = Application.OpenForms.OfType(Of 客戶資料表).FirstOrDefault()
                                       If 挑 Is Nothing OrElse Not 挑.Visible Then Exit Sub
                                       計時.Stop()
                                       挑.刪除_bt.PerformClick()
                                       挑.查詢_tb.Text = "客" & 號
                                       挑.查詢_bt.PerformClick()
                                       點(挑.客戶_dgv, "客戶", 0)
                                       For Each 答 In {"Cancel", "OK"} 'the harness answers the modal picker too (its 查詢_tb) before the message box
                                           回答.Enqueue(挑.查詢_tb.Text) : 回答.Enqueue(答)
                                           挑.刪除_bt.PerformClick()
                                           If 取消後 = -1 Then 取消後 = 數()
                                       Next
                                       挑.Close()
                                   End Sub
               計時.Start()
               表.客戶資料查詢_bt.PerformClick()
               Assert.Contains("沒有選擇客戶。", 訊息)
               Assert.Equal(2, 訊息.Where(Function(t) t = "確定要刪除該筆資料?").Count())
               ' Cancel leaves the customer in place (count 1), and OK removes it (count 0).
               Assert.Equal({1, 0}, {取消後, 數()})
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 明細_added_from_the_material_list_edited_in_the_grid_and_deleted()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               Dim 號 = 建單(表)
               Assert.Contains("存檔完成。", 訊息)
               ' The stock panel for the added line shows the seeded warehouse with all 20 pieces
               ' available.
               Assert.Equal({"銷一倉", "20"}, {表.區域庫存_dgv.Item("倉名", 0).Value.ToString, 表.區域庫存_dgv.Item("可用", 0).Value.ToString})
               Dim 行 = 查("SELECT 料號, 數量, 售價, 成本, 狀態, 倉儲狀態, 物料狀態, 訂製狀態 FROM 銷售明細表 WHERE 單號 = '" & 號 & "'")
               ' Numbers are turned into text through CDbl, so a stored 3.00 compares as "3". A
               ' new line is saved as 未有貨 with the seeded warehouse and states.
               Assert.Equal({"S1001", "3", "200", "100", "未有貨", "SW1", "SS1", "MA0801"}, 行.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is String, v, CDbl(v).ToString)).ToArray())
               ' The grid's 售價 is the line total, 3 × 200 = 600, while the table keeps the unit
               ' price 200.
               Assert.Equal(600.0, CDbl(表.銷售明細_dgv.Item("售價", 0).Value))
               加一行(表, 1, 50)
               ' Adding a material that the order already has is refused with a message.
               Assert.StartsWith("該料號已經在本單據中申請過了", 訊息.Last())
               Assert.Equal(2, 表.銷售明細_dgv.Rows.Count)
               Dim 甲 = 表.銷售明細_dgv.Item("資料流水號", 0).Value.ToString
               改(表.銷售明細_dgv, 0, "售價", 90, 5, "銷二倉", 7, "銷訂製", 9, "銷備品")
               Assert.Equal(90.0, CDbl(表.銷售明細_dgv.Item("單價", 0).Value))
               表.存檔_bt.PerformClick()
               行 = 查("SELECT 售價, 倉儲狀態, 訂製狀態, 物料狀態 FROM 銷售明細表 WHERE 資料流水號 = '" & 甲 & "'")
               ' After 存檔 the table holds the edited price and the codes that match the chosen
               ' warehouse, custom state and stock state.
               Assert.Equal({"90", "SW2", "MA0802", "SS2"}, 行.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is String, v, CDbl(v).ToString)).ToArray())
               點(表.銷售明細_dgv, "料號", 列(表.銷售明細_dgv, "資料流水號", 甲))
               回答.Enqueue("OK")
               表.刪除單據上點選的資料_bt.PerformClick()
               Assert.Equal(0, 查("SELECT 料號 FROM 銷售明細表 WHERE 資料流水號 = '" & 甲 & "'").Rows.Count)
               Assert.Equal(1, 表.銷售明細_dgv.Rows.Count)
               ' After the delete, the material list still offers S1001.
               Assert.Equal("S1001", 表.物料清單_dgv.Item("料號", 0).Value)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 備註_and_收款_added_edited_deleted_with_card_payment_and_totals()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               Dim 號 = 建單(表)
               表.銷售備註_bt.PerformClick()
               改(表.銷售備註_dgv, 0, "收入", 500, "支出", 100)
               ' A row with both income and expense is refused.
               Assert.Equal("支出與收入不能同時有金額", 訊息.Last())
               Application.DoEvents() 'the discarded row is reloaded once the screen's message loop runs
               改(表.銷售備註_dgv, 0, "備註", "安裝", "收入", 500)
               Assert.Equal({"500", "500"}, {表.收入小計_tb.Text, 表.額外收支_tb.Text})
               寫("INSERT INTO 銷售收款事項 (資料流水號, 單號, 項次, 內容, 金額) VALUES (N'ST000000000', N'0000000', 99, N'', 0)") '項次 runs across all orders
               表.新增一筆收款事項_bt.PerformClick()
               改(表.收款事項_dgv, 列(表.收款事項_dgv, "內容", ""), "內容", "訂金", "金額", 200)
               ' After a 200 deposit, the balance row shows 400.
               Assert.Equal(400, CInt(表.收款事項_dgv.Item("金額", 列(表.收款事項_dgv, "內容", "未收餘額")).Value))
               表.刷卡收款_bt.PerformClick()
               ' 刷卡收款 turns on tax for the order, while the line's own 含稅 cell stays off.
               Assert.True(表.含稅_ch.Checked)
               Assert.False(CBool(表.銷售明細_dgv.Item("含稅", 0).Value))
               改(表.收款事項_dgv, 列(表.收款事項_dgv, "內容", "刷卡"), "金額", 300)
               ' The values are checked in this order: card total, card tax, card commission, tax,
               ' price subtotal, material cost, overhead, estimated profit.
               Assert.Equal({"300", "15", "6", "15", "585", "300", "18", "761"}, {表.刷卡總和_tb.Text, 表.刷卡稅金_tb.Text, 表.刷卡傭金_tb.Text, 表.稅金_tb.Text, 表.售價小計_tb.Text, 表.物料成本_tb.Text, 表.管銷費用_tb.Text, 表.預估利潤_tb.Text})
               表.存檔_bt.PerformClick()
               Assert.Equal("安裝 500", 查("SELECT 備註, 收入 FROM 銷售備註表 WHERE 單號 = '" & 號 & "'").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CInt(r(1))).Single())
               Dim 款 = Function() 查("SELECT 內容, 金額 FROM 銷售收款事項 WHERE 單號 = '" & 號 & "' ORDER BY 內容").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CInt(r(1))).ToArray()
               Assert.Equal({"未收餘額 100", "刷卡 300", "訂金 200"}, 款()) '刷卡 is listed above 未收餘額 (strokes) and comes off it
               ' The item number comes from a count that runs across all orders, so it is at least
               ' 100.
               Assert.True(CInt(查("SELECT 項次 FROM 銷售收款事項 WHERE 單號 = '" & 號 & "' AND 內容 = N'訂金'").Rows(0)(0)) >= 100)
               點(表.收款事項_dgv, "內容", 列(表.收款事項_dgv, "內容", "未收餘額"))
               表.刪除收款事項上點選的資料_bt.PerformClick()
               ' The balance row cannot be deleted.
               Assert.Equal("不能刪除 [未收餘額] 或 [刷卡] 選項!!", 訊息.Last())
               點(表.收款事項_dgv, "內容", 列(表.收款事項_dgv, "內容", "訂金"))
               回答.Enqueue("OK")
               表.刪除收款事項上點選的資料_bt.PerformClick()
               點(表.收款事項_dgv, "內容", 列(表.收款事項_dgv, "內容", "刷卡"))
               表.刷卡可刪除_ch.Checked = True
               回答.Enqueue("OK")
               表.刪除收款事項上點選的資料_bt.PerformClick()
               Assert.Equal({"未收餘額 100"}, 款())
               Assert.False(表.刷卡可刪除_ch.Checked)
               點(表.銷售備註_dgv, "備註", 0)
               回答.Enqueue("OK")
               表.刪除備註_bt.PerformClick()
               Assert.Equal(0, 查("SELECT 備註 FROM 銷售備註表 WHERE 單號 = '" & 號 & "'").Rows.Count)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 存檔_Reset_and_freight_Enter_write_the_order_which_comes_back_when_clicked()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               ' Two orders are made: 另 without lines and 號 with one line. This lets the later
               ' clicks switch between a taxed order and an untaxed one.
               Dim 另 = 建單(表, False)
               Dim 號 = 建單(表)
               表.交貨日期_dtp.Value = New Date(2031, 5, 6)
               表.送貨地點_cb.Text = "銷台北"
               表.含稅_ch.Checked = True
               ' Choosing the area 銷台北 fills in the freight from its seeded 起車 of 500.
               Assert.Equal("500", 表.司機運費_tb.Text)
               表.存檔_bt.PerformClick()
               Dim 頭 = Function() 查("SELECT 交貨日期, 送貨地點, 運費, 含稅, 稅金, 銷貨總額, 客戶編號 FROM 銷售控制表 WHERE 單號 = '" & 號 & "'").Rows(0)
               ' 銷貨總額 630 is the 600 line total plus 30 tax. Decimal columns are compared as whole
               ' numbers.
               Assert.Equal({"2031/05/06", "銷台北", "500", "True", "30", "630", 表.客戶編號_tb.Text}, 頭().ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CInt(v).ToString, v.ToString)).ToArray())
               表.司機運費_tb.Text = "800"
               引發(表.司機運費_tb, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
               ' Enter in the freight box writes the new freight at once, without 存檔.
               Assert.Equal(800, CInt(頭()("運費")))
               表.Reset_bt.PerformClick()
               ' Reset writes the freight back to 500 and leaves the totals at 630, 600 and 30.
               Assert.Equal(500, CInt(頭()("運費")))
               Assert.Equal({"630", "600", "30"}, {表.銷售合計_tb.Text, 表.售價小計_tb.Text, 表.稅金_tb.Text})
               表.Close()
               表 = CType(開啟("銷售單申請"), 銷售單申請)
               ' Opening 號, then 另, then 號 again checks that loading an order fully replaces what
               ' the previous one left on the screen.
               For Each 選 In {號, 另, 號}
                   點(表.銷售單據_dgv, "單號", 列(表.銷售單據_dgv, "單號", 選))
               Next
               明細欄位(表.銷售明細_dgv)
               Assert.Equal("應所拆售價稅金大於刷卡稅金，計算正常，利潤中扣除刷卡傭金", 表.通知_lb.Text) 'taxed, no card: not 另's 無稅金
               Assert.Equal({"客" & 號, "銷台北", "2031/05/06", "500"}, {表.客戶_tb.Text, 表.送貨地點_cb.Text, Format(表.交貨日期_dtp.Value, "yyyy/MM/dd"), 表.司機運費_tb.Text})
               Assert.True(表.含稅_ch.Checked)
               ' With tax on, the line's grid total is 630 rather than 600.
               Assert.Equal(630.0, CDbl(表.銷售明細_dgv.Item("售價", 0).Value))
               Assert.Equal("未收餘額", 表.收款事項_dgv.Item("內容", 0).Value)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 刪除_only_own_orders_or_level_1_and_an_unsaved_new_order_goes_on_close()
        執行(Sub()
               業務登入()
               Dim 表 = CType(開啟("銷售單申請"), 銷售單申請)
               ' Rows for one number across the control, line and payment tables. A saved order
               ' with one line counts 3: the header, the line and the balance row.
               Dim 數 = Function(號 As String) {"銷售控制表", "銷售明細表", "銷售收款事項"}.Sum(Function(t) 查("SELECT 單號 FROM " & t & " WHERE 單號 = '" & 號 & "'").Rows.Count)
               Dim 己 = 建單(表)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Equal(0, 數(己))
               Assert.DoesNotContain(己, 表.銷售單據_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("單號").Value.ToString))
               表.業務_cb.Text = "2"
               Dim 他 = 建單(表)
               表.刪除_bt.PerformClick()
               Assert.Equal("只能刪除屬於自己的單據。", 訊息.Last())
               Assert.Equal(3, 數(他))
               以管理員登入()
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               ' After the administrator login, the same delete removes all three rows.
               Assert.Equal(0, 數(他))
               Dim 新 = 新單號("2")
               回答.Enqueue(新)
               表.開立庫存調整單_bt.PerformClick()
               ' A new order that was never saved already has 2 rows, the header and the balance
               ' row, and closing the screen removes both.
               Assert.Equal(2, 數(新))
               表.Close()
               Assert.Equal(0, 數(新))
           End Sub)
    End Sub
End Class
