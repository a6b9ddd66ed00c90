' Checks whether the customer typed on a sales order already exists, adds a customer record when
' none matches, and writes the order header and its three grids back to the database. The verify
' button and 存檔2 both call Set_清單2 and branch on how many rows 客戶資料_dgv then holds: one row
' supplies 舊編, several rows hand the choice to the customer lookup, and none offers to insert a
' new customer with a generated serial and code. Values reach the SQL routines through shared PA-,
' NU-, DTP- and BL-numbered fields rather than arguments, so each must be set before the call that
' reads it. The shared reader dr and connection conn are closed after each query, and both saves
' finish with Set_清單1.
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

    Private Sub 客戶資料驗證_bt_Click(sender As Object, e As EventArgs) Handles 客戶資料驗證_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        ' The branch below depends only on how many rows 客戶資料_dgv holds once Set_清單2 has run.
        Call Set_清單2()
        If 客戶資料_dgv.Rows.Count = 1 Then
            客戶編號_tb.Text = 客戶資料_dgv.Rows(0).Cells("舊編").Value
        ElseIf 客戶資料_dgv.Rows.Count > 1 Then
            ' With several matches the code does not pick one; 客戶編號_tb stays as it was until the
            ' user assigns a customer from the lookup.
            MsgBox("即將幫您打開客戶資料表，請在客戶資料表中查詢，選取您確認的正確訊息，並指定到銷售申請單。")
            客戶資料查詢_bt.PerformClick()
        ElseIf 客戶資料_dgv.Rows.Count = 0 Then
            Dim T As MsgBoxResult
            T = MsgBox("資料庫中查詢不到該客戶資料，是否依照目前資料新增客戶資料?", MsgBoxStyle.OkCancel)
            If T = MsgBoxResult.Ok Then
                ' The next serial is the last nine characters of the latest 流水號 plus one; with no
                ' row the count starts at zero, so the first serial is CL000000001.
                Call SQL_客戶資料表_流水號_最後一筆資料()
                If dr.Read() Then
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("流水號").ToString(), 9))
                Else
                    EDR = 0
                End If
                ' conn is shared, so it is closed before the next query opens it again.
                conn.Close()
                EDR += 1
                ' Left-pads the number to nine digits after "CL", e.g. a last serial ending
                ' 000000123 gives 124 and "CL000000" & 124 = CL000000124; from 100000000 upward no
                ' zeros are added.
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
                ' PA16 and PA18 are set here and later read by SQL_客戶資料表_新增, along with PA17.
                PA16 = ESTR
                PA18 = 業務_cb.Text

                Call SQL_客戶資料表_編號_最後一筆資料()
                If dr.Read() Then
                    ' The next code is the last four characters of the latest 舊編 plus one, e.g.
                    ' "0042" gives 43 and 業務_cb.Text & "00" & 43.
                    EDR1 = Double.Parse(Microsoft.VisualBasic.Right(dr("舊編").ToString(), 4))
                Else
                    EDR1 = 0
                End If
                conn.Close()
                EDR1 += 1
                If EDR1 < 10 Then
                    ESTR1 = 業務_cb.Text & "000" & EDR1
                ElseIf EDR1 > 9 And EDR1 < 100 Then
                    ESTR1 = 業務_cb.Text & "00" & EDR1
                ElseIf EDR1 > 99 And EDR1 < 1000 Then
                    ESTR1 = 業務_cb.Text & "0" & EDR1
                ElseIf EDR1 > 999 And EDR1 < 10000 Then
                    ESTR1 = 業務_cb.Text & EDR1
                Else
                    ' At 10000 or more no code is made and nothing is inserted, though 客戶流水_tb
                    ' already shows the new serial.
                    MsgBox("此業務的客戶編號已達上限，無法新增客戶資料。")
                    Exit Sub
                End If

                PA17 = ESTR1

                ' After the insert, the form's customer fields are written through the update
                ' call, with PA8 holding the new serial from 客戶流水_tb.
                Call SQL_客戶資料表_新增()
                PA14 = 客戶_tb.Text
                PA13 = 電話1_tb.Text
                PA12 = 電話2_tb.Text
                PA11 = 住址_tb.Text
                PA10 = 公司_tb.Text
                PA9 = 統編_tb.Text
                PA8 = 客戶流水_tb.Text
                Call SQL_客戶資料表_修改()
                conn.Close()
                客戶編號_tb.Text = ESTR1
                ' Only the customer is stored here; the sales order itself is still unsaved.
                MsgBox("客戶資料新增完畢，請記得存檔。")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Saves without re-checking the customer, so it requires 客戶編號_tb to be filled already.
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
        ' The customer row is updated from the form before the order header, keyed by PA8 from
        ' 客戶流水_tb.
        PA14 = 客戶_tb.Text
        PA13 = 電話1_tb.Text
        PA12 = 電話2_tb.Text
        PA11 = 住址_tb.Text
        PA10 = 公司_tb.Text
        PA9 = 統編_tb.Text
        PA8 = 客戶流水_tb.Text
        Call SQL_客戶資料表_修改()
        ' Dates are passed as "yyyy/MM/dd" strings, e.g. 2 March gives "…/03/02".
        DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")
        BL1 = 含稅_ch.Checked
        運費 = 司機運費_tb.Text

        ' PA1 and PA4 both carry 流水號_tb.Text.
        PA1 = 流水號_tb.Text
        PA2 = 單號_tb.Text
        PA3 = 客戶編號_tb.Text
        PA4 = 流水號_tb.Text
        PA5 = 送貨地點_cb.Text
        NU1 = 司機運費_tb.Text
        NU2 = 管銷費用_tb.Text
        NU3 = 稅金_tb.Text
        NU4 = 刷卡傭金_tb.Text
        NU5 = 銷售合計_tb.Text
        Call SQL_銷售控制表_修改()

        ' Each detail row is written with its own update call; 資料數 gives 進度條 the total to advance
        ' against.
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            資料數 = 銷售明細_dgv.Rows.Count
            MyModule1.進度條()

            PA10 = 銷售明細_dgv.Rows(i).Cells("備註").Value.ToString
            PA11 = 銷售明細_dgv.Rows(i).Cells("資料流水號").Value
            PA9 = 銷售明細_dgv.Rows(i).Cells("倉儲狀態").Value
            NU1 = 銷售明細_dgv.Rows(i).Cells("成本").Value
            NU2 = 銷售明細_dgv.Rows(i).Cells("單價").Value
            PA8 = 銷售明細_dgv.Rows(i).Cells("物料狀態").Value
            BL5 = 銷售明細_dgv.Rows(i).Cells("含稅").Value
            PA7 = 銷售明細_dgv.Rows(i).Cells("訂製狀態").Value

            Call SQL_銷售明細表_修改()
            conn.Close()
        Next
        ' The progress bar and 最終數 are reset so the next grid's progress starts from zero.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0

        ' Note rows are written one at a time in the same way, keyed by each row's 資料流水號.
        For j = 0 To 銷售備註_dgv.Rows.Count - 1
            資料數 = 銷售備註_dgv.Rows.Count
            MyModule1.進度條()

            PA10 = 銷售備註_dgv.Rows(j).Cells("備註").Value
            PA11 = 銷售備註_dgv.Rows(j).Cells("資料流水號").Value
            NU1 = 銷售備註_dgv.Rows(j).Cells("收入").Value
            NU2 = 銷售備註_dgv.Rows(j).Cells("支出").Value

            Call SQL_銷售備註表_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0

        ' Payment rows follow the same pattern, passing 內容 and 金額.
        For k = 0 To 收款事項_dgv.Rows.Count - 1
            資料數 = 收款事項_dgv.Rows.Count
            MyModule1.進度條()

            PA10 = 收款事項_dgv.Rows(k).Cells("內容").Value
            PA11 = 收款事項_dgv.Rows(k).Cells("資料流水號").Value
            NU1 = 收款事項_dgv.Rows(k).Cells("金額").Value

            Call SQL_銷售收款事項_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        ' Refreshes the list once all three grids are written.
        Call Set_清單1()
    End Sub


    ''' <summary>
    ''' Saves like 存檔1 but first runs the same customer check as the verify button, so one click can
    ''' settle the customer and save.
    ''' </summary>
    Private Sub 存檔2()
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        Call Set_清單2()
        If 客戶資料_dgv.Rows.Count = 1 Then
            客戶編號_tb.Text = 客戶資料_dgv.Rows(0).Cells("舊編").Value
        ElseIf 客戶資料_dgv.Rows.Count > 1 Then
            Dim T4 As MsgBoxResult
            T4 = MsgBox("系統查詢到該客戶有多筆客戶資料，你是否已經確定單據上顯示的客戶資料正確?", MsgBoxStyle.OkCancel)
            ' OK keeps whatever customer the order already shows and goes on to save; Cancel opens
            ' the lookup and stops without saving.
            If T4 = MsgBoxResult.Ok Then
            Else
                MsgBox("即將幫您打開客戶資料表，請在客戶資料表中查詢，選取您確認的正確訊息，並指定到銷售申請單。")
                客戶資料查詢_bt.PerformClick()
                MsgBox("指定客戶後請寄的再次存檔。")
                Exit Sub
            End If
        ElseIf 客戶資料_dgv.Rows.Count = 0 Then
            Dim T As MsgBoxResult
            T = MsgBox("資料庫中查詢不到該客戶資料，是否依照目前資料新增客戶資料?", MsgBoxStyle.OkCancel)
            If T = MsgBoxResult.Ok Then
                ' Serial and code generation here is identical to the verify button, including the
                ' nine-digit and four-digit padding.
                Call SQL_客戶資料表_流水號_最後一筆資料()
                If dr.Read() Then
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("流水號").ToString(), 9))
                Else
                    EDR = 0
                End If
                conn.Close()
                EDR += 1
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
                    EDR1 = Double.Parse(Microsoft.VisualBasic.Right(dr("舊編").ToString(), 4))
                Else
                    EDR1 = 0
                End If
                conn.Close()
                EDR1 += 1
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
                    ' Hitting the code limit leaves the whole save unfinished, not only the new
                    ' customer.
                    Exit Sub
                End If

                PA17 = ESTR1

                Call SQL_客戶資料表_新增()
                PA14 = 客戶_tb.Text
                PA13 = 電話1_tb.Text
                PA12 = 電話2_tb.Text
                PA11 = 住址_tb.Text
                PA10 = 公司_tb.Text
                PA9 = 統編_tb.Text
                PA8 = 客戶流水_tb.Text
                Call SQL_客戶資料表_修改()
                conn.Close()
                客戶編號_tb.Text = ESTR1
            End If
        End If
        ' Catches cases where no code was set above, such as Cancel on the add-customer prompt or
        ' OK with several matches while 客戶編號_tb is still empty.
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
        ' From here the save follows the same sequence as 存檔1: customer, header, then details,
        ' notes and payments.
        Call SQL_客戶資料表_修改()
        DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")
        BL1 = 含稅_ch.Checked
        運費 = 司機運費_tb.Text

        PA1 = 流水號_tb.Text
        PA2 = 單號_tb.Text
        PA3 = 客戶編號_tb.Text
        PA4 = 流水號_tb.Text
        PA5 = 送貨地點_cb.Text
        NU1 = 司機運費_tb.Text
        NU2 = 管銷費用_tb.Text
        NU3 = 稅金_tb.Text
        NU4 = 刷卡傭金_tb.Text
        NU5 = 銷售合計_tb.Text
        Call SQL_銷售控制表_修改()

        ' Detail rows are written in grid order, one update and one connection close per row.
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            資料數 = 銷售明細_dgv.Rows.Count
            MyModule1.進度條()

            PA10 = 銷售明細_dgv.Rows(i).Cells("備註").Value.ToString
            PA11 = 銷售明細_dgv.Rows(i).Cells("資料流水號").Value
            PA9 = 銷售明細_dgv.Rows(i).Cells("倉儲狀態").Value
            NU1 = 銷售明細_dgv.Rows(i).Cells("成本").Value
            NU2 = 銷售明細_dgv.Rows(i).Cells("單價").Value
            PA8 = 銷售明細_dgv.Rows(i).Cells("物料狀態").Value
            BL5 = 銷售明細_dgv.Rows(i).Cells("含稅").Value
            PA7 = 銷售明細_dgv.Rows(i).Cells("訂製狀態").Value

            Call SQL_銷售明細表_修改()
            conn.Close()

        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        ' Note rows are saved after all detail rows.
        For j = 0 To 銷售備註_dgv.Rows.Count - 1
            資料數 = 銷售備註_dgv.Rows.Count
            MyModule1.進度條()

            PA10 = 銷售備註_dgv.Rows(j).Cells("備註").Value
            PA11 = 銷售備註_dgv.Rows(j).Cells("資料流水號").Value
            NU1 = 銷售備註_dgv.Rows(j).Cells("收入").Value
            NU2 = 銷售備註_dgv.Rows(j).Cells("支出").Value

            Call SQL_銷售備註表_修改()
            conn.Close()

        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0

        ' Payment rows are written last.
        For k = 0 To 收款事項_dgv.Rows.Count - 1
            資料數 = 收款事項_dgv.Rows.Count
            MyModule1.進度條()

            PA10 = 收款事項_dgv.Rows(k).Cells("內容").Value
            PA11 = 收款事項_dgv.Rows(k).Cells("資料流水號").Value
            NU1 = 收款事項_dgv.Rows(k).Cells("金額").Value

            Call SQL_銷售收款事項_修改()
            conn.Close()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0

        ' Only after a full save are the stock adjustment button and the order list enabled.
        MsgBox("存檔完成。")
        開立庫存調整單_bt.Enabled = True
        Call Set_清單1()
        銷售單據_dgv.Enabled = True


    End Sub


End Class
