' Helper routines for a purchase-payables form. They turn a payment-term code and the end date
' into a due month and day, load the purchase detail grid and recompute its amounts and totals,
' build a per-term summary from the supplier grid, reset the date range to an accounting or
' calendar month, and fill the account-subject combo boxes. Data comes in through SQL_採購系統管理
' helpers, which must run before the shared da is filled or dr is read, and conn is closed after
' each use. Set_清單2 binds first and only then hides columns and runs Set_合記計算, and Set_清單3 needs
' 供應商1_dgv already loaded.
Imports System.Data.SqlClient

Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

#Region "副程式、函式"

    ''' <summary>
    ''' Sets DTP1 to the end date moved forward 0 to 3 months and PA22 to a day of month, both
    ''' chosen by the term code in PA21. DTP1's day is left as AddMonths returns it, so PA22 carries
    ''' the day separately. A PA21 value not listed here changes neither.
    ''' </summary>
    Private Sub Set_票期計算()
        ' Code "0" keeps the end date's own month, so PA22 becomes that month's length; Mid(…, 6,
        ' 2) on "yyyy/MM/dd" picks the two month digits.
        If PA21 = "0" Then '銷售單 表單顯示票期有含當日>當日過後票期
            DTP1.Value = 結束日期_dtp.Value
            If Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "01" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "03" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "05" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "07" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "08" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "10" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "12" Then
                PA22 = "31"
            ElseIf Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "04" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "06" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "09" Or Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "11" Then
                PA22 = "30"
            ElseIf Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "02" Then
                PA22 = "28"
            End If
        ElseIf PA21 = "1" Then '入帳期
            PA22 = "01"  '每月1號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(1) '加1個月
        ElseIf PA21 = "5" Then '入帳期
            PA22 = "05"  '每月5號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(1) '加1個月
        ElseIf PA21 = "15" Then '入帳期
            PA22 = "15"  '每月15號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(1) '加1個月
        ElseIf PA21 = "30" Then '入帳期
            ' Codes 30, 60 and 90 shift by one, two and three months and take the length of the
            ' resulting month, so the month is read from DTP1 after the shift, not from the end
            ' date. AddMonths clamps the day, e.g. the 31st moved into April lands on the 30th,
            ' and PA22 becomes "30".
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(1) '加1個月
            '再加上實際天數
            If Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "01" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "03" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "05" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "07" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "08" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "10" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "12" Then
                PA22 = "31"
            ElseIf Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "04" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "06" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "09" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "11" Then
                PA22 = "30"
            ElseIf Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "02" Then
                PA22 = "28"
            End If
        ElseIf PA21 = "31" Then '入帳期
            PA22 = "01"  '每月1號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(2) '加2個月
        ElseIf PA21 = "35" Then '入帳期
            PA22 = "05"  '每月5號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(2) '加2個月
        ElseIf PA21 = "45" Then '入帳期
            PA22 = "15"  '每月15號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(2) '加2個月
        ElseIf PA21 = "60" Then '入帳期
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(2) '加2個月
            '再加上實際天數
            If Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "01" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "03" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "05" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "07" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "08" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "10" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "12" Then
                PA22 = "31"
            ElseIf Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "04" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "06" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "09" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "11" Then
                PA22 = "30"
            ElseIf Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "02" Then
                PA22 = "28"
            End If
        ElseIf PA21 = "61" Then '入帳期
            PA22 = "01"  '每月1號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(3) '加3個月
        ElseIf PA21 = "65" Then '入帳期
            PA22 = "05"  '每月5號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(3) '加3個月
        ElseIf PA21 = "75" Then '入帳期
            PA22 = "15"  '每月15號
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(3) '加3個月
        ElseIf PA21 = "90" Then '入帳期
            DTP1.Value = 結束日期_dtp.Value
            DTP1.Value = DTP1.Value.AddMonths(3) '加3個月
            '再加上實際天數
            If Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "01" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "03" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "05" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "07" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "08" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "10" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "12" Then
                PA22 = "31"
            ElseIf Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "04" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "06" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "09" Or Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "11" Then
                PA22 = "30"
            ElseIf Mid(Format(DTP1.Value, "yyyy/MM/dd"), 6, 2) = "02" Then
                PA22 = "28"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the purchase detail grid from the statement-detail query and lays it out. Columns
    ''' are addressed by position 0–24, so the query must return at least 25 columns in this order;
    ''' a change there shifts which column is hidden, sized or locked. The row height follows the
    ''' spacing boxes only when exactly one is ticked; otherwise the previous template height stays.
    ''' </summary>
    Private Sub Set_清單2()
        採購清單_dgv.DataSource = Nothing
        ' The grid is detached before ds is cleared; without the clear, Fill would append the new
        ' rows to those of the previous load.
        ds.Clear()
        採購清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '自訂第一列列高
        採購清單_dgv.ColumnHeadersHeight = 40 '設定第一列列高
        採購清單_dgv.AllowUserToAddRows = False
        '大{列高95}
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
            採購清單_dgv.RowTemplate.Height = 95
            '中{列高60}
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
            採購清單_dgv.RowTemplate.Height = 60
            '小{列高25}
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
            採購清單_dgv.RowTemplate.Height = 25
        End If
        SQL_採購系統管理.SQL_採購對帳單_明細()
        da.Fill(ds)
        採購清單_dgv.DataSource = ds.Tables(0)
        conn.Close()
        採購清單_dgv.Columns(0).Visible = False
        採購清單_dgv.Columns(1).FillWeight = 80
        採購清單_dgv.Columns(2).Visible = False
        採購清單_dgv.Columns(3).FillWeight = 80
        採購清單_dgv.Columns(4).FillWeight = 80
        採購清單_dgv.Columns(5).FillWeight = 200
        採購清單_dgv.Columns(6).Visible = False
        採購清單_dgv.Columns(7).FillWeight = 100
        採購清單_dgv.Columns(8).Visible = False
        採購清單_dgv.Columns(9).FillWeight = 160
        採購清單_dgv.Columns(10).Visible = False  '隱藏
        採購清單_dgv.Columns(11).FillWeight = 95
        採購清單_dgv.Columns(12).FillWeight = 145
        採購清單_dgv.Columns(13).Visible = False  '隱藏
        採購清單_dgv.Columns(14).FillWeight = 45
        採購清單_dgv.Columns(15).FillWeight = 95
        採購清單_dgv.Columns(16).FillWeight = 80
        採購清單_dgv.Columns(17).Visible = False
        採購清單_dgv.Columns(18).FillWeight = 70
        採購清單_dgv.Columns(19).FillWeight = 70
        採購清單_dgv.Columns(20).FillWeight = 70
        採購清單_dgv.Columns(21).FillWeight = 70
        採購清單_dgv.Columns(22).FillWeight = 70
        採購清單_dgv.Columns(23).Visible = False
        採購清單_dgv.Columns(24).Visible = False
        採購清單_dgv.Columns("數量").DefaultCellStyle.Format = "#,##0"        '數量欄位格式「千分位逗號」
        採購清單_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0"        '成本欄位格式「千分位逗號」
        採購清單_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"        '金額欄位格式「千分位逗號」
        採購清單_dgv.Columns("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns(1).ReadOnly = True
        採購清單_dgv.Columns(3).ReadOnly = True
        採購清單_dgv.Columns(4).ReadOnly = True
        採購清單_dgv.Columns(5).ReadOnly = True
        採購清單_dgv.Columns(7).ReadOnly = True
        採購清單_dgv.Columns(9).ReadOnly = True
        採購清單_dgv.Columns(11).ReadOnly = True
        採購清單_dgv.Columns(12).ReadOnly = True
        採購清單_dgv.Columns(13).ReadOnly = True
        採購清單_dgv.Columns(17).ReadOnly = True
        採購清單_dgv.Columns(18).ReadOnly = True
        採購清單_dgv.Columns(19).ReadOnly = True
        採購清單_dgv.Columns(20).ReadOnly = True
        採購清單_dgv.Columns(21).ReadOnly = True
        採購清單_dgv.Columns(22).ReadOnly = True
        採購清單_dgv.Columns(23).ReadOnly = True
        採購清單_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        資料筆數_tb.Text = 採購清單_dgv.Rows.Count
        ' These run only after binding because they look columns up by name, and Set_合記計算 then
        ' reads the bound cells, so the amounts and totals match the rows just loaded. Columns not
        ' marked read-only above, such as 14, 15 and 16, stay editable, and EditOnEnter opens them
        ' on the first click.
        Set_申請與採購日期隱藏()
        Set_銷售單號隱藏()
        Set_合記計算()
    End Sub

    ''' <summary>
    ''' Shows or hides the 備註 and 狀態 columns together by 備註_ch; it runs after the positional layout,
    ''' so it decides their visibility whatever that layout set.
    ''' </summary>
    Private Sub Set_銷售單號隱藏()
        If 備註_ch.Checked = False Then
            採購清單_dgv.Columns("備註").Visible = False '隱藏備註欄位
            採購清單_dgv.Columns("狀態").Visible = False '隱藏狀態欄位
        Else
            採購清單_dgv.Columns("備註").Visible = True
            採購清單_dgv.Columns("狀態").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The same toggle for the 申請日期 and 採購日期 columns, driven by 申請與採購日期_ch.
    ''' </summary>
    Private Sub Set_申請與採購日期隱藏()
        If 申請與採購日期_ch.Checked = False Then
            採購清單_dgv.Columns("申請日期").Visible = False '隱藏申請與採購日期欄位
            採購清單_dgv.Columns("採購日期").Visible = False '隱藏申請與採購日期欄位
        Else
            採購清單_dgv.Columns("申請日期").Visible = True
            採購清單_dgv.Columns("採購日期").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the per-term totals grid, then replaces its 公司 and 個人 values with sums taken from
    ''' 供應商1_dgv. da2 is used as a DataSet here, filled through the same da as the detail grid.
    ''' </summary>
    Private Sub Set_清單3()
        合計_dgv.DataSource = Nothing
        da2.Clear()
        合計_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '自訂第一列列高
        合計_dgv.ColumnHeadersHeight = 25 '設定第一列列高
        合計_dgv.AllowUserToAddRows = False
        SQL_採購系統管理.SQL_採購對帳單_合計()
        da.Fill(da2)
        合計_dgv.DataSource = da2.Tables(0)
        conn.Close()
        ' Zeroing first discards the queried values, so each total comes only from the supplier
        ' grid, and a term with no supplier row shows 0.
        For i = 0 To 合計_dgv.Rows.Count - 1
            合計_dgv.Item("個人", i).Value = "0"
            合計_dgv.Item("公司", i).Value = "0"
        Next
        ' Every total row is compared with every supplier row, so 供應商1_dgv must already hold its
        ' 票期, 公司 and 個人 columns when this runs.
        For i = 0 To 合計_dgv.Rows.Count - 1
            For i2 = 0 To 供應商1_dgv.Rows.Count - 1
                ' Rows are matched on the text of 票期, and each match adds to the total, e.g. two
                ' rows with 票期 "30" and 公司 1000 and 500 give 1500. Cell formats only change
                ' display, so Value holds plain numbers that Val reads whole.
                If 供應商1_dgv.Item("票期", i2).Value.ToString = 合計_dgv.Item("票期", i).Value.ToString Then
                    合計_dgv.Item("公司", i).Value = Val(合計_dgv.Item("公司", i).Value.ToString) + Val(供應商1_dgv.Item("公司", i2).Value)
                    合計_dgv.Item("個人", i).Value = Val(合計_dgv.Item("個人", i).Value.ToString) + Val(供應商1_dgv.Item("個人", i2).Value)
                End If
            Next
        Next
        合計_dgv.Columns("公司").DefaultCellStyle.Format = "#,##0"        '公司欄位格式「千分位逗號」
        合計_dgv.Columns("公司").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        合計_dgv.Columns("公司").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        合計_dgv.Columns("個人").DefaultCellStyle.Format = "#,##0"        '個人欄位格式「千分位逗號」
        合計_dgv.Columns("個人").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        合計_dgv.Columns("個人").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Recomputes each row's 金額 and sums it into 當月貨款 for all rows and into 採購金額1 for rows of the
    ''' supplier in 供應商_tb, then formats both totals and re-formats the six payment boxes.
    ''' </summary>
    Private Sub Set_合記計算()
        當月貨款_tb.Text = "0"
        採購金額1_tb.Text = "0"
        ' The totals stay unformatted until the loop ends, because Val stops at the first comma
        ' and would misread "1,234" as 1; the six boxes after the loop keep the commas of an earlier
        ' run, so those are dropped before Val reads them. 金額 is recomputed here and overwrites the
        ' queried value, e.g. 數量 3 × 成本 250 = 750.
        For i = 0 To 採購清單_dgv.Rows.Count - 1
            採購清單_dgv.Item("金額", i).Value = 採購清單_dgv.Item("數量", i).Value * 採購清單_dgv.Item("成本", i).Value
            當月貨款_tb.Text = Val(當月貨款_tb.Text) + 採購清單_dgv.Item("金額", i).Value
            ' An exact text match, so a supplier name that differs by spacing or case is left out
            ' of 採購金額1.
            If 供應商_tb.Text = 採購清單_dgv.Item("供應商", i).Value.ToString Then
                採購金額1_tb.Text = Val(採購金額1_tb.Text) + 採購清單_dgv.Item("金額", i).Value
            End If
        Next
        當月貨款_tb.Text = Format(Val(當月貨款_tb.Text), "#,##0")
        採購金額1_tb.Text = Format(Val(採購金額1_tb.Text), "#,##0")
        稅金_tb.Text = Format(Val(Replace(稅金_tb.Text, ",", "")), "#,##0")
        廣告費_tb.Text = Format(Val(Replace(廣告費_tb.Text, ",", "")), "#,##0")
        其他扣款_tb.Text = Format(Val(Replace(其他扣款_tb.Text, ",", "")), "#,##0")
        實付金額_tb.Text = Format(Val(Replace(實付金額_tb.Text, ",", "")), "#,##0")
        公司實付_tb.Text = Format(Val(Replace(公司實付_tb.Text, ",", "")), "#,##0")
        個人實付_tb.Text = Format(Val(Replace(個人實付_tb.Text, ",", "")), "#,##0")
    End Sub

    ''' <summary>
    ''' Rewrites the start and end pickers into a period. With 會計月_ch ticked it runs from the 26th
    ''' of the month before the start's month through the 25th of the end's month; otherwise it runs
    ''' from the 1st of the month after the start's month through the last day of the end's month.
    ''' </summary>
    Private Sub 日期格式()
        '調整時間
        If 會計月_ch.Checked = True Then
            ' Left(…, 8) keeps "yyyy/MM/" so any day can be appended. Each run of this branch
            ' moves the start back one more month, since it works from the start's current month.
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            開始日期_dtp.Value = DTP
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(-1)
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "26"
            開始日期_dtp.Value = DTP
            DTP = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) + "25"
            結束日期_dtp.Value = DTP
        Else
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(1)
            ' Moving forward a month before taking the 1st undoes the other branch: a start left
            ' on the 26th of one month returns to the 1st of the next.
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            開始日期_dtp.Value = DTP
            ' The last day of the end's month is its 1st plus one month minus one day, e.g. a
            ' 30-day month ends on the 30th.
            DTP = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            結束日期_dtp.Value = DTP
            結束日期_dtp.Value = 結束日期_dtp.Value.AddMonths(1)
            結束日期_dtp.Value = 結束日期_dtp.Value.AddDays(-1)
        End If
    End Sub

    ''' <summary>
    ''' Fills the sub-account name and number boxes from the same reader rows, so item i of one
    ''' pairs with item i of the other. The first name is selected when any row came back; an empty
    ''' result leaves both boxes empty with nothing selected.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        ' conn is closed before the helper and again after the reader is drained, so a connection
        ' left open by an earlier call does not carry into this load.
        conn.Close()
        SQL_採購系統管理.SQL_採購應付帳款_查詢公帳控制表會計科目()
        子會科_cb.Items.Clear()  '清除下拉選單資訊
        子會科編號_cb.Items.Clear()
        Do While dr.Read() '讀取資料
            子會科_cb.Items.Add(dr("會計科目"))              '加入資料庫內會計科目
            子會科編號_cb.Items.Add(dr("編號"))              '加入資料庫內會計科目編號
        Loop
        conn.Close()
        If 子會科_cb.Items.Count <> 0 Then
            子會科_cb.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills the main-account boxes from the 第一階 and 編號 columns, paired by index as above. The text
    ''' is cleared but no item is selected, so both stay blank until the user picks one.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        conn.Close()
        SQL_採購系統管理.SQL_採購應付帳款_查詢最後一筆公帳控制表會計科目()
        主會科_cb.Items.Clear()  '清除下拉選單資訊
        主會科編號_cb.Items.Clear()
        主會科_cb.Text = ""
        主會科編號_cb.Text = ""
        Do While dr.Read() '讀取資料
            主會科_cb.Items.Add(dr("第一階"))              '加入資料庫內第一階會計科目
            主會科編號_cb.Items.Add(dr("編號"))              '加入資料庫內會計科目編號
        Loop
        conn.Close()
    End Sub
#End Region

End Class
