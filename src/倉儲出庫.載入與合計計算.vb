' Warehouse-outbound form for sales orders: picking an order in 銷售單據_dgv fills the header
' controls, then loads the detail, note and payment grids in that order through Set_清單4, Set_清單5
' and Set_清單6. Set_合記計算 reads all three grids and writes every total, tax, cost, freight and
' profit figure back into text boxes, and most edit and selection handlers end by calling it.
' Queries share form-level state: a parameter field (PA, PA1, PA2, PA15) is set before each SQL_
' call, results are read from dr or filled from da, and conn is closed afterwards. The three
' delivery combo boxes are filled side by side, and their selection handlers keep them on the same
' index.
Partial Public Class 倉儲出庫
    Inherits Form

    ''' <summary>
    ''' Clearing the DataSource and ds6 before Fill keeps the new payment rows from being added to
    ''' the previous order's rows. The columns hidden by position assume the query's column order.
    ''' The final recalculation is needed because the 未收餘額 row's amount depends on the totals.
    ''' </summary>
    Private Sub Set_清單6()
        收款事項_dgv.DataSource = Nothing
        ds6.Clear()
        收款事項_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        收款事項_dgv.ColumnHeadersHeight = 25
        收款事項_dgv.AllowUserToAddRows = False
        收款事項_dgv.RowTemplate.Height = 25
        PA2 = ""
        PA2 = 單號_tb.Text
        ' PA2 carries the order number into the payment query.
        SQL_銷售收款事項()
        da.Fill(ds6)
        收款事項_dgv.DataSource = ds6.Tables(0)
        conn.Close()
        收款事項_dgv.Columns(0).Visible = False
        收款事項_dgv.Columns(1).Visible = False
        收款事項_dgv.Columns(2).Visible = False
        收款事項_dgv.Columns(3).FillWeight = 120
        收款事項_dgv.Columns(4).FillWeight = 960
        收款事項_dgv.Columns(5).FillWeight = 180
        收款事項_dgv.Columns(2).ReadOnly = True
        收款事項_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"
        收款事項_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        收款事項_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        收款事項_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        收款事項_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' 項次 is rewritten as 1..n by display position, replacing whatever the query returned.
        For i As Integer = 0 To 收款事項_dgv.Rows.Count - 1
            收款事項_dgv.Item("項次", i).Value = i + 1
        Next
        收款事項_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        Set_合記計算()
    End Sub
    ''' <summary>
    ''' Each row read adds one item to each of the three combos, so index i refers to the same area
    ''' record in all of them. The SelectedIndexChanged handlers below depend on that alignment.
    ''' </summary>
    Private Sub 送貨地點_cb_下拉表單資料載入()
        SQL_送貨地點_下拉清單()
        送貨地點_cb.Items.Clear()
        最低運費_cb.Items.Clear()
        最低售價_cb.Items.Clear()
        司機運費_tb.Text = "0"
        While dr.Read
            送貨地點_cb.Items.Add(dr("地區"))
            最低運費_cb.Items.Add(dr("起車"))
            最低售價_cb.Items.Add(dr("最低售額"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' DTP holds the order date with slashes, and DTP1 holds today's date as compact digits.
    ''' </summary>
    Private Sub Set_日期格式轉換()
        DTP = Format(開單日期_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(Today(), "yyyyMMdd")
    End Sub
    ''' <summary>
    ''' The text boxes act as accumulators through Val, so each one is reset to "0" first. Val stops
    ''' at a comma and would misread the "#,##0" text left by the previous run. Profit is subtotal
    ''' plus extra income/expense, minus other cost, material cost, freight, management fee and card
    ''' commission. Every box is then formatted with thousands separators.
    ''' </summary>
    Private Sub Set_合記計算()
        Dim count0, costn As Integer
        costn = 0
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
        ' Card payments are rows whose 真項次 is "0", excluding the 未收餘額 row. Card tax is 5% and
        ' commission is 2%: a card total of 10,000 gives 500 and 200.
        For y As Integer = 0 To 收款事項_dgv.Rows.Count - 1
            If 收款事項_dgv.Item("真項次", y).Value.ToString = "0" And 收款事項_dgv.Item("內容", y).Value.ToString <> "未收餘額" Then
                刷卡總和_tb.Text = Val(刷卡總和_tb.Text) + 收款事項_dgv.Item("金額", y).Value
            End If
        Next y
        刷卡稅金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.05))
        刷卡傭金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.02))
        ' Items whose 料號 starts with "1" go to 其他成本. All other items go to 物料成本 and add their 售價
        ' to costn. Tax on 含稅 rows is 5% of quantity × price, so 3 × 200 adds 600 to the subtotal
        ' and 30 to tax. The management fee is then 6% of material cost.
        For x As Integer = 0 To 銷售明細_dgv.Rows.Count - 1
            售價小計_tb.Text = Val(售價小計_tb.Text) + 銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("單價", x).Value
            If Microsoft.VisualBasic.Left(銷售明細_dgv.Item("料號", x).Value.ToString, 1) <> "1" Then
                物料成本_tb.Text = Val(物料成本_tb.Text) + 銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("成本", x).Value
                costn = costn + 銷售明細_dgv.Item("售價", x).Value
            End If
            If Microsoft.VisualBasic.Left(銷售明細_dgv.Item("料號", x).Value.ToString, 1) = "1" Then
                其他成本_tb.Text = Val(其他成本_tb.Text) + 銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("成本", x).Value
            End If
            If 銷售明細_dgv.Item("含稅", x).Value = True Then
                稅金_tb.Text = Val(稅金_tb.Text) + (銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("單價", x).Value * 1.05 - 銷售明細_dgv.Item("數量", x).Value * 銷售明細_dgv.Item("單價", x).Value)
            End If
        Next x
        管銷費用_tb.Text = Val(物料成本_tb.Text) * 1.06 - Val(物料成本_tb.Text)
        銷售合計_tb.Text = Val(售價小計_tb.Text) + Val(稅金_tb.Text)
        ' If the items carry no tax but card tax exists, card tax becomes the tax and the subtotal
        ' is re-split from the unchanged total. For example, a total of 10,500 with card tax 525
        ' leaves a subtotal of 9,975.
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
        ' Extra income/expense is the note grid's income sum minus its expense sum.
        For z As Integer = 0 To 銷售備註_dgv.Rows.Count - 1
            收入小計_tb.Text = Val(收入小計_tb.Text) + 銷售備註_dgv.Item("收入", z).Value
            支出小計_tb.Text = Val(支出小計_tb.Text) + 銷售備註_dgv.Item("支出", z).Value
        Next z
        額外收支_tb.Text = Val(收入小計_tb.Text) - Val(支出小計_tb.Text)
        ' Both of the first two branches add the row amount, so count0 sums every non-balance row
        ' above the 未收餘額 row. That row becomes the total minus count0, so a total of 10,500 with
        ' 3,000 + 2,000 paid above it gives 5,500.
        count0 = 0
        For n As Integer = 0 To 收款事項_dgv.Rows.Count - 1
            If 收款事項_dgv.Item("真項次", n).Value.ToString <> "0" And 收款事項_dgv.Item("內容", n).Value.ToString <> "未收餘額" Then
                count0 = count0 + 收款事項_dgv.Item("金額", n).Value
            ElseIf 收款事項_dgv.Item("真項次", n).Value.ToString = "0" And 收款事項_dgv.Item("內容", n).Value.ToString <> "未收餘額" Then
                count0 = count0 + 收款事項_dgv.Item("金額", n).Value
            ElseIf 收款事項_dgv.Item("真項次", n).Value.ToString = "0" And 收款事項_dgv.Item("內容", n).Value.ToString = "未收餘額" Then
                收款事項_dgv.Item("金額", n).Value = CInt(Val(銷售合計_tb.Text)) - count0
            End If
        Next n
        ' Freight is zero when there is no location, the location is 自取 (self pickup), or either
        ' minimum is blank.
        If 送貨地點_cb.Text = "" Or 送貨地點_cb.Text = "自取" Or 最低運費_cb.Text = "" Or 最低售價_cb.Text = "" Then
            司機運費_tb.Text = "0"
        Else
            ' A non-zero 運費 taken from the selected order overrides the computed freight.
            If 運費 = 0 Then
                ' Above the area minimum, freight is 3% of costn after tax, commission and other
                ' cost. With costn 20,000, tax 1,000, commission 200 and other cost 800, that is
                ' 18,000 / 100 × 3 = 540.
                If costn - Val(其他成本_tb.Text) <= Val(最低售價_cb.Text) Then
                    司機運費_tb.Text = 最低運費_cb.Text
                ElseIf costn - Val(其他成本_tb.Text) > Val(最低售價_cb.Text) Then
                    司機運費_tb.Text = (costn - Val(稅金_tb.Text) - Val(刷卡傭金_tb.Text) - Val(其他成本_tb.Text)) / 100 * 3
                End If
            Else
                司機運費_tb.Text = 運費
            End If
        End If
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
    ''' <summary>
    ''' 首次開啟 is held False only while the initial Set_清單1 runs. The auto-gain checkbox takes its
    ''' enabled and checked state from CC(35) and CC(36).
    ''' </summary>
    Private Sub 倉儲出庫_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        中間距_ch.Checked = True
        確認出貨_bt.Enabled = False
        自動盤盈_cb.Enabled = CC(35)
        自動盤盈_cb.Checked = CC(36)
        無資料_bt.Enabled = False
        送貨地點_cb_下拉表單資料載入()
        首次開啟 = False
        業務_cb.Text = 業務號碼
        Set_清單1()
        首次開啟 = True
        SQL_銷售明細表_已出貨明細修正()
    End Sub
    ''' <summary>
    ''' A resize reloads the grids in detail, note, payment order, but only once an order is
    ''' selected.
    ''' </summary>
    Private Sub 銷售單申請_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If 單號_tb.Text = "" Then Exit Sub
        Set_清單4()
        Set_清單5()
        Set_清單6()
    End Sub
    ''' <summary>
    ''' Editing a payment amount changes the card totals and the unpaid balance, so everything is
    ''' recalculated.
    ''' </summary>
    Private Sub 收款事項_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 收款事項_dgv.CellEndEdit
        Set_合記計算()
    End Sub
    ''' <summary>
    ''' Header clicks (row -1) are ignored. Otherwise the row's keys are copied into text boxes.
    ''' </summary>
    Private Sub 收款事項_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 收款事項_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        銷售收款流水號_tb.Text = 收款事項_dgv.Item("資料流水號", e.RowIndex).Value.ToString
        項次2_tb.Text = 收款事項_dgv.Item("項次", e.RowIndex).Value.ToString
        項次3_tb.Text = 收款事項_dgv.Item("真項次", e.RowIndex).Value.ToString
    End Sub
    ''' <summary>
    ''' A note row may carry income or expense, not both. The reload is posted with BeginInvoke so
    ''' it runs after this CellEndEdit finishes, rather than rebinding the grid mid-edit.
    ''' </summary>
    Private Sub 銷售備註_dgvCellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售備註_dgv.CellEndEdit
        If Val(銷售備註_dgv.Rows(e.RowIndex).Cells("收入").Value) <> 0 And Val(銷售備註_dgv.Rows(e.RowIndex).Cells("支出").Value) <> 0 Then
            MsgBox("支出與收入不能同時有金額")
            Me.BeginInvoke(New MethodInvoker(AddressOf Set_清單5))
            Exit Sub
        End If
        Set_合記計算()
    End Sub
    Private Sub 銷售備註_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售備註_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        銷售備註流水號_tb.Text = 銷售備註_dgv.Item("資料流水號", e.RowIndex).Value.ToString
        項次1_tb.Text = 銷售備註_dgv.Item("項次", e.RowIndex).Value.ToString
    End Sub
    ''' <summary>
    ''' 售價 is recomputed for every row, so 2 × 100 gives 200, or 210 when 含稅 is set. countn counts
    ''' rows marked 準備出貨. None, all or some of them decide the shipping-form label.
    ''' </summary>
    Private Sub 銷售明細_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellEndEdit
        Dim countn As Integer = 0
        For h As Integer = 0 To 銷售明細_dgv.Rows.Count - 1
            If 銷售明細_dgv.Item("含稅", h).Value = False Then
                銷售明細_dgv.Item("售價", h).Value = 銷售明細_dgv.Item("數量", h).Value * 銷售明細_dgv.Item("單價", h).Value
            ElseIf 銷售明細_dgv.Item("含稅", h).Value = True Then
                銷售明細_dgv.Item("售價", h).Value = 銷售明細_dgv.Item("數量", h).Value * 銷售明細_dgv.Item("單價", h).Value * 1.05
            End If
            If 銷售明細_dgv.Item("準備出貨", h).Value = True Then
                countn = countn + 1
            End If
        Next h
        Set_合記計算()
        If countn = 0 Then
            出貨形式_lb.Text = "出貨形式 : 未選擇"
        ElseIf countn = 銷售明細_dgv.Rows.Count Then
            出貨形式_lb.Text = "出貨形式 : 整單出貨"
        ElseIf countn < 銷售明細_dgv.Rows.Count Then
            出貨形式_lb.Text = "出貨形式 : 拆單出貨"
        End If
    End Sub
    ''' <summary>
    ''' The previous picture is disposed before the new one is loaded. Only items flagged 是否有圖 are
    ''' queried, and if several images come back the last one is shown.
    ''' </summary>
    Private Sub 銷售明細_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        銷售資料流水號_tb.Text = 銷售明細_dgv.Item("資料流水號", e.RowIndex).Value.ToString
        倉儲資料流水號_tb.Text = 銷售明細_dgv.Item("倉儲流水號", e.RowIndex).Value.ToString
        項次_tb.Text = 銷售明細_dgv.Item("項次", e.RowIndex).Value.ToString
        If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
        物料圖1_pb.Image = Nothing
        PA1 = 銷售明細_dgv.Item("料號", e.RowIndex).Value
        SQL_物料檔案_是否有圖()
        If dr.Read Then
            If dr("是否有圖") = True Then
                PA = 銷售明細_dgv.Item("料號", e.RowIndex).Value
                SQL_物料圖庫_圖片顯示()
                While dr.Read
                    Dim b As Byte() = New Byte(-1) {}
                    Dim fotos As Byte()
                    fotos = dr("圖片")
                    Dim ms1 As New IO.MemoryStream(fotos)
                    If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
                    物料圖1_pb.Image = Image.FromStream(ms1)
                End While
                conn.Close()
                物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom
            Else
                物料圖1_pb.Image = Nothing
            End If
        End If
        conn.Close()
    End Sub
    ''' <summary>
    ''' The location lists are reloaded before 送貨地點_cb.Text is set so that matching items exist. 運費
    ''' is kept for the freight rule, and 業務_cb takes the order number's first character.
    ''' </summary>
    Private Sub 銷售單據_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售單據_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        流水號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("流水號").Value
        單號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value
        開單日期_dtp.Value = 銷售單據_dgv.Rows(e.RowIndex).Cells("開單日期").Value
        客戶編號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("客戶編號").Value
        交貨日期_dtp.Value = 銷售單據_dgv.Rows(e.RowIndex).Cells("交貨日期").Value
        含稅_ch.Checked = 銷售單據_dgv.Rows(e.RowIndex).Cells("含稅").Value
        送貨地點_cb_下拉表單資料載入()
        送貨地點_cb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("送貨地點").Value.ToString
        運費 = 銷售單據_dgv.Rows(e.RowIndex).Cells("運費").Value
        業務_cb.Text = Microsoft.VisualBasic.Left(銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value, 1)
        ' This order matters because Set_清單6 ends in Set_合記計算, which reads the detail and note
        ' grids loaded just before it.
        Set_清單4()
        Set_清單5()
        Set_清單6()
        PA = 單號_tb.Text
        SQL_銷售單號串聯倉儲表取得倉儲單號()
        If dr.Read Then
            調庫單號_tb.Text = dr("執行單號")
        Else
            調庫單號_tb.Text = ""
        End If
        conn.Close()
        ' Shipment can be confirmed when the items are marked complete, or when auto-gain is
        ' checked. 無資料 is enabled only for an order with no detail rows.
        If 齊套_lb.Text = "產品已備齊" Then
            確認出貨_bt.Enabled = True
        Else
            If 自動盤盈_cb.Checked = True Then
                確認出貨_bt.Enabled = True
            Else
                確認出貨_bt.Enabled = False
            End If
        End If

        If 銷售明細_dgv.Rows.Count = 0 Then
            無資料_bt.Enabled = True
        Else
            無資料_bt.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The three spacing boxes behave as one exclusive group. The handlers use Click, which setting
    ''' Checked in code does not raise, so they do not retrigger each other.
    ''' </summary>
    Private Sub 小間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距_ch.Click
        小間距_ch.Checked = True
        中間距_ch.Checked = False
        大間距_ch.Checked = False
        Set_清單4()
    End Sub
    Private Sub 中間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = True
        大間距_ch.Checked = False
        Set_清單4()
    End Sub
    Private Sub 大間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = False
        大間距_ch.Checked = True
        Set_清單4()
    End Sub
    ''' <summary>
    ''' Only a location change triggers recalculation. The other two combos just follow its index,
    ''' and setting an unchanged index raises no further event.
    ''' </summary>
    Private Sub 送貨地點_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 送貨地點_cb.SelectedIndexChanged
        最低運費_cb.SelectedIndex = 送貨地點_cb.SelectedIndex
        最低售價_cb.SelectedIndex = 送貨地點_cb.SelectedIndex
        Set_合記計算()
    End Sub
    Private Sub 最低運費_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 最低運費_cb.SelectedIndexChanged
        送貨地點_cb.SelectedIndex = 最低運費_cb.SelectedIndex
        最低售價_cb.SelectedIndex = 最低運費_cb.SelectedIndex
    End Sub
    Private Sub 最低售價_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 最低售價_cb.SelectedIndexChanged
        送貨地點_cb.SelectedIndex = 最低售價_cb.SelectedIndex
        最低運費_cb.SelectedIndex = 最低售價_cb.SelectedIndex
    End Sub
    ''' <summary>
    ''' Changing the salesperson reloads the order list.
    ''' </summary>
    Private Sub 業務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務_cb.SelectedIndexChanged
        Set_清單1()
    End Sub
    ''' <summary>
    ''' The header tax flag is pushed to every detail row, and 售價 is recomputed before the totals.
    ''' </summary>
    Private Sub 含稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 含稅_ch.CheckedChanged
        For n As Integer = 0 To 銷售明細_dgv.Rows.Count - 1
            If 含稅_ch.Checked = False Then
                銷售明細_dgv.Item("含稅", n).Value = False
            ElseIf 含稅_ch.Checked = True Then
                銷售明細_dgv.Item("含稅", n).Value = True
            End If
            If 銷售明細_dgv.Item("含稅", n).Value = False Then
                銷售明細_dgv.Item("售價", n).Value = 銷售明細_dgv.Item("數量", n).Value * 銷售明細_dgv.Item("單價", n).Value
            ElseIf 銷售明細_dgv.Item("含稅", n).Value = True Then
                銷售明細_dgv.Item("售價", n).Value = 銷售明細_dgv.Item("數量", n).Value * 銷售明細_dgv.Item("單價", n).Value * 1.05
            End If
        Next n
        Set_合記計算()
    End Sub
    ''' <summary>
    ''' An unmatched customer number blanks every customer field.
    ''' </summary>
    Private Sub 客戶編號_tb_TextChanged(sender As Object, e As EventArgs) Handles 客戶編號_tb.TextChanged
        PA15 = 客戶編號_tb.Text
        SQL_銷售單申請_客戶資料()
        If dr.Read Then
            客戶_tb.Text = dr("名稱")
            公司_tb.Text = dr("公司名稱")
            統編_tb.Text = dr("統編")
            住址_tb.Text = dr("地址")
            電話1_tb.Text = dr("電話1")
            電話2_tb.Text = dr("電話2")
        Else
            客戶_tb.Text = ""
            公司_tb.Text = ""
            統編_tb.Text = ""
            住址_tb.Text = ""
            電話1_tb.Text = ""
            電話2_tb.Text = ""
        End If
        conn.Close()
    End Sub
End Class
