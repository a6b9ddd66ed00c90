Imports YD_ERP_SYS.My

''' <summary>
''' A signature file placed in the FTP folder is stored for 管理員 on 簽名檔管理 under the next image code.
''' It is shown there and through 財務_收支單一覽表's code box, then deleted. An empty file name is refused
''' first.
''' </summary>
Public Class 簽名檔管理Tests
    <Fact>
    Public Sub 簽名檔_從FTP資料夾存入下一個圖檔編號_顯示_刪除()
        執行(Sub()
               重新以管理員登入()
               Dim 號 = 唯一()
               Dim 圖檔 = 放入FTP圖檔("簽" & 號 & ".png")
               開啟("簽名檔管理")
               Dim 表 = MyProject.Forms.簽名檔管理
               Assert.Contains("管理員", 表.簽名檔持有人_cb.Items.Cast(Of Object).Select(Function(o) CStr(o)))
               表.簽名檔持有人_cb.Text = "管理員"
               表.檔案名稱_tb.Text = ""
               表.新增_bt.PerformClick()
               Assert.Contains("資料有缺或有誤，請重新檢查", 訊息)

               ' The expected code is SG followed by nine digits, one more than the last nine
               ' characters of the highest existing code; with no rows it is SG000000001.
               Dim 前 = 查值("SELECT TOP (1) 圖片流水號 FROM YD主管簽名檔管理 ORDER BY 圖片流水號 DESC")
               Dim 編號 = "SG" & Format(If(前 Is Nothing, 0, Val(Right(前.ToString, 9))) + 1, "000000000")
               ' The chosen file's folder is the user's; only its name is used inside the FTP folder.
               表.檔案名稱_tb.Text = IO.Path.Combine(IO.Path.GetTempPath(), "簽" & 號 & ".png")
               表.新增_bt.PerformClick()
               Assert.Contains("新增完成", 訊息)
               ' The stored bytes must equal the placed file, so only the file name was used.
               Assert.Equal(圖檔, CType(查值("SELECT 簽名檔圖片 FROM YD主管簽名檔管理 WHERE 圖片流水號 = N'" & 編號 & "'"), Byte()))
               Assert.Equal("管理員", 查值("SELECT 簽名檔人名 FROM YD主管簽名檔管理 WHERE 圖片流水號 = N'" & 編號 & "'"))

               表.簽名檔_pb.Image = Nothing
               選列(表.簽名檔_dgv, "圖檔編碼", 編號)
               Assert.Equal(編號, 表.圖檔編號_tb.Text)
               ' Choosing the row fills the code box and reloads the picture that was cleared
               ' above.
               Assert.Equal(40, 表.簽名檔_pb.Image.Width)
               ' 財務_收支單一覽表 shows it by its code.
               MyProject.Forms.財務_收支單一覽表.圖片編碼_tb.Text = 編號
               Assert.Equal(40, MyProject.Forms.財務_收支單一覽表.簽名圖_pb.Image.Width)

               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Contains("刪除完成", 訊息)
               ' After the queued OK, the row is gone.
               Assert.Null(查值("SELECT 簽名檔人名 FROM YD主管簽名檔管理 WHERE 圖片流水號 = N'" & 編號 & "'"))
               表.Close()
           End Sub)
    End Sub
End Class
