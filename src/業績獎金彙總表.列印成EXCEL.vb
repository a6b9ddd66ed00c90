' Exports whichever bonus grid is on show into a new Excel workbook: the summary grid when it is
' visible, and the detail grid otherwise. The click handler starts Excel and adds a sheet. It
' writes three title lines and a heading row 4, then copies the grid rows from row 5 onward. After
' the data it adds a row of SUM formulas and four freight lines taken from the numeric inputs. The
' field N1 is set during the copy and holds the last data row index. The totals use it, and so
' does BB, which formats ranges built from N1, so BB must run after the copy.
Option Explicit On
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Strings
Partial Public Class 業績獎金彙總表
    Inherits System.Windows.Forms.Form

    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents 獎金彙總_dgv As DataGridView
    Friend WithEvents 獎金明細表_dgv As DataGridView
    Friend WithEvents NUD2 As NumericUpDown
    Friend WithEvents NUD3 As NumericUpDown
    Friend WithEvents NUD4 As NumericUpDown
    Friend WithEvents NUD5 As NumericUpDown

    ''' <summary>
    ''' These are fields so that BB and the handler work on the same application and sheet. Each
    ''' click replaces them with a new Excel instance.
    ''' </summary>
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet
    ''' <summary>
    ''' Holds the index of the last copied grid row, so data fills sheet rows 5 to N1 + 5.
    ''' </summary>
    Dim N1 As Integer
    Private Sub 列印成EXCEL_bt_Click(sender As Object, e As EventArgs) Handles 列印成EXCEL_bt.Click

        ' Starts a new Excel process by ProgID on every click. Earlier instances stay open.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add()
        xlApp.DisplayAlerts = True
        xlBook.Activate()
        xlSheet = 新增工作表(xlBook)
        xlSheet.Activate()

        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

        ' Reset so an earlier export's row count does not carry over. With an empty grid it stays
        ' 0, and the totals land on row 6 and sum only the empty row 5.
        N1 = 0
        ' The choice rests only on the summary grid's visibility. The detail grid is exported
        ' whenever the summary is hidden, whatever its own state.
        If 獎金彙總_dgv.Visible = True Then
            xlSheet.Cells(1, 1) = "示範商行"
            xlSheet.Cells(2, 1) = "業績獎金彙總表"
            ' The dates join as text in their default string form, which follows the current
            ' culture.
            xlSheet.Cells(3, 1) = "日期區間:" & 開始日期_dtp.Value & " ~ " & 結束日期_dtp.Value

            xlSheet.Cells(4, 1) = "編號"
            xlSheet.Cells(4, 2) = "業務姓名"
            xlSheet.Cells(4, 3) = "銷貨總額"
            xlSheet.Cells(4, 4) = "成本"
            xlSheet.Cells(4, 6) = "運費"
            xlSheet.Cells(4, 7) = "稅額(2.5%)"
            xlSheet.Cells(4, 8) = "稅額(發票)"
            xlSheet.Cells(4, 9) = "其他(傭金)"
            xlSheet.Cells(4, 10) = "手續費(刷卡)"
            xlSheet.Cells(4, 11) = "業績毛利"
            xlSheet.Cells(4, 12) = "獎金"
            xlSheet.Cells(4, 5) = "管銷"

            For i = 0 To 獎金彙總_dgv.Rows.Count - 1
                ' Grid row i goes to sheet row i + 5, so grid row 0 lands on row 5, right under
                ' the headings. Cells are read by column name, so a renamed grid column fails
                ' here.
                xlSheet.Cells(i + 5, 1) = 獎金彙總_dgv.Rows(i).Cells("編號").Value
                xlSheet.Cells(i + 5, 2) = 獎金彙總_dgv.Rows(i).Cells("姓名").Value
                xlSheet.Cells(i + 5, 3) = 獎金彙總_dgv.Rows(i).Cells("銷貨總額").Value
                xlSheet.Cells(i + 5, 4) = 獎金彙總_dgv.Rows(i).Cells("成本").Value
                xlSheet.Cells(i + 5, 6) = 獎金彙總_dgv.Rows(i).Cells("運費").Value
                xlSheet.Cells(i + 5, 7) = 獎金彙總_dgv.Rows(i).Cells("稅額(2.5%)").Value
                xlSheet.Cells(i + 5, 9) = 獎金彙總_dgv.Rows(i).Cells("其他(傭金)").Value
                xlSheet.Cells(i + 5, 10) = 獎金彙總_dgv.Rows(i).Cells("手續費(刷卡)").Value
                xlSheet.Cells(i + 5, 11) = 獎金彙總_dgv.Rows(i).Cells("毛利").Value
                xlSheet.Cells(i + 5, 12) = 獎金彙總_dgv.Rows(i).Cells("獎金").Value
                xlSheet.Cells(i + 5, 5) = 獎金彙總_dgv.Rows(i).Cells("管銷").Value
                xlSheet.Cells(i + 5, 8) = 獎金彙總_dgv.Rows(i).Cells("稅額(發票)").Value
                ' N1 ends as the last grid row index. With no rows the loop never runs, and N1
                ' stays 0.
                N1 = i
            Next
        Else
            xlSheet.Cells(1, 1) = "示範商行"
            xlSheet.Cells(2, 1) = "業績明細表"
            xlSheet.Cells(3, 1) = "日期區間:" & 開始日期_dtp.Value & " ~ " & 結束日期_dtp.Value

            xlSheet.Cells(4, 1) = "編號"
            ' The detail layout differs from the summary in three cells. Column B reads 名稱, E
            ' reads 管銷費用 and L reads 獎金基礎.
            xlSheet.Cells(4, 2) = "客戶姓名"
            xlSheet.Cells(4, 3) = "銷貨總額"
            xlSheet.Cells(4, 4) = "成本"
            xlSheet.Cells(4, 6) = "運費"
            xlSheet.Cells(4, 7) = "稅額(2.5%)"
            xlSheet.Cells(4, 8) = "稅額(發票)"
            xlSheet.Cells(4, 9) = "其他(傭金)"
            xlSheet.Cells(4, 10) = "手續費(刷卡)"
            xlSheet.Cells(4, 11) = "業績毛利"
            xlSheet.Cells(4, 12) = "獎金"
            xlSheet.Cells(4, 5) = "管銷"

            For i = 0 To 獎金明細表_dgv.Rows.Count - 1
                xlSheet.Cells(i + 5, 1) = 獎金明細表_dgv.Rows(i).Cells("編號").Value
                xlSheet.Cells(i + 5, 2) = 獎金明細表_dgv.Rows(i).Cells("名稱").Value
                xlSheet.Cells(i + 5, 3) = 獎金明細表_dgv.Rows(i).Cells("銷貨總額").Value
                xlSheet.Cells(i + 5, 4) = 獎金明細表_dgv.Rows(i).Cells("成本").Value
                xlSheet.Cells(i + 5, 6) = 獎金明細表_dgv.Rows(i).Cells("運費").Value
                xlSheet.Cells(i + 5, 7) = 獎金明細表_dgv.Rows(i).Cells("稅額(2.5%)").Value
                xlSheet.Cells(i + 5, 9) = 獎金明細表_dgv.Rows(i).Cells("其他(傭金)").Value
                xlSheet.Cells(i + 5, 10) = 獎金明細表_dgv.Rows(i).Cells("手續費(刷卡)").Value
                xlSheet.Cells(i + 5, 11) = 獎金明細表_dgv.Rows(i).Cells("毛利").Value
                xlSheet.Cells(i + 5, 12) = 獎金明細表_dgv.Rows(i).Cells("獎金基礎").Value
                xlSheet.Cells(i + 5, 5) = 獎金明細表_dgv.Rows(i).Cells("管銷費用").Value
                xlSheet.Cells(i + 5, 8) = 獎金明細表_dgv.Rows(i).Cells("稅額(發票)").Value
                N1 = i
            Next
        End If

        ' The totals sit one row below the data. For example, 3 grid rows give N1 = 2, data on
        ' rows 5 to 7, and =SUM(C5:C7) on row 8. Columns A and L get no total.
        xlSheet.Cells(N1 + 6, 2) = "合計"
        xlSheet.Cells(N1 + 6, 3) = "=SUM(C5:C" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 4) = "=SUM(D5:D" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 6) = "=SUM(F5:F" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 7) = "=SUM(G5:G" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 8) = "=SUM(H5:H" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 9) = "=SUM(I5:I" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 10) = "=SUM(J5:J" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 11) = "=SUM(K5:K" & N1 + 5 & ")"
        xlSheet.Cells(N1 + 6, 5) = "=SUM(E5:E" & N1 + 5 & ")"

        ' Four extra lines follow on rows N1 + 7 to N1 + 10, with labels in C and values in F.
        ' They fall inside BB's number format range but outside its borders.
        xlSheet.Cells(N1 + 7, 3) = "扣運費(上月已結)"
        xlSheet.Cells(N1 + 7, 6) = NUD2.Value
        xlSheet.Cells(N1 + 8, 3) = "已出貨未扣款"
        xlSheet.Cells(N1 + 8, 6) = NUD3.Value
        xlSheet.Cells(N1 + 9, 3) = "代運費"
        xlSheet.Cells(N1 + 9, 6) = NUD4.Value
        xlSheet.Cells(N1 + 10, 3) = "共計"
        xlSheet.Cells(N1 + 10, 6) = NUD5.Value


        ' Runs after every write, because BB's ranges depend on the final N1.
        Call BB(xlApp, xlSheet)


        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()
        ' The workbook is neither saved nor closed here. It stays open, minimized, for the user.
        MsgBox("列印完成。")
    End Sub

    Private Shared Function 新增工作表(xlBook As Excel.Workbook) As Excel.Worksheet
        ' Worksheets.Add returns the sheet it inserts, and the handler then activates it.
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Bold titles and headings, amounts in C to L as #,##0 down to the freight lines (row N1 + 10),
    ''' and a thin grid with medium outer edges from the headings (row 4) to the 合計 row N1 + 6.
    ''' </summary>
    Private Sub BB(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        xlSheet.Range("A1:L4").Select()
        myExcel.Selection.Font.Bold = True
        ' Widens column B, which holds the names.
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = 16
        ' The range reaches N1 + 10 so the freight values get the same format. For example, N1 = 2
        ' gives C5:L12.
        xlSheet.Range("C5:L" & N1 + 10).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        xlSheet.Range("A4:L" & N1 + 6).Select()
        ' Diagonal lines are cleared first, so the selection keeps only edge and inside lines.
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
        For Each 邊 In {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlInsideVertical, Excel.XlBordersIndex.xlInsideHorizontal}
            With myExcel.Selection.Borders(邊)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = 0
                .TintAndShade = 0
                ' The two inside borders get thin lines, and the four outer edges get medium ones.
                .Weight = If(邊 = Excel.XlBordersIndex.xlInsideVertical Or 邊 = Excel.XlBordersIndex.xlInsideHorizontal, Excel.XlBorderWeight.xlThin, Excel.XlBorderWeight.xlMedium)
            End With
        Next
    End Sub
End Class
