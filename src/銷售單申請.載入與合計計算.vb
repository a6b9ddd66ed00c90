' Loads and lays out the sales-remark and payment grids and the drop-down lists of this
' sales-order form, and recomputes every subtotal, tax, fee and profit box from the detail, remark
' and payment grids. Each loader follows the same pattern: it sets shared parameter fields such as
' PA2 or PA3, calls a query method, then reads the result through the shared da or dr and closes
' conn. The grid loaders and most grid edit events end in Set_合記計算, so the totals follow the
' grids. On close, a sales order whose 開立庫存調整單_bt button is disabled has its rows deleted from
' five tables by order number.
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單5()
        ' The grid is unbound before ds5 is cleared, so it is not left showing a table that is
        ' being emptied.
        Me.銷售備註_dgv.DataSource = Nothing
        ds5.Clear()

        '表格格式設定
        Me.銷售備註_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.銷售備註_dgv.ColumnHeadersHeight = 25
        '禁止刪除掉空白列
        Me.銷售備註_dgv.AllowUserToAddRows = False
        Me.銷售備註_dgv.RowTemplate.Height = 25

        '單號廂入設定

        PA2 = ""
        ' PA2 holds the current order number when the query method runs, and da.Fill reads
        ' whatever that call leaves in da.
        PA2 = Me.單號_tb.Text

        SQL_跨介面共用.SQL_銷售備註表()

        da.Fill(ds5)

        '資料來源廂入
        Me.銷售備註_dgv.DataSource = ds5.Tables(0)

        '資料庫連接關閉
        conn.Close()

        '表格欄位設定
        Me.銷售備註_dgv.Columns(0).Visible = False
        ' These columns are set by position, so they depend on the column order the query returns:
        ' index 0 is hidden and 1 to 4 share the fill width in the ratio 120:910:120:120.
        Me.銷售備註_dgv.Columns(1).FillWeight = 120
        Me.銷售備註_dgv.Columns(2).FillWeight = 910
        Me.銷售備註_dgv.Columns(3).FillWeight = 120
        Me.銷售備註_dgv.Columns(4).FillWeight = 120

        Me.銷售備註_dgv.Columns(0).ReadOnly = True
        Me.銷售備註_dgv.Columns(1).ReadOnly = True

        Me.銷售備註_dgv.Columns("收入").DefaultCellStyle.Format = "#,##0"
        Me.銷售備註_dgv.Columns("支出").DefaultCellStyle.Format = "#,##0"

        Me.銷售備註_dgv.Columns("收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.銷售備註_dgv.Columns("收入").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.銷售備註_dgv.Columns("支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.銷售備註_dgv.Columns("支出").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.銷售備註_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.銷售備註_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' 項次 is renumbered from 1 in display order, whatever value it had in the table.
        For i As Integer = 0 To Me.銷售備註_dgv.Rows.Count - 1
            Me.銷售備註_dgv.Item("項次", i).Value = i + 1
        Next

        '開啟編輯模式
        銷售備註_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        ' Totals are rebuilt after every reload, so the summary boxes match the freshly loaded
        ' remarks.
        Set_合記計算()

    End Sub
    Private Sub Set_清單6()
        Me.收款事項_dgv.DataSource = Nothing
        ds6.Clear()

        '表格格式設定
        Me.收款事項_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.收款事項_dgv.ColumnHeadersHeight = 25
        '禁止刪除掉空白列
        Me.收款事項_dgv.AllowUserToAddRows = False
        Me.收款事項_dgv.RowTemplate.Height = 25

        '單號廂入設定

        PA2 = ""
        PA2 = Me.單號_tb.Text

        SQL_跨介面共用.SQL_銷售收款事項()

        da.Fill(ds6)

        '資料來源廂入
        Me.收款事項_dgv.DataSource = ds6.Tables(0)

        '資料庫連接關閉
        conn.Close()

        '表格欄位設定
        Me.收款事項_dgv.Columns(0).Visible = False
        ' Columns 0 to 2 are hidden, and 2 is also made read-only, yet Set_合記計算 still reads 真項次
        ' and the click handler reads 資料流水號 by name.
        Me.收款事項_dgv.Columns(1).Visible = False
        Me.收款事項_dgv.Columns(2).Visible = False
        Me.收款事項_dgv.Columns(3).FillWeight = 120
        Me.收款事項_dgv.Columns(4).FillWeight = 960
        Me.收款事項_dgv.Columns(5).FillWeight = 180

        Me.收款事項_dgv.Columns(2).ReadOnly = True

        Me.收款事項_dgv.Columns("金額").DefaultCellStyle.Format = "#,##0"

        Me.收款事項_dgv.Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.收款事項_dgv.Columns("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.收款事項_dgv.Columns("項次").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.收款事項_dgv.Columns("項次").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        For i As Integer = 0 To Me.收款事項_dgv.Rows.Count - 1
            Me.收款事項_dgv.Item("項次", i).Value = i + 1
        Next

        '開啟編輯模式
        收款事項_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        Set_合記計算()

    End Sub
    Private Sub 供應商_下拉表單資料載入()
        BL1 = False
        PA3 = ""
        PA4 = ""


        ' Each region label maps to a one-character code in PA3; text matching none of them leaves
        ' PA3 empty, the same as an empty box.
        If Me.地區_cb.Text = "" Then
            PA3 = ""
        ElseIf Me.地區_cb.Text = "北部" Then
            PA3 = "2"
        ElseIf Me.地區_cb.Text = "南部" Then
            PA3 = "3"
        ElseIf Me.地區_cb.Text = "材料" Then
            PA3 = "9"
        ElseIf Me.地區_cb.Text = "調貨" Then
            PA3 = "Y"
        ElseIf Me.地區_cb.Text = "其他" Then
            PA3 = "1"
        End If

        SQL_跨介面共用.SQL_盤盈盤損申請_供應商_下拉清單() '載入SQL語法

        ' The name and code lists are filled in the same loop, so index i in 供應商_cb matches index
        ' i in 供應商編碼_cb.
        Me.供應商_cb.Items.Clear()
        Me.供應商編碼_cb.Items.Clear()
        While dr.Read() = True

            Me.供應商_cb.Items.Add(dr("簡稱"))
            Me.供應商編碼_cb.Items.Add(dr("編號"))

        End While
        SQL_Module.conn.Close() '關閉資料庫連接
    End Sub
    Private Sub 送貨地點_cb_下拉表單資料載入()


        SQL_跨介面共用.SQL_送貨地點_下拉清單()

        ' The three lists are filled row by row from one reader, so a location, its 起車 fee and its
        ' minimum sale share an index.
        Me.送貨地點_cb.Items.Clear()
        Me.最低運費_cb.Items.Clear()
        Me.最低售價_cb.Items.Clear()
        Me.司機運費_tb.Text = "0"
        While dr.Read() = True
            Me.送貨地點_cb.Items.Add(dr("地區"))
            Me.最低運費_cb.Items.Add(dr("起車"))
            Me.最低售價_cb.Items.Add(dr("最低售額"))
        End While

        SQL_Module.conn.Close() '關閉資料庫連接

    End Sub
    Private Sub 倉儲狀態_cb_下拉表單資料載入()
        SQL_跨介面共用.SQL_倉儲狀態_下拉清單()

        Me.倉儲狀態_cb.Items.Clear()
        Me.儲態編號_cb.Items.Clear()
        While dr.Read() = True
            Me.倉儲狀態_cb.Items.Add(dr("狀態"))
            Me.儲態編號_cb.Items.Add(dr("編碼"))
        End While

        SQL_Module.conn.Close() '關閉資料庫連接
    End Sub
    Private Sub 訂製狀態_cb_下拉表單資料載入()
        SQL_跨介面共用.SQL_訂製狀態_下拉清單()

        Me.訂製狀態_cb.Items.Clear()
        Me.訂製編碼_cb.Items.Clear()
        While dr.Read() = True
            Me.訂製狀態_cb.Items.Add(dr("訂製"))
            Me.訂製編碼_cb.Items.Add((dr("編碼")))
        End While

        SQL_Module.conn.Close() '關閉資料庫連接

    End Sub
    Private Sub Set_日期格式轉換()
        ' Dates go into the shared DTP fields as text: an order date gives e.g. "2024/03/05",
        ' while DTP1 uses today in the compact "20240305" form.
        SQL_Module.DTP = Format(Me.開單日期_dtp.Value, "yyyy/MM/dd") '將時間選項轉換成字串格式
        SQL_Module.DTP2 = Format(Me.交貨日期_dtp.Value, "yyyy/MM/dd") '將時間選項轉換成字串格式
        SQL_Module.DTP1 = Format(Today, "yyyyMMdd") '將時間選項轉換成字串格式
    End Sub
    Private Sub Set_合記計算()
        Dim 含稅1 As Integer
        Dim 送貨運費 As Integer
        Dim 成本 As Integer
        Dim m As Integer
        Dim s As Integer
        送貨運費 = 0
        ' Every box starts at 0 because the sums below add onto Val of the box text; formatting is
        ' done only at the very end, because Val stops at a comma and would read "1,234" as 1.
        Me.售價小計_tb.Text = 0
        Me.稅金_tb.Text = 0
        Me.銷售合計_tb.Text = 0
        Me.收入小計_tb.Text = 0
        Me.支出小計_tb.Text = 0
        Me.額外收支_tb.Text = 0
        Me.物料成本_tb.Text = 0
        Me.司機運費_tb.Text = 0
        Me.管銷費用_tb.Text = 0
        Me.其他成本_tb.Text = 0
        Me.刷卡總和_tb.Text = 0
        Me.刷卡稅金_tb.Text = 0
        Me.刷卡傭金_tb.Text = 0


        For s = 0 To 收款事項_dgv.Rows.Count - 1
            ' The card total counts payment rows whose 真項次 is "0", except the unpaid-balance row;
            ' tax is 5% and commission 2% of it, e.g. 10000 gives 500 and 200.
            If 收款事項_dgv.Item("真項次", s).Value.ToString = "0" And 收款事項_dgv.Item("內容", s).Value.ToString <> "未收餘額" Then
                刷卡總和_tb.Text = Val(刷卡總和_tb.Text) + 收款事項_dgv.Item("金額", s).Value
            End If
        Next
        刷卡稅金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.05))
        刷卡傭金_tb.Text = CInt(Val(Val(刷卡總和_tb.Text) * 0.02))


        For m = 0 To 銷售明細_dgv.Rows.Count - 1
            Me.售價小計_tb.Text = Val(Me.售價小計_tb.Text) + 銷售明細_dgv.Item("數量", m).Value * 銷售明細_dgv.Item("單價", m).Value
            ' A 料號 starting with "1" adds quantity × cost to 其他成本; any other 料號 adds it to 物料成本
            ' and also adds that row's 售價 to 成本, which the driver-fee rule uses.
            If Strings.Left(銷售明細_dgv.Item("料號", m).Value.ToString, 1) <> "1" Then
                Me.物料成本_tb.Text = Val(Me.物料成本_tb.Text) + 銷售明細_dgv.Item("數量", m).Value * 銷售明細_dgv.Item("成本", m).Value
                成本 = 成本 + 銷售明細_dgv.Item("售價", m).Value
            End If
            If Strings.Left(銷售明細_dgv.Item("料號", m).Value.ToString, 1) = "1" Then
                Me.其他成本_tb.Text = Val(Me.其他成本_tb.Text) + 銷售明細_dgv.Item("數量", m).Value * 銷售明細_dgv.Item("成本", m).Value
            End If
            If 銷售明細_dgv.Item("含稅", m).Value = True Then
                ' Tax on a taxed row is the 5% extra: quantity 3 × price 1000 gives 3150 − 3000 =
                ' 150.
                Me.稅金_tb.Text = Val(Me.稅金_tb.Text) + (銷售明細_dgv.Item("數量", m).Value * 銷售明細_dgv.Item("單價", m).Value * 1.05 - 銷售明細_dgv.Item("數量", m).Value * 銷售明細_dgv.Item("單價", m).Value)
            End If


        Next
        ' Overhead is 6% of material cost, e.g. 5000 gives 300.
        Me.管銷費用_tb.Text = Val(Me.物料成本_tb.Text) * 1.06 - Val(Me.物料成本_tb.Text)
        Me.銷售合計_tb.Text = Val(Me.售價小計_tb.Text) + Val(Me.稅金_tb.Text)

        If Val(Me.稅金_tb.Text) = 0 And Val(Me.刷卡稅金_tb.Text) = 0 Then
            通知_lb.Text = "無稅金"
        ElseIf Val(Me.稅金_tb.Text) = 0 And Val(Me.刷卡稅金_tb.Text) <> 0 Then
            通知_lb.Text = "應刷卡稅金小，有刷卡帶入的稅金，所以拆售價以未稅顯示"
            ' When only card tax exists, it becomes the tax and the subtotal is reduced by it, so
            ' the total stays the same: subtotal 10000 with card tax 500 shows subtotal 9500, tax
            ' 500 and total 10000.
            Me.稅金_tb.Text = Me.刷卡稅金_tb.Text
            Me.售價小計_tb.Text = Val(Me.銷售合計_tb.Text) - Val(Me.稅金_tb.Text)
        ElseIf Val(Me.稅金_tb.Text) <> 0 And (Val(Me.刷卡稅金_tb.Text) = 0 Or Val(Me.稅金_tb.Text) > Val(Me.刷卡稅金_tb.Text)) Then
            通知_lb.Text = "應所拆售價稅金大於刷卡稅金，計算正常，利潤中扣除刷卡傭金"
        ElseIf Val(Me.稅金_tb.Text) <> 0 And Val(Me.刷卡稅金_tb.Text) <> 0 And Val(Me.稅金_tb.Text) < Val(Me.刷卡稅金_tb.Text) Then
            通知_lb.Text = "刷卡稅金大於自動計算後的稅金，邏輯有誤，請從新拆售價。"
        End If


        ' Remark rows add 收入 and 支出 separately, and their difference is the extra income/expense.
        For ss As Integer = 0 To 銷售備註_dgv.Rows.Count - 1
            Me.收入小計_tb.Text = Val(Me.收入小計_tb.Text) + 銷售備註_dgv.Item("收入", ss).Value
            Me.支出小計_tb.Text = Val(Me.支出小計_tb.Text) + 銷售備註_dgv.Item("支出", ss).Value
        Next
        Me.額外收支_tb.Text = Val(Me.收入小計_tb.Text) - Val(Me.支出小計_tb.Text)
        含稅1 = 0


        For ss As Integer = 0 To 收款事項_dgv.Rows.Count - 1
            ' Every row other than the unpaid-balance row adds its amount; a "未收餘額" row with 真項次
            ' "0" is set to the total minus the rows above it, e.g. total 10500 with 4000 already
            ' received gives 6500. Rows below it are not counted.
            If 收款事項_dgv.Item("真項次", ss).Value.ToString <> "0" And 收款事項_dgv.Item("內容", ss).Value.ToString <> "未收餘額" Then
                含稅1 = 含稅1 + 收款事項_dgv.Item("金額", ss).Value
            ElseIf 收款事項_dgv.Item("真項次", ss).Value.ToString = "0" And 收款事項_dgv.Item("內容", ss).Value.ToString <> "未收餘額" Then
                含稅1 = 含稅1 + 收款事項_dgv.Item("金額", ss).Value
            ElseIf 收款事項_dgv.Item("真項次", ss).Value.ToString = "0" And 收款事項_dgv.Item("內容", ss).Value.ToString = "未收餘額" Then
                收款事項_dgv.Item("金額", ss).Value = CInt(Val(Me.銷售合計_tb.Text)) - 含稅1
            End If
        Next

        ' There is no driver fee for an empty or self-pickup location, or when the location's fee
        ' or minimum-sale entry is empty.
        If Me.送貨地點_cb.Text = "" Or Me.送貨地點_cb.Text = "自取" Or Me.最低運費_cb.Text = "" Or Me.最低售價_cb.Text = "" Then
            Me.司機運費_tb.Text = "0"
        Else

            ' A nonzero 運費 replaces the computed fee; otherwise a 成本 minus other cost at or below
            ' the minimum sale charges the flat 起車 fee, and above it charges 3% of (成本 − tax −
            ' commission − other cost), e.g. (20000 − 1000 − 0 − 0) / 100 × 3 = 570.
            If 運費 = 0 Then
                If 成本 - Val(Me.其他成本_tb.Text) <= Val(Me.最低售價_cb.Text) Then
                    Me.司機運費_tb.Text = Me.最低運費_cb.Text
                ElseIf 成本 - Val(Me.其他成本_tb.Text) > Val(Me.最低售價_cb.Text) Then
                    Me.司機運費_tb.Text = (成本 - Val(Me.稅金_tb.Text) - Val(Me.刷卡傭金_tb.Text) - Val(Me.其他成本_tb.Text)) / 100 * 3
                End If
            Else
                Me.司機運費_tb.Text = 運費
            End If
        End If
        ' Profit is subtotal plus extra income/expense, minus other cost, material cost, driver
        ' fee, overhead and card commission, all read before any box is formatted.
        Me.預估利潤_tb.Text = Val(Me.售價小計_tb.Text) + Val(Me.額外收支_tb.Text) - Val(Me.其他成本_tb.Text) - Val(Me.物料成本_tb.Text) - Val(Me.司機運費_tb.Text) - Val(Me.管銷費用_tb.Text) - Val(Me.刷卡傭金_tb.Text)
        '格式設定


        Me.售價小計_tb.Text = Format(Val(Me.售價小計_tb.Text), "#,##0")
        Me.稅金_tb.Text = Format(Val(Me.稅金_tb.Text), "#,##0")
        Me.銷售合計_tb.Text = Format(Val(Me.銷售合計_tb.Text), "#,##0")

        Me.收入小計_tb.Text = Format(Val(Me.收入小計_tb.Text), "#,##0")
        Me.支出小計_tb.Text = Format(Val(Me.支出小計_tb.Text), "#,##0")
        Me.額外收支_tb.Text = Format(Val(Me.額外收支_tb.Text), "#,##0")
        Me.司機運費_tb.Text = Format(Val(Me.司機運費_tb.Text), "#,##0")
        Me.管銷費用_tb.Text = Format(Val(Me.管銷費用_tb.Text), "#,##0")
        Me.預估利潤_tb.Text = Format(Val(Me.預估利潤_tb.Text), "#,##0")
        Me.物料成本_tb.Text = Format(Val(Me.物料成本_tb.Text), "#,##0")
        Me.其他成本_tb.Text = Format(Val(Me.其他成本_tb.Text), "#,##0")
        Me.刷卡總和_tb.Text = Format(Val(Me.刷卡總和_tb.Text), "#,##0")
        Me.刷卡稅金_tb.Text = Format(Val(Me.刷卡稅金_tb.Text), "#,##0")
        Me.刷卡傭金_tb.Text = Format(Val(Me.刷卡傭金_tb.Text), "#,##0")

    End Sub
    Private Sub 指定倉庫_cb_下拉表單資料載入()

        ' The full warehouse list is loaded when the "all areas" box is checked or no part number
        ' is entered; otherwise it is filtered by the part number in PA20.
        If Me.需要全部庫存區域清單_ch.Checked = True Then
            SQL_跨介面共用.SQL_倉名_下拉清單()
        Else
            If Me.料號_tb.Text = "" Then
                SQL_跨介面共用.SQL_倉名_下拉清單()
            Else
                PA20 = Me.料號_tb.Text
                SQL_跨介面共用.SQL_倉名_下拉清單_有條件()
            End If
        End If


        Me.指定倉庫_cb.Items.Clear()

        While dr.Read() = True
            Me.指定倉庫_cb.Items.Add(dr("倉名"))
        End While

        SQL_Module.conn.Close() '關閉資料庫連接

        ' If the filtered query gives no warehouses, the full list is loaded so the box is never
        ' left empty.
        If Me.指定倉庫_cb.Items.Count = 0 Then
            SQL_跨介面共用.SQL_倉名_下拉清單()

            While dr.Read() = True
                Me.指定倉庫_cb.Items.Add(dr("倉名"))
            End While

            SQL_Module.conn.Close() '關閉資料庫連接
        End If

    End Sub
    Private Sub 銷售單申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form opens as a maximized child of YD_ERP_SYS.
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized '視窗最大化顯示
        Me.AutoScroll = True


        ' Only login levels 3 and below can change the reviewed-data checkbox; its starting state
        ' follows CC(37).
        If 登入人級別 <= 3 Then
            已審核資料_ch.Enabled = True
        Else
            已審核資料_ch.Enabled = False
        End If

        If CC(37) = False Then
            已審核資料_ch.Checked = False
        Else
            已審核資料_ch.Checked = True
        End If


        Me.料號_tb.Enabled = False
        Me.供應商編碼_tb.Visible = False
        Me.中間距_ch.Checked = True
        指定倉庫_cb_下拉表單資料載入()
        訂製狀態_cb_下拉表單資料載入()
        倉儲狀態_cb_下拉表單資料載入()
        送貨地點_cb_下拉表單資料載入()
        首次開啟 = False
        Set_清單()
        Set_清單1()
        Me.業務_cb.Text = 業務號碼
        首次開啟 = True


    End Sub

    Private Sub 銷售單申請_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' An enabled 開立庫存調整單_bt keeps the order; otherwise every row for this order number in PA
        ' is deleted from the control, detail, remark, warehouse and payment tables, and PA is
        ' then cleared.
        If Me.開立庫存調整單_bt.Enabled = True Then

        Else
            PA = Me.單號_tb.Text
            SQL_跨介面共用.SQL_銷售控制表_刪除()
            SQL_跨介面共用.SQL_銷售明細表_整體刪除()
            SQL_跨介面共用.SQL_銷售備註表_整體刪除()
            SQL_跨介面共用.SQL_倉儲控制表_依銷售單號刪除()
            SQL_跨介面共用.SQL_銷售收款事項_整體刪除()
            conn.Close()
            PA = ""
        End If

    End Sub
    Private Sub 銷售單申請_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The grids reload only once an order number exists, so resizing an empty form queries
        ' nothing.
        If Me.單號_tb.Text = "" Then

        Else
            Set_清單4()
            Set_清單5()
            Set_清單6()

        End If

        ' The material picture is shown at 300×167 only when the form is wider than 1600 pixels.
        If Me.Size.Width > 1600 Then
            Me.物料圖1_pb.Visible = True
            Me.物料圖1_pb.Size = New Size(300, 167)
        Else
            Me.物料圖1_pb.Visible = False

        End If

    End Sub
    Private Sub 收款事項_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 收款事項_dgv.CellEndEdit
        Set_合記計算()
    End Sub
    Private Sub 收款事項_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 收款事項_dgv.CellClick
        ' Header clicks (row -1) are ignored; otherwise the row's serial, 項次 and 真項次 are copied
        ' into the textboxes.
        If e.RowIndex = -1 Then

            Exit Sub
        End If
        Me.銷售收款流水號_tb.Text = Me.收款事項_dgv.Item("資料流水號", e.RowIndex).Value.ToString
        Me.項次2_tb.Text = Me.收款事項_dgv.Item("項次", e.RowIndex).Value.ToString
        Me.項次3_tb.Text = Me.收款事項_dgv.Item("真項次", e.RowIndex).Value.ToString


    End Sub
    Private Sub 銷售備註_dgvCellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售備註_dgv.CellEndEdit

        ' A remark row may carry income or expense, not both; the reload is posted with
        ' BeginInvoke so it runs after this end-edit event finishes, and it refetches the rows
        ' from the database, which discards the edit.
        If Val(Me.銷售備註_dgv.Rows(e.RowIndex).Cells("收入").Value) <> 0 And Val(Me.銷售備註_dgv.Rows(e.RowIndex).Cells("支出").Value) <> 0 Then
            MsgBox("支出與收入不能同時有金額")
            Me.BeginInvoke(New MethodInvoker(AddressOf Set_清單5))

        Else
            Set_合記計算()
        End If

    End Sub
    Private Sub 銷售備註_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售備註_dgv.CellClick
        ' Header clicks are ignored; a row click copies its serial and 項次 into the textboxes.
        If e.RowIndex = -1 Then

            Exit Sub
        End If
        Me.銷售備註流水號_tb.Text = Me.銷售備註_dgv.Item("資料流水號", e.RowIndex).Value.ToString
        Me.項次1_tb.Text = Me.銷售備註_dgv.Item("項次", e.RowIndex).Value.ToString

    End Sub

End Class
