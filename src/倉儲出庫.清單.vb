' Fills four grids on the warehouse outbound form from database queries and formats them for
' display. Each Set_ routine follows the same order: unbind its grid, clear its DataSet, copy
' control text into shared PA fields, call an SQL_ routine, fill from the shared adapter da, bind
' table 0, close the shared connection conn, then hide, size, format and align columns. Set_清單4
' also works out each detail row's sale price and stock, and marks rows that are short. Set_清單5
' numbers the note rows and ends by calling Set_合記計算.
Partial Public Class 倉儲出庫
    Inherits System.Windows.Forms.Form

    '資料表設定
    Private Sub Set_清單1()

        銷售單據_dgv.DataSource = Nothing
        ' The grid is unbound first so it is not attached while its rows are cleared. ds1 is
        ' emptied so that Fill does not add the new result to rows from the previous load.
        ds1.Clear()

        銷售單據_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售單據_dgv.ColumnHeadersHeight = 25
        銷售單據_dgv.AllowUserToAddRows = False
        銷售單據_dgv.RowTemplate.Height = 35

        ' PA19 and PA20 are shared fields. They are set from the controls before the query routine
        ' runs, and they keep these values after this routine returns.
        PA19 = 業務_cb.Text
        PA20 = 客戶1_tb.Text

        Call SQL_倉儲出庫_訂單控制表()
        ' Fill puts the rows into ds1.Tables(0), which is the table bound on the next line.
        da.Fill(ds1)

        銷售單據_dgv.DataSource = ds1.Tables(0)
        ' The DataSet keeps its rows after the connection closes, so the grid still shows the
        ' data. Columns are then set by index, so the query must return at least 13 columns in a
        ' fixed order.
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
        銷售單據_dgv.Columns(11).Visible = False
        銷售單據_dgv.Columns(12).Visible = False

        銷售單據_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"
        銷售單據_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售單據_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub
    ''' <summary>
    ''' Loads the customer grid with the same steps. It uses only PA16 from 客戶_tb and leaves the
    ''' returned columns unformatted.
    ''' </summary>
    Private Sub Set_清單2()

        客戶資料_dgv.DataSource = Nothing
        ds2.Clear()

        客戶資料_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        客戶資料_dgv.ColumnHeadersHeight = 25
        客戶資料_dgv.AllowUserToAddRows = False
        客戶資料_dgv.RowTemplate.Height = 25

        ' PA16 is assigned before the query routine is called, so the query gets the current text
        ' of 客戶_tb.
        PA16 = 客戶_tb.Text

        Call SQL_銷售單申請_客戶資料驗證()

        da.Fill(ds2)

        客戶資料_dgv.DataSource = ds2.Tables(0)
        conn.Close()

    End Sub
    ''' <summary>
    ''' Loads the detail lines for the order number in 單號_tb. It then computes each row's price and
    ''' stock, and sets the 齊套_lb label to show whether every line can be filled.
    ''' </summary>
    Private Sub Set_清單4()
        銷售明細_dgv.DataSource = Nothing
        ds4.Clear()
        銷售明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售明細_dgv.ColumnHeadersHeight = 40
        銷售明細_dgv.AllowUserToAddRows = False

        ' A row height is set only when exactly one of the three spacing boxes is ticked. With
        ' none or several ticked, RowTemplate keeps the height it already had.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
            銷售明細_dgv.RowTemplate.Height = 95
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
            銷售明細_dgv.RowTemplate.Height = 60
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
            銷售明細_dgv.RowTemplate.Height = 25
        End If


        PA2 = ""
        ' PA2 passes the order number to the query. Set_清單5 fills it from the same box.
        PA2 = 單號_tb.Text

        Call SQL_倉儲出庫_銷售庫存比對表()

        da.Fill(ds4)

        銷售明細_dgv.DataSource = ds4.Tables(0)
        ' Columns 0 to 23 are addressed by position, and the named columns used below must exist,
        ' or the lookups fail.
        conn.Close()

        銷售明細_dgv.Columns(0).Visible = False
        銷售明細_dgv.Columns(1).FillWeight = 40
        銷售明細_dgv.Columns(2).FillWeight = 110
        銷售明細_dgv.Columns(3).FillWeight = 200
        銷售明細_dgv.Columns(4).FillWeight = 120
        銷售明細_dgv.Columns(5).FillWeight = 120
        銷售明細_dgv.Columns(6).FillWeight = 120
        銷售明細_dgv.Columns(7).FillWeight = 200
        銷售明細_dgv.Columns(8).FillWeight = 80
        銷售明細_dgv.Columns(9).Visible = False
        銷售明細_dgv.Columns(10).Visible = False
        銷售明細_dgv.Columns(11).Visible = False
        銷售明細_dgv.Columns(12).Visible = False
        銷售明細_dgv.Columns(13).Visible = False
        銷售明細_dgv.Columns(14).Visible = False
        銷售明細_dgv.Columns(15).Visible = False
        銷售明細_dgv.Columns(16).Visible = False
        銷售明細_dgv.Columns(17).Visible = False
        銷售明細_dgv.Columns(18).Visible = False
        銷售明細_dgv.Columns(19).Visible = False
        銷售明細_dgv.Columns(20).Visible = False
        銷售明細_dgv.Columns(21).FillWeight = 80
        銷售明細_dgv.Columns(22).FillWeight = 50
        銷售明細_dgv.Columns(23).Visible = False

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
        銷售明細_dgv.Columns("售價").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("庫存").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("庫存").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售明細_dgv.Columns("庫存").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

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

        齊套_lb.Text = "產品已備齊"


        ' AllowUserToAddRows is False, so Rows.Count covers only data rows, with no blank new-row
        ' placeholder.
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            ' When 含稅 is DBNull, 售價 keeps its loaded value. When 含稅 is True, 5% is added. For
            ' example, 數量 10 and 單價 20.5 give 205 without tax and 215.25 with tax, which the #,##0
            ' format shows as 215.
            If IsDBNull(銷售明細_dgv.Item("含稅", i).Value) Then
            ElseIf 銷售明細_dgv.Item("含稅", i).Value = False Then
                銷售明細_dgv.Item("售價", i).Value = 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value
            ElseIf 銷售明細_dgv.Item("含稅", i).Value = True Then
                銷售明細_dgv.Item("售價", i).Value = 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value * 1.05
            End If

            ' Stock comes from 有單庫存 when 採購流水 is filled in. Otherwise it comes from 無單庫存 when that
            ' is filled in, and otherwise it is 0. DBNull.ToString gives an empty string, so a
            ' null counts as empty here.
            If 銷售明細_dgv.Item("採購流水", i).Value.ToString <> "" Then
                銷售明細_dgv.Item("庫存", i).Value = 銷售明細_dgv.Item("有單庫存", i).Value
            ElseIf 銷售明細_dgv.Item("採購流水", i).Value.ToString = "" And 銷售明細_dgv.Item("無單庫存", i).Value.ToString <> "" Then
                銷售明細_dgv.Item("庫存", i).Value = 銷售明細_dgv.Item("無單庫存", i).Value
            ElseIf 銷售明細_dgv.Item("採購流水", i).Value.ToString = "" And 銷售明細_dgv.Item("無單庫存", i).Value.ToString = "" Then
                銷售明細_dgv.Item("庫存", i).Value = 0
            End If

            ' Val turns empty text into 0. With 庫存 3 and 數量 5, the row turns pink and the label
            ' switches to "產品未備齊". The label was reset to "產品已備齊" before the loop, so it keeps
            ' that text only if no row is short.
            If Val(銷售明細_dgv.Item("庫存", i).Value.ToString) < Val(銷售明細_dgv.Item("數量", i).Value.ToString) Then
                銷售明細_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                齊套_lb.Text = "產品未備齊"
            End If

            銷售明細_dgv.Item("項次", i).Value = i + 1
            銷售明細_dgv.Item("準備出貨", i).Value = False
        Next

    End Sub
    ''' <summary>
    ''' Loads the notes for the same order number, with 收入 and 支出 amount columns, and makes the grid
    ''' editable on entry.
    ''' </summary>
    Private Sub Set_清單5()

        銷售備註_dgv.DataSource = Nothing
        ds5.Clear()

        銷售備註_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售備註_dgv.ColumnHeadersHeight = 25
        銷售備註_dgv.AllowUserToAddRows = False
        銷售備註_dgv.RowTemplate.Height = 25

        PA2 = ""
        PA2 = 單號_tb.Text

        Call SQL_銷售備註表()

        da.Fill(ds5)

        銷售備註_dgv.DataSource = ds5.Tables(0)
        ' Columns 0 to 4 are set by position. Only columns 0 and 1 are locked, so the other
        ' columns stay editable.
        conn.Close()

        銷售備註_dgv.Columns(0).Visible = False
        銷售備註_dgv.Columns(1).FillWeight = 120
        銷售備註_dgv.Columns(2).FillWeight = 910
        銷售備註_dgv.Columns(3).FillWeight = 120
        銷售備註_dgv.Columns(4).FillWeight = 120

        銷售備註_dgv.Columns(0).ReadOnly = True
        銷售備註_dgv.Columns(1).ReadOnly = True

        銷售備註_dgv.Columns("收入").DefaultCellStyle.Format = "#,##0"
        銷售備註_dgv.Columns("支出").DefaultCellStyle.Format = "#,##0"
        銷售備註_dgv.Columns("收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("收入").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("支出").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Row numbers in 項次 follow the grid's current row order, starting at 1.
        For i = 0 To 銷售備註_dgv.Rows.Count - 1

            銷售備註_dgv.Item("項次", i).Value = i + 1

        Next

        銷售備註_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        ' Set_合記計算 runs last, after the notes grid has been bound and numbered.
        Call Set_合記計算()

    End Sub

End Class
