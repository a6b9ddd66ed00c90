''' <summary>
''' Shows four freight-and-sales lists, one per tab, and saves the freight payment fields of the
''' selected row. 查詢_bt fills all four grids through Set_清單, each with its own query routine. 修改_bt
''' takes the grid of the current tab, copies that row's editable cells into the shared PA fields,
''' runs the update and then re-queries every grid.
''' </summary>
Public Class 業績運費明細表
    Private Sub 業績運費明細表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Opens maximized as a child of the main MDI window.
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
    End Sub

    '四個清單欄位相同: 只有已付運費、付清、備註 (合載)、運費付款可修改
    Private Sub Set_清單(ByVal 表 As DataGridView, ByVal 查詢 As Action)
        ' A new DataSet on each call, so a refill never adds rows to the previous table.
        Dim ds As New DataSet
        表.DataSource = Nothing
        表.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        表.ColumnHeadersHeight = 25
        表.AllowUserToAddRows = False
        查詢()
        ' da.Fill uses what the query delegate prepared, so the delegate has to run first.
        da.Fill(ds)
        表.DataSource = ds.Tables(0)
        conn.Close()
        ' Locks every column except the four editable ones, so any other column the query returns
        ' is read-only.
        For Each 欄 As DataGridViewColumn In 表.Columns
            欄.ReadOnly = Not (欄.Name = "已付運費" Or 欄.Name = "付清" Or 欄.Name = "備註" Or 欄.Name = "運費付款")
        Next
        表.Columns("運費已付").Visible = False
        表.Columns("運費").DefaultCellStyle.Format = "#,##0"
        表.Columns("已付運費").DefaultCellStyle.Format = "#,##0"
        表.Columns("衍伸運費").DefaultCellStyle.Format = "#,##0"
        表.Columns("銷售小計").DefaultCellStyle.Format = "#,##0"
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單(業績運費1_dgv, AddressOf SQL_業績計算系統.SQL_業績運費1)
        Set_清單(業績運費2_dgv, AddressOf SQL_業績計算系統.SQL_業績運費2)
        Set_清單(業績運費3_dgv, AddressOf SQL_業績計算系統.SQL_業績運費3)
        Set_清單(業績運費4_dgv, AddressOf SQL_業績計算系統.SQL_業績運費4)
    End Sub

    '存目前頁籤所選那一列的運費欄位
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        ' The array follows the tab order: tab index 2 picks 業績運費3_dgv.
        Dim 表 As DataGridView = {業績運費1_dgv, 業績運費2_dgv, 業績運費3_dgv, 業績運費4_dgv}(TabControl1.SelectedIndex)
        表.EndEdit()
        If 表.CurrentRow Is Nothing Then
            MsgBox("沒有選擇單號")
            Exit Sub
        End If
        PA = 表.CurrentRow.Cells("單號").Value.ToString
        ' The checkbox cell becomes the text "True" or "False"; a blank cell gives "False".
        PA1 = (表.CurrentRow.Cells("付清").Value.ToString = "True").ToString
        PA2 = 表.CurrentRow.Cells("備註").Value.ToString
        PA3 = 表.CurrentRow.Cells("運費付款").Value.ToString
        ' Val turns a blank amount into 0, and "350" into 350.
        PA4 = Val(表.CurrentRow.Cells("已付運費").Value.ToString)
        SQL_業績計算系統.SQL_業績運費_修正()
        conn.Close()
        MsgBox("修改完成")
        查詢_bt.PerformClick()
    End Sub
End Class
