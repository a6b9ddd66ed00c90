Public Class 客戶資料表
    ''' <summary>
    ''' The customer picker: 銷售單申請 and 銷售單審核 open it with ShowDialog and read the chosen
    ''' customer's 舊編 from PA15 after it closes.
    ''' </summary>
    Private ReadOnly ds As New DataSet

    Private Sub Set_清單()
        客戶_dgv.DataSource = Nothing
        ds.Clear()
        客戶_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        客戶_dgv.ColumnHeadersHeight = 25
        客戶_dgv.AllowUserToAddRows = False

        PA = 查詢_tb.Text
        SQL_業務系統管理.SQL_客戶資料表_清單()
        da.Fill(ds)
        客戶_dgv.DataSource = ds.Tables(0)
        conn.Close()

        客戶_dgv.Columns(0).Visible = False
    End Sub

    Private Sub 客戶資料表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_清單()
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單()
    End Sub

    Private Sub 指定_bt_Click(sender As Object, e As EventArgs) Handles 指定_bt.Click
        If 客戶_dgv.CurrentRow Is Nothing Then
            MsgBox("沒有選擇客戶。")
            Exit Sub
        End If
        PA15 = 客戶_dgv.CurrentRow.Cells("編號").Value.ToString
        Me.Close()
    End Sub
End Class
