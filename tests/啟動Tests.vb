Imports YD_ERP_SYS.My

''' <summary>
''' Start-up checks for the network-choice form and the main window's progress bar.
''' </summary>
Public Class 啟動Tests
    <Fact>
    Public Sub 網段_sets_登入判斷_and_closes()
        執行(Sub()
               ' 設計 clears 登入判斷 and disposes the form, so the next access through MyProject.Forms
               ' yields a fresh instance, whose 總部 button sets the flag.
               Dim 表 = MyProject.Forms.網段
               表.Show()
               表.設計_bt.PerformClick()
               Assert.False(登入判斷)
               Assert.True(表.IsDisposed)
               MyProject.Forms.網段.Show()
               MyProject.Forms.網段.總部_bt.PerformClick()
               Assert.True(登入判斷)
           End Sub)
    End Sub

    <Fact>
    Public Sub 主畫面_takes_the_progress_of_進度條_up_to_10000()
        執行(Sub()
               資料數 = 3
               最終數 = 0
               ' With 資料數 at 3 and 最終數 at 0, four calls bring the bar to 10000.
               For i = 1 To 4
                   全域變數.MyModule1.進度條()
               Next
               Assert.Equal(10000, MyProject.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value)
           End Sub)
    End Sub
End Class
