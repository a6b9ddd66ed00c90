' Loads the sales-order review form's grids and drop-down lists and recomputes its money totals
' whenever the lines, notes or payments change. Each loader sets PA fields as query inputs, calls
' an SQL_跨介面共用 query, reads the result through da or dr, and then closes conn. Set_清單5, Set_清單6,
' the cell-edit handlers and the detail-grid handler all end in Set_合記計算, which reads all three
' grids. All figures pass between steps as text-box text parsed with Val. Formatting with
' thousands separators happens only at the very end of Set_合記計算.
Imports System.IO.StringReader
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebinds the notes grid to the income and expense rows of the current order number, then
    ''' recomputes the totals.
    ''' </summary>
    Private Sub Set_清單5() ' 銷售_銷售單_收入休息備註

        銷售備註_dgv.DataSource = Nothing

        ' Clearing the data set first stops a reload from appending the new rows to the rows
        ' already loaded.
        ds5.Clear()

        銷售備註_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售備註_dgv.ColumnHeadersHeight = 25
        銷售備註_dgv.AllowUserToAddRows = False '刪除最後一行空白行 
        銷售備註_dgv.RowTemplate.Height = 25

        PA2 = ""
        ' The order number is set before the query call.
        PA2 = 單號_tb.Text

        SQL_跨介面共用.SQL_銷售備註表()

        da.Fill(ds5)

        銷售備註_dgv.DataSource = ds5.Tables(0)

        ' The column settings below refer to columns by index, so they depend on the query
        ' returning its columns in this order.
        conn.Close()


        銷售備註_dgv.Columns(0).Visible = False
        銷售備註_dgv.Columns(1).FillWeight = 80
        銷售備註_dgv.Columns(2).FillWeight = 1030
        銷售備註_dgv.Columns(3).FillWeight = 80
        銷售備註_dgv.Columns(4).FillWeight = 80
        銷售備註_dgv.Columns(0).ReadOnly = True
        銷售備註_dgv.Columns(1).ReadOnly = True

        銷售備註_dgv.Columns("收入").DefaultCellStyle.Format = "#,##0"
        銷售備註_dgv.Columns("支出").DefaultCellStyle.Format = "#,##0"

        銷售備註_dgv.Columns("收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("收入").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        銷售備註_dgv.Columns("支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("支出").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        銷售備註_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        銷售備註_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim j = 0
        ' 項次 is rewritten as 1..n in grid order, so gaps left by deleted rows disappear, e.g.
        ' stored 1,3,4 shows as 1,2,3.
        For i = 0 To 銷售備註_dgv.Rows.Count - 1 Step +1 '刷新項次，讓項次排列能正常順序

            銷售備註_dgv.Item("項次", i).Value = i + 1

        Next

        銷售備註_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        ' Totals are recomputed here because Set_合記計算 sums the 收入 and 支出 columns of this grid.
        Set_合記計算()

    End Sub

    ''' <summary>
    ''' Works like Set_清單5, but for the payment rows, including the 未收餘額 row whose amount Set_合記計算
    ''' overwrites.
    ''' </summary>
    Private Sub Set_清單6() ' 銷售_銷售單_收款事項

        收款事項_dgv.DataSource = Nothing

        ' Clearing the data set first stops a reload from appending the new rows to the rows
        ' already loaded.
        ds6.Clear()

        收款事項_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        收款事項_dgv.ColumnHeadersHeight = 25
        收款事項_dgv.AllowUserToAddRows = False '刪除最後一行空白行 
        收款事項_dgv.RowTemplate.Height = 25

        PA2 = ""
        PA2 = 單號_tb.Text

        SQL_跨介面共用.SQL_銷售收款事項()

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

        Dim j = 0
        For i = 0 To 收款事項_dgv.Rows.Count - 1 Step +1 '刷新項次，讓項次排列能正常順序

            收款事項_dgv.Item("項次", i).Value = i + 1

        Next

        收款事項_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        Set_合記計算()

    End Sub

    Private Sub 供應商_下拉表單資料載入()

        ' Maps the region text to a code in PA3 for the supplier query. Any text that matches no
        ' branch leaves PA3 empty, the same as a blank region.
        BL1 = False

        PA3 = ""
        PA4 = ""

        If 地區_cb.Text = "" Then

            PA3 = ""

        ElseIf 地區_cb.Text = "北部" Then

            PA3 = "2"

        ElseIf 地區_cb.Text = "南部" Then

            PA3 = "3"

        ElseIf 地區_cb.Text = "材料" Then

            PA3 = "9"

        ElseIf 地區_cb.Text = "調貨" Then

            PA3 = "Y"

        ElseIf 地區_cb.Text = "其他" Then

            PA3 = "1"

        End If


        SQL_跨介面共用.SQL_盤盈盤損申請_供應商_下拉清單()

        供應商_cb.Items.Clear()
        供應商編碼_cb.Items.Clear()

        ' Both combos are filled row by row together, so the same index in 供應商_cb and 供應商編碼_cb
        ' refers to the same supplier.
        Do While dr.Read
            供應商_cb.Items.Add(dr("簡稱"))
            供應商編碼_cb.Items.Add(dr("編號"))
        Loop

        conn.Close()

    End Sub

    Private Sub 送貨地點_cb_下拉表單資料載入()

        SQL_跨介面共用.SQL_送貨地點_下拉清單()

        送貨地點_cb.Items.Clear()
        最低運費_cb.Items.Clear()
        最低售價_cb.Items.Clear()

        司機運費_tb.Text = "0"

        ' The three combos are filled in parallel, so one index gives a location's name, its
        ' minimum freight and its minimum sale amount. Set_合記計算 reads the last two from the
        ' combos' text.
        Do While dr.Read
            送貨地點_cb.Items.Add(dr("地區"))
            最低運費_cb.Items.Add(dr("起車"))
            最低售價_cb.Items.Add(dr("最低售額"))
        Loop

        conn.Close()
    End Sub
    Private Sub 倉儲狀態_cb_下拉表單資料載入()

        SQL_跨介面共用.SQL_倉儲狀態_下拉清單()

        倉儲狀態_cb.Items.Clear()
        儲態編號_cb.Items.Clear()

        ' The name and code combos stay index-aligned.
        Do While dr.Read
            倉儲狀態_cb.Items.Add(dr("狀態"))
            儲態編號_cb.Items.Add(dr("編碼"))
        Loop

        conn.Close()

    End Sub

    Private Sub 訂製狀態_cb_下拉表單資料載入()

        SQL_跨介面共用.SQL_訂製狀態_下拉清單()

        訂製狀態_cb.Items.Clear()
        訂製編碼_cb.Items.Clear()

        ' The name and code combos stay index-aligned.
        Do While dr.Read
            訂製狀態_cb.Items.Add(dr("訂製"))
            訂製編碼_cb.Items.Add(dr("編碼"))
        Loop

        conn.Close()

    End Sub

    ''' <summary>
    ''' Stores today's date twice, once as a slash-separated text and once as compact digits.
    ''' </summary>
    Private Sub Set_日期格式轉換()

        DTP = Format(Today, "yyyy/MM/dd")
        DTP1 = Format(Today, "yyyyMMdd")

    End Sub

    ''' <summary>
    ''' Every total starts from "0" because Val would stop at the separators that the previous run's
    ''' formatting added. For example, Val("1,234") gives 1.
    ''' </summary>
    Private Sub Set_合記計算()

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

        Dim 庫存金額 = 0

        For i = 0 To 收款事項_dgv.Rows.Count - 1 Step +1

            ' Payment rows with 真項次 "0" that are not the 未收餘額 row count as card payments. A card
            ' total of 10000 gives 500 card tax (5%) and 200 commission (2%).
            If 收款事項_dgv.Item("真項次", i).Value.ToString = "0" And 收款事項_dgv.Item("內容", i).Value.ToString <> "未收餘額" Then

                刷卡總和_tb.Text = Val(刷卡總和_tb.Text) + 收款事項_dgv.Item("金額", i).Value

            End If

        Next

        刷卡稅金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.05))
        刷卡傭金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.02))

        For i = 0 To 銷售明細_dgv.Rows.Count - 1 Step +1

            售價小計_tb.Text = Val(售價小計_tb.Text) + (銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value)

            ' Part numbers that do not start with "1" count toward material cost and toward 庫存金額,
            ' which drives the freight rule. Part numbers starting with "1" go to other cost
            ' instead.
            If Microsoft.VisualBasic.Left(銷售明細_dgv.Item("料號", i).Value.ToString, 1) <> "1" Then

                物料成本_tb.Text = Val(物料成本_tb.Text) + (銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("成本", i).Value)
                庫存金額 = 庫存金額 + 銷售明細_dgv.Item("售價", i).Value

            End If

            If Microsoft.VisualBasic.Left(銷售明細_dgv.Item("料號", i).Value.ToString, 1) = "1" Then

                其他成本_tb.Text = Val(其他成本_tb.Text) + (銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("成本", i).Value)

            End If

            ' Tax is 5% of quantity × unit price on taxed rows only. For example, 2 × 1000 adds
            ' 100.
            If 銷售明細_dgv.Item("含稅", i).Value = True Then

                稅金_tb.Text = Val(稅金_tb.Text) + ((銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value) * 1.05 - (銷售明細_dgv.Item("數量", i).Value * 銷售明細_dgv.Item("單價", i).Value))

            End If

        Next

        管銷費用_tb.Text = Val(物料成本_tb.Text) * 1.06 - Val(物料成本_tb.Text)
        銷售合計_tb.Text = Val(售價小計_tb.Text) + Val(稅金_tb.Text)

        ' These branches reconcile line tax with card tax. With no line tax, the card tax becomes
        ' the tax and the subtotal drops by the same amount, so the total is unchanged: total
        ' 10000 with card tax 500 gives a subtotal of 9500. When the two taxes are equal and both
        ' nonzero, no branch matches and the notice keeps its old text.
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


        ' Note rows give the extra income or expense, which goes into the profit.
        For i = 0 To 銷售備註_dgv.Rows.Count - 1 Step +1

            收入小計_tb.Text = Val(收入小計_tb.Text) + 銷售備註_dgv.Item("收入", i).Value
            支出小計_tb.Text = Val(支出小計_tb.Text) + 銷售備註_dgv.Item("支出", i).Value

        Next

        額外收支_tb.Text = Val(收入小計_tb.Text) - Val(支出小計_tb.Text)

        ' Any row except 未收餘額 adds to 收款總額. The 未收餘額 row is set to the total minus the rows above
        ' it. For example, total 10500 with 3000 already listed gives 7500. Rows below it are not
        ' counted.
        Dim 收款總額 = 0

        For i = 0 To 收款事項_dgv.Rows.Count - 1 Step +1

            If 收款事項_dgv.Item("真項次", i).Value.ToString <> "0" And 收款事項_dgv.Item("內容", i).Value.ToString <> "未收餘額" Then

                收款總額 = 收款總額 + 收款事項_dgv.Item("金額", i).Value

            ElseIf 收款事項_dgv.Item("真項次", i).Value.ToString = "0" And 收款事項_dgv.Item("內容", i).Value.ToString <> "未收餘額" Then

                收款總額 = 收款總額 + 收款事項_dgv.Item("金額", i).Value

            ElseIf 收款事項_dgv.Item("真項次", i).Value.ToString = "0" And 收款事項_dgv.Item("內容", i).Value.ToString = "未收餘額" Then

                收款事項_dgv.Item("金額", i).Value = CInt(Val(銷售合計_tb.Text)) - 收款總額

            End If

        Next

        ' No freight is charged for a blank location, "自取", or a location missing its minimum
        ' freight or minimum sale values.
        If 送貨地點_cb.Text = "" Or 送貨地點_cb.Text = "自取" Or 最低運費_cb.Text = "" Or 最低售價_cb.Text = "" Then

            司機運費_tb.Text = "0"

        Else

            ' A nonzero 運費 overrides the rule. Otherwise, when stock value minus other cost is at
            ' most the minimum sale, the minimum freight applies. Above that, freight is 3% of
            ' stock value less tax, commission and other cost; for example, 20000 with no
            ' deductions gives 600.
            If 運費 = 0 Then

                If 庫存金額 - Val(其他成本_tb.Text) <= Val(最低售價_cb.Text) Then

                    司機運費_tb.Text = 最低運費_cb.Text

                ElseIf 庫存金額 - Val(其他成本_tb.Text) > Val(最低售價_cb.Text) Then


                    司機運費_tb.Text = ((庫存金額 - Val(稅金_tb.Text) - Val(刷卡傭金_tb.Text) - Val(其他成本_tb.Text)) / 100) * 3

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
    ''' A filtered warehouse list is used only when the checkbox is off and a part number is
    ''' present.
    ''' </summary>
    Private Sub 指定倉庫_cb_下拉表單資料載入()

        If 需要全部庫存區域清單_ch.Checked = True Then

            SQL_跨介面共用.SQL_倉名_下拉清單()

        Else

            If 料號_tb.Text = "" Then

                SQL_跨介面共用.SQL_倉名_下拉清單()

            Else

                PA20 = 料號_tb.Text
                SQL_跨介面共用.SQL_倉名_下拉清單_有條件()

            End If

        End If

        指定倉庫_cb.Items.Clear()

        Do While dr.Read

            指定倉庫_cb.Items.Add(dr("倉名"))

        Loop

        conn.Close()

        ' If the filtered query returns no warehouses, the full list is loaded, so the combo is
        ' never left empty by the filter.
        If 指定倉庫_cb.Items.Count = 0 Then

            SQL_跨介面共用.SQL_倉名_下拉清單()

            Do While dr.Read

                指定倉庫_cb.Items.Add(dr("倉名"))

            Loop

            conn.Close()

        End If


    End Sub

    ''' <summary>
    ''' Sets up the child window, the permission checkbox and the drop-down lists, then loads the
    ''' main lists.
    ''' </summary>
    Private Sub 銷售單審核_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        ' Only users with a level of 3 or lower may toggle the reviewed-data checkbox.
        If 登入人級別 <= 3 Then '系統管理員才能編輯 分別 刪除 查詢 復原

            已審核資料_ch.Enabled = True

        Else

            已審核資料_ch.Enabled = False

        End If

        ' The checkbox's starting state follows CC(37).
        If CC(37) = False Then

            已審核資料_ch.Checked = False

        Else

            已審核資料_ch.Checked = True

        End If


        料號_tb.Enabled = False
        供應商編碼_tb.Visible = False
        中間距_ch.Checked = True

        指定倉庫_cb_下拉表單資料載入()
        訂製狀態_cb_下拉表單資料載入()
        倉儲狀態_cb_下拉表單資料載入()
        送貨地點_cb_下拉表單資料載入()
        首次開啟 = False

        ' 首次開啟 is False while these initial lists load and True once loading is done.
        Set_清單()
        Set_清單1()

        業務_cb.Text = 業務號碼

        首次開啟 = True

    End Sub

    ''' <summary>
    ''' Resizing reloads the detail, note and payment grids only when an order number is set, and
    ''' shows the picture only on windows wider than 1600.
    ''' </summary>
    Private Sub 銷售單申請_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        If 單號_tb.Text = "" Then

        Else

            Set_清單4()
            Set_清單5()
            Set_清單6()

        End If

        If Size.Width > 1600 Then

            物料圖1_pb.Visible = True

            物料圖1_pb.Size = New Size(300, 167)

        Else

            物料圖1_pb.Visible = False


        End If

    End Sub
    Private Sub 收款事項_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 收款事項_dgv.CellEndEdit

        Set_合記計算()

    End Sub

    Private Sub 收款事項_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 收款事項_dgv.CellClick

        ' A click on a header (row -1) is ignored. Any other click copies the row's keys into the
        ' text boxes.
        If e.RowIndex = -1 Then

        Else

            銷售收款流水號_tb.Text = 收款事項_dgv.Item("資料流水號", e.RowIndex).Value.ToString
            項次2_tb.Text = 收款事項_dgv.Item("項次", e.RowIndex).Value.ToString()

            項次3_tb.Text = 收款事項_dgv.Item("真項次", e.RowIndex).Value.ToString()

        End If


    End Sub

    Private Sub 銷售備註_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售備註_dgv.CellEndEdit

        ' A note row may not hold both income and expense. In that case the grid is reloaded,
        ' which drops the unsaved edit.
        If Val(銷售備註_dgv.Rows(e.RowIndex).Cells("收入").Value) <> 0 And Val(銷售備註_dgv.Rows(e.RowIndex).Cells("支出").Value) <> 0 Then

            MsgBox("支出與收入不能同時有金額")

            ' The reload is deferred with BeginInvoke so the grid is not rebound while it is still
            ' finishing the edit.
            Me.BeginInvoke(New MethodInvoker(AddressOf Set_清單5))

        Else

            Set_合記計算()

        End If

    End Sub

    Private Sub 銷售備註_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售備註_dgv.CellClick

        If e.RowIndex = -1 Then

        Else

            銷售備註流水號_tb.Text = 銷售備註_dgv.Item("資料流水號", e.RowIndex).Value.ToString
            項次1_tb.Text = 銷售備註_dgv.Item("項次", e.RowIndex).Value.ToString()

        End If


    End Sub
    ''' <summary>
    ''' After any edit, every row's unit price is rebuilt from its sale price. Untaxed rows use
    ''' 售價/數量; taxed rows remove the 5% first, so 2100 for 2 units gives 1000.
    ''' </summary>
    Private Sub 銷售明細_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellEndEdit

        For i = 0 To 銷售明細_dgv.Rows.Count - 1 Step +1

            If 銷售明細_dgv.Item("含稅", i).Value = False Then

                銷售明細_dgv.Item("單價", i).Value = 銷售明細_dgv.Item("售價", i).Value / 銷售明細_dgv.Item("數量", i).Value

            ElseIf 銷售明細_dgv.Item("含稅", i).Value = True Then

                銷售明細_dgv.Item("單價", i).Value = 銷售明細_dgv.Item("售價", i).Value / 1.05 / 銷售明細_dgv.Item("數量", i).Value

            End If

            ' Rows not yet "已有貨" refresh their warehouse, custom-order and material status codes.
            ' These come from three lookups keyed on the part number, warehouse name and purchase
            ' number in columns 5, 7 and 9.
            If 銷售明細_dgv.Item("倉儲情況", i).Value <> "已有貨" Then

                PA20 = 銷售明細_dgv.Item(5, i).Value '料號
                PA19 = 銷售明細_dgv.Item(7, i).Value '庫存倉名
                PA18 = 銷售明細_dgv.Item(9, i).Value '採購單號

                SQL_跨介面共用.SQL_銷售明細_改倉名()

                ' Only the first returned row is used, and a lookup with no rows leaves the cell
                ' unchanged.
                If dr.Read Then

                    銷售明細_dgv.Item("倉儲狀態", i).Value = dr("倉名編號")

                End If

                SQL_跨介面共用.SQL_銷售明細_改物料訂製狀態()

                If dr.Read Then

                    銷售明細_dgv.Item("訂製狀態", i).Value = dr("編碼")

                End If

                SQL_跨介面共用.SQL_銷售明細_倉儲狀態()

                If dr.Read Then

                    銷售明細_dgv.Item("物料狀態", i).Value = dr("編碼")

                End If

                ' conn is closed once, after all three lookups for the row.
                conn.Close()

            End If

        Next

        ' Totals are recomputed last, so they use the unit prices rebuilt above.
        Set_合記計算()

    End Sub


End Class
