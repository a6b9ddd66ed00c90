' 系統畫面測試共用: small helpers of the system, sales-side and payroll screen tests.
Imports YD_ERP_SYS.My

Public Module 系統畫面測試共用
    ''' <summary>First column of the first row of a query on the test database (Nothing when no row).</summary>
    Public Function 取值(sql As String) As Object
        Using 連線 As New SqlClient.SqlConnection(ConString)
            連線.Open()
            Using 命令 As New SqlClient.SqlCommand(sql, 連線)
                Return 命令.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub 下SQL(sql As String)
        Using 連線 As New SqlClient.SqlConnection(ConString)
            連線.Open()
            Using 命令 As New SqlClient.SqlCommand(sql, 連線)
                命令.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Logs in through LoginForm1 as 測試環境.登入 does, but types the account into 帳號_tb as well: 使用者帳號_cb
    ''' copies its text there only on a change, and its DropDownList refuses an account added after it was loaded.
    ''' </summary>
    Public Sub 登入為(帳號 As String, 密碼 As String)
        Dim 表 = MyProject.Forms.LoginForm1
        表.執行檔版本號_lb.Text = "執行檔版本號 : " & 版本
        表.伺服器區域_ch.Text = "總部"
        表.使用者帳號_cb.Text = 帳號
        表.帳號_tb.Text = 帳號
        表.密碼_tb.Text = 密碼
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(表.確認_bt, {EventArgs.Empty})
        Assert.True(MyProject.Forms.YD_ERP_SYS.Visible AndAlso gUserName = CStr(取值("SELECT 姓名 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'")), String.Join("|", 訊息))
    End Sub

    Public Sub 管理員登入()
        If gUserName = "管理員" Then MyProject.Forms.YD_ERP_SYS.Show() : Return
        登入為("x00001", "admin")
    End Sub

    ''' <summary>Six digits unique in this run.</summary>
    Public Function 新號() As String
        Threading.Thread.Sleep(2)
        Return (DateTime.Now.Ticks \ 10000 Mod 1000000).ToString("000000")
    End Function

    ''' <summary>Adds a person through 人事資料表's own Subs (新增 then 修改 with the form's boxes).</summary>
    Public Sub 加人事(流水號 As String, 姓名 As String, 身分證 As String)
        Dim 表 = MyProject.Forms.人事資料表
        表.流水號_tb.Text = 流水號
        表.編號_tb.Text = ""
        DTP = "2020/01/01"
        SQL_人事系統管理.SQL_人事資料表_新增()
        conn.Close()
        表.姓名_tb.Text = 姓名
        表.身分證_tb.Text = 身分證
        SQL_人事系統管理.SQL_人事資料表_修改()
        conn.Close()
    End Sub

    ''' <summary>Moves the grid's current cell to the row whose column 欄 holds 值 (raises CellEnter); returns the row.</summary>
    Public Function 選到(表格 As DataGridView, 欄 As String, 值 As String) As Integer
        Dim 列 = 表格.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(欄).Value.ToString = 值).Index
        表格.CurrentCell = Nothing
        表格.CurrentCell = 表格.Rows(列).Cells(欄)
        Return 列
    End Function

    ''' <summary>Raises a grid's CellClick on a row, as a click of the user does.</summary>
    Public Sub 點列(表格 As DataGridView, 列 As Integer, Optional 欄 As Integer = 1)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(表格, {New DataGridViewCellEventArgs(欄, 列)})
    End Sub
    ''' <summary>Opens a screen as the user does, by its item in YD_ERP_SYS's menu.</summary>
    ''' <summary>
    ''' Sales order 8 + 號, entered through SQL_業務系統管理 (the order and its 未收餘額 row of 0), then approved, turned
    ''' into purchase and shipped (plain UPDATE), with its customer, one line (2 x 100, cost 60), a purchase row that is
    ''' in stock and a warehouse row of execution document E + 號, on codes and a material made for it.
    ''' </summary>
    Public Function 加銷售單(號 As String) As String
        開單("8" & 號, 號)
        PA1 = "ST000" & 號
        SQL_業務系統管理.SQL_銷售收款事項_新增()
        conn.Close()
        For Each 句 In {"INSERT INTO 客戶資料表 (流水號, 舊編, 名稱, 地址) VALUES (N'CL000{0}', N'K{0}', N'客{0}', N'地址{0}')",
                       "UPDATE 銷售控制表 SET 客戶編號 = N'K{0}', 單位主管 = N'主管', 轉採購 = 1, 已出貨 = 1 WHERE 單號 = N'8{0}'",
                       "INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'狀{0}', N'S{0}')",
                       "INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'1', N'W{0}', N'工廠品')",
                       "INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'訂{0}', N'M0{0}')",
                       "INSERT INTO 供應商資料表 (編號, 簡稱) VALUES (N'V{0}', N'供{0}')",
                       "INSERT INTO 物料資料庫 (料號, 供應商編號, 品名, 是否有圖, 成本) VALUES (N'P{0}', N'V{0}', N'品{0}', 0, 60)",
                       "INSERT INTO 銷售明細表 (資料流水號, 單號, 料號, 物料狀態, 訂製狀態, 倉儲狀態, 數量, 成本, 售價, 含稅, 排序, 已出貨) VALUES (N'SA000{0}', N'8{0}', N'P{0}', N'S{0}', N'M0{0}', N'W{0}', 2, 60, 100, 0, 1, 1)",
                       "INSERT INTO 採購控制表 (資料流水號, 銷售單號, 供商編號, 料號, 物料狀態, 訂製狀態, 倉儲狀態, 數量, 成本, 採購總價, 已審核, 已入庫, 銷售流水) VALUES (N'PU000{0}', N'8{0}', N'V{0}', N'P{0}', N'S{0}', N'M0{0}', N'W{0}', 2, 60, 120, 1, 1, N'SA000{0}')",
                       "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉名編號, 料號, 入庫, 出庫, 狀態, 採購單號, 申請人, 申請日期, 物料狀態, 訂製狀態, 採購流水) VALUES (N'WH000{0}', N'E{0}', N'W{0}', N'P{0}', 2, 0, N'盤盈', N'8{0}', N'管理員', N'2029/05/02', N'S{0}', N'M0{0}', N'PU000{0}')"}
            下SQL(String.Format(句, 號))
        Next
        Return "8" & 號
    End Function

    ''' <summary>Order 單號 entered through SQL_業務系統管理.SQL_銷售控制表_新增, its serial in the program's format (PO + 8 digits).</summary>
    Public Sub 開單(單號 As String, 號 As String)
        PA = 單號 : PA1 = "PO00" & 號 : DTP = "2029/05/01" : DTP2 = "2029/05/20"
        SQL_業務系統管理.SQL_銷售控制表_新增()
        conn.Close()
    End Sub

    ''' <summary>The grid row whose column 欄 holds 值.</summary>
    Public Function 找列(表格 As DataGridView, 欄 As String, 值 As String) As DataGridViewRow
        Return 表格.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(欄).Value.ToString = 值)
    End Function

    ''' <summary>Types 路徑 into the file name box of the next open or save dialog; the harness then presses its default button.</summary>
    Public Sub 檔名填入(路徑 As String)
        Dim 計時 As New Windows.Forms.Timer With {.Interval = 10}
        AddHandler 計時.Tick, Sub()
                                For Each 表 As Form In Application.OpenForms
                                    Dim 框 = If(表.Modal, 表.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown), Nothing)
                                    If 框 IsNot Nothing Then 框.Text = 路徑 : 計時.Stop()
                                Next
                            End Sub
        計時.Start()
    End Sub
End Module
