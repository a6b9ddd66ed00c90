' Loads the bonus detail rows into 獎金明細表_dgv, formats their numeric columns, then rebuilds each
' row's amounts from other grids on this form, keyed by order number. It fills from the shared da
' into the form-level ds7 after SQL_業績計算系統.SQL_業績主表2 runs, then closes conn. 彙總1_dgv, 衍生運費_dgv,
' 備註運費_dgv, 料號一_dgv and 其他_dgv must already hold their rows, because each detail row sums the rows
' whose 單號 equals its 編號. A second pass then subtracts every deduction from sales to get 毛利.
Imports System.Data.SqlClient
Partial Public Class 業績獎金彙總表
    Inherits System.Windows.Forms.Form

    Private Sub Set_彙總明細()
        獎金明細表_dgv.DataSource = Nothing
        ' The grid is unbound before ds7 is cleared, so it is not bound to a table that is
        ' emptying; without Clear, Fill would add the new rows beside the old ones.
        ds7.Clear()
        獎金明細表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        獎金明細表_dgv.ColumnHeadersHeight = 25
        獎金明細表_dgv.AllowUserToAddRows = False
        獎金明細表_dgv.RowTemplate.Height = 25  '行高

        SQL_業績計算系統.SQL_業績主表2()
        ' Fill uses whatever command da holds, so the SQL_業績主表2 call above must run first.
        da.Fill(ds7)
        獎金明細表_dgv.DataSource = ds7.Tables(0)
        ' The formatting below finds columns by position, so it depends on the query's column
        ' order: 2 to 10 get "#,##0" (1234567 shows as 1,234,567) and right alignment, 11 is
        ' hidden and 14 is widened.
        conn.Close()

        獎金明細表_dgv.Columns(11).Visible = False
        獎金明細表_dgv.Columns(14).FillWeight = 300

        獎金明細表_dgv.Columns(2).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(3).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(8).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        獎金明細表_dgv.Columns(10).DefaultCellStyle.Format = "#,##0"

        獎金明細表_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        獎金明細表_dgv.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        獎金明細表_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Each row's seven totals start at the string "0"; late-bound Object addition turns "0"
        ' plus a numeric cell into a number, so the sums below begin from zero.
        For xx As Integer = 0 To 獎金明細表_dgv.Rows.Count - 1
            獎金明細表_dgv.Rows(xx).Cells("銷貨總額").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("成本").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("運費").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("稅額(發票)").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("手續費(刷卡)").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("稅額(2.5%)").Value = "0"

            ' Every detail row scans the whole source grid, so the work grows with detail rows
            ' times source rows; two 彙總1 rows for one order with 銷貨總額 1,000 and 500 give 1,500.
            For x As Integer = 0 To 彙總1_dgv.Rows.Count - 1
                If 彙總1_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("銷貨總額").Value = 獎金明細表_dgv.Rows(xx).Cells("銷貨總額").Value + 彙總1_dgv.Rows(x).Cells("銷貨總額").Value
                End If
            Next

            For x As Integer = 0 To 外車車資_dgv.Rows.Count - 1
                If 外車車資_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("銷貨總額").Value = 獎金明細表_dgv.Rows(xx).Cells("銷貨總額").Value
                End If
            Next

            For x As Integer = 0 To 彙總1_dgv.Rows.Count - 1
                ' Cost is summed from the same matching 彙總1_dgv rows as sales.
                If 彙總1_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("成本").Value = 獎金明細表_dgv.Rows(xx).Cells("成本").Value + 彙總1_dgv.Rows(x).Cells("成本").Value
                End If
            Next

            For x As Integer = 0 To 彙總1_dgv.Rows.Count - 1
                ' 運費 first takes freight from 彙總1_dgv; the next loop adds on top of it.
                If 彙總1_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("運費").Value = 獎金明細表_dgv.Rows(xx).Cells("運費").Value + 彙總1_dgv.Rows(x).Cells("運費").Value
                End If
            Next

            For x As Integer = 0 To 衍生運費_dgv.Rows.Count - 1
                ' Derived freight goes into the same 運費 cell, so 運費 combines both sources.
                If 衍生運費_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("運費").Value = 獎金明細表_dgv.Rows(xx).Cells("運費").Value + 衍生運費_dgv.Rows(x).Cells("衍生運費").Value
                End If
            Next

            For x As Integer = 0 To 備註運費_dgv.Rows.Count - 1
                ' 備註車資 is added to 其他(傭金), not to 運費.
                If 備註運費_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value = 獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value + 備註運費_dgv.Rows(x).Cells("備註車資").Value
                End If
            Next

            For x As Integer = 0 To 彙總1_dgv.Rows.Count - 1
                ' A single scan fills both tax columns, 稅金 into 稅額(發票) and 稅金2.5% into 稅額(2.5%).
                If 彙總1_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("稅額(發票)").Value = 獎金明細表_dgv.Rows(xx).Cells("稅額(發票)").Value + 彙總1_dgv.Rows(x).Cells("稅金").Value
                    獎金明細表_dgv.Rows(xx).Cells("稅額(2.5%)").Value = 獎金明細表_dgv.Rows(xx).Cells("稅額(2.5%)").Value + 彙總1_dgv.Rows(x).Cells("稅金2.5%").Value
                End If
            Next

            For x As Integer = 0 To 料號一_dgv.Rows.Count - 1
                ' 其他(傭金) keeps growing here, so it sums 備註車資, 料號1_收支 and 其他支出 for the order.
                If 料號一_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value = 獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value + 料號一_dgv.Rows(x).Cells("料號1_收支").Value
                End If
            Next

            For x As Integer = 0 To 其他_dgv.Rows.Count - 1
                ' 其他支出 from 其他_dgv is the third amount added to 其他(傭金).
                If 其他_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value = 獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value + 其他_dgv.Rows(x).Cells("其他支出").Value
                End If
            Next

            For x As Integer = 0 To 彙總1_dgv.Rows.Count - 1
                ' Card fees are the last total; every accumulator is final once this loop ends.
                If 彙總1_dgv.Rows(x).Cells("單號").Value.ToString = 獎金明細表_dgv.Rows(xx).Cells("編號").Value.ToString Then
                    獎金明細表_dgv.Rows(xx).Cells("手續費(刷卡)").Value = 獎金明細表_dgv.Rows(xx).Cells("手續費(刷卡)").Value + 彙總1_dgv.Rows(x).Cells("刷卡費用").Value
                End If
            Next

        Next

        ' This pass runs only after every row's totals are complete. 管銷費用 comes from the query and
        ' is never reset here. Sales 10,000 less cost 6,000, freight 500, invoice tax 476, other
        ' 200, card fee 100, 管銷費用 300 and 2.5% tax 250 gives 毛利 2,174. 獎金 is set to "0" and
        ' nothing here changes it.
        For xx As Integer = 0 To 獎金明細表_dgv.Rows.Count - 1
            獎金明細表_dgv.Rows(xx).Cells("毛利").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("獎金").Value = "0"
            獎金明細表_dgv.Rows(xx).Cells("毛利").Value = 獎金明細表_dgv.Rows(xx).Cells("銷貨總額").Value - 獎金明細表_dgv.Rows(xx).Cells("成本").Value - 獎金明細表_dgv.Rows(xx).Cells("運費").Value - 獎金明細表_dgv.Rows(xx).Cells("稅額(發票)").Value - 獎金明細表_dgv.Rows(xx).Cells("其他(傭金)").Value - 獎金明細表_dgv.Rows(xx).Cells("手續費(刷卡)").Value - 獎金明細表_dgv.Rows(xx).Cells("管銷費用").Value - 獎金明細表_dgv.Rows(xx).Cells("稅額(2.5%)").Value
        Next
    End Sub
End Class
