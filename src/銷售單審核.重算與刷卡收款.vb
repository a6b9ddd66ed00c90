' Recomputes a sales order's totals on a review form from three grids (sale lines, extra
' income/expense notes, payment items), deriving tax, card tax and commission, overhead, driver
' freight and estimated profit. It also writes the balancing amount into the unpaid-balance
' payment row. Card-payment posting builds the next serial and item number from the last stored
' payment record, inserts the new record, then sends every payment row back through an update
' call. Shared values such as dr, conn, EDR, ESTR, PA1, PA2, PA10, PA11 and NU1 carry query
' results and parameters between calls, and each reader is read before conn is closed.
Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    Private Sub Reset_bt_Click(sender As System.Object, e As System.EventArgs) Handles Reset_bt.Click
        ' 和金額 sums 售價 only for lines whose 料號 does not start with "1", and it later drives the
        ' freight rule.
        Dim 和金額, 紀錄, EI As Integer
        售價小計_tb.Text = "0"
        稅金_tb.Text = "0"
        銷售合計_tb.Text = "0"
        收入小計_tb.Text = "0"
        支出小計_tb.Text = "0"
        額外收支_tb.Text = "0"
        物料成本_tb.Text = "0"
        司機運費_tb.Text = "0"
        管銷費用_tb.Text = "0"
        其他成本_tb.Text = "0"
        刷卡總和_tb.Text = "0"
        ' The card total covers rows with 真項次 "0" except the 未收餘額 row. Tax is 5% and commission is
        ' 2%, rounded by CInt, so 10,000 gives 500 and 200.
        For EI = 0 To 收款事項_dgv.Rows.Count - 1
            If 收款事項_dgv.Item("真項次", EI).Value.ToString = "0" And 收款事項_dgv.Item("內容", EI).Value.ToString <> "未收餘額" Then
                刷卡總和_tb.Text = Val(刷卡總和_tb.Text) + 收款事項_dgv.Item("金額", EI).Value
            End If
        Next
        刷卡稅金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.05))
        刷卡傭金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.02))
        For EI = 0 To 銷售明細_dgv.Rows.Count - 1
            售價小計_tb.Text = Val(售價小計_tb.Text) + (銷售明細_dgv.Item("數量", EI).Value * 銷售明細_dgv.Item("單價", EI).Value)
            ' Part numbers starting with "1" go to other cost and are left out of 和金額. All other
            ' parts add to material cost.
            If Strings.Left(銷售明細_dgv.Item("料號", EI).Value.ToString, 1) <> "1" Then
                物料成本_tb.Text = Val(物料成本_tb.Text) + (銷售明細_dgv.Item("數量", EI).Value * 銷售明細_dgv.Item("成本", EI).Value)
                和金額 = 和金額 + 銷售明細_dgv.Item("售價", EI).Value
            End If
            If Strings.Left(銷售明細_dgv.Item("料號", EI).Value.ToString, 1) = "1" Then
                其他成本_tb.Text = Val(其他成本_tb.Text) + (銷售明細_dgv.Item("數量", EI).Value * 銷售明細_dgv.Item("成本", EI).Value)
            End If
            ' For taxed lines, (x*1.05 - x) is 5% of quantity times price. For example, 2 × 500
            ' adds 50.
            If 銷售明細_dgv.Item("含稅", EI).Value = True Then
                稅金_tb.Text = Val(稅金_tb.Text) + (((銷售明細_dgv.Item("數量", EI).Value * 銷售明細_dgv.Item("單價", EI).Value) * 1.05) - (銷售明細_dgv.Item("數量", EI).Value * 銷售明細_dgv.Item("單價", EI).Value))
            End If
        Next
        管銷費用_tb.Text = (Val(物料成本_tb.Text) * 1.06) - Val(物料成本_tb.Text)
        銷售合計_tb.Text = Val(售價小計_tb.Text) + Val(稅金_tb.Text)
        ' When no line is taxed but card tax exists, the card tax becomes the tax and the subtotal
        ' is reduced so the total stays the same. For example, a total of 10,000 with card tax 500
        ' leaves a subtotal of 9,500.
        If Val(稅金_tb.Text) = 0 And Val(刷卡稅金_tb.Text) = 0 Then
            通知_lb.Text = "無稅金"
        ElseIf Val(稅金_tb.Text) = 0 And Val(刷卡稅金_tb.Text) <> 0 Then
            通知_lb.Text = "應刷卡稅金小，有刷卡帶入的稅金，所以拆售價以未稅顯示"
            稅金_tb.Text = 刷卡稅金_tb.Text
            售價小計_tb.Text = Val(銷售合計_tb.Text) - Val(稅金_tb.Text)
        ElseIf Val(稅金_tb.Text) <> 0 And (Val(刷卡稅金_tb.Text) = 0 Or Val(稅金_tb.Text) > Val(刷卡稅金_tb.Text)) Then
            通知_lb.Text = "應所拆售價稅金大於刷卡稅金，計算正常，利潤中扣除刷卡傭金"
        ElseIf Val(稅金_tb.Text) <> 0 And Val(刷卡稅金_tb.Text) <> 0 And Val(稅金_tb.Text) < Val(刷卡稅金_tb.Text) Then
            通知_lb.Text = "刷卡稅金大於自動計算後的稅金，邏輯有誤，請從新拆售價。"
        End If
        ' Extra income and expense from the notes grid feed 額外收支, which is added to profit.
        For EI = 0 To 銷售備註_dgv.Rows.Count - 1
            收入小計_tb.Text = Val(收入小計_tb.Text) + 銷售備註_dgv.Item("收入", EI).Value
            支出小計_tb.Text = Val(支出小計_tb.Text) + 銷售備註_dgv.Item("支出", EI).Value
        Next
        額外收支_tb.Text = Val(收入小計_tb.Text) - Val(支出小計_tb.Text)
        紀錄 = 0
        ' Both of the first two branches add the row amount, so 紀錄 holds the amounts above the
        ' 未收餘額 row when that row is reached. For example, with a total of 10,500 and rows of 3,000
        ' and 2,000 above it, the row gets 5,500. A 未收餘額 row whose 真項次 is not "0" is left
        ' unchanged.
        For EI = 0 To 收款事項_dgv.Rows.Count - 1
            If 收款事項_dgv.Item("真項次", EI).Value.ToString <> "0" And 收款事項_dgv.Item("內容", EI).Value.ToString <> "未收餘額" Then
                紀錄 = 紀錄 + 收款事項_dgv.Item("金額", EI).Value
            ElseIf 收款事項_dgv.Item("真項次", EI).Value.ToString = "0" And 收款事項_dgv.Item("內容", EI).Value.ToString <> "未收餘額" Then
                紀錄 = 紀錄 + 收款事項_dgv.Item("金額", EI).Value
            ElseIf 收款事項_dgv.Item("真項次", EI).Value.ToString = "0" And 收款事項_dgv.Item("內容", EI).Value.ToString = "未收餘額" Then
                收款事項_dgv.Item("金額", EI).Value = CInt(Val(銷售合計_tb.Text)) - 紀錄
            End If
        Next
        ' Freight is 0 for a blank or 自取 delivery place, or when either minimum box is blank.
        If 送貨地點_cb.Text = "" Or 送貨地點_cb.Text = "自取" Or 最低運費_cb.Text = "" Or 最低售價_cb.Text = "" Then
            司機運費_tb.Text = "0"
        Else
            ' At or below the minimum price, the minimum freight applies. Above it, freight is 3%
            ' of 和金額 less tax, card commission and other cost. For example, (20,000 − 1,000 − 0 −
            ' 0) / 100 × 3 = 570.
            If 和金額 - Val(其他成本_tb.Text) <= Val(最低售價_cb.Text) Then
                司機運費_tb.Text = 最低運費_cb.Text
            ElseIf 和金額 - Val(其他成本_tb.Text) > Val(最低售價_cb.Text) Then
                司機運費_tb.Text = (和金額 - Val(稅金_tb.Text) - Val(刷卡傭金_tb.Text) - Val(其他成本_tb.Text)) / 100 * 3
            End If
        End If
        存檔1()
        預估利潤_tb.Text = Val(售價小計_tb.Text) + Val(額外收支_tb.Text) - Val(其他成本_tb.Text) - Val(物料成本_tb.Text) - Val(司機運費_tb.Text) - Val(管銷費用_tb.Text) - Val(刷卡傭金_tb.Text)

        '格式化
        售價小計_tb.Text = Format(Val(售價小計_tb.Text), "#,##0")
        稅金_tb.Text = Format(Val(稅金_tb.Text), "#,##0")
        銷售合計_tb.Text = Format(Val(銷售合計_tb.Text), "#,##0")
        收入小計_tb.Text = Format(Val(收入小計_tb.Text), "#,##0")
        支出小計_tb.Text = Format(Val(支出小計_tb.Text), "#,##0")
        額外收支_tb.Text = Format(Val(額外收支_tb.Text), "#,##0")
        司機運費_tb.Text = Format(Val(司機運費_tb.Text), "#,##0")
        管銷費用_tb.Text = Format(Val(管銷費用_tb.Text), "#,##0")
        預估利潤_tb.Text = Format(Val(預估利潤_tb.Text), "#,##0")
        物料成本_tb.Text = Format(Val(物料成本_tb.Text), "#,##0")
        其他成本_tb.Text = Format(Val(其他成本_tb.Text), "#,##0")
        刷卡總和_tb.Text = Format(Val(刷卡總和_tb.Text), "#,##0")
        刷卡稅金_tb.Text = Format(Val(刷卡稅金_tb.Text), "#,##0")
        刷卡傭金_tb.Text = Format(Val(刷卡傭金_tb.Text), "#,##0")
    End Sub

    ''' <summary>
    ''' Pressing Enter stores the typed freight in 運費, saves, and recalculates, which overrides the
    ''' computed freight.
    ''' </summary>
    Private Sub 司機運費_tb_TextChanged(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles 司機運費_tb.KeyPress
        If e.KeyChar = Chr(13) Then
            運費 = 司機運費_tb.Text
            存檔1()
            Call Set_合記計算()
        End If
    End Sub

    Private Sub 刷卡收款_bt_Click(sender As System.Object, e As System.EventArgs) Handles 刷卡收款_bt.Click
        Dim EI As Integer
        ' Without a serial number in 流水號_tb, nothing is queried or written.
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
        Else
            Call SQL_跨介面共用.SQL_銷售收款事項_最後一筆資料()
            If dr.Read = True Then
                ' The last 9 characters of the latest serial are read as a number. With no record
                ' the number is 0, and after adding 1 the first serial is ST000000001.
                EDR = Double.Parse(Strings.Right(dr("資料流水號").ToString, 9))
            Else
                EDR = 0
            End If
            conn.Close()
            EDR += 1
            ' The chain zero-pads the number to 9 digits after "ST", so 42 becomes ST000000042.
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
            Call SQL_跨介面共用.SQL_銷售收款事項_最後一筆項次()
            If dr.Read = True Then
                ' The next item number is the last 項次 plus 1, so 6 becomes "7".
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

            ' PA1, PA2 and PA are all set before SQL_銷售收款事項_新增3 is called.
            PA = 單號_tb.Text
            Call SQL_跨介面共用.SQL_銷售收款事項_新增3()
            ' For each row, the content, serial and amount are loaded into PA10, PA11 and NU1
            ' before the update call. The progress bar is reset after the loop.
            For EI = 0 To 收款事項_dgv.Rows.Count - 1
                資料數 = 收款事項_dgv.Rows.Count
                MyModule1.進度條()
                PA10 = 收款事項_dgv.Rows(EI).Cells("內容").Value
                PA11 = 收款事項_dgv.Rows(EI).Cells("資料流水號").Value
                NU1 = 收款事項_dgv.Rows(EI).Cells("金額").Value
                Call SQL_跨介面共用.SQL_銷售收款事項_修改()
                conn.Close()
            Next
            My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
            最終數 = 0

            ' 刷卡控制 is True only while 含稅_ch is being checked, so code reading the flag during that
            ' change sees it set.
            Call Set_清單6()
            刷卡控制 = True
            含稅_ch.Checked = True
            刷卡控制 = False
        End If
    End Sub

    ''' <summary>
    ''' Toggling the reviewed-data filter reloads list 1.
    ''' </summary>
    Private Sub 已審核資料_ch_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 已審核資料_ch.CheckedChanged
        Call Set_清單1()
    End Sub

End Class
