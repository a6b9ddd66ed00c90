Imports YD_ERP_SYS.My

Public Class 人員ID卡系統配置設定Tests
    <Fact>
    Public Sub 配卡後_LoginForm1刷卡找到該使用者()
        執行(Sub()
               重新以管理員登入()
               ' 唯一 gives nine digits, so the card number is ten digits. For example, "123456789"
               ' gives account "c123456789" and card "8123456789".
               Dim 號 = 唯一()
               Dim 帳號 = "c" & 號
               Dim 卡號 = "8" & 號
               執行SQL("INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 職稱, 級別, ID卡號) VALUES (N'卡" & 號 & "', N'" & 帳號 & "', N'pw" & 號 & "', N'業務', N'05', N'')")
               開啟("人員ID卡系統配置設定")
               Dim 表 = MyProject.Forms.人員ID卡系統配置設定

               ' A user above level 02 does not see levels 00 to 02; the refused click reloads the list.
               登入人級別 = "05"
               表.帳號_tb.Text = ""
               表.配卡_bt.PerformClick()
               Assert.Contains("資料有缺或有誤，請重新檢查", 訊息)
               ' This is a function rather than a list, so each call reads the grid as it is after
               ' the latest click.
               Dim 帳號們 = Function() 表.使用者_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("帳號").Value.ToString).ToList()
               Assert.DoesNotContain("x00001", 帳號們())
               Assert.Contains(帳號, 帳號們())
               登入人級別 = "00"
               表.配卡_bt.PerformClick()
               ' At level 00 the same refused click reloads the list, and now it includes the
               ' administrator account.
               Assert.Contains("x00001", 帳號們())

               選列(表.使用者_dgv, "帳號", 帳號)
               Assert.Equal("卡" & 號, 表.姓名_tb.Text)
               表.ID卡號_tb.Text = 卡號
               表.配卡_bt.PerformClick()
               Assert.Contains("修改完成", 訊息)
               Assert.Equal(卡號, 查值("SELECT ID卡號 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))

               ' The card reader types the ten digits into LoginForm1's account box (behind 以管理員登入's registration check).
               Dim 登入 = MyProject.Forms.LoginForm1
               登入.帳號_tb.Text = 卡號
               ' Typing the card number into the account box is enough: the account box now shows
               ' the matching account and the password box its password.
               Assert.Equal(帳號, 登入.帳號_tb.Text)
               Assert.Equal("pw" & 號, 登入.密碼_tb.Text)
               登入.帳號_tb.Text = 登入.使用者帳號_cb.Text
               登入.密碼_tb.Text = ""
               表.Close()
           End Sub)
    End Sub
End Class
