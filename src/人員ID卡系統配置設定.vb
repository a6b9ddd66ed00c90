''' <summary>
''' Assigns ID card numbers to user accounts. Entering a grid cell copies the name, account and card
''' number into the boxes. 配卡 writes the card through SQL_人事系統管理, closes conn and reloads the grid.
''' 首次開啟 keeps cell events fired during rebinding from overwriting the boxes.
''' </summary>
Public Class 人員ID卡系統配置設定
    Dim ds1 As New DataSet
    Private 首次開啟 As Boolean = False

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        使用者_dgv.DataSource = Nothing
        ds1.Clear()
        使用者_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        使用者_dgv.ColumnHeadersHeight = 25
        使用者_dgv.AllowUserToAddRows = False

        SQL_人事系統管理.SQL_人員ID卡系統配置設定_清單()
        da.Fill(ds1)
        使用者_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    Private Sub 人員ID卡系統配置設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 使用者_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 使用者_dgv.CellEnter
        ' Header cells and events raised while the grid is rebound are ignored.
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        姓名_tb.Text = 使用者_dgv.Rows(e.RowIndex).Cells("姓名").Value.ToString
        帳號_tb.Text = 使用者_dgv.Rows(e.RowIndex).Cells("帳號").Value.ToString
        ID卡號_tb.Text = 使用者_dgv.Rows(e.RowIndex).Cells("ID卡號").Value.ToString
    End Sub

    Private Sub 配卡_bt_Click(sender As Object, e As EventArgs) Handles 配卡_bt.Click
        ' The card reader types ten digits into LoginForm1, which looks the card up only then.
        If 帳號_tb.Text = "" Or Not IsNumeric(ID卡號_tb.Text) Or ID卡號_tb.Text.Length <> 10 Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_人事系統管理.SQL_人員ID卡系統配置設定_配卡()
            conn.Close()
            MsgBox("修改完成")
        End If
        ' Reloads after both success and rejection.
        Set_清單1()
    End Sub
End Class
