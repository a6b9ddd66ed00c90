' Rebuilds the payables summary for one period, starting by loading supplier rows into 供應商_dgv.
' For each row it adds up the matching 金額 values from 外埔報表_dgv, then works out tax, advertising,
' other deductions, the net payment, its company/personal split and a cheque date. Rows with a
' nonzero 當月貨款 are then copied into 供應商1_dgv, totalled into the summary text boxes and formatted
' before Set_清單3 runs. The method depends on shared form state (da, conn, dr, ds1, da3, PA21,
' PA22, PA36, NN1), and 外埔報表_dgv must already hold the period's rows when it is called.
Imports System.Data.SqlClient

Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills both supplier grids and the totals, so it must run again whenever 外埔報表_dgv or DTP1
    ''' changes.
    ''' </summary>
    Private Sub Set_清單1()
        供應商_dgv.DataSource = Nothing
        ' Fill adds to whatever ds1 already holds, so clearing here stops rows from a previous run
        ' piling up.
        ds1.Clear()

        供應商_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        供應商_dgv.ColumnHeadersHeight = 40
        供應商_dgv.AllowUserToAddRows = False
        供應商_dgv.RowTemplate.Height = 30
        ' The Fill below reads through da, so this call must leave da ready to fill.
        SQL_採購系統管理.SQL_採購對帳單_總表()
        da.Fill(ds1)
        供應商_dgv.DataSource = ds1.Tables(0)
        ' conn is closed once the rows are in ds1, because everything after this point works on
        ' grid cells rather than the database.
        conn.Close()

        供應商_dgv.Columns(0).FillWeight = 50
        供應商_dgv.Columns(1).FillWeight = 120
        供應商_dgv.Columns(2).FillWeight = 70
        供應商_dgv.Columns(3).Visible = False
        供應商_dgv.Columns(4).FillWeight = 50
        供應商_dgv.Columns(5).FillWeight = 80
        供應商_dgv.Columns(6).Visible = False
        供應商_dgv.Columns(7).FillWeight = 50
        供應商_dgv.Columns(8).FillWeight = 80
        供應商_dgv.Columns(9).FillWeight = 80
        供應商_dgv.Columns(10).FillWeight = 80
        供應商_dgv.Columns(11).Visible = False
        供應商_dgv.Columns(12).FillWeight = 80
        供應商_dgv.Columns(13).FillWeight = 50
        供應商_dgv.Columns(14).FillWeight = 50
        供應商_dgv.Columns(15).FillWeight = 100
        供應商_dgv.Columns(16).FillWeight = 100
        供應商_dgv.Columns(17).FillWeight = 150
        供應商_dgv.Columns(18).FillWeight = 70
        供應商_dgv.Columns(19).Visible = False

        供應商_dgv.Columns(0).ReadOnly = True
        供應商_dgv.Columns(1).ReadOnly = True
        供應商_dgv.Columns(2).ReadOnly = True
        供應商_dgv.Columns(5).ReadOnly = True
        供應商_dgv.Columns(8).ReadOnly = True
        供應商_dgv.Columns(10).ReadOnly = True
        供應商_dgv.Columns(14).ReadOnly = True
        供應商_dgv.Columns(15).ReadOnly = True
        供應商_dgv.Columns(16).ReadOnly = True

        資料筆數1_tb.Text = 供應商_dgv.Rows.Count
        供應商_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        供應商_dgv.Columns(4).DefaultCellStyle.BackColor = Color.MistyRose
        供應商_dgv.Columns(7).DefaultCellStyle.BackColor = Color.MistyRose
        供應商_dgv.Columns(9).DefaultCellStyle.BackColor = Color.MistyRose
        供應商_dgv.Columns(12).DefaultCellStyle.BackColor = Color.MistyRose
        供應商_dgv.Columns(13).DefaultCellStyle.BackColor = Color.MistyRose

        ' Each pass finishes one supplier row, and later steps read values written by earlier
        ' ones: 當月貨款 feeds 稅金 and 廣告, those feed 實付金額, and 實付金額 feeds 公司 and 個人.
        For i = 0 To 供應商_dgv.Rows.Count - 1
            Dim AA1 As String
            AA1 = 供應商_dgv.Item("編號", i).Value.ToString

            ' A blank 編號 marks a supplier row with no stored figures, so it takes its number from
            ' 廠商編碼 and starts with zero rates and a zero amount. Rows that already have a number
            ' keep the 當月貨款 they were loaded with.
            If 供應商_dgv.Item("編號", i).Value.ToString = "" Then
                供應商_dgv.Item("編號", i).Value = 供應商_dgv.Item("廠商編碼", i).Value.ToString

                供應商_dgv.Item("稅金1", i).Value = "0"
                供應商_dgv.Item("廣告1", i).Value = "0"
                供應商_dgv.Item("當月貨款", i).Value = "0"

                ' PA36 is the shared parameter the lookup reads, and dr carries its result. If no
                ' row comes back, 供應商 keeps its loaded value, which the name match below then
                ' uses.
                PA36 = 供應商_dgv.Item("廠商編碼", i).Value.ToString
                SQL_採購系統管理.SQL_採購對帳單_總表供應商外埔()
                If dr.Read Then
                    供應商_dgv.Item("供應商", i).Value = dr("簡稱").ToString
                End If

            End If

            ' Suppliers are matched by exact name text, not by code, and Val turns a non-numeric
            ' 金額 into 0. For example, two matching rows of 1200 and 800 on a zero-based row give
            ' 當月貨款 = 2000.
            For y = 0 To 外埔報表_dgv.Rows.Count - 1
                If 供應商_dgv.Item("供應商", i).Value.ToString = 外埔報表_dgv.Item("供應商", y).Value.ToString Then
                    供應商_dgv.Item("當月貨款", i).Value = Val(供應商_dgv.Item("當月貨款", i).Value) + Val(外埔報表_dgv.Item("金額", y).Value)
                End If
            Next

            ' A blank tax rate falls back to the default in 稅金1. Tax is 當月貨款 / 100 × 稅金%, so 10000
            ' at 5 gives 500.
            If 供應商_dgv.Item("稅金%", i).Value.ToString = "" Then
                供應商_dgv.Item("稅金%", i).Value = 供應商_dgv.Item("稅金1", i).Value.ToString
            End If
            供應商_dgv.Item("稅金", i).Value = (供應商_dgv.Item("當月貨款", i).Value) / 100 * (供應商_dgv.Item("稅金%", i).Value)

            ' Advertising follows the same pattern as tax: a blank 廣告% falls back to 廣告1, and
            ' 10000 at 2 gives 200.
            If 供應商_dgv.Item("廣告%", i).Value.ToString = "" Then
                供應商_dgv.Item("廣告%", i).Value = 供應商_dgv.Item("廣告1", i).Value.ToString
            End If
            供應商_dgv.Item("廣告", i).Value = (供應商_dgv.Item("當月貨款", i).Value) / 100 * (供應商_dgv.Item("廣告%", i).Value)

            ' 其他扣款 is set to "0" when blank so that the subtraction below has a number to work
            ' with. 實付金額 = 當月貨款 − 稅金 − 廣告 − 其他扣款, so 10000 − 500 − 200 − 300 = 9000.
            If 供應商_dgv.Item("其他扣款", i).Value.ToString = "" Then
                供應商_dgv.Item("其他扣款", i).Value = "0"
            End If
            供應商_dgv.Item("實付金額", i).Value = (供應商_dgv.Item("當月貨款", i).Value) - (供應商_dgv.Item("稅金", i).Value) - (供應商_dgv.Item("廣告", i).Value) - (供應商_dgv.Item("其他扣款", i).Value)

            ' 公司% is the only input to the split, because 個人% is always overwritten with 100 −
            ' 公司%. With 公司% = 60, 個人% becomes 40, and a net of 9000 splits into 公司 5400 and 個人
            ' 3600.
            If 供應商_dgv.Item("公司%", i).Value.ToString = "" Then
                供應商_dgv.Item("公司%", i).Value = "0"
            End If
            ' Whatever this blank check writes into 個人% is replaced on the next line, so an
            ' entered personal percentage never survives.
            If 供應商_dgv.Item("個人%", i).Value.ToString = "" Then
                供應商_dgv.Item("個人%", i).Value = "0"
            End If
            供應商_dgv.Item("個人%", i).Value = 100 - 供應商_dgv.Item("公司%", i).Value
            供應商_dgv.Item("公司", i).Value = (供應商_dgv.Item("實付金額", i).Value) / 100 * (供應商_dgv.Item("公司%", i).Value)
            供應商_dgv.Item("個人", i).Value = (供應商_dgv.Item("實付金額", i).Value) / 100 * (供應商_dgv.Item("個人%", i).Value)

            ' PA21 passes this row's 票期1 into Set_票期計算, and the computed day comes back through
            ' PA22.
            PA21 = 供應商_dgv.Item("票期1", i).Value.ToString
            Set_票期計算()
            ' An existing 票期 is left as it is. A blank one becomes the first seven characters of
            ' DTP1 in "yyyy/MM/dd" form (year and month), followed by "/" and PA22.
            If 供應商_dgv.Item("票期", i).Value.ToString = "" Then
                供應商_dgv.Item("票期", i).Value = Microsoft.VisualBasic.Left(Format(DTP1.Value, "yyyy/MM/dd"), 7) & "/" & PA22
            End If

        Next

        ' Counts the rows with a nonzero 當月貨款, which are the rows that will be carried into
        ' 供應商1_dgv.
        NN1 = 0
        For i = 0 To 供應商_dgv.Rows.Count - 1
            If 供應商_dgv.Item("當月貨款", i).Value = 0 Then
            Else
                NN1 = NN1 + 1
            End If
        Next

        供應商1_dgv.DataSource = Nothing
        ' da3 is cleared for the same reason as ds1, so that the fill below does not append to an
        ' earlier result.
        da3.Clear()

        供應商1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        供應商1_dgv.ColumnHeadersHeight = 40
        供應商1_dgv.AllowUserToAddRows = False
        供應商1_dgv.RowTemplate.Height = 30
        ' The rows returned here are the slots the copy loop overwrites by position. The result
        ' therefore needs at least one row for each supplier whose 當月貨款 is nonzero, or the index
        ' NN1 runs past the grid.
        SQL_採購系統管理.SQL_採購對帳單_總表1()
        da.Fill(da3)
        供應商1_dgv.DataSource = da3.Tables(0)
        conn.Close()

        供應商1_dgv.Columns(0).FillWeight = 50
        供應商1_dgv.Columns(1).FillWeight = 120
        供應商1_dgv.Columns(2).FillWeight = 70
        供應商1_dgv.Columns(3).Visible = False
        供應商1_dgv.Columns(4).FillWeight = 50
        供應商1_dgv.Columns(5).FillWeight = 80
        供應商1_dgv.Columns(6).Visible = False
        供應商1_dgv.Columns(7).FillWeight = 50
        供應商1_dgv.Columns(8).FillWeight = 80
        供應商1_dgv.Columns(9).FillWeight = 80
        供應商1_dgv.Columns(10).FillWeight = 80
        供應商1_dgv.Columns(11).Visible = False
        供應商1_dgv.Columns(12).FillWeight = 80
        供應商1_dgv.Columns(13).FillWeight = 50
        供應商1_dgv.Columns(14).FillWeight = 50
        供應商1_dgv.Columns(15).FillWeight = 100
        供應商1_dgv.Columns(16).FillWeight = 100
        供應商1_dgv.Columns(17).FillWeight = 150
        供應商1_dgv.Columns(18).FillWeight = 70
        供應商1_dgv.Columns(19).Visible = False

        供應商1_dgv.Columns(0).ReadOnly = True
        供應商1_dgv.Columns(1).ReadOnly = True
        供應商1_dgv.Columns(2).ReadOnly = True
        供應商1_dgv.Columns(5).ReadOnly = True
        供應商1_dgv.Columns(8).ReadOnly = True
        供應商1_dgv.Columns(10).ReadOnly = True
        供應商1_dgv.Columns(14).ReadOnly = True
        供應商1_dgv.Columns(15).ReadOnly = True
        供應商1_dgv.Columns(16).ReadOnly = True

        資料筆數1_tb.Text = 供應商1_dgv.Rows.Count
        供應商1_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        供應商1_dgv.Columns(4).DefaultCellStyle.BackColor = Color.MistyRose
        供應商1_dgv.Columns(7).DefaultCellStyle.BackColor = Color.MistyRose
        供應商1_dgv.Columns(9).DefaultCellStyle.BackColor = Color.MistyRose
        供應商1_dgv.Columns(12).DefaultCellStyle.BackColor = Color.MistyRose
        供應商1_dgv.Columns(13).DefaultCellStyle.BackColor = Color.MistyRose

        稅金_tb.Text = "0"
        廣告費_tb.Text = "0"
        其他扣款_tb.Text = "0"
        實付金額_tb.Text = "0"
        公司實付_tb.Text = "0"
        個人實付_tb.Text = "0"

        ' NN1 is reset and reused here as the next target row index in 供應商1_dgv.
        NN1 = 0
        For i = 0 To 供應商_dgv.Rows.Count - 1
            ' Rows whose 當月貨款 is zero are skipped, so suppliers with nothing to pay this period do
            ' not appear in 供應商1_dgv. Every copied value is written as text.
            If 供應商_dgv.Item("當月貨款", i).Value = 0 Then
            Else
                供應商1_dgv.Item("編號", NN1).Value = 供應商_dgv.Item("編號", i).Value.ToString
                供應商1_dgv.Item("供應商", NN1).Value = 供應商_dgv.Item("供應商", i).Value.ToString
                供應商1_dgv.Item("當月貨款", NN1).Value = 供應商_dgv.Item("當月貨款", i).Value.ToString
                供應商1_dgv.Item("稅金1", NN1).Value = 供應商_dgv.Item("稅金1", i).Value.ToString

                供應商1_dgv.Item("稅金%", NN1).Value = 供應商_dgv.Item("稅金%", i).Value.ToString
                供應商1_dgv.Item("廣告1", NN1).Value = 供應商_dgv.Item("廣告1", i).Value.ToString
                供應商1_dgv.Item("廣告%", NN1).Value = 供應商_dgv.Item("廣告%", i).Value.ToString
                供應商1_dgv.Item("其他扣款", NN1).Value = 供應商_dgv.Item("其他扣款", i).Value.ToString
                供應商1_dgv.Item("實付金額", NN1).Value = 供應商_dgv.Item("實付金額", i).Value.ToString
                供應商1_dgv.Item("票期1", NN1).Value = 供應商_dgv.Item("票期1", i).Value.ToString
                供應商1_dgv.Item("票期", NN1).Value = 供應商_dgv.Item("票期", i).Value.ToString
                供應商1_dgv.Item("公司%", NN1).Value = 供應商_dgv.Item("公司%", i).Value.ToString
                供應商1_dgv.Item("個人%", NN1).Value = 供應商_dgv.Item("個人%", i).Value.ToString
                供應商1_dgv.Item("公司", NN1).Value = 供應商_dgv.Item("公司", i).Value.ToString
                供應商1_dgv.Item("個人", NN1).Value = 供應商_dgv.Item("個人", i).Value.ToString
                供應商1_dgv.Item("支票_公司", NN1).Value = 供應商_dgv.Item("支票_公司", i).Value.ToString
                供應商1_dgv.Item("支票_私人", NN1).Value = 供應商_dgv.Item("支票_私人", i).Value.ToString
                供應商1_dgv.Item("廠商編碼", NN1).Value = 供應商_dgv.Item("廠商編碼", i).Value.ToString
                供應商1_dgv.Item("稅金", NN1).Value = 供應商_dgv.Item("稅金", i).Value.ToString
                供應商1_dgv.Item("廣告", NN1).Value = 供應商_dgv.Item("廣告", i).Value.ToString
                ' NN1 moves on only after a row has been copied, which keeps the target rows
                ' packed together with no gaps.
                NN1 = NN1 + 1
            End If

        Next

        ' The summary boxes start at "0" and add up every row of 供應商1_dgv, not only the rows
        ' filled by the copy above. Val reads each running text total back as a number before the
        ' cell value is added.
        For i = 0 To 供應商1_dgv.Rows.Count - 1
            稅金_tb.Text = Val(稅金_tb.Text) + 供應商1_dgv.Item("稅金", i).Value
            廣告費_tb.Text = Val(廣告費_tb.Text) + 供應商1_dgv.Item("廣告", i).Value
            其他扣款_tb.Text = Val(其他扣款_tb.Text) + 供應商1_dgv.Item("其他扣款", i).Value
            實付金額_tb.Text = Val(實付金額_tb.Text) + 供應商1_dgv.Item("實付金額", i).Value
            公司實付_tb.Text = Val(公司實付_tb.Text) + 供應商1_dgv.Item("公司", i).Value
            個人實付_tb.Text = Val(個人實付_tb.Text) + 供應商1_dgv.Item("個人", i).Value
        Next

        供應商1_dgv.Columns("公司").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("公司").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("公司").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("個人").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("個人").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("個人").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("公司%").DefaultCellStyle.Format = "#,##0.00"
        供應商1_dgv.Columns("公司%").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("公司%").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("個人%").DefaultCellStyle.Format = "#,##0.00"
        供應商1_dgv.Columns("個人%").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("個人%").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("實付金額").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("實付金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("實付金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("其他扣款").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("其他扣款").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("其他扣款").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("廣告").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("廣告").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("廣告").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("廣告%").DefaultCellStyle.Format = "#,##0.00"
        供應商1_dgv.Columns("廣告%").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("廣告%").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("稅金").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("稅金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("稅金").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("稅金%").DefaultCellStyle.Format = "#,##0.00"
        供應商1_dgv.Columns("稅金%").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("稅金%").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("當月貨款").DefaultCellStyle.Format = "#,##0"
        供應商1_dgv.Columns("當月貨款").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        供應商1_dgv.Columns("當月貨款").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        供應商1_dgv.Columns("供應商").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        供應商1_dgv.Columns("供應商").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("編號").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        供應商1_dgv.Columns("編號").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        供應商1_dgv.Columns("票期").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        供應商1_dgv.Columns("票期").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Set_清單3 runs last, once both grids and the totals have been filled.
        Set_清單3()

    End Sub

End Class
