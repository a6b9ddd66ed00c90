' Loads the sales-application form's grids from the database through shared query state. Each
' Set_清單 routine clears its grid and DataSet, copies form input into PA fields, calls an SQL_
' routine, fills its own DataSet through the shared adapter da, binds the first table, closes
' conn, and then styles columns by index and by name. Set_清單 also fills in blank warehouse and
' quantity cells and colours each row by projected stock. Set_清單4 rebuilds the detail grid with
' three dropdown columns before it computes line prices. Because the routines share da, dr and
' conn, each query must be read and closed before the next one runs.
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單()
        物料清單_dgv.DataSource = Nothing : ds.Clear() : 物料清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 物料清單_dgv.ColumnHeadersHeight = 40 : 物料清單_dgv.AllowUserToAddRows = False : 物料清單_dgv.RowTemplate.Height = 35
        ' The PA fields are assigned before the SQL_ call, and da is filled straight after it, so
        ' that call must leave da ready for this search and supplier filter.
        PA1 = "" : PA2 = "" : PA2 = 供應商編碼_cb.Text : PA1 = 查詢_tb.Text : PA = PA1 : SQL_盤盈盤損申請_物料清單() : da.Fill(ds) : 物料清單_dgv.DataSource = ds.Tables(0) : conn.Close()
        物料清單_dgv.Columns(0).FillWeight = 80 : 物料清單_dgv.Columns(1).FillWeight = 80 : 物料清單_dgv.Columns(2).FillWeight = 100 : 物料清單_dgv.Columns(3).FillWeight = 200 : 物料清單_dgv.Columns(4).FillWeight = 80 : 物料清單_dgv.Columns(5).FillWeight = 80 : 物料清單_dgv.Columns(6).FillWeight = 50 : 物料清單_dgv.Columns(7).FillWeight = 50 : 物料清單_dgv.Columns(8).FillWeight = 50 : 物料清單_dgv.Columns(9).FillWeight = 50
        物料清單_dgv.Columns(10).Visible = False : 物料清單_dgv.Columns(11).Visible = False : 物料清單_dgv.Columns(12).Visible = False : 物料清單_dgv.Columns(13).Visible = False
        物料清單_dgv.Columns(1).ReadOnly = True : 物料清單_dgv.Columns(2).ReadOnly = True : 物料清單_dgv.Columns(3).ReadOnly = True : 物料清單_dgv.Columns(4).ReadOnly = True : 物料清單_dgv.Columns(5).ReadOnly = True : 物料清單_dgv.Columns(6).ReadOnly = True : 物料清單_dgv.Columns(7).ReadOnly = True : 物料清單_dgv.Columns(8).ReadOnly = True : 物料清單_dgv.Columns(9).ReadOnly = True : 物料清單_dgv.Columns(0).ReadOnly = True
        物料清單_dgv.Columns("庫存").DefaultCellStyle.Format = "#,##0" : 物料清單_dgv.Columns("未入庫").DefaultCellStyle.Format = "#,##0" : 物料清單_dgv.Columns("未出庫").DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns("庫存").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 物料清單_dgv.Columns("庫存").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 物料清單_dgv.Columns("未入庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 物料清單_dgv.Columns("未入庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 物料清單_dgv.Columns("未出庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 物料清單_dgv.Columns("未出庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        資料筆數_tb.Text = 物料清單_dgv.Rows.Count
        ' The progress counter is given the total each pass. Both are reset after the loop so the
        ' next load starts from zero.
        For i As Integer = 0 To -1 + 物料清單_dgv.Rows.Count
            資料數 = 物料清單_dgv.Rows.Count : MyModule1.進度條()
            ' Calling ToString on a DBNull cell yields an empty string, so null and blank names
            ' are treated alike. The first non-empty value among 倉名1, 倉名2 and 倉名3 fills 倉名. If all
            ' three are blank, 倉名 stays blank.
            If 物料清單_dgv.Item("倉名", i).Value.ToString = "" Then
                If 物料清單_dgv.Item("倉名1", i).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", i).Value = 物料清單_dgv.Item("倉名1", i).Value.ToString
                ElseIf 物料清單_dgv.Item("倉名2", i).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", i).Value = 物料清單_dgv.Item("倉名2", i).Value.ToString
                ElseIf 物料清單_dgv.Item("倉名3", i).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", i).Value = 物料清單_dgv.Item("倉名3", i).Value.ToString
                End If
            End If
            ' Blank quantities become 0 so the Val sums below and the #,##0 format always see a
            ' number.
            If 物料清單_dgv.Item("庫存", i).Value.ToString = "" Then 物料清單_dgv.Item("庫存", i).Value = 0
            If 物料清單_dgv.Item("未入庫", i).Value.ToString = "" Then 物料清單_dgv.Item("未入庫", i).Value = 0
            If 物料清單_dgv.Item("未出庫", i).Value.ToString = "" Then 物料清單_dgv.Item("未出庫", i).Value = 0
            ' Projected stock is 庫存 + 未入庫 - 未出庫. For example, 10 + 0 - 10 = 0 gives LightPink. 0 +
            ' 5 - 0 = 5 with zero on hand gives LightGoldenrodYellow. Any other non-zero total
            ' gives White, so every row ends with one of the three colours.
            If Val(物料清單_dgv.Item("庫存", i).Value) + Val(物料清單_dgv.Item("未入庫", i).Value) - Val(物料清單_dgv.Item("未出庫", i).Value) = 0 Then
                物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf Val(物料清單_dgv.Item("庫存", i).Value) = 0 And (Val(物料清單_dgv.Item("未入庫", i).Value) <> 0 Or Val(物料清單_dgv.Item("未出庫", i).Value) <> 0) Then
                物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf Val(物料清單_dgv.Item("庫存", i).Value) + Val(物料清單_dgv.Item("未入庫", i).Value) - Val(物料清單_dgv.Item("未出庫", i).Value) <> 0 Then
                物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
            End If
        Next
        ' Resets the main window's progress bar and 最終數 once every row is processed.
        My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0 : 最終數 = 0
    End Sub
    ''' <summary>
    ''' Lists the documents for the salesperson in 業務_cb. Columns 0 and 2 to 10 are hidden, so only
    ''' column 1 is shown.
    ''' </summary>
    Private Sub Set_清單1()
        銷售單據_dgv.DataSource = Nothing : ds1.Clear() : 銷售單據_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 銷售單據_dgv.ColumnHeadersHeight = 25 : 銷售單據_dgv.AllowUserToAddRows = False : 銷售單據_dgv.RowTemplate.Height = 25
        PA19 = 業務_cb.Text : SQL_銷售控制表() : da.Fill(ds1) : 銷售單據_dgv.DataSource = ds1.Tables(0) : conn.Close() : 銷售單據_dgv.Columns(0).Visible = False : 銷售單據_dgv.Columns(1).FillWeight = 100 : 銷售單據_dgv.Columns(2).Visible = False : 銷售單據_dgv.Columns(3).Visible = False : 銷售單據_dgv.Columns(4).Visible = False : 銷售單據_dgv.Columns(5).Visible = False : 銷售單據_dgv.Columns(6).Visible = False : 銷售單據_dgv.Columns(7).Visible = False : 銷售單據_dgv.Columns(8).Visible = False : 銷售單據_dgv.Columns(9).Visible = False : 銷售單據_dgv.Columns(10).Visible = False
    End Sub
    Private Sub Set_清單2()
        客戶資料_dgv.DataSource = Nothing : ds2.Clear() : 客戶資料_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 客戶資料_dgv.ColumnHeadersHeight = 25 : 客戶資料_dgv.AllowUserToAddRows = False : 客戶資料_dgv.RowTemplate.Height = 25
        ' PA16 takes the customer text for the validation query. The grid keeps the default column
        ' layout.
        PA16 = 客戶_tb.Text : SQL_銷售單申請_客戶資料驗證() : da.Fill(ds2) : 客戶資料_dgv.DataSource = ds2.Tables(0) : conn.Close()
    End Sub
    Private Sub Set_清單3()
        區域庫存_dgv.DataSource = Nothing : ds3.Clear() : 區域庫存_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 區域庫存_dgv.ColumnHeadersHeight = 25 : 區域庫存_dgv.AllowUserToAddRows = False : 區域庫存_dgv.RowTemplate.Height = 25
        ' Looks up per-warehouse availability for the part number in 料號_tb. The first two columns
        ' are sized and made read-only by position, and 可用 gets thousands formatting.
        PA20 = 料號_tb.Text : SQL_倉名_物料分配查詢() : da.Fill(ds3) : 區域庫存_dgv.DataSource = ds3.Tables(0) : conn.Close() : 區域庫存_dgv.Columns(0).FillWeight = 200 : 區域庫存_dgv.Columns(1).FillWeight = 80 : 區域庫存_dgv.Columns(0).ReadOnly = True : 區域庫存_dgv.Columns(1).ReadOnly = True
        區域庫存_dgv.Columns("可用").DefaultCellStyle.Format = "#,##0" : 區域庫存_dgv.Columns("可用").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 區域庫存_dgv.Columns("可用").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub
    Private Sub Set_清單4()
        銷售明細_dgv.DataSource = Nothing : ds4.Clear() : 銷售明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing : 銷售明細_dgv.ColumnHeadersHeight = 40 : 銷售明細_dgv.AllowUserToAddRows = False
        銷售明細_dgv.Columns.Clear() '上次插入的下拉欄位不隨資料來源移除
        ' A row height is chosen only when exactly one spacing box is checked; for example, 中間距
        ' alone gives 60. Any other mix leaves RowTemplate.Height at its last value.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
            銷售明細_dgv.RowTemplate.Height = 95
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
            銷售明細_dgv.RowTemplate.Height = 60
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
            銷售明細_dgv.RowTemplate.Height = 25
        End If
        ' The dropdown columns are inserted after binding and before the index-based layout on the
        ' next line, so those indexes count them. Inserting at 5, then 7, then 9 leaves the
        ' dropdowns at 5, 7 and 9. The bound columns pushed to 6 and 8 are then hidden.
        PA2 = "" : PA2 = 單號_tb.Text : SQL_銷售明細表() : da.Fill(ds4) : 銷售明細_dgv.DataSource = ds4.Tables(0) : conn.Close() : Set_銷售明細_dgv_下拉式清單1() : Set_銷售明細_dgv_下拉式清單2() : Set_銷售明細_dgv_下拉式清單3()
        銷售明細_dgv.Columns(0).Visible = False : 銷售明細_dgv.Columns(1).FillWeight = 40 : 銷售明細_dgv.Columns(2).FillWeight = 110 : 銷售明細_dgv.Columns(3).FillWeight = 200 : 銷售明細_dgv.Columns(4).Visible = False : 銷售明細_dgv.Columns(5).FillWeight = 130 : 銷售明細_dgv.Columns(6).Visible = False : 銷售明細_dgv.Columns(7).FillWeight = 130 : 銷售明細_dgv.Columns(8).Visible = False : 銷售明細_dgv.Columns(9).FillWeight = 130 : 銷售明細_dgv.Columns(10).FillWeight = 150 : 銷售明細_dgv.Columns(11).FillWeight = 80 : 銷售明細_dgv.Columns(12).FillWeight = 80 : 銷售明細_dgv.Columns(13).FillWeight = 80 : 銷售明細_dgv.Columns(14).FillWeight = 50 : 銷售明細_dgv.Columns(15).FillWeight = 80 : 銷售明細_dgv.Columns(16).Visible = False : 銷售明細_dgv.Columns(17).Visible = False : 銷售明細_dgv.Columns(18).Visible = False : 銷售明細_dgv.Columns(19).Visible = False : 銷售明細_dgv.Columns(20).Visible = False
        銷售明細_dgv.Columns(1).ReadOnly = True : 銷售明細_dgv.Columns(2).ReadOnly = True : 銷售明細_dgv.Columns(3).ReadOnly = True : 銷售明細_dgv.Columns(4).ReadOnly = True : 銷售明細_dgv.Columns(11).ReadOnly = True : 銷售明細_dgv.Columns(13).ReadOnly = True : 銷售明細_dgv.Columns(16).ReadOnly = True
        銷售明細_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0" : 銷售明細_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0" : 銷售明細_dgv.Columns("單價").DefaultCellStyle.Format = "#,##0.0" : 銷售明細_dgv.Columns("售價").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("單價").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("單價").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("售價").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("售價").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("倉儲情況").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("倉儲情況").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("料號").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : 銷售明細_dgv.Columns("料號").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' 售價 is recomputed for every row as 數量 × 單價, multiplied by 1.05 when 含稅 is True. For
        ' example, 3 × 100.0 gives 300, or 315 with tax. 項次 is renumbered from 1 in grid order.
        For i As Integer = 0 To -1 + 銷售明細_dgv.Rows.Count
            If 銷售明細_dgv.Item("含稅", i).Value = False Then
                銷售明細_dgv.Item("售價", i).Value = 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value
            ElseIf 銷售明細_dgv.Item("含稅", i).Value = True Then
                銷售明細_dgv.Item("售價", i).Value = (銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value) * 1.05
            End If
            銷售明細_dgv.Item("項次", i).Value = i + 1
        Next
        銷售明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter
    End Sub
    ''' <summary>
    ''' Builds the 倉名 dropdown, bound through DataPropertyName to the 倉名 data field. A row value
    ''' that is not among the loaded items raises the grid's DataError.
    ''' </summary>
    Private Sub Set_銷售明細_dgv_下拉式清單1()
        Dim 下拉式清單 As New DataGridViewComboBoxColumn
        下拉式清單.FillWeight = 130
        下拉式清單.DataPropertyName = "倉名"
        ' The SQL_ call must leave the shared reader dr open over the option rows, because dr is
        ' read right after it.
        SQL_倉名_下拉清單()
        下拉式清單.Items.Clear()
        ' Each reader row adds one item, in query order. Duplicate names are added again.
        Do While dr.Read
            下拉式清單.Items.Add(dr.Item("倉名"))
        Loop
        ' Closing conn ends the reader, so the next dropdown builder can reuse the shared
        ' connection.
        conn.Close()
        下拉式清單.HeaderText = "倉名"
        下拉式清單.Name = "倉名"
        銷售明細_dgv.Columns.Insert(5, 下拉式清單)
    End Sub
    ''' <summary>
    ''' Same pattern for the 訂製 options. It is inserted at 7, which relies on the 倉名 column already
    ''' sitting at 5.
    ''' </summary>
    Private Sub Set_銷售明細_dgv_下拉式清單2()
        Dim 下拉式清單 As New DataGridViewComboBoxColumn
        下拉式清單.FillWeight = 130
        下拉式清單.DataPropertyName = "訂製"
        ' dr must be open over the 訂製 option rows when this call returns.
        SQL_訂製狀態_下拉清單()
        下拉式清單.Items.Clear()
        Do While dr.Read
            下拉式清單.Items.Add(dr.Item("訂製"))
        Loop
        ' Closes the connection before the next builder opens it again.
        conn.Close()
        下拉式清單.HeaderText = "訂製"
        下拉式清單.Name = "訂製"
        銷售明細_dgv.Columns.Insert(7, 下拉式清單)
    End Sub
    ''' <summary>
    ''' Same pattern for the 狀態 options. It is inserted last at 9, after the two earlier inserts
    ''' have shifted the bound columns.
    ''' </summary>
    Private Sub Set_銷售明細_dgv_下拉式清單3()
        Dim 下拉式清單 As New DataGridViewComboBoxColumn
        下拉式清單.FillWeight = 130
        下拉式清單.DataPropertyName = "狀態"
        ' dr must be open over the 狀態 option rows when this call returns.
        SQL_倉儲狀態_下拉清單()
        下拉式清單.Items.Clear()
        Do While dr.Read
            下拉式清單.Items.Add(dr.Item("狀態"))
        Loop
        ' Closes conn so the layout code that follows, and later loads, can reuse it.
        conn.Close()
        下拉式清單.HeaderText = "狀態"
        下拉式清單.Name = "狀態"
        銷售明細_dgv.Columns.Insert(9, 下拉式清單)
    End Sub

End Class
