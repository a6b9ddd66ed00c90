' Loads and formats the grids of the general purchase-order form from database queries: the
' material list, the purchase list with its drop-down columns, the regional stock, the sales
' details, the custom drawing files and the supplier drop-downs. Each loader follows the same
' order: detach the grid, clear its DataSet, set shared fields such as PA, PA1, PA2, PA3 and PA20
' from form controls, call a parameterless SQL_ routine, then either fill from the shared adapter
' da or read the shared reader dr, and close conn. The loaders share da, dr, conn and the PA
' fields, so one must finish before the next starts. Columns are then addressed both by position
' and by name, which ties this code to each query's column order.
Partial Public Class 一般申請_採購單
    Inherits Form

    ''' <summary>
    ''' Fills the material list from the search text and supplier code, hides two columns and
    ''' replaces blank stock and unshipped values with 0 while advancing the progress bar.
    ''' </summary>
    Private Sub Set_清單()
        物料清單_dgv.DataSource = Nothing
        ' Fill adds rows to a table that already holds data, so clearing first keeps a reload from
        ' showing the previous rows again.
        ds.Clear()
        物料清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料清單_dgv.ColumnHeadersHeight = 40
        物料清單_dgv.AllowUserToAddRows = False
        物料清單_dgv.RowTemplate.Height = 25
        PA1 = ""
        PA2 = ""
        ' The query routine takes no arguments, so the supplier code and search text reach it only
        ' through these shared fields, which must be set before the call.
        PA2 = 供應商編碼_cb.Text
        PA1 = 查詢_tb.Text
        Call SQL_盤盈盤損申請_物料清單()
        ' da is the shared adapter, which the query routine has just prepared; filling ds here
        ' gives the grid its Tables(0).
        da.Fill(ds)
        物料清單_dgv.DataSource = ds.Tables(0)
        ' conn is closed as soon as the fill is done, because the next loader reuses the same
        ' connection.
        conn.Close()

        物料清單_dgv.Columns(0).FillWeight = 90
        物料清單_dgv.Columns(1).FillWeight = 100
        物料清單_dgv.Columns(2).FillWeight = 250
        物料清單_dgv.Columns(3).FillWeight = 60

        物料清單_dgv.Columns(4).Visible = False

        物料清單_dgv.Columns(5).FillWeight = 40

        物料清單_dgv.Columns(6).Visible = False

        物料清單_dgv.Columns(0).ReadOnly = True
        物料清單_dgv.Columns(1).ReadOnly = True
        物料清單_dgv.Columns(2).ReadOnly = True
        物料清單_dgv.Columns(3).ReadOnly = True
        物料清單_dgv.Columns(4).ReadOnly = True
        物料清單_dgv.Columns(5).ReadOnly = True

        物料清單_dgv.Columns("庫存").DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns("庫存").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("庫存").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        資料筆數_tb.Text = 物料清單_dgv.Rows.Count

        '進度條
        For a As Integer = 0 To 物料清單_dgv.Rows.Count - 1
            資料數 = 物料清單_dgv.Rows.Count
            ' 資料數 is set to the row count on every pass before the shared progress routine runs;
            ' after the loop the toolbar bar and 最終數 are reset to 0.
            Call MyModule1.進度條()
            ' A database null converts to an empty string with ToString, so for example a null 庫存
            ' shows as 0 rather than an empty cell.
            If 物料清單_dgv("庫存", a).Value.ToString = "" Then
                物料清單_dgv("庫存", a).Value = 0
            End If
            If 物料清單_dgv("未出庫", a).Value.ToString = "" Then
                物料清單_dgv("未出庫", a).Value = 0
            End If
        Next
        ' Resetting here leaves the shared progress bar at zero for the next load.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub

    ''' <summary>
    ''' Rebuilds the purchase list by choosing between two queries, inserting three combo-box
    ''' columns, setting widths and read-only columns, and then applying the checkbox-driven
    ''' visibility and the total calculation.
    ''' </summary>
    Private Sub Set_清單1()
        採購清單_dgv.DataSource = Nothing
        採購清單_dgv.Columns.Clear() '上次插入的下拉欄位不隨資料來源移除
        ' Columns.Clear above also drops every column setting, which is why the visibility
        ' routines at the end must run again after each reload.
        ds1.Clear()
        採購清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        採購清單_dgv.ColumnHeadersHeight = 40
        採購清單_dgv.AllowUserToAddRows = False

        ' Only one checked spacing box changes the row height (large 95, medium 60, small 25);
        ' with none or several checked, the template keeps its previous height.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
            採購清單_dgv.RowTemplate.Height = 95
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
            採購清單_dgv.RowTemplate.Height = 60
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
            採購清單_dgv.RowTemplate.Height = 25
        End If

        ' When 關鍵字 is True, PA keeps the value it already holds instead of taking the supplier
        ' box; the flag is set back to False near the end, so the next plain reload uses the
        ' supplier box again.
        If 關鍵字 = True Then
        Else
            PA = 供應商編碼1_cb.Text
        End If
        ' PA20 is also written by Set_清單3 with a part number, so it must be set here just before
        ' the query that uses it.
        PA20 = 業務1_cb.Text

        ' The checkbox selects which of the two purchase-control queries fills ds1; both feed the
        ' same column layout that follows.
        If 未核准_ch.Checked = True Then
            Call SQL_採購控制表_一般採購_未出庫()
        Else
            Call SQL_採購控制表_一般採購_已出庫()
        End If

        ' ds1 is cleared at the top, so the grid shows only this query's rows.
        da.Fill(ds1)
        採購清單_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        ' The inserts run in order at 8, 11 and 14 on the list as it stands after each previous
        ' insert, so the three combo columns end up at exactly those positions. The later width
        ' lines then override their 130 weight: 8 gets 70, 11 gets 160 and 14 gets 70.
        Call Set_採購清單_dgv_下拉式清單1()
        Call Set_採購清單_dgv_下拉式清單2()
        Call Set_採購清單_dgv_下拉式清單3()

        採購清單_dgv.Columns(0).Visible = False
        採購清單_dgv.Columns(1).FillWeight = 70
        採購清單_dgv.Columns(2).Visible = False
        採購清單_dgv.Columns(3).FillWeight = 80
        採購清單_dgv.Columns(4).FillWeight = 65
        採購清單_dgv.Columns(5).FillWeight = 170
        採購清單_dgv.Columns(6).Visible = False
        採購清單_dgv.Columns(7).Visible = False
        採購清單_dgv.Columns(8).FillWeight = 70
        採購清單_dgv.Columns(9).Visible = False
        採購清單_dgv.Columns(10).Visible = False
        採購清單_dgv.Columns(11).FillWeight = 160
        採購清單_dgv.Columns(12).Visible = False
        採購清單_dgv.Columns(13).Visible = False
        採購清單_dgv.Columns(14).FillWeight = 70
        採購清單_dgv.Columns(15).FillWeight = 125
        採購清單_dgv.Columns(16).Visible = False
        採購清單_dgv.Columns(17).FillWeight = 45
        採購清單_dgv.Columns(18).FillWeight = 60
        採購清單_dgv.Columns(19).FillWeight = 60
        採購清單_dgv.Columns(20).FillWeight = 60
        採購清單_dgv.Columns(21).FillWeight = 70
        採購清單_dgv.Columns(22).FillWeight = 70
        採購清單_dgv.Columns(23).FillWeight = 70
        採購清單_dgv.Columns(24).Visible = False
        採購清單_dgv.Columns(25).Visible = False
        採購清單_dgv.Columns(26).FillWeight = 45

        採購清單_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        採購清單_dgv.Columns(3).ReadOnly = True
        採購清單_dgv.Columns(4).ReadOnly = True
        採購清單_dgv.Columns(5).ReadOnly = True
        採購清單_dgv.Columns(20).ReadOnly = True
        採購清單_dgv.Columns(21).ReadOnly = True
        採購清單_dgv.Columns(16).ReadOnly = True
        採購清單_dgv.Columns(19).ReadOnly = True
        採購清單_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        資料筆數1_tb.Text = 採購清單_dgv.Rows.Count
        關鍵字 = False

        ' These run after the grid is rebuilt because the rebuild reset every column to visible;
        ' Set_合記計算 runs last, after the final column set is in place.
        Call Set_銷售單號隱藏()
        Call Set_成本與金額隱藏()
        Call Set_狀態列隱藏()
        Call Set_供應商抬頭隱藏()
        Call Set_申請人抬頭隱藏()
        Call Set_合記計算()
    End Sub

    ''' <summary>
    ''' Shows the sales order number column only while its checkbox is ticked.
    ''' </summary>
    Private Sub Set_銷售單號隱藏()
        If 銷售單號_ch.Checked = False Then
            採購清單_dgv.Columns("銷售單號").Visible = False
        Else
            採購清單_dgv.Columns("銷售單號").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the cost and amount columns together with one checkbox.
    ''' </summary>
    Private Sub Set_成本與金額隱藏()
        If 成本與總額_ch.Checked = False Then
            採購清單_dgv.Columns("成本").Visible = False
            採購清單_dgv.Columns("金額").Visible = False
        Else
            採購清單_dgv.Columns("成本").Visible = True
            採購清單_dgv.Columns("金額").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the 已審核 column only while the status checkbox is ticked.
    ''' </summary>
    Private Sub Set_狀態列隱藏()
        If 狀態列_ch.Checked = False Then
            採購清單_dgv.Columns("已審核").Visible = False
        Else
            採購清單_dgv.Columns("已審核").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the 供應商 column only while the supplier checkbox is ticked.
    ''' </summary>
    Private Sub Set_供應商抬頭隱藏()
        If 供應商資料_ch.Checked = False Then
            採購清單_dgv.Columns("供應商").Visible = False
        Else
            採購清單_dgv.Columns("供應商").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the applicant and application date columns together.
    ''' </summary>
    Private Sub Set_申請人抬頭隱藏()
        If 申請人與申請日期_ch.Checked = False Then
            採購清單_dgv.Columns("申請人").Visible = False
            採購清單_dgv.Columns("申請日期").Visible = False
        Else
            採購清單_dgv.Columns("申請人").Visible = True
            採購清單_dgv.Columns("申請日期").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the 倉名 combo column: its items come from the shared reader dr, and DataPropertyName
    ''' binds each cell to the 倉名 field of the current data row.
    ''' </summary>
    Private Sub Set_採購清單_dgv_下拉式清單1()

        Dim comboboxColumn5 As New DataGridViewComboBoxColumn
        comboboxColumn5.FillWeight = 130
        comboboxColumn5.DataPropertyName = "倉名"
        Call SQL_倉名_下拉清單()
        comboboxColumn5.Items.Clear()
        ' Each row the reader returns becomes one combo item, in query order; an empty result
        ' leaves a combo column with no choices.
        While dr.Read
            comboboxColumn5.Items.Add(dr("倉名"))
        End While
        ' The reader is used through the shared connection, so closing conn here frees it for the
        ' next drop-down query.
        conn.Close()
        comboboxColumn5.HeaderText = "倉名"
        comboboxColumn5.Name = "倉名"
        採購清單_dgv.Columns.Insert(8, comboboxColumn5)
    End Sub

    ''' <summary>
    ''' Same pattern as 下拉式清單1, for the 訂製 field, inserted at index 11.
    ''' </summary>
    Private Sub Set_採購清單_dgv_下拉式清單2()
        Dim comboboxColumn5 As New DataGridViewComboBoxColumn
        comboboxColumn5.FillWeight = 130
        comboboxColumn5.DataPropertyName = "訂製"
        Call SQL_訂製狀態_下拉清單()
        comboboxColumn5.Items.Clear()
        While dr.Read
            comboboxColumn5.Items.Add(dr("訂製"))
        End While
        conn.Close()
        comboboxColumn5.HeaderText = "訂製"
        comboboxColumn5.Name = "訂製"
        採購清單_dgv.Columns.Insert(11, comboboxColumn5)
    End Sub

    ''' <summary>
    ''' Same pattern as 下拉式清單1, for the 狀態 field, inserted at index 14.
    ''' </summary>
    Private Sub Set_採購清單_dgv_下拉式清單3()
        Dim comboboxColumn5 As New DataGridViewComboBoxColumn
        comboboxColumn5.FillWeight = 130
        comboboxColumn5.DataPropertyName = "狀態"
        Call SQL_倉儲狀態_下拉清單()
        comboboxColumn5.Items.Clear()
        While dr.Read
            comboboxColumn5.Items.Add(dr("狀態"))
        End While
        conn.Close()
        comboboxColumn5.HeaderText = "狀態"
        comboboxColumn5.Name = "狀態"
        採購清單_dgv.Columns.Insert(14, comboboxColumn5)
    End Sub

    ''' <summary>
    ''' Loads the per-warehouse stock for the part number in 料號_tb into 區域庫存_dgv, making both shown
    ''' columns read-only.
    ''' </summary>
    Private Sub Set_清單3()
        區域庫存_dgv.DataSource = Nothing
        ds3.Clear()
        區域庫存_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        區域庫存_dgv.ColumnHeadersHeight = 25
        區域庫存_dgv.AllowUserToAddRows = False
        區域庫存_dgv.RowTemplate.Height = 25
        ' The part number goes to the query through PA20, which overwrites the salesperson value
        ' Set_清單1 put there.
        PA20 = 料號_tb.Text
        Call SQL_倉名_物料分配查詢()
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
    ''' <summary>
    ''' Loads sales details for the chosen salesperson, hides most columns and computes each row's
    ''' amount and item number.
    ''' </summary>
    Private Sub Set_清單4()
        銷售明細_dgv.DataSource = Nothing
        ds4.Clear()
        銷售明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售明細_dgv.ColumnHeadersHeight = 40
        銷售明細_dgv.AllowUserToAddRows = False
        銷售明細_dgv.RowTemplate.Height = 45
        ' PA2 is reused here for the salesperson, replacing the supplier code that Set_清單 stored
        ' in it.
        PA2 = 業務_cb.Text
        Call SQL_銷售明細表_轉採購_一般用()
        da.Fill(ds4)
        銷售明細_dgv.DataSource = ds4.Tables(0)
        conn.Close()

        銷售明細_dgv.Columns(0).FillWeight = 100
        銷售明細_dgv.Columns(1).Visible = False

        銷售明細_dgv.Columns(2).Visible = False
        銷售明細_dgv.Columns(3).FillWeight = 100
        銷售明細_dgv.Columns(4).FillWeight = 200

        銷售明細_dgv.Columns(5).Visible = False
        銷售明細_dgv.Columns(6).Visible = False
        銷售明細_dgv.Columns(7).Visible = False

        銷售明細_dgv.Columns(8).FillWeight = 200
        銷售明細_dgv.Columns(9).FillWeight = 50

        銷售明細_dgv.Columns(10).Visible = False
        銷售明細_dgv.Columns(11).Visible = False
        銷售明細_dgv.Columns(12).Visible = False
        銷售明細_dgv.Columns(13).Visible = False
        銷售明細_dgv.Columns(14).Visible = False
        銷售明細_dgv.Columns(15).Visible = False
        銷售明細_dgv.Columns(16).Visible = False
        銷售明細_dgv.Columns(17).Visible = False
        銷售明細_dgv.Columns(18).Visible = False

        銷售明細_dgv.Columns(1).ReadOnly = True
        銷售明細_dgv.Columns(2).ReadOnly = True
        銷售明細_dgv.Columns(3).ReadOnly = True
        銷售明細_dgv.Columns(4).ReadOnly = True
        銷售明細_dgv.Columns(5).ReadOnly = True
        銷售明細_dgv.Columns(6).ReadOnly = True
        銷售明細_dgv.Columns(8).ReadOnly = True
        銷售明細_dgv.Columns(12).ReadOnly = True
        銷售明細_dgv.Columns(13).ReadOnly = True

        銷售明細_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("單價").DefaultCellStyle.Format = "#,##0.0"
        銷售明細_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("單價").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("單價").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        銷售明細_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("倉儲情況").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("倉儲情況").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("料號").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("料號").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Amount is quantity times cost, and the item number is the 1-based row position; for
        ' example, row 0 with 數量 3 and 成本 120 gets 金額 360 and 項次 1.
        For i As Integer = 0 To 銷售明細_dgv.Rows.Count - 1
            銷售明細_dgv("金額", i).Value = 銷售明細_dgv("數量", i).Value * 銷售明細_dgv("成本", i).Value
            銷售明細_dgv("項次", i).Value = i + 1 '計算項次
        Next
        銷售明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter

    End Sub


    ''' <summary>
    ''' Loads the custom drawing file list, hiding its first two columns; no filter field is set
    ''' before the query.
    ''' </summary>
    Private Sub Set_清單5()
        訂製圖檔_dgv.DataSource = Nothing
        ' ds2 holds only this list, so clearing it does not touch the other grids' data.
        ds2.Clear()
        訂製圖檔_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        訂製圖檔_dgv.ColumnHeadersHeight = 25
        訂製圖檔_dgv.AllowUserToAddRows = False
        訂製圖檔_dgv.RowTemplate.Height = 25
        Call SQL_採購控制表_訂製圖檔清單()
        da.Fill(ds2)
        訂製圖檔_dgv.DataSource = ds2.Tables(0)
        conn.Close()

        訂製圖檔_dgv.Columns(0).Visible = False
        訂製圖檔_dgv.Columns(1).Visible = False

        訂製圖檔_dgv.Columns(2).FillWeight = 100
    End Sub

#Region "下拉表單資料載入"
    ''' <summary>
    ''' Refills the supplier name and code drop-downs for the region chosen in 地區_cb, turning the
    ''' region text into the code that the supplier query reads from PA3.
    ''' </summary>
    Private Sub 供應商_下拉表單資料載入()
        BL1 = False '避免觸發事件
        PA3 = ""
        PA4 = ""
        ' Each named region maps to a single-character code, for example 南部 to "3"; any other
        ' text, including empty, leaves PA3 as "".
        If 地區_cb.Text = "" Then
            PA3 = ""
        ElseIf 地區_cb.Text = "北部" Then
            PA3 = "2"
        ElseIf 地區_cb.Text = "南部" Then
            PA3 = "3"
        ElseIf 地區_cb.Text = "材料" Then
            PA3 = "9"
        ElseIf 地區_cb.Text = "調貨" Then
            PA3 = "Y"
        End If

        Call SQL_盤盈盤損申請_供應商_下拉清單()
        供應商_cb.Items.Clear()
        供應商編碼_cb.Items.Clear()
        ' Names and codes are added in the same loop, so a name's index in 供應商_cb matches its
        ' code's index in 供應商編碼_cb.
        While dr.Read
            供應商_cb.Items.Add(dr("簡稱"))
            供應商編碼_cb.Items.Add(dr("編號"))
        End While
        conn.Close()

    End Sub
#End Region

End Class
