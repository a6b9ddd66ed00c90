' Builds a new, visible Excel workbook from the form's grids, as either a detail or a summary
' expense sheet depending on which radio button is checked. The click handler writes a title row
' and a heading row, one sheet row per grid row from row 3 on with a running cash-balance formula,
' and then a blank marker, a totals row and a signature row below the last data row. The handler
' sets the shared N1 to the last data row before calling AA, BB or CC, and those helpers size
' their ranges from it, so they must run after the row loop.
Imports Microsoft.Office.Interop

Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    Private Sub 支付單列印成EXCEL_Click(sender As Object, e As EventArgs) Handles 支付單列印成EXCEL.Click

        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add()
        xlApp.DisplayAlerts = True
        xlBook.Activate()
        xlSheet = 新增工作表(xlBook)
        xlSheet.Activate()
        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
        xlSheet.Cells(1, 1) = "年度"
        ' Converts the Gregorian year to the ROC year, e.g. 2024 - 1911 = 113.
        xlSheet.Cells(1, 2) = Year(Today) - 1911

        ' If both or neither of the radio buttons are checked, neither branch runs, and the sheet
        ' holds only the year before the page steps below.
        If 明細_rb.Checked = True And 彙總_rb.Checked = False Then
            xlSheet.Cells(1, 3) = "晨光商行-營運費用收支明細表"
            xlSheet.Cells(2, 1) = "收款日期"
            xlSheet.Cells(2, 2) = "會計科目"
            xlSheet.Cells(2, 3) = "客戶或用途"
            xlSheet.Cells(2, 4) = "零用金"
            xlSheet.Cells(2, 5) = "支票"
            xlSheet.Cells(2, 6) = "收入"
            xlSheet.Cells(2, 7) = "支出"
            xlSheet.Cells(2, 8) = "現金餘額"
            xlSheet.Cells(2, 9) = "票期"


            N1 = 2
            For A = 0 To 明細_dgv.Rows.Count - 1
                ' Every row gets the same date, taken from 申請日期_dtp, not a date from the grid row.
                xlSheet.Cells(A + 3, 1) = 申請日期_dtp.Value
                xlSheet.Cells(A + 3, 2) = 明細_dgv.Rows(A).Cells("會計科目").Value
                xlSheet.Cells(A + 3, 3) = 明細_dgv.Rows(A).Cells("用途").Value
                xlSheet.Cells(A + 3, 4) = 明細_dgv.Rows(A).Cells("零用金").Value
                xlSheet.Cells(A + 3, 5) = 明細_dgv.Rows(A).Cells("支票").Value
                xlSheet.Cells(A + 3, 6) = 明細_dgv.Rows(A).Cells("現金").Value
                xlSheet.Cells(A + 3, 7) = 明細_dgv.Rows(A).Cells("支出").Value
                xlSheet.Cells(A + 3, 9) = 明細_dgv.Rows(A).Cells("票期").Value
                ' The balance in H is D + F - G, so 支票 (E) never enters it; each later row adds to
                ' the row above, e.g. row 4 gets =H3+D4+F4-G4.
                If A = 0 Then
                    xlSheet.Cells(A + 3, 8) = "=D3+F3-G3"
                Else
                    xlSheet.Cells(A + 3, 8) = "=H" & A + 2 & "+D" & A + 3 & "+F" & A + 3 & "-G" & A + 3 & ""
                End If
                ' This bolds whatever Excel currently has selected, not the row just written.
                With xlApp.Selection
                    .Font.Bold = True
                End With
                ' N1 ends as the last data row. If the grid has no rows, N1 stays at 2, the
                ' header row.
                N1 = A + 3
                N2 = A + 3
            Next
            ' With 5 grid rows, data fills rows 3 to 7 and N1 = 7: the marker goes in row 8, the
            ' totals in row 9 and the signature in row 10.
            xlSheet.Cells(N1 + 1, 3) = "以下空白"
            xlSheet.Cells(N1 + 3, 1) = "簽核(點交)"
            xlSheet.Cells(N1 + 3, 7) = "製表 : " & 申請人_tb.Text & " - " & 申請日期_dtp.Value
            ' Each SUM runs from row 3 to N1 + 1, so it also covers the marker row, whose text
            ' sits only in column C.
            xlSheet.Cells(N1 + 2, 4) = "=SUM(D3:D" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 5) = "=SUM(E3:E" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 6) = "=SUM(F3:F" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 7) = "=SUM(G3:G" & N1 + 1 & ")"
            ' The total balance repeats the last running balance; with an empty grid N1 is 2, so
            ' it points at the heading cell H2.
            xlSheet.Cells(N1 + 2, 8) = "=H" & N1
            xlSheet.Cells(N1 + 2, 1) = "合計"
            ' AA sets widths and number formats and BB draws the grid; the summary branch gets
            ' both from CC alone.
            Call AA(xlApp, xlSheet)
            Call BB(xlApp, xlSheet)
        ElseIf 明細_rb.Checked = False And 彙總_rb.Checked = True Then
            xlSheet.Cells(1, 3) = "晨光商行-營運費用收支彙總簡表" & " - " & Format(開始日期_dtp.Value, "yyyy/MM/dd") & " 到 " & Format(結束日期_dtp.Value, "yyyy/MM/dd")
            xlSheet.Cells(2, 1) = "日期"
            xlSheet.Cells(2, 2) = "主項"
            xlSheet.Cells(2, 3) = "子項"
            xlSheet.Cells(2, 4) = "子細項"
            xlSheet.Cells(2, 5) = "零用金"
            xlSheet.Cells(2, 6) = "支票"
            xlSheet.Cells(2, 7) = "收入"
            xlSheet.Cells(2, 8) = "支出"
            xlSheet.Cells(2, 9) = "現金餘額"


            N1 = 2
            For A = 0 To 財務彙總_dgv.Rows.Count - 1
                ' Only the year and month of the end date are kept, e.g. "2024/03/31" becomes
                ' "2024/03", the same on every row.
                xlSheet.Cells(A + 3, 1) = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 7)
                xlSheet.Cells(A + 3, 2) = 財務彙總_dgv.Rows(A).Cells("主項").Value
                xlSheet.Cells(A + 3, 3) = 財務彙總_dgv.Rows(A).Cells("子項").Value
                xlSheet.Cells(A + 3, 4) = 財務彙總_dgv.Rows(A).Cells("子細項").Value
                xlSheet.Cells(A + 3, 5) = 財務彙總_dgv.Rows(A).Cells("零用金").Value
                xlSheet.Cells(A + 3, 6) = 財務彙總_dgv.Rows(A).Cells("支票").Value
                xlSheet.Cells(A + 3, 7) = 財務彙總_dgv.Rows(A).Cells("現金").Value
                xlSheet.Cells(A + 3, 8) = 財務彙總_dgv.Rows(A).Cells("支出").Value
                If A = 0 Then
                    xlSheet.Cells(A + 3, 9) = "=E3+G3-H3"
                Else
                    xlSheet.Cells(A + 3, 9) = "=I" & A + 2 & "+E" & A + 3 & "+G" & A + 3 & "-H" & A + 3 & ""
                End If
                With xlApp.Selection
                    .Font.Bold = True
                End With
                N1 = A + 3
                N2 = A + 3
            Next
            xlSheet.Cells(N1 + 1, 2) = "以下空白"
            xlSheet.Cells(N1 + 3, 1) = "簽核"
            ' The summary is signed with the global user name and today's date, while the detail
            ' sheet uses the applicant box and the application date.
            xlSheet.Cells(N1 + 3, 5) = "製表 : " & 全域變數.gUserName & " - " & Today()
            xlSheet.Cells(N1 + 2, 5) = "=SUM(E3:E" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 6) = "=SUM(F3:F" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 7) = "=SUM(G3:G" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 8) = "=SUM(H3:H" & N1 + 1 & ")"
            xlSheet.Cells(N1 + 2, 9) = "=I" & N1
            xlSheet.Cells(N1 + 2, 1) = "合計"
            ' CC also calls BB, so the summary gets the same border grid.
            Call CC(xlApp, xlSheet)
        End If


        ' Clears any print area, so Excel prints the whole used range.
        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        ' The window was maximized while the sheet was filled and is minimized once the export is
        ' done.
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()
        MsgBox("列印完成。")
    End Sub

    Private Shared Function 新增工作表(xlBook As Excel.Workbook) As Excel.Worksheet
        ' Each call adds one more sheet to the workbook and returns it, so every export writes to
        ' its own new sheet.
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Detail sheet: bold title and headings, wider 會計科目/用途 columns, amounts in D to H as #,##0
    ''' down to the 合計 row N1 + 2.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        xlSheet.Range("A1:I2").Select()
        myExcel.Selection.Font.Bold = True
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = 18
        xlSheet.Columns("C:C").Select()
        myExcel.Selection.ColumnWidth = 30
        ' Columns D to H cover 零用金 through 現金餘額 on the detail sheet.
        xlSheet.Range("D3:H" & N1 + 2).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
    End Sub

    ''' <summary>
    ''' Draws a thin grid on columns A to I from the headings (row 2) to the 合計 row N1 + 2, with
    ''' medium outer edges. Both sheets use these columns.
    ''' </summary>
    Private Sub BB(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        xlSheet.Range("A2:I" & N1 + 2).Select()
        ' Diagonal lines are cleared first, so no diagonal remains inside the grid.
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
        ' Inside lines are drawn thin and the four outer edges medium, as chosen by the Weight
        ' expression below.
        For Each 邊 In {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlInsideVertical, Excel.XlBordersIndex.xlInsideHorizontal}
            With myExcel.Selection.Borders(邊)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = 0
                .TintAndShade = 0
                .Weight = If(邊 = Excel.XlBordersIndex.xlInsideVertical Or 邊 = Excel.XlBordersIndex.xlInsideHorizontal, Excel.XlBorderWeight.xlThin, Excel.XlBorderWeight.xlMedium)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Summary sheet: bold title and headings, wider 主項/子項/子細項 columns, amounts in E to I as
    ''' #,##0, then the same grid as the detail sheet.
    ''' </summary>
    Private Sub CC(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        xlSheet.Range("A1:I2").Select()
        myExcel.Selection.Font.Bold = True
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = 16
        xlSheet.Columns("C:C").Select()
        myExcel.Selection.ColumnWidth = 16
        xlSheet.Columns("D:D").Select()
        myExcel.Selection.ColumnWidth = 20
        xlSheet.Range("E3:I" & N1 + 2).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        BB(myExcel, xlSheet)
    End Sub
End Class
