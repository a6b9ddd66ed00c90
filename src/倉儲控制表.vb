Public Class 倉儲控制表
    Dim ds1 As New DataSet
    Dim ds2 As New DataSet
    Private 首次開啟 As Boolean = False
    Private 選定料號 As String = ""

    '控制表: 每個物料與倉庫的庫存
    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        控制表_dgv.DataSource = Nothing
        ds1.Clear()
        控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        控制表_dgv.ColumnHeadersHeight = 25
        控制表_dgv.AllowUserToAddRows = False

        SQL_倉儲系統管理.SQL_倉儲控制表_控制表()
        da.Fill(ds1)
        ' The query gives 可領用 = 庫存; what is still to go out is not available.
        For Each 列 As DataRow In ds1.Tables(0).Rows
            列("可領用") = Val(列("庫存").ToString) - Val(列("未出庫").ToString)
        Next
        控制表_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        控制表_dgv.Columns("倉名1").Visible = False
        控制表_dgv.Columns("倉名2").Visible = False
        控制表_dgv.Columns("倉名3").Visible = False
        ' Mono's grid makes no column of a Byte() field; the bar then goes into a column of its own.
        If 控制表_dgv.Columns.Contains("庫存比例") = False Then
            控制表_dgv.Columns.Add(New DataGridViewImageColumn With {.Name = "庫存比例", .HeaderText = "庫存比例"})
            控制表_dgv.Columns("庫存比例").DisplayIndex = 11
        End If
        首次開啟 = True
    End Sub

    '明細: 選定物料的出入庫
    Private Sub Set_清單2()
        明細_dgv.DataSource = Nothing
        ds2.Clear()
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        明細_dgv.AllowUserToAddRows = False

        PA20 = 選定料號
        SQL_倉儲系統管理.SQL_倉儲控制表_明細()
        da.Fill(ds2)
        明細_dgv.DataSource = ds2.Tables(0)
        conn.Close()
    End Sub

    Private Sub 倉儲控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        指定倉庫_cb.Items.Clear()
        指定倉庫_cb.Items.Add("")
        SQL_倉名_下拉清單()
        Do While dr.Read()
            指定倉庫_cb.Items.Add(dr("倉名").ToString)
        Loop
        conn.Close()
        倉儲狀態_cb.Items.Clear()
        倉儲狀態_cb.Items.Add("")
        SQL_倉儲狀態_下拉清單()
        Do While dr.Read()
            倉儲狀態_cb.Items.Add(dr("狀態").ToString)
        Loop
        conn.Close()
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單1()
    End Sub

    Private Sub 控制表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 控制表_dgv.CellEnter
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        ' Read from the row's data: the grid may be rebinding its columns when it enters a cell.
        Dim 列 = TryCast(控制表_dgv.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If 列 Is Nothing Then Exit Sub
        ' A row with nothing executed yet has its warehouse only from the pending in (倉名2) or out (倉名3).
        PA17 = 列(0).ToString  '倉名
        If PA17 = "" Then PA17 = 列("倉名2").ToString
        If PA17 = "" Then PA17 = 列("倉名3").ToString
        PA18 = 列("狀態").ToString
        PA19 = 列("訂製").ToString
        選定料號 = 列(1).ToString  '料號
        Set_清單2()
    End Sub

    ' 庫存比例: a bar of 可領用 against 最低庫存量, red below the minimum.
    Private Sub 控制表_dgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles 控制表_dgv.CellFormatting
        If e.RowIndex = -1 OrElse 控制表_dgv.Columns(e.ColumnIndex).Name <> "庫存比例" Then Exit Sub
        Dim 最低 As Double = Val(控制表_dgv.Rows(e.RowIndex).Cells("最低庫存量").Value.ToString)
        Dim 比例 As Double = 1
        If 最低 > 0 Then 比例 = Val(控制表_dgv.Rows(e.RowIndex).Cells("可領用").Value.ToString) / 最低
        Dim 圖 As New Bitmap(100, 20)
        Using g = Graphics.FromImage(圖)
            g.Clear(Color.White)
            g.FillRectangle(If(比例 < 1, Brushes.Red, Brushes.LimeGreen), 0, 0, CInt(Math.Min(Math.Max(比例, 0), 1) * 100), 20)
            g.DrawString(Format(比例, "0%"), 控制表_dgv.Font, Brushes.Black, 0, 0)
        End Using
        e.Value = 圖
        e.FormattingApplied = True
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 明細_dgv.CurrentRow Is Nothing Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    PA20 = 明細_dgv.CurrentRow.Cells("資料流水號").Value.ToString
                    SQL_倉儲系統管理.SQL_倉儲控制表_刪除明細()
                    conn.Close()
                    MsgBox("刪除完成")
                    Set_清單1()
                    Set_清單2()
            End Select
        End If
    End Sub
End Class
