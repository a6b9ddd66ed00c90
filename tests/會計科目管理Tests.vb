Imports YD_ERP_SYS.My

''' <summary>
''' Chart-of-accounts screen: adding accounts at three levels, then editing and deleting one of
''' them.
''' </summary>
Public Class 會計科目管理Tests
    <Fact>
    Public Sub 科目_added_at_three_levels_with_the_next_code_edited_and_deleted()
        執行(Sub()
               以管理員身分()
               Dim 表 = MyProject.Forms.會計科目管理
               開啟(表)
               表.ComboBox6.Text = "1" : 表.TextBox8.Text = "測試資產" : 表.顯示_cb.Checked = True
               回答.Enqueue("9901")
               表.新增_bt.PerformClick()
               表.ComboBox2.Text = "9901"
               表.ComboBox6.Text = "2" : 表.TextBox8.Text = "測試現金"
               表.新增_bt.PerformClick()
               表.ComboBox4.Text = "9901001"
               表.ComboBox6.Text = "3" : 表.TextBox8.Text = "測試零用金"
               表.新增_bt.PerformClick()
               表.TextBox8.Text = "測試週轉金"
               表.新增_bt.PerformClick()
               ' The level-1 code comes from the queued answer 9901. The second level-3 entry
               ' under 9901001 gets 9901001002 and stores the level-1 and level-2 names with it.
               Assert.Equal("測試資產", 讀取("SELECT 第一階 FROM 會計科目 WHERE 編號 = N'9901001002' AND 第二階 = N'測試現金' AND 層級 = N'3'"))
               ' A level-1 account stores its own name as 第二階 as well.
               Assert.Equal("測試資產", 讀取("SELECT 第二階 FROM 會計科目 WHERE 編號 = N'9901' AND 層級 = N'1'"))

               表.查詢_bt.PerformClick()
               ' The search lists the four accounts just added.
               Assert.Equal(4, 表.會計科目_dgv.Rows.Count)
               表.會計科目_dgv.CurrentCell = 表.會計科目_dgv.Rows(列(表.會計科目_dgv, "編號", "9901001002")).Cells(2)
               表.英文名稱_tb.Text = "Float" : 表.停用_cb.Checked = True
               表.修改_bt.PerformClick()
               Assert.Equal(True, 讀取("SELECT 停用 FROM 會計科目 WHERE 編號 = N'9901001002' AND 英文名稱 = N'Float'"))

               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               ' The queued OK confirms the delete; the row leaves both the table and the grid,
               ' which drops from 4 to 3.
               Assert.Equal(0, 讀取("SELECT COUNT(*) FROM 會計科目 WHERE 編號 = N'9901001002'"))
               Assert.Equal(3, 表.會計科目_dgv.Rows.Count)
               ' Each of the four adds reports 新增完成.
               Assert.Equal(4, 訊息.Where(Function(t) t = "新增完成").Count())
               Assert.Contains("刪除完成", 訊息)
           End Sub)
    End Sub
End Class
