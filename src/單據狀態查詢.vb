''' <summary>
''' Shows a salesperson's sales documents with a derived status and row colour. For a chosen
''' document it also shows its detail lines, purchase list and storage movements in three more
''' grids. On load, and whenever 業務_cb changes, only 銷售單據_dgv is refilled. A click on one of its
''' rows copies 單號 into 單號_tb and refills the other three grids, always starting with Set_清單4. The
''' three spacing checkboxes act as one exclusive choice whose row height takes effect on those
''' three grids when they are next refilled. Every Set_ routine relies on shared module-level state:
''' it sets a parameter such as PA19 or PA2, calls an SQL_ routine, fills from the shared da and
''' then closes the shared conn.
''' </summary>
Public Class 單據狀態查詢
    ''' <summary>
    ''' Each DataSet backs one grid and lives as long as the form: ds1 for 銷售單據_dgv, ds2 for
    ''' 採購清單_dgv, ds3 for 明細表_dgv and ds4 for 銷售明細_dgv. Each Set_ routine clears its own DataSet
    ''' before the next Fill, so rows from an earlier query do not pile up.
    ''' </summary>
    Dim ds1 As New DataSet
    Dim ds2 As New DataSet
    Dim ds3 As New DataSet
    Dim ds4 As New DataSet

    ''' <summary>
    ''' Refills the sales document grid, then rewrites each row's 銷售審核 and 單據狀態 cells and paints its
    ''' row colour. It finishes by writing the row count to 資料筆數_tb.
    ''' </summary>
    Private Sub Set_清單1()
        銷售單據_dgv.DataSource = Nothing
        ' The grid is unbound before the DataSet is cleared, so it never shows a table that is
        ' being emptied. Clear keeps the table, and the next Fill puts rows back into Tables(0).
        ds1.Clear()
        銷售單據_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing         '可自行縮放行
        銷售單據_dgv.ColumnHeadersHeight = 40                                                           '指定行高
        銷售單據_dgv.AllowUserToAddRows = False                                                         '隱藏最後一行新增的預設行
        銷售單據_dgv.RowTemplate.Height = 25
        ' PA19 must hold the current 業務_cb text before the SQL_ call runs, because the fill below
        ' uses whatever that call prepares on da.
        PA19 = 業務_cb.Text
        SQL_單據狀態查詢_銷售控制表()
        ' Fill reads through the shared da and conn, so the SQL_ call just above has to run first.
        da.Fill(ds1)
        銷售單據_dgv.DataSource = ds1.Tables(0)
        ' The connection is closed once the rows are in ds1. From here on, the grid reads only the
        ' in-memory table.
        conn.Close()

        銷售單據_dgv.Columns(0).Visible = False
        銷售單據_dgv.Columns(1).FillWeight = 70
        銷售單據_dgv.Columns(2).FillWeight = 155
        銷售單據_dgv.Columns(3).Visible = False
        銷售單據_dgv.Columns(4).FillWeight = 80
        銷售單據_dgv.Columns(5).FillWeight = 55
        銷售單據_dgv.Columns(6).FillWeight = 55
        銷售單據_dgv.Columns(7).FillWeight = 55
        銷售單據_dgv.Columns(8).FillWeight = 55
        銷售單據_dgv.Columns(9).FillWeight = 80

        ' First pass per row: normalise the review text, replace null flags, then derive status
        ' and colour. A 銷售審核 value whose first two characters are 作廢 becomes exactly 作廢, any other
        ' non-empty value becomes 已審, and an empty or DBNull value (DBNull.ToString gives "")
        ' stays empty.
        Dim j As Integer
        For j = 0 To 銷售單據_dgv.Rows.Count - 1
            If Microsoft.VisualBasic.Left(銷售單據_dgv.Item("銷售審核", j).Value.ToString, 2) = "作廢" Then
                銷售單據_dgv.Item("銷售審核", j).Value = "作廢"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString <> "" Then
                銷售單據_dgv.Item("銷售審核", j).Value = "已審"
            End If
            ' A null flag is replaced by False so that the True/False comparisons in the status
            ' and colour chains below always compare a Boolean. These three lines must stay ahead
            ' of those chains.
            If IsDBNull(銷售單據_dgv.Item("轉採購", j).Value) Then 銷售單據_dgv.Item("轉採購", j).Value = False          '若為Null則顯示為0
            If IsDBNull(銷售單據_dgv.Item("已入庫", j).Value) Then 銷售單據_dgv.Item("已入庫", j).Value = False          '若為Null則顯示為0
            If IsDBNull(銷售單據_dgv.Item("已出貨", j).Value) Then 銷售單據_dgv.Item("已出貨", j).Value = False          '若為Null則顯示為0

            ' Maps the normalised review value plus the flags (轉採購, 已入庫, 已出貨) to a status. 作廢
            ' gives 銷售單作廢 and empty gives 銷售單已開. 已審 with F,F,F gives 銷售單已審, T,F,F gives 銷售轉採購,
            ' T,F,T gives 無訂製品單, T,T,F gives 物料已入庫 and T,T,T gives 物料已出貨. Any other combination,
            ' for example F,T,F, falls through to 資料異常.
            If 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "作廢" Then
                銷售單據_dgv.Item("單據狀態", j).Value = "銷售單作廢"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "" Then
                銷售單據_dgv.Item("單據狀態", j).Value = "銷售單已開"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = False And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Item("單據狀態", j).Value = "銷售單已審"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Item("單據狀態", j).Value = "銷售轉採購"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = True Then
                銷售單據_dgv.Item("單據狀態", j).Value = "無訂製品單"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = True And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Item("單據狀態", j).Value = "物料已入庫"
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = True And 銷售單據_dgv.Item("已出貨", j).Value = True Then
                銷售單據_dgv.Item("單據狀態", j).Value = "物料已出貨"
            Else
                銷售單據_dgv.Item("單據狀態", j).Value = "資料異常"
            End If

            ' Colour follows the same combinations as the status: red for 作廢, light goldenrod for
            ' plain 已審, cyan for 轉採購, green for T,F,T, salmon for T,T,F, gray for T,T,T and white
            ' for empty. An unlisted 已審 combination, for example F,T,T, ends up red like a void
            ' document.
            If 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "作廢" Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.Red
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = False And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightCyan
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = True Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = True And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightSalmon
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = True And 銷售單據_dgv.Item("已出貨", j).Value = True Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightGray
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "" Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.White
            Else
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.Red
            End If
        Next

        資料筆數_tb.Text = 銷售單據_dgv.Rows.Count

    End Sub

    ''' <summary>
    ''' Refills the detail-line grid for the document number in 單號_tb. It computes each line's 售價
    ''' and 項次, and counts the lines stored under 工廠品.
    ''' </summary>
    Private Sub Set_清單4()
        銷售明細_dgv.DataSource = Nothing
        ds4.Clear()
        銷售明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing         '可自行縮放行
        銷售明細_dgv.ColumnHeadersHeight = 40                                                           '指定行高
        銷售明細_dgv.AllowUserToAddRows = False                                                         '隱藏最後一行新增的預設行

        ' Only one of the three exact checkbox combinations changes the height: 95 for 大間距, 60 for
        ' 中間距, 25 for 小間距. With none or several boxes checked, RowTemplate.Height keeps its
        ' previous value. It is set before binding because the template only affects rows created
        ' afterwards.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then                   '間距設定
            銷售明細_dgv.RowTemplate.Height = 95                                                         '指定行高
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then                '間距設定
            銷售明細_dgv.RowTemplate.Height = 60                                                         '指定行高
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then                '間距設定
            銷售明細_dgv.RowTemplate.Height = 25                                                         '指定行高
        End If

        ' PA2 is loaded from 單號_tb just before the query call, so each refill uses the number
        ' currently in the box. If no row has been clicked yet, the box may still be empty.
        PA2 = ""
        PA2 = 單號_tb.Text
        SQL_單據狀態查詢_銷售明細表()
        da.Fill(ds4)
        銷售明細_dgv.DataSource = ds4.Tables(0)
        conn.Close()

        銷售明細_dgv.Columns(0).Visible = False
        銷售明細_dgv.Columns(1).FillWeight = 40
        銷售明細_dgv.Columns(2).FillWeight = 110
        銷售明細_dgv.Columns(3).FillWeight = 200
        銷售明細_dgv.Columns(4).FillWeight = 120
        銷售明細_dgv.Columns(5).FillWeight = 120
        銷售明細_dgv.Columns(6).FillWeight = 120
        銷售明細_dgv.Columns(7).FillWeight = 190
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
        銷售明細_dgv.Columns(18).FillWeight = 50

        銷售明細_dgv.Columns(1).ReadOnly = True
        銷售明細_dgv.Columns(2).ReadOnly = True
        銷售明細_dgv.Columns(3).ReadOnly = True
        銷售明細_dgv.Columns(4).ReadOnly = True
        銷售明細_dgv.Columns(5).ReadOnly = True
        銷售明細_dgv.Columns(6).ReadOnly = True
        銷售明細_dgv.Columns(8).ReadOnly = True
        銷售明細_dgv.Columns(12).ReadOnly = True
        銷售明細_dgv.Columns(13).ReadOnly = True

        '數字顯示為3位數,對點右方位數做四捨五入
        銷售明細_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0"
        銷售明細_dgv.Columns("單價").DefaultCellStyle.Format = "#,##0.0"
        銷售明細_dgv.Columns("售價").DefaultCellStyle.Format = "#,##0"

        '選取物件上之數字置中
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

        ' factory_qty starts at 0 on every call because it is a local Integer. It counts rows
        ' whose 倉名 is exactly 工廠品 and ends up in 資料筆數4_tb.
        Dim j As Integer
        Dim factory_qty As Integer
        ' 售價 is recomputed on the grid, and only in the bound table: quantity times unit price,
        ' times 1.05 when 含稅 is True. For example, 3 × 100.0 gives 300, or 315 when taxed. 項次 is
        ' the 1-based row position.
        For j = 0 To 銷售明細_dgv.Rows.Count - 1

            If 銷售明細_dgv.Item("含稅", j).Value = False Then
                銷售明細_dgv.Item("售價", j).Value = 銷售明細_dgv.Item("數量", j).Value * 銷售明細_dgv.Item("單價", j).Value
            ElseIf 銷售明細_dgv.Item("含稅", j).Value = True Then
                銷售明細_dgv.Item("售價", j).Value = 銷售明細_dgv.Item("數量", j).Value * 銷售明細_dgv.Item("單價", j).Value * 1.05
            End If

            銷售明細_dgv.Item("項次", j).Value = j + 1
            If 銷售明細_dgv.Item("倉名", j).Value.ToString = "工廠品" Then
                factory_qty = factory_qty + 1
            End If

        Next

        資料筆數4_tb.Text = factory_qty
        資料筆數2_tb.Text = 銷售明細_dgv.Rows.Count

    End Sub


    ''' <summary>
    ''' Refills the purchase grid and writes its row count to 資料筆數1_tb. It sets no parameter itself
    ''' and is only called right after Set_清單4.
    ''' </summary>
    Private Sub Set_清單2()
        採購清單_dgv.DataSource = Nothing
        ds2.Clear()
        採購清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing         '可自行縮放行
        採購清單_dgv.ColumnHeadersHeight = 40                                                           '指定行高
        採購清單_dgv.AllowUserToAddRows = False                                                         '隱藏最後一行新增的預設行

        ' Same exclusive spacing rule as in Set_清單4: 95, 60 or 25 for exactly one checked box,
        ' otherwise the previous height is kept.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then                   '間距設定
            採購清單_dgv.RowTemplate.Height = 95                                                         '指定行高
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then                '間距設定
            採購清單_dgv.RowTemplate.Height = 60                                                         '指定行高
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then                '間距設定
            採購清單_dgv.RowTemplate.Height = 25                                                         '指定行高
        End If

        ' The SQL_ call has to come before Fill, since Fill uses the shared da as that call leaves
        ' it.
        SQL_單據狀態查詢_採購控制表()
        da.Fill(ds2)
        採購清單_dgv.DataSource = ds2.Tables(0)
        conn.Close()

        採購清單_dgv.Columns(0).Visible = False
        採購清單_dgv.Columns(1).Visible = False
        採購清單_dgv.Columns(2).Visible = False
        採購清單_dgv.Columns(3).FillWeight = 80
        採購清單_dgv.Columns(4).FillWeight = 80
        採購清單_dgv.Columns(5).FillWeight = 200
        採購清單_dgv.Columns(6).Visible = False
        採購清單_dgv.Columns(7).FillWeight = 100
        採購清單_dgv.Columns(8).Visible = False
        採購清單_dgv.Columns(9).FillWeight = 160
        採購清單_dgv.Columns(10).Visible = False
        採購清單_dgv.Columns(11).FillWeight = 95
        採購清單_dgv.Columns(12).FillWeight = 145
        採購清單_dgv.Columns(13).Visible = False
        採購清單_dgv.Columns(14).FillWeight = 45
        採購清單_dgv.Columns(15).Visible = False
        採購清單_dgv.Columns(16).Visible = False
        採購清單_dgv.Columns(17).Visible = False
        採購清單_dgv.Columns(18).Visible = False
        採購清單_dgv.Columns(19).Visible = False
        採購清單_dgv.Columns(20).Visible = False
        採購清單_dgv.Columns(21).FillWeight = 50
        採購清單_dgv.Columns(22).FillWeight = 50
        採購清單_dgv.Columns(23).FillWeight = 100


        '數字顯示為3位數,對點右方位數做四捨五入
        採購清單_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"


        '選取物件上之數字置中
        採購清單_dgv.Columns("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        資料筆數1_tb.Text = 採購清單_dgv.Rows.Count

    End Sub

    ''' <summary>
    ''' Refills the storage movement grid, formats the 入庫 and 出庫 columns, locks the first nine
    ''' columns and writes the row count to 資料筆數3_tb.
    ''' </summary>
    Private Sub Set_清單3()
        明細表_dgv.DataSource = Nothing
        ds3.Clear()
        明細表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing         '可自行縮放行
        明細表_dgv.ColumnHeadersHeight = 40                                                           '指定行高
        明細表_dgv.AllowUserToAddRows = False                                                         '隱藏最後一行新增的預設行

        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then                   '間距設定
            明細表_dgv.RowTemplate.Height = 95                                                         '指定行高
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then                '間距設定
            明細表_dgv.RowTemplate.Height = 60                                                         '指定行高
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then                '間距設定
            明細表_dgv.RowTemplate.Height = 25                                                         '指定行高
        End If

        ' As in the other lists, the query call prepares da, Fill loads ds3, and the shared conn
        ' is closed right after.
        SQL_單據狀態查詢_倉儲明細()
        da.Fill(ds3)
        明細表_dgv.DataSource = ds3.Tables(0)
        conn.Close()

        明細表_dgv.Columns(0).Visible = False
        明細表_dgv.Columns(1).Visible = False
        明細表_dgv.Columns(2).FillWeight = 80
        明細表_dgv.Columns(3).FillWeight = 220
        明細表_dgv.Columns(4).FillWeight = 70
        明細表_dgv.Columns(5).FillWeight = 130
        明細表_dgv.Columns(6).FillWeight = 70
        明細表_dgv.Columns(7).FillWeight = 220
        明細表_dgv.Columns(8).FillWeight = 100
        明細表_dgv.Columns(9).FillWeight = 70
        明細表_dgv.Columns(10).FillWeight = 70
        明細表_dgv.Columns(11).FillWeight = 80



        '數字顯示為3位數,對點右方位數做四捨五入
        明細表_dgv.Columns("入庫").DefaultCellStyle.Format = "#,##0"
        明細表_dgv.Columns("出庫").DefaultCellStyle.Format = "#,##0"

        '選取物件上之數字置中
        明細表_dgv.Columns("入庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細表_dgv.Columns("入庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細表_dgv.Columns("出庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細表_dgv.Columns("出庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        明細表_dgv.Columns(0).ReadOnly = True
        明細表_dgv.Columns(1).ReadOnly = True
        明細表_dgv.Columns(2).ReadOnly = True
        明細表_dgv.Columns(3).ReadOnly = True
        明細表_dgv.Columns(4).ReadOnly = True
        明細表_dgv.Columns(5).ReadOnly = True
        明細表_dgv.Columns(6).ReadOnly = True
        明細表_dgv.Columns(7).ReadOnly = True
        明細表_dgv.Columns(8).ReadOnly = True

        資料筆數3_tb.Text = 明細表_dgv.Rows.Count

    End Sub

    ''' <summary>
    ''' Opens the form as a maximized MDI child of YD_ERP_SYS and picks medium spacing. It then
    ''' loads only the sales document list.
    ''' </summary>
    Private Sub 單據狀態查詢_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Assigning MdiParent places this form inside the YD_ERP_SYS window, which must already
        ' exist.
        MdiParent = YD_ERP_SYS
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        中間距_ch.Checked = True

        業務_cb.Text = 業務號碼

        ' Setting 中間距_ch.Checked in code does not raise Click, which is the only event the spacing
        ' handlers listen to. So the three detail grids stay empty until a row is clicked.
        Set_清單1()
    End Sub

    ''' <summary>
    ''' Loads the detail grids for the clicked document.
    ''' </summary>
    Private Sub 銷售單據_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售單據_dgv.CellClick
        ' A click on the column header row gives RowIndex -1 and is ignored.
        If e.RowIndex = -1 Then Exit Sub
        單號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value

        ' Set_清單4 runs first because it copies 單號_tb into PA2. Set_清單2 and Set_清單3 are only ever
        ' called after it.
        Set_清單4()
        Set_清單2()     '採購
        Set_清單3()     '出庫

    End Sub

    ''' <summary>
    ''' On every row paint, every row's colour is reapplied from the already normalised values. Then
    ''' a 2-pixel blue line is drawn under the painted row when the next row has a different 單號, so
    ''' rows of one document appear grouped.
    ''' </summary>
    Private Sub 銷售單據_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 銷售單據_dgv.RowPostPaint

        Dim j As Integer
        ' Uses the same combination table as the colouring step in Set_清單1. Because it reads the
        ' normalised 銷售審核 text, it gives the same colours.
        For j = 0 To 銷售單據_dgv.Rows.Count - 1
            If 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "作廢" Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.Red
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = False And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightCyan
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = False And 銷售單據_dgv.Item("已出貨", j).Value = True Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = True And 銷售單據_dgv.Item("已出貨", j).Value = False Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightSalmon
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "已審" And 銷售單據_dgv.Item("轉採購", j).Value = True And 銷售單據_dgv.Item("已入庫", j).Value = True And 銷售單據_dgv.Item("已出貨", j).Value = True Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightGray
            ElseIf 銷售單據_dgv.Item("銷售審核", j).Value.ToString = "" Then
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.White
            Else
                銷售單據_dgv.Rows(j).DefaultCellStyle.BackColor = Color.Red
            End If
        Next

        ' The Using block disposes the pen on every exit path, including the early Exit Sub for
        ' the last row.
        Using p As New Pen(Color.Blue, 2)

        ' The last row has no next row to compare with, so it gets no separator. This also keeps
        ' e.RowIndex + 1 within range.
        If e.RowIndex = 銷售單據_dgv.Rows.Count - 1 Then Exit Sub

        If 銷售單據_dgv.Item("單號", e.RowIndex).Value.ToString() <> 銷售單據_dgv.Item("單號", e.RowIndex + 1).Value.ToString() Then
            ' The line starts just after the row headers when they are visible, and at x = 0
            ' otherwise.
            Dim borderWidth As Integer = CInt(IIf(銷售單據_dgv.RowHeadersVisible, 銷售單據_dgv.RowHeadersWidth, 0))
            ' Bottom is the row's last pixel line; for example, Top 100 with Height 25 gives 124.
            Dim bottom As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The right end follows horizontal scrolling: for example, a header width of 41 plus
            ' 800 of visible columns, scrolled by 50, ends at 791.
            Dim right As Integer = borderWidth + 銷售單據_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 銷售單據_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(p, borderWidth, bottom, right, bottom)
        Else
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Changing the salesperson refills only the document list. The three detail grids keep the
    ''' previous document's data until another row is clicked.
    ''' </summary>
    Private Sub 業務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務_cb.SelectedIndexChanged
        Set_清單1()
    End Sub

    ''' <summary>
    ''' Tied to Click rather than CheckedChanged. Forcing all three boxes makes the choice
    ''' exclusive, and a click on the already checked box leaves it checked. The three detail grids
    ''' are then refilled so the new row height is applied, using whatever number 單號_tb holds.
    ''' </summary>
    Private Sub 小間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距_ch.Click
        小間距_ch.Checked = True
        中間距_ch.Checked = False
        大間距_ch.Checked = False

        Set_清單4()
        Set_清單2()     '採購
        Set_清單3()     '出庫

    End Sub

    ''' <summary>
    ''' Same exclusive selection for medium spacing (height 60), followed by the same refill of the
    ''' three detail grids.
    ''' </summary>
    Private Sub 中間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = True
        大間距_ch.Checked = False

        Set_清單4()
        Set_清單2()     '採購
        Set_清單3()     '出庫

    End Sub

    ''' <summary>
    ''' Same exclusive selection for large spacing (height 95), followed by the same refill of the
    ''' three detail grids.
    ''' </summary>
    Private Sub 大間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = False
        大間距_ch.Checked = True

        Set_清單4()
        Set_清單2()     '採購
        Set_清單3()     '出庫

    End Sub


End Class
