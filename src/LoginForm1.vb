Imports System.Data.SqlClient
Imports System.Management
Public Class LoginForm1
    ''' <summary>
    ''' ds2 is reused by every Set_清單1 call and cleared there first, so the grid never shows rows
    ''' left over from an earlier server.
    ''' </summary>
    Dim ds2 As New DataSet
    ''' <summary>
    ''' MACKK and the three disk fields are filled in LoginForm1_Load and copied into PA1 to PA4
    ''' before SQL_電腦綁定 runs.
    ''' </summary>
    Dim MACKK As String
    Dim diskId As String
    Dim diskSerialNumber As String
    Dim diskModel As String
    Dim _Credentials As System.Net.ICredentials 'The credentials FTP，系統層上FTP的登入憑證
    ''' <summary>
    ''' Both dimensions are read once, when the form is built, and typed As Object, so the
    ''' comparisons with them are late-bound; a resolution change after that is not seen.
    ''' </summary>
    Private ReadOnly screenWidth As Object = Screen.PrimaryScreen.Bounds.Width
    Private ReadOnly screenHeight As Object = Screen.PrimaryScreen.Bounds.Height

    Public Property Credentials() As System.Net.ICredentials
        Get
            Return _Credentials
        End Get

        Set(ByVal value As System.Net.ICredentials)
            _Credentials = value
        End Set
    End Property

    ''' <summary>
    ''' The grid is unbound before ds2 is cleared and rebound to its first table only after da.Fill,
    ''' so each call shows just the newly loaded rows; conn is closed afterwards.
    ''' </summary>
    Private Sub Set_清單1()
        FTP清單_dgv.DataSource = Nothing
        ds2.Clear()
        FTP清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        FTP清單_dgv.ColumnHeadersHeight = 25
        FTP清單_dgv.AllowUserToAddRows = False
        SQL_FTP資料夾路徑分配()
        da.Fill(ds2)
        FTP清單_dgv.DataSource = ds2.Tables(0)
        conn.Close()
    End Sub
    ''' <summary>
    ''' Load runs in a fixed order: it sets the card-login defaults, blocks on the 網段 dialog, and
    ''' picks the server region from 登入判斷. It then positions the form and gathers hardware
    ''' identifiers. Finally it closes the form unless SQL_電腦綁定 yields a row.
    ''' </summary>
    Private Sub LoginForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '預設為刷卡登入
        刷卡登入_ch.Checked = True
        刷卡登入_ch.Enabled = False
        登入綁定_ch.Checked = False
        登入綁定_ch.Enabled = False
        帳號_tb.Visible = False

        執行檔版本號_lb.Text = "執行檔版本號 : " & 版本

        網段.ShowDialog()

        ' Both branches differ only in the region text; the button and checkbox settings are the
        ' same.
        If 登入判斷 = True Then
            伺服器區域_ch.Text = "總部"
            確認_bt.Enabled = True
            取消_bt.Enabled = True
            刷卡登入_ch.Checked = True
        ElseIf 登入判斷 = False Then
            伺服器區域_ch.Text = "設計"
            確認_bt.Enabled = True
            取消_bt.Enabled = True
            刷卡登入_ch.Checked = True
        End If

        Me.Size = New System.Drawing.Size(466, 279)

        ' Each point centres the 466x279 form. For 1920x1080: (1920-466)/2 = 727 and (1080-279)/2
        ' = 400.5, rounded to 401. Any other resolution keeps the designer's location.
        If ((screenWidth = 1920) And (screenHeight = 1080)) Then
            Me.Location = New System.Drawing.Point(727, 401)
        ElseIf ((screenWidth = 1366) And (screenHeight = 768)) Then
            Me.Location = New System.Drawing.Point(450, 245)
        ElseIf (screenWidth = 1440) And (screenHeight = 900) Then
            Me.Location = New System.Drawing.Point(487, 311)
        ElseIf (screenWidth = 1280) And (screenHeight = 1024) Then
            Me.Location = New System.Drawing.Point(407, 373)
        ElseIf (screenWidth = 1600) And (screenHeight = 900) Then
            Me.Location = New System.Drawing.Point(567, 311)
        End If

        Me.ActiveControl = 使用者帳號_cb
        ' The loop does not exit early, so the last IP-enabled adapter's MAC wins; if none is
        ' enabled, MACKK stays Nothing.
        Dim objCS As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        For Each objMgt As ManagementObject In objCS.Get
            If CBool(objMgt("IPEnabled")) Then
                MACKK = objMgt("MACAddress")
            End If
        Next
        Dim objHD As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")

        ' Only the first disk returned is used. diskId holds that disk's size, not an identifier.
        For Each disk As ManagementObject In objHD.Get()

            diskId = disk("size")
            diskSerialNumber = disk("serialnumber")
            diskModel = disk("Model")
            Exit For
        Next

        PA1 = MACKK
        PA2 = diskId
        PA3 = diskSerialNumber
        PA4 = diskModel

        SQL_電腦綁定()

        ' A missing row means the machine is unregistered: the message is shown and the form
        ' closes from inside Load.
        If dr.Read() Then
            conn.Close()
        Else
            conn.Close()
            MsgBox("該電腦沒有註冊，無法使用系統。")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Changing the region stores that server's setting in 登入人IP and reloads everything through 登入.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 伺服器區域_ch.SelectedIndexChanged
        If 伺服器區域_ch.Text = "總部" Then
            登入人IP = My.Settings.總部伺服器
            登入()
            確認_bt.Enabled = True
            取消_bt.Enabled = True
            刷卡登入_ch.Checked = True
        ElseIf 伺服器區域_ch.Text = "設計" Then
            登入人IP = My.Settings.設計伺服器
            登入()
            確認_bt.Enabled = True
            取消_bt.Enabled = True
            刷卡登入_ch.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' 登入 picks the test or production connection from the region and sets 驗證_tb to "1", which 登入程序
    ''' requires. It then loads the database version, the FTP target, the folder list and the
    ''' account list in that order, closing conn after each.
    ''' </summary>
    Private Sub 登入()

        If 伺服器區域_ch.Text = "設計" Then
            SQL_連線字串_測試()
        Else
            SQL_連線字串_正式()
        End If

        驗證_tb.Text = "1"
        g_conn_type = 伺服器區域_ch.Text & "伺服器"
        SQL_系統版本號驗證()

        ' If no version row comes back, the label and 版本號 keep their earlier values.
        If dr.Read() Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號 = dr("系統認證版本號")
        End If
        conn.Close()

        ' The FTP address read here is the base that Target1 and the download URL in 自動更新2 are
        ' built on.
        SQL_FTP伺服器登入位置()

        If dr.Read() Then
            [Target] = dr("FTP地址")
            FTP帳號 = dr("FTP帳號")
            FTP密碼 = dr("FTP密碼")
            FTP物理位置 = dr("FTP物理位置")
        End If
        conn.Close()

        Set_清單1()

        ' str starts as "0" by implicit conversion and holds the row index padded to two digits:
        ' i=3 gives "AA03", i=12 gives "AA12". A row's folder name lands in AA only when its 指定
        ' matches its own position.
        Dim str As String = 0
        For i = 0 To FTP清單_dgv.Rows.Count - 1
            If i < 10 Then
                str = "0" & i
            ElseIf Not i < 10 Then
                str = i
            End If
            If FTP清單_dgv.Item("指定", i).Value.ToString = "AA" & str Then
                AA(i) = FTP清單_dgv.Item("資料夾名稱", i).Value.ToString
            End If
        Next
        ' Target1 depends on AA(0), which is set only when grid row 0 has 指定 "AA00".
        Target1 = [Target] & AA(0) & "/"
        '開啟FTP合約庫的文件執行檔更新
        FTP執行檔_wb.Url = New Uri(Target1)

        SQL_帳號讀取()

        使用者帳號_cb.Items.Clear()
        Do While dr.Read()
            使用者帳號_cb.Items.Add(dr("帳號"))
        Loop

        conn.Close()

        ' The labels have different prefixes, so only their last 10 characters, the version tails,
        ' are compared.
        If Strings.Right(執行檔版本號_lb.Text, 10) <> Strings.Right(資料庫版本號_lb.Text, 10) Then
            自動更新2()
        Else

        End If

    End Sub

    Private Sub 自動更新1()
        登入程序()

    End Sub

    ''' <summary>
    ''' 自動更新2 asks the user to confirm, then downloads the executable named after 版本號 from the AA(0)
    ''' FTP folder into the chosen path and closes the form.
    ''' </summary>
    Private Sub 自動更新2()
        Dim yn As MsgBoxResult = MsgBox("系統版本號 與 資料庫版本號 對應不上，請下載最新的執行檔。", MsgBoxStyle.OkCancel)

        If yn = MsgBoxResult.Ok Then
            With SaveFileDialog1
                .Filter = "所有文件(*.exe)|*.exe"
            End With

            SaveFileDialog1.FileName = "QUATAFEN-ERP-SYS - " & 版本號 & ".exe"
            SaveFileDialog1.ShowDialog()

            ' Only the last 33 characters of the chosen path are compared with the expected file
            ' name, so the user must keep the suggested name, although any folder is accepted.
            If Strings.Right(SaveFileDialog1.FileName, 33) = "QUATAFEN-ERP-SYS - " & 版本號 & ".exe" Then
                'No progress dialog (showUI False): Mono's breaks off, its controls are never made.
                My.Computer.Network.DownloadFile(Target & AA(0) & "/" & "QUATAFEN-ERP-SYS - " & 版本號 & ".exe",
                                                 SaveFileDialog1.FileName, "", "", False, 10000, True)
                MsgBox("下載完成，請手動刪除就的執行檔，並且用新的執行檔開啟。")
                Me.Close()
            Else
                MsgBox("操作不正確，請用手動方式下載更新。")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The account x00001, in either case, goes through 自動更新1, which logs in directly even on a
    ''' version mismatch. Every other account on a mismatch gets the download prompt and is not
    ''' logged in on that click.
    ''' </summary>
    Private Sub 登入第一層()
        If 帳號_tb.Text = "x00001" Or 帳號_tb.Text = "X00001" Then
            If Strings.Right(執行檔版本號_lb.Text, 10) <> Strings.Right(資料庫版本號_lb.Text, 10) Then
                自動更新1()
            Else
                登入程序()
            End If
        Else
            If Strings.Right(執行檔版本號_lb.Text, 10) <> Strings.Right(資料庫版本號_lb.Text, 10) Then
                自動更新2()
            Else
                登入程序()
            End If
        End If

    End Sub

    Private Sub 登入程序()
        If 帳號_tb.Text = "" Then
            MsgBox("請輸入帳號!   如使用刷登入，請確定該卡片有合法註冊!")
        ElseIf 帳號_tb.Text <> "" Then

            If 帳號_tb.Text = "" Then
                MsgBox("請輸入帳號!")
            Else
                If 帳號_tb.Text <> "" Then
                    ' 驗證_tb is "1" only after 登入 has run, so no login is attempted before a server
                    ' is chosen.
                    If 驗證_tb.Text = "1" Then

                        SQL_使用者權限宣告()
                        If dr.Read Then
                            密碼驗證_tb.Text = dr("密碼").ToString
                            gUserName = dr("姓名").ToString
                            登入人職稱 = dr("職稱").ToString
                            登入人級別 = dr("級別").ToString
                            ' Permission columns start at ordinal 5: i=1 reads dr(5), filling
                            ' CC(1) to CC(權限數量).
                            For i = 1 To 權限數量
                                CC(i) = dr(i + 4)
                            Next
                            ' Val keeps leading digits only; for example "123A" gives 123.
                            If 登入人職稱 = "業務" Or 登入人職稱 = "經理" Or 登入人職稱 = "董事" Then
                                業務號碼 = Val(帳號_tb.Text)
                            End If
                            登入第二層()
                        End If
                        dr.Close()
                    End If

                End If
            End If
        End If
        ' conn is closed on every path, including the empty-account message.
        conn.Close()
    End Sub

    ''' <summary>
    ''' An empty stored password is rejected even when the typed password is also empty.
    ''' </summary>
    Private Sub 登入第二層()
        If 密碼_tb.Text = 密碼驗證_tb.Text Then    '比對密碼
            If 密碼驗證_tb.Text = "" Then
                MsgBox("帳號或密碼錯誤，請重新輸入!")
            Else
                ' The login form is hidden, not closed, while YD_ERP_SYS is shown.
                Me.Hide()
                YD_ERP_SYS.Show()
                密碼_tb.Text = ""
                帳號_tb.Text = ""
            End If
        ElseIf 密碼_tb.Text <> 密碼驗證_tb.Text Then
            MsgBox("帳號或密碼錯誤，請重新輸入!")
        End If
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles 確認_bt.Click
        登入第一層()   '比對帳號

    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles 取消_bt.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The wider 705 layout shifts each point left by 119, about (705-466)/2, keeping the form
    ''' centred: 727 becomes 608 at 1920x1080.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles 更新下載_ch.CheckedChanged
        If 更新下載_ch.Checked = False Then
            Me.Size = New System.Drawing.Size(466, 279)
            If ((screenWidth = 1920) And (screenHeight = 1080)) Then
                Me.Location = New System.Drawing.Point(727, 401)
            ElseIf ((screenWidth = 1366) And (screenHeight = 768)) Then
                Me.Location = New System.Drawing.Point(450, 245)
            ElseIf (screenWidth = 1440) And (screenHeight = 900) Then
                Me.Location = New System.Drawing.Point(487, 311)
            ElseIf (screenWidth = 1280) And (screenHeight = 1024) Then
                Me.Location = New System.Drawing.Point(407, 373)
            ElseIf (screenWidth = 1600) And (screenHeight = 900) Then
                Me.Location = New System.Drawing.Point(567, 311)
            End If

        Else
            Me.Size = New System.Drawing.Size(705, 279)
            If ((screenWidth = 1920) And (screenHeight = 1080)) Then
                Me.Location = New System.Drawing.Point(608, 401)
            ElseIf ((screenWidth = 1366) And (screenHeight = 768)) Then
                Me.Location = New System.Drawing.Point(331, 245)
            ElseIf (screenWidth = 1440) And (screenHeight = 900) Then
                Me.Location = New System.Drawing.Point(368, 311)
            ElseIf (screenWidth = 1280) And (screenHeight = 1024) Then
                Me.Location = New System.Drawing.Point(288, 373)
            ElseIf (screenWidth = 1600) And (screenHeight = 900) Then
                Me.Location = New System.Drawing.Point(448, 311)
            End If

        End If

    End Sub
    'Accept user credentials by pressing the Enter key
    Private Sub UsernameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 帳號_tb.KeyPress
        'Check if the Enter key was pressed
        If e.KeyChar = ChrW(Keys.Enter) Then
            確認_bt.PerformClick()
        End If
    End Sub

    Private Sub PasswordTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 密碼_tb.KeyPress
        'Check if the Enter key was pressed
        If e.KeyChar = ChrW(Keys.Enter) Then
            確認_bt.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A 10-digit numeric entry in card mode is treated as a card swipe. Assigning 帳號_tb.Text
    ''' re-enters this handler; if there is no match the text is cleared, which stops the re-entry.
    ''' The button is then clicked either way, so an unknown card ends in the empty-account message.
    ''' </summary>
    Private Sub UsernameTextBox_TextChanged(sender As Object, e As EventArgs) Handles 帳號_tb.TextChanged
        If 刷卡登入_ch.Checked = True Then
            If IsNumeric(帳號_tb.Text) Then
                If 帳號_tb.Text.Length = 10 Then
                    SQL_刷卡登入()
                    If dr.Read Then
                        帳號_tb.Text = dr("帳號").ToString
                        密碼_tb.Text = dr("密碼").ToString
                    Else
                        帳號_tb.Text = ""
                        密碼_tb.Text = ""
                    End If
                    conn.Close()
                    確認_bt.PerformClick()
                End If
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' The handler is wired to Click rather than CheckedChanged; it only returns focus to the
    ''' account combo.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles 刷卡登入_ch.Click
        Me.ActiveControl = 使用者帳號_cb
    End Sub

    ''' <summary>
    ''' The combo's text is mirrored into the hidden 帳號_tb, so typing or picking an account drives
    ''' both the card check and the login.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 使用者帳號_cb.TextChanged
        帳號_tb.Text = 使用者帳號_cb.Text
    End Sub


End Class
