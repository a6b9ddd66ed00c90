Imports System.Data.SqlClient
Imports YD_ERP_SYS.My

' 一般申請_採購單 opened from YD_ERP_SYS's menu after the administrator's login, on data entered through the
' program's SQL Subs where they take globals (plain INSERTs otherwise), with a real FTP server for the drawings.
Public Class 一般申請_採購單Tests
    ''' <summary>
    ''' A random start between 100 and 799 keeps this run's codes and serials apart from rows left
    ''' by earlier runs. 準備 increments it before each use, so every prepared data set gets its own
    ''' number.
    ''' </summary>
    Private Shared 序 As Integer = New Random().Next(100, 800)

    Private Class 資料
        ''' <summary>
        ''' Codes and names of one prepared data set, all derived from the same 序 value.
        ''' </summary>
        Public 碼, 簡稱, 料號, 品名, 倉名, 倉號, 狀態, 狀態碼 As String
    End Class

    ' A 北部 supplier (code 2nnn) with one material (cost 120), a warehouse and a storage state of its own, the
    ' custom state MA0001, and 30 of the material put into stock.
    Private Shared Function 準備() As 資料
        ' Logs in again only when another user or a hidden main window was left behind by an
        ' earlier test.
        If gUserName <> "管理員" OrElse Not MyProject.Forms.YD_ERP_SYS.Visible Then 以管理員登入()
        序 += 1
        ' Example: with 序 = 346, 碼 = "2346", 料號 = "2346-A346", 倉號 = "W346", 狀態碼 = "S346", 狀態 =
        ' "良品346".
        Dim d As New 資料 With {.碼 = "2" & 序, .簡稱 = "供" & 序, .料號 = "2" & 序 & "-A" & 序, .品名 = "螺絲" & 序,
            .倉名 = "倉" & 序, .倉號 = "W" & 序, .狀態 = "良品" & 序, .狀態碼 = "S" & 序}
        ' SQL_供應商資料表_新增 takes its input from PA and DTP, so both are set just before the call.
        PA = d.碼 : DTP = Format(Today, "yyyy/MM/dd")
        ' Every program SQL Sub here is followed by conn.Close(), so the shared connection is
        ' closed before the next call uses it.
        SQL_供應商資料表_新增() : conn.Close()
        ' The short name is set afterwards so the supplier combo can be checked against d.簡稱.
        SQL("UPDATE 供應商資料表 SET 簡稱 = @p0 WHERE 編號 = @p1", d.簡稱, d.碼)
        SQL("INSERT INTO 物料資料庫 (料號, 供應商編號, 成本, 品名, 停用, 是否有圖, 最低庫存量) VALUES (@p0, @p1, 120, @p2, 0, 0, 5)", d.料號, d.碼, d.品名)
        SQL("INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'A', @p0, @p1)", d.倉號, d.倉名)
        SQL("INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (@p0, @p1)", d.狀態, d.狀態碼)
        ' MA0001 is inserted only on the first call; later calls find it and skip the insert.
        If 查詢("SELECT 編碼 FROM 物料訂製狀態 WHERE 編碼 = N'MA0001'").Rows.Count = 0 Then SQL("INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'標準品', N'MA0001')")
        ' Stock-in numbers derive from 序. For example, 序 = 346 gives PA3 = "WH000000346" and PA4 =
        ' "WH-19990101-346", and Mod 1000 keeps the suffix at three digits. NU1 = 30 is the
        ' quantity the 區域庫存 check later expects as available.
        PA3 = "WH" & Format(序, "000000000") : PA4 = "WH-19990101-" & Format(序 Mod 1000, "000") : PA5 = "A" : PA6 = d.倉號 : PA2 = d.料號 : NU1 = 30 : PA9 = "管理員" : PA7 = d.狀態碼 : PA8 = "MA0001"
        SQL_盤盈盤損申請_倉儲明細表_盤盈入庫新增() : conn.Close()
        Return d
    End Function

    ' A purchase line of the material through SQL_採購控制表_新增: 3 at 100, approved or not, for sales order 單號.
    Private Shared Function 採購(d As 資料, 單號 As String, 核准 As Boolean, Optional 申請人 As String = "管理員") As String
        ' Mod binds tighter than +. With 序 = 346 and 12 rows in 採購控制表, the value is 34600 + 12 =
        ' 34612, formatted as "PU000034612". This keeps up to 100 lines per 序 distinct.
        PA1 = "PU" & Format(序 * 100 + 查詢("SELECT 資料流水號 FROM 採購控制表").Rows.Count Mod 100, "000000000")
        PA2 = 單號 : PA3 = d.碼 : PA4 = d.料號 : PA5 = d.狀態碼 : PA6 = "MA0001" : PA7 = d.倉號 : PA8 = ""
        ' NU3 = 300 is the total for 3 × 100, and BL1 carries the approval flag.
        NU1 = 3 : NU2 = 100 : NU3 = 300 : PA9 = 申請人 : PA10 = DTP : PA11 = "" : PA12 = "" : BL1 = 核准 : PA13 = ""
        SQL_採購控制表_新增() : conn.Close()
        Return PA1
    End Function

    ''' <summary>
    ''' Runs a statement through 查詢 and discards the returned table.
    ''' </summary>
    Private Shared Sub SQL(語句 As String, ParamArray 值() As Object)
        查詢(語句, 值)
    End Sub

    Private Shared Function 查詢(語句 As String, ParamArray 值() As Object) As DataTable
        Using c As New SqlConnection(ConString), 命令 As New SqlCommand(語句, c), 配接 As New SqlDataAdapter(命令)
            For i = 0 To 值.Length - 1
                命令.Parameters.AddWithValue("@p" & i, 值(i))
            Next
            Dim t As New DataTable
            配接.Fill(t)
            Return t
        End Using
    End Function

    ''' <summary>
    ''' The form returned by 測試環境.開啟 is converted to 一般申請_採購單 on return.
    ''' </summary>
    Private Shared Function 開啟() As 一般申請_採購單
        Return 測試環境.開啟("一般申請_採購單")
    End Function

    ' What a user's click, Enter key or grid click raises (the On... methods are protected).
    Private Shared Sub 引發(控制項 As Control, 方法 As String, 參數 As EventArgs)
        控制項.GetType().GetMethod(方法, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {參數.GetType()}, Nothing).Invoke(控制項, {參數})
    End Sub

    ''' <summary>
    ''' Raising OnClick on a CheckBox also toggles Checked, which the 欄位勾選 test relies on.
    ''' </summary>
    Private Shared Sub 點(控制項 As Control)
        引發(控制項, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Finds the first row whose 欄名 cell reads 值, then raises OnCellClick on column 點欄, or on 欄名
    ''' itself when 點欄 is omitted. First throws if no row matches.
    ''' </summary>
    Private Shared Sub 點格(表格 As DataGridView, 欄名 As String, 值 As String, Optional 點欄 As String = Nothing)
        Dim 列 = 表格.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(欄名).Value.ToString = 值).Index
        引發(表格, "OnCellClick", New DataGridViewCellEventArgs(表格.Columns(If(點欄, 欄名)).Index, 列))
    End Sub

    ''' <summary>
    ''' Returns one column's cell texts in row order; a cell holding Nothing would throw on
    ''' ToString.
    ''' </summary>
    Private Shared Function 欄(表格 As DataGridView, 欄名 As String) As List(Of String)
        Return 表格.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(欄名).Value.ToString).ToList()
    End Function


    ' The FTP server of start.sh (ftp.sh, pyftpdlib) on a free port serving a temp folder that holds the pictures folder AA(1); the
    ' program's FTP globals point at it as LoginForm1 sets them from FTP資料庫管理.
    Friend Shared Function 啟動FTP(ByRef 目錄 As String) As Process
        ' Binding port 0 lets the system pick a free port, and the listener is stopped at once so
        ' the script can bind that port.
        Dim 聽 = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        聽.Start()
        Dim 埠 = CType(聽.LocalEndpoint, Net.IPEndPoint).Port
        聽.Stop()
        目錄 = IO.Path.Combine(IO.Path.GetTempPath(), "yderp-ftp-" & 埠)
        ' Naming the served folder after the port keeps servers on different ports from sharing
        ' files.
        IO.Directory.CreateDirectory(IO.Path.Combine(目錄, AA(1)))
        ' The script path and folder are quoted so spaces survive. Both output streams are
        ' redirected and read asynchronously below, so the child is never blocked on a full pipe.
        Dim 程序 = Process.Start(New ProcessStartInfo("bash", String.Format("""{0}"" {1} ""{2}""", IO.Path.Combine(根目錄, "ftp.sh"), 埠, 目錄)) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        程序.BeginErrorReadLine() : 程序.BeginOutputReadLine()
        ' Tries up to 100 connects, 100 ms apart (about 10 s), until the server accepts. If none
        ' succeeds, the loop simply ends and the test goes on.
        For i = 1 To 100
            Try
                Using 試 As New Net.Sockets.TcpClient("127.0.0.1", 埠)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' Target ends in "/", so Target & AA(1) & "/" & name forms a valid URI. FTP物理位置 likewise
        ' ends in "/".
        Target = "ftp://127.0.0.1:" & 埠 & "/" : FTP帳號 = "yderp" : FTP密碼 = "yderp" : FTP物理位置 = 目錄 & "/"
        Return 程序
    End Function

    ''' <summary>
    ''' Uploads through the FTP server with the same account the program's globals hold.
    ''' </summary>
    Private Shared Sub 上傳(名稱 As String, 內容 As Byte())
        Using 用戶 As New Net.WebClient With {.Credentials = New Net.NetworkCredential(FTP帳號, FTP密碼)}
            用戶.UploadData(New Uri(Target & AA(1) & "/" & 名稱), 內容)
        End Using
    End Sub

    ''' <summary>
    ''' Produces a blank 40×20 PNG, whose size the picture-box and rotate checks compare against.
    ''' </summary>
    Private Shared Function 圖檔() As Byte()
        Using 圖 As New Drawing.Bitmap(40, 20), 流 As New IO.MemoryStream()
            圖.Save(流, Drawing.Imaging.ImageFormat.Png)
            Return 流.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub 開啟_lists_materials_by_region_supplier_and_keyword_and_purchase_lines_by_approval_and_salesperson()
        執行(Sub()
               ' A second data set gives the supplier filter something to exclude.
               Dim d = 準備(), 其他 = 準備()
               ' Three lines are made: one unapproved without a sales order, and two approved
               ' under orders starting with 5 and with 6. The salesperson filter later keeps only
               ' the one starting with 5.
               Dim 未核准 = 採購(d, "", False), 已核准 = 採購(d, "5" & 序 & "01", True), 他人業務 = 採購(d, "6" & 序 & "01", True)
               Dim 表 = 開啟()
               Try
                   Assert.Contains(d.料號, 欄(表.物料清單_dgv, "料號"))
                   表.地區_cb.SelectedItem = "北部"
                   Assert.Contains(d.簡稱, 表.供應商_cb.Items.Cast(Of Object).Select(Function(o) o.ToString))
                   表.供應商編碼_cb.SelectedItem = 其他.碼
                   ' Picking the other supplier's code leaves only that supplier's material in the
                   ' grid.
                   Assert.Equal({其他.料號}, 欄(表.物料清單_dgv, "料號").Distinct())
                   表.供應商編碼_cb.Text = ""
                   表.查詢_tb.Text = d.品名
                   引發(表.查詢_tb, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                   Assert.Equal({d.料號}, 欄(表.物料清單_dgv, "料號").Distinct())

                   ' The form opens with 未核准 checked, so only unapproved lines are listed.
                   Assert.True(表.未核准_ch.Checked)
                   Assert.Contains(未核准, 欄(表.採購清單_dgv, "資料流水號"))
                   Assert.DoesNotContain(已核准, 欄(表.採購清單_dgv, "資料流水號"))
                   點(表.已核准_ch)
                   Assert.False(表.未核准_ch.Checked)
                   Assert.Contains(已核准, 欄(表.採購清單_dgv, "資料流水號"))
                   Assert.DoesNotContain(未核准, 欄(表.採購清單_dgv, "資料流水號"))
                   表.業務1_cb.Text = "5"
                   點(表.已核准_ch)
                   Assert.Contains(已核准, 欄(表.採購清單_dgv, "資料流水號"))
                   Assert.DoesNotContain(他人業務, 欄(表.採購清單_dgv, "資料流水號"))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 選定內容加入_adds_a_PU_line_of_the_picked_material_and_refuses_one_without_material()
        執行(Sub()
               Dim d = 準備()
               Dim 表 = 開啟()
               Try
                   ' Counting first proves that the refused click inserts nothing.
                   Dim 筆數 = 查詢("SELECT 資料流水號 FROM 採購控制表").Rows.Count
                   表.選定內容加入庫存調整申請單_bt.PerformClick()
                   Assert.Equal("請選擇物料，調整庫存需要指定物料!!", 訊息.Last())
                   Assert.Equal(筆數, 查詢("SELECT 資料流水號 FROM 採購控制表").Rows.Count)

                   點格(表.物料清單_dgv, "料號", d.料號)
                   Assert.Equal(d.料號, 表.料號_tb.Text)
                   Assert.Equal({d.倉名 & "=30"}, 表.區域庫存_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("倉名").Value.ToString & "=" & r.Cells("可用").Value.ToString))
                   點格(表.區域庫存_dgv, "倉名", d.倉名)
                   Assert.Equal(d.倉號, 表.倉庫編號_tb.Text)
                   表.倉儲狀態_cb.SelectedItem = d.狀態
                   表.訂製狀態_cb.SelectedIndex = 表.訂製編碼_cb.Items.IndexOf("MA0001")
                   表.採購數量_nud.Value = 4
                   ' PA13 holds a leftover value; the expected empty 銷售流水 shows the add does not
                   ' pick it up.
                   PA13 = "SL-殘留"
                   表.選定內容加入庫存調整申請單_bt.PerformClick()

                   Dim 列 = 查詢("SELECT 資料流水號, 銷售單號, 供商編號, 物料狀態, 訂製狀態, 倉儲狀態, 數量, 成本, 採購總價, 申請人, 已審核, 銷售流水 FROM 採購控制表 WHERE 料號 = @p0", d.料號).Rows
                   Assert.Equal(1, 列.Count)
                   Assert.Matches("^PU\d{9}$", 列(0)("資料流水號").ToString)
                   ' The cost is the material's 120, not the 100 used by 採購, so the total is 4 ×
                   ' 120 = 480. The line starts unapproved, with no sales order and no sales
                   ' serial.
                   Assert.Equal({"", d.碼, d.狀態碼, "MA0001", d.倉號, "4", "120", "480", "管理員", "False", ""},
                                {列(0)("銷售單號"), 列(0)("供商編號"), 列(0)("物料狀態"), 列(0)("訂製狀態"), 列(0)("倉儲狀態"), CDbl(列(0)("數量")), CDbl(列(0)("成本")), CDbl(列(0)("採購總價")), 列(0)("申請人"), 列(0)("已審核"), 列(0)("銷售流水")}.Select(Function(o) o.ToString))
                   Assert.Contains(列(0)("資料流水號").ToString, 欄(表.採購清單_dgv, "資料流水號"))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 存檔_writes_edited_lines_and_刪除_removes_the_clicked_line()
        執行(Sub()
               Dim d = 準備()
               Dim 改 = 採購(d, "", False), 刪 = 採購(d, "", False)
               Dim 表 = 開啟()
               Try
                   ' The quantity and remark are edited in the grid cells, as a user would, before
                   ' saving.
                   Dim 列 = 表.採購清單_dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("資料流水號").Value.ToString = 改)
                   列.Cells("數量").Value = 7
                   列.Cells("備註").Value = "加急"
                   表.存檔_bt.PerformClick()
                   Assert.Equal("修改完成。", 訊息.Last())
                   Dim 存 = 查詢("SELECT 數量, 成本, 採購總價, 備註 FROM 採購控制表 WHERE 資料流水號 = @p0", 改).Rows(0)
                   ' The total is recomputed from the line's own cost: 7 × 100 = 700.
                   Assert.Equal({7.0, 100.0, 700.0}, {CDbl(存("數量")), CDbl(存("成本")), CDbl(存("採購總價"))})
                   Assert.Equal("加急", 存("備註"))

                   點格(表.採購清單_dgv, "資料流水號", 刪, "料號")
                   ' Clicking the line's 料號 cell puts its serial into 項次_tb, selecting it for the
                   ' delete button.
                   Assert.Equal(刪, 表.項次_tb.Text)
                   表.刪除單據上點選的資料_bt.PerformClick()
                   Assert.Equal("已刪除選中的資料", 訊息.Last())
                   Assert.Equal(0, 查詢("SELECT 資料流水號 FROM 採購控制表 WHERE 資料流水號 = @p0", 刪).Rows.Count)
                   Assert.DoesNotContain(刪, 欄(表.採購清單_dgv, "資料流水號"))
                   ' Only the clicked line is removed; the edited one stays listed.
                   Assert.Contains(改, 欄(表.採購清單_dgv, "資料流水號"))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 轉採購_turns_a_sales_line_of_the_salesperson_into_an_approved_purchase_line()
        執行(Sub()
               Dim d = 準備()
               ' Account 5 is inserted only once, so the salesperson combo can offer "5".
               If 查詢("SELECT 帳號 FROM 使用者權限管理表 WHERE 帳號 = N'5'").Rows.Count = 0 Then
                   SQL("INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 職稱, 級別) VALUES (N'業務五', N'5', N'5', N'業務', N'05')")
               End If
               ' Example: 序 = 346 gives order "534677", starting with 5 like the salesperson.
               Dim 單號 = "5" & 序 & "77"
               PA1 = "PO" & Format(序, "00000000") : PA = 單號 : DTP2 = DTP
               SQL_銷售控制表_新增() : conn.Close()
               ' The sales line is 6 at 110. The expected purchase cost of 110 and total of 6 ×
               ' 110 = 660 show that NU3 = 150 does not carry over.
               PA3 = "SA" & Format(序, "000000000") : PA4 = 單號 : PA2 = d.料號 : PA7 = d.狀態碼 : PA8 = "MA0001" : NU1 = 6 : NU2 = 110 : NU3 = 150
               PA9 = "" : BL2 = False : PA10 = d.倉號 : PA11 = "1"
               SQL_銷售單申請_銷售明細表_新增() : conn.Close()
               Dim 表 = 開啟()
               Try
                   表.TabControl2.SelectedTab = 表.TabPage4
                   表.業務_cb.SelectedItem = "5"
                   點格(表.銷售明細_dgv, "資料流水號", "SA" & Format(序, "000000000"), "料號")
                   Assert.Equal(單號, 表.單號_tb.Text)
                   ' The purchase quantity is taken from the clicked sales line.
                   Assert.Equal(6D, 表.採購數量1_nud.Value)
                   表.轉採購_bt.PerformClick()

                   Dim 列 = 查詢("SELECT 資料流水號, 銷售單號, 供商編號, 數量, 成本, 採購總價, 已審核, 申請日期 FROM 採購控制表 WHERE 銷售流水 = @p0", "SA" & Format(序, "000000000")).Rows
                   Assert.Equal(1, 列.Count)
                   ' The converted line is approved, dated DTP, and tied to the sales order and
                   ' serial.
                   Assert.Equal({單號, d.碼, "6", "110", "660", "True", DTP}, {列(0)("銷售單號"), 列(0)("供商編號"), CDbl(列(0)("數量")), CDbl(列(0)("成本")), CDbl(列(0)("採購總價")), 列(0)("已審核"), 列(0)("申請日期")}.Select(Function(o) o.ToString))
                   Assert.True(表.已核准_ch.Checked)
                   Assert.Contains(列(0)("資料流水號").ToString, 欄(表.採購清單_dgv, "資料流水號"))
                   ' A sales line that has been turned into a purchase leaves the sales grid.
                   Assert.DoesNotContain("SA" & Format(序, "000000000"), 欄(表.銷售明細_dgv, "資料流水號"))
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 欄位勾選_and_字體_change_the_purchase_grid()
        執行(Sub()
               Dim d = 準備()
               採購(d, "", False)
               Dim 表 = 開啟()
               Try
                   ' Each click must toggle its checkbox before the column visibility is compared.
                   For Each 勾 In {表.銷售單號_ch, 表.成本與總額_ch, 表.狀態列_ch, 表.供應商資料_ch, 表.申請人與申請日期_ch}
                       Dim 前 = 勾.Checked
                       點(勾)
                       Assert.NotEqual(前, 勾.Checked)
                   Next
                   Dim 看見 = Function(n As String) 表.採購清單_dgv.Columns(n).Visible
                   ' Each tuple pairs grid columns with their checkbox, and each column must be
                   ' visible exactly when its box is checked.
                   For Each 組 In {({"銷售單號"}, 表.銷售單號_ch), ({"成本", "金額"}, 表.成本與總額_ch), ({"已審核"}, 表.狀態列_ch), ({"供應商"}, 表.供應商資料_ch), ({"申請人", "申請日期"}, 表.申請人與申請日期_ch)}
                       For Each n In 組.Item1
                           Assert.Equal(組.Item2.Checked, 看見(n))
                       Next
                   Next
                   表.字體_NUD.Value = 12.5D
                   Assert.Equal(12.5F, 表.採購清單_dgv.RowsDefaultCellStyle.Font.Size)
                   Assert.Equal(12.5F, 表.物料清單_dgv.RowsDefaultCellStyle.Font.Size)
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 圖檔入系統_stores_the_FTP_drawing_as_V01_removes_the_file_and_refuses_a_wrong_type()
        執行(Sub()
               Dim 目錄 As String = Nothing
               Dim d = 準備()
               Dim 線 = 採購(d, "", False)
               Dim 伺服器 = 啟動FTP(目錄)
               Dim 表 = 開啟()
               Try
                   Dim 圖 = 圖檔(), 名 = "d" & 序 & ".png"
                   上傳(名, 圖)
                   上傳("d" & 序 & ".txt", {1, 2, 3})
                   Assert.True(IO.File.Exists(IO.Path.Combine(目錄, AA(1), 名)))
                   點格(表.採購清單_dgv, "資料流水號", 線, "料號")
                   表.TabControl1.SelectedTab = 表.TabPage2

                   表.檔案名稱_tb.Text = "d" & 序 & ".txt"
                   表.圖檔入系統_bt.PerformClick()
                   ' A refused type still has its FTP file deleted, and nothing is stored for the
                   ' line.
                   Assert.StartsWith("上傳文件並非常用圖片格式", 訊息.Last())
                   Assert.False(IO.File.Exists(IO.Path.Combine(目錄, AA(1), "d" & 序 & ".txt")))
                   Assert.Equal(0, 查詢("SELECT 版次 FROM 採購訂製圖庫 WHERE 資料流水號 = @p0", 線).Rows.Count)

                   ' The dropped path is a local Windows path, and only its file name ends up in
                   ' the text box. Copy is chosen out of the allowed Copy and Move.
                   Dim 拖 As New DragEventArgs(New DataObject(DataFormats.FileDrop, {"C:\訂製圖\" & 名}), 0, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
                   引發(表.檔案名稱_tb, "OnDragEnter", 拖)
                   Assert.Equal(DragDropEffects.Copy, 拖.Effect)
                   Assert.Equal(名, 表.檔案名稱_tb.Text)
                   表.圖檔入系統_bt.PerformClick()
                   ' The first drawing is stored as V01 with the PNG bytes unchanged, the line's
                   ' 訂製圖號 follows it, and the FTP file is removed.
                   Dim 存 = 查詢("SELECT 版次, 圖片 FROM 採購訂製圖庫 WHERE 資料流水號 = @p0", 線).Rows
                   Assert.Equal(1, 存.Count)
                   Assert.Equal("V01", 存(0)("版次"))
                   Assert.Equal(圖, CType(存(0)("圖片"), Byte()))
                   Assert.Equal("V01", 查詢("SELECT 訂製圖號 FROM 採購控制表 WHERE 資料流水號 = @p0", 線).Rows(0)(0))
                   Assert.False(IO.File.Exists(IO.Path.Combine(目錄, AA(1), 名)))
                   Assert.Equal(New Drawing.Size(40, 20), 表.物料圖2_pb.Image.Size)
                   Assert.Equal({"V01"}, 欄(表.訂製圖檔_dgv, "版次"))
               Finally
                   表.Close()
                   ' Kills the server only if it is still running, then waits so the process has
                   ' ended before the next test.
                   If Not 伺服器.HasExited Then 伺服器.Kill()
                   伺服器.WaitForExit()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub 訂製圖_is_viewed_downloaded_and_shown_large_with_rotate_and_flip()
        執行(Sub()
               Dim d = 準備()
               Dim 線 = 採購(d, "", False)
               ' No server is started here; the picture is written straight into a temp folder,
               ' and FTP物理位置 is pointed at it.
               Dim 目錄 = IO.Path.Combine(IO.Path.GetTempPath(), "yderp-pic-" & 序)
               IO.Directory.CreateDirectory(IO.Path.Combine(目錄, AA(1)))
               Dim 圖 = 圖檔()
               IO.File.WriteAllBytes(IO.Path.Combine(目錄, AA(1), "v.png"), 圖)
               FTP物理位置 = 目錄 & "/"
               ' PA1 to PA4 feed both Subs, tying version V01 and file v.png to the line.
               PA1 = 線 : PA2 = "" : PA3 = "V01" : PA4 = "v.png"
               SQL_採購控制表_圖片新增() : conn.Close()
               SQL_採購控制表_修改() : conn.Close()
               Dim 表 = 開啟()
               Try
                   點格(表.採購清單_dgv, "資料流水號", 線, "料號")
                   表.TabControl1.SelectedTab = 表.TabPage2
                   Assert.Equal("V01", 表.版次_tb.Text)
                   點格(表.訂製圖檔_dgv, "版次", "V01")
                   Assert.Equal(New Drawing.Size(40, 20), 表.物料圖2_pb.Image.Size)

                   表.下載圖檔_bt.PerformClick()
                   Assert.Equal("下載完成", 訊息.Last())
                   Assert.Equal(圖, IO.File.ReadAllBytes(表.下載檔名_tb.Text))
                   IO.File.Delete(表.下載檔名_tb.Text)

                   PA16 = "V99"
                   Dim 大圖 = MyProject.Forms.採購訂製大圖
                   Dim 尺寸 As New List(Of Drawing.Size)
                   ' The Shown handler records the size before any change, after a 90° clockwise
                   ' turn (40×20 becomes 20×40) and after a horizontal flip (unchanged), then
                   ' closes the form.
                   AddHandler 大圖.Shown, Sub()
                                            尺寸.Add(大圖.訂製圖_pb.Image.Size)
                                            大圖.順時鐘90_bt.PerformClick()
                                            尺寸.Add(大圖.訂製圖_pb.Image.Size)
                                            大圖.水平翻轉_bt.PerformClick()
                                            尺寸.Add(大圖.訂製圖_pb.Image.Size)
                                            大圖.Close()
                                        End Sub
                   表.大圖預覽_bt.PerformClick()
                   ' All three sizes are recorded in order during the single Shown event.
                   Assert.Equal({New Drawing.Size(40, 20), New Drawing.Size(20, 40), New Drawing.Size(20, 40)}, 尺寸)
               Finally
                   表.Close()
               End Try
           End Sub)
    End Sub
End Class
