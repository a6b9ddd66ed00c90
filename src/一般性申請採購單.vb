' Windows Forms screen for entering and reviewing general purchase requests. Every data load
' follows one pattern: set shared parameter fields (PA, PA1, PA3, PA15, PA16, PA18, PA19, PA20 and
' others), call a SQL_ routine, then either fill a DataSet through da or read rows from dr, and
' finally close conn. A parameter must therefore be set right before its SQL_ call and never
' reordered after it. Clicking a material row fills the entry fields, stock grid, dropdowns and
' price. Clicking a purchase row shows its drawings and picture, and editing a purchase cell
' recomputes totals and turns dropdown names back into codes.
Partial Public Class 一般性申請採購單
    Inherits Form

    ''' <summary>
    ''' Rebuilds the purchase list. It unbinds and clears the grid, fills ds1 from the purchase
    ''' query, binds it, and inserts three dropdown columns at indexes 8, 11 and 14. It then styles
    ''' the columns by index, so those indexes refer to the grid after the inserts. A change to the
    ''' query's column order or to the insert positions shifts every width and ReadOnly setting
    ''' below.
    ''' </summary>
    Private Sub Set_清單1()
        採購清單_dgv.DataSource = Nothing
        ' The grid is unbound before ds1 is cleared, and clearing stops Fill from appending new
        ' rows onto the previous result.
        ds1.Clear()
        採購清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        採購清單_dgv.ColumnHeadersHeight = 40
        採購清單_dgv.AllowUserToAddRows = False

        ' Row height is set only when exactly one spacing box is ticked. Any other combination
        ' keeps the height already in RowTemplate.
        If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
            採購清單_dgv.RowTemplate.Height = 95
        ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
            採購清單_dgv.RowTemplate.Height = 60
        ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
            採購清單_dgv.RowTemplate.Height = 25
        End If

        ' When 關鍵字 is True, PA keeps the value set elsewhere and the supplier box is ignored. The
        ' flag is reset to False at the end, so the next refresh filters by supplier again.
        If 關鍵字 = True Then
        Else
            PA = 供應商編碼1_cb.Text
        End If

        PA20 = 業務1_cb.Text
        SQL_採購控制表()

        ' da was prepared by SQL_採購控制表 from PA and PA20 just above.
        da.Fill(ds1) '執行
        採購清單_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        ' The dropdown columns are added after binding so they sit beside the bound columns, and
        ' each one takes its cell value through DataPropertyName.
        Set_採購清單_dgv_下拉式清單1()
        Set_採購清單_dgv_下拉式清單2()
        Set_採購清單_dgv_下拉式清單3()

        採購清單_dgv.Columns.Item(0).Visible = False
        採購清單_dgv.Columns.Item(1).FillWeight = 70
        採購清單_dgv.Columns.Item(2).Visible = False
        採購清單_dgv.Columns.Item(3).FillWeight = 80
        採購清單_dgv.Columns.Item(4).FillWeight = 65
        採購清單_dgv.Columns.Item(5).FillWeight = 190
        採購清單_dgv.Columns.Item(6).Visible = False
        採購清單_dgv.Columns.Item(7).Visible = False
        採購清單_dgv.Columns.Item(8).FillWeight = 70
        採購清單_dgv.Columns.Item(9).Visible = False
        採購清單_dgv.Columns.Item(10).Visible = False
        採購清單_dgv.Columns.Item(11).FillWeight = 160
        採購清單_dgv.Columns.Item(12).Visible = False
        採購清單_dgv.Columns.Item(13).Visible = False
        採購清單_dgv.Columns.Item(14).FillWeight = 70
        採購清單_dgv.Columns.Item(15).FillWeight = 125
        採購清單_dgv.Columns.Item(16).FillWeight = 45
        採購清單_dgv.Columns.Item(17).FillWeight = 45
        採購清單_dgv.Columns.Item(18).FillWeight = 60
        採購清單_dgv.Columns.Item(19).FillWeight = 60
        採購清單_dgv.Columns.Item(20).FillWeight = 60
        採購清單_dgv.Columns.Item(21).FillWeight = 70
        採購清單_dgv.Columns.Item(22).FillWeight = 70
        採購清單_dgv.Columns.Item(23).FillWeight = 70
        採購清單_dgv.Columns.Item(24).Visible = False
        採購清單_dgv.Columns.Item(25).Visible = False
        採購清單_dgv.Columns.Item(26).FillWeight = 45
        採購清單_dgv.Columns.Item("數量").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns.Item("成本").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns.Item("金額").DefaultCellStyle.Format = "#,##0"
        採購清單_dgv.Columns.Item("數量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns.Item("數量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns.Item("成本").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns.Item("成本").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns.Item("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        採購清單_dgv.Columns.Item("金額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        採購清單_dgv.Columns.Item(3).ReadOnly = True
        採購清單_dgv.Columns.Item(4).ReadOnly = True
        採購清單_dgv.Columns.Item(5).ReadOnly = True
        採購清單_dgv.Columns.Item(20).ReadOnly = True
        採購清單_dgv.Columns.Item(21).ReadOnly = True
        採購清單_dgv.Columns.Item(16).ReadOnly = True
        採購清單_dgv.Columns.Item(19).ReadOnly = True

        採購清單_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        資料筆數1_tb.Text = 採購清單_dgv.Rows.Count
        關鍵字 = False
        ' Totals are recomputed only after the grid holds the new rows.
        Set_合記計算()
    End Sub
    ''' <summary>
    ''' Builds a dropdown column listing every warehouse name from dr. DataPropertyName "倉名" links
    ''' the chosen text to the bound row's 倉名 value.
    ''' </summary>
    Private Sub Set_採購清單_dgv_下拉式清單1()
        Dim dgv_clI As New DataGridViewComboBoxColumn
        dgv_clI.FillWeight = 130
        dgv_clI.DataPropertyName = "倉名"
        SQL_倉名_下拉清單()
        dgv_clI.Items.Clear()
        ' Reads until dr runs out of rows. The reader is released by the conn.Close that follows.
        Do Until dr.Read = False
            dgv_clI.Items.Add(dr("倉名"))
        Loop
        conn.Close()

        dgv_clI.HeaderText = "倉名"
        dgv_clI.Name = "倉名"
        採購清單_dgv.Columns.Insert(8, dgv_clI)
    End Sub
    ''' <summary>
    ''' Same pattern as the warehouse column, but lists 訂製 values and is inserted at index 11.
    ''' </summary>
    Private Sub Set_採購清單_dgv_下拉式清單2()
        Dim dgv_clI As New DataGridViewComboBoxColumn
        dgv_clI.FillWeight = 130
        dgv_clI.DataPropertyName = "訂製"
        SQL_訂製狀態_下拉清單()
        dgv_clI.Items.Clear()
        Do Until dr.Read = False
            dgv_clI.Items.Add(dr("訂製"))
        Loop
        conn.Close()

        dgv_clI.HeaderText = "訂製"
        dgv_clI.Name = "訂製"
        採購清單_dgv.Columns.Insert(11, dgv_clI)
    End Sub
    ''' <summary>
    ''' Same pattern again for 狀態 values, inserted at index 14.
    ''' </summary>
    Private Sub Set_採購清單_dgv_下拉式清單3()
        Dim dgv_clI As New DataGridViewComboBoxColumn
        dgv_clI.FillWeight = 130
        dgv_clI.DataPropertyName = "狀態"
        SQL_倉儲狀態_下拉清單()
        dgv_clI.Items.Clear()
        Do Until dr.Read = False
            dgv_clI.Items.Add(dr("狀態"))
        Loop
        conn.Close()

        dgv_clI.HeaderText = "狀態"
        dgv_clI.Name = "狀態"

        採購清單_dgv.Columns.Insert(14, dgv_clI)
    End Sub
    ''' <summary>
    ''' Shows per-warehouse availability for the item currently in 料號_tb, passed through PA20. The
    ''' 可用 column is formatted with thousands separators.
    ''' </summary>
    Private Sub Set_清單3()
        區域庫存_dgv.DataSource = Nothing
        ds3.Clear()
        區域庫存_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        區域庫存_dgv.ColumnHeadersHeight = 25
        區域庫存_dgv.AllowUserToAddRows = False
        區域庫存_dgv.RowTemplate.Height = 25

        PA20 = 料號_tb.Text
        SQL_倉名_物料分配查詢()
        da.Fill(ds3) '執行
        區域庫存_dgv.DataSource = ds3.Tables(0)
        conn.Close()
        區域庫存_dgv.Columns.Item(0).FillWeight = 200
        區域庫存_dgv.Columns.Item(1).FillWeight = 80
        區域庫存_dgv.Columns.Item(0).ReadOnly = True
        區域庫存_dgv.Columns.Item(1).ReadOnly = True
        區域庫存_dgv.Columns.Item("可用").DefaultCellStyle.Format = "#,##0"
        區域庫存_dgv.Columns.Item("可用").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        區域庫存_dgv.Columns.Item("可用").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub
    ''' <summary>
    ''' Lists the custom drawing files of the purchase item whose number the caller placed in PA15
    ''' before calling.
    ''' </summary>
    Private Sub Set_清單5()
        訂製圖檔_dgv.DataSource = Nothing
        ds2.Clear()
        訂製圖檔_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        訂製圖檔_dgv.ColumnHeadersHeight = 25
        訂製圖檔_dgv.AllowUserToAddRows = False
        訂製圖檔_dgv.RowTemplate.Height = 25

        SQL_採購控制表_訂製圖檔清單()

        da.Fill(ds2) '執行
        訂製圖檔_dgv.DataSource = ds2.Tables(0)
        conn.Close()
        訂製圖檔_dgv.Columns.Item(0).Visible = False
        訂製圖檔_dgv.Columns.Item(1).Visible = False
        訂製圖檔_dgv.Columns.Item(2).FillWeight = 100
    End Sub
    ''' <summary>
    ''' Fills the supplier name and supplier code boxes in step, so the same index in both boxes
    ''' refers to one supplier. The region text becomes the PA3 filter code, for example "南部" gives
    ''' "3". Empty or unlisted region text leaves PA3 as "".
    ''' </summary>
    Private Sub 供應商_下拉表單資料載入()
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
        End If
        SQL_盤盈盤損申請_供應商_下拉清單()
        供應商_cb.Items.Clear()
        供應商編碼_cb.Items.Clear()
        Do Until dr.Read = False
            供應商_cb.Items.Add(dr("簡稱"))
            供應商編碼_cb.Items.Add(dr("編號"))
        Loop
        conn.Close()

    End Sub
    ''' <summary>
    ''' Same as the loader above, but for the 地區1, 供應商1 and 供應商編碼1 boxes. The text of 供應商編碼1_cb
    ''' becomes PA in Set_清單1.
    ''' </summary>
    Private Sub 供應商1_下拉表單資料載入()
        BL1 = False
        PA3 = ""
        PA4 = ""
        If 地區1_cb.Text = "" Then
            PA3 = ""
        ElseIf 地區1_cb.Text = "北部" Then
            PA3 = "2"
        ElseIf 地區1_cb.Text = "南部" Then
            PA3 = "3"
        ElseIf 地區1_cb.Text = "材料" Then
            PA3 = "9"
        ElseIf 地區1_cb.Text = "調貨" Then
            PA3 = "Y"
        End If
        SQL_盤盈盤損申請_供應商_下拉清單()
        供應商1_cb.Items.Clear()
        供應商編碼1_cb.Items.Clear()
        Do Until dr.Read = False
            供應商1_cb.Items.Add(dr("簡稱"))
            供應商編碼1_cb.Items.Add(dr("編號"))
        Loop
        conn.Close()

    End Sub
    ''' <summary>
    ''' For each row, writes 金額 = 數量 × 成本 back into the grid and adds it to the grand total. It also
    ''' adds it to the supplier subtotal when the row's supplier equals 供應商_tb. For example, rows
    ''' 3×100 (matching supplier) and 2×50 give 400 overall and 300 for the supplier.
    ''' </summary>
    Private Sub Set_合記計算()
        Dim s As Integer
        採購金額_tb.Text = "0"
        採購金額1_tb.Text = "0"
        ' The running sums stay unformatted inside the loop because Val stops at a comma, so
        ' "1,234" would read back as 1. Formatting happens once, after the loop.
        For s = 0 To 採購清單_dgv.Rows.Count - 1
            採購清單_dgv.Item("金額", s).Value = 採購清單_dgv.Item("數量", s).Value * 採購清單_dgv.Item("成本", s).Value
            採購金額_tb.Text = Val(採購金額_tb.Text) + 採購清單_dgv.Item("金額", s).Value
            If 供應商_tb.Text = 採購清單_dgv.Item("供應商", s).Value.ToString Then
                採購金額1_tb.Text = Val(採購金額1_tb.Text) + 採購清單_dgv.Item("金額", s).Value
            End If
        Next
        採購金額_tb.Text = Format(Val(採購金額_tb.Text), "#,##0")
        採購金額1_tb.Text = Format(Val(採購金額1_tb.Text), "#,##0")

    End Sub

    ''' <summary>
    ''' Loads status names and their codes into two boxes in the same order, so index i in one box
    ''' matches index i in the other.
    ''' </summary>
    Private Sub 倉儲狀態_cb_下拉表單資料載入()
        SQL_倉儲狀態_下拉清單()
        倉儲狀態_cb.Items.Clear()
        儲態編號_cb.Items.Clear()
        Do Until dr.Read = False
            倉儲狀態_cb.Items.Add(dr("狀態"))
            儲態編號_cb.Items.Add(dr("編碼"))
        Loop
        conn.Close()

    End Sub
    ''' <summary>
    ''' Same paired loading for custom-order names and codes.
    ''' </summary>
    Private Sub 訂製狀態_cb_下拉表單資料載入()
        SQL_訂製狀態_下拉清單()
        訂製狀態_cb.Items.Clear()
        訂製編碼_cb.Items.Clear()
        Do Until dr.Read = False
            訂製狀態_cb.Items.Add(dr("訂製"))
            訂製編碼_cb.Items.Add(dr("編碼"))
        Loop
        conn.Close()

    End Sub
    ''' <summary>
    ''' Lists every warehouse when the "all areas" box is ticked or no item is selected. Otherwise
    ''' it lists only the warehouses tied to the item in 料號_tb, passed through PA20.
    ''' </summary>
    Private Sub 指定倉庫_cb_下拉表單資料載入()
        If 需要全部庫存區域清單_ch.Checked = True Then
            SQL_倉名_下拉清單()
        Else
            If 料號_tb.Text = "" Then
                SQL_倉名_下拉清單()
            Else
                PA20 = 料號_tb.Text
                SQL_倉名_下拉清單_有條件()
            End If
        End If
        指定倉庫_cb.Items.Clear()
        Do Until dr.Read = False
            指定倉庫_cb.Items.Add(dr("倉名"))
        Loop
        conn.Close()

        ' If the item-filtered query returns no warehouses, the full warehouse list is loaded
        ' instead.
        If 指定倉庫_cb.Items.Count = 0 Then
            SQL_倉名_下拉清單()
            Do Until dr.Read = False
                指定倉庫_cb.Items.Add(dr("倉名"))
            Loop
            conn.Close()

        End If
    End Sub
    ''' <summary>
    ''' Docks the form in the MDI parent, maximised, and preloads the three dropdowns before loading
    ''' the material and purchase lists.
    ''' </summary>
    Private Sub 一般性申請採購單_Load(sender As Object, e As EventArgs)
        MdiParent = YD_ERP_SYS
        WindowState = System.Windows.Forms.FormWindowState.Maximized
        AutoScroll = True
        料號_tb.Enabled = False
        小間距_ch.Checked = True
        指定倉庫_cb_下拉表單資料載入()
        訂製狀態_cb_下拉表單資料載入()
        倉儲狀態_cb_下拉表單資料載入()
        首次開啟 = False
        ' 首次開啟 stays False while the lists load, and the material grid's CellClick handler does
        ' nothing until it is set to True.
        Set_清單()
        Set_清單1()
        首次開啟 = True
        ' The folder browser points at Target joined with AA(1) and a trailing slash.
        Target1 = Target & AA(1) & "/"
        FTP資料夾_wb.Url = New Uri(Target1)
    End Sub

    ''' <summary>
    ''' Copies the clicked row's warehouse name into 指定倉庫_cb. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub 區域庫存_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 區域庫存_dgv.CellClick
        If e.RowIndex = -1 Then

        Else
            指定倉庫_cb.Text = 區域庫存_dgv.Rows.Item(e.RowIndex).Cells("倉名").Value
        End If
    End Sub

    ''' <summary>
    ''' The extra picture box is shown, at a fixed 280×140 size, only when the form is wider than
    ''' 1600 pixels.
    ''' </summary>
    Private Sub 一般性申請採購單_SizeChanged(sender As Object, e As EventArgs)
        If Me.Size.Width > 1600 Then
            物料圖1_pb.Visible = True
            物料圖1_pb.Size = New Size(280, 140)
        Else
            物料圖1_pb.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' After an edit it recomputes totals, then looks up the codes for the three dropdown names
    ''' (columns 8, 11 and 14) and writes them into the code columns. All three lookups share conn,
    ''' so it is closed once after the last one.
    ''' </summary>
    Private Sub 採購清單_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 採購清單_dgv.CellEndEdit
        Set_合記計算()
        PA20 = 採購清單_dgv.Item(8, e.RowIndex).Value
        SQL_銷售明細_改倉名()
        ' The code cell changes only when the lookup finds a match. Otherwise it keeps its
        ' previous value.
        If dr.Read = True Then
            採購清單_dgv.Item("倉儲狀態", e.RowIndex).Value = dr("倉名編號")
        End If

        PA19 = 採購清單_dgv.Item(11, e.RowIndex).Value
        SQL_銷售明細_改物料訂製狀態()
        If dr.Read = True Then
            採購清單_dgv.Item("訂製狀態", e.RowIndex).Value = dr("編碼")
        End If

        PA18 = 採購清單_dgv.Item(14, e.RowIndex).Value
        SQL_銷售明細_倉儲狀態()
        If dr.Read = True Then
            採購清單_dgv.Item("物料狀態", e.RowIndex).Value = dr("編碼")
        End If
        conn.Close()

        ' Each non-empty date cell is parsed through a DateTimePicker and written back as
        ' yyyy/MM/dd. An empty cell is left empty.
        Dim t(1) As String
        t(0) = 採購清單_dgv.Item("採購日期", e.RowIndex).Value.ToString
        If t(0) = "" Then
        Else
            日期1_dtp.Text = t(0)
            採購清單_dgv.Rows(e.RowIndex).Cells("採購日期").Value = Format(日期1_dtp.Value, "yyyy/MM/dd")
        End If
        t(1) = 採購清單_dgv.Item("預計進廠日", e.RowIndex).Value.ToString
        If t(1) = "" Then
        Else
            日期2_dtp.Text = t(1)
            採購清單_dgv.Rows(e.RowIndex).Cells("預計進廠日").Value = Format(日期2_dtp.Value, "yyyy/MM/dd")
        End If
    End Sub
    ''' <summary>
    ''' On every row paint, recolours all rows: approved rows white, the rest light yellow. It then
    ''' draws a blue line under a row whose supplier differs from the next row's supplier, which
    ''' marks where each supplier group ends.
    ''' </summary>
    Private Sub 採購清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 採購清單_dgv.RowPostPaint
        '已審核顏色
        Dim i As Integer
        For i = 0 To 採購清單_dgv.Rows.Count - 1
            If 採購清單_dgv.Rows.Item(i).Cells("已審核").Value = True Then
                採購清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
            Else
                採購清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
            End If
        Next

        'Create pen
        Dim p As New Pen(Color.Blue, 2)

        ' The last row has no next row to compare, so no line is drawn and the pen is disposed
        ' before leaving.
        If e.RowIndex = 採購清單_dgv.Rows.Count - 1 Then
            p.Dispose()
            Exit Sub
        End If

        If 採購清單_dgv.Item("供應商", e.RowIndex).Value.ToString <> 採購清單_dgv.Item("供應商", e.RowIndex + 1).Value.ToString Then

            ' The line starts just after the row header, runs along the row's bottom pixel, and
            ' ends at the visible column width minus the horizontal scroll offset, so it follows
            ' the scrolled content.
            Dim x As Integer = IIf(採購清單_dgv.RowHeadersVisible, 採購清單_dgv.RowHeadersWidth, 0)
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim xr As Integer = x + 採購清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 採購清單_dgv.HorizontalScrollingOffset

            e.Graphics.DrawLine(p, x, y, xr, y)
        Else

        End If
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the clicked purchase row into the detail fields. Totals are recomputed because the
    ''' supplier subtotal depends on 供應商_tb, which was just set. It then loads the drawing list for
    ''' the row's item number and the item's picture.
    ''' </summary>
    Private Sub 採購清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 採購清單_dgv.CellClick
        If e.RowIndex = -1 Then

        Else
            項次_tb.Text = 採購清單_dgv.Item(0, e.RowIndex).Value.ToString
            申請人_tb.Text = 採購清單_dgv.Item("申請人", e.RowIndex).Value.ToString
            版次_tb.Text = 採購清單_dgv.Item("訂製圖號", e.RowIndex).Value.ToString
            單號1_tb.Text = 採購清單_dgv.Item("銷售單號", e.RowIndex).Value.ToString
            料號_tb.Text = 採購清單_dgv.Item("料號", e.RowIndex).Value.ToString
            供應商_tb.Text = 採購清單_dgv.Item("供應商", e.RowIndex).Value.ToString
            Set_合記計算()
            PA15 = 採購清單_dgv.Item(0, e.RowIndex).Value.ToString
            Set_清單5()
            釋放圖片(物料圖1_pb) '清空
            PA1 = 採購清單_dgv.Rows(e.RowIndex).Cells("料號").Value
            SQL_物料檔案_是否有圖() '取得是否有圖片資訊

            ' Picture rows are read only when the item is flagged as having one. Each loop pass
            ' frees the previous image, so only the last row's picture remains.
            If dr.Read() Then
                If dr("是否有圖") = True Then '有圖片
                    PA = 採購清單_dgv.Rows(e.RowIndex).Cells("料號").Value
                    SQL_物料圖庫_圖片顯示()
                    '取得圖片存入物料圖1_pb
                    Do Until dr.Read = False
                        ' The MemoryStream is kept undisposed because an Image created with
                        ' Image.FromStream needs its stream open for as long as the image is in
                        ' use.
                        Dim ArrayBytes(-1) As Byte
                        ArrayBytes = dr("圖片")
                        Dim stream As New System.IO.MemoryStream(ArrayBytes)
                        '一筆一筆抓並顯示圖片在物料圖1_pb
                        釋放圖片(物料圖1_pb)
                        物料圖1_pb.Image = Image.FromStream(stream)
                    Loop
                    conn.Close()

                    物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom '強制縮放大小符合設定
                Else
                    物料圖1_pb.Image = Nothing '清空
                End If
            End If
            ' Closes conn on the paths where the picture branch did not close it.
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Loads the drawing image for the item in 項次_tb and the clicked version. 項次_tb is filled by a
    ''' click on the purchase grid, so a purchase row should be chosen first.
    ''' </summary>
    Private Sub 訂製圖檔_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 訂製圖檔_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            版次_tb.Text = 訂製圖檔_dgv.Rows.Item(e.RowIndex).Cells("版次").Value
            釋放圖片(物料圖2_pb) '清空
            PA15 = 項次_tb.Text
            PA16 = 版次_tb.Text
            SQL_採購控制表_訂製圖片()
            '取得圖片存入物料圖2_pb
            Do Until dr.Read = False
                Dim ArrayBytes(-1) As Byte
                ArrayBytes = dr("圖片")
                Dim stream As New System.IO.MemoryStream(ArrayBytes)
                '一筆一筆抓並顯示圖片在物料圖2_pb
                釋放圖片(物料圖2_pb)
                物料圖2_pb.Image = Image.FromStream(stream)
            Loop
            conn.Close()
            物料圖2_pb.SizeMode = PictureBoxSizeMode.Zoom '強制縮放大小符合設定
        End If
    End Sub

    ''' <summary>
    ''' Fills the entry fields from the clicked material row. The supplier code is the first four
    ''' characters of the item number. The requestable amount is stock minus unissued, for example
    ''' 50 − 12 = 38. Clicks are ignored during first load and on the header row.
    ''' </summary>
    Private Sub 物料清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料清單_dgv.CellClick
        If 首次開啟 = False Then
        ElseIf e.RowIndex = -1 Then
        Else
            料號_tb.Text = 物料清單_dgv.Item("料號", e.RowIndex).Value.ToString
            供應商編碼_tb.Text = Microsoft.VisualBasic.Left(物料清單_dgv.Item("料號", e.RowIndex).Value.ToString, 4)
            品名_tb.Text = 物料清單_dgv.Item("品名", e.RowIndex).Value.ToString
            最大庫存量_tb.Text = 物料清單_dgv.Item("最低庫存量", e.RowIndex).Value.ToString
            庫存量_tb.Text = Val(物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString)
            可申請_tb.Text = Val(物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString) - Val(物料清單_dgv.Item("未出庫", e.RowIndex).Value.ToString)

            釋放圖片(物料圖_pb) '清空
            PA1 = 料號_tb.Text
            SQL_物料檔案_是否有圖() '取得是否有圖片資訊

            If dr.Read() Then
                If dr("是否有圖") = True Then '有圖片
                    PA = 料號_tb.Text
                    SQL_物料圖庫_圖片顯示()
                    Do Until dr.Read = False
                        Dim ArrayBytes(-1) As Byte
                        ArrayBytes = dr("圖片")
                        Dim stream As New System.IO.MemoryStream(ArrayBytes)
                        '一筆一筆抓並顯示圖片在物料圖_pb
                        釋放圖片(物料圖_pb)
                        物料圖_pb.Image = Image.FromStream(stream)
                    Loop
                    conn.Close()

                    物料圖_pb.SizeMode = PictureBoxSizeMode.Zoom '強制縮放大小符合設定
                Else
                    物料圖_pb.Image = Nothing '清空
                End If
            End If
            conn.Close()

            指定倉庫_cb_下拉表單資料載入()
            指定倉庫_cb.Text = 物料清單_dgv.Item("倉名", e.RowIndex).Value.ToString

            ' Refreshes the per-warehouse stock grid for the newly selected item.
            Set_清單3()

            If 物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString = "" Then
                訂製狀態_cb_下拉表單資料載入()
                倉儲狀態_cb_下拉表單資料載入()
            Else
                倉儲狀態_cb.Text = 物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString
                訂製狀態_cb.Text = 物料清單_dgv.Item("訂製", e.RowIndex).Value.ToString
            End If

            採購單價_nud.Value = 0 '先把夾的的單價移除
            ' The purchase price is reset to 0 first. It is then filled from the sales-detail cost
            ' only when the row has a status, 訂製編碼_cb reads "MA0001", and a cost row is found for
            ' the item.
            If 物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString = "" Then
                訂製狀態_cb_下拉表單資料載入()
                倉儲狀態_cb_下拉表單資料載入()
            Else
                '先開始讀
                倉儲狀態_cb.Text = 物料清單_dgv.Item("狀態", e.RowIndex).Value.ToString
                訂製狀態_cb.Text = 物料清單_dgv.Item("訂製", e.RowIndex).Value.ToString
                '讀completebox的值
                If 訂製編碼_cb.Text = "MA0001" Then '設成*全
                    PA12 = 料號_tb.Text
                    SQL_銷售明細表_成本讀取()
                    If dr.Read() Then
                        採購單價_nud.Value = dr("成本")
                    Else
                        採購單價_nud.Value = 0 '先把夾的的單價移除
                    End If
                    conn.Close()
                Else
                    採購單價_nud.Value = 0 '先把夾的的單價移除
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches the image from the box before disposing it, so the box never paints a disposed
    ''' image and the old image's resources are freed at once.
    ''' </summary>
    Private Sub 釋放圖片(pb As PictureBox)
        Dim old As Image = pb.Image
        pb.Image = Nothing
        If old IsNot Nothing Then old.Dispose()
    End Sub

End Class
