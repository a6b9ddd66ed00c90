' Six routines each refill one DataGridView from a database query and then format its number
' columns. Each one unbinds its grid, clears its own DataSet, sets the header and row heights,
' calls its own SQL_業績計算系統 routine, fills through the shared adapter da, binds the first table and
' closes the shared connection conn. Because da and conn are shared, these routines must run one
' after another and never overlap. Set_清單1 also replaces blank values in its summary table with
' zero.
Partial Public Class 業績獎金彙總表
    Inherits System.Windows.Forms.Form

    Friend WithEvents 彙總1_dgv As DataGridView
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 衍生運費_dgv As DataGridView
    Friend WithEvents 其他_dgv As DataGridView
    Friend WithEvents 外車車資_dgv As DataGridView
    Friend WithEvents 料號一_dgv As DataGridView
    Friend WithEvents 備註運費_dgv As DataGridView
    Friend WithEvents 下個月_bt As Button
    Friend WithEvents 上個月_bt As Button
    Friend WithEvents 中間日期_dtp As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents 彙總表_bt As Button
    Friend WithEvents 明細表_bt As Button
    Friend WithEvents 過度表_dgv As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents NUD1 As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 列印成EXCEL_bt As Button
    Friend WithEvents 未審核_lb As Label
    Friend WithEvents 業務_cb As ComboBox
    Friend WithEvents 重新計算_bt As Button

    ''' <summary>
    ''' Loads the main summary grid. Columns 1 to 6 must exist in the result, or the formatting and
    ''' zero-fill steps below fail.
    ''' </summary>
    Private Sub Set_清單1()
        彙總1_dgv.DataSource = Nothing
        ' The grid is unbound first, so clearing the rows does not update a grid that is still
        ' showing them.
        ds1.Clear()
        彙總1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總1_dgv.ColumnHeadersHeight = 25
        彙總1_dgv.AllowUserToAddRows = False
        彙總1_dgv.RowTemplate.Height = 25


        ' This call is placed before Fill because Fill uses the shared da, not a query of its own.
        SQL_業績計算系統.SQL_業績彙總1()
        da.Fill(ds1)
        彙總1_dgv.DataSource = ds1.Tables(0)
        ' The table stays bound after the connection closes, because Fill has already copied the
        ' rows into ds1.
        conn.Close()

        ' "#,##0" adds thousands separators and drops the decimals, so 1234567.4 shows as
        ' 1,234,567.
        For i = 1 To 5
            彙總1_dgv.Columns(i).DefaultCellStyle.Format = "#,##0"
            彙總1_dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' A database NULL arrives as DBNull, and its ToString is "". Each such cell in columns 1
        ' to 6 becomes 0, so it shows and sums as a number.
        For i = 0 To 彙總1_dgv.Rows.Count - 1

            If 彙總1_dgv.Rows(i).Cells(1).Value.ToString = "" Then
                彙總1_dgv.Rows(i).Cells(1).Value = 0
            End If

            If 彙總1_dgv.Rows(i).Cells(2).Value.ToString = "" Then
                彙總1_dgv.Rows(i).Cells(2).Value = 0
            End If

            If 彙總1_dgv.Rows(i).Cells(3).Value.ToString = "" Then
                彙總1_dgv.Rows(i).Cells(3).Value = 0
            End If

            If 彙總1_dgv.Rows(i).Cells(4).Value.ToString = "" Then
                彙總1_dgv.Rows(i).Cells(4).Value = 0
            End If

            If 彙總1_dgv.Rows(i).Cells(5).Value.ToString = "" Then
                彙總1_dgv.Rows(i).Cells(5).Value = 0
            End If


            If 彙總1_dgv.Rows(i).Cells(6).Value.ToString = "" Then
                彙總1_dgv.Rows(i).Cells(6).Value = 0
            End If

        Next

    End Sub
    ''' <summary>
    ''' Same steps as Set_清單1, but for ds2. Only column 1 is formatted, and blanks are left as they
    ''' are.
    ''' </summary>
    Private Sub Set_清單2()
        衍生運費_dgv.DataSource = Nothing
        ds2.Clear()
        衍生運費_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        衍生運費_dgv.ColumnHeadersHeight = 25
        衍生運費_dgv.AllowUserToAddRows = False
        衍生運費_dgv.RowTemplate.Height = 25


        SQL_業績計算系統.SQL_業績彙總2()
        da.Fill(ds2)

        衍生運費_dgv.DataSource = ds2.Tables(0)

        conn.Close()


        衍生運費_dgv.Columns(1).DefaultCellStyle.Format = "#,##0"
        衍生運費_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    ''' <summary>
    ''' This routine uses the unnumbered ds. Any other code that fills or clears ds will change what
    ''' this grid shows.
    ''' </summary>
    Private Sub Set_清單3()
        其他_dgv.DataSource = Nothing
        ds.Clear()
        其他_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        其他_dgv.ColumnHeadersHeight = 25
        其他_dgv.AllowUserToAddRows = False
        其他_dgv.RowTemplate.Height = 25


        SQL_業績計算系統.SQL_業績彙總3()
        da.Fill(ds)

        其他_dgv.DataSource = ds.Tables(0)

        conn.Close()


        其他_dgv.Columns(1).DefaultCellStyle.Format = "#,##0"
        其他_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    ''' <summary>
    ''' Same steps for ds3, with two amount columns (1 and 2) formatted as whole numbers.
    ''' </summary>
    Private Sub Set_清單4()
        外車車資_dgv.DataSource = Nothing
        ds3.Clear()
        外車車資_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        外車車資_dgv.ColumnHeadersHeight = 25
        外車車資_dgv.AllowUserToAddRows = False
        外車車資_dgv.RowTemplate.Height = 25

        SQL_業績計算系統.SQL_業績彙總4()
        da.Fill(ds3)

        外車車資_dgv.DataSource = ds3.Tables(0)

        conn.Close()


        外車車資_dgv.Columns(1).DefaultCellStyle.Format = "#,##0"
        外車車資_dgv.Columns(2).DefaultCellStyle.Format = "#,##0"
        外車車資_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        外車車資_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    ''' <summary>
    ''' Same steps for ds4. The result must have at least two columns, because column 1 is
    ''' formatted.
    ''' </summary>
    Private Sub Set_清單5()
        料號一_dgv.DataSource = Nothing
        ds4.Clear()
        料號一_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        料號一_dgv.ColumnHeadersHeight = 25
        料號一_dgv.AllowUserToAddRows = False
        料號一_dgv.RowTemplate.Height = 25
        SQL_業績計算系統.SQL_業績彙總5()
        da.Fill(ds4)

        料號一_dgv.DataSource = ds4.Tables(0)

        conn.Close()


        料號一_dgv.Columns(1).DefaultCellStyle.Format = "#,##0"
        料號一_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    ''' <summary>
    ''' Same steps for ds5, with only column 1 formatted.
    ''' </summary>
    Private Sub Set_清單6()
        備註運費_dgv.DataSource = Nothing
        ds5.Clear()
        備註運費_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        備註運費_dgv.ColumnHeadersHeight = 25
        備註運費_dgv.AllowUserToAddRows = False
        備註運費_dgv.RowTemplate.Height = 25
        SQL_業績計算系統.SQL_業績彙總6()
        da.Fill(ds5)

        備註運費_dgv.DataSource = ds5.Tables(0)

        ' The connection is closed here, as in the other routines, so the next refill finds it
        ' closed.
        conn.Close()


        備註運費_dgv.Columns(1).DefaultCellStyle.Format = "#,##0"
        備註運費_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

End Class
