' 倉儲出庫: the jobs of the shipping screen, run through its own controls against the SQL Server stand-in. Orders are
' entered with the SQL Subs that 銷售單申請 and 銷售單審核 use (new order, customer, save, lines, approval).
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Reflection
Imports YD_ERP_SYS.My

Public Class 倉儲出庫Tests
    ''' <summary>
    ''' Counter shared by every test in the class and bumped by 準備, 新料 and 建立訂單. It keeps customer
    ''' names, part numbers and order numbers apart within one run, and it starts from 0 again in
    ''' each run.
    ''' </summary>
    Private Shared 號 As Integer = 0
    ''' <summary>
    ''' Codes that both 入庫 rows and order lines carry, so stock and lines meet on the same
    ''' warehouse, stock state and custom state.
    ''' </summary>
    Private Const 倉碼 As String = "W9", 狀態碼 As String = "S9", 訂製碼 As String = "MA0009"

    <Fact>
    Public Sub 清單_lists_approved_unshipped_orders_by_salesperson_and_customer()
        執行(Sub()
               Dim 客戶 = 準備()
               ' The unapproved order for the same customer is made next. It must stay out of the
               ' list.
               Dim 核准 = 建立訂單(客戶, True, {新料(), 1, 100})
               建立訂單(客戶, False, {新料(), 1, 100})
               Dim 表 = 開畫面()
               表.客戶1_tb.Text = 客戶
               引發(表.客戶1_tb, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
               ' Only the approved order of this customer is listed after Enter in the customer
               ' box.
               Assert.Equal({核准}, 單號清單(表))
               表.業務_cb.Text = "9"
               ' Setting the salesperson box alone, with no key press, is enough to empty the
               ' list.
               Assert.Empty(單號清單(表))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 開單_shows_lines_with_stock_short_ones_pink_notes_payments_totals_and_customer()
        執行(Sub()
               Dim 客戶 = 準備()
               Dim 足 = 新料(), 缺 = 新料()
               入庫(足, 5, "倉管") : 入庫(缺, 5, "倉管") : 入庫(缺, 10, "") '作廢或未執行的入庫不算庫存
               Dim 單號 = 建立訂單(客戶, True, {足, 2, 100}, {缺, 8, 100})
               ' Adds a sales note to the order with the next SR serial. Every SQL_ Sub in this
               ' file is followed by conn.Close() before the next one.
               PA = 單號 : PA1 = 下一號("銷售備註表", "資料流水號", "SR", 9) : SQL_銷售備註表_新增() : conn.Close()
               ' Puts 300 on the note as 代收. This is the figure 收入小計 shows below.
               PA10 = "代收" : PA11 = PA1 : NU1 = 300 : NU2 = 0 : SQL_銷售備註表_修改() : conn.Close()
               Dim 表 = 開畫面(客戶)
               點選(表.銷售單據_dgv, "單號", 0)
               Dim 明細 = 表.銷售明細_dgv
               Assert.Equal(2, 明細.Rows.Count)
               ' Shows the uncounted 10 is left out: the stock of 缺 is 5, not 15.
               Assert.Equal(5.0, CDbl(明細("庫存", 列(明細, "料號", 缺)).Value))
               Assert.Equal(Color.LightPink, 明細.Rows(列(明細, "料號", 缺)).DefaultCellStyle.BackColor)
               Assert.NotEqual(Color.LightPink, 明細.Rows(列(明細, "料號", 足)).DefaultCellStyle.BackColor)
               Assert.Equal("產品未備齊", 表.齊套_lb.Text)
               Assert.False(表.確認出貨_bt.Enabled)
               Assert.Equal(1, 表.銷售備註_dgv.Rows.Count)
               ' 2 × 100 + 8 × 100 = 1000, shown with a thousands separator.
               Assert.Equal("1,000", 表.銷售合計_tb.Text)
               Assert.Equal("300", 表.收入小計_tb.Text)
               Assert.Equal(1000, CInt(表.收款事項_dgv("金額", 0).Value))
               Assert.Equal(客戶, 表.客戶_tb.Text)
               ' The phone is the one 建立訂單 wrote to the customer record.
               Assert.Equal("04-1234567", 表.電話1_tb.Text)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 確認出貨_ships_the_whole_order_under_a_new_WH_number()
        執行(Sub()
               Dim 客戶 = 準備()
               Dim A = 新料(), B = 新料()
               入庫(A, 5, "倉管") : 入庫(B, 5, "倉管")
               Dim 單號 = 建立訂單(客戶, True, {A, 2, 100}, {B, 3, 100})
               Dim 表 = 開畫面(客戶)
               點選(表.銷售單據_dgv, "單號", 0)
               Assert.True(表.確認出貨_bt.Enabled)
               表.全部選擇_bt.PerformClick()
               回答.Enqueue("OK")
               表.確認出貨_bt.PerformClick()
               Assert.Contains("出貨完成", 訊息)
               ' The order's ship rows are found by 採購單號 = order number and 狀態 銷售出庫.
               Dim 執行單號 = CStr(查("SELECT MAX(執行單號) FROM 倉儲明細表 WHERE 採購單號 = @p0 AND 狀態 = N'銷售出庫'", 單號))
               ' The execution number is "WH-", today as yyyyMMdd, "-" and three digits, such as
               ' "WH-20240105-001".
               Assert.Matches("^WH-" & Format(Today, "yyyyMMdd") & "-\d{3}$", 執行單號)
               Assert.Equal(1, CInt(查("SELECT COUNT(*) FROM 倉儲明細執行單號 WHERE 執行單號 = @p0", 執行單號)))
               ' All of the order, 2 + 3 = 5, goes out of the test warehouse under that one
               ' number.
               Assert.Equal(5.0, CDbl(查("SELECT SUM(出庫) FROM 倉儲明細表 WHERE 採購單號 = @p0 AND 狀態 = N'銷售出庫' AND 執行單號 = @p1 AND 倉名編號 = @p2", 單號, 執行單號, 倉碼)))
               Assert.Equal(0, CInt(查("SELECT COUNT(*) FROM 銷售明細表 WHERE 單號 = @p0 AND 已出貨 = 0", 單號)))
               Assert.True(CBool(查("SELECT 已出貨 FROM 銷售控制表 WHERE 單號 = @p0", 單號)))
               Assert.Empty(單號清單(表))
               ' The shipped order leaves the list, and its lines are cleared from the grid.
               Assert.Equal(0, 表.銷售明細_dgv.Rows.Count)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 確認出貨_ships_ticked_lines_only_and_asks_for_a_choice_when_none_is_ticked()
        執行(Sub()
               Dim 客戶 = 準備()
               Dim A = 新料(), B = 新料()
               入庫(A, 5, "倉管") : 入庫(B, 5, "倉管")
               Dim 單號 = 建立訂單(客戶, True, {A, 2, 100}, {B, 3, 100})
               Dim 表 = 開畫面(客戶)
               點選(表.銷售單據_dgv, "單號", 0)
               表.確認出貨_bt.PerformClick()
               ' With no line ticked the click only asks for a choice. The next lines check that
               ' nothing was written.
               Assert.Contains("需要選擇出貨明細!!", 訊息)
               Assert.DoesNotContain("出貨完成", 訊息)
               Assert.Equal(0, CInt(查("SELECT COUNT(*) FROM 倉儲明細表 WHERE 採購單號 = @p0", 單號)))
               表.銷售明細_dgv("準備出貨", 列(表.銷售明細_dgv, "料號", A)).Value = True
               回答.Enqueue("OK")
               表.確認出貨_bt.PerformClick()
               Assert.Contains("出貨完成", 訊息)
               Assert.Equal(2.0, CDbl(查("SELECT SUM(出庫) FROM 倉儲明細表 WHERE 採購單號 = @p0 AND 狀態 = N'銷售出庫'", 單號)))
               ' CBool of the count is False when no control row of the order is marked shipped.
               Assert.False(CBool(查("SELECT COUNT(*) FROM 銷售控制表 WHERE 單號 = @p0 AND 已出貨 = 1", 單號)))
               Assert.Equal({單號}, 單號清單(表))
               點選(表.銷售單據_dgv, "單號", 0)
               ' After reopening the order, only B's line is left to ship.
               Assert.Equal(B, CStr(表.銷售明細_dgv("料號", 0).Value))
               Assert.Equal(1, 表.銷售明細_dgv.Rows.Count)
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 確認出貨_with_自動盤盈_books_the_missing_quantity_in_first()
        執行(Sub()
               ' CC35 and CC36 are set, so the 自動盤盈 box is enabled and already ticked.
               Dim 客戶 = 準備(自動盤盈:=True)
               Dim A = 新料(), B = 新料()
               入庫(A, 5, "倉管") : 入庫(B, 2, "倉管")
               ' A needs 8 against 5 in stock and B needs 2.5 against 2. The ship button stays
               ' enabled although the label says the goods are short.
               Dim 單號 = 建立訂單(客戶, True, {A, 8, 100}, {B, 2.5, 100})
               Dim 表 = 開畫面(客戶)
               Assert.True(表.自動盤盈_cb.Enabled And 表.自動盤盈_cb.Checked)
               點選(表.銷售單據_dgv, "單號", 0)
               Assert.Equal("產品未備齊", 表.齊套_lb.Text)
               Assert.True(表.確認出貨_bt.Enabled)
               表.全部選擇_bt.PerformClick()
               回答.Enqueue("OK")
               表.確認出貨_bt.PerformClick()
               Assert.Contains("出貨完成", 訊息)
               ' Only the booked-in row carries the order number. 入庫 rows also have 狀態 盤盈入庫 but no
               ' 採購單號, so this finds only the 8 − 5 = 3 booked in.
               Assert.Equal(3.0, CDbl(查("SELECT 入庫 FROM 倉儲明細表 WHERE 採購單號 = @p0 AND 狀態 = N'盤盈入庫' AND 料號 = @p1", 單號, A)))
               Assert.Equal(8.0, CDbl(查("SELECT 出庫 FROM 倉儲明細表 WHERE 採購單號 = @p0 AND 狀態 = N'銷售出庫' AND 料號 = @p1", 單號, A)))
               ' For A, 5 + 3 in and 8 out leave 0 across all its rows.
               Assert.Equal(0.0, CDbl(查("SELECT SUM(入庫) - SUM(出庫) FROM 倉儲明細表 WHERE 料號 = @p0", A)))
               Assert.Equal(0.0, CDbl(查("SELECT SUM(入庫) - SUM(出庫) FROM 倉儲明細表 WHERE 料號 = @p0", B))) 'half a unit short: 0.5 booked in
               Assert.True(CBool(查("SELECT 已出貨 FROM 銷售控制表 WHERE 單號 = @p0", 單號)))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 無資料_closes_an_order_without_lines()
        執行(Sub()
               Dim 客戶 = 準備()
               ' An order with no lines at all, which 無資料 must close as shipped.
               Dim 單號 = 建立訂單(客戶, True)
               Dim 表 = 開畫面(客戶)
               點選(表.銷售單據_dgv, "單號", 0)
               Assert.True(表.無資料_bt.Enabled)
               表.無資料_bt.PerformClick()
               Assert.True(CBool(查("SELECT 已出貨 FROM 銷售控制表 WHERE 單號 = @p0", 單號)))
               Assert.Empty(單號清單(表))
               表.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 選擇_間距_and_物料圖_work_on_the_lines()
        執行(Sub()
               Dim 客戶 = 準備()
               Dim 有圖 = 新料(圖:=True), 無圖 = 新料()
               建立訂單(客戶, True, {有圖, 1, 100}, {無圖, 1, 100})
               Dim 表 = 開畫面(客戶)
               點選(表.銷售單據_dgv, "單號", 0)
               Dim 明細 = 表.銷售明細_dgv
               表.全部選擇_bt.PerformClick()
               Assert.All(明細.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.True(CBool(r.Cells("準備出貨").Value)))
               Assert.Equal("出貨形式 : 整單出貨", 表.出貨形式_lb.Text)
               表.全部取消_bt.PerformClick()
               Assert.All(明細.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.False(CBool(r.Cells("準備出貨").Value)))
               Assert.Equal("出貨形式 : 未選擇", 表.出貨形式_lb.Text)
               ' Rows start 60 high. The spacing boxes then act as one choice: 大 gives 95 and 小
               ' gives 25.
               Assert.Equal(60, 明細.Rows(0).Height)
               引發(表.大間距_ch, "OnClick", EventArgs.Empty)
               Assert.Equal({False, False, True}, {表.小間距_ch.Checked, 表.中間距_ch.Checked, 表.大間距_ch.Checked})
               Assert.Equal(95, 明細.Rows(0).Height)
               引發(表.小間距_ch, "OnClick", EventArgs.Empty)
               Assert.Equal(25, 明細.Rows(0).Height)
               點選(明細, "品名", 列(明細, "料號", 有圖))
               ' The stored picture is the 4 × 4 PNG from 新料, so a width of 4 proves it was
               ' loaded. A material without a picture leaves the box empty.
               Assert.Equal(4, 表.物料圖1_pb.Image.Width)
               點選(明細, "品名", 列(明細, "料號", 無圖))
               Assert.Null(表.物料圖1_pb.Image)
               表.Close()
           End Sub)
    End Sub

    ' The administrator logged in, with or without the rights CC35/CC36 (allow and preset 自動盤盈) and with no
    ' salesperson number left by an earlier login; the warehouse, stock state, custom state and delivery area the
    ' lines use (code tables of 系統編碼規則, once a run); and a new customer name.
    Private Shared Function 準備(Optional 自動盤盈 As Boolean = False) As String
        重新以管理員登入()
        業務號碼 = "" : CC(35) = 自動盤盈 : CC(36) = 自動盤盈
        ' Only the warehouse row is checked. When W9 already exists, the state, custom and area
        ' rows are taken to be there as well.
        If CInt(查("SELECT COUNT(*) FROM 倉儲分區控制表 WHERE 倉名編號 = @p0", 倉碼)) = 0 Then
            查("INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'A', @p0, N'出庫測試倉')", 倉碼)
            查("INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'良品', @p0)", 狀態碼)
            查("INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'標準', @p0)", 訂製碼)
            查("INSERT INTO 送貨起車參數 (地區, 起車, 最低售額) VALUES (N'出庫測試區', 500, 10000)")
        End If
        號 += 1
        ' The GUID part keeps names apart across runs, because 號 starts at 0 each run. For
        ' example: "出庫客戶3_1a2b3c".
        Return "出庫客戶" & 號 & "_" & Guid.NewGuid().ToString("N").Substring(0, 6)
    End Function

    ' A material (物料資料庫) with a fixed-width part number, optionally with a 4x4 picture.
    Private Shared Function 新料(Optional 圖 As Boolean = False) As String
        號 += 1
        ' "29" and five digits, so 號 = 7 gives "2900007". The width stays fixed only while 號 is
        ' below 100000.
        Dim 料號 = "29" & 號.ToString("00000")
        Dim 圖片 As Byte() = New Byte(-1) {}
        ' The PNG is made on every call but stored only when 圖 is True.
        Using b As New Bitmap(4, 4), m As New IO.MemoryStream()
            b.Save(m, Imaging.ImageFormat.Png) : 圖片 = m.ToArray()
        End Using
        查("INSERT INTO 物料資料庫 (料號, 品名, 成本, 是否有圖, 圖片) VALUES (@p0, @p1, 60, @p2, @p3)", 料號, "品" & 料號, 圖, If(圖, 圖片, CType(DBNull.Value, Object)))
        Return 料號
    End Function

    ' An order as 銷售單申請 enters it and 銷售單審核 approves it; each line is {料號, 數量, 單價}. Serials follow the last
    ' one of their table, as 申請 makes them (other screens' tests share the database).
    Private Shared Function 建立訂單(客戶 As String, 核准 As Boolean, ParamArray 明細()() As Object) As String
        號 += 1
        ' For example, 號 = 12 gives order number "8500012". The control row's serial follows the
        ' last "PO" one in eight digits.
        Dim 單號 = "8" & (500000 + 號).ToString(), 流水號 = 下一號("銷售控制表", "流水號", "PO", 8)
        ' Takes the highest 舊編 starting with "8" and adds one to its last four digits. For
        ' example, "80041" gives 42, so "80042".
        Dim 舊編 = "8" & (Val(Right(CStr(查("SELECT TOP (1) 舊編 FROM 客戶資料表 WHERE 舊編 LIKE N'8%' ORDER BY 舊編 DESC")), 4)) + 1).ToString("0000")
        ' The customer row is created with only its serial and 舊編. The next lines fill in name,
        ' phone, address, company and tax number, then write them with SQL_客戶資料表_修改.
        PA16 = 下一號("客戶資料表", "流水號", "CL", 9) : PA17 = 舊編 : SQL_客戶資料表_新增() : conn.Close()
        PA8 = PA16 : PA14 = 客戶 : PA13 = "04-1234567" : PA12 = "" : PA11 = "台中市" : PA10 = 客戶 & "公司" : PA9 = "12345678"
        SQL_客戶資料表_修改() : conn.Close()
        PA = 單號 : PA1 = 流水號 : DTP = Format(Today, "yyyy/MM/dd") : DTP2 = DTP : SQL_銷售控制表_新增() : conn.Close()
        PA = 單號 : PA1 = 下一號("銷售收款事項", "資料流水號", "ST", 9) : SQL_銷售收款事項_新增() : conn.Close()
        ' Links the control row to the customer by 舊編 and to the area 準備 inserted. All amounts
        ' start at zero.
        PA1 = 流水號 : PA2 = 單號 : PA3 = 舊編 : DTP1 = DTP : BL1 = False : PA5 = "出庫測試區"
        NU1 = 0 : NU2 = 0 : NU3 = 0 : NU4 = 0 : SQL_銷售控制表_修改() : conn.Close()
        For i = 0 To 明細.Length - 1
            PA3 = 下一號("銷售明細表", "資料流水號", "SA", 9) : PA4 = 單號 : PA2 = 明細(i)(0) : PA7 = 狀態碼 : PA8 = 訂製碼
            ' NU1 is the quantity and may be fractional, such as 2.5. NU2 is cost 60, NU3 the unit
            ' price, and PA11 the line's position, starting at 1.
            NU1 = 明細(i)(1) : NU2 = 60 : NU3 = 明細(i)(2) : PA9 = "未有貨" : BL2 = False : PA10 = 倉碼 : PA11 = i + 1
            SQL_銷售單申請_銷售明細表_新增() : conn.Close()
        Next
        ' Without approval the order stays out of the shipping list, as the first test checks.
        If 核准 Then PA = "主管" : PA1 = 單號 : SQL_銷售控制表_審核確認() : conn.Close()
        Return 單號
    End Function

    Private Shared Function 下一號(表 As String, 欄 As String, 字首 As String, 位數 As Integer) As String
        ' Values are text of fixed width, so DESC finds the highest number. The table and column
        ' names are joined into the SQL, and only the prefix pattern is a parameter.
        Dim 末 = CStr(查("SELECT TOP (1) " & 欄 & " FROM " & 表 & " WHERE " & 欄 & " LIKE @p0 ORDER BY " & 欄 & " DESC", 字首 & "%"))
        ' For example, ("銷售明細表", "資料流水號", "SA", 9) with last "SA000000120" gives 120 + 1, so
        ' "SA000000121".
        Return 字首 & (Val(Right(末, 位數)) + 1).ToString(New String("0"c, 位數))
    End Function

    ' Stock of a material in the test warehouse; an empty 倉庫作業 is a row not (or no longer) in effect.
    Private Shared Sub 入庫(料號 As String, 數量 As Double, 倉庫作業 As String)
        查("INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 狀態, 倉庫作業, 物料狀態, 訂製狀態) VALUES (@p0, N'WH-TEST', N'A', @p1, @p2, @p3, 0, N'盤盈入庫', @p4, @p5, @p6)",
          下一號("倉儲明細表", "資料流水號", "WH", 9), 倉碼, 料號, 數量, 倉庫作業, 狀態碼, 訂製碼)
    End Sub

    ' The screen opened from the main menu, its order list narrowed to one customer as the user types it. The pointer
    ' stays on the menu line (Mono sends its moves to a closed MDI child under it).
    Private Shared Function 開畫面(Optional 客戶 As String = Nothing) As 倉儲出庫
        Cursor.Position = New Point(1200, 2)
        ' 開啟 returns the opened form, cast here to reach its controls.
        Dim 表 = CType(開啟("倉儲出庫"), 倉儲出庫)
        If 客戶 IsNot Nothing Then
            表.客戶1_tb.Text = 客戶
            引發(表.客戶1_tb, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
        End If
        Return 表
    End Function

    Private Shared Function 單號清單(表 As 倉儲出庫) As String()
        Return 表.銷售單據_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("單號").Value)).ToArray()
    End Function

    ' A click or key press as the user makes it: the control's own protected On... method raises the event.
    Private Shared Sub 引發(控制項 As Control, 方法 As String, e As EventArgs)
        控制項.GetType().GetMethod(方法, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(控制項, {e})
    End Sub

    Private Shared Sub 點選(表 As DataGridView, 欄 As String, 列 As Integer)
        表.CurrentCell = 表(欄, 列)
        引發(表, "OnCellClick", New DataGridViewCellEventArgs(表.Columns(欄).Index, 列))
    End Sub

    Private Shared Function 查(sql As String, ParamArray 值() As Object) As Object
        Using c As New SqlConnection(ConString), k As New SqlCommand(sql, c)
            For i = 0 To 值.Length - 1
                ' Values bind to @p0, @p1 and so on in the order given.
                k.Parameters.AddWithValue("@p" & i, 值(i))
            Next
            c.Open()
            Dim r = k.ExecuteScalar()
            ' DBNull becomes Nothing, so a SUM over no rows gives CDbl 0 and a missing value gives
            ' Assert.Null. INSERTs also return Nothing here.
            Return If(IsDBNull(r), Nothing, r)
        End Using
    End Function
End Class

