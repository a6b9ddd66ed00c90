' Windows form for filling in a sales order application and writing it to the database. Every
' database step sets the shared fields (PA…, NU…, BL…) and then calls an SQL_ helper that reads
' them. Lookups are read through dr and then followed by conn.Close, so the fields must be set
' right before each helper call because later steps overwrite them. Saving writes the customer,
' the order header and then each row of the detail, remark and receipt grids. The handlers also
' add detail, remark and card-payment rows under generated serial IDs, delete single rows or the
' whole order, and refresh the grids through the Set_清單 routines.
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

#Region "存檔"

    ''' <summary>
    ''' Writes the open order in a fixed order: customer record, order header, then one update per
    ''' grid row for details, remarks and receipts. Nothing is written unless both the serial number
    ''' and the customer number are filled in.
    ''' </summary>
    Private Sub 存檔3()

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        If 客戶編號_tb.Text = "" Then

            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")
        Else

            ' PA8–PA14 carry the customer fields into SQL_客戶資料表_修改. The header block below reuses
            ' PA8–PA14 with other meanings, so this update must run first.
            PA14 = 客戶_tb.Text
            PA13 = 電話1_tb.Text
            PA12 = 電話2_tb.Text
            PA11 = 住址_tb.Text
            PA10 = 公司_tb.Text
            PA9 = 統編_tb.Text
            PA8 = 客戶流水_tb.Text
            SQL_客戶資料表_修改()

            ' Both dates are formatted as year/month/day text before the header update reads them.
            DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
            DTP1 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")
            BL1 = 含稅_ch.Checked
            運費 = 司機運費_tb.Text

            ' PA1 and PA4 both take the serial number. PA2 and PA3 carry the order number and the
            ' customer number.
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

            SQL_銷售控制表_修改()

            ' 資料數 is set to the row count before each 進度條 call. Each pass copies one detail row's
            ' cells into the shared fields and updates it by its 資料流水號, then closes the connection
            ' before the next row.
            For i As Integer = 0 To 銷售明細_dgv.Rows.Count - 1

                資料數 = 銷售明細_dgv.Rows.Count

                MyModule1.進度條()

                ' Only 備註 goes through ToString; the other cells are assigned as they stand.
                PA10 = 銷售明細_dgv.Rows(i).Cells("備註").Value.ToString
                PA11 = 銷售明細_dgv.Rows(i).Cells("資料流水號").Value
                PA9 = 銷售明細_dgv.Rows(i).Cells("倉儲狀態").Value

                NU1 = 銷售明細_dgv.Rows(i).Cells("成本").Value
                NU2 = 銷售明細_dgv.Rows(i).Cells("單價").Value
                PA8 = 銷售明細_dgv.Rows(i).Cells("物料狀態").Value
                BL5 = 銷售明細_dgv.Rows(i).Cells("含稅").Value

                PA7 = 銷售明細_dgv.Rows(i).Cells("訂製狀態").Value

                SQL_銷售明細表_修改()

                conn.Close()

            Next

            ' The progress bar and 最終數 go back to zero after each grid, so the next grid's
            ' progress starts from empty.
            My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
            最終數 = 0


            ' Remark rows are written back the same way, with income and expense as NU1 and NU2.
            For i As Integer = 0 To 銷售備註_dgv.Rows.Count - 1

                資料數 = 銷售備註_dgv.Rows.Count

                MyModule1.進度條()

                PA10 = 銷售備註_dgv.Rows(i).Cells("備註").Value
                PA11 = 銷售備註_dgv.Rows(i).Cells("資料流水號").Value
                NU1 = 銷售備註_dgv.Rows(i).Cells("收入").Value
                NU2 = 銷售備註_dgv.Rows(i).Cells("支出").Value

                SQL_銷售備註表_修改()

                conn.Close()


            Next


            My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
            最終數 = 0


            ' Receipt rows are written back the same way, with the content as PA10 and the amount
            ' as NU1.
            For i As Integer = 0 To 收款事項_dgv.Rows.Count - 1

                資料數 = 收款事項_dgv.Rows.Count

                MyModule1.進度條()

                PA10 = 收款事項_dgv.Rows(i).Cells("內容").Value
                PA11 = 收款事項_dgv.Rows(i).Cells("資料流水號").Value
                NU1 = 收款事項_dgv.Rows(i).Cells("金額").Value

                SQL_銷售收款事項_修改()

                conn.Close()

            Next

            My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
            最終數 = 0

            開立庫存調整單_bt.Enabled = True

            ' After a full save, 開立庫存調整單_bt and 銷售單據_dgv are enabled again and list 1 is reloaded.
            Set_清單1()

            銷售單據_dgv.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' The button delegates to 存檔2.
    ''' </summary>
    Private Sub 存檔_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 存檔_bt.Click

        存檔2()

    End Sub

#End Region

#Region "銷售明細_dgv"

    ''' <summary>
    ''' Adds the selected material as a new detail line. When 銷售單據_dgv is disabled, the order is
    ''' saved first: 存檔2 if the detail grid is empty, otherwise 存檔3. After that, both branches run
    ''' the same checks and insertion.
    ''' </summary>
    Private Sub 選定內容加入庫存調整申請單_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選定內容加入庫存調整申請單_bt.Click


        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        ElseIf 銷售單據_dgv.Enabled = False Then

            If 銷售明細_dgv.Rows.Count = 0 Then

                存檔2()

            Else

                存檔3()

            End If

            ' Checks run in this order, and the first failure shows its message and stops the
            ' insert: material, storage state, custom state, then a nonzero quantity.
            If 料號_tb.Text = "" Then
                MsgBox("請選擇物料，調整庫存需要指定物料!!")
            ElseIf 儲態編號_cb.Text = "" Then
                MsgBox("倉儲狀態是一定要選擇的!!")
            ElseIf 訂製狀態_cb.Text = "" Then
                MsgBox("物品的訂製狀態也是一定要選擇的!!")
            ElseIf 訂購數量_nud.Value = 0 Then
                MsgBox("訂購數量為零是不容許的!!")
            Else


                ' The duplicate check is keyed on order number, part number and custom code.
                PA1 = 單號_tb.Text
                PA2 = 料號_tb.Text
                PA8 = 訂製編碼_cb.Text


                ' PA1, PA2 and PA8 are set for the duplicate check first.
                SQL_銷售明細表_確認單據是否申請()

                If dr.Read Then

                    conn.Close()
                    MsgBox("該料號已經在本單據中申請過了，如果是標準規格品，請不要重複開兩次。")
                Else

                End If


                ' The new ID comes from the last stored detail ID. Its rightmost 9 characters are
                ' parsed, 1 is added, and the result is padded to 9 digits after the SA prefix.
                ' With no rows it starts at 1.
                SQL_銷售明細表_最後一筆資料()

                If dr.Read Then
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
                Else
                    EDR = 0
                End If

                conn.Close()
                EDR += 1

                ' The padding branches give 9 digits in total. For example, last ID SA000000041
                ' gives 41, then 42, then "SA0000000" & 42 = SA000000042. Values above 99999999
                ' are appended with no padding.
                If EDR < 10 Then
                    ESTR = "SA00000000" & EDR
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "SA0000000" & EDR
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "SA000000" & EDR
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "SA00000" & EDR
                ElseIf EDR > 9999 And EDR < 100000 Then
                    ESTR = "SA0000" & EDR
                ElseIf EDR > 99999 And EDR < 1000000 Then
                    ESTR = "SA000" & EDR
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "SA00" & EDR
                ElseIf EDR > 9999999 And EDR < 100000000 Then
                    ESTR = "SA0" & EDR
                ElseIf EDR > 99999999 Then
                    ESTR = "SA" & EDR
                End If

                Set_日期格式轉換()


                ' PA1, PA2 and PA8 from the duplicate check are reused here. PA3 now holds the new
                ' ID and PA4 the order number.
                PA3 = ESTR
                PA4 = 單號_tb.Text
                PA5 = 倉庫級別_tb.Text
                PA6 = 倉庫編號_tb.Text
                NU1 = 訂購數量_nud.Value
                NU2 = 成本_nud.Value
                NU3 = 售價_nud.Value
                PA7 = 儲態編號_cb.Text
                PA8 = 訂製編碼_cb.Text
                BL2 = 含稅_ch.Checked
                PA10 = 倉庫編號_tb.Text
                ' Every new line starts with the status 未有貨.
                PA9 = "未有貨"

                ' The sort position is the highest stored 排序 plus 1, or 1 if the query returns no
                ' row. For example, a highest value of 5 gives 6.
                SQL_銷售明細表_排序()

                Dim ip As Integer

                If dr.Read Then
                    ip = Val(dr("排序")) + 1
                Else
                    ip = 1
                End If

                PA11 = ip

                ' PA11 must hold the sort position before the insert helper reads it.
                SQL_銷售單申請_銷售明細表_新增()

                conn.Close()

                Set_清單4()
                Set_清單()


            End If


        Else


            ' Runs when 銷售單據_dgv is enabled: the same checks and insertion, without the save
            ' beforehand.
            If 料號_tb.Text = "" Then
                MsgBox("請選擇物料，調整庫存需要指定物料!!")
            ElseIf 儲態編號_cb.Text = "" Then
                MsgBox("倉儲狀態是一定要選擇的!!")
            ElseIf 訂製狀態_cb.Text = "" Then
                MsgBox("物品的訂製狀態也是一定要選擇的!!")
            ElseIf 訂購數量_nud.Value = 0 Then
                MsgBox("訂購數量為零是不容許的!!")
            Else


                PA1 = 單號_tb.Text
                PA2 = 料號_tb.Text
                PA8 = 訂製編碼_cb.Text


                SQL_銷售明細表_確認單據是否申請()

                If dr.Read Then

                    conn.Close()
                    MsgBox("該料號已經在本單據中申請過了，如果是標準規格品，請不要重複開兩次。")
                Else

                End If


                SQL_銷售明細表_最後一筆資料()

                If dr.Read Then
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
                Else
                    EDR = 0
                End If

                conn.Close()
                EDR += 1

                If EDR < 10 Then
                    ESTR = "SA00000000" & EDR
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "SA0000000" & EDR
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "SA000000" & EDR
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "SA00000" & EDR
                ElseIf EDR > 9999 And EDR < 100000 Then
                    ESTR = "SA0000" & EDR
                ElseIf EDR > 99999 And EDR < 1000000 Then
                    ESTR = "SA000" & EDR
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "SA00" & EDR
                ElseIf EDR > 9999999 And EDR < 100000000 Then
                    ESTR = "SA0" & EDR
                ElseIf EDR > 99999999 Then
                    ESTR = "SA" & EDR
                End If

                Set_日期格式轉換()


                PA3 = ESTR
                PA4 = 單號_tb.Text
                PA5 = 倉庫級別_tb.Text
                PA6 = 倉庫編號_tb.Text
                NU1 = 訂購數量_nud.Value
                NU2 = 成本_nud.Value
                NU3 = 售價_nud.Value
                PA7 = 儲態編號_cb.Text
                PA8 = 訂製編碼_cb.Text
                BL2 = 含稅_ch.Checked
                PA10 = 倉庫編號_tb.Text
                PA9 = "未有貨"

                SQL_銷售明細表_排序()

                Dim ip As Integer

                If dr.Read Then
                    ip = Val(dr("排序")) + 1
                Else
                    ip = 1
                End If

                PA11 = ip

                SQL_銷售單申請_銷售明細表_新增()

                conn.Close()

                Set_清單4()
                Set_清單()


            End If

        End If


    End Sub

    ''' <summary>
    ''' Deletes the picked detail line by its sales serial number in PA. It also deletes the linked
    ''' warehouse row by its warehouse serial number in PA1, then reloads both lists.
    ''' </summary>
    Private Sub 刪除單據上點選的資料_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除單據上點選的資料_bt.Click

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        ElseIf 客戶編號_tb.Text = "" Then

            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")

        ElseIf 客戶編號_tb.Text <> "" Then

            Dim Q1 As MsgBoxResult

            Q1 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel)

            If Q1 = MsgBoxResult.Ok Then

                PA = 銷售資料流水號_tb.Text
                PA1 = 倉儲資料流水號_tb.Text
                SQL_銷售明細表_單筆刪除()
                SQL_倉儲控制表_依銷售單號單筆刪除()
                Set_清單()
                Set_清單4()
                ' PA and PA1 are cleared so the deleted row's IDs do not carry over into later
                ' helper calls.
                PA = ""
                PA1 = ""

            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletion is allowed when the numeric value of the order number's first character equals the
    ''' numeric value of 業務號碼, or when 登入人級別 is 1 or lower. For example, order 3… passes for 業務號碼 3.
    ''' </summary>
    Private Sub 刪除_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除_bt.Click

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        ElseIf Val(Strings.Left(單號_tb.Text, 1)) = Val(業務號碼) Or Val(登入人級別) <= 1 Then

            Dim Q1 As MsgBoxResult

            Q1 = MsgBox("刪除銷售單會連同該單據串連的採購，倉儲等聯繫單據都依同刪除，請再次確定是否刪除該單據?", MsgBoxStyle.OkCancel)

            If Q1 = MsgBoxResult.Ok Then

                ' Every delete helper below is keyed by the order number in PA. They remove the
                ' header, details, remarks, warehouse rows and receipts, and lists 1 and 4–6 are
                ' then reloaded.
                PA = 單號_tb.Text

                SQL_銷售控制表_刪除()

                SQL_銷售明細表_整體刪除()
                SQL_銷售備註表_整體刪除()
                SQL_倉儲控制表_依銷售單號刪除()
                SQL_銷售收款事項_整體刪除()

                Set_清單()
                Set_清單1()
                Set_清單4()
                Set_清單5()
                Set_清單6()

                conn.Close()

            End If

        Else
            MsgBox("只能刪除屬於自己的單據。")
        End If


    End Sub

#End Region

#Region "銷售備註_dgv"

    ''' <summary>
    ''' Adds a blank remark row with the next SR ID, built the same way as the detail IDs: last 9
    ''' characters, plus 1, padded to 9 digits. The new row goes under the order number in PA.
    ''' </summary>
    Private Sub 銷售備註_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 銷售備註_bt.Click

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        ElseIf 客戶編號_tb.Text = "" Then

            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")
        Else


            SQL_銷售備註表_最後一筆資料()

            If dr.Read Then
                EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
            Else
                EDR = 0
            End If

            conn.Close()
            EDR += 1

            If EDR < 10 Then
                ESTR = "SR00000000" & EDR
            ElseIf EDR > 9 And EDR < 100 Then
                ESTR = "SR0000000" & EDR
            ElseIf EDR > 99 And EDR < 1000 Then
                ESTR = "SR000000" & EDR
            ElseIf EDR > 999 And EDR < 10000 Then
                ESTR = "SR00000" & EDR
            ElseIf EDR > 9999 And EDR < 100000 Then
                ESTR = "SR0000" & EDR
            ElseIf EDR > 99999 And EDR < 1000000 Then
                ESTR = "SR000" & EDR
            ElseIf EDR > 999999 And EDR < 10000000 Then
                ESTR = "SR00" & EDR
            ElseIf EDR > 9999999 And EDR < 100000000 Then
                ESTR = "SR0" & EDR
            ElseIf EDR > 99999999 Then
                ESTR = "SR" & EDR
            End If

            PA1 = ESTR
            PA = 單號_tb.Text

            SQL_銷售備註表_新增()

            ' After the insert, every remark row still in the grid is written back, so grid edits
            ' are stored before list 5 is reloaded.
            For i As Integer = 0 To 銷售備註_dgv.Rows.Count - 1

                資料數 = 銷售備註_dgv.Rows.Count

                MyModule1.進度條()

                PA10 = 銷售備註_dgv.Rows(i).Cells("備註").Value
                PA11 = 銷售備註_dgv.Rows(i).Cells("資料流水號").Value
                NU1 = 銷售備註_dgv.Rows(i).Cells("收入").Value
                NU2 = 銷售備註_dgv.Rows(i).Cells("支出").Value

                SQL_銷售備註表_修改()

                conn.Close()


            Next


            My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
            最終數 = 0

            Set_清單5()

        End If


    End Sub

    ''' <summary>
    ''' Deletes only the remark whose serial number is in 銷售備註流水號_tb, after confirmation, then
    ''' reloads list 5.
    ''' </summary>
    Private Sub 刪除備註_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除備註_bt.Click

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        ElseIf 客戶編號_tb.Text = "" Then

            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")

        ElseIf 客戶編號_tb.Text <> "" Then

            Dim Q1 As MsgBoxResult

            Q1 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel)

            If Q1 = MsgBoxResult.Ok Then

                PA = 銷售備註流水號_tb.Text
                SQL_銷售備註表_刪除()

                Set_清單5()

            End If

        End If

    End Sub

#End Region


#Region "收款事項_dgv"

    ''' <summary>
    ''' Before deleting a receipt row, the order serial number, the customer number and a selected
    ''' item number in 項次3_tb are all required.
    ''' </summary>
    Private Sub 刪除收款事項上點選的資料_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除收款事項上點選的資料_bt.Click

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        ElseIf 客戶編號_tb.Text = "" Then

            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")

        ElseIf 項次3_tb.Text = "" Then
            MsgBox("沒有選擇收款事項，無法作業。")
        Else

            ' Item 0 is refused while 刷卡可刪除_ch is unchecked. With the box checked, any item can be
            ' deleted after confirmation.
            If 刷卡可刪除_ch.Checked = False Then

                If 項次3_tb.Text = "0" Then
                    MsgBox("不能刪除 [未收餘額] 或 [刷卡] 選項!!")
                Else

                    Dim Q1 As MsgBoxResult

                    Q1 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel)

                    If Q1 = MsgBoxResult.Ok Then

                        PA = 銷售收款流水號_tb.Text
                        SQL_銷售收款事項_刪除()

                        Set_清單6()

                    End If

                End If

            ElseIf 刷卡可刪除_ch.Checked = True Then

                Dim Q1 As MsgBoxResult

                Q1 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel)

                If Q1 = MsgBoxResult.Ok Then

                    PA = 銷售收款流水號_tb.Text
                    SQL_銷售收款事項_刪除()

                    Set_清單6()

                End If

            End If

            刷卡可刪除_ch.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Adds a card-payment receipt row. The row gets the next ST ID in PA1, the next item number in
    ''' PA2 and the order number in PA.
    ''' </summary>
    Private Sub 刷卡收款_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷卡收款_bt.Click

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        Else

            SQL_銷售收款事項_最後一筆資料()

            If dr.Read Then
                EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
            Else
                EDR = 0
            End If

            conn.Close()
            EDR += 1

            If EDR < 10 Then
                ESTR = "ST00000000" & EDR
            ElseIf EDR > 9 And EDR < 100 Then
                ESTR = "ST0000000" & EDR
            ElseIf EDR > 99 And EDR < 1000 Then
                ESTR = "ST000000" & EDR
            ElseIf EDR > 999 And EDR < 10000 Then
                ESTR = "ST00000" & EDR
            ElseIf EDR > 9999 And EDR < 100000 Then
                ESTR = "ST0000" & EDR
            ElseIf EDR > 99999 And EDR < 1000000 Then
                ESTR = "ST000" & EDR
            ElseIf EDR > 999999 And EDR < 10000000 Then
                ESTR = "ST00" & EDR
            ElseIf EDR > 9999999 And EDR < 100000000 Then
                ESTR = "ST0" & EDR
            ElseIf EDR > 99999999 Then
                ESTR = "ST" & EDR
            End If

            PA1 = ESTR

            ' The item number is the last stored 項次 plus 1, or 1 when the query returns no row.
            ' For example, a last item of 3 gives 4.
            SQL_銷售收款事項_最後一筆項次()

            If dr.Read Then
                EDR = dr("項次").ToString
            Else
                EDR = 0
            End If

            conn.Close()
            EDR += 1

            If EDR < 10 Then
                ESTR = EDR
            ElseIf EDR > 9 And EDR < 100 Then
                ESTR = EDR
            End If

            PA2 = ESTR
            PA = 單號_tb.Text

            ' The insert runs before the grid loop, and then the existing receipt rows are written
            ' back from the grid.
            SQL_銷售收款事項_新增3()

            For i As Integer = 0 To 收款事項_dgv.Rows.Count - 1

                資料數 = 收款事項_dgv.Rows.Count

                MyModule1.進度條()

                PA10 = 收款事項_dgv.Rows(i).Cells("內容").Value
                PA11 = 收款事項_dgv.Rows(i).Cells("資料流水號").Value
                NU1 = 收款事項_dgv.Rows(i).Cells("金額").Value

                SQL_銷售收款事項_修改()

                conn.Close()

            Next

            My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
            最終數 = 0

            ' 刷卡控制 is True only while 含稅_ch is being set to checked, and it returns to False
            ' straight after.
            Set_清單6()
            刷卡控制 = True
            含稅_ch.Checked = True
            刷卡控制 = False

        End If

    End Sub

#End Region


End Class
