Imports YD_ERP_SYS.My

''' <summary>
''' Exercises the salary-transfer export screen: the range checks, one workbook sheet per month, and
''' the CSV file type.
''' </summary>
Public Class 匯出EXCELTests
    ''' <summary>
    ''' Selects the start and end months and years by item text, months first.
    ''' </summary>
    Private Sub 選月份(畫面 As 匯出EXCEL, 起年 As String, 起月 As String, 迄年 As String, 迄月 As String)
        畫面.月選_起始月_cb.SelectedItem = 起月 : 畫面.月選_結束月_cb.SelectedItem = 迄月
        畫面.月選_起始年_cb.SelectedItem = 起年 : 畫面.月選_結束年_cb.SelectedItem = 迄年
    End Sub

    <Fact>
    Public Sub 月份範圍_is_saved_one_sheet_a_month_with_transfer_rows_totals_and_cash_rows()
        執行(Sub()
               Dim 號 = 新號()
               下SQL("DELETE FROM 薪資轉帳表 WHERE 結算日期 LIKE N'2029/1%'")
               ' November holds one transfer row and one cash row (丙, 5000); December holds two
               ' transfer rows, so the total rows fall in different places on the two sheets.
               For Each 值列 In {"N'M000000901', N'2029/11/25', 1, N'0001', N'A1', 1000, 30000, NULL, 31000, N'甲', N'帳號匯款'",
                               "N'M000000900', N'2029/11/25', NULL, NULL, NULL, NULL, NULL, 5000, NULL, N'丙', N'領現'",
                               "N'M000000903', N'2029/12/25', 1, N'0001', N'A1', 2000, 30000, NULL, 32000, N'甲', N'帳號匯款'",
                               "N'M000000904', N'2029/12/25', 2, N'0002', N'B2', 0, 28000, NULL, 28000, N'乙', N'帳號匯款'"}
                   下SQL("INSERT INTO 薪資轉帳表 (流水號, 結算日期, 編號, 帳號, 身份證字號, 獎金, 薪資, 領現, 薪資合計, 姓名, 給付方式) VALUES (" & 值列 & ")")
               Next
               管理員登入()
               Dim 畫面 = CType(開啟("匯出EXCEL"), 匯出EXCEL)
               選月份(畫面, "2030", "1", "2029", "12")
               畫面.匯出EXCEL_bt.PerformClick()
               ' A start year after the end year is refused with a message.
               Assert.Equal("選擇範圍年分順序顛倒，請從新選擇", 訊息.Last())
               畫面.Close()
               畫面 = CType(開啟("匯出EXCEL"), 匯出EXCEL)
               選月份(畫面, "2018", "1", "2028", "1")
               畫面.匯出EXCEL_bt.PerformClick()
               ' January 2018 to January 2028 is refused as wider than ten years.
               Assert.Equal("選擇範圍超過10年，請從新選擇", 訊息.Last())
               畫面.Close()

               畫面 = CType(開啟("匯出EXCEL"), 匯出EXCEL)
               選月份(畫面, "2029", "11", "2029", "12")
               畫面.薪轉Ex存檔名_tb.Text = 號
               畫面.匯出EXCEL_bt.PerformClick()
               ' The saved path is read back from the dialog; its name ends in 薪轉資料 plus the text
               ' typed into the file-name box.
               Dim 檔 = 畫面.SaveFileDialog1.FileName
               Assert.EndsWith("薪轉資料" & 號 & ".xlsx", 檔)
               Assert.Equal("存檔成功 !!!" & vbNewLine & "檔案儲存於 : " & 檔, 訊息.Last())

               Using 簿 As New ClosedXML.Excel.XLWorkbook(檔)
                   ' Sheet names are the ROC year and month, so 2029/11 becomes 11811 and 2029/12
                   ' becomes 11812.
                   Assert.Equal({"11811", "11812"}, 簿.Worksheets.Select(Function(s) s.Name).OrderBy(Function(n) n).ToArray())
                   Dim 十二月 = 簿.Worksheet("11812")
                   Assert.Equal({"甲", "乙"}, {十二月.Cell(4, 7).GetString(), 十二月.Cell(5, 7).GetString()})
                   Assert.Equal(2000.0, Val(十二月.Cell(4, 4).GetString()))
                   ' December's two transfer rows sit in rows 4 and 5, so 合計 falls in row 6 with a
                   ' SUM over D4:D5.
                   Assert.Equal("合計:", 十二月.Cell(6, 3).GetString())
                   Assert.Equal("SUM(D4:D5)", 十二月.Cell(6, 4).FormulaA1.Replace(" ", ""))
                   Dim 十一月 = 簿.Worksheet("11811")
                   Assert.Equal("甲", 十一月.Cell(4, 7).GetString())
                   ' November has one transfer row, so 合計 moves up to row 5, the cash row follows
                   ' in row 6, and 共計 closes the sheet in row 7.
                   Assert.Equal("合計:", 十一月.Cell(5, 3).GetString())
                   Assert.Equal({"丙", "5000"}, {十一月.Cell(6, 7).GetString(), Val(十一月.Cell(6, 6).GetString()).ToString()})
                   Assert.Equal("共計:", 十一月.Cell(7, 3).GetString())
               End Using
               IO.File.Delete(檔)
               畫面.Close()

               ' The CSV file type saves the last sheet (11811) as its shown text.
               畫面 = CType(開啟("匯出EXCEL"), 匯出EXCEL)
               選月份(畫面, "2029", "11", "2029", "12")
               畫面.薪轉Ex存檔名_tb.Text = 號
               回答.Enqueue("CSV Files (*.csv)")
               畫面.匯出EXCEL_bt.PerformClick()
               檔 = 畫面.SaveFileDialog1.FileName
               Assert.EndsWith("薪轉資料" & 號 & ".csv", 檔)
               Dim 行 = IO.File.ReadAllLines(檔)
               ' The first CSV line carries only the heading text, padded with commas that are
               ' trimmed before comparing.
               Assert.Equal("示範商行", 行(0).TrimEnd(","c))
               ' Amounts keep their thousands separators, which is why they appear quoted in the
               ' CSV line.
               Assert.Contains("1,0001,A1,""1,000"",""30,000"",""31,000"",甲", 行)
               IO.File.Delete(檔)
               畫面.Close()
           End Sub)
    End Sub
End Class
