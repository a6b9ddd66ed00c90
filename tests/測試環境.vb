' 測試環境: every test runs its body on one UI thread (the program's default form instances are per thread),
' against its own SQL Server stand-in (a new database) and with message boxes answered by the test.
Imports System.Threading
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module 測試環境
    Private 介面 As Control
    Private 伺服器 As Process
    Public ReadOnly 訊息 As New List(Of String) '已關閉的對話框文字
    Public ReadOnly 回答 As New Queue(Of String) '下一個對話框要按的按鈕 (Yes/No/OK/Cancel) 或 InputBox 的輸入

    Public ReadOnly Property 根目錄 As String
        Get
            Return IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(測試環境).Assembly.Location), "..", "..", "..", ".."))
        End Get
    End Property

    ''' <summary>Runs 動作 on the UI thread, with the stand-in running and the program connected to it.</summary>
    Public Sub 執行(動作 As Action)
        SyncLock 訊息
            If 介面 Is Nothing Then 啟動()
        End SyncLock
        訊息.Clear()
        介面.Invoke(Sub() '前一個測試用過的畫面 (預設執行個體) 先釋放, 每個測試從新的畫面開始
                      Dim 畫面們 = YD_ERP_SYS.My.MyProject.Forms
                      For Each 欄 In 畫面們.GetType().GetFields().Where(Function(f) f.Name.StartsWith("m_") AndAlso f.Name <> "m_YD_ERP_SYS" AndAlso f.Name <> "m_LoginForm1")
                          If 欄.GetValue(畫面們) IsNot Nothing Then CType(欄.GetValue(畫面們), Form).Dispose() : 欄.SetValue(畫面們, Nothing)
                      Next
                  End Sub)
        介面.Invoke(動作)
    End Sub

    ' Logs in through LoginForm1 behind its registration check (which its Load ends in here): Load's version label,
    ' 網段's choice 總部, then the account, the password and 確認_bt.
    Public Sub 登入(帳號 As String, 密碼 As String)
        Dim 表 = YD_ERP_SYS.My.MyProject.Forms.LoginForm1
        表.執行檔版本號_lb.Text = "執行檔版本號 : " & 版本
        表.伺服器區域_ch.Text = "總部"
        表.使用者帳號_cb.Text = 帳號
        表.帳號_tb.Text = 表.使用者帳號_cb.Text '同 使用者帳號_cb 的 TextChanged (Mono 的 ComboBox 在文字未變時不引發)
        表.密碼_tb.Text = 密碼
        '隱藏的表單上 PerformClick 不會觸發, 直接引發 Click
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(表.確認_bt, {EventArgs.Empty})
    End Sub

    Public Sub 以管理員登入()
        登入("x00001", "admin")
    End Sub

    ' Opens a screen from the main window's menu, as a user does.
    Public Function 開啟(名稱 As String) As Form
        Dim 主畫面 = YD_ERP_SYS.My.MyProject.Forms.YD_ERP_SYS
        主畫面.Show()
        主畫面.選單_ms.Items.OfType(Of ToolStripMenuItem).SelectMany(Function(區) 區.DropDownItems.Cast(Of ToolStripItem)).First(Function(項) 項.Text = 名稱).PerformClick()
        Dim 表 = CType(CallByName(YD_ERP_SYS.My.MyProject.Forms, 名稱, CallType.Get), Form)
        表.Activate()
        Return 表
    End Function

    ' Shows a screen as the menu does: the main window its MDI parent first.
    Public Sub 開啟(表 As Form)
        表.MdiParent = YD_ERP_SYS.My.MyProject.Forms.YD_ERP_SYS
        YD_ERP_SYS.My.MyProject.Forms.YD_ERP_SYS.Show()
        表.Show()
    End Sub

    Public Function 列(表 As DataGridView, 欄 As String, 值 As String) As Integer
        Return 表.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(欄).Value.ToString = 值).Index
    End Function

    Private Sub 啟動()
        Dim 埠 = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        埠.Start()
        Dim 號 = CType(埠.LocalEndpoint, Net.IPEndPoint).Port
        埠.Stop()
        Dim 資料庫 = IO.Path.Combine(IO.Path.GetTempPath(), "yderpsys-test-" & 號 & ".db")
        IO.File.Delete(資料庫)
        Dim 程式 = IO.Path.Combine(根目錄, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")
        伺服器 = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" {1} ""{2}"" ""{3}""", 程式, 號, 資料庫, IO.Path.Combine(根目錄, "src", "Database", "schema.sql"))) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .RedirectStandardInput = True})
        伺服器.StandardOutput.ReadLine()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() 伺服器.Kill()
        YD_ERP_SYS.My.MySettings.Default.總部伺服器 = "127.0.0.1," & 號
        YD_ERP_SYS.My.MySettings.Default.設計伺服器 = "127.0.0.1," & 號
        登入人IP = "127.0.0.1," & 號
        SQL_連線字串_正式()
        Dim 就緒 As New ManualResetEvent(False)
        Dim 執行緒 As New Thread(Sub()
                                   介面 = New Control()
                                   介面.CreateControl()
                                   Dim 計時 As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                   AddHandler 計時.Tick, AddressOf 關閉對話框
                                   AddHandler Application.ThreadException, Sub(s, e) 訊息.Add("例外: " & e.Exception.Message)
                                   就緒.Set()
                                   Application.Run()
                               End Sub)
        執行緒.SetApartmentState(ApartmentState.STA)
        執行緒.IsBackground = True
        執行緒.Start()
        就緒.WaitOne()
    End Sub

    ' Answers the message box, InputBox or save dialog that the program shows: with the next queued answer (a button, an
    ' input, or a file type), else its default button.
    Private Sub 關閉對話框(sender As Object, e As EventArgs)
        For Each 表 As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not 表.Modal Then Continue For
            Dim 欄 = 表.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim 文字 = If(欄 Is Nothing, 表.Text, CStr(欄.GetValue(表)))
            訊息.Add(文字)
            Dim 答 = If(回答.Count > 0, 回答.Dequeue(), "")
            Dim 類型 = 表.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.Items.Contains(答)) '存檔對話框的檔案類型
            If 類型 IsNot Nothing Then 類型.SelectedItem = 答 : 答 = ""
            Dim 輸入 = 表.Controls.OfType(Of TextBox).FirstOrDefault()
            If 輸入 IsNot Nothing Then 輸入.Text = 答 : 答 = "OK"
            Dim 鈕 = 表.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = 答 OrElse (答 = "" AndAlso b Is 表.AcceptButton))
            If 鈕 Is Nothing Then 鈕 = 表.Controls.OfType(Of Button).First()
            鈕.PerformClick()
        Next
    End Sub
End Module
