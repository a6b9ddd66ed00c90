Imports YD_ERP_SYS.My

''' <summary>
''' The test adds a job title at level 04, then adds a user on 系統使用者管理 with two of the 37 permission
''' boxes ticked. It shows the user, edits a flag and the password, and logs in as that user to
''' check the loaded name, level and CC flags. It then logs back in as administrator and deletes the
''' user.
''' </summary>
Public Class 系統使用者管理Tests
    <Fact>
    Public Sub 使用者_新增_顯示_修改_以其權限登入_刪除()
        執行(Sub()
               重新以管理員登入()
               Dim 號 = 唯一()
               Dim 帳號 = "u" & 號, 職稱 = "管" & 號
               執行SQL("INSERT INTO 職稱清單 (職稱, 級別) VALUES (N'" & 職稱 & "', N'04')")
               開啟("系統使用者管理")
               Dim 表 = MyProject.Forms.系統使用者管理
               表.姓名_tb.Text = "用" & 號
               表.帳號_tb.Text = ""
               表.密碼_tb.Text = "pw1"
               表.新增_bt.PerformClick()
               Assert.Contains("資料有缺或有誤，請重新檢查", 訊息)

               表.帳號_tb.Text = 帳號
               表.職務_cb.SelectedIndex = 表.職務_cb.Items.IndexOf(職稱)
               ' Choosing the title fills 級別 with the 04 inserted for it.
               Assert.Equal("04", 表.級別_cb.Text)
               ' Only CheckBox1 and CheckBox5 are ticked; box i is saved as column CC plus two
               ' digits, so 5 becomes CC05 and 2 becomes CC02.
               For i = 1 To 37
                   CType(表.Controls("CheckBox" & i), CheckBox).Checked = (i = 1 Or i = 5)
               Next
               表.新增_bt.PerformClick()
               Assert.Contains("新增完成", 訊息)
               Assert.Equal(職稱, 查值("SELECT 職稱 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))
               Assert.Equal(True, 查值("SELECT CC05 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))
               Assert.Equal(False, 查值("SELECT CC02 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))

               ' Shown: the row fills the boxes and the 37 flags; the password only on request.
               選列(表.使用者_dgv, "帳號", 帳號)
               Assert.True(表.CheckBox5.Checked)
               Assert.False(表.CheckBox2.Checked)
               Assert.Equal("", 表.密碼_tb.Text)
               表.密碼顯示_bt.PerformClick()
               Assert.Equal("pw1", 表.密碼_tb.Text)

               表.CheckBox2.Checked = True
               表.密碼_tb.Text = "pw2"
               表.修改_bt.PerformClick()
               Assert.Contains("修改完成", 訊息)
               Assert.Equal("pw2", 查值("SELECT 密碼 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))
               ' After 修改, CC02 and the new password are both stored.
               Assert.Equal(True, 查值("SELECT CC02 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))

               登入(帳號, "pw2")
               ' Logging in with the new password loads the user's name, level and CC flags; 1 and
               ' 5 come from creation and 2 from the edit.
               Assert.Equal("用" & 號, gUserName)
               Assert.Equal("04", 登入人級別)
               Assert.True(CC(1) And CC(2) And CC(5))
               Assert.False(CC(3) Or CC(37))

               重新以管理員登入()
               選列(表.使用者_dgv, "帳號", 帳號)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               ' The queued OK confirms the deletion, after which no row remains for the account.
               Assert.Contains("刪除完成", 訊息)
               Assert.Null(查值("SELECT 姓名 FROM 使用者權限管理表 WHERE 帳號 = N'" & 帳號 & "'"))
               表.Close()
           End Sub)
    End Sub
End Class
