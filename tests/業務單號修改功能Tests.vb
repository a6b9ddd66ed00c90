Imports YD_ERP_SYS.My

''' <summary>
''' Sales-number change screen: refusals of bad new numbers, then the number rewritten in every
''' linked table.
''' </summary>
Public Class 業務單號修改功能Tests
    <Fact>
    Public Sub 銷售單號_is_changed_everywhere_and_a_duplicate_or_malformed_new_number_refused()
        執行(Sub()
               管理員登入()
               ' Salesperson 8 is created when missing, so its orders can be listed.
               If 取值("SELECT 帳號 FROM 使用者權限管理表 WHERE 帳號 = N'8'") Is Nothing Then 下SQL("INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 職稱, 級別) VALUES (N'業務八', N'8', N'8', N'業務', N'05')")
               ' 已有 is an existing order number, used to provoke the duplicate refusal.
               Dim 號 = 新號(), 單號 = 加銷售單(號), 已有 = 加銷售單(新號()), 新單號 = "8" & 新號()
               開單("9" & 號, 新號())
               業務號碼 = "" '管理員沒有業務號碼 (前一個業務登入留下的不算)
               Dim 畫面 = CType(開啟("業務單號修改功能"), 業務單號修改功能)
               點列(畫面.銷售單據_dgv, 找列(畫面.銷售單據_dgv, "單號", 單號).Index) '全部業務的單, 點了之後只列業務 8 的
               ' Clicking the order fills in its old number and its salesperson.
               Assert.Equal({單號, "8"}, {畫面.舊單號_tb.Text, 畫面.業務_cb.Text})
               For Each 錯 In {已有, "8A12345", "812345"}
                   畫面.新單號_tb.Text = 錯
                   畫面.存檔_bt.PerformClick()
               Next
               ' The messages are exactly these three, in order: a duplicate, a letter after the
               ' first character, and six digits instead of seven or nine.
               Assert.Equal({"輸入的銷售單號重複。", "單號除了開頭第一位其他都必須是數字。", "輸入的單號需要完整七位數或是九位數。"}, 訊息.ToArray())
               畫面.新單號_tb.Text = 新單號
               畫面.存檔_bt.PerformClick()
               Assert.Equal("修改完成。", 訊息.Last())
               ' Each linked table ends with no row under the old number and exactly one under the
               ' new.
               For Each 表 In {"銷售控制表 WHERE 單號", "銷售明細表 WHERE 單號", "銷售收款事項 WHERE 單號", "採購控制表 WHERE 銷售單號", "倉儲明細表 WHERE 採購單號"}
                   Assert.Equal({0, 1}, {CInt(取值("SELECT COUNT(*) FROM " & 表 & " = N'" & 單號 & "'")), CInt(取值("SELECT COUNT(*) FROM " & 表 & " = N'" & 新單號 & "'"))})
               Next
               找列(畫面.銷售單據_dgv, "單號", 新單號)
               畫面.Close()
           End Sub)
    End Sub
End Class
