Imports YD_ERP_SYS.My

''' <summary>
''' Tests of 財務_收支單一覽表 against vouchers written by the program's own finance SQL Subs.
''' </summary>
Public Class 財務_收支單一覽表Tests
    ' Vouchers go in as the finance screens write them: the header and its lines through the first commit's SQL Subs
    ' (營運成本收支單申請 / 會計科目管理), the approval through 營運成本收支單審核's. Each test uses its own month of 2031.
    Friend Shared Sub 開立收支單(單號 As String, 審核日 As String, ParamArray 明細 As String()())
        登入()
        MyProject.Forms.營運成本收支單申請.營運成本收支單號_tb.Text = 單號
        ' The header date is the approval date, so an unapproved voucher gets "" here.
        DTP = 審核日
        ' The program's SQL Subs use the shared conn, which is closed after every call.
        SQL_財務系統管理.SQL_營運成本收支單申請_新增一筆公帳控制表()
        conn.Close()
        For i = 0 To 明細.Length - 1 '類別, 銀行, 收入, 支出, 零用金
            PA19 = "B" & 單號.Substring(5, 6) & i : PA22 = 明細(i)(0) : PA21 = 明細(i)(1) : PA23 = 明細(i)(2) : PA24 = 明細(i)(3)
            ' PA26 numbers the lines from 001, and PA27 takes the 零用金 column.
            PA25 = "用途" & i : PA26 = Format(i + 1, "000") : PA27 = 明細(i)(4) : PA28 = "0" : PA29 = "1" : PA30 = ""
            SQL_財務系統管理.SQL_會計科目管理_開立零用金支付單()
            ' The test runs the command the Sub prepared; the header and approval calls are not
            ' followed by this step.
            cmd.ExecuteNonQuery()
            conn.Close()
        Next
        ' An empty approval date leaves the voucher unapproved, which the first test uses to check
        ' that it is not listed.
        If 審核日 = "" Then Exit Sub
        MyProject.Forms.營運成本收支單審核.營運成本收支單號_tb.Text = 單號
        ' The picture code is "S" plus eight characters from index 3, so OE-20310512-001 gives
        ' S20310512, the key of the signature the second test stores.
        MyProject.Forms.營運成本收支單審核.圖片編碼_tb.Text = "S" & 單號.Substring(3, 8)
        MyProject.Forms.營運成本收支單審核.驗證碼_tb.Text = "V" & 單號
        SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳控制表()
        conn.Close()
    End Sub

    Friend Shared Sub 執行SQL(sql As String, ParamArray 值 As Object())
        Using c As New SqlClient.SqlConnection(ConString), k As New SqlClient.SqlCommand(sql, c)
            For i = 0 To 值.Length - 1
                k.Parameters.AddWithValue("@p" & i, 值(i))
            Next
            c.Open()
            k.ExecuteNonQuery()
        End Using
    End Sub

    Friend Shared Sub 登入()
        全域變數.gUserName = "林會計"
        業務號碼 = ""
    End Sub

    ''' <summary>
    ''' Adds a level 3 account under 營業費用 / 管理費用, the two parent names the summary export writes in
    ''' columns B and C.
    ''' </summary>
    Private Shared Sub 科目(編號 As String, 名稱 As String)
        執行SQL("INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 停用, 顯示) VALUES (@p0, @p1, N'營業費用', N'管理費用', N'3', 0, 0, 1)", 編號, 名稱)
    End Sub

    ''' <summary>
    ''' Opens a screen as a user would: it shows the main window, sets the MDI parent first, then
    ''' clicks the drop-down item whose text equals 名稱 in any menu; First throws if no item matches.
    ''' </summary>
    Friend Shared Function 開啟(名稱 As String) As Form
        MyProject.Forms.YD_ERP_SYS.Show()
        '在 Mono 上, Load 中設定 MdiParent 時若已有其他 MDI 子表單開著會卡住 (重建視窗等不到 MapNotify): 先設好同一個父表單
        CType(CallByName(MyProject.Forms, 名稱, CallType.Get), Form).MdiParent = MyProject.Forms.YD_ERP_SYS
        MyProject.Forms.YD_ERP_SYS.選單_ms.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(區) 區.DropDownItems.Cast(Of ToolStripItem)).First(Function(項) 項.Text = 名稱).PerformClick()
        ' After the click, the form is fetched again by name through MyProject.Forms.
        Return CType(CallByName(MyProject.Forms, 名稱, CallType.Get), Form)
    End Function

    ' A grid cell and a CheckBox have no PerformClick: raise their Click / CellClick / MouseUp event as a user's click would.
    Friend Shared Sub 點(表 As Control, 方法 As String, 參數 As EventArgs)
        表.GetType().GetMethod(方法, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {參數.GetType()}, Nothing).Invoke(表, {參數})
    End Sub

    <Fact>
    Public Sub 日期範圍_lists_approved_vouchers_and_their_days()
        執行(Sub()
               科目("6101001", "文具")
               開立收支單("OE-20310305-001", "2031/03/05", {"6101001", "台幣現金", "0", "100", "0"})
               開立收支單("OE-20310320-001", "2031/03/20", {"6101001", "台幣現金", "0", "200", "0"})
               開立收支單("OE-20310227-001", "2031/02/27", {"6101001", "台幣現金", "0", "300", "0"})
               開立收支單("OE-20310310-001", "", {"6101001", "台幣現金", "0", "400", "0"})
               ' With 一般月 checked, 上個月 from a middle date of 2031/04/15 selects March 1 to 31.
               Dim 表 = CType(開啟("財務_收支單一覽表"), 財務_收支單一覽表)
               點(表.一般月_ch, "OnClick", EventArgs.Empty)
               表.中間日期_dtp.Value = #2031/04/15#
               表.上個月_bt.PerformClick()
               Assert.Equal(#2031/03/01#, 表.開始日期_dtp.Value.Date)
               Assert.Equal(#2031/03/31#, 表.結束日期_dtp.Value.Date)
               ' Newest first: the February voucher falls outside the month and the March 10 one
               ' is unapproved, so two remain.
               Assert.Equal({"OE-20310320-001", "OE-20310305-001"}, 表.單據彙總_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
               ' One row per approved day, oldest first.
               Assert.Equal({"2031/03/05", "2031/03/20"}, 表.日期彙總_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
               點(表.會計月_ch, "OnClick", EventArgs.Empty) '26th of February to 25th of March
               ' The accounting month runs from the 26th to the 25th, so 02/27, 03/05 and 03/20
               ' all fall inside it.
               Assert.Equal(#2031/02/26#, 表.開始日期_dtp.Value.Date)
               Assert.Equal(3, 表.單據彙總_dgv.Rows.Count)
               表.當日_bt.PerformClick()
               ' 當日 and 當月 follow today's date, not the chosen month.
               Assert.Equal({Today, Today}, {表.開始日期_dtp.Value.Date, 表.結束日期_dtp.Value.Date})
               表.當月_bt.PerformClick()
               Assert.Equal({New Date(Today.Year, Today.Month, 1), Today}, {表.開始日期_dtp.Value.Date, 表.結束日期_dtp.Value.Date})
               點(表.一般月_ch, "OnClick", EventArgs.Empty)
               表.下個月_bt.PerformClick() 'April 2031: nothing approved
               ' Every grid empties when the range holds no approved voucher.
               Assert.Equal(0, 表.單據彙總_dgv.Rows.Count)
               Assert.Equal(0, 表.日期彙總_dgv.Rows.Count)
               Assert.Equal(0, 表.財務彙總_dgv.Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub 選一張收支單_shows_its_lines_header_signature_and_cash_totals()
        執行(Sub()
               科目("6101002", "郵資")
               開立收支單("OE-20310512-001", "2031/05/12", {"6101002", "台幣現金", "1000", "300", "500"}, {"6101002", "人民幣現金", "0", "80", "0"}, {"6101002", "台幣現金", "0", "200", "0"})
               ' A 20 × 10 PNG is stored as the signature, so 簽名圖_pb has an image to load.
               Dim 圖 As New IO.MemoryStream()
               Dim 簽名 As New Drawing.Bitmap(20, 10)
               簽名.Save(圖, Drawing.Imaging.ImageFormat.Png)
               執行SQL("INSERT INTO YD主管簽名檔管理 (圖片流水號, 簽名檔人名, 簽名檔圖片) VALUES (@p0, N'林經理', @p1)", "S20310512", 圖.ToArray())
               Dim 表 = CType(開啟("財務_收支單一覽表"), 財務_收支單一覽表)
               表.明細_rb.PerformClick()
               點(表.一般月_ch, "OnClick", EventArgs.Empty)
               表.中間日期_dtp.Value = #2031/06/15#
               表.上個月_bt.PerformClick()
               點(表.單據彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
               ' Clicking the first grid row loads that voucher's header.
               Assert.Equal("OE-20310512-001", 表.收支單號_tb.Text)
               Assert.Equal("林會計", 表.審核人_tb.Text)
               Assert.Equal(#2031/05/12#, 表.審核日期_dtp.Value.Date)
               ' All three lines are listed, whatever their currency.
               Assert.Equal(3, 表.明細_dgv.Rows.Count)
               Assert.NotNull(表.簽名圖_pb.Image)
               Assert.Equal("1,000", 表.台幣現金_tb.Text)
               ' The two 台幣 lines give 300 + 200 = 500 in 支出; the 人民幣 line's 80 is kept apart.
               Assert.Equal("500", 表.台幣支出_tb.Text)
               Assert.Equal("1,000", 表.台幣現金餘額_tb.Text) '零用金 500 + 收入 1000 - 支出 500
               Assert.Equal("80", 表.人民幣支出_tb.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub 彙總_totals_per_account_for_the_range_and_a_day_with_the_tax_filter()
        執行(Sub()
               科目("6101003", "水電")
               科目("6101004", "租金")
               開立收支單("OE-20310703-001", "2031/07/03", {"6101003", "台幣現金", "0", "100", "0"}, {"6101004", "台幣現金", "0", "1000", "0"})
               開立收支單("OE-20310709-001", "2031/07/09", {"6101003", "台幣現金", "0", "50", "0"})
               執行SQL("UPDATE 公帳流水帳 SET 含稅 = 1 WHERE 支付單號 = @p0 AND 類別 = N'6101004'", "OE-20310703-001")
               Dim 表 = CType(開啟("財務_收支單一覽表"), 財務_收支單一覽表)
               點(表.全部_ch, "OnClick", EventArgs.Empty)
               點(表.一般月_ch, "OnClick", EventArgs.Empty)
               表.中間日期_dtp.Value = #2031/08/15#
               表.上個月_bt.PerformClick()
               表.彙總_rb.PerformClick()
               Assert.True(表.財務彙總_天_dgv.Visible)
               ' Maps each row's 子細項 to its 支出; ToDictionary throws on a repeated name, so each
               ' account must appear only once.
               Dim 支出 = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) r.Cells("子細項").Value.ToString, Function(r) CDec(r.Cells("支出").Value))
               ' 水電 adds both vouchers: 100 + 50 = 150.
               Assert.Equal(150D, 支出(表.財務彙總_dgv)("水電"))
               Assert.Equal(1000D, 支出(表.財務彙總_dgv)("租金"))
               ' 100 + 1000 + 50 across the whole range.
               Assert.Equal("1,150", 表.台幣支出_tb.Text)
               點(表.日期彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 1)) '2031/07/09
               ' Clicking the second day row (2031/07/09) lists only that day's voucher.
               Assert.Equal(50D, 支出(表.財務彙總_天_dgv)("水電"))
               Assert.Equal(1, 表.財務彙總_天_dgv.Rows.Count)
               Assert.Equal("1,150", 表.台幣支出_tb.Text) 'the range's totals stay after a day is chosen
               ' The 幣別 column shows only while 彙總匯率 is checked.
               Assert.False(表.財務彙總_dgv.Columns("幣別").Visible)
               表.彙總匯率_ch.Checked = True
               Assert.True(表.財務彙總_dgv.Columns("幣別").Visible)
               點(表.含稅_ch, "OnClick", EventArgs.Empty)
               ' Only the 租金 line was flagged 含稅 above.
               Assert.Equal({"租金"}, 支出(表.財務彙總_dgv).Keys)
               點(表.非稅_ch, "OnClick", EventArgs.Empty)
               Assert.Equal({"水電"}, 支出(表.財務彙總_dgv).Keys)
               ' The totals box follows the 非稅 filter and drops to 150.
               Assert.Equal("150", 表.台幣支出_tb.Text)
               點(表.全部_ch, "OnClick", EventArgs.Empty)
               表.彙總匯率_ch.Checked = False
               表.明細_rb.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub 選取金額_sums_into_合計_on_the_main_window()
        執行(Sub()
               科目("6101005", "雜支")
               開立收支單("OE-20310904-001", "2031/09/04", {"6101005", "台幣現金", "0", "120", "0"}, {"6101005", "台幣現金", "0", "1380", "0"})
               Dim 表 = CType(開啟("財務_收支單一覽表"), 財務_收支單一覽表)
               表.明細_rb.PerformClick()
               點(表.一般月_ch, "OnClick", EventArgs.Empty)
               表.中間日期_dtp.Value = #2031/10/15#
               表.上個月_bt.PerformClick()
               點(表.單據彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
               表.明細_dgv.ClearSelection()
               表.明細_dgv.Rows(0).Cells("支出").Selected = True
               點(表.明細_dgv, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               表.明細_dgv.Rows(1).Cells("支出").Selected = True
               點(表.明細_dgv, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               ' The two selected cells give 120 + 1380, shown in the main window's status bar.
               Assert.Equal("合計 : 1,500", MyProject.Forms.YD_ERP_SYS.合計_TSSL.Text)
           End Sub)
    End Sub
    <Fact>
    Public Sub 列印成EXCEL_writes_the_detail_and_the_summary_sheets()
        執行(Sub()
               科目("6101006", "交通")
               開立收支單("OE-20311105-001", "2031/11/05", {"6101006", "台幣現金", "900", "250", "100"}, {"6101006", "台幣現金", "0", "150", "0"})
               Dim 表 = CType(開啟("財務_收支單一覽表"), 財務_收支單一覽表)
               表.明細_rb.PerformClick()
               表.支付單列印成EXCEL.PerformClick() 'no voucher chosen yet: no detail rows
               ' When the export runs before any voucher is picked, the sheet has its title and
               ' headers and "以下空白" in the first data row.
               Assert.Equal({"晨光商行-營運費用收支明細表", "收款日期", "以下空白"}, {"C1", "A2", "C3"}.Select(Function(格) 工作表(表).Range(格).Value))
               點(表.一般月_ch, "OnClick", EventArgs.Empty)
               點(表.全部_ch, "OnClick", EventArgs.Empty)
               表.中間日期_dtp.Value = #2031/12/15#
               表.上個月_bt.PerformClick()
               點(表.單據彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
               表.支付單列印成EXCEL.PerformClick()
               Dim 頁 = 工作表(表)
               Assert.Equal("晨光商行-營運費用收支明細表", 頁.Range("C1").Value)
               ' Row 3 holds the first line: 零用金 100, 收入 900, 支出 250 and a balance of 100 + 900 −
               ' 250 = 750.
               Assert.Equal({"交通", "用途0", 100.0, 0.0, 900.0, 250.0, 750.0}, {"B3", "C3", "D3", "E3", "F3", "G3", "H3"}.Select(Function(格) 頁.Range(格).Value))
               Assert.Equal(600.0, 頁.Range("H4").Value) '750 - 150
               Assert.Equal("合計", 頁.Range("A6").Value)
               ' Total 支出 is 250 + 150 = 400.
               Assert.Equal(400.0, 頁.Range("G6").Value)
               Assert.Contains("列印完成。", 訊息)
               表.彙總_rb.PerformClick()
               表.支付單列印成EXCEL.PerformClick()
               頁 = 工作表(表)
               ' The summary title carries the chosen range, which 上個月 from 2031/12/15 set to
               ' November.
               Assert.Equal("晨光商行-營運費用收支彙總簡表 - 2031/11/01 到 2031/11/30", 頁.Range("C1").Value)
               ' Columns B to D hold the account's two parent levels and its name, followed by 零用金
               ' 100, 收入 900 and 支出 400.
               Assert.Equal({"營業費用", "管理費用", "交通", 100.0, 900.0, 400.0}, {"B3", "C3", "D3", "E3", "G3", "H3"}.Select(Function(格) 頁.Range(格).Value))
               Assert.Equal("合計", 頁.Range("A5").Value)
               表.明細_rb.PerformClick()
           End Sub)
    End Sub

    ' The sheet the export wrote, read back through the Excel stand-in.
    Friend Shared Function 工作表(表 As Form) As Object
        ' Reads the form's private xlSheet field by reflection.
        Return 表.GetType().GetField("xlSheet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(表)
    End Function
End Class
