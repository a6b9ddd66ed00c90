Imports YD_ERP_SYS.My

Public Class 個人帳號管理Tests
    <Fact>
    Public Sub 使用者_changes_the_password_and_an_empty_box_is_refused()
        執行(Sub()
               Dim 號 = 新號()
               下SQL("INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 職稱, 級別, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19, CC20, CC21, CC22, CC23, CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37, ID卡號) " &
                     "VALUES (N'員工" & 號 & "', N'u" & 號 & "', N'old', N'業務', N'05', 1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1, N'')")
               登入為("u" & 號, "old")
               Dim 表 = CType(開啟("個人帳號管理"), 個人帳號管理)
               ' The screen opens on the logged-in user's own name, account and password.
               Assert.Equal({"員工" & 號, "u" & 號, "old"}, {表.姓名_tb.Text, 表.帳號_tb.Text, 表.密碼_tb.Text})
               表.密碼_tb.Text = ""
               表.修改_bt.PerformClick()
               ' The last message shows an empty password is refused.
               Assert.Equal("輸入資料有誤", 訊息.Last())
               表.密碼_tb.Text = "new"
               表.修改_bt.PerformClick()
               Assert.Equal("修改完成", 訊息.Last())
               ' Both the stored password and the box hold the new one after a change.
               Assert.Equal("new", 取值("SELECT 密碼 FROM 使用者權限管理表 WHERE 帳號 = N'u" & 號 & "'"))
               Assert.Equal("new", 表.密碼_tb.Text)
               表.Close()
           End Sub)
    End Sub
End Class
