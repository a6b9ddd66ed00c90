Public Class 銷售分析表
    Private Sub 銷售分析表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
    End Sub

    Private Sub Set_清單(ByVal 表 As DataGridView, ByVal 查詢 As Action)
        Dim ds As New DataSet
        表.DataSource = Nothing
        表.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        表.ColumnHeadersHeight = 25
        表.AllowUserToAddRows = False
        查詢()
        da.Fill(ds)
        表.DataSource = ds.Tables(0)
        conn.Close()
        表.Columns(0).Visible = False
    End Sub

    '業務只看自己的單號 (單號開頭為業務號碼)，其他人看全部
    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        PA19 = 業務號碼
        Set_清單(物料明細_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_物料明細)
        Set_清單(它項明細_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_它項明細)
        ' 售價 is 數量 × 單價, and 1.05 times that where 含稅, as the order screens compute it.
        For Each 明細 In {物料明細_dgv, 它項明細_dgv}
            For i As Integer = 0 To 明細.Rows.Count - 1
                If 明細.Item("含稅", i).Value = False Then
                    明細.Item("售價", i).Value = 明細.Item("數量", i).Value * 明細.Item("單價", i).Value
                ElseIf 明細.Item("含稅", i).Value = True Then
                    明細.Item("售價", i).Value = 明細.Item("數量", i).Value * 明細.Item("單價", i).Value * 1.05
                End If
            Next
        Next
        Set_清單(銷售備註_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_銷售備註)
        Set_清單(稅金_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_稅金)
        Set_清單(運費_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_運費)
        Set_清單(廠商彙總_dgv, AddressOf SQL_業務系統管理.SQL_銷售分析表_廠商彙總)
    End Sub

    ' Mono's grid makes no column of a Byte() field, and binds again when a hidden tab first shows it; the bar
    ' goes into a column of its own, added anew after each binding so that it stays last.
    Private Sub 廠商彙總_dgv_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles 廠商彙總_dgv.DataBindingComplete
        If 廠商彙總_dgv.Columns.Contains("成本佔比") Then 廠商彙總_dgv.Columns.Remove("成本佔比")
        廠商彙總_dgv.Columns.Add(New DataGridViewImageColumn With {.Name = "成本佔比", .HeaderText = "成本佔比"})
    End Sub

    ' 成本佔比: a bar of the supplier's 成本預估 against the column's total.
    Private Sub 廠商彙總_dgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles 廠商彙總_dgv.CellFormatting
        If e.RowIndex = -1 OrElse 廠商彙總_dgv.Columns(e.ColumnIndex).Name <> "成本佔比" Then Exit Sub
        Dim 合計 As Double = 廠商彙總_dgv.Rows.Cast(Of DataGridViewRow).Sum(Function(r) Val(r.Cells("成本預估").Value.ToString))
        Dim 比例 As Double = 0
        If 合計 > 0 Then 比例 = Val(廠商彙總_dgv.Rows(e.RowIndex).Cells("成本預估").Value.ToString) / 合計
        Dim 圖 As New Bitmap(100, 20)
        Using g = Graphics.FromImage(圖)
            g.Clear(Color.White)
            g.FillRectangle(Brushes.LimeGreen, 0, 0, CInt(比例 * 100), 20)
            g.DrawString(Format(比例, "0%"), 廠商彙總_dgv.Font, Brushes.Black, 0, 0)
        End Using
        e.Value = 圖
        e.FormattingApplied = True
    End Sub
End Class
