' Handles clicks and selection changes on the sales-order review form. Clicking a row in one of
' the grids copies that row's cells into the edit controls, shows the part picture or reloads
' related lists, and runs follow-up lookups. Each SQL_跨介面共用 routine takes no arguments: its input
' is first placed in a shared field such as PA, PA1, PA6, PA12 or PA15, its result is read through
' dr, and then conn is closed. Paired combo boxes are kept on the same index by handlers that set
' each other. A customer check can create a customer record with generated serial and code values.
Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

#Region "物料清單_DataGridView1"
#Region "開新資料_銷售明細表"
    Private Sub 銷售明細_dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellClick
        ' Header-row clicks give RowIndex -1, which would make the Item lookups below fail, so
        ' they are ignored.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        Me.銷售資料流水號_tb.Text = 銷售明細_dgv.Item("資料流水號", e.RowIndex).Value.ToString
        Me.倉儲資料流水號_tb.Text = 銷售明細_dgv.Item("倉儲流水號", e.RowIndex).Value.ToString
        Me.項次_tb.Text = 銷售明細_dgv.Item("項次", e.RowIndex).Value.ToString
        ' The old picture is disposed before the box is cleared, so its bitmap is released even
        ' when the new part has no picture.
        If Me.物料圖1_pb.Image IsNot Nothing Then Me.物料圖1_pb.Image.Dispose()
        Me.物料圖1_pb.Image = Nothing
        ' PA1 must hold the part number before SQL_物料檔案_是否有圖 is called, because the routine takes
        ' no arguments.
        PA1 = Me.銷售明細_dgv.Item("料號", e.RowIndex).Value
        Call SQL_跨介面共用.SQL_物料檔案_是否有圖()
        If dr.Read = True Then
            ' The picture query runs only when the part's 是否有圖 flag is true; otherwise the box
            ' stays empty.
            If dr("是否有圖") = True Then
                '開啟物料檔案與物料圖片檔案
                PA = Me.銷售明細_dgv.Item("料號", e.RowIndex).Value
                Call SQL_跨介面共用.SQL_物料圖庫_圖片顯示()
                ' Each returned picture row replaces the previous image, disposing it first, so
                ' with several rows the last one read is shown.
                Do While dr.Read
                    Dim z() As Byte = New Byte() {}
                    z = dr.Item("圖片")
                    ' The stream is not closed here because an image made by Bitmap.FromStream
                    ' needs its source stream for as long as the image is used.
                    Dim mstream As New System.IO.MemoryStream(z)
                    If Me.物料圖1_pb.Image IsNot Nothing Then Me.物料圖1_pb.Image.Dispose()
                    Me.物料圖1_pb.Image = System.Drawing.Bitmap.FromStream(mstream)
                Loop
                conn.Close()
                Me.物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom
            Else
                Me.物料圖1_pb.Image = Nothing
            End If
        End If
        ' Closes conn on the paths where no part row came back or 是否有圖 was false; on the picture
        ' path it was already closed above.
        conn.Close()
    End Sub
#End Region
#Region "開新資料_銷售單表"
    Private Sub 銷售單據_dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 銷售單據_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        Me.流水號_tb.Text = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("流水號").Value
        Me.單號_tb.Text = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value
        ' The date pickers take the cell values directly, so 開單日期 and 交貨日期 must hold valid dates
        ' for the clicked order.
        Me.開單日期_dtp.Value = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("開單日期").Value
        Me.客戶編號_tb.Text = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("客戶編號").Value
        Me.交貨日期_dtp.Value = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("交貨日期").Value
        Me.含稅_ch.Checked = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("含稅").Value
        ' The place list is reloaded before its text is set, so the stored 送貨地點 can match a loaded
        ' entry.
        Call 送貨地點_cb_下拉表單資料載入()
        Me.送貨地點_cb.Text = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("送貨地點").Value.ToString
        運費 = Me.銷售單據_dgv.Rows(e.RowIndex).Cells("運費").Value

        Me.客戶流水_tb.Text = ""
        ' 業務_cb takes only the first character of the order number, e.g. an order number starting
        ' with A gives A; that text is later used as the prefix for new customer codes.
        Me.業務_cb.Text = Microsoft.VisualBasic.Left(Me.銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value, 1)
        Call Set_清單4()
        Call Set_清單5()
        Call Set_清單6()
        ' PA carries the order number into the warehouse lookup. A returned row fills 調庫單號_tb;
        ' otherwise the box is cleared so the number from a previously clicked order does not
        ' remain.
        PA = Me.單號_tb.Text
        Call SQL_跨介面共用.SQL_銷售單號串聯倉儲表取得倉儲單號()
        If dr.Read = True Then
            Me.調庫單號_tb.Text = dr("執行單號")
        Else
            Me.調庫單號_tb.Text = ""
        End If
        conn.Close()
    End Sub
#End Region
#Region "開新資料_區域庫存"
    Private Sub 區域庫存_dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 區域庫存_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        Me.指定倉庫_cb.Text = Me.區域庫存_dgv.Rows(e.RowIndex).Cells("倉名").Value
    End Sub

#End Region
#Region "開新資料_物料清單"
    Private Sub 物料清單_dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 物料清單_dgv.CellClick
        ' Clicks on the part list do nothing until 首次開啟 is true.
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            Me.料號_tb.Text = Me.物料清單_dgv.Item("料號", e.RowIndex).Value.ToString
            Me.供應商編碼_tb.Text = Me.物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString
            Me.品名_tb.Text = Me.物料清單_dgv.Item("品名", e.RowIndex).Value.ToString
            Me.最大庫存量_tb.Text = Me.物料清單_dgv.Item("最低庫存量", e.RowIndex).Value.ToString
            Me.庫存量_tb.Text = Val(Me.物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString)
            ' Val turns the cell text into a number and treats non-numeric text as 0. The
            ' available quantity is stock minus the not-yet-issued amount, e.g. 庫存 50 and 未出庫 12
            ' give 38.
            Me.可申請_tb.Text = Val(Me.物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString) - Val(Me.物料清單_dgv.Item("未出庫", e.RowIndex).Value.ToString)
            If Me.物料圖_pb.Image IsNot Nothing Then Me.物料圖_pb.Image.Dispose()
            Me.物料圖_pb.Image = Nothing
            PA1 = Me.料號_tb.Text
            Call SQL_跨介面共用.SQL_物料檔案_是否有圖()
            If dr.Read = True Then
                If dr("是否有圖") = True Then
                    '開啟物料檔案與物料圖片檔案
                    PA = Me.料號_tb.Text
                    Call SQL_跨介面共用.SQL_物料圖庫_圖片顯示()
                    Do While dr.Read
                        Dim x() As Byte = New Byte() {}
                        x = dr.Item("圖片")
                        Dim mstream As New System.IO.MemoryStream(x)
                        If Me.物料圖_pb.Image IsNot Nothing Then Me.物料圖_pb.Image.Dispose()
                        Me.物料圖_pb.Image = System.Drawing.Bitmap.FromStream(mstream)
                    Loop
                    conn.Close()
                    Me.物料圖_pb.SizeMode = PictureBoxSizeMode.Zoom
                Else
                    Me.物料圖_pb.Image = Nothing
                End If
            End If
            conn.Close()
            ' The warehouse list is reloaded before the row's 倉名 is put into it, so the text can
            ' match a loaded entry.
            Call 指定倉庫_cb_下拉表單資料載入()
            Me.指定倉庫_cb.Text = Me.物料清單_dgv.Item("倉名", e.RowIndex).Value.ToString()
            Call Set_清單3()
            ' Cost is reset to 0 first. Only the MA0001 branch below reads a stored cost.
            Me.成本_nud.Value = 0
            ' An empty 狀態 means the row has no stored status, so both status lists are reloaded
            ' instead of being set from the row.
            If Me.物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString = "" Then
                Call 訂製狀態_cb_下拉表單資料載入()
                Call 倉儲狀態_cb_下拉表單資料載入()
            Else
                Me.倉儲狀態_cb.Text = Me.物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString
                Me.訂製狀態_cb.Text = Me.物料清單_dgv.Item("訂製", e.RowIndex).Value.ToString
                ' This is the same cost lookup as in 訂製編碼_cb_SelectedIndexChanged: PA12 carries
                ' the part number, the returned 成本 is used, and 0 is used when no row comes back.
                If Me.訂製編碼_cb.Text = "MA0001" Then
                    PA12 = Me.料號_tb.Text
                    Call SQL_跨介面共用.SQL_銷售明細表_成本讀取()
                    If dr.Read = True Then
                        Me.成本_nud.Value = dr("成本")
                    Else
                        Me.成本_nud.Value = 0
                    End If
                    conn.Close()
                Else
                    Me.成本_nud.Value = 0
                End If
            End If
        End If
    End Sub
#End Region
#Region "斑馬線"
    Private Sub 物料清單_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 物料清單_dgv.RowPostPaint
        Dim myPen As New Pen(Color.Blue, 2)
        ' The last row has no following row to compare with, so the pen is released and nothing is
        ' drawn.
        If e.RowIndex = Me.物料清單_dgv.Rows.Count - 1 Then myPen.Dispose() : Exit Sub
        ' A blue line is drawn under a row when the next row has a different 供應商, which separates
        ' the supplier groups.
        If Me.物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString <> Me.物料清單_dgv.Item("供應商", e.RowIndex + 1).Value.ToString Then
            Dim rowHeaderWidth As Integer = IIf(物料清單_dgv.RowHeadersVisible, 物料清單_dgv.RowHeadersWidth, 0)
            ' j is the row's bottom pixel line and k is where the visible columns end after
            ' horizontal scrolling. For example, a 40-pixel header, 600 pixels of columns and a
            ' 100 offset draw the line from 40 to 540.
            Dim j As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim k As Integer = rowHeaderWidth + 物料清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 物料清單_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myPen, rowHeaderWidth, j, k, j)
        Else
            ' When the next row has the same supplier, every row's background is recoloured from
            ' its balance of 庫存 + 未入庫 - 未出庫.
            For i As Integer = 0 To Me.物料清單_dgv.Rows.Count - 1
                ' A zero balance gives pink, e.g. 庫存 10, 未入庫 0 and 未出庫 10. Zero stock with pending
                ' movement, e.g. 庫存 0 and 未入庫 5, falls to the yellow branch.
                If (Val(Me.物料清單_dgv.Item("庫存", i).Value) + Val(Me.物料清單_dgv.Item("未入庫", i).Value) - Val(Me.物料清單_dgv.Item("未出庫", i).Value)) = 0 Then
                    Me.物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf Val(Me.物料清單_dgv.Item("庫存", i).Value) = 0 And (Val(Me.物料清單_dgv.Item("未入庫", i).Value) <> 0 Or Val(Me.物料清單_dgv.Item("未出庫", i).Value) <> 0) Then
                    Me.物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                ElseIf (Val(Me.物料清單_dgv.Item("庫存", i).Value) + Val(Me.物料清單_dgv.Item("未入庫", i).Value) - Val(Me.物料清單_dgv.Item("未出庫", i).Value)) <> 0 Then
                    ' Any other non-zero balance resets the row to white, which clears a colour
                    ' the row may have kept from earlier data.
                    Me.物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                End If
            Next
        End If
        myPen.Dispose()
    End Sub
#End Region
#End Region
#Region "間距組"
    ''' <summary>
    ''' These three handlers run on Click and force exactly one of the three spacing boxes on, so
    ''' the boxes act like option buttons. 存檔3 runs before Set_清單4 rebuilds the list.
    ''' </summary>
    Private Sub 小間距_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 小間距_ch.Click

        Me.小間距_ch.Checked = True
        Me.中間距_ch.Checked = False
        Me.大間距_ch.Checked = False

        Call 存檔3()
        Call Set_清單4()
    End Sub
    Private Sub 中間距_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 中間距_ch.Click
        Me.小間距_ch.Checked = False
        Me.中間距_ch.Checked = True
        Me.大間距_ch.Checked = False
        Call 存檔3()
        Call Set_清單4()
    End Sub
    Private Sub 大間距_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 大間距_ch.Click
        Me.小間距_ch.Checked = False
        Me.中間距_ch.Checked = False
        Me.大間距_ch.Checked = True
        Call 存檔3()
        Call Set_清單4()
    End Sub
#End Region
#Region "地區_供應商_供應商編碼_查詢"
    Private Sub 地區_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地區_cb.SelectedIndexChanged
        ' If both the region and the search are empty, the full list is reloaded. If only the
        ' region is empty, the search text and both supplier lists are cleared. If a region is
        ' chosen, the search is cleared and that region's suppliers are loaded.
        If Me.地區_cb.Text = "" And Me.查詢_tb.Text = "" Then
            Me.供應商_cb.Items.Clear()
            Me.供應商編碼_cb.Items.Clear()
            Call Set_清單()
        ElseIf Me.地區_cb.Text = "" Then
            Me.查詢_tb.Text = ""
            Me.供應商_cb.Items.Clear()
            Me.供應商編碼_cb.Items.Clear()
        ElseIf Me.地區_cb.Text <> "" Then
            Me.查詢_tb.Text = ""
            Call 供應商_下拉表單資料載入()
        End If

    End Sub

    Private Sub 供應商_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 供應商_cb.SelectedIndexChanged
        If Me.地區_cb.Text <> "" Then
            Me.查詢_tb.Text = ""
            ' The supplier name and code lists are parallel, so matching SelectedIndex keeps a
            ' name and its code together.
            Me.供應商編碼_cb.SelectedIndex = Me.供應商_cb.SelectedIndex
        End If
    End Sub

    Private Sub 供應商編碼_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 供應商編碼_cb.SelectedIndexChanged
        If Me.地區_cb.Text <> "" Then
            Me.查詢_tb.Text = ""
            Me.供應商_cb.SelectedIndex = Me.供應商編碼_cb.SelectedIndex
            Me.供應商編碼_tb.Text = Me.供應商編碼_cb.Text
            ' The chosen code is copied into 供應商編碼_tb before Set_清單 reloads the part list.
            Call Set_清單()
        End If
    End Sub

    Private Sub 清空_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空_bt.Click
        '查詢全部資料顯示
        Me.查詢_tb.Text = ""
        Me.地區_cb.Text = ""
    End Sub

    Private Sub 查詢_tb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 查詢_tb.KeyPress
        '按下Enter觸發資料查詢動作
        If e.KeyChar = Chr(13) Then
            '查詢顯示
            Me.供應商_cb.Items.Clear()
            Me.供應商編碼_cb.Items.Clear()
            ' Enter (character 13) runs the search. PA takes the typed text before Set_清單 is
            ' called, and the region is emptied afterwards.
            PA = Me.查詢_tb.Text
            Call Set_清單()
            Me.地區_cb.Text = ""
        End If
    End Sub
#End Region
#Region "指定倉庫_倉儲狀態_訂製狀態_成功"
    Private Sub 指定倉庫_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 指定倉庫_cb.SelectedIndexChanged
        ' PA6 carries the chosen warehouse name. If no row is found, the level and number boxes
        ' keep their previous values.
        PA6 = Me.指定倉庫_cb.Text
        Call SQL_跨介面共用.SQL_指定倉儲_資料讀取()
        If dr.Read = True Then
            Me.倉庫級別_tb.Text = dr("倉級")
            Me.倉庫編號_tb.Text = dr("倉名編號")
        End If
        conn.Close()
    End Sub
    Private Sub 倉儲狀態_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 倉儲狀態_cb.SelectedIndexChanged
        ' The status name and code lists are parallel, so each selection is mirrored by index in
        ' the other list.
        Me.儲態編號_cb.SelectedIndex = Me.倉儲狀態_cb.SelectedIndex
    End Sub
    Private Sub 儲態編號_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 儲態編號_cb.SelectedIndexChanged
        Me.倉儲狀態_cb.SelectedIndex = Me.儲態編號_cb.SelectedIndex
    End Sub
    Private Sub 訂製狀態_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 訂製狀態_cb.SelectedIndexChanged
        Me.訂製編碼_cb.SelectedIndex = Me.訂製狀態_cb.SelectedIndex
    End Sub
    Private Sub 訂製編碼_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 訂製編碼_cb.SelectedIndexChanged
        Me.訂製狀態_cb.SelectedIndex = Me.訂製編碼_cb.SelectedIndex
        ' Only code MA0001 reads a stored cost for the part through PA12. Any other code, or a
        ' missing row, sets the cost to 0.
        If Me.訂製編碼_cb.Text = "MA0001" Then
            PA12 = Me.料號_tb.Text
            Call SQL_跨介面共用.SQL_銷售明細表_成本讀取()
            If dr.Read = True Then
                Me.成本_nud.Value = dr("成本")
            Else
                Me.成本_nud.Value = 0
            End If
            conn.Close()
        Else
            Me.成本_nud.Value = 0
        End If
    End Sub

#End Region
#Region "業務別_顯示全部庫存_成功"

    Private Sub 業務_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 業務_cb.SelectedIndexChanged
        Call Set_清單1()
    End Sub
    Private Sub 需要全部庫存區域清單_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 需要全部庫存區域清單_ch.CheckedChanged
        Call 指定倉庫_cb_下拉表單資料載入()
    End Sub


#End Region
#Region "物料清單上方三組 間距模式_運貨/售_含稅"
    Private Sub 送貨地點_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 送貨地點_cb.SelectedIndexChanged
        ' The place, minimum freight and minimum price lists are parallel by index. Only a place
        ' change recalculates the totals.
        Me.最低運費_cb.SelectedIndex = Me.送貨地點_cb.SelectedIndex
        Me.最低售價_cb.SelectedIndex = Me.送貨地點_cb.SelectedIndex
        Call Set_合記計算()
    End Sub
    Private Sub 最低運費_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最低運費_cb.SelectedIndexChanged
        Me.送貨地點_cb.SelectedIndex = Me.最低運費_cb.SelectedIndex
        Me.最低售價_cb.SelectedIndex = Me.最低運費_cb.SelectedIndex
    End Sub
    Private Sub 最低售價_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最低售價_cb.SelectedIndexChanged
        Me.送貨地點_cb.SelectedIndex = Me.最低售價_cb.SelectedIndex
        Me.最低運費_cb.SelectedIndex = Me.最低售價_cb.SelectedIndex
    End Sub

    Private Sub 含稅_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 含稅_ch.CheckedChanged
        ' While 刷卡控制 is true, the whole recalculation is skipped.
        If 刷卡控制 = False Then
            For i As Integer = 0 To Me.銷售明細_dgv.Rows.Count - 1
                ' Every detail row's 含稅 follows the header box. 售價 is then 數量 × 單價, with 5% added
                ' when taxed: 3 × 100 gives 300 untaxed or 315 taxed.
                If Me.含稅_ch.Checked = False Then
                    Me.銷售明細_dgv.Item("含稅", i).Value = False
                ElseIf Me.含稅_ch.Checked = True Then
                    Me.銷售明細_dgv.Item("含稅", i).Value = True
                End If
                If Me.銷售明細_dgv.Item("含稅", i).Value = False Then
                    Me.銷售明細_dgv.Item("售價", i).Value = Me.銷售明細_dgv.Item("數量", i).Value * Me.銷售明細_dgv.Item("單價", i).Value
                ElseIf Me.銷售明細_dgv.Item("含稅", i).Value = True Then
                    Me.銷售明細_dgv.Item("售價", i).Value = Me.銷售明細_dgv.Item("數量", i).Value * Me.銷售明細_dgv.Item("單價", i).Value * 1.05
                End If
            Next
            Call Set_合記計算()
        End If
    End Sub
#End Region
#Region "客戶資料重整"
    Private Sub 客戶編號_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客戶編號_tb.TextChanged
        ' Every text change looks up the customer through PA15. When nothing is found, all
        ' customer fields are blanked so details from the previous customer are not kept.
        PA15 = Me.客戶編號_tb.Text
        Call SQL_跨介面共用.SQL_銷售單申請_客戶資料()
        If dr.Read = True Then
            Me.客戶_tb.Text = dr("名稱")
            Me.公司_tb.Text = dr("公司名稱")
            Me.統編_tb.Text = dr("統編")
            Me.住址_tb.Text = dr("地址")
            Me.電話1_tb.Text = dr("電話1")
            Me.電話2_tb.Text = dr("電話2")
        Else
            Me.客戶_tb.Text = ""
            Me.公司_tb.Text = ""
            Me.統編_tb.Text = ""
            Me.住址_tb.Text = ""
            Me.電話1_tb.Text = ""
            Me.電話2_tb.Text = ""
        End If
        conn.Close()
    End Sub
    Private Sub 客戶資料查詢_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客戶資料查詢_bt.Click
        ' A customer can only be chosen after an order exists.
        If Me.流水號_tb.Text = "" Then
            MsgBox("指定客戶前要先有銷售單號，請新增單號或是挑選歷史資料!!")
            Exit Sub
        End If
        客戶資料強制對話框模式 = True
        客戶資料表.Close()
        客戶資料表.ShowDialog()
        客戶資料強制對話框模式 = False
        ' The customer dialog leaves the chosen customer number in PA15. Copying it here fires
        ' TextChanged, which reloads the customer details.
        Me.客戶編號_tb.Text = PA15
        客戶資料表.Close()
    End Sub
    Private Sub 客戶資料驗證_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客戶資料驗證_bt.Click
        If Me.流水號_tb.Text = "" Then
            MsgBox("沒有銷售單號，無法作業。")
            Exit Sub
        End If
        ' Set_清單2 fills 客戶資料_dgv with matches. One match is used directly, several ask the user to
        ' pick through the dialog, and none offers to create a customer.
        Call Set_清單2()
        If Me.客戶資料_dgv.Rows.Count = 1 Then
            Me.客戶編號_tb.Text = Me.客戶資料_dgv.Rows(0).Cells("舊編").Value
        ElseIf Me.客戶資料_dgv.Rows.Count > 1 Then
            MsgBox("該客戶名稱有多筆資料，請點擊  [客戶資料查詢]  由操作介面中查詢確認。")
        ElseIf Me.客戶資料_dgv.Rows.Count = 0 Then
            Dim 輸出結果 As MsgBoxResult
            輸出結果 = MsgBox("資料庫中查詢不到該客戶資料，是否依照目前資料新增客戶資料?", MsgBoxStyle.OkCancel)
            If 輸出結果 = MsgBoxResult.Ok Then
                '依照單號新增資料
                Call SQL_跨介面共用.SQL_客戶資料表_流水號_最後一筆資料()
                If dr.Read = True Then
                    ' The new serial is the rightmost nine digits of the last stored 流水號 plus one;
                    ' with no rows it starts at 1.
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr.Item("流水號").ToString, 9))   '讀取資料庫中最後一筆資料轉成數字丟給EDR這個暫存數字欄位
                Else
                    EDR = 0
                End If
                conn.Close()
                EDR += 1  '加上流水號的最終數字1，組成EDR變數給新單號ESTR變數使用
                ' CL is followed by the number padded to nine digits, e.g. a last serial of 41
                ' becomes 42, giving CL000000042.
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
                    ESTR = "CL000" & EDR '流水號暫存數欄，CL系列
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "CL00" & EDR
                ElseIf EDR > 9999999 And EDR < 100000000 Then
                    ESTR = "CL0" & EDR
                ElseIf EDR > 99999999 Then
                    ESTR = "CL" & EDR
                End If
                Me.客戶流水_tb.Text = ESTR
                PA16 = ESTR
                PA18 = 業務_cb.Text

                Call SQL_跨介面共用.SQL_客戶資料表_編號_最後一筆資料()
                If dr.Read = True Then
                    ' The customer code is built the same way from the last 舊編's rightmost four
                    ' digits: it is prefixed with 業務_cb's text and padded to four digits, e.g. A
                    ' with a last value of 0041 gives A0042. Reaching 10000 stops with a message
                    ' before anything is inserted.
                    EDR1 = Double.Parse(Microsoft.VisualBasic.Right(dr.Item("舊編").ToString, 4))   '讀取資料庫中最後一筆資料轉成數字丟給EDR這個暫存數字欄位
                Else
                    EDR1 = 0
                End If
                conn.Close()
                EDR1 += 1  '加上流水號的最終數字1，組成EDR變數給新單號ESTR變數使用
                If EDR1 < 10 Then
                    ESTR1 = 業務_cb.Text & "000" & EDR1 '流水號暫存數欄，試著用業務別號來區隔不同舊編編號的遞增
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
                PA17 = ESTR1
                ' The record is inserted first. PA8 to PA14 are then filled from the form, with
                ' PA8 holding the new serial, and SQL_客戶資料表_修改 writes those details, so the insert
                ' must come before the update.
                Call SQL_跨介面共用.SQL_客戶資料表_新增()
                PA14 = 客戶_tb.Text
                PA13 = 電話1_tb.Text
                PA12 = 電話2_tb.Text
                PA11 = 住址_tb.Text
                PA10 = 公司_tb.Text
                PA9 = 統編_tb.Text
                PA8 = 客戶流水_tb.Text
                Call SQL_跨介面共用.SQL_客戶資料表_修改()
                conn.Close()
                ' Setting the new code fires TextChanged, which reloads the customer fields from
                ' the new record.
                Me.客戶編號_tb.Text = ESTR1
                MsgBox("客戶資料新增完畢，請記得存檔。")
            End If
        End If
    End Sub
#End Region
End Class
