' Drives the sales-order request form's grid clicks, combo boxes and check boxes, copying the
' chosen row into the edit fields and recalculating line prices. Lookups follow one pattern: a
' PA-numbered shared variable is set, an SQL_ routine is called, the shared dr is read, and the
' shared conn is closed. Paired combo boxes, such as status and code or place, minimum freight and
' minimum price, stay aligned by SelectedIndex, so their item lists must share one order. Price
' edits and tax toggles end by calling Set_合記計算 so totals follow the lines.
Imports System.Math
Imports System.Management
Imports System.IO
Partial Public Class 銷售單申請
    Inherits Form

    ''' <summary>
    ''' After any cell edit, every row's 單價 is re-derived from its 售價 and 數量, not only the edited
    ''' row. When 含稅 is set, the 5% tax is removed first: 售價 105 and 數量 2 give 105 / 1.05 = 100,
    ''' then 100 / 2 = 50.
    ''' </summary>
    Private Sub 銷售明細_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellEndEdit
        If e.RowIndex = -1 Then
        Else
            For IP = 0 To 銷售明細_dgv.Rows.Count - 1
                If 銷售明細_dgv.Item("含稅", IP).Value = False Then
                    銷售明細_dgv.Item("單價", IP).Value = 銷售明細_dgv.Item("售價", IP).Value / 銷售明細_dgv.Item("數量", IP).Value
                ElseIf 銷售明細_dgv.Item("含稅", IP).Value = True Then
                    銷售明細_dgv.Item("單價", IP).Value = (銷售明細_dgv.Item("售價", IP).Value / 1.05) / 銷售明細_dgv.Item("數量", IP).Value
                End If
                ' Rows not marked "已有貨" get their warehouse, custom and material status codes
                ' refreshed. These use columns 5, 7 and 9 by position, so reordering the grid's
                ' columns changes what is looked up.
                If 銷售明細_dgv.Item("倉儲情況", IP).Value <> "已有貨" Then
                    PA20 = 銷售明細_dgv.Item(5, IP).Value
                    PA19 = 銷售明細_dgv.Item(7, IP).Value
                    PA18 = 銷售明細_dgv.Item(9, IP).Value
                    ' Each of the three lookups reads only its first row; a lookup with no row
                    ' leaves that cell unchanged.
                    SQL_銷售明細_改倉名()
                    If dr.Read Then
                        銷售明細_dgv.Item("倉儲狀態", IP).Value = dr.Item("倉名編號")
                    End If
                    SQL_銷售明細_改物料訂製狀態()
                    If dr.Read Then
                        銷售明細_dgv.Item("訂製狀態", IP).Value = dr.Item("編碼")
                    End If
                    SQL_銷售明細_倉儲狀態()
                    If dr.Read Then
                        銷售明細_dgv.Item("物料狀態", IP).Value = dr.Item("編碼")
                    End If
                    conn.Close()
                End If
            Next
            ' Totals are recomputed once, after every row has been updated.
            Set_合記計算()
        End If
    End Sub
    ''' <summary>
    ''' Copies the clicked detail row's keys into the edit boxes and shows that material's picture
    ''' in 物料圖1_pb.
    ''' </summary>
    Private Sub 銷售明細_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            銷售資料流水號_tb.Text = 銷售明細_dgv.Item("資料流水號", e.RowIndex).Value.ToString
            倉儲資料流水號_tb.Text = 銷售明細_dgv.Item("倉儲流水號", e.RowIndex).Value.ToString
            項次_tb.Text = 銷售明細_dgv.Item("項次", e.RowIndex).Value.ToString
            ' The old image is disposed before the new one replaces it.
            If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
            物料圖1_pb.Image = Nothing
            PA1 = 銷售明細_dgv.Item("料號", e.RowIndex).Value
            SQL_物料檔案_是否有圖()
            If dr.Read Then
                ' The picture table is queried only when the material record says it has a
                ' picture; otherwise the box stays empty.
                If dr.Item("是否有圖") = True Then
                    PA = 銷售明細_dgv.Item("料號", e.RowIndex).Value
                    SQL_物料圖庫_圖片顯示()
                    ' With several picture rows, each replaces the last, so the final row is the
                    ' one shown.
                    While dr.Read
                        Dim arrImage() As Byte = New Byte() {}
                        arrImage = CType(dr.Item("圖片"), Byte())
                        ' The stream is not closed here; Image.FromStream needs its stream kept
                        ' open for the image's lifetime.
                        Dim mstream As New System.IO.MemoryStream(arrImage)
                        If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
                        物料圖1_pb.Image = System.Drawing.Image.FromStream(mstream)
                    End While
                    conn.Close()
                    物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom
                Else
                    物料圖1_pb.Image = Nothing
                End If
            End If
            conn.Close()
        End If

    End Sub
    ''' <summary>
    ''' Loads the clicked order header into the edit fields, then refreshes the three dependent
    ''' lists and the linked stock-transfer number.
    ''' </summary>
    Private Sub 銷售單據_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售單據_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            流水號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("流水號").Value
            單號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value
            開單日期_dtp.Value = 銷售單據_dgv.Rows(e.RowIndex).Cells("開單日期").Value
            客戶編號_tb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("客戶編號").Value
            交貨日期_dtp.Value = 銷售單據_dgv.Rows(e.RowIndex).Cells("交貨日期").Value
            含稅_ch.Checked = 銷售單據_dgv.Rows(e.RowIndex).Cells("含稅").Value
            送貨地點_cb_下拉表單資料載入()
            送貨地點_cb.Text = 銷售單據_dgv.Rows(e.RowIndex).Cells("送貨地點").Value.ToString
            運費 = 銷售單據_dgv.Rows(e.RowIndex).Cells("運費").Value.ToString
            客戶流水_tb.Text = ""
            業務_cb.Text = Strings.Left(銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value, 1)
            ' These refreshes run after 單號_tb is set, so they work from the newly selected order.
            Set_清單4()
            Set_清單5()
            Set_清單6()
            PA = 單號_tb.Text
            ' No linked transfer row clears 調庫單號_tb, so a stale number from the previous order is
            ' never shown.
            SQL_銷售單號串聯倉儲表取得倉儲單號()
            If dr.Read Then
                調庫單號_tb.Text = dr.Item("執行單號")
            Else
                調庫單號_tb.Text = ""
            End If
            conn.Close()
        End If
    End Sub
    Private Sub 區域庫存_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 區域庫存_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            指定倉庫_cb.Text = 區域庫存_dgv.Rows(e.RowIndex).Cells("倉名").Value
        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless 首次開啟 is True. When it runs, it fills the material fields, picture,
    ''' warehouse, status and cost from the clicked row.
    ''' </summary>
    Private Sub 物料清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料清單_dgv.CellClick
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then
            Else
                料號_tb.Text = 物料清單_dgv.Item("料號", e.RowIndex).Value.ToString
                供應商編碼_tb.Text = 物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString
                品名_tb.Text = 物料清單_dgv.Item("品名", e.RowIndex).Value.ToString
                最大庫存量_tb.Text = 物料清單_dgv.Item("最低庫存量", e.RowIndex).Value.ToString
                庫存量_tb.Text = CStr(Val(物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString))
                可申請_tb.Text = CStr(Val(物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString) - Val(物料清單_dgv.Item("未出庫", e.RowIndex).Value.ToString))
                ' Same picture-loading steps as the detail grid, but into 物料圖_pb.
                If 物料圖_pb.Image IsNot Nothing Then 物料圖_pb.Image.Dispose()
                物料圖_pb.Image = Nothing
                PA1 = 料號_tb.Text
                SQL_物料檔案_是否有圖()
                If dr.Read Then
                    If dr.Item("是否有圖") = True Then
                        PA = 料號_tb.Text
                        SQL_物料圖庫_圖片顯示()
                        While dr.Read
                            Dim arrImage() As Byte = New Byte() {}
                            arrImage = CType(dr.Item("圖片"), Byte())
                            Dim mstream As New System.IO.MemoryStream(arrImage)
                            If 物料圖_pb.Image IsNot Nothing Then 物料圖_pb.Image.Dispose()
                            物料圖_pb.Image = System.Drawing.Image.FromStream(mstream)
                        End While
                        conn.Close()
                        物料圖_pb.SizeMode = PictureBoxSizeMode.Zoom
                    Else
                        物料圖_pb.Image = Nothing
                    End If
                End If
                conn.Close()
                指定倉庫_cb_下拉表單資料載入()
                指定倉庫_cb.Text = 物料清單_dgv.Item("倉名", e.RowIndex).Value.ToString
                ' Set_清單3 runs after 指定倉庫_cb_下拉表單資料載入 has refilled the warehouse list and its text
                ' is set.
                Set_清單3()
                成本_nud.Value = 0
                ' An empty 狀態 reloads both status lists instead of choosing entries. Otherwise,
                ' setting 訂製狀態_cb.Text first lets its handler align 訂製編碼_cb when the text matches
                ' an item, before the MA0001 test.
                If 物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString = "" Then
                    訂製狀態_cb_下拉表單資料載入()
                    倉儲狀態_cb_下拉表單資料載入()
                Else
                    倉儲狀態_cb.Text = 物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString
                    訂製狀態_cb.Text = 物料清單_dgv.Item("訂製", e.RowIndex).Value.ToString
                    ' Only code MA0001 reads a stored cost for the material; with no stored row,
                    ' or any other code, the cost is 0.
                    If 訂製編碼_cb.Text = "MA0001" Then
                        PA12 = 料號_tb.Text
                        SQL_銷售明細表_成本讀取()
                        If dr.Read Then
                            成本_nud.Value = dr.Item("成本")
                        Else
                            成本_nud.Value = 0
                        End If
                        conn.Close()
                    Else
                        成本_nud.Value = 0
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints a blue 2-pixel line under a row whose 供應商 differs from the next row's, marking
    ''' supplier group boundaries.
    ''' </summary>
    Private Sub 物料清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 物料清單_dgv.RowPostPaint
        Dim myPen As New Pen(System.Drawing.Color.Blue, 2)
        ' The last row has no following row to compare, so it gets no line.
        If e.RowIndex = 物料清單_dgv.Rows.Count - 1 Then
            myPen.Dispose()
            Exit Sub
        End If
        If 物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString <> 物料清單_dgv.Item("供應商", e.RowIndex + 1).Value.ToString Then
            ' The line starts after the row header when headers are visible. It spans the visible
            ' column widths minus the horizontal scroll offset.
            Dim X As Integer = IIf(物料清單_dgv.RowHeadersVisible, 物料清單_dgv.RowHeadersWidth, 0)
            Dim Y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim WidthX As Integer = X + 物料清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 物料清單_dgv.HorizontalScrollingOffset
            e.Graphics.DrawLine(myPen, X, Y, WidthX, Y)
        Else
            ' When no boundary is drawn, every row is recoloured by net stock (庫存 + 未入庫 − 未出庫).
            ' Example: 5 + 0 − 5 = 0 gives LightPink. Stock 0 with 未入庫 3 nets 3; since 庫存 is 0 and
            ' 未入庫 is nonzero, the row turns LightGoldenrodYellow. Any other nonzero net is White.
            For i As Integer = 0 To 物料清單_dgv.Rows.Count - 1
                If Val(物料清單_dgv.Item("庫存", i).Value) + Val(物料清單_dgv.Item("未入庫", i).Value) - Val(物料清單_dgv.Item("未出庫", i).Value) = 0 Then
                    物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                ElseIf Val(物料清單_dgv.Item("庫存", i).Value) = 0 And (Val(物料清單_dgv.Item("未入庫", i).Value) <> 0 Or Val(物料清單_dgv.Item("未出庫", i).Value) <> 0) Then
                    物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow
                ElseIf Val(物料清單_dgv.Item("庫存", i).Value) + Val(物料清單_dgv.Item("未入庫", i).Value) - Val(物料清單_dgv.Item("未出庫", i).Value) <> 0 Then
                    物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.White
                End If
            Next
        End If
        myPen.Dispose()
    End Sub
    ''' <summary>
    ''' The three spacing boxes act as one exclusive choice, on Click rather than CheckedChanged.
    ''' The choice is saved by 存檔3 before 清單4 is rebuilt.
    ''' </summary>
    Private Sub 小間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距_ch.Click
        小間距_ch.Checked = True
        中間距_ch.Checked = False
        大間距_ch.Checked = False
        存檔3()
        Set_清單4()
    End Sub
    ''' <summary>
    ''' Same as the small-spacing handler, selecting medium spacing.
    ''' </summary>
    Private Sub 中間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = True
        大間距_ch.Checked = False
        存檔3()
        Set_清單4()
    End Sub
    ''' <summary>
    ''' Same as the small-spacing handler, selecting large spacing.
    ''' </summary>
    Private Sub 大間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = False
        大間距_ch.Checked = True
        存檔3()
        Set_清單4()
    End Sub
    ''' <summary>
    ''' If both region and search text are empty, the supplier lists are cleared and the full
    ''' material list reloads. If only the region is empty, the search is cleared with the lists. If
    ''' a region is chosen, the search is cleared and that region's suppliers are loaded.
    ''' </summary>
    Private Sub 地區_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 地區_cb.SelectedIndexChanged
        If 地區_cb.Text = "" And 查詢_tb.Text = "" Then
            供應商_cb.Items.Clear()
            供應商編碼_cb.Items.Clear()
            Set_清單()
        ElseIf 地區_cb.Text = "" Then
            查詢_tb.Text = ""
            供應商_cb.Items.Clear()
            供應商編碼_cb.Items.Clear()
        ElseIf 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商_下拉表單資料載入()
        End If
    End Sub
    ''' <summary>
    ''' Supplier name and code combos mirror each other by index. Assigning the same index again
    ''' raises no further change, so the pair does not loop.
    ''' </summary>
    Private Sub 供應商_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        If 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商編碼_cb.SelectedIndex = 供應商_cb.SelectedIndex
        End If
    End Sub
    Private Sub 供應商編碼_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編碼_cb.SelectedIndexChanged
        If 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商_cb.SelectedIndex = 供應商編碼_cb.SelectedIndex
            供應商編碼_tb.Text = 供應商編碼_cb.Text
            ' Choosing a supplier code filters the material list through 供應商編碼_tb.
            Set_清單()
        End If
    End Sub
    Private Sub 清空_bt_Click(sender As Object, e As EventArgs) Handles 清空_bt.Click
        查詢_tb.Text = ""
        地區_cb.Text = ""
    End Sub
    ''' <summary>
    ''' Enter runs a text search through PA, then clears the region so the two filters are not
    ''' combined.
    ''' </summary>
    Private Sub 查詢_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 查詢_tb.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            供應商_cb.Items.Clear()
            供應商編碼_cb.Items.Clear()
            PA = 查詢_tb.Text
            Set_清單()
            地區_cb.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' A warehouse with no matching row leaves the previous level and number in place.
    ''' </summary>
    Private Sub 指定倉庫_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 指定倉庫_cb.SelectedIndexChanged
        PA6 = 指定倉庫_cb.Text
        SQL_指定倉儲_資料讀取()
        If dr.Read Then
            倉庫級別_tb.Text = dr.Item("倉級")
            倉庫編號_tb.Text = dr.Item("倉名編號")
        End If
        conn.Close()
    End Sub
    Private Sub 倉儲狀態_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 倉儲狀態_cb.SelectedIndexChanged
        儲態編號_cb.SelectedIndex = 倉儲狀態_cb.SelectedIndex
    End Sub
    Private Sub 儲態編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 儲態編號_cb.SelectedIndexChanged
        倉儲狀態_cb.SelectedIndex = 儲態編號_cb.SelectedIndex
    End Sub
    ''' <summary>
    ''' Besides syncing the code combo, this reloads the cost for MA0001, the same rule used on
    ''' material click.
    ''' </summary>
    Private Sub 訂製狀態_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 訂製狀態_cb.SelectedIndexChanged
        訂製編碼_cb.SelectedIndex = 訂製狀態_cb.SelectedIndex
        If 訂製編碼_cb.Text = "MA0001" Then
            PA12 = 料號_tb.Text
            SQL_銷售明細表_成本讀取()
            If dr.Read Then
                成本_nud.Value = dr.Item("成本")
            Else
                成本_nud.Value = 0
            End If
            conn.Close()
        Else
            成本_nud.Value = 0
        End If
    End Sub
    Private Sub 訂製編碼_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 訂製編碼_cb.SelectedIndexChanged
        訂製狀態_cb.SelectedIndex = 訂製編碼_cb.SelectedIndex
    End Sub
    Private Sub 業務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務_cb.SelectedIndexChanged
        Set_清單1()
    End Sub
    ''' <summary>
    ''' Toggling the scope check box refills the warehouse list; the box's state is read by the
    ''' loader.
    ''' </summary>
    Private Sub 需要全部庫存區域清單_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 需要全部庫存區域清單_ch.CheckedChanged
        指定倉庫_cb_下拉表單資料載入()
    End Sub
    ''' <summary>
    ''' Selecting a delivery place aligns its minimum freight and price, then recomputes totals.
    ''' Only this member of the trio triggers the total.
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
    ''' Skipped while 刷卡控制 is True. Otherwise every row's tax flag follows the header box, and 售價 is
    ''' rebuilt from 數量 × 單價. Example: 2 × 50 = 100 untaxed, or 105 taxed. This is the inverse of
    ''' the cell-edit calculation.
    ''' </summary>
    Private Sub 含稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 含稅_ch.CheckedChanged
        If 刷卡控制 = False Then
            For OP As Integer = 0 To 銷售明細_dgv.Rows.Count - 1
                If 含稅_ch.Checked = False Then
                    銷售明細_dgv.Item("含稅", OP).Value = False
                ElseIf 含稅_ch.Checked = True Then
                    銷售明細_dgv.Item("含稅", OP).Value = True
                End If
                If 銷售明細_dgv.Item("含稅", OP).Value = False Then
                    銷售明細_dgv.Item("售價", OP).Value = 銷售明細_dgv.Item("數量", OP).Value * 銷售明細_dgv.Item("單價", OP).Value
                ElseIf 銷售明細_dgv.Item("含稅", OP).Value = True Then
                    銷售明細_dgv.Item("售價", OP).Value = 銷售明細_dgv.Item("數量", OP).Value * 銷售明細_dgv.Item("單價", OP).Value * 1.05
                End If
            Next
            Set_合記計算()
        End If
    End Sub
    ''' <summary>
    ''' Each text change queries the customer; no match blanks all six customer fields.
    ''' </summary>
    Private Sub 客戶編號_tb_TextChanged(sender As Object, e As EventArgs) Handles 客戶編號_tb.TextChanged
        PA15 = 客戶編號_tb.Text
        SQL_銷售單申請_客戶資料()
        If dr.Read Then
            客戶_tb.Text = dr.Item("名稱")
            公司_tb.Text = dr.Item("公司名稱")
            統編_tb.Text = dr.Item("統編")
            住址_tb.Text = dr.Item("地址")
            電話1_tb.Text = dr.Item("電話1")
            電話2_tb.Text = dr.Item("電話2")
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
    Private Sub 客戶資料查詢_bt_Click(sender As Object, e As EventArgs) Handles 客戶資料查詢_bt.Click
        ' A customer can be attached only once an order serial exists.
        If 流水號_tb.Text = "" Then
            MsgBox("指定客戶前要先有銷售單號，請新增單號或是挑選歷史資料!!")
            Exit Sub
        End If
        客戶資料強制對話框模式 = True
        客戶資料表.Close()
        客戶資料表.ShowDialog()
        客戶編號_tb.Text = PA15
        客戶資料強制對話框模式 = False
        客戶資料表.Close()
    End Sub
    ''' <summary>
    ''' Creates a new sales order from a typed seven-digit number, with a PO serial and a matching
    ''' ST receipt record.
    ''' </summary>
    Private Sub 開立庫存調整單_bt_Click(sender As Object, e As EventArgs) Handles 開立庫存調整單_bt.Click
        If 業務_cb.Text = "" Then
            MsgBox("沒有選擇業務編號。")
            Exit Sub
        End If
        PA = InputBox("請輸入銷售單號。")
        If PA = "" Then
            MsgBox("沒有輸入修改內容。")
            Exit Sub
        End If
        ' The number is checked for duplicates before the format checks.
        SQL_業務系統管理.SQL_銷售控制表_單號是否重複()
        If dr.Read Then
            MsgBox("輸入的銷售單號重複。")
        Else
            If IsNumeric(PA) = True Then
                ' Both IsNumeric and exactly seven characters are required. During creation the
                ' button and order grid are disabled.
                If PA.Length = 7 Then
                    開立庫存調整單_bt.Enabled = False
                    銷售單據_dgv.Enabled = False
                    單號_tb.Text = PA
                    調庫單號_tb.Text = ""
                    客戶編號_tb.Text = ""
                    運費 = 0
                    客戶流水_tb.Text = ""
                    SQL_業務系統管理.SQL_銷售控制表_最後一筆資料()
                    If dr.Read Then
                        ' The last eight characters of the latest serial are parsed. With no
                        ' rows it starts at 1, so the first serial issued is PO00000002. A last
                        ' serial of PO00000123 gives 124, which becomes PO00000124.
                        EDR = Double.Parse(Strings.Right(dr.Item("流水號").ToString, 8))
                    Else
                        EDR = 1
                    End If
                    conn.Close()
                    EDR += 1
                    ' Pads the serial to eight digits after "PO": 12 becomes PO00000012.
                    If EDR < 10 Then
                        ESTR = "PO0000000" & EDR
                    ElseIf EDR > 9 And EDR < 100 Then
                        ESTR = "PO000000" & EDR
                    ElseIf EDR > 99 And EDR < 1000 Then
                        ESTR = "PO00000" & EDR
                    ElseIf EDR > 999 And EDR < 10000 Then
                        ESTR = "PO0000" & EDR
                    ElseIf EDR > 9999 And EDR < 100000 Then
                        ESTR = "PO000" & EDR
                    ElseIf EDR > 99999 And EDR < 1000000 Then
                        ESTR = "PO00" & EDR
                    ElseIf EDR > 999999 And EDR < 10000000 Then
                        ESTR = "PO0" & EDR
                    ElseIf EDR > 10000000 Then
                        ESTR = "PO" & EDR
                    End If
                    流水號_tb.Text = ESTR
                    PA1 = ESTR
                    Set_日期格式轉換()
                    ' CC(37) decides which insert routine is called for the order.
                    If CC(37) = False Then
                        SQL_業務系統管理.SQL_銷售控制表_新增()
                    Else
                        SQL_業務系統管理.SQL_銷售控制表_新增_無須審核()
                    End If
                    SQL_銷售收款事項_最後一筆資料()
                    If dr.Read Then
                        ' The receipt serial takes the last nine characters. With no rows it
                        ' starts at 0, so the first is ST000000001. A last serial ending in 45
                        ' gives ST000000046.
                        EDR = Double.Parse(Strings.Right(dr.Item("資料流水號").ToString, 9))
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
                    SQL_業務系統管理.SQL_銷售收款事項_新增()
                    conn.Close()
                    ' The lists are rebuilt after both inserts, and then the customer and price
                    ' fields are reset for the new order.
                    Set_清單1()
                    Set_清單4()
                    Set_清單5()
                    Set_清單6()
                    送貨地點_cb_下拉表單資料載入()
                    司機運費_tb.Text = "0"
                    預估利潤_tb.Text = "0"
                    客戶編號_tb.Text = ""
                    客戶_tb.Text = ""
                    公司_tb.Text = ""
                    電話1_tb.Text = ""
                    電話2_tb.Text = ""
                    統編_tb.Text = ""
                    住址_tb.Text = ""
                    含稅_ch.Checked = False
                Else
                    MsgBox("輸入的單號需要完整七個數字。")
                End If
            Else
                MsgBox("請輸入數字。")
            End If
        End If
    End Sub

End Class
