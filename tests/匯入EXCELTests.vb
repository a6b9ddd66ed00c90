Imports YD_ERP_SYS.My

''' <summary>
''' Drives the salary-transfer Excel import screen end to end against a workbook built here, then
''' checks the rows written to 薪資轉帳表 and the messages shown.
''' </summary>
Public Class 匯入EXCELTests
    <Fact>
    Public Sub 勾選的月份_are_imported_with_serials_a_month_already_there_refused_and_an_unknown_name_warned()
        執行(Sub()
               ' Three personnel records are tied to the ID codes in column 3 of the sheets; the
               ' name 無名 has no record and should be warned about.
               Dim 號 = 新號(), 甲 = "甲" & 號, 乙 = "乙" & 號, 丙 = "丙" & 號
               加人事("HR100" & 號, 甲, "A1" & 號)
               加人事("HR200" & 號, 乙, "B2" & 號)
               加人事("HR300" & 號, 丙, "C3" & 號)
               下SQL("DELETE FROM 薪資轉帳表 WHERE 結算日期 LIKE N'2028/0%'")
               下SQL("INSERT INTO 薪資轉帳表 (流水號, 人事資料流水號, 結算日期, 姓名, 給付方式) VALUES (N'M000099999', N'HR200" & 號 & "', N'2028/02/25', N'" & 乙 & "', N'帳號匯款')")
               Dim 檔 = IO.Path.Combine(IO.Path.GetTempPath(), "薪資" & 號 & ".xlsx")
               Using 簿 As New ClosedXML.Excel.XLWorkbook()
                   簿.AddWorksheet("說明").Cell(1, 1).Value = "民國年月一張"
                   ' Both month sheets carry the same rows. Row 4 is a transfer row for 甲 with a
                   ' bonus, row 5 one for 乙 without, row 7 a cash row for 丙 with only an amount
                   ' and a name, and row 8 an unknown name.
                   For Each 月 In {"11701", "11702"}
                       Dim 表 = 簿.AddWorksheet(月)
                       表.Cell(3, 1).Value = "編號"
                       表.Cell(4, 1).Value = 1 : 表.Cell(4, 2).Value = "0001-111" : 表.Cell(4, 3).Value = "A1" & 號 : 表.Cell(4, 4).Value = 1000 : 表.Cell(4, 5).Value = 30000 : 表.Cell(4, 6).Value = 31000 : 表.Cell(4, 7).Value = 甲
                       表.Cell(5, 1).Value = 2 : 表.Cell(5, 2).Value = "0002-222" : 表.Cell(5, 3).Value = "B2" & 號 : 表.Cell(5, 5).Value = 28000 : 表.Cell(5, 6).Value = 28000 : 表.Cell(5, 7).Value = 乙
                       表.Cell(7, 6).Value = 5000 : 表.Cell(7, 7).Value = 丙
                       表.Cell(8, 6).Value = 100 : 表.Cell(8, 7).Value = "無名" & 號
                   Next
                   簿.SaveAs(檔)
               End Using

               檔名填入(檔)
               管理員登入()
               Dim 畫面 = CType(開啟("匯入EXCEL"), 匯入EXCEL)
               ' The tree lists every sheet in workbook order, the note sheet included; that sheet
               ' is then unchecked so only the two month sheets import.
               Assert.Equal({"說明", "11701", "11702"}, 畫面.選擇_TreeView.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
               畫面.全選_bt.PerformClick()
               畫面.選擇_TreeView.Nodes(0).Checked = False
               畫面.匯入EXCEL_bt.PerformClick()

               Assert.Contains("無名" & 號 & " ,此人員不在人事資料中 !!!" & vbCrLf & "請追加人事資料", 訊息)
               Assert.Contains(乙 & ",此人員2028/02/25薪資資料已存在", 訊息)
               Assert.Equal("匯入完成 !!!", 訊息.Last())
               ' Sheet 11701 lands on 2028/01/25 with four rows, so the warned row is still
               ' written: 甲, 乙, 丙 and the unknown name. February adds three more because 乙 is
               ' refused, so seven serials run from M000100000 to M000100006.
               Assert.Equal(4, CInt(取值("SELECT COUNT(*) FROM 薪資轉帳表 WHERE 結算日期 = N'2028/01/25'")))
               Assert.Equal(1, CInt(取值("SELECT COUNT(*) FROM 薪資轉帳表 WHERE 結算日期 = N'2028/02/25' AND 姓名 = N'" & 乙 & "'")))
               Assert.Equal("M000100000", 取值("SELECT 流水號 FROM 薪資轉帳表 WHERE 結算日期 = N'2028/01/25' AND 人事資料流水號 = N'HR100" & 號 & "'"))
               ' A row with an amount in column 6 but no account or ID becomes a 領現 row holding
               ' that amount.
               Assert.Equal(5000.0, CDbl(取值("SELECT 領現 FROM 薪資轉帳表 WHERE 結算日期 = N'2028/02/25' AND 姓名 = N'" & 丙 & "' AND 給付方式 = N'領現'")))
               Assert.Equal("M000100006", 取值("SELECT MAX(流水號) FROM 薪資轉帳表"))
           End Sub)
    End Sub
End Class
