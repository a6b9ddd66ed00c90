Imports YD_ERP_SYS.My

Public Class FTP資料夾管理Tests
    <Fact>
    Public Sub 資料夾_is_listed_added_edited_and_deleted_after_the_confirmation()
        執行(Sub()
               管理員登入()
               Dim 表 = CType(開啟("FTP資料夾管理"), FTP資料夾管理)
               ' The 執行檔 folder must already be listed from the start data before anything is
               ' added.
               Assert.Contains("執行檔", 表.資料夾清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("資料夾名稱").Value)))
               ' A fresh name keeps repeated runs from colliding with a row left behind by an
               ' earlier run.
               Dim 名 = "測試" & 新號()
               表.資料夾名稱_tb.Text = 名 : 表.指定頁面_tb.Text = "匯出EXCEL" : 表.備註_tb.Text = "備" : 表.指定_tb.Text = "AA09"
               表.新增_bt.PerformClick()
               點列(表.資料夾清單_dgv, 選到(表.資料夾清單_dgv, "資料夾名稱", 名))
               Assert.Equal("AA09", 表.指定_tb.Text)
               表.備註_tb.Text = "改過"
               表.修改_bt.PerformClick()
               Assert.Equal("改過", 取值("SELECT 備註 FROM FTP資料夾管理 WHERE 資料夾名稱 = N'" & 名 & "'"))
               回答.Enqueue("Cancel")
               表.刪除_bt.PerformClick()
               ' The first queued answer, "Cancel", refuses the confirmation, so the row is still
               ' there and the count stays 1.
               Assert.Equal(1, CInt(取值("SELECT COUNT(*) FROM FTP資料夾管理 WHERE 資料夾名稱 = N'" & 名 & "'")))
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               ' With "OK" answered the delete goes through and the row is gone.
               Assert.Equal(0, CInt(取值("SELECT COUNT(*) FROM FTP資料夾管理 WHERE 資料夾名稱 = N'" & 名 & "'")))
               ' Both delete clicks raise the same confirmation text, so two identical prompts are
               ' expected.
               Assert.Equal({"確定要刪除該筆資料?", "確定要刪除該筆資料?"}, 訊息.ToArray())
               表.Close()
           End Sub)
    End Sub
End Class
