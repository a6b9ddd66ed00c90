' A Windows Forms screen lists income and expense vouchers for a chosen date range in several
' grids and totals the detail rows per currency. Each Set_ routine follows the same pattern:
' unbind its grid, clear its DataSet, call a query routine in SQL_財務系統管理, fill from the shared
' adapter da, rebind to the first table, close conn, then lay out columns by position. Three
' routines build the shared filter text SQL2 from the tax checkboxes before their query call. The
' grid mouse handlers share the flag 已超出 and write a running sum of selected cells to the parent
' window's status label.
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Management
Imports System.Security.Permissions
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the date summary grid; its first column gets fill weight 100.
    ''' </summary>
    Private Sub Set_清單()

        日期彙總_dgv.DataSource = Nothing
        ds3.Clear()
        日期彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        日期彙總_dgv.ColumnHeadersHeight = 25
        日期彙總_dgv.AllowUserToAddRows = False
        日期彙總_dgv.RowTemplate.Height = 25
        ' da.Fill comes straight after this call, and the grid binds to ds3.Tables(0), so the call
        ' must leave at least one table in the result or the binding line fails.
        SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢清單純日期()
        da.Fill(ds3)

        日期彙總_dgv.DataSource = ds3.Tables(0)
        conn.Close()


        日期彙總_dgv.Columns(0).FillWeight = 100

    End Sub
    ''' <summary>
    ''' Loads the voucher grid. Columns 1, 3, 5 and 6 are hidden here, but 單據彙總_dgv_CellClick still
    ''' reads them by index, so changing the query's column order breaks both places.
    ''' </summary>
    Private Sub Set_清單1()

        單據彙總_dgv.DataSource = Nothing
        ds1.Clear()
        單據彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        單據彙總_dgv.ColumnHeadersHeight = 25
        單據彙總_dgv.AllowUserToAddRows = False

        SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢清單()
        da.Fill(ds1)

        單據彙總_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        單據彙總_dgv.RowTemplate.Height = 25
        單據彙總_dgv.Columns(0).FillWeight = 160
        單據彙總_dgv.Columns(1).Visible = False
        單據彙總_dgv.Columns(2).FillWeight = 100
        單據彙總_dgv.Columns(3).Visible = False
        單據彙總_dgv.Columns(4).FillWeight = 100
        單據彙總_dgv.Columns(5).Visible = False
        單據彙總_dgv.Columns(6).Visible = False
    End Sub
    ''' <summary>
    ''' Loads the financial summary grid. Columns 4 to 7 hold amounts: they are formatted with
    ''' thousands separators, right-aligned and read-only, and they are the only columns
    ''' 財務彙總_dgv_MouseUp will total.
    ''' </summary>
    Private Sub Set_清單2()

        財務彙總_dgv.DataSource = Nothing
        ds2.Clear()
        財務彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        財務彙總_dgv.ColumnHeadersHeight = 25
        財務彙總_dgv.AllowUserToAddRows = False

        財務彙總_dgv.RowTemplate.Height = 30

        '0-1-2
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            ' Only three exact checkbox states set SQL2: all, tax-included only, or non-tax only.
            ' Non-tax also matches rows whose 含稅 is NULL. In any other combination SQL2 keeps the
            ' value from the previous call.
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳.含稅 = 0 OR 公帳流水帳.含稅 IS NULL)"
        End If

        SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢清單2()
        da.Fill(ds2)

        財務彙總_dgv.DataSource = ds2.Tables(0)
        conn.Close()


        財務彙總_dgv.Columns(0).Visible = False
        財務彙總_dgv.Columns(1).FillWeight = 140
        財務彙總_dgv.Columns(2).FillWeight = 140
        財務彙總_dgv.Columns(3).FillWeight = 140
        財務彙總_dgv.Columns(4).FillWeight = 100
        財務彙總_dgv.Columns(5).FillWeight = 100
        財務彙總_dgv.Columns(6).FillWeight = 100
        財務彙總_dgv.Columns(7).FillWeight = 100
        財務彙總_dgv.Columns(8).FillWeight = 100
        財務彙總_dgv.Columns(9).FillWeight = 100
        ' Columns 8 and 9 are shown only when 彙總匯率_ch is ticked; their fill weights are set either
        ' way.
        If 彙總匯率_ch.Checked = False Then
            財務彙總_dgv.Columns(8).Visible = False
            財務彙總_dgv.Columns(9).Visible = False
        ElseIf 彙總匯率_ch.Checked = True Then
            財務彙總_dgv.Columns(8).Visible = True
            財務彙總_dgv.Columns(9).Visible = True
        End If


        財務彙總_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        財務彙總_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        財務彙總_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        財務彙總_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"

        財務彙總_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        財務彙總_dgv.Columns(0).ReadOnly = True
        財務彙總_dgv.Columns(1).ReadOnly = True
        財務彙總_dgv.Columns(2).ReadOnly = True
        財務彙總_dgv.Columns(3).ReadOnly = True

        財務彙總_dgv.Columns(4).ReadOnly = True
        財務彙總_dgv.Columns(5).ReadOnly = True
        財務彙總_dgv.Columns(6).ReadOnly = True
        財務彙總_dgv.Columns(7).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Loads the per-day variant of the summary into 財務彙總_天_dgv. It uses the same SQL2 filter,
    ''' column layout and rate-column toggle as Set_清單2. The Load handler hides this grid at start.
    ''' </summary>
    Private Sub Set_清單3()

        財務彙總_天_dgv.DataSource = Nothing
        ds4.Clear()
        財務彙總_天_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        財務彙總_天_dgv.ColumnHeadersHeight = 25
        財務彙總_天_dgv.AllowUserToAddRows = False

        財務彙總_天_dgv.RowTemplate.Height = 30

        '0-1-2
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳.含稅 = 0 OR 公帳流水帳.含稅 IS NULL)"
        End If

        SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢清單3()
        da.Fill(ds4)

        財務彙總_天_dgv.DataSource = ds4.Tables(0)
        conn.Close()


        財務彙總_天_dgv.Columns(0).Visible = False
        財務彙總_天_dgv.Columns(1).FillWeight = 140
        財務彙總_天_dgv.Columns(2).FillWeight = 140
        財務彙總_天_dgv.Columns(3).FillWeight = 140
        財務彙總_天_dgv.Columns(4).FillWeight = 100
        財務彙總_天_dgv.Columns(5).FillWeight = 100
        財務彙總_天_dgv.Columns(6).FillWeight = 100
        財務彙總_天_dgv.Columns(7).FillWeight = 100
        財務彙總_天_dgv.Columns(8).FillWeight = 100
        財務彙總_天_dgv.Columns(9).FillWeight = 100
        If 彙總匯率_ch.Checked = False Then
            財務彙總_天_dgv.Columns(8).Visible = False
            財務彙總_天_dgv.Columns(9).Visible = False
        ElseIf 彙總匯率_ch.Checked = True Then
            財務彙總_天_dgv.Columns(8).Visible = True
            財務彙總_天_dgv.Columns(9).Visible = True
        End If


        財務彙總_天_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        財務彙總_天_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        財務彙總_天_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        財務彙總_天_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"

        財務彙總_天_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_天_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_天_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_天_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        財務彙總_天_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        財務彙總_天_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_天_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_天_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        財務彙總_天_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        財務彙總_天_dgv.Columns(0).ReadOnly = True
        財務彙總_天_dgv.Columns(1).ReadOnly = True
        財務彙總_天_dgv.Columns(2).ReadOnly = True
        財務彙總_天_dgv.Columns(3).ReadOnly = True

        財務彙總_天_dgv.Columns(4).ReadOnly = True
        財務彙總_天_dgv.Columns(5).ReadOnly = True
        財務彙總_天_dgv.Columns(6).ReadOnly = True
        財務彙總_天_dgv.Columns(7).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Loads the detail lines for the current filters, lays out columns 0 to 12, and then
    ''' recomputes the TWD and RMB totals shown in the text boxes below the grid.
    ''' </summary>
    Private Sub Set_費用清單()

        明細_dgv.DataSource = Nothing
        ds.Clear()
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        明細_dgv.AllowUserToAddRows = False

        明細_dgv.RowTemplate.Height = 30

        '0-1-2
        If 全部_ch.Checked = True And 含稅_ch.Checked = False And 非稅_ch.Checked = False Then
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = True And 非稅_ch.Checked = False Then
            SQL2 = " AND (公帳流水帳.含稅 = 1)"
        ElseIf 全部_ch.Checked = False And 含稅_ch.Checked = False And 非稅_ch.Checked = True Then
            SQL2 = " AND (公帳流水帳.含稅 = 0 OR 公帳流水帳.含稅 IS NULL)"
        End If
        ' SQL2 has to be settled before this call, because the call follows straight after the
        ' checkbox branch.
        SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢費用清單()
        da.Fill(ds)

        明細_dgv.DataSource = ds.Tables(0)
        conn.Close()

        明細_dgv.Columns(0).FillWeight = 250
        明細_dgv.Columns(1).Visible = False
        明細_dgv.Columns(2).FillWeight = 250
        明細_dgv.Columns(3).FillWeight = 400

        明細_dgv.Columns(4).FillWeight = 140
        明細_dgv.Columns(5).FillWeight = 140
        明細_dgv.Columns(6).FillWeight = 140
        明細_dgv.Columns(7).FillWeight = 140
        明細_dgv.Columns(8).FillWeight = 140
        明細_dgv.Columns(9).FillWeight = 140
        明細_dgv.Columns(10).FillWeight = 140
        明細_dgv.Columns(11).Visible = False
        明細_dgv.Columns(12).Visible = False

        If 彙總匯率_ch.Checked = False Then
            明細_dgv.Columns(9).Visible = False
            明細_dgv.Columns(10).Visible = False
        ElseIf 彙總匯率_ch.Checked = True Then
            明細_dgv.Columns(9).Visible = True
            明細_dgv.Columns(10).Visible = True
        End If

        明細_dgv.Columns(1).ReadOnly = True
        明細_dgv.Columns(2).ReadOnly = True
        明細_dgv.Columns(9).ReadOnly = True
        明細_dgv.Columns(10).ReadOnly = True

        明細_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"

        明細_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        明細_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        明細_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        明細_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        明細_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        明細_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        明細_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        台幣現金_tb.Text = "0"
        台幣支出_tb.Text = "0"
        台幣現金餘額_tb.Text = "0"
        台幣零用金_tb.Text = "0"
        台幣支票_tb.Text = "0"

        人民幣零用金_tb.Text = "0"
        人民幣支票_tb.Text = "0"
        人民幣現金_tb.Text = "0"
        人民幣支出_tb.Text = "0"
        人民幣現金餘額_tb.Text = "0"

        ' AllowUserToAddRows is False, so Rows.Count has no blank new-row entry and every row seen
        ' here is bound data. The totals stay as plain numbers until the balance is worked out.
        ' Formatting comes last because Val stops at the first comma, so Val("1,200") gives 1.
        ' Example: TWD rows with 零用金 1000, 現金 500 and 支出 300 give a balance of 1000 + 500 − 300 =
        ' 1200, shown as "1,200".
        For i = 0 To 明細_dgv.Rows.Count - 1
            If 明細_dgv.Rows(i).Cells("幣別").Value = "台幣現金" Then

                台幣現金_tb.Text = Val(台幣現金_tb.Text) + 明細_dgv.Rows(i).Cells("現金").Value
                台幣支出_tb.Text = Val(台幣支出_tb.Text) + 明細_dgv.Rows(i).Cells("支出").Value
                台幣零用金_tb.Text = Val(台幣零用金_tb.Text) + 明細_dgv.Rows(i).Cells("零用金").Value
                台幣支票_tb.Text = Val(台幣支票_tb.Text) + 明細_dgv.Rows(i).Cells("支票").Value
            End If
            ' Only rows whose 幣別 is exactly "台幣現金" or "人民幣現金" are counted. Rows with any other 幣別
            ' value add to neither set of totals.
            If 明細_dgv.Rows(i).Cells("幣別").Value = "人民幣現金" Then

                人民幣現金_tb.Text = Val(人民幣現金_tb.Text) + 明細_dgv.Rows(i).Cells("現金").Value
                人民幣支出_tb.Text = Val(人民幣支出_tb.Text) + 明細_dgv.Rows(i).Cells("支出").Value
                人民幣零用金_tb.Text = Val(人民幣零用金_tb.Text) + 明細_dgv.Rows(i).Cells("零用金").Value
                人民幣支票_tb.Text = Val(人民幣支票_tb.Text) + 明細_dgv.Rows(i).Cells("支票").Value

            End If
        Next
        台幣現金餘額_tb.Text = Val(台幣零用金_tb.Text) + Val(台幣現金_tb.Text) - Val(台幣支出_tb.Text)
        人民幣現金餘額_tb.Text = Val(人民幣零用金_tb.Text) + Val(人民幣現金_tb.Text) - Val(人民幣支出_tb.Text)
        台幣現金_tb.Text = Format(Val(台幣現金_tb.Text), "#,##0")
        台幣支出_tb.Text = Format(Val(台幣支出_tb.Text), "#,##0")
        台幣現金餘額_tb.Text = Format(Val(台幣現金餘額_tb.Text), "#,##0")
        台幣零用金_tb.Text = Format(Val(台幣零用金_tb.Text), "#,##0")
        台幣支票_tb.Text = Format(Val(台幣支票_tb.Text), "#,##0")
        人民幣零用金_tb.Text = Format(Val(人民幣零用金_tb.Text), "#,##0")
        人民幣支票_tb.Text = Format(Val(人民幣支票_tb.Text), "#,##0")
        人民幣現金_tb.Text = Format(Val(人民幣現金_tb.Text), "#,##0")
        人民幣支出_tb.Text = Format(Val(人民幣支出_tb.Text), "#,##0")
        人民幣現金餘額_tb.Text = Format(Val(人民幣現金餘額_tb.Text), "#,##0")


    End Sub
    ''' <summary>
    ''' Snaps the two date pickers to whole periods. The first eight characters of "yyyy/MM/dd" are
    ''' "yyyy/MM/", so appending a day number picks that day in the picker's own month.
    ''' </summary>
    Private Sub 日期格式()
        '當為會計統計月時 滾到前一個月26天 當為月份的時候，滾到當月的一號因為在新增的時後已經多滾到下一個月了所以結束日-1變成當月
        If 會計月_ch.Checked = True Then
            ' Accounting month: the start becomes the 26th of the month before its own month. For
            ' example, a start on day 10 of month M becomes the 1st of M, then the 1st of M−1,
            ' then the 26th of M−1. The 1st is taken before AddMonths(-1) so the day is always
            ' valid in the earlier month.
            DTP = Strings.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
            開始日期_dtp.Value = DTP
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(-1)
            DTP = Strings.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) & "26"
            開始日期_dtp.Value = DTP

            ' The end becomes the 25th of its own month, so one accounting month runs from the
            ' 26th to the 25th.
            DTP = Strings.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) & "25"
            結束日期_dtp.Value = DTP

        Else
            ' Calendar month: the start becomes the 1st of its month.
            DTP = Strings.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
            開始日期_dtp.Value = DTP
            ' The end goes to the 1st of its month, forward one month, then back one day, which
            ' lands on the last day of the original month. For a 30-day month that is day 30.
            DTP = Strings.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
            結束日期_dtp.Value = DTP
            結束日期_dtp.Value = 結束日期_dtp.Value.AddMonths(1)
            結束日期_dtp.Value = 結束日期_dtp.Value.AddDays(-1)
        End If
    End Sub
    ''' <summary>
    ''' Docks the form inside YD_ERP_SYS, maximised and scrollable. It then sets the default range
    ''' before any query runs.
    ''' </summary>
    Private Sub 財務_收支單一覽表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        ' The start is the 1st of the current month and the end is today. 日期格式 then widens this to
        ' a full accounting or calendar month, depending on 會計月_ch.
        DTP = Strings.Left(Format(Today, "yyyy/MM/dd"), 8) & "01"
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = Today
        日期格式()
        明細_rb.Checked = True
        財務彙總_天_dgv.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the sum of the selected cells in YD_ERP_SYS.合計_TSSL when the first selected cell sits
    ''' in amount columns 4 to 7.
    ''' </summary>
    Private Sub 財務彙總_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 財務彙總_dgv.MouseUp
        Dim Total As Double
        ' A single selected cell clears 已超出, so summing restarts after the flag was set. Zero
        ' selected cells set the flag and show 0. The flag field is shared with 明細_dgv_MouseUp, so
        ' a change in one grid affects the next MouseUp in the other.
        If 財務彙總_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If

        If 財務彙總_dgv.SelectedCells.Count > 0 Then
            ' Only the column of SelectedCells(0) is checked. If it lies outside 4 to 7, the
            ' status label is left as it was.
            If 財務彙總_dgv.SelectedCells(0).ColumnIndex >= 4 And 財務彙總_dgv.SelectedCells(0).ColumnIndex <= 7 Then
                If 已超出 = False Then

                    Total = 0
                    For i = 0 To 財務彙總_dgv.SelectedCells.Count - 1
                        ' Each selected cell is read back by row and column and passed through
                        ' Val. Selected cells in other columns are included in the sum too.
                        ' Selecting 1,200 and 300 shows "合計 : 1,500".
                        Total = Total + Val(財務彙總_dgv.Rows(財務彙總_dgv.SelectedCells(i).RowIndex).Cells(財務彙總_dgv.SelectedCells(i).ColumnIndex).Value)
                    Next
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(Total, "#,##0")
                Else
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            End If

        Else
            已超出 = True
            ' With nothing selected, the label is reset to a total of 0.
            YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
        End If

    End Sub

    ''' <summary>
    ''' Same selection sum as 財務彙總_dgv_MouseUp, applied to the detail grid, where columns 4 to 7
    ''' hold the amounts formatted in Set_費用清單.
    ''' </summary>
    Private Sub 明細_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 明細_dgv.MouseUp
        Dim Total As Double
        If 明細_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If

        If 明細_dgv.SelectedCells.Count > 0 Then
            ' The range 4 to 7 matches the columns that Set_費用清單 formats as thousands and
            ' right-aligns. Columns 9 and 10 are excluded.
            If 明細_dgv.SelectedCells(0).ColumnIndex >= 4 And 明細_dgv.SelectedCells(0).ColumnIndex <= 7 Then
                If 已超出 = False Then

                    Total = 0
                    For i = 0 To 明細_dgv.SelectedCells.Count - 1
                        Total = Total + Val(明細_dgv.Rows(明細_dgv.SelectedCells(i).RowIndex).Cells(明細_dgv.SelectedCells(i).ColumnIndex).Value)
                    Next
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(Total, "#,##0")
                Else
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            End If

        Else
            已超出 = True
            YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
        End If
    End Sub


    ''' <summary>
    ''' Copies the clicked voucher row into the header fields and then reloads the detail grid.
    ''' </summary>
    Private Sub 單據彙總_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 單據彙總_dgv.CellClick
        ' A click on the column header row gives RowIndex −1. Without this exit, the Item lookups
        ' below would fail.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        收支單號_tb.Text = 單據彙總_dgv.Item(0, e.RowIndex).Value.ToString
        驗證碼_tb.Text = 單據彙總_dgv.Item(6, e.RowIndex).Value.ToString
        申請人_tb.Text = 單據彙總_dgv.Item(1, e.RowIndex).Value.ToString
        申請日期_dtp.Value = 單據彙總_dgv.Item(2, e.RowIndex).Value.ToString
        審核人_tb.Text = 單據彙總_dgv.Item(3, e.RowIndex).Value.ToString
        圖片編碼_tb.Text = 單據彙總_dgv.Item(5, e.RowIndex).Value.ToString


        ' When column 4 is empty, the review date picker falls back to the application date in
        ' column 2, so the picker always receives a value.
        If 單據彙總_dgv.Item(4, e.RowIndex).Value.ToString = "" Then
            審核日期_dtp.Value = 單據彙總_dgv.Item(2, e.RowIndex).Value.ToString
        Else
            審核日期_dtp.Value = 單據彙總_dgv.Item(4, e.RowIndex).Value.ToString
        End If

        ' This runs after every header field is filled, so the detail grid and currency totals are
        ' rebuilt each time a voucher row is clicked.
        Set_費用清單()
    End Sub



End Class
