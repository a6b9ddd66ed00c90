' Saves a sales document from this form to the database in three variants that follow one
' sequence. Customer fields are copied into shared PA fields and SQL_客戶資料表_修改 is called. Header
' values are then copied into PA, NU, DTP and BL fields for SQL_銷售控制表_修改. Finally the detail,
' remark and payment grids are walked row by row, with one update call per row. The SQL_ routines
' take no arguments, so these shared fields are the only inputs shown, and each copying block must
' come directly before its call because later blocks overwrite the same PA and NU fields.
Imports System.Data.SqlClient

Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves without looking up the customer. A serial number and a customer code must already be
    ''' on the form; otherwise a message is shown and nothing is written.
    ''' </summary>
    Private Sub 存檔1()
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")
            Exit Sub
        End If
        ' PA8 to PA14 hold the customer's name, phones, address, company, tax ID and customer
        ' serial. The detail loop below reuses PA7 to PA11 for row values, so this customer update
        ' has to run before that loop.
        PA14 = 客戶_tb.Text
        PA13 = 電話1_tb.Text
        PA12 = 電話2_tb.Text
        PA11 = 住址_tb.Text
        PA10 = 公司_tb.Text
        PA9 = 統編_tb.Text
        PA8 = 客戶流水_tb.Text
        SQL_客戶資料表_修改()
        ' In a .NET custom format the slash is replaced by the current culture's date separator,
        ' so the stored text follows the machine's regional settings.
        DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")
        BL1 = 含稅_ch.Checked
        運費 = CInt(司機運費_tb.Text)
        ' PA1 and PA4 are both set to the same serial number.
        PA1 = 流水號_tb.Text
        PA2 = 單號_tb.Text
        PA3 = 客戶編號_tb.Text
        PA4 = 流水號_tb.Text
        PA5 = 送貨地點_cb.Text
        ' NU1 reads the same text as 運費 but keeps any fraction. For "12.5", CInt gives 12
        ' (banker's rounding) while CDbl gives 12.5. Empty or non-numeric text throws before the
        ' header update is reached.
        NU1 = CDbl(司機運費_tb.Text)
        NU2 = CDbl(管銷費用_tb.Text)
        NU3 = CDbl(稅金_tb.Text)
        NU4 = CDbl(刷卡傭金_tb.Text)
        NU5 = CDbl(銷售合計_tb.Text)
        SQL_銷售控制表_修改()
        ' Each row's cells are copied into the shared fields and updated one at a time. An empty
        ' grid skips the loop, but the progress reset after it still runs.
        For i = 0 To 銷售明細_dgv.Rows.Count - 1 Step 1
            資料數 = 銷售明細_dgv.Rows.Count
            ' 資料數 is set to the row count on every pass before 進度條 is called.
            MyModule1.進度條()
            PA10 = 銷售明細_dgv.Rows.Item(i).Cells("備註").Value
            PA11 = 銷售明細_dgv.Rows.Item(i).Cells("資料流水號").Value
            PA9 = 銷售明細_dgv.Rows.Item(i).Cells("倉儲狀態").Value
            NU1 = 銷售明細_dgv.Rows.Item(i).Cells("成本").Value
            NU2 = 銷售明細_dgv.Rows.Item(i).Cells("單價").Value
            PA8 = 銷售明細_dgv.Rows.Item(i).Cells("物料狀態").Value
            ' BL5 holds the per-row tax flag, kept separate from the document-level flag in BL1.
            BL5 = 銷售明細_dgv.Rows.Item(i).Cells("含稅").Value
            PA7 = 銷售明細_dgv.Rows.Item(i).Cells("訂製狀態").Value
            SQL_銷售明細表_修改()
            ' conn is closed after every row rather than once after the loop.
            conn.Close()
        Next
        ' The progress bar and 最終數 are cleared between grids so each grid's progress starts from
        ' zero.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        ' Remark rows put income and expense into NU1 and NU2, replacing the header amounts, which
        ' have already been written by this point.
        For i = 0 To 銷售備註_dgv.Rows.Count - 1 Step 1
            資料數 = 銷售備註_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 銷售備註_dgv.Rows.Item(i).Cells("備註").Value
            PA11 = 銷售備註_dgv.Rows.Item(i).Cells("資料流水號").Value
            NU1 = 銷售備註_dgv.Rows.Item(i).Cells("收入").Value
            NU2 = 銷售備註_dgv.Rows.Item(i).Cells("支出").Value
            SQL_銷售備註表_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        ' Payment rows supply content, row serial and amount through PA10, PA11 and NU1.
        For i = 0 To 收款事項_dgv.Rows.Count - 1 Step 1
            資料數 = 收款事項_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 收款事項_dgv.Rows.Item(i).Cells("內容").Value
            PA11 = 收款事項_dgv.Rows.Item(i).Cells("資料流水號").Value
            NU1 = 收款事項_dgv.Rows.Item(i).Cells("金額").Value
            SQL_銷售收款事項_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        MsgBox("存檔完成。")
        ' The list is reloaded only after all three grids have been written and the completion
        ' message has been dismissed.
        Set_清單1()
    End Sub
    ''' <summary>
    ''' Refreshes 客戶資料_dgv through Set_清單2 and uses the number of rows it returns to settle the
    ''' customer code. It then runs the same save sequence as 存檔1.
    ''' </summary>
    Private Sub 存檔2()
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        Call Set_清單2()

        ' With one match, that row's 舊編 becomes the customer code. With several, OK keeps the
        ' current code and Cancel opens the customer search and stops. With none, the user is
        ' offered a new customer record.
        If 客戶資料_dgv.Rows.Count = 1 Then
            客戶編號_tb.Text = 客戶資料_dgv.Rows.Item(0).Cells("舊編").Value
        ElseIf 客戶資料_dgv.Rows.Count > 1 Then
            Dim i As MsgBoxResult
            i = MsgBox("系統查詢到該客戶有多筆客戶資料，你是否已經確定單據上顯示的客戶資料正確?", vbOKCancel)
            ' The empty OK branch lets the save continue with whatever 客戶編號_tb already holds.
            If i = vbOK Then

            Else
                MsgBox("即將幫您打開客戶資料表，請在客戶資料表中查詢，選取您確認的正確訊息，並指定到銷售申請單。")
                客戶資料查詢_bt.PerformClick()
                MsgBox("指定客戶後請寄的再次存檔。")
                Exit Sub
            End If
        ElseIf 客戶資料_dgv.Rows.Count = 0 Then
            Dim j As MsgBoxResult
            ' If creation is declined, 客戶編號_tb keeps its previous value, and the check further
            ' down stops the save if that value is empty.
            j = MsgBox("資料庫中查詢不到該客戶資料，是否依照目前資料新增客戶資料?", vbOKCancel)
            If j = vbOK Then
                Call SQL_客戶資料表_流水號_最後一筆資料()
                If dr.Read() Then
                    ' The last nine characters of the newest customer serial are parsed as the
                    ' number. If no row exists, numbering starts from 0. Double.Parse throws if
                    ' those characters are not numeric.
                    EDR = Double.Parse(Strings.Right(dr("流水號").ToString, 9))
                Else
                    EDR = 0
                End If
                ' dr is read before conn is closed, because closing the connection ends the
                ' reader.
                conn.Close()
                EDR += 1

                ' Pads the number to nine digits after "CL". Example: a newest serial ending in
                ' 000000041 gives EDR 42, which lands in the 10–99 branch and produces
                ' CL000000042. From 1,000,000,000 upward the number takes ten or more digits.
                If EDR < 10 Then
                    ESTR = "CL00000000" & EDR
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "CL0000000" & EDR
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "CL000000" & EDR
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "CL00000" & EDR
                ElseIf EDR > 9999 And EDR < 100000 Then
                    ESTR = "CL0000" & EDR
                ElseIf EDR > 99999 And EDR < 1000000 Then
                    ESTR = "CL000" & EDR
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "CL00" & EDR
                ElseIf EDR > 9999999 And EDR < 100000000 Then
                    ESTR = "CL0" & EDR
                ElseIf EDR > 99999999 Then
                    ESTR = "CL" & EDR
                End If
                客戶流水_tb.Text = ESTR
                PA16 = ESTR
                PA18 = 業務_cb.Text

                Call SQL_客戶資料表_編號_最後一筆資料()
                If dr.Read() Then
                    ' The customer code number is the last four characters of the newest 舊編, plus
                    ' one.
                    EDR1 = Double.Parse(Strings.Right(dr("舊編").ToString, 4))
                Else
                    EDR1 = 0
                End If
                conn.Close()
                EDR1 += 1

                ' Pads the number to four digits after the salesperson text, so 0123 becomes 124
                ' and then the prefix plus "0124". After 9999 the next value, 10000, falls to the
                ' Else branch and stops before the insert, at which point 客戶流水_tb already shows
                ' the new serial.
                If EDR1 < 10 Then
                    ESTR1 = 業務_cb.Text & "000" & EDR1
                ElseIf EDR1 > 9 And EDR1 < 100 Then
                    ESTR1 = 業務_cb.Text & "00" & EDR1
                ElseIf EDR1 > 99 And EDR1 < 1000 Then
                    ESTR1 = 業務_cb.Text & "0" & EDR1
                ElseIf EDR1 > 999 And EDR1 < 10000 Then
                    ESTR1 = 業務_cb.Text & EDR1
                Else
                    MsgBox("此業務的客戶編號已達上限，無法新增客戶資料。")
                    Exit Sub
                End If

                ' PA16, PA17 and PA18 hold the new serial, the new code and the salesperson for
                ' SQL_客戶資料表_新增.
                PA17 = ESTR1

                Call SQL_客戶資料表_新增()
                ' After the insert, the form's contact fields are written onto the new record
                ' through the same customer update used by the main save, and the new code is then
                ' placed on the form.
                PA14 = 客戶_tb.Text
                PA13 = 電話1_tb.Text
                PA12 = 電話2_tb.Text
                PA11 = 住址_tb.Text
                PA10 = 公司_tb.Text
                PA9 = 統編_tb.Text
                PA8 = 客戶流水_tb.Text
                SQL_客戶資料表_修改()
                conn.Close()
                客戶編號_tb.Text = ESTR1
            End If
        End If
        ' Catches the cases that leave no code, such as declining creation when no match was
        ' found.
        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")
            Exit Sub
        End If
        ' From here the steps match 存檔1 one for one.
        PA14 = 客戶_tb.Text
        PA13 = 電話1_tb.Text
        PA12 = 電話2_tb.Text
        PA11 = 住址_tb.Text
        PA10 = 公司_tb.Text
        PA9 = 統編_tb.Text
        PA8 = 客戶流水_tb.Text
        SQL_客戶資料表_修改()
        DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")
        BL1 = 含稅_ch.Checked
        運費 = CInt(司機運費_tb.Text)
        PA1 = 流水號_tb.Text
        PA2 = 單號_tb.Text
        PA3 = 客戶編號_tb.Text
        PA4 = 流水號_tb.Text
        PA5 = 送貨地點_cb.Text
        NU1 = CDbl(司機運費_tb.Text)
        NU2 = CDbl(管銷費用_tb.Text)
        NU3 = CDbl(稅金_tb.Text)
        NU4 = CDbl(刷卡傭金_tb.Text)
        NU5 = CDbl(銷售合計_tb.Text)
        SQL_銷售控制表_修改()
        For i = 0 To 銷售明細_dgv.Rows.Count - 1 Step 1
            資料數 = 銷售明細_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 銷售明細_dgv.Rows.Item(i).Cells("備註").Value
            PA11 = 銷售明細_dgv.Rows.Item(i).Cells("資料流水號").Value
            PA9 = 銷售明細_dgv.Rows.Item(i).Cells("倉儲狀態").Value
            NU1 = 銷售明細_dgv.Rows.Item(i).Cells("成本").Value
            NU2 = 銷售明細_dgv.Rows.Item(i).Cells("單價").Value
            PA8 = 銷售明細_dgv.Rows.Item(i).Cells("物料狀態").Value
            BL5 = 銷售明細_dgv.Rows.Item(i).Cells("含稅").Value
            PA7 = 銷售明細_dgv.Rows.Item(i).Cells("訂製狀態").Value
            SQL_銷售明細表_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        For i = 0 To 銷售備註_dgv.Rows.Count - 1 Step 1
            資料數 = 銷售備註_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 銷售備註_dgv.Rows.Item(i).Cells("備註").Value
            PA11 = 銷售備註_dgv.Rows.Item(i).Cells("資料流水號").Value
            NU1 = 銷售備註_dgv.Rows.Item(i).Cells("收入").Value
            NU2 = 銷售備註_dgv.Rows.Item(i).Cells("支出").Value
            SQL_銷售備註表_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        For i = 0 To 收款事項_dgv.Rows.Count - 1 Step 1
            資料數 = 收款事項_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 收款事項_dgv.Rows.Item(i).Cells("內容").Value
            PA11 = 收款事項_dgv.Rows.Item(i).Cells("資料流水號").Value
            NU1 = 收款事項_dgv.Rows.Item(i).Cells("金額").Value
            SQL_銷售收款事項_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        MsgBox("存檔完成。")
        Set_清單1()
    End Sub
    ''' <summary>
    ''' Same sequence as 存檔1, with two differences: the detail remark is converted with ToString,
    ''' and instead of a completion message it re-enables 銷售單據_dgv after reloading the list.
    ''' </summary>
    Private Sub 存檔3()
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")
            Exit Sub
        End If

        PA14 = 客戶_tb.Text
        PA13 = 電話1_tb.Text
        PA12 = 電話2_tb.Text
        PA11 = 住址_tb.Text
        PA10 = 公司_tb.Text
        PA9 = 統編_tb.Text
        PA8 = 客戶流水_tb.Text
        SQL_客戶資料表_修改()
        DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")
        BL1 = 含稅_ch.Checked
        運費 = CInt(司機運費_tb.Text)
        PA1 = 流水號_tb.Text
        PA2 = 單號_tb.Text
        PA3 = 客戶編號_tb.Text
        PA4 = 流水號_tb.Text
        PA5 = 送貨地點_cb.Text
        NU1 = CDbl(司機運費_tb.Text)
        NU2 = CDbl(管銷費用_tb.Text)
        NU3 = CDbl(稅金_tb.Text)
        NU4 = CDbl(刷卡傭金_tb.Text)
        NU5 = CDbl(銷售合計_tb.Text)
        SQL_銷售控制表_修改()
        For i = 0 To 銷售明細_dgv.Rows.Count - 1 Step 1
            資料數 = 銷售明細_dgv.Rows.Count
            MyModule1.進度條()
            ' Only this assignment converts its cell value to text explicitly; the others assign
            ' Value directly.
            PA10 = 銷售明細_dgv.Rows.Item(i).Cells("備註").Value.ToString()
            PA11 = 銷售明細_dgv.Rows.Item(i).Cells("資料流水號").Value
            PA9 = 銷售明細_dgv.Rows.Item(i).Cells("倉儲狀態").Value
            NU1 = 銷售明細_dgv.Rows.Item(i).Cells("成本").Value
            NU2 = 銷售明細_dgv.Rows.Item(i).Cells("單價").Value
            PA8 = 銷售明細_dgv.Rows.Item(i).Cells("物料狀態").Value
            BL5 = 銷售明細_dgv.Rows.Item(i).Cells("含稅").Value
            PA7 = 銷售明細_dgv.Rows.Item(i).Cells("訂製狀態").Value
            SQL_銷售明細表_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        For i = 0 To 銷售備註_dgv.Rows.Count - 1 Step 1
            資料數 = 銷售備註_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 銷售備註_dgv.Rows.Item(i).Cells("備註").Value
            PA11 = 銷售備註_dgv.Rows.Item(i).Cells("資料流水號").Value
            NU1 = 銷售備註_dgv.Rows.Item(i).Cells("收入").Value
            NU2 = 銷售備註_dgv.Rows.Item(i).Cells("支出").Value
            SQL_銷售備註表_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        For i = 0 To 收款事項_dgv.Rows.Count - 1 Step 1
            資料數 = 收款事項_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 收款事項_dgv.Rows.Item(i).Cells("內容").Value
            PA11 = 收款事項_dgv.Rows.Item(i).Cells("資料流水號").Value
            NU1 = 收款事項_dgv.Rows.Item(i).Cells("金額").Value
            SQL_銷售收款事項_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        Set_清單1()
        銷售單據_dgv.Enabled = True
    End Sub
    ''' <summary>
    ''' The save button calls 存檔2, so every save from the button goes through customer resolution
    ''' first.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As System.Object, e As System.EventArgs) Handles 存檔_bt.Click
        存檔2()
    End Sub
End Class
