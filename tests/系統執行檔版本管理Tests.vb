Imports YD_ERP_SYS.My

''' <summary>
''' The screen, opened from the menu, shows the stored database version. Changing it updates the
''' label and 版本號管理, and the old value is written back afterwards.
''' </summary>
Public Class 系統執行檔版本管理Tests
    <Fact>
    Public Sub 資料庫版本號_is_shown_and_changed()
        執行(Sub()
               管理員登入()
               回答.Enqueue("Cancel")
               ' A Cancel is queued for the first dialog the program shows.
               Dim 表 = CType(開啟("系統執行檔版本管理"), 系統執行檔版本管理)
               Assert.Equal("資料庫版本號 : " & 版本, 表.資料庫版本號_lb.Text)
               ' The Finally block writes 版本 back and closes the form even if an assertion fails.
               Try
                   表.版本號_tb.Text = "2099010101"
                   表.修改_bt.PerformClick()
                   ' Last is used because 訊息 may already hold earlier texts.
                   Assert.Equal("修改完成", 訊息.Last())
                   Assert.Equal("資料庫版本號 : 2099010101", 表.資料庫版本號_lb.Text)
                   Assert.Equal("2099010101", 取值("SELECT 系統認證版本號 FROM 版本號管理"))
               Finally
                   下SQL("UPDATE 版本號管理 SET 系統認證版本號 = N'" & 版本 & "'")
                   表.Close()
               End Try
           End Sub)
    End Sub
End Class
