' Loads and formats the grids of the sales-order review form: a material stock list, a sales
' document list, a customer check, per-warehouse stock and the detail lines of one order. Each
' Set_清單 routine follows the same steps: detach the grid, clear its DataSet, copy control text
' into shared PA fields, call a query routine, fill through the shared da, bind Tables(0) and
' close the shared conn. The routines share da, conn, dr and the PA fields, so one load must
' finish before the next starts. Set_清單4 rebuilds its columns and calls the three dropdown
' builders, and the columns they insert fix the indexes it formats afterwards.
Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單()
        物料清單_dgv.DataSource() = Nothing
        ds.Clear()
        物料清單_dgv.ColumnHeadersHeightSizeMode() = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料清單_dgv.ColumnHeadersHeight = 40
        物料清單_dgv.AllowUserToAddRows = False
        物料清單_dgv.RowTemplate.Height = 35
        ' PA2 takes the supplier code, and PA1 (copied into PA) takes the search text, before the
        ' query routine is called. Set_清單4 also writes PA2, so its value depends on which routine
        ' ran last.
        PA1 = ""
        PA2 = ""

        PA2 = 供應商編碼_cb.Text
        PA1 = 查詢_tb.Text
        PA = PA1

        ' Fill and Close use the shared da and conn, so the query routine must have prepared both
        ' before it returns.
        SQL_跨介面共用.SQL_盤盈盤損申請_物料清單()
        da.Fill(ds)
        物料清單_dgv.DataSource = ds.Tables(0)
        conn.Close()

        物料清單_dgv.Columns(0).FillWeight = 80
        物料清單_dgv.Columns(1).FillWeight = 80
        物料清單_dgv.Columns(2).FillWeight = 100
        物料清單_dgv.Columns(3).FillWeight = 200
        物料清單_dgv.Columns(4).FillWeight = 80
        物料清單_dgv.Columns(5).FillWeight = 80
        物料清單_dgv.Columns(6).FillWeight = 50
        物料清單_dgv.Columns(7).FillWeight = 50
        物料清單_dgv.Columns(8).FillWeight = 50
        物料清單_dgv.Columns(9).FillWeight = 50
        物料清單_dgv.Columns(10).Visible = False
        物料清單_dgv.Columns(11).Visible = False
        物料清單_dgv.Columns(12).Visible = False
        物料清單_dgv.Columns(13).Visible = False
        物料清單_dgv.Columns(1).ReadOnly = True
        物料清單_dgv.Columns(2).ReadOnly = True
        物料清單_dgv.Columns(3).ReadOnly = True
        物料清單_dgv.Columns(4).ReadOnly = True
        物料清單_dgv.Columns(5).ReadOnly = True
        物料清單_dgv.Columns(6).ReadOnly = True
        物料清單_dgv.Columns(7).ReadOnly = True
        物料清單_dgv.Columns(8).ReadOnly = True
        物料清單_dgv.Columns(9).ReadOnly = True
        物料清單_dgv.Columns(0).ReadOnly = True

        物料清單_dgv.Columns("庫存").DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns("未入庫").DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns("未出庫").DefaultCellStyle.Format = "#,##0"

        物料清單_dgv.Columns("庫存").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("庫存").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未入庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未入庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未出庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未出庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        資料筆數_tb.Text = 物料清單_dgv.Rows.Count

        ' 資料數 is refreshed with the row count before each call to MyModule1.進度條.
        For x As Integer = 0 To 物料清單_dgv.Rows.Count - 1
            資料數 = 物料清單_dgv.Rows.Count
            MyModule1.進度條()

            ' An empty 倉名 is filled from the first non-empty value of 倉名1, 倉名2 and 倉名3, checked in
            ' that order. If all three are empty, 倉名 stays empty.
            If 物料清單_dgv.Item("倉名", x).Value.ToString = "" Then
                If 物料清單_dgv.Item("倉名1", x).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", x).Value = 物料清單_dgv.Item("倉名1", x).Value.ToString
                ElseIf 物料清單_dgv.Item("倉名2", x).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", x).Value = 物料清單_dgv.Item("倉名2", x).Value.ToString
                ElseIf 物料清單_dgv.Item("倉名3", x).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", x).Value = 物料清單_dgv.Item("倉名3", x).Value.ToString
                End If
            End If

            ' Blank cells, including nulls, whose ToString is empty, are written as 0, so they
            ' show as 0 under the #,##0 format.
            If 物料清單_dgv.Item("庫存", x).Value.ToString = "" Then
                物料清單_dgv.Item("庫存", x).Value = 0
            End If
            If 物料清單_dgv.Item("未入庫", x).Value.ToString = "" Then
                物料清單_dgv.Item("未入庫", x).Value = 0
            End If
            If 物料清單_dgv.Item("未出庫", x).Value.ToString = "" Then
                物料清單_dgv.Item("未出庫", x).Value = 0
            End If

            ' Row colour follows 庫存 + 未入庫 − 未出庫. A zero balance is pink even when stock is zero,
            ' e.g. 0 + 5 − 5. Otherwise, zero stock with pending movement is yellow, e.g. 0 + 10 −
            ' 3 = 7. Any other non-zero balance, e.g. 4 + 0 − 0, is white, because the third test
            ' is always true once the first has failed.
            If Val(物料清單_dgv.Item("庫存", x).Value) + Val(物料清單_dgv.Item("未入庫", x).Value) - Val(物料清單_dgv.Item("未出庫", x).Value) = 0 Then '底色
                物料清單_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf Val(物料清單_dgv.Item("庫存", x).Value) = 0 And (Val(物料清單_dgv.Item("未入庫", x).Value) <> 0 Or Val(物料清單_dgv.Item("未出庫", x).Value) <> 0) Then
                物料清單_dgv.Rows(x).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf Val(物料清單_dgv.Item("庫存", x).Value) + Val(物料清單_dgv.Item("未入庫", x).Value) - Val(物料清單_dgv.Item("未出庫", x).Value) <> 0 Then
                物料清單_dgv.Rows(x).DefaultCellStyle.BackColor = Color.White
            End If
        Next

        ' Once every row is coloured, the main form's progress bar and 最終數 are reset to 0.
        My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub
    Private Sub Set_清單1()
        銷售單據_dgv.DataSource() = Nothing
        ds1.Clear()
        銷售單據_dgv.ColumnHeadersHeightSizeMode() = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售單據_dgv.ColumnHeadersHeight() = 25
        銷售單據_dgv.AllowUserToAddRows() = False
        銷售單據_dgv.RowTemplate.Height() = 25

        ' PA19 takes the salesperson selection before SQL_業務系統管理.SQL_銷售控制表_審核 is called. Fill then
        ' runs through the shared da and conn.
        PA19 = 業務_cb.Text

        SQL_業務系統管理.SQL_銷售控制表_審核()
        da.Fill(ds1)
        銷售單據_dgv.DataSource = ds1.Tables(0)
        ' The settings that follow hide columns 0 and 2 through 10, leaving column 1 as the only
        ' visible one among the first eleven.
        conn.Close()

        銷售單據_dgv.Columns(0).Visible = False
        銷售單據_dgv.Columns(1).FillWeight = 100
        銷售單據_dgv.Columns(2).Visible = False
        銷售單據_dgv.Columns(3).Visible = False
        銷售單據_dgv.Columns(4).Visible = False
        銷售單據_dgv.Columns(5).Visible = False
        銷售單據_dgv.Columns(6).Visible = False
        銷售單據_dgv.Columns(7).Visible = False
        銷售單據_dgv.Columns(8).Visible = False
        銷售單據_dgv.Columns(9).Visible = False
        銷售單據_dgv.Columns(10).Visible = False
    End Sub
    Private Sub Set_清單2()
        客戶資料_dgv.DataSource() = Nothing
        ds2.Clear()
        客戶資料_dgv.ColumnHeadersHeightSizeMode() = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        客戶資料_dgv.ColumnHeadersHeight() = 25
        客戶資料_dgv.AllowUserToAddRows() = False
        客戶資料_dgv.RowTemplate.Height() = 25

        ' The customer text goes into PA16 for the validation query. This grid keeps the query's
        ' columns as they come, with no formatting.
        PA16 = 客戶_tb.Text
        SQL_跨介面共用.SQL_銷售單申請_客戶資料驗證()
        da.Fill(ds2)
        客戶資料_dgv.DataSource = ds2.Tables(0)
        conn.Close()
    End Sub
    Private Sub Set_清單3()
        區域庫存_dgv.DataSource() = Nothing
        ds3.Clear()
        區域庫存_dgv.ColumnHeadersHeightSizeMode() = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        區域庫存_dgv.ColumnHeadersHeight() = 25
        區域庫存_dgv.AllowUserToAddRows() = False
        區域庫存_dgv.RowTemplate.Height() = 25

        ' PA20 takes the part number for the allocation query. The result must contain a column
        ' named 可用, because the lines below format it by name.
        PA20 = 料號_tb.Text
        SQL_跨介面共用.SQL_倉名_物料分配查詢()
        da.Fill(ds3)
        區域庫存_dgv.DataSource = ds3.Tables(0)
        conn.Close()

        區域庫存_dgv.Columns(0).FillWeight = 200
        區域庫存_dgv.Columns(1).FillWeight = 80
        區域庫存_dgv.Columns(0).ReadOnly = True
        區域庫存_dgv.Columns(1).ReadOnly = True

        區域庫存_dgv.Columns("可用").DefaultCellStyle.Format = "#,##0"

        區域庫存_dgv.Columns("可用").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        區域庫存_dgv.Columns("可用").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub
    Private Sub Set_清單4()
        銷售明細_dgv.DataSource() = Nothing
        銷售明細_dgv.Columns.Clear() '上次插入的下拉欄位不隨資料來源移除
        ds4.Clear()
        銷售明細_dgv.ColumnHeadersHeightSizeMode() = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售明細_dgv.ColumnHeadersHeight() = 40
        銷售明細_dgv.AllowUserToAddRows() = False

        ' Row height changes only when exactly one spacing box is checked: large gives 95, medium
        ' 60 and small 25. With none or several checked, the template keeps its previous height.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
            銷售明細_dgv.RowTemplate.Height = 95
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
            銷售明細_dgv.RowTemplate.Height = 60
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
            銷售明細_dgv.RowTemplate.Height = 25
        End If


        ' PA2 holds the supplier code in Set_清單, but here it carries the order number for the
        ' detail query.
        PA2 = ""
        PA2 = 單號_tb.Text
        SQL_跨介面共用.SQL_銷售明細表()
        da.Fill(ds4)
        銷售明細_dgv.DataSource = ds4.Tables(0)
        conn.Close()

        ' Inserted in this order, the columns land at 5, 7 and 9. The 倉名 insert at 5 shifts the
        ' bound columns right, so the 訂製 insert at 7 and the 狀態 insert at 9 count it. The bound
        ' columns that were at 5 and 6 end up at 6 and 8, which are hidden below. The index
        ' settings reach 20, so the query must return at least 18 columns.
        Set_銷售明細_dgv_下拉式清單1()
        Set_銷售明細_dgv_下拉式清單2()
        Set_銷售明細_dgv_下拉式清單3()

        銷售明細_dgv.Columns(0).Visible = False
        銷售明細_dgv.Columns(1).FillWeight = 40
        銷售明細_dgv.Columns(2).FillWeight = 110
        銷售明細_dgv.Columns(3).FillWeight = 200
        銷售明細_dgv.Columns(4).Visible = False
        銷售明細_dgv.Columns(5).FillWeight = 130
        銷售明細_dgv.Columns(6).Visible = False
        銷售明細_dgv.Columns(7).FillWeight = 130
        銷售明細_dgv.Columns(8).Visible = False
        銷售明細_dgv.Columns(9).FillWeight = 130
        銷售明細_dgv.Columns(10).FillWeight = 150
        銷售明細_dgv.Columns(11).FillWeight = 80
        銷售明細_dgv.Columns(12).FillWeight = 80
        銷售明細_dgv.Columns(13).FillWeight = 80
        銷售明細_dgv.Columns(14).FillWeight = 50
        銷售明細_dgv.Columns(15).FillWeight = 80
        銷售明細_dgv.Columns(16).Visible = False
        銷售明細_dgv.Columns(17).Visible = False
        銷售明細_dgv.Columns(18).Visible = False
        銷售明細_dgv.Columns(19).Visible = False
        銷售明細_dgv.Columns(20).Visible = False
        銷售明細_dgv.Columns(1).ReadOnly = True
        銷售明細_dgv.Columns(2).ReadOnly = True
        銷售明細_dgv.Columns(3).ReadOnly = True
        銷售明細_dgv.Columns(4).ReadOnly = True
        銷售明細_dgv.Columns(11).ReadOnly = True
        銷售明細_dgv.Columns(13).ReadOnly = True
        銷售明細_dgv.Columns(16).ReadOnly = True
        銷售明細_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("單價").DefaultCellStyle.Format = "#,##0.0"
        銷售明細_dgv.Columns("售價").DefaultCellStyle.Format = "#,##0"

        銷售明細_dgv.Columns("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("單價").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("單價").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("售價").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("售價").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("倉儲情況").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("倉儲情況").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("料號").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("料號").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' 售價 is recomputed as 數量 × 單價, times 1.05 when 含稅 is True: 3 × 100 gives 300, or 315 with
        ' tax. 項次 is renumbered from 1 in row order. Both values are written through the grid into
        ' the bound ds4 table.
        For x As Integer = 0 To 銷售明細_dgv.Rows.Count - 1
            If 銷售明細_dgv.Item("含稅", x).Value = False Then
                銷售明細_dgv.Item("售價", x).Value = 銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("單價", x).Value
            ElseIf 銷售明細_dgv.Item("含稅", x).Value = True Then
                銷售明細_dgv.Item("售價", x).Value = 銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("單價", x).Value * 1.05
            End If

            銷售明細_dgv.Item("項次", x).Value = x + 1
        Next

        銷售明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter
    End Sub
    ''' <summary>
    ''' Builds the 倉名 dropdown column. Its items come from the shared dr after the query routine
    ''' runs, and DataPropertyName binds each cell to the 倉名 field of the grid's data source. A
    ''' bound value that is missing from Items makes the grid raise DataError when the cell is
    ''' shown.
    ''' </summary>
    Private Sub Set_銷售明細_dgv_下拉式清單1()
        Dim textCol As New DataGridViewComboBoxColumn
        textCol.FillWeight = 130
        textCol.DataPropertyName = "倉名"
        SQL_跨介面共用.SQL_倉名_下拉清單()
        textCol.Items.Clear()
        ' Reads dr until it is exhausted, then closes the shared connection for the next query.
        While dr.Read
            textCol.Items.Add(dr("倉名"))
        End While
        conn.Close()
        textCol.HeaderText = "倉名"
        textCol.Name = "倉名"
        銷售明細_dgv.Columns.Insert(5, textCol)
    End Sub
    ''' <summary>
    ''' Same steps for the 訂製 column, filled from the custom-order status query. It is inserted at 7
    ''' after the 倉名 column already exists.
    ''' </summary>
    Private Sub Set_銷售明細_dgv_下拉式清單2()
        Dim textCol As New DataGridViewComboBoxColumn
        textCol.FillWeight = 130
        textCol.DataPropertyName = "訂製"
        SQL_跨介面共用.SQL_訂製狀態_下拉清單()
        textCol.Items.Clear()
        While dr.Read
            textCol.Items.Add(dr("訂製"))
        End While
        conn.Close()
        textCol.HeaderText = "訂製"
        textCol.Name = "訂製"
        銷售明細_dgv.Columns.Insert(7, textCol)
    End Sub
    ''' <summary>
    ''' Same steps for the 狀態 column. Its insert at 9 assumes both earlier dropdown columns are
    ''' already in place.
    ''' </summary>
    Private Sub Set_銷售明細_dgv_下拉式清單3()
        Dim textCol As New DataGridViewComboBoxColumn
        textCol.FillWeight = 130
        textCol.DataPropertyName = "狀態"
        SQL_跨介面共用.SQL_倉儲狀態_下拉清單()
        textCol.Items.Clear()
        While dr.Read
            textCol.Items.Add(dr("狀態"))
        End While
        conn.Close()
        textCol.HeaderText = "狀態"
        textCol.Name = "狀態"
        銷售明細_dgv.Columns.Insert(9, textCol)
    End Sub
End Class
