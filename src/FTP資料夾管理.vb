' Lists FTP folder records in a grid, fills the edit boxes from a clicked row, and runs add,
' modify or delete through shared SQL routines. Each change handler then closes the shared conn
' and calls Set_使用者清單, which rebuilds the grid from a fresh fill of ds. On load the web browser
' control is pointed at the Target address.
Imports System.Data.SqlClient
Public Class FTP資料夾管理
    ReadOnly ds As New DataSet
    Private Sub Set_使用者清單()
        '清空資料
        資料夾清單_dgv.DataSource = Nothing
        ' Clearing ds before the fill stops the new rows from being appended to the previous
        ' load's rows.
        ds.Clear()
        '強制設定欄位高度
        資料夾清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        '強制設定欄位高度
        資料夾清單_dgv.ColumnHeadersHeight = 25
        '不自動加入一列空白的到最後一列
        資料夾清單_dgv.AllowUserToAddRows = False
        SQL_跨介面共用.SQL_FTP資料夾路徑分配()
        da.Fill(ds)
        資料夾清單_dgv.DataSource = ds.Tables(0)
        conn.Close()

        資料夾清單_dgv.Columns(0).Width = 70
        資料夾清單_dgv.Columns(1).Width = 200
        資料夾清單_dgv.Columns(2).Width = 200
        資料夾清單_dgv.Columns(3).Width = 70
    End Sub
    Private Sub FTP資料夾管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = YD_ERP_SYS
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        Set_使用者清單()
        Target1 = Target
        FTP資料夾_wb.Url = New Uri(Target1)
    End Sub

    Private Sub 資料夾清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 資料夾清單_dgv.CellClick
        ' Clicking a header gives RowIndex -1, which has no data row to read.
        If e.RowIndex = -1 Then
            Return
        End If
        資料夾名稱_tb.Text = 資料夾清單_dgv("資料夾名稱", e.RowIndex).Value.ToString
        指定頁面_tb.Text = 資料夾清單_dgv("指定頁面", e.RowIndex).Value.ToString
        備註_tb.Text = 資料夾清單_dgv("備註", e.RowIndex).Value.ToString
        指定_tb.Text = 資料夾清單_dgv("指定", e.RowIndex).Value.ToString

    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        SQL_FTP資料夾管理新增()
        conn.Close()
        Set_使用者清單()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        SQL_FTP資料夾管理修改()
        conn.Close()
        Set_使用者清單()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        ' Only OK deletes the record, but cancelling still closes conn and reloads the grid.
        Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                SQL_FTP資料夾管理刪除()
        End Select
        conn.Close()
        Set_使用者清單()
    End Sub
End Class
