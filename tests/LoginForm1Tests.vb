Imports YD_ERP_SYS.My

Public Class LoginForm1Tests
    <Fact>
    Public Sub 未註冊的電腦_is_refused_after_the_accounts_load()
        執行(Sub()
               回答.Enqueue("總部")
               Dim 表 = MyProject.Forms.LoginForm1
               表.Show()
               ' The account list is filled before the computer is refused, so x00001 is present
               ' even though the form ends up disposed.
               Assert.Contains("x00001", 表.使用者帳號_cb.Items.Cast(Of Object).Select(Function(o) CStr(o)))
               Assert.Equal("該電腦沒有註冊，無法使用系統。", 訊息.Last())
               ' Refusing an unregistered computer closes and disposes the login form.
               Assert.True(表.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub 密碼登入_opens_YD_ERP_SYS_with_the_users_flags_and_refuses_a_wrong_password()
        執行(Sub()
               ' Hiding the main window first makes the Visible check after the wrong password
               ' meaningful.
               MyProject.Forms.YD_ERP_SYS.Hide()
               登入("x00001", "wrong")
               Assert.Equal("帳號或密碼錯誤，請重新輸入!", 訊息.Last())
               ' A failed login must leave the main window hidden.
               Assert.False(MyProject.Forms.YD_ERP_SYS.Visible)
               以管理員登入()
               ' The joined messages are the failure text, showing which prompt stopped the login.
               Assert.True(MyProject.Forms.YD_ERP_SYS.Visible, String.Join("|", 訊息))
               Assert.Equal("管理員", gUserName)
               ' Both CC(1) and CC(37) must be True after the administrator's login.
               Assert.True(CC(1) And CC(37))
           End Sub)
    End Sub

    ' The database's version differs from the executable's: choosing the area offers the newest executable of the FTP
    ' folder AA(0), which start.sh's FTP server lets anyone read; the suggested file name kept downloads it, another not.
    <Fact>
    Public Sub 版本不同_choosing_the_area_downloads_the_executable_to_the_kept_file_name_only()
        執行(Sub()
               以管理員登入() 'the FTP folders AA()
               ' 目錄 receives the temp folder the FTP server serves, and the 執行檔 subfolder is
               ' created inside it below.
               Dim 目錄 As String = Nothing, 伺服器 = 一般申請_採購單Tests.啟動FTP(目錄)
               Dim 表 = MyProject.Forms.LoginForm1, 內容 = Text.Encoding.UTF8.GetBytes("新版 " & 唯一())
               ' The timer polls every 10 ms until the save dialog holds a name ending in .exe. It
               ' then writes 內容 into the served 執行檔 folder under that same file name and stops, so
               ' the program finds the very file it is about to download.
               Dim 放入 As New Windows.Forms.Timer With {.Interval = 10, .Enabled = True} '執行檔 is put into AA(0) under the name the save dialog suggests
               AddHandler 放入.Tick, Sub()
                                       If Not 表.SaveFileDialog1.FileName.EndsWith(".exe") Then Return
                                       IO.File.WriteAllBytes(IO.Path.Combine(目錄, "執行檔", IO.Path.GetFileName(表.SaveFileDialog1.FileName)), 內容) : 放入.Stop()
                                   End Sub
               ' The Finally part restores the version number and the 設計 FTP address and stops
               ' both server and timer, even when an assertion fails.
               Try
                   IO.Directory.CreateDirectory(IO.Path.Combine(目錄, "執行檔"))
                   下SQL("UPDATE 版本號管理 SET 系統認證版本號 = N'2" & 唯一() & "'")
                   下SQL("UPDATE FTP資料庫管理 SET FTP地址 = N'" & Target & "' WHERE 地區 = N'設計'")
                   回答.Enqueue("OK")
                   表.伺服器區域_ch.Text = "設計"
                   ' With the suggested name kept and OK answered, the download finishes and the
                   ' saved bytes equal what the timer put on the server.
                   Assert.Equal("下載完成，請手動刪除就的執行檔，並且用新的執行檔開啟。", 訊息.Last())
                   Assert.Equal(內容, IO.File.ReadAllBytes(表.SaveFileDialog1.FileName))
                   IO.File.Delete(表.SaveFileDialog1.FileName)
                   表 = MyProject.Forms.LoginForm1
                   回答.Enqueue("OK")
                   檔名填入(IO.Path.Combine(目錄, "舊版.exe"))
                   表.伺服器區域_ch.Text = "設計"
                   ' The name 舊版.exe differs from the one the server holds, so the program
                   ' refuses, and no file is written under that name.
                   Assert.Equal("操作不正確，請用手動方式下載更新。", 訊息.Last())
                   Assert.False(IO.File.Exists(IO.Path.Combine(目錄, "舊版.exe")))
               Finally
                   下SQL("UPDATE 版本號管理 SET 系統認證版本號 = N'" & 版本 & "'")
                   下SQL("UPDATE FTP資料庫管理 SET FTP地址 = N'ftp://127.0.0.1:2121/' WHERE 地區 = N'設計'")
                   伺服器.Kill() : 放入.Stop()
               End Try
           End Sub)
    End Sub
End Class
