''' <summary>
''' MDI child form that shows the database's version number, lets the user change it and re-reads
''' it, and points two browser panes at Target folders and a third at a chosen local folder.
''' </summary>
Public Class 系統執行檔版本管理
    Private Sub 系統執行檔版本管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        ' dr is read straight after this call, so the call must leave the shared reader open;
        ' conn.Close releases it.
        SQL_跨介面共用.SQL_系統版本號驗證()
        If dr.Read Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號_tb.Text = dr("系統認證版本號")
        End If
        conn.Close()

        Target1 = Target & AA(0) & "/"
        Target2 = Target & AA(1) & "/"
        FTP執行檔_wb.Url = New Uri(Target1)
        FTP原代碼_wb.Url = New Uri(Target2)

        ' Cancelling leaves the local pane empty until the folder button is used.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            本機資料夾_wb.Navigate(FolderBrowserDialog1.SelectedPath)
        End If

    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click

        SQL_資料庫系統管理.SQL_版本號管理修改()

        conn.Close()

        ' Re-reading shows the value now stored rather than echoing the typed text.
        SQL_跨介面共用.SQL_系統版本號驗證()
        If dr.Read Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號_tb.Text = dr("系統認證版本號")
        End If
        conn.Close()

        MsgBox("修改完成")
    End Sub

    Private Sub 讀取資料夾路徑_bt_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            本機資料夾_wb.Navigate(FolderBrowserDialog1.SelectedPath)
        End If
    End Sub

End Class
