Imports YD_ERP_SYS.My

Public Class 倉儲分區控制表Tests
    <Fact>
    Public Sub 倉庫_新增下一個倉名編號_重複不收_改名_刪除()
        執行(Sub()
               重新以管理員登入()
               Dim 名 = "倉" & 唯一()
               開啟("倉儲分區控制表")
               Dim 表 = MyProject.Forms.倉儲分區控制表
               Dim 前 = 查值("SELECT TOP(1) 倉名編號 FROM 倉儲分區控制表 ORDER BY 倉名編號 DESC")
               ' Mid from character 2 drops the "N". For example, "N07" gives 7 + 1, so "N08", and
               ' no rows gives "N01". The order is by text over every code in the table.
               Dim 編號 = "N" & Format(If(前 Is Nothing, 0, Val(Mid(前.ToString, 2))) + 1, "00")
               表.倉級_tb.Text = "1"
               表.倉名_tb.Text = 名
               表.新增_bt.PerformClick()
               Assert.Contains("新增完成", 訊息)
               Assert.Equal(名, 查值("SELECT 倉名 FROM 倉儲分區控制表 WHERE 倉名編號 = N'" & 編號 & "'"))

               表.倉級_tb.Text = "1"
               表.倉名_tb.Text = 名
               表.新增_bt.PerformClick()
               ' The same level and name a second time are refused.
               Assert.Contains("資料重複，請從新輸入或檢查", 訊息)
               ' The count proves the refused second add wrote nothing.
               Assert.Equal(1, CInt(查值("SELECT COUNT(*) FROM 倉儲分區控制表 WHERE 倉名 = N'" & 名 & "'")))

               選列(表.倉儲分區_dgv, "倉名編號", 編號)
               表.倉名_tb.Text = 名 & "改"
               表.修改_bt.PerformClick()
               Assert.Contains("修改完成", 訊息)
               Assert.Equal(名 & "改", 查值("SELECT 倉名 FROM 倉儲分區控制表 WHERE 倉名編號 = N'" & 編號 & "'"))

               選列(表.倉儲分區_dgv, "倉名編號", 編號)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Contains("刪除完成", 訊息)
               Assert.Null(查值("SELECT 倉名 FROM 倉儲分區控制表 WHERE 倉名編號 = N'" & 編號 & "'"))
               表.Close()
           End Sub)
    End Sub
End Class
