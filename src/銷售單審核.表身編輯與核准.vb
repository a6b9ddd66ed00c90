' Implements the button actions of a sales-order review form: adding a detail line, remarks and
' receipt entries, deleting those or the whole order, approving or voiding the order, and
' reloading standard costs into the detail grid. Handlers pass their arguments to the shared SQL
' routines through 全域變數 fields (PA, PA1…, NU1…, BL2) instead of parameters, read query results
' from the shared reader dr, and close conn after each use, so the fields must be set just before
' each call. After a change, the matching Set_清單 routines reload the affected grids. New serial
' numbers come from the last stored 資料流水號: its right nine characters plus one, zero-padded behind
' a two-letter prefix.
Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    '-------------------------- [銷售明細表作業] Button --------------------------
    Private Sub 選定內容加入庫存調整申請單_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選定內容加入庫存調整申請單_bt.Click
        ' Each guard shows a message and exits before anything is saved or inserted, so a failed
        ' check leaves the database untouched.
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        If 料號_tb.Text = "" Then
            MsgBox("請選擇物料，調整庫存需要指定物料!!") : Exit Sub
        End If

        If 儲態編號_cb.Text = "" Then
            MsgBox("倉儲狀態是一定要選擇的!!") : Exit Sub
        End If

        If 訂製狀態_cb.Text = "" Then
            MsgBox("物品的訂製狀態也是一定要選擇的!!") : Exit Sub
        End If

        If 訂購數量_nud.Value = 0 Then
            MsgBox("訂購數量為零是不容許的!!") : Exit Sub
        End If

        存檔3() '執行 - 檢查資料與儲存銷售單據

        全域變數.PA1 = 單號_tb.Text
        全域變數.PA2 = 料號_tb.Text
        全域變數.PA8 = 訂製編碼_cb.Text

        ' PA1, PA2 and PA8 here are the lookup keys for the duplicate check.
        SQL_跨介面共用.SQL_銷售明細表_確認單據是否申請()

        ' A match only closes the connection and shows a warning. Execution then continues into
        ' the numbering and insert below either way.
        If dr.Read = True Then
            conn.Close()
            MsgBox("該料號已經在本單據中申請過了，如果是標準規格品，請不要重複開兩次。。")
        Else
        End If

        SQL_跨介面共用.SQL_銷售明細表_最後一筆資料()

        If dr.Read Then
            ' Only the right nine characters are parsed. For example, a last serial of
            ' "SA000000123" yields 123. If the table has no rows, EDR starts from 0, so the first
            ' serial becomes SA000000001.
            EDR = (Double.Parse(Strings.Right((dr.Item("資料流水號").ToString), 9)))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        ' Each branch pads the number to nine digits. For example, EDR 124 falls into the 99–999
        ' branch and gives "SA000000124". From 100000000 upward there is no padding.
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

        全域變數.PA3 = ESTR
        全域變數.PA4 = 單號_tb.Text
        全域變數.PA5 = 倉庫級別_tb.Text
        全域變數.PA6 = 倉庫編號_tb.Text
        全域變數.NU1 = 訂購數量_nud.Value
        全域變數.NU2 = 成本_nud.Value
        全域變數.NU3 = 售價_nud.Value
        全域變數.PA7 = 儲態編號_cb.Text
        全域變數.PA8 = 訂製編碼_cb.Text
        全域變數.BL2 = 含稅_ch.Checked
        全域變數.PA10 = 倉庫編號_tb.Text
        全域變數.PA9 = "未有貨"
        ' ICNU is the row order for the new line: the largest existing 排序 plus one, for example 5
        ' gives 6, or 1 when the order has no lines yet.
        Dim ICNU As Integer 'Data列進累加使用

        SQL_跨介面共用.SQL_銷售明細表_排序()

        If dr.Read Then
            ICNU = Val(dr.Item("排序")) + 1
        Else
            ICNU = 1
        End If

        全域變數.PA11 = ICNU

        ' The insert reads every field loaded above, including PA9 fixed to "未有貨" and PA11 as the
        ' row order, so changing an assignment changes the stored row.
        SQL_跨介面共用.SQL_銷售單申請_銷售明細表_新增()
        conn.Close()

        ' Both the detail list and the order content list are reloaded so the new line appears.
        Set_清單4() '執行 - 設定銷售明細清單
        Set_清單() '執行 - 設定銷售單內容清單

    End Sub

    Private Sub 刪除單據上點選的資料_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除單據上點選的資料_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        Dim MSBZS8 As MsgBoxResult
        MSBZS8 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel) '控制按鈕
        If MSBZS8 = vbOK Then '如果按下確定
            '要執行的動作
            全域變數.PA = 銷售資料流水號_tb.Text
            全域變數.PA1 = 倉儲資料流水號_tb.Text

            ' The sales detail row, keyed by PA, and its linked warehouse-control row, keyed by
            ' PA1, are deleted one after the other.
            SQL_跨介面共用.SQL_銷售明細表_單筆刪除() '銷售明細表 - 單筆刪除
            SQL_跨介面共用.SQL_倉儲控制表_依銷售單號單筆刪除() '執行 - 連帶刪除倉儲控制單據

            Set_清單() '執行 - 設定銷售單內容清單
            Set_清單4() '執行 - 設定銷售明細清單

            全域變數.PA = ""
            全域變數.PA1 = ""

        End If

    End Sub

    Private Sub 刪除_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除_bt.Click
        '----刪除銷售單、採購單、倉儲單、應收應付單據 - 其中有一個審核後，其餘的也不會刪掉

        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        Dim msg As MsgBoxResult
        ' The whole order is removed only after an OK confirmation. Cancel leaves everything
        ' unchanged.
        msg = MsgBox("刪除銷售單會連同該單據串連的採購，倉儲等聯繫單據都依同刪除，請再次確定是否刪除該單據?", MsgBoxStyle.OkCancel)
        If msg = vbOK Then

            全域變數.PA = 單號_tb.Text

            ' All five deletions are keyed by the order number in PA: control, details, remarks,
            ' warehouse rows and receipt entries. Five grids are then reloaded.
            SQL_跨介面共用.SQL_銷售控制表_刪除()
            SQL_跨介面共用.SQL_銷售明細表_整體刪除()
            SQL_跨介面共用.SQL_銷售備註表_整體刪除()
            SQL_跨介面共用.SQL_倉儲控制表_依銷售單號刪除()
            SQL_跨介面共用.SQL_銷售收款事項_整體刪除()

            Set_清單()
            Set_清單1()
            Set_清單4()
            Set_清單5()
            Set_清單6()

            conn.Close()

        End If
    End Sub

    '-------------------------- [銷售備註] Button --------------------------
    Private Sub 銷售備註_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 銷售備註_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If


        ' Remark serials use the same nine-digit scheme with the "SR" prefix.
        SQL_跨介面共用.SQL_銷售備註表_最後一筆資料()
        If dr.Read Then
            EDR = (Double.Parse(Strings.Right((dr.Item("資料流水號").ToString), 9)))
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

        全域變數.PA1 = ESTR
        全域變數.PA = 單號_tb.Text

        ' A new remark row is inserted first. The loop below then writes every grid row's current
        ' values back, one SQL call and close per row.
        SQL_跨介面共用.SQL_銷售備註表_新增()

        ' 資料數 gives 進度條 the row count so the progress bar tracks the loop. The bar is reset to 0
        ' once the loop ends.
        For I As Integer = 0 To 銷售備註_dgv.Rows.Count - 1 '---- I 是從第一個 (0) 到 銷售備註清單資料數量

            全域變數.資料數 = 銷售備註_dgv.Rows.Count
            全域變數.MyModule1.進度條()

            全域變數.PA10 = 銷售備註_dgv.Rows(I).Cells("備註").Value
            全域變數.PA11 = 銷售備註_dgv.Rows(I).Cells("資料流水號").Value
            全域變數.NU1 = 銷售備註_dgv.Rows(I).Cells("收入").Value
            全域變數.NU2 = 銷售備註_dgv.Rows(I).Cells("支出").Value

            SQL_跨介面共用.SQL_銷售備註表_修改()
            conn.Close()

        Next

        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 '----將進度條的值設為0
        全域變數.最終數 = 0

        Set_清單5() '執行 - 設定銷售備註清單

    End Sub

    Private Sub 刪除備註_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除備註_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        Dim MSBZS3 As MsgBoxResult
        MSBZS3 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel) '控制按鈕
        If MSBZS3 = vbOK Then '如果按下確定
            '要執行的動作
            全域變數.PA = 銷售備註流水號_tb.Text

            ' Deletes the single remark whose serial is in 銷售備註流水號_tb, then reloads the remark
            ' list.
            SQL_跨介面共用.SQL_銷售備註表_刪除()
            Set_清單5()

        End If
    End Sub

    '-------------------------- [收付款事項處理確認作業] Button --------------------------
    Private Sub 刪除收款事項上點選的資料_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除收款事項上點選的資料_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        If 項次3_tb.Text = "" Then
            MsgBox("沒有選擇收款事項，無法作業。") : Exit Sub
        End If

        ' Item 0 is the unpaid-balance entry and must stay, so only items numbered 1 and up can be
        ' deleted.
        If 項次3_tb.Text = "0" Then
            MsgBox("不能刪除 [未收餘額] 選項!!") : Exit Sub
        End If

        Dim MSBZS9 As MsgBoxResult
        MSBZS9 = MsgBox("你確定要刪除這筆資料?", MsgBoxStyle.OkCancel) '控制按鈕
        If MSBZS9 = vbOK Then '如果按下確定
            '要執行的動作
            全域變數.PA = 銷售收款流水號_tb.Text

            SQL_跨介面共用.SQL_銷售收款事項_刪除()
            Set_清單6()

        End If
    End Sub

    Private Sub 新增一筆收款事項_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增一筆收款事項_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        ' Receipt serials use the same nine-digit scheme with the "ST" prefix.
        SQL_跨介面共用.SQL_銷售收款事項_最後一筆資料()
        If dr.Read Then
            EDR = (Double.Parse(Strings.Right((dr.Item("資料流水號").ToString), 9)))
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

        全域變數.PA1 = ESTR

        ' EDR is reused for the item number: the last 項次 plus one, for example 3 gives 4. All
        ' three branches produce the plain digits with no padding.
        SQL_跨介面共用.SQL_銷售收款事項_最後一筆項次()
        If dr.Read Then
            EDR = dr.Item("項次").ToString
        Else
            EDR = 0
        End If
        conn.Close()

        EDR += 1

        If EDR < 10 Then
            ESTR = "" & EDR
        ElseIf EDR > 9 And EDR < 100 Then
            ESTR = "" & EDR
        Else
            ESTR = "" & EDR
        End If

        全域變數.PA2 = ESTR
        全域變數.PA = 單號_tb.Text

        ' The new receipt entry gets the order number (PA), the serial (PA1) and the item number
        ' (PA2). The loop then saves each grid row's content and amount.
        SQL_跨介面共用.SQL_銷售收款事項_新增2()


        For I As Integer = 0 To 收款事項_dgv.Rows.Count - 1 '---- I 是從第一個 (0) 到 收款事項清單資料數量

            全域變數.資料數 = 收款事項_dgv.Rows.Count
            全域變數.MyModule1.進度條()

            全域變數.PA10 = 收款事項_dgv.Rows(I).Cells("內容").Value
            全域變數.PA11 = 收款事項_dgv.Rows(I).Cells("資料流水號").Value
            全域變數.NU1 = 收款事項_dgv.Rows(I).Cells("金額").Value

            SQL_跨介面共用.SQL_銷售收款事項_修改()
            conn.Close()

        Next

        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 '----將進度條的值設為0
        全域變數.最終數 = 0

        Set_清單6() '執行 - 設定銷售收款清單

    End Sub

    '---------------按下後會壓入資料庫
    Private Sub 單據核准_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 單據核准_bt.Click '單據核准
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If

        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        ' Approval records the current user in PA against the order in PA1. The control table
        ' update is the only write here.
        Set_日期格式轉換()
        全域變數.PA = 全域變數.gUserName
        全域變數.PA1 = 單號_tb.Text

        SQL_業務系統管理.SQL_銷售控制表_審核確認() '執行 - 審核資料後
        Set_清單()
        Set_清單1()

        conn.Close()
        MsgBox("銷售單 [" & 單號_tb.Text & "] 審核完成，可繼續進行後續會計、採購等相關作業 。")
    End Sub

    Private Sub 單據作廢_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 單據作廢_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。") : Exit Sub
        End If
        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。") : Exit Sub
        End If

        Set_日期格式轉換()

        全域變數.PA = "作廢-" & 全域變數.gUserName
        全域變數.PA1 = 單號_tb.Text

        ' Voiding reuses the approval update, with PA prefixed by "作廢-", so the reviewer field
        ' marks the order as void.
        SQL_業務系統管理.SQL_銷售控制表_審核確認()
        Set_日期格式轉換()

        '---- 將連接銷售單號的其他單據也一併作廢，如倉儲明細，採購明細
        '*** 這後在 [採購]或[倉儲]作業單據時就要限制不可再異動 ***
        '*** 如果又改來改去的，會導致資料庫錯亂，是絶對不容許的作業動作 ***
        全域變數.PA10 = "作廢 - " & 全域變數.gUserName
        全域變數.PA9 = ""

        全域變數.PA11 = 單號_tb.Text
        ' PA10, PA9, PA11 and DTP2 are set just before the cascading void, which applies the void
        ' mark to the rows linked to the order in PA11.
        DTP2 = ""

        SQL_業務系統管理.SQL_銷售單審核_連帶作廢倉儲明細表() '執行 - 單據作廢 - 連帶將連帶單據一同作廢

        Set_清單()
        Set_清單1()

        conn.Close()
        MsgBox("銷售單 [" & 單號_tb.Text & "] 已完成單據作廢，可在 [訂單控制表] 中找到歷史資料 。")

    End Sub

    Private Sub 讀取標準成本_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 讀取標準成本_bt.Click '讀取標準成本

        ' For each detail row, the cost is looked up by 料號 through PA12. It is set to 0 when no
        ' record is found.
        For I As Integer = 0 To 銷售明細_dgv.Rows.Count - 1 '----- SELECT 物料建檔資料來源

            全域變數.資料數 = 銷售明細_dgv.Rows.Count
            全域變數.MyModule1.進度條()

            全域變數.PA12 = 銷售明細_dgv.Rows(I).Cells("料號").Value

            SQL_跨介面共用.SQL_銷售明細表_成本讀取()
            If dr.Read Then
                銷售明細_dgv.Rows(I).Cells("成本").Value = dr.Item("成本")
            Else
                銷售明細_dgv.Rows(I).Cells("成本").Value = 0
            End If
            conn.Close()

            ' Totals are recomputed after every row so they follow each updated cost.
            Set_合記計算()

        Next

        ' The progress bar and 最終數 are reset so the next looped operation starts from zero.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 '----將進度條的值設為0
        全域變數.最終數 = 0
    End Sub

End Class
