' Builds a new Excel workbook from two grids on this payables form. Supplier rows go from sheet
' row 3 and are followed by a totals row of SUM formulas; the per-term totals grid is written
' three rows below that. The method keeps the Excel objects in the form-level fields xlApp, xlBook
' and xlSheet and the row markers in N1 and N2, and calls BB and CC on the same sheet between and
' after the blocks.
Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    Private Sub 匯出Excel_bt_Click(sender As Object, e As EventArgs) Handles 匯出Excel_bt.Click
        xlApp = CreateObject("Excel.Application")
        xlApp.Visible = True
        xlApp.DisplayAlerts = True
        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        xlBook = xlApp.Workbooks.Add
        xlSheet = 新增工作表(xlBook)
        xlBook.Activate()
        xlSheet.Activate()
        ' Format gives "yyyy/MM/dd", so taking its first 7 characters leaves only "yyyy/MM" in the
        ' title.
        xlSheet.Cells(1, 1) = "範例公司-採購應付帳款 - " & Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 7)
        xlSheet.Cells(2, 1) = "編號 "
        xlSheet.Cells(2, 2) = "供應商"
        xlSheet.Cells(2, 3) = "當月貨款"
        xlSheet.Cells(2, 4) = "稅金"
        xlSheet.Cells(2, 5) = "廣告"
        xlSheet.Cells(2, 6) = "其他扣款"
        xlSheet.Cells(2, 7) = "實付金額"
        xlSheet.Cells(2, 8) = "票期"
        xlSheet.Cells(2, 9) = "公司"
        xlSheet.Cells(2, 10) = "個人"
        xlSheet.Cells(2, 11) = "支票_公司"
        xlSheet.Cells(2, 12) = "支票_私人"

        ' Rows 1 and 2 hold the title and headers, so grid row X1 goes to sheet row X1+3; with 5
        ' grid rows that is rows 3 to 7, and N2 ends at 7.
        For X1 As Integer = 0 To 供應商1_dgv.Rows.Count - 1
            xlSheet.Cells(X1 + 3, 1) = 供應商1_dgv.Rows(X1).Cells("編號").Value
            xlSheet.Cells(X1 + 3, 2) = 供應商1_dgv.Rows(X1).Cells("供應商").Value
            xlSheet.Cells(X1 + 3, 3) = 供應商1_dgv.Rows(X1).Cells("當月貨款").Value
            xlSheet.Cells(X1 + 3, 4) = 供應商1_dgv.Rows(X1).Cells("稅金").Value
            xlSheet.Cells(X1 + 3, 5) = 供應商1_dgv.Rows(X1).Cells("廣告").Value
            xlSheet.Cells(X1 + 3, 6) = 供應商1_dgv.Rows(X1).Cells("其他扣款").Value
            xlSheet.Cells(X1 + 3, 7) = 供應商1_dgv.Rows(X1).Cells("實付金額").Value
            xlSheet.Cells(X1 + 3, 8) = 供應商1_dgv.Rows(X1).Cells("票期").Value
            xlSheet.Cells(X1 + 3, 9) = 供應商1_dgv.Rows(X1).Cells("公司").Value
            xlSheet.Cells(X1 + 3, 10) = 供應商1_dgv.Rows(X1).Cells("個人").Value
            xlSheet.Cells(X1 + 3, 11) = 供應商1_dgv.Rows(X1).Cells("支票_公司").Value
            xlSheet.Cells(X1 + 3, 12) = 供應商1_dgv.Rows(X1).Cells("支票_私人").Value
            N2 = X1 + 3
        Next

        ' N2 is set only inside the loop, so with an empty grid it keeps its earlier value. With
        ' N2 = 7, row 8 gets =SUM(C3:C7), and columns H, K and L are left without a total.
        xlSheet.Cells(N2 + 1, 1) = "合計"
        xlSheet.Cells(N2 + 1, 3) = "=SUM(C3:C" & N2 & ")"
        xlSheet.Cells(N2 + 1, 4) = "=SUM(D3:D" & N2 & ")"
        xlSheet.Cells(N2 + 1, 5) = "=SUM(E3:E" & N2 & ")"
        xlSheet.Cells(N2 + 1, 6) = "=SUM(F3:F" & N2 & ")"
        xlSheet.Cells(N2 + 1, 7) = "=SUM(G3:G" & N2 & ")"
        xlSheet.Cells(N2 + 1, 9) = "=SUM(I3:I" & N2 & ")"
        xlSheet.Cells(N2 + 1, 10) = "=SUM(J3:J" & N2 & ")"

        ' BB runs after the totals row and before the second block is written.
        BB(xlApp, xlSheet)
        ' The second block starts three rows below the totals row, in columns H to J; with N2 = 7
        ' its header is row 11 and its data starts at row 12.
        xlSheet.Cells(N2 + 4, 8) = "票期"
        xlSheet.Cells(N2 + 4, 9) = "公司"
        xlSheet.Cells(N2 + 4, 10) = "個人"
        N1 = N2 + 4
        If (合計_dgv.Rows.Count = 0) Then
        Else
            For X1 As Integer = 0 To 合計_dgv.Rows.Count - 1
                xlSheet.Cells(X1 + N2 + 5, 8) = 合計_dgv.Rows(X1).Cells("票期").Value
                xlSheet.Cells(X1 + N2 + 5, 9) = 合計_dgv.Rows(X1).Cells("公司").Value
                xlSheet.Cells(X1 + N2 + 5, 10) = 合計_dgv.Rows(X1).Cells("個人").Value
                ' N1 ends on the last per-term row, or stays on the header row when 合計_dgv is empty.
                N1 = X1 + N2 + 5
            Next
        End If
        ' CC runs once both blocks are written and N1 marks the last row used.
        CC(xlApp, xlSheet)

        '列印設定
        xlSheet.PageSetup.PrintArea = ""
        '選取範圍
        xlApp.Cells.Select()
        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        MsgBox("列印完成!!!")
    End Sub

End Class
