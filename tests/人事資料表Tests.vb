Imports YD_ERP_SYS.My

Public Class 人事資料表Tests
    <Fact>
    Public Sub 人員_新增下一個流水號與編號_修改到職日與職務_刪除()
        執行(Sub()
               重新以管理員登入()
               Dim 名 = "員" & 唯一()
               Dim 職稱 = "職" & 唯一()
               執行SQL("INSERT INTO 職稱清單 (職稱, 級別) VALUES (N'" & 職稱 & "', N'05')")
               開啟("人事資料表")
               Dim 表 = MyProject.Forms.人事資料表
               表.姓名_tb.Text = ""
               表.新增_bt.PerformClick()
               ' An empty name must be refused before anything else is filled in, so nothing is
               ' written on this first click.
               Assert.Contains("資料有缺或有誤，請重新檢查", 訊息)

               Dim 前 = 查值("SELECT TOP (1) 流水號 FROM 人事資料表 ORDER BY 流水號 DESC")
               ' Predicts the serial the screen will give: the last 流水號 plus one, kept to nine
               ' digits. For example, "HR000000041" gives Right 9 "000000041", then 41 + 1, so
               ' "HR000000042". With no rows it gives "HR000000001". The prediction only holds if
               ' no other row is added between this query and the click.
               Dim 流水號 = "HR" & Format(If(前 Is Nothing, 0, Val(Right(前.ToString, 9))) + 1, "000000000")
               表.姓名_tb.Text = 名
               表.性別_cb.Text = "女"
               表.到職日_dtp.Value = New Date(2020, 3, 4)
               表.新增_bt.PerformClick()
               Assert.Contains("新增完成", 訊息)
               Assert.Equal(名, 查值("SELECT 姓名 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'"))
               Assert.Equal("2020/03/04", 查值("SELECT 到職日 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'"))
               ' 舊編 is not predicted here, only checked to be exactly two digits.
               Assert.Matches("^[0-9]{2}$", 查值("SELECT 舊編 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'").ToString)

               選列(表.人事_dgv, "流水號", 流水號)
               ' Selecting the row loads its fields into the edit boxes, and the name proves it.
               Assert.Equal(名, 表.姓名_tb.Text)
               表.職務_cb.SelectedIndex = 表.職務_cb.Items.IndexOf(職稱)
               表.到職日_dtp.Value = New Date(2021, 5, 6)
               表.手機_tb.Text = "0912345678"
               表.修改_bt.PerformClick()
               Assert.Contains("修改完成", 訊息)
               Assert.Equal(職稱, 查值("SELECT 職務 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'"))
               Assert.Equal("2021/05/06", 查值("SELECT 到職日 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'"))
               Assert.Equal("0912345678", 查值("SELECT 手機 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'"))

               選列(表.人事_dgv, "流水號", 流水號)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Contains("刪除完成", 訊息)
               ' 查值 returns Nothing when the query finds no row, so Null means the row is gone.
               Assert.Null(查值("SELECT 姓名 FROM 人事資料表 WHERE 流水號 = N'" & 流水號 & "'"))
               表.Close()
           End Sub)
    End Sub
End Class
