Imports YD_ERP_SYS.My

Public Class LoginForm1Tests
    <Fact>
    Public Sub 未註冊的電腦_is_refused_after_the_accounts_load()
        執行(Sub()
               回答.Enqueue("總部")
               Dim 表 = MyProject.Forms.LoginForm1
               表.Show()
               Assert.Contains("x00001", 表.使用者帳號_cb.Items.Cast(Of Object).Select(Function(o) CStr(o)))
               Assert.Equal("該電腦沒有註冊，無法使用系統。", 訊息.Last())
               Assert.True(表.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub 密碼登入_opens_YD_ERP_SYS_with_the_users_flags_and_refuses_a_wrong_password()
        執行(Sub()
               MyProject.Forms.YD_ERP_SYS.Hide()
               登入("x00001", "wrong")
               Assert.Equal("帳號或密碼錯誤，請重新輸入!", 訊息.Last())
               Assert.False(MyProject.Forms.YD_ERP_SYS.Visible)
               以管理員登入()
               Assert.True(MyProject.Forms.YD_ERP_SYS.Visible, String.Join("|", 訊息))
               Assert.Equal("管理員", gUserName)
               Assert.True(CC(1) And CC(37))
           End Sub)
    End Sub
End Class
