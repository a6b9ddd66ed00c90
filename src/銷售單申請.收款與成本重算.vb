' Event handlers on a sales-order form that add a payment entry, fill standard costs into the
' sales detail grid, and recompute the totals, tax, freight and estimated profit. They share
' form-level state: the reader dr and connection conn used after each SQL_ helper, and the PA,
' PA1, PA2, PA10, PA11, PA12 and NU1 fields, which are set just before each SQL_ call. Each query
' is followed by dr.Read and then conn.Close before the next helper runs. Reset_bt rebuilds every
' figure from the three grids, calls 存檔1, then formats the text boxes with thousands separators.
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

    Private Sub 新增一筆收款事項_bt_Click(sender As Object, e As EventArgs) Handles 新增一筆收款事項_bt.Click
        ' Both the order serial and the customer number must be filled before any payment row is
        ' written.
        If 流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        If 客戶編號_tb.Text = "" Then
            MsgBox("銷售單據要指定完客戶才可存檔，如你已手動輸入客戶資料請按一下  [客戶驗證]  ，系統會自動判斷客戶資訊。")
            Exit Sub
        End If


        ' The new serial is the last 9 characters of the latest 資料流水號 plus one, or 1 when no row
        ' exists. For example, "ST000000041" gives 41, then 42.
        SQL_銷售收款事項_最後一筆資料()
        If dr.Read Then
            EDR = Double.Parse(Strings.Right(dr("資料流水號").ToString, 9))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        ' Pads the number to nine digits after "ST". For example, 42 falls in the 10–99 branch and
        ' becomes "ST0000000" & 42 = "ST000000042".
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

        ' The item number is the latest 項次 plus one, or 1 when there is no earlier item. Every
        ' branch below assigns that same value.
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
        Else
            ESTR = EDR
        End If
        PA2 = ESTR

        PA = 單號_tb.Text

        ' The new entry is inserted first. The loop then writes each grid row's 內容 and 金額 back
        ' under its own 資料流水號.
        SQL_銷售收款事項_新增2()

        For i = 0 To 收款事項_dgv.Rows.Count - 1
            資料數 = 收款事項_dgv.Rows.Count
            MyModule1.進度條()
            PA10 = 收款事項_dgv.Rows(i).Cells("內容").Value
            PA11 = 收款事項_dgv.Rows(i).Cells("資料流水號").Value
            NU1 = 收款事項_dgv.Rows(i).Cells("金額").Value
            SQL_銷售收款事項_修改()
            conn.Close()
        Next

        ' The progress bar and 最終數 are reset after the loop so the next batch starts from zero.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0

        Set_清單6()

    End Sub

    Private Sub 讀取標準成本_bt_Click(sender As Object, e As EventArgs) Handles 讀取標準成本_bt.Click
        ' Each detail row gets the cost found for its 料號, or 0 when no record matches. Totals are
        ' recomputed after each row.
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            資料數 = 銷售明細_dgv.Rows.Count
            MyModule1.進度條()
            PA12 = 銷售明細_dgv.Rows(i).Cells("料號").Value
            SQL_銷售明細表_成本讀取()
            If dr.Read Then
                銷售明細_dgv.Rows(i).Cells("成本").Value = dr("成本")
            Else
                銷售明細_dgv.Rows(i).Cells("成本").Value = 0
            End If
            conn.Close()
            Set_合記計算()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub

    Private Sub Reset_bt_Click(sender As Object, e As EventArgs) Handles Reset_bt.Click
        Dim 現售價 As Integer
        Dim 現數量 As Integer = 0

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
        刷卡稅金_tb.Text = "0"
        刷卡傭金_tb.Text = "0"

        ' The card total sums payment rows whose 真項次 is "0", except the 未收餘額 row. Card tax is 5%
        ' and commission 2%. For example, 10000 gives 500 and 200.
        For i = 0 To 收款事項_dgv.Rows.Count - 1
            If 收款事項_dgv.Item("真項次", i).Value.ToString = "0" And (Not (收款事項_dgv.Item("內容", i).Value.ToString = "未收餘額")) Then
                刷卡總和_tb.Text = Val(刷卡總和_tb.Text) + 收款事項_dgv.Item("金額", i).Value
            End If
        Next
        刷卡稅金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.05))
        刷卡傭金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.02))

        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            售價小計_tb.Text = Val(售價小計_tb.Text) + 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value
            ' The first character of 料號 is compared with "1". Parts starting with 1 count as
            ' other costs. All others count as material cost and add their 售價 to 現售價.
            If Not (Strings.Left(銷售明細_dgv.Item("料號", i).Value.ToString, 1) = "1") Then
                物料成本_tb.Text = Val(物料成本_tb.Text) + 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("成本", i).Value
                現售價 += 銷售明細_dgv.Item("售價", i).Value
            End If
            If Strings.Left(銷售明細_dgv.Item("料號", i).Value.ToString, 1) = "1" Then
                其他成本_tb.Text = Val(其他成本_tb.Text) + 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("成本", i).Value
            End If
            ' Tax is added only for taxed rows, at 5% of 數量 × 單價. For example, 2 × 1000 adds 100.
            If 銷售明細_dgv.Item("含稅", i).Value = True Then
                稅金_tb.Text = Val(稅金_tb.Text) + (銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value * 1.05 - 銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value)
            End If

        Next

        管銷費用_tb.Text = Val(物料成本_tb.Text) * 1.06 - Val(物料成本_tb.Text)
        銷售合計_tb.Text = Val(售價小計_tb.Text) + Val(稅金_tb.Text)

        ' When the lines carry no tax but card payments do, the card tax is used and the subtotal
        ' is backed out of the total. For example, a total of 10000 with 500 card tax gives a
        ' subtotal of 9500.
        If Val(稅金_tb.Text) = 0 And Val(刷卡稅金_tb.Text) = 0 Then
            通知_lb.Text = "無稅金"
        ElseIf Val(稅金_tb.Text) = 0 And (Not Val(刷卡稅金_tb.Text) = 0) Then
            通知_lb.Text = "應刷卡稅金小，有刷卡帶入的稅金，所以拆售價以未稅顯示"
            稅金_tb.Text = 刷卡稅金_tb.Text
            售價小計_tb.Text = Val(銷售合計_tb.Text) - Val(稅金_tb.Text)
        ElseIf (Not Val(稅金_tb.Text) = 0) And (Val(刷卡稅金_tb.Text) = 0 Or Val(稅金_tb.Text) > Val(刷卡稅金_tb.Text)) Then
            通知_lb.Text = "應所拆售價稅金大於刷卡稅金，計算正常，利潤中扣除刷卡傭金"
        ElseIf (Not Val(稅金_tb.Text) = 0) And (Not Val(刷卡稅金_tb.Text) = 0) And Val(稅金_tb.Text) < Val(刷卡稅金_tb.Text) Then
            通知_lb.Text = "刷卡稅金大於自動計算後的稅金，邏輯有誤，請從新拆售價。"
        End If

        ' Extra income or expense is the 收入 column sum minus the 支出 column sum from the notes
        ' grid.
        For i = 0 To 銷售備註_dgv.Rows.Count - 1
            收入小計_tb.Text = Val(收入小計_tb.Text) + 銷售備註_dgv.Item("收入", i).Value
            支出小計_tb.Text = Val(支出小計_tb.Text) + 銷售備註_dgv.Item("支出", i).Value
        Next
        額外收支_tb.Text = Val(收入小計_tb.Text) - Val(支出小計_tb.Text)


        現數量 = 0
        ' Only the 未收餘額 row with 真項次 "0" is overwritten. It gets the order total minus the amounts
        ' of the rows above it. For example, a total of 10500 with 3000 and 2000 above gives 5500.
        For i = 0 To 收款事項_dgv.Rows.Count - 1
            If (Not 收款事項_dgv.Item("真項次", i).Value.ToString = "0") And (Not (收款事項_dgv.Item("內容", i).Value.ToString = "未收餘額")) Then
                現數量 += 收款事項_dgv.Item("金額", i).Value
            ElseIf 收款事項_dgv.Item("真項次", i).Value.ToString = "0" And (Not (收款事項_dgv.Item("內容", i).Value.ToString = "未收餘額")) Then
                現數量 += 收款事項_dgv.Item("金額", i).Value
            ElseIf 收款事項_dgv.Item("真項次", i).Value.ToString = "0" And 收款事項_dgv.Item("內容", i).Value.ToString = "未收餘額" Then
                收款事項_dgv.Item("金額", i).Value = CInt(Val(銷售合計_tb.Text)) - 現數量
            End If
        Next

        ' Freight is zero for no destination, for 自取, or when either threshold is blank.
        If 送貨地點_cb.Text = "" Or 送貨地點_cb.Text = "自取" Or 最低運費_cb.Text = "" Or 最低售價_cb.Text = "" Then
            司機運費_tb.Text = "0"
        Else
            ' At or below the minimum price, the minimum freight applies. Above it, freight is 3%
            ' of 現售價 after tax, commission and other cost. For example, (20000 − 1000 − 0 − 0) /
            ' 100 × 3 = 570.
            If 現售價 - Val(其他成本_tb.Text) <= Val(最低售價_cb.Text) Then
                司機運費_tb.Text = 最低運費_cb.Text
            ElseIf 現售價 - Val(其他成本_tb.Text) > Val(最低售價_cb.Text) Then
                司機運費_tb.Text = (現售價 - Val(稅金_tb.Text) - Val(刷卡傭金_tb.Text) - Val(其他成本_tb.Text)) / 100 * 3
            End If
        End If

        存檔1()

        預估利潤_tb.Text = Val(售價小計_tb.Text) + Val(額外收支_tb.Text) - Val(其他成本_tb.Text) - Val(物料成本_tb.Text) - Val(司機運費_tb.Text) - Val(管銷費用_tb.Text) - Val(刷卡傭金_tb.Text)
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

    Private Sub 司機運費_tb_TextChanged(sender As Object, e As KeyPressEventArgs) Handles 司機運費_tb.KeyPress
        ' Only the Enter key acts. It stores the typed freight in 運費, saves, and recomputes the
        ' totals.
        If e.KeyChar = ChrW(13) Then
            運費 = 司機運費_tb.Text
            存檔1()
            Set_合記計算()
        End If
    End Sub


    Private Sub 已審核資料_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 已審核資料_ch.CheckedChanged
        ' Toggling the reviewed checkbox reloads list 1.
        Set_清單1()

    End Sub


End Class
