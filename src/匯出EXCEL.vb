' Exports monthly payroll-transfer rows to an Excel workbook, one sheet per month, from a form
' where the user picks a start month and an end month. The month combo boxes and the +/- buttons
' rebuild two date pickers: the start picker is set to the first day of its month and the end
' picker to the last day of its month. 判斷月差 checks that range before anything else runs. The
' export click then calls 薪資匯出SQL_to_DGV, which loads rows into ds1 and the grid month by month,
' and walks that grid to write each sheet through Excel automation. Both the query and the export
' loop write Index_Row_Date, so the export resets it after the query returns.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Public Class 匯出EXCEL
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet
    ''' <summary>
    ''' Passed as the optional template argument of Workbooks.Add, so Excel creates a blank
    ''' workbook.
    ''' </summary>
    Dim misValue As Object = System.Reflection.Missing.Value
    ''' <summary>
    ''' Holds the last result of 判斷月差; only the export click reads it.
    ''' </summary>
    Dim 判斷月差結果 As Boolean
    ''' <summary>
    ''' The month currently being queried or written. 薪資匯出SQL_to_DGV and the export loop both move
    ''' it backward from the end month, so the export must reset it after querying.
    ''' </summary>
    Dim Index_Row_Date As DateTime

    ''' <summary>
    ''' Starts both ends of the range at the current month. The export button is enabled only here
    ''' and is disabled after every export click, so each opening of the form allows one export.
    ''' </summary>
    Private Sub 匯出EXCEL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        匯出EXCEL_bt.Enabled = True
        FormBorderStyle = FormBorderStyle.SizableToolWindow
        月選_起始_dtp.Value = Today
        月選_結束_dtp.Value = Today
        月選_起始月_cb.Text = Month(Today)
        月選_結束月_cb.Text = Month(Today)
        月選_起始年_cb.Text = Year(Today)
        月選_結束年_cb.Text = Year(Today)
    End Sub
    ''' <summary>
    ''' Drops the grid binding before clearing ds1 and the month list, so the next query starts
    ''' without these rows.
    ''' </summary>
    Private Sub 匯出EXCEL_Close(sender As Object, e As EventArgs) Handles MyBase.Closed
        薪資匯出_dgv.DataSource = Nothing
        ds1.Clear()
        顯示選擇月份_lb.Items.Clear()
    End Sub

    ''' <summary>
    ''' Validates the range, reloads the rows and asks for a file. It then builds one sheet per
    ''' month, from the end month backward, and saves the workbook. A failed validation or a
    ''' cancelled dialog still reaches the final line that disables the button.
    ''' </summary>
    Private Sub 匯出EXCEL_bt_Click(sender As Object, e As EventArgs) Handles 匯出EXCEL_bt.Click
        判斷月差結果 = 判斷月差()
        If 判斷月差結果 = True Then
            '撈薪轉資料
            薪資匯出SQL_to_DGV()

            ' Grid row cursor for the transfer pass. It is not reset between months, so each
            ' month's scan resumes where the previous month stopped.
            Dim 計數 As Integer = 0
            ' Separate cursor for the cash pass, which rescans the same rows from its own
            ' position.
            Dim 計數2 As Integer = 0
            ' The order of the filters matters: FilterIndex 1, 2 or 3 selects the file format that
            ' SaveAs uses below.
            SaveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx|CSV Files (*.csv)|*.csv|XLS Files (*.xls)|*.xls"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            SaveFileDialog1.FileName = "薪轉資料" + 薪轉Ex存檔名_tb.Text
            If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Starts a visible Excel instance so the user sees the sheets being built; it is
                ' quit and released after saving.
                xlApp = CreateObject("Excel.Application")
                xlApp.Visible = True
                xlApp.DisplayAlerts = True
                xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
                xlBook = xlApp.Workbooks.Add(misValue) 'Add empty excel file
                ' TaiwanCalendar counts years from 1912 as year 1, so a Gregorian year Y appears
                ' as Y − 1911 in sheet names and titles.
                Dim calendar = New System.Globalization.TaiwanCalendar
                Dim 結束日期 As DateTime = 月選_結束_dtp.Value
                ' Resets the month cursor, which 薪資匯出SQL_to_DGV left pointing before the range.
                Index_Row_Date = 結束日期
                民國年月_tb.Text = calendar.GetYear(Index_Row_Date).ToString + Index_Row_Date.ToString("MM")
                計算月數_tb.Text = DateDiff(DateInterval.Month, 月選_起始_dtp.Value, 月選_結束_dtp.Value)
                ' count is the month difference, so the loop makes count + 1 sheets; a start and
                ' end in the same month give count 0 and one sheet.
                Dim count As Integer = 計算月數_tb.Text

                For i = 0 To count
                    顯示選擇月份_lb.Items.Add(民國年月_tb.Text)

                    ' Row 4 is the first data row, under the title, the subtitle and the column
                    ' headers.
                    Dim start_index As Integer = 4
                    ' Each new sheet is inserted before the active sheet and becomes active
                    ' itself. So Sheets(1) is always the sheet just added, and the earliest month
                    ' ends up leftmost.
                    xlSheet = 新增工作表(xlBook)
                    xlApp.Sheets(1).Name = 民國年月_tb.Text
                    xlApp.Sheets(1).Select()
                    ' Text format on the whole sheet keeps account and ID values as written, such
                    ' as leading zeros. The number format set on D4:F1000 below replaces it in the
                    ' amount columns.
                    xlApp.Cells.NumberFormat = "@"

                    xlBook.Activate()
                    xlSheet.Activate()

                    xlSheet.Range("A1").Select()
                    '抬頭
                    xlSheet.Cells(1, 1) = "示範商行"
                    xlSheet.Cells(2, 1) = calendar.GetYear(Index_Row_Date).ToString + " 年  " + Index_Row_Date.ToString("MM") + "   月薪資轉帳"
                    xlSheet.Cells(3, 1) = "編號"
                    xlSheet.Cells(3, 2) = "帳號"
                    xlSheet.Cells(3, 3) = "身份證字號"
                    xlSheet.Cells(3, 4) = "獎金"
                    xlSheet.Cells(3, 5) = "薪資"
                    xlSheet.Cells(3, 6) = "合計"
                    xlSheet.Cells(3, 7) = "姓名"
                    xlSheet.Range("D4:F1000").Select()
                    ' Formats columns D to F, rows 4 through 1000, as numbers, so the amounts and
                    ' SUM formulas written there are calculated instead of kept as text.
                    xlApp.Selection.NumberFormatLocal = "#,##0;[紅色]-#,##0"

                    ' Column 9 holds the month key. The pass continues only while that key equals
                    ' this month's yyyy/MM/25 string, so the grid must list its rows grouped by
                    ' month, from the end month backward.
                    Dim [char] As String = 薪資匯出_dgv(9, 計數).Value.ToString
                    Dim char2 As String = Index_Row_Date.ToString("yyyy") + Index_Row_Date.ToString("/MM") + "/25"

                    ' Rows whose method in column 10 is 帳號匯款 are written to the next sheet row,
                    ' and other rows are skipped. On the grid's last row the loop exits, and
                    ' start_index advances only if that row was written, so start_index always
                    ' ends on the first free row.
                    While String.Compare([char], char2) = 0
                        If String.Compare(薪資匯出_dgv(10, 計數).Value.ToString, "帳號匯款") = 0 Then
                            xlSheet.Cells(start_index, 1) = 薪資匯出_dgv(1, 計數).Value.ToString
                            xlSheet.Cells(start_index, 2) = 薪資匯出_dgv(2, 計數).Value.ToString
                            xlSheet.Cells(start_index, 3) = 薪資匯出_dgv(3, 計數).Value.ToString
                            xlSheet.Cells(start_index, 4) = 薪資匯出_dgv(4, 計數).Value.ToString
                            xlSheet.Cells(start_index, 5) = 薪資匯出_dgv(5, 計數).Value.ToString
                            ' Row total as a formula: at start_index 5, F5 becomes the sum of D5
                            ' and E5.
                            xlSheet.Cells(start_index, 6) = "=SUM(D" & start_index & ": E" & start_index & ")"
                            xlSheet.Cells(start_index, 7) = 薪資匯出_dgv(8, 計數).Value.ToString
                            If 計數 < 薪資匯出_dgv.Rows.Count - 1 Then
                                計數 = 計數 + 1
                                start_index = start_index + 1
                            ElseIf 計數 = 薪資匯出_dgv.Rows.Count - 1 Then
                                start_index = start_index + 1
                                Exit While
                            End If
                        Else
                            If 計數 < 薪資匯出_dgv.Rows.Count - 1 Then
                                計數 = 計數 + 1
                            ElseIf 計數 = 薪資匯出_dgv.Rows.Count - 1 Then
                                Exit While
                            End If
                        End If
                        ' Reads the key of the next row. If that row belongs to an earlier month
                        ' the pass ends, and 計數 stays on it for the next sheet.
                        [char] = 薪資匯出_dgv(9, 計數).Value.ToString
                    End While
                    ' Totals row: with three transfer rows in rows 4 to 6, start_index is 7, and
                    ' D7, E7 and F7 sum rows 4 to 6.
                    xlSheet.Cells(start_index, 3) = "合計:"
                    ' Labels the first cash row; the cash pass starts filling one row below the
                    ' totals.
                    xlSheet.Cells(start_index + 1, 3) = "領現:"
                    xlSheet.Cells(start_index, 4) = "=SUM(D4: D" & start_index - 1 & ")"
                    xlSheet.Cells(start_index, 5) = "=SUM(E4: E" & start_index - 1 & ")"
                    xlSheet.Cells(start_index, 6) = "=SUM(F4: F" & start_index - 1 & ")"
                    ' Borders the whole grid from the title through the last transfer row; the
                    ' totals row gets its own top and bottom lines next.
                    xlSheet.Range("A1:G" & (start_index - 1).ToString).Select()
                    '加框線
                    xlApp.Selection.Borders(XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeLeft)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeTop)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeRight)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    With xlApp.Selection.Borders(XlBordersIndex.xlInsideVertical)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    With xlApp.Selection.Borders(XlBordersIndex.xlInsideHorizontal)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With

                    xlSheet.Range("C" & start_index & ":F" & start_index).Select()
                    xlApp.Selection.Borders(XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlEdgeLeft).LineStyle = Excel.Constants.xlNone
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeTop)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    xlApp.Selection.Borders(XlBordersIndex.xlEdgeRight).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlInsideVertical).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlInsideHorizontal).LineStyle = Excel.Constants.xlNone

                    '領現
                    Dim 儲存一開始計數列 As Integer = start_index
                    ' Cash rows start directly under the totals row. The totals row number is kept
                    ' so that the grand total can include the transfer total in F.
                    start_index = start_index + 1
                    Dim 領現有無 As Boolean = False

                    ' Cash pass: it uses the same month-key rule as the transfer pass, but writes
                    ' only rows marked 領現, putting the amount from column 6 in F and the name in
                    ' G.
                    Dim char3 As String = 薪資匯出_dgv(9, 計數2).Value.ToString
                    Dim char4 As String = Index_Row_Date.ToString("yyyy") + Index_Row_Date.ToString("/MM") + "/25"
                    While String.Compare(char3, char4) = 0
                        If String.Compare(薪資匯出_dgv(10, 計數2).Value.ToString, "領現") = 0 Then
                            領現有無 = True
                            xlSheet.Cells(start_index, 6) = 薪資匯出_dgv(6, 計數2).Value.ToString
                            xlSheet.Cells(start_index, 7) = 薪資匯出_dgv(8, 計數2).Value.ToString
                            If 計數2 < 薪資匯出_dgv.Rows.Count - 1 Then
                                計數2 = 計數2 + 1
                                start_index = start_index + 1
                            ElseIf 計數2 = 薪資匯出_dgv.Rows.Count - 1 Then
                                start_index = start_index + 1
                                Exit While
                            End If
                        Else
                            If 計數2 < 薪資匯出_dgv.Rows.Count - 1 Then
                                計數2 = 計數2 + 1
                            ElseIf 計數2 = 薪資匯出_dgv.Rows.Count - 1 Then
                                Exit While
                            End If
                        End If
                        char3 = 薪資匯出_dgv(9, 計數2).Value.ToString
                    End While
                    ' The grand total sums F from the totals row through the last cash row. With
                    ' totals in row 7 and cash in rows 8 and 9, start_index is 10 and F10 sums F7
                    ' to F9; with no cash rows, F8 sums only F7.
                    xlSheet.Cells(start_index, 6) = "=SUM(F" & 儲存一開始計數列 & ": F" & start_index - 1 & ")"
                    xlSheet.Cells(start_index, 3) = "共計:"
                    ' Draws a bottom line only under the last F cell above the grand total.
                    xlSheet.Range("F" + (start_index - 1).ToString + ":F" + (start_index - 1).ToString).Select()
                    xlApp.Selection.Borders(XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlEdgeLeft).LineStyle = Excel.Constants.xlNone
                    With xlApp.Selection.Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = 1
                        .ColorIndex = 0
                        .TintAndShade = 0
                        .Weight = 2
                    End With
                    xlApp.Selection.Borders(XlBordersIndex.xlEdgeRight).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlInsideVertical).LineStyle = Excel.Constants.xlNone
                    xlApp.Selection.Borders(XlBordersIndex.xlInsideHorizontal).LineStyle = Excel.Constants.xlNone

                    '下移月份
                    Index_Row_Date = DateAdd(DateInterval.Month, (i + 1) * -1, 結束日期)
                    民國年月_tb.Text = calendar.GetYear(Index_Row_Date).ToString + Index_Row_Date.ToString("MM")
                    '設定樣式與調整格式
                    xlSheet.Cells.Select()
                    ' Font, column widths, row height and header styling are applied to each
                    ' sheet, because every month gets a newly added sheet.
                    With xlApp.Selection.Font
                        .Name = "微軟正黑體"
                        .Size = 14
                        .Strikethrough = False
                        .Superscript = False
                        .Subscript = False
                        .OutlineFont = False
                        .Shadow = False
                        .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
                        .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
                        .TintAndShade = 0
                        .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
                    End With
                    xlSheet.Columns("A:A").Select()
                    xlApp.Selection.ColumnWidth = 8.38
                    xlSheet.Columns("B:B").Select()
                    xlApp.Selection.ColumnWidth = 18
                    xlSheet.Columns("C:C").Select()
                    xlApp.Selection.ColumnWidth = 16
                    xlSheet.Columns("D:D").Select()
                    xlApp.Selection.ColumnWidth = 13
                    xlSheet.Columns("E:E").Select()
                    xlApp.Selection.ColumnWidth = 13
                    xlSheet.Columns("F:F").Select()
                    xlApp.Selection.ColumnWidth = 13
                    xlSheet.Columns("G:G").Select()
                    xlApp.Selection.ColumnWidth = 15
                    xlSheet.Range("A1:G3").Select()
                    xlApp.Selection.Font.Bold = True
                    xlSheet.Cells.Select()
                    xlApp.Selection.RowHeight = 25
                    '開始置中
                    xlSheet.Range("A1").Select()
                    ' Rows 1 and 2 are centred and merged across A to G so the title and subtitle
                    ' span the table.
                    xlSheet.Range("A1:G1").Select()
                    With xlApp.Selection
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .WrapText = False
                        .Orientation = 0
                        .AddIndent = False
                        .IndentLevel = 0
                        .ShrinkToFit = False
                        .ReadingOrder = Excel.Constants.xlContext
                        .MergeCells = False
                    End With
                    xlApp.Selection.Merge '合併
                    xlSheet.Range("A2:G2").Select()
                    With xlApp.Selection
                        .HorizontalAlignment = Excel.Constants.xlCenter
                        .VerticalAlignment = Excel.Constants.xlCenter
                        .WrapText = False
                        .Orientation = 0
                        .AddIndent = False
                        .IndentLevel = 0
                        .ShrinkToFit = False
                        .ReadingOrder = Excel.Constants.xlContext
                        .MergeCells = False
                    End With
                    xlApp.Selection.Merge '合併

                    xlSheet.Range("A1:G1").Select()
                    With xlApp.Selection.Interior
                        .Pattern = Excel.Constants.xlBoth
                        .PatternColorIndex = -4105
                        .ThemeColor = Excel.XlThemeColor.xlThemeColorAccent6
                        .TintAndShade = 0.599993896298105
                        .PatternTintAndShade = 0
                    End With
                    xlSheet.Range("A2:G2").Select()
                    With xlApp.Selection.Interior
                        .Pattern = Excel.Constants.xlBoth
                        .PatternColorIndex = -4105
                        .Color = 16247773
                        .TintAndShade = 0
                        .PatternTintAndShade = 0
                    End With
                Next
                ' With count + 1 month sheets inserted in front, position count + 2 holds the
                ' first sheet the new workbook started with, and that sheet is removed.
                xlApp.Sheets(CInt(計算月數_tb.Text) + 2).Delete()
                xlApp.Cells.Select()
                xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
                '存檔
                ' The format follows the filter picked in the dialog, so the file is what its extension says.
                xlSheet.SaveAs(SaveFileDialog1.FileName, {Excel.XlFileFormat.xlOpenXMLWorkbook, Excel.XlFileFormat.xlCSV, Excel.XlFileFormat.xlExcel8}(SaveFileDialog1.FilterIndex - 1))
                xlBook.Close()
                xlApp.Quit()
                ' Each COM reference is released once, after Quit; releaseObject discards any
                ' error from a failed release.
                releaseObject(xlApp)
                releaseObject(xlBook)
                releaseObject(xlSheet)
                MessageBox.Show("存檔成功 !!!" & vbNewLine & "檔案儲存於 : " & SaveFileDialog1.FileName, "存檔資訊", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If
        Else
        End If
        匯出EXCEL_bt.Enabled = False
    End Sub

    ''' <summary>
    ''' Worksheets.Add with no arguments inserts a sheet before the active sheet and returns the new
    ''' sheet.
    ''' </summary>
    Private Shared Function 新增工作表(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Releases the COM wrapper for obj. Any exception is discarded, and the Finally block forces a
    ''' garbage collection after every call, whether the release succeeded or not.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a year/month/01 string from the two combos and sets the start picker to that first
    ''' day; 月選_起始_tb shows it as yyyy/MM/dd.
    ''' </summary>
    Private Sub 月選_起始年_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月選_起始年_cb.SelectedIndexChanged
        DTP = 月選_起始年_cb.Text + "/" + 月選_起始月_cb.Text + "/01"
        月選_起始_dtp.Value = DTP
        月選_起始_tb.Text = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Format(月選_起始_dtp.Value, "yyyy/MM/dd"), 10)
    End Sub

    Private Sub 月選_起始月_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月選_起始月_cb.SelectedIndexChanged
        ' A date string cannot be built without a year, so a month change is ignored until a year
        ' is set.
        If 月選_起始年_cb.Text = "" Then
            Exit Sub
        Else
            DTP = 月選_起始年_cb.Text + "/" + 月選_起始月_cb.Text + "/01"
            月選_起始_dtp.Value = DTP
            月選_起始_tb.Text = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Format(月選_起始_dtp.Value, "yyyy/MM/dd"), 10)
        End If

    End Sub

    ''' <summary>
    ''' The end of the range is the last day of the chosen month: the first of that month, plus one
    ''' month, minus one day. Month 4 gives day 30; month 2 gives day 28 or 29, depending on the
    ''' year.
    ''' </summary>
    Private Sub 月選_結束年_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月選_結束年_cb.SelectedIndexChanged
        DTP = 月選_結束年_cb.Text + "/" + 月選_結束月_cb.Text + "/01"
        月選_結束_dtp.Value = DTP
        月選_結束_dtp.Value = 月選_結束_dtp.Value.AddMonths(1)
        月選_結束_dtp.Value = 月選_結束_dtp.Value.AddDays(-1)
        月選_結束_tb.Text = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Format(月選_結束_dtp.Value, "yyyy/MM/dd"), 10)
    End Sub

    Private Sub 月選_結束月_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 月選_結束月_cb.SelectedIndexChanged
        ' Skips while the start year is empty, the same check the start-month handler makes.
        If 月選_起始年_cb.Text = "" Then
            Exit Sub
        Else
            DTP = 月選_結束年_cb.Text + "/" + 月選_結束月_cb.Text + "/01"
            月選_結束_dtp.Value = DTP
            月選_結束_dtp.Value = 月選_結束_dtp.Value.AddMonths(1)
            月選_結束_dtp.Value = 月選_結束_dtp.Value.AddDays(-1)
            月選_結束_tb.Text = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Format(月選_結束_dtp.Value, "yyyy/MM/dd"), 10)
        End If
    End Sub
    ''' <summary>
    ''' Steps the end month back and wraps at the year boundary; for example, month 1 of year Y
    ''' becomes month 12 of Y − 1.
    ''' </summary>
    Private Sub 結束減一個月_bt_Click(sender As Object, e As EventArgs) Handles 結束減一個月_bt.Click
        If 月選_結束月_cb.Text <> "1" Then
            月選_結束月_cb.Text = Val(月選_結束月_cb.Text) - 1
        Else
            If 月選_結束月_cb.Text = "1" Then
                月選_結束月_cb.Text = 12
                月選_結束年_cb.Text = Val(月選_結束年_cb.Text) - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps the end month forward: month 12 of year Y becomes month 1 of Y + 1.
    ''' </summary>
    Private Sub 結束加一個月_bt_Click(sender As Object, e As EventArgs) Handles 結束加一個月_bt.Click
        If 月選_結束月_cb.Text <> "12" Then
            月選_結束月_cb.Text = Val(月選_結束月_cb.Text) + 1
        Else
            If 月選_結束月_cb.Text = "12" Then
                月選_結束月_cb.Text = 1
                月選_結束年_cb.Text = Val(月選_結束年_cb.Text) + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same wrap rule for the start month: month 1 of year Y becomes month 12 of Y − 1.
    ''' </summary>
    Private Sub 起始減一個月_bt_Click(sender As Object, e As EventArgs) Handles 起始減一個月_bt.Click
        If 月選_起始月_cb.Text <> "1" Then
            月選_起始月_cb.Text = Val(月選_起始月_cb.Text) - 1
        Else
            If 月選_起始月_cb.Text = "1" Then
                月選_起始月_cb.Text = 12
                月選_起始年_cb.Text = Val(月選_起始年_cb.Text) - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps the start month forward: month 12 of year Y becomes month 1 of Y + 1.
    ''' </summary>
    Private Sub 起始加一個月_bt_Click(sender As Object, e As EventArgs) Handles 起始加一個月_bt.Click
        If 月選_起始月_cb.Text <> "12" Then
            月選_起始月_cb.Text = Val(月選_起始月_cb.Text) + 1
        Else
            If 月選_起始月_cb.Text = "12" Then
                月選_起始月_cb.Text = 1
                月選_起始年_cb.Text = Val(月選_起始年_cb.Text) + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' DateDiff counts the month boundaries crossed, so a range inside one month gives 0 and a
    ''' range spanning 120 months gives 119. Anything above 119, or an end before the start, resets
    ''' both ends to the current month and returns False.
    ''' </summary>
    Private Function 判斷月差() As Boolean
        If DateDiff(DateInterval.Month, 月選_起始_dtp.Value, 月選_結束_dtp.Value) > 119 Then
            月選_起始月_cb.Text = Month(Today)
            月選_結束月_cb.Text = Month(Today)
            月選_起始年_cb.Text = Year(Today)
            月選_結束年_cb.Text = Year(Today)
            判斷月差 = False
            MsgBox("選擇範圍超過10年，請從新選擇", 0 + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
        ElseIf DateDiff(DateInterval.Month, 月選_起始_dtp.Value, 月選_結束_dtp.Value) < 0 Then
            月選_起始月_cb.Text = Month(Today)
            月選_結束月_cb.Text = Month(Today)
            月選_起始年_cb.Text = Year(Today)
            月選_結束年_cb.Text = Year(Today)
            判斷月差 = False
            MsgBox("選擇範圍年分順序顛倒，請從新選擇", 0 + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
        Else
            判斷月差 = True
        End If
    End Function

    '薪轉----------------------------------------------
    Private ds1 As New DataSet 'dgv載入datasource使用
    ''' <summary>
    ''' Month key passed to the query; it is rebuilt before each call.
    ''' </summary>
    Private str01 As String = ""
    ''' <summary>
    ''' Loads the end month's rows first, then earlier months one at a time, all into ds1. The
    ''' export then walks the grid in that order.
    ''' </summary>
    Private Sub 薪資匯出SQL_to_DGV()

        薪資匯出_dgv.DataSource = Nothing
        ' Empties ds1's tables before the new fills.
        ds1.Clear()

        薪資匯出_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        薪資匯出_dgv.ColumnHeadersHeight = 40
        薪資匯出_dgv.AllowUserToAddRows = False
        str01 = ""

        Dim str01_date As Date = 月選_結束_dtp.Value
        計算月數_tb.Text = DateDiff(DateInterval.Month, 月選_起始_dtp.Value, 月選_結束_dtp.Value)

        ' Month key: the end picker's date cut to yyyy/MM with /25 appended, so an end month of 03
        ' gives yyyy/03/25. The export compares grid column 9 against the same form.
        str01 = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Format(月選_結束_dtp.Value, "yyyy/MM/dd"), 7) + "/25"

        SQL_財務系統管理.薪資轉帳表_匯出EXCEL_月份清單(str01)

        da.Fill(ds1)
        薪資匯出_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        薪資匯出_dgv.Columns("獎金").DefaultCellStyle.Format = "#,##0.0"
        薪資匯出_dgv.Columns("薪資").DefaultCellStyle.Format = "#,##0.0"
        薪資匯出_dgv.Columns("薪資合計").DefaultCellStyle.Format = "#,##0.0"
        薪資匯出_dgv.Columns("領現").DefaultCellStyle.Format = "#,##0.0"
        ' For i from 0 to count, the key moves back i + 1 months from the end month. With count 2,
        ' the months one, two and three before the end month are loaded after the end month
        ' itself.
        Dim count As Integer = 計算月數_tb.Text
        For i = 0 To count
            Index_Row_Date = DateAdd(DateInterval.Month, (i + 1) * -1, str01_date)
            str01 = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Format(Index_Row_Date, "yyyy/MM/dd"), 7) + "/25"
            SQL_財務系統管理.薪資轉帳表_匯出EXCEL_月份清單(str01)
            da.Fill(ds1)
            薪資匯出_dgv.DataSource = ds1.Tables(0)
            conn.Close()
        Next
        '結尾
        薪資匯出_dgv.Columns(0).Visible = False
        薪資匯出_dgv.Columns(10).Visible = True
        薪資匯出_dgv.Columns(11).Visible = False
        薪資匯出_dgv.Columns(0).ReadOnly = True
        薪資匯出_dgv.Columns(1).ReadOnly = True
        薪資匯出_dgv.Columns(2).ReadOnly = True
        薪資匯出_dgv.Columns(3).ReadOnly = True
        薪資匯出_dgv.Columns(4).ReadOnly = True
        薪資匯出_dgv.Columns(5).ReadOnly = True
        薪資匯出_dgv.Columns(6).ReadOnly = True
        薪資匯出_dgv.Columns(7).ReadOnly = True
        薪資匯出_dgv.Columns(8).ReadOnly = True
        薪資匯出_dgv.Columns(9).ReadOnly = True
    End Sub
End Class
