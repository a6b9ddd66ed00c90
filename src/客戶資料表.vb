''' <summary>
''' Lists customers matching the text in 查詢_tb and lets the user pick one into PA15 or delete the
''' row whose 流水號 was last clicked; each load and reload goes through Set_清單.
''' </summary>
Public Class 客戶資料表
    ''' <summary>
    ''' The customer picker: 銷售單申請 and 銷售單審核 open it with ShowDialog and read the chosen
    ''' customer's 舊編 from PA15 after it closes.
    ''' </summary>
    Private ReadOnly ds As New DataSet

    Private Sub Set_清單()
        客戶_dgv.DataSource = Nothing
        ' Fill appends rows, so clearing first stops a reload from duplicating them.
        ds.Clear()
        客戶_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        客戶_dgv.ColumnHeadersHeight = 25
        客戶_dgv.AllowUserToAddRows = False

        ' PA carries the search text into the shared query, so it is set before the SQL call.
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
        ' PA15 changes only when a row is current; closing the form another way leaves it as it
        ' was.
        PA15 = 客戶_dgv.CurrentRow.Cells("編號").Value.ToString
        Me.Close()
    End Sub

    Private Sub 客戶_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 客戶_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        流水號_tb.Text = 客戶_dgv.Rows(e.RowIndex).Cells("流水號").Value.ToString
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        ' 流水號_tb is filled only by a cell click, so deletion targets the last clicked row, which
        ' may differ from the current row.
        If 流水號_tb.Text = "" Then
            MsgBox("沒有選擇客戶。")
            Exit Sub
        End If
        Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                SQL_跨介面共用.SQL_客戶資料表_刪除()
                conn.Close()
                MsgBox("刪除完成")
                流水號_tb.Text = ""
        End Select
        ' The list reloads on Cancel too.
        Set_清單()
    End Sub
End Class
