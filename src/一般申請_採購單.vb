' Runs a purchase-order form: it fills lookup combos and grids from SQL helpers, keeps a running
' purchase total, and shows item pictures stored in the database. Every helper is used the same
' way. Parameters go into shared fields such as PA, PA1, PA3, PA15 and PA20, then the helper is
' called, then the shared reader dr is drained, then the shared connection conn is closed before
' the next query. Grid clicks copy the chosen row into detail fields. Grid edits recompute amounts
' and resolve status codes. The 首次開啟 flag keeps resize and item-click handlers idle until Load has
' finished.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.IO
Partial Public Class 一般申請_採購單
    Inherits Form

    ''' <summary>
    ''' Turns the 地區1_cb region text into a code in PA3, then fills the supplier short-name and
    ''' supplier-number combos. Any unlisted region text leaves PA3 as an empty string. Both combos
    ''' are filled from the same row at the same index. 供應商1_cb and 供應商編碼1_cb rely on this when they
    ''' copy each other's SelectedIndex.
    ''' </summary>
    Private Sub 供應商1_下拉表單資料載入()
        BL1 = False
        PA3 = ""
        PA4 = ""
        '訂單介面可能會重新選擇廠區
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

        ' The query must run after PA3 is set, because this call is what leaves dr positioned on
        ' the matching rows.
        SQL_盤盈盤損申請_供應商_下拉清單()
        供應商1_cb.Items.Clear()
        供應商編碼1_cb.Items.Clear()
        Do While dr.Read() '讀取資料
            供應商1_cb.Items.Add(dr("簡稱"))
            供應商編碼1_cb.Items.Add(dr("編號"))
        Loop
        ' Closing here frees the shared connection, so the next helper can use it.
        conn.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds every row's 金額 as 數量 × 成本. It also computes two totals: all rows, and only the rows
    ''' whose 供應商 matches 供應商_tb. For example, take rows 2×150 (supplier A) and 1×1200 (supplier B)
    ''' with 供應商_tb = A. The total becomes "1,500" and the supplier subtotal becomes "300".
    ''' </summary>
    Private Sub Set_合記計算()


        採購金額_tb.Text = "0"
        採購金額1_tb.Text = "0"

        ' The totals are reset to "0" above because each one is accumulated through Val on its own
        ' text. Val would read the formatted "1,500" from a previous run as 1.
        For i As Integer = 0 To 採購清單_dgv.Rows.Count - 1 Step 1
            採購清單_dgv.Item("金額", i).Value = 採購清單_dgv.Item("數量", i).Value * 採購清單_dgv.Item("成本", i).Value
            採購金額_tb.Text = Val(採購金額_tb.Text) + 採購清單_dgv.Item("金額", i).Value

            ' The supplier comparison is on plain string values, so it is case- and
            ' space-sensitive.
            If 供應商_tb.Text = 採購清單_dgv.Item("供應商", i).Value.ToString Then

                採購金額1_tb.Text = Val(採購金額1_tb.Text) + 採購清單_dgv.Item("金額", i).Value


            End If

        Next
        採購金額_tb.Text = Format(Val(採購金額_tb.Text), "#,##0")

        採購金額1_tb.Text = Format(Val(採購金額1_tb.Text), "#,##0")
    End Sub
    ''' <summary>
    ''' Both salesperson combos get the same list.
    ''' </summary>
    Private Sub 業務_cb_下拉表單資料載入()
        'SQL連線
        SQL_業務編號_下拉清單()
        '清除下拉選單原有資料
        業務_cb.Items.Clear()
        業務1_cb.Items.Clear()

        Do While dr.Read() '讀取資料
            '將資料新增到下拉選單
            業務_cb.Items.Add(dr("業務號"))
            業務1_cb.Items.Add(dr("業務號"))
        Loop
        conn.Close()

    End Sub
    ''' <summary>
    ''' Status names and status codes are filled in parallel, so each name sits at the same index as
    ''' its code.
    ''' </summary>
    Private Sub 倉儲狀態_cb_下拉表單資料載入()
        'SQL連線
        SQL_倉儲狀態_下拉清單()
        '清除下拉選單原有資料
        倉儲狀態_cb.Items.Clear()
        儲態編號_cb.Items.Clear()
        Do While dr.Read() '讀取資料
            '將資料新增到下拉選單
            倉儲狀態_cb.Items.Add(dr("狀態"))
            儲態編號_cb.Items.Add(dr("編碼"))
        Loop
        conn.Close()


    End Sub
    ''' <summary>
    ''' The same parallel name/code filling is used for the 訂製 combos.
    ''' </summary>
    Private Sub 訂製狀態_cb_下拉表單資料載入()
        'SQL連線
        SQL_訂製狀態_下拉清單()
        '清除下拉選單原有資料
        訂製狀態_cb.Items.Clear()
        訂製編碼_cb.Items.Clear()
        Do While dr.Read() '讀取資料
            '將資料新增到下拉選單
            訂製狀態_cb.Items.Add(dr("訂製"))
            訂製編碼_cb.Items.Add(dr("編碼"))
        Loop
        conn.Close()


    End Sub
    ''' <summary>
    ''' Lists every warehouse when 需要全部庫存區域清單_ch is checked or no part number is set. Otherwise it
    ''' lists only the warehouses the filtered query returns for the part in PA20.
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
        Do While dr.Read() '讀取資料
            '將資料新增到下拉選單
            指定倉庫_cb.Items.Add(dr("倉名"))
        Loop
        conn.Close()

        ' When the filtered query returns no rows, the full list is loaded instead, so the combo
        ' is not left empty for a part with no matches.
        If 指定倉庫_cb.Items.Count = 0 Then
            SQL_倉名_下拉清單()
            Do While dr.Read() '讀取資料
                '將資料新增到下拉選單
                指定倉庫_cb.Items.Add(dr("倉名"))
            Loop
            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' The dropdowns load first, then the grids, then the layout. 首次開啟 stays False during the grid
    ''' and layout work.
    ''' </summary>
    Private Sub 一般申請_採購單_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS '顯示在MDI父視窗裡面
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        料號_tb.Enabled = False
        中間距_ch.Checked = True

        指定倉庫_cb_下拉表單資料載入()
        訂製狀態_cb_下拉表單資料載入()
        倉儲狀態_cb_下拉表單資料載入()
        業務_cb_下拉表單資料載入()

        Set_清單4()
        首次開啟 = False
        ' 首次開啟 was cleared just above. While these grids fill and the layout below changes size,
        ' SizeChanged and 物料清單_dgv_CellClick return without acting. The flag is set True at the
        ' end of Load.
        Set_清單()
        Set_清單1()
        ' The browser points at the folder Target + AA(1) + "/". New Uri throws unless this string
        ' forms an absolute URI.
        Target1 = Target + AA(1) + "/"
        FTP資料夾_wb.Url = New Uri(Target1)
        ' The layout is chosen from the MDI parent's size, not from this form. Both dimensions
        ' above 1440×900 give font 9 with all optional columns shown. Both at or below give font
        ' 7.6 with them hidden. A mixed size such as 1600×800 matches neither branch and keeps the
        ' current settings.
        If YD_ERP_SYS.Size.Width > 1440 And YD_ERP_SYS.Size.Height > 900 Then

            字體_NUD.Value = 9

            狀態列_ch.Checked = True
            銷售單號_ch.Checked = True
            成本與總額_ch.Checked = True
            供應商資料_ch.Checked = True
            申請人與申請日期_ch.Checked = True

            Set_銷售單號隱藏()
            Set_成本與金額隱藏()
            Set_狀態列隱藏()
            Set_供應商抬頭隱藏()
            Set_申請人抬頭隱藏()

        ElseIf YD_ERP_SYS.Size.Width <= 1440 And YD_ERP_SYS.Size.Height <= 900 Then
            字體_NUD.Value = 7.6D

            狀態列_ch.Checked = False
            銷售單號_ch.Checked = False
            成本與總額_ch.Checked = False
            供應商資料_ch.Checked = False
            申請人與申請日期_ch.Checked = False


            Set_銷售單號隱藏()
            Set_成本與金額隱藏()
            Set_狀態列隱藏()
            Set_供應商抬頭隱藏()
            Set_申請人抬頭隱藏()
        End If

        首次開啟 = True

    End Sub

    ''' <summary>
    ''' Re-applies the same parent-size layout as Load on every resize after Load. The item picture
    ''' 物料圖1_pb is shown only while this form is wider than 1220.
    ''' </summary>
    Private Sub 一般申請_採購單_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If 首次開啟 = True Then
            If Me.Size.Width > 1220 Then
                物料圖1_pb.Visible = True
            Else
                物料圖1_pb.Visible = False
            End If
            If YD_ERP_SYS.Size.Width > 1440 And YD_ERP_SYS.Size.Height > 900 Then

                字體_NUD.Value = 9

                狀態列_ch.Checked = True
                銷售單號_ch.Checked = True
                成本與總額_ch.Checked = True
                供應商資料_ch.Checked = True
                申請人與申請日期_ch.Checked = True

                Set_銷售單號隱藏()
                Set_成本與金額隱藏()
                Set_狀態列隱藏()
                Set_供應商抬頭隱藏()
                Set_申請人抬頭隱藏()

            ElseIf YD_ERP_SYS.Size.Width <= 1440 And YD_ERP_SYS.Size.Height <= 900 Then
                字體_NUD.Value = 7.6D

                狀態列_ch.Checked = False
                銷售單號_ch.Checked = False
                成本與總額_ch.Checked = False
                供應商資料_ch.Checked = False
                申請人與申請日期_ch.Checked = False
                Set_銷售單號隱藏()
                Set_成本與金額隱藏()
                Set_狀態列隱藏()
                Set_供應商抬頭隱藏()
                Set_申請人抬頭隱藏()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Header clicks (RowIndex -1) are ignored. A data-row click copies that row's warehouse name
    ''' into 指定倉庫_cb.
    ''' </summary>
    Private Sub 區域庫存_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 區域庫存_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            指定倉庫_cb.Text = CStr(區域庫存_dgv.Rows(e.RowIndex).Cells("倉名").Value)
        End If

    End Sub

    ''' <summary>
    ''' After any edit, totals are recomputed and three display values in the edited row are turned
    ''' into codes by lookup.
    ''' </summary>
    Private Sub 採購清單_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 採購清單_dgv.CellEndEdit

        Set_合記計算()

        ' Columns 8, 11 and 14 are read by position, so reordering the grid's columns changes
        ' which value each lookup receives.
        PA20 = 採購清單_dgv(8, e.RowIndex).Value
        SQL_銷售明細_改倉名()
        ' When no row matches, the code cell keeps its old value.
        If dr.Read Then
            採購清單_dgv.Item("倉儲狀態", e.RowIndex).Value = dr("倉名編號")
        End If

        PA19 = 採購清單_dgv(11, e.RowIndex).Value
        SQL_銷售明細_改物料訂製狀態()
        If dr.Read Then
            採購清單_dgv.Item("訂製狀態", e.RowIndex).Value = dr("編碼")
        End If

        PA18 = 採購清單_dgv(14, e.RowIndex).Value
        SQL_銷售明細_倉儲狀態()
        If dr.Read() Then
            採購清單_dgv.Item("物料狀態", e.RowIndex).Value = dr("編碼")
        End If
        ' A single Close follows all three lookups, which share dr and conn.
        conn.Close()

        '所選採購日期
        Dim S(1) As String
        ' Setting the picker's Text parses the cell, so only a date is set and written back as
        ' yyyy/MM/dd with zero padding; other text stays in the cell as typed.
        S(0) = 採購清單_dgv.Item("採購日期", e.RowIndex).Value.ToString

        If S(0) = "" Then
        ElseIf IsDate(S(0)) Then
            日期1_dtp.Text = S(0)
            採購清單_dgv.Rows(e.RowIndex).Cells("採購日期").Value = Format(日期1_dtp.Value, "yyyy/MM/dd")
        End If

        ' 預計進廠日 is normalised the same way through 日期2_dtp.
        S(1) = 採購清單_dgv.Item("預計進廠日", e.RowIndex).Value.ToString

        If S(1) = "" Then
        ElseIf IsDate(S(1)) Then
            日期2_dtp.Text = S(1)
            採購清單_dgv.Rows(e.RowIndex).Cells("預計進廠日").Value = Format(日期2_dtp.Value, "yyyy/MM/dd")
        End If

    End Sub

    ''' <summary>
    ''' Each row paint recolours every row. Audited rows (已審核 True) turn white and the rest light
    ''' yellow. The handler then draws a 2-pixel blue line under a row when the next row has a
    ''' different 供應商. This marks supplier groups only when rows are ordered by supplier.
    ''' </summary>
    Private Sub 採購清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 採購清單_dgv.RowPostPaint

        For i As Integer = 0 To 採購清單_dgv.Rows.Count - 1 Step 1
            If 採購清單_dgv.Rows(i).Cells("已審核").Value = True Then
                採購清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
            Else
                採購清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow

            End If
        Next

        Using myPen As Pen = New Pen(Drawing.Color.Blue, 2)

        ' The last row has no following row to compare with, so it gets no line.
        If e.RowIndex = 採購清單_dgv.Rows.Count - 1 Then
            Return
        Else
            If 採購清單_dgv.Item("供應商", e.RowIndex).Value.ToString <> 採購清單_dgv.Item("供應商", e.RowIndex + 1).Value.ToString Then

                ' The line runs from the end of the row headers to the right edge of the visible
                ' columns, shifted left by the horizontal scroll. y is the row's bottom pixel. For
                ' example, Top 100 and Height 22 give y 121.
                Dim rowHeaderWidth As Integer = CType(IIf(採購清單_dgv.RowHeadersVisible, 採購清單_dgv.RowHeadersWidth, 0), Integer)
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x As Integer = rowHeaderWidth + 採購清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 採購清單_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(myPen, rowHeaderWidth, y, x, y)

            Else
            End If
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Copies the row into the detail fields and recomputes the totals. It then loads the list
    ''' keyed by this row's item number and shows the part's picture, or a placeholder picture when
    ''' none is stored.
    ''' </summary>
    Private Sub 採購清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 採購清單_dgv.CellClick

        If e.RowIndex = -1 Then
            '標題行
        Else
            項次_tb.Text = 採購清單_dgv.Item(0, e.RowIndex).Value.ToString
            申請人_tb.Text = 採購清單_dgv.Item("申請人", e.RowIndex).Value.ToString

            版次_tb.Text = 採購清單_dgv.Item("訂製圖號", e.RowIndex).Value.ToString
            單號1_tb.Text = 採購清單_dgv.Item("銷售單號", e.RowIndex).Value.ToString
            料號_tb.Text = 採購清單_dgv.Item("料號", e.RowIndex).Value.ToString
            供應商_tb.Text = 採購清單_dgv.Item("供應商", e.RowIndex).Value.ToString
            ' This runs after 供應商_tb is set, so 採購金額1_tb sums the supplier of the clicked row.
            Set_合記計算()

            PA15 = 採購清單_dgv.Item(0, e.RowIndex).Value.ToString
            Set_清單5()

            ' The old image is disposed before it is replaced, which releases its GDI+ resources.
            If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
            物料圖1_pb.Image = Nothing

            PA1 = 採購清單_dgv.Rows(e.RowIndex).Cells("料號").Value
            SQL_物料檔案_是否有圖()
            If dr.Read() Then
                ' The picture query reuses dr, so the outer reader is not read again after this
                ' point. If several picture rows come back, each replaces the last and the final
                ' one stays shown.
                If dr("是否有圖") = True Then
                    物料圖1_pb.BackgroundImage = Nothing

                    PA = 採購清單_dgv.Rows(e.RowIndex).Cells("料號").Value
                    SQL_物料圖庫_圖片顯示()

                    ' 從SQL物料資料庫後檯抓出圖片
                    Do While dr.Read()
                        Dim rawData(-1) As Byte
                        ' 把資料庫的檔案，全部抓出來，放到byte()的變數裡
                        Dim Reading As Byte() = DirectCast(dr("圖片"), Byte())
                        ' 將檔案放到記憶體串流
                        Dim streams As New MemoryStream(Reading)
                        ' 將記憶體串流的資料，放到picturebox
                        If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
                        物料圖1_pb.Image = Image.FromStream(streams)
                    Loop
                    conn.Close()
                    物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom

                Else
                    物料圖1_pb.BackgroundImage = My.Resources.底圖1
                    物料圖1_pb.BackgroundImageLayout = ImageLayout.Stretch
                    物料圖1_pb.Image = Nothing

                End If
            End If
            ' Reached on every path, including the case where the 是否有圖 query returned no row.
            conn.Close()

        End If
    End Sub

    ''' <summary>
    ''' Fetches the custom-drawing picture for the item in 項次_tb and the clicked version. 項次_tb is
    ''' filled by a click on 採購清單_dgv, so that row sets which item is looked up. When no picture row
    ''' returns, the box stays empty.
    ''' </summary>
    Private Sub 訂製圖檔_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 訂製圖檔_dgv.CellClick

        If e.RowIndex = -1 Then
            '標題行
        Else
            版次_tb.Text = CStr(訂製圖檔_dgv.Rows(e.RowIndex).Cells("版次").Value)
            If 物料圖2_pb.Image IsNot Nothing Then 物料圖2_pb.Image.Dispose()
            物料圖2_pb.Image = Nothing
            PA15 = 項次_tb.Text
            PA16 = 版次_tb.Text
            SQL_採購控制表_訂製圖片()

            ' 從SQL物料資料庫後檯抓出圖片
            Do While dr.Read()
                Dim rawData(-1) As Byte
                ' 把資料庫的檔案，全部抓出來，放到byte()的變數裡
                Dim Reading As Byte() = DirectCast(dr("圖片"), Byte())
                ' 將檔案放到記憶體串流
                Dim streams As New MemoryStream(Reading)
                ' 將記憶體串流的資料，放到picturebox
                If 物料圖2_pb.Image IsNot Nothing Then 物料圖2_pb.Image.Dispose()
                物料圖2_pb.Image = Image.FromStream(streams)
            Loop
            conn.Close()

            物料圖2_pb.SizeMode = PictureBoxSizeMode.Zoom

        End If

    End Sub

    ''' <summary>
    ''' Ignored until Load has finished. A click fills the item fields, shows the part's picture,
    ''' and then reloads the warehouse and status lists for the newly selected part.
    ''' </summary>
    Private Sub 物料清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料清單_dgv.CellClick
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then
                '標題行
            Else
                料號_tb.Text = 物料清單_dgv.Item("料號", e.RowIndex).Value.ToString
                供應商編碼_tb.Text = 物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString
                品名_tb.Text = 物料清單_dgv.Item("品名", e.RowIndex).Value.ToString
                最大庫存量_tb.Text = 物料清單_dgv.Item("最低庫存量", e.RowIndex).Value.ToString
                庫存量_tb.Text = Val(物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString)

                供應商編碼_cb.Text = Microsoft.VisualBasic.Left(物料清單_dgv.Item("料號", e.RowIndex).Value.ToString, 4)

                可申請_tb.Text = Val(物料清單_dgv.Item("庫存", e.RowIndex).Value.ToString) - Val(物料清單_dgv.Item("未出庫", e.RowIndex).Value.ToString)

                ' 可申請 above is 庫存 minus 未出庫 through Val, so blanks count as 0. For example, 50 −
                ' 12 gives 38. 供應商編碼_cb takes the first four characters of the part number.
                If 物料圖_pb.Image IsNot Nothing Then 物料圖_pb.Image.Dispose()
                物料圖_pb.Image = Nothing

                PA1 = 料號_tb.Text
                SQL_物料檔案_是否有圖()
                If dr.Read() Then


                    If dr("是否有圖") = True Then
                        物料圖_pb.BackgroundImage = Nothing

                        PA = 料號_tb.Text
                        SQL_物料圖庫_圖片顯示()

                        ' 從SQL物料資料庫後檯抓出圖片
                        Do While dr.Read()
                            Dim rawData(-1) As Byte
                            ' 把資料庫的檔案，全部抓出來，放到byte()的變數裡
                            Dim Reading As Byte() = DirectCast(dr("圖片"), Byte())
                            ' 將檔案放到記憶體串流
                            Dim streams As New MemoryStream(Reading)
                            ' 將記憶體串流的資料，放到picturebox
                            If 物料圖_pb.Image IsNot Nothing Then 物料圖_pb.Image.Dispose()
                            物料圖_pb.Image = Image.FromStream(streams)
                        Loop
                        conn.Close()
                        物料圖_pb.SizeMode = PictureBoxSizeMode.Zoom

                    Else
                        物料圖_pb.BackgroundImage = My.Resources.底圖1
                        物料圖_pb.BackgroundImageLayout = ImageLayout.Stretch
                        物料圖_pb.Image = Nothing

                    End If
                End If
                ' 料號_tb has already been set, so the warehouse reload that follows filters on this
                ' part.
                conn.Close()
                指定倉庫_cb_下拉表單資料載入()
                Set_清單3()
                訂製狀態_cb_下拉表單資料載入()
                倉儲狀態_cb_下拉表單資料載入()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the clicked sales-detail row into the edit fields. CDec throws on blank or
    ''' non-numeric 數量 and 成本 text. A NumericUpDown throws if the value falls outside its
    ''' Minimum–Maximum range.
    ''' </summary>
    Private Sub 銷售明細_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售明細_dgv.CellClick
        If e.RowIndex = -1 Then
            '標題行
        Else


            單號_tb.Text = 銷售明細_dgv.Item("單號", e.RowIndex).Value.ToString

            供應商編碼_cb.Text = Microsoft.VisualBasic.Left(銷售明細_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString, 4)

            料號_tb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString

            儲態編號1_cb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("物料狀態").Value.ToString
            訂製編碼1_cb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("訂製狀態").Value.ToString
            倉庫編號1_tb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("倉儲狀態").Value.ToString
            備註1_tb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("備註").Value.ToString
            採購數量1_nud.Value = CDec(銷售明細_dgv.Rows(e.RowIndex).Cells("數量").Value.ToString)
            採購單價1_nud.Value = CDec(銷售明細_dgv.Rows(e.RowIndex).Cells("成本").Value.ToString)
            流水號_tb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString
            儲態編號2_cb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("狀態").Value.ToString
            倉庫編號2_tb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("倉名").Value.ToString
            訂製編碼2_cb.Text = 銷售明細_dgv.Rows(e.RowIndex).Cells("訂製").Value.ToString


        End If
    End Sub

    ''' <summary>
    ''' Draws the same supplier separator as 採購清單_dgv, but without the row recolouring.
    ''' </summary>
    Private Sub 物料清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 物料清單_dgv.RowPostPaint

        Using myPen As Pen = New Pen(Drawing.Color.Blue, 2)

        If e.RowIndex = 物料清單_dgv.Rows.Count - 1 Then
            Return
        Else
            If 物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString <> 物料清單_dgv.Item("供應商", e.RowIndex + 1).Value.ToString Then

                Dim rowHeaderWidth As Integer = CType(IIf(物料清單_dgv.RowHeadersVisible, 物料清單_dgv.RowHeadersWidth, 0), Integer)
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim x As Integer = rowHeaderWidth + 物料清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 物料清單_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(myPen, rowHeaderWidth, y, x, y)

            Else
            End If
        End If
        End Using
    End Sub


    ''' <summary>
    ''' Runs as soon as a drag enters, not on drop. When the drag carries files, it takes the last
    ''' path and keeps only its file name. Data that is not a file still has the text box's existing
    ''' value processed.
    ''' </summary>
    Private Sub 檔案名稱_tb_DragEnter(sender As Object, e As DragEventArgs) Handles 檔案名稱_tb.DragEnter
        Dim i As Integer
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then '取出屬性為 FileDrop 
            Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
            檔案名稱_tb.Text = files(files.Length - 1)
            e.Effect = DragDropEffects.Copy '允許放下

        End If
        i = 0
        檔名讀取_tb.Text = 檔案名稱_tb.Text

        If 檔案名稱_tb.Text = "" Then
        Else
            ' Characters are removed from the end, with i counting them, until a backslash is
            ' found. The last i characters of the full path are then kept. For example, C:\a\b.txt
            ' drops five characters and keeps b.txt. A text with no backslash clears both boxes.
            ' Setting r to 9999 ends the loop at Next.
            For r As Integer = 0 To 9999

                Dim Z As Integer = Len(檔名讀取_tb.Text)
                Dim X As String = Microsoft.VisualBasic.Right(檔名讀取_tb.Text, 1)

                If X <> "\" Then
                    Z = Z - 1
                    i = i + 1

                    If Z = 0 Then
                        檔名讀取_tb.Text = ""
                        檔案名稱_tb.Text = ""
                        r = 9999
                    Else
                        檔名讀取_tb.Text = Microsoft.VisualBasic.Left(檔名讀取_tb.Text, Z)
                    End If

                Else
                    檔名讀取_tb.Text = Microsoft.VisualBasic.Right(檔案名稱_tb.Text, i)
                    檔案名稱_tb.Text = 檔名讀取_tb.Text
                    r = 9999
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' A new salesperson choice re-runs the second list.
    ''' </summary>
    Private Sub 業務1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務1_cb.SelectedIndexChanged
        Set_清單1()
    End Sub

    ''' <summary>
    ''' With both the region and the keyword blank, the supplier combos are cleared and the list
    ''' reloads. With only the region blank, the keyword and combos are cleared. When a region is
    ''' chosen, the keyword is cleared and the suppliers for that region are loaded.
    ''' </summary>
    Private Sub 地區_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 地區_cb.SelectedIndexChanged

        If 地區_cb.Text = "" And 查詢_tb.Text = "" Then
            '如果地區、關鍵字查詢都是空白時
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
    ''' Same three cases for the second region, keyword and supplier set.
    ''' </summary>
    Private Sub 地區1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 地區1_cb.SelectedIndexChanged
        If 地區1_cb.Text = "" And 查詢1_tb.Text = "" Then
            供應商1_cb.Items.Clear()
            供應商編碼1_cb.Items.Clear()
            Set_清單1()
        ElseIf 地區1_cb.Text = "" Then
            查詢1_tb.Text = ""
            供應商1_cb.Items.Clear()
            供應商編碼1_cb.Items.Clear()
        ElseIf 地區1_cb.Text <> "" Then
            查詢1_tb.Text = ""
            供應商1_下拉表單資料載入()
        End If
    End Sub

    ''' <summary>
    ''' Syncs the number combo only when a region is chosen. The keyword search clears the combos,
    ''' so there is no parallel list to match.
    ''' </summary>
    Private Sub 供應商_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        If 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商編碼_cb.SelectedIndex = 供應商_cb.SelectedIndex
        End If
    End Sub

    Private Sub 供應商1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商1_cb.SelectedIndexChanged
        If 地區1_cb.Text <> "" Then
            查詢1_tb.Text = ""
            供應商編碼1_cb.SelectedIndex = 供應商1_cb.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The name and number handlers set each other's index. An index that is already selected
    ''' raises no further event, so syncing stops after one round before the list refreshes on the
    ''' chosen supplier.
    ''' </summary>
    Private Sub 供應商編碼_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編碼_cb.SelectedIndexChanged
        If 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商_cb.SelectedIndex = 供應商編碼_cb.SelectedIndex
            供應商編碼_tb.Text = 供應商編碼_cb.Text
            Set_清單()
        End If
    End Sub

    ''' <summary>
    ''' Same sync for the second supplier pair, which then refreshes the second list.
    ''' </summary>
    Private Sub 供應商編碼1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編碼1_cb.SelectedIndexChanged
        If 地區1_cb.Text <> "" Then
            查詢1_tb.Text = ""
            供應商1_cb.SelectedIndex = 供應商編碼1_cb.SelectedIndex
            供應商編碼1_tb.Text = 供應商編碼1_cb.Text
            Set_清單1()
        End If
    End Sub

    ''' <summary>
    ''' Enter runs a keyword search. The supplier combos are cleared and PA is set before Set_清單
    ''' runs, then the region is blanked.
    ''' </summary>
    Private Sub 查詢_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 查詢_tb.KeyPress
        If e.KeyChar = ChrW(13) Then
            供應商_cb.Items.Clear()
            供應商編碼_cb.Items.Clear()
            PA = 查詢_tb.Text
            Set_清單()
            地區_cb.Text = ""
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same as the first search, but it also raises 關鍵字 before the second list is refreshed.
    ''' </summary>
    Private Sub 查詢1_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 查詢1_tb.KeyPress
        If e.KeyChar = ChrW(13) Then
            供應商1_cb.Items.Clear()
            供應商編碼1_cb.Items.Clear()
            關鍵字 = True
            PA = 查詢1_tb.Text
            Set_清單1()
            地區1_cb.Text = ""
        Else
        End If
    End Sub

    ''' <summary>
    ''' Resets only the first search's keyword and region.
    ''' </summary>
    Private Sub 清空_bt_Click(sender As Object, e As EventArgs) Handles 清空_bt.Click
        查詢_tb.Text = ""
        地區_cb.Text = ""
    End Sub

    ''' <summary>
    ''' Also clears the salesperson combo for the second search.
    ''' </summary>
    Private Sub 清空1_bt_Click(sender As Object, e As EventArgs) Handles 清空1_bt.Click
        業務1_cb.Text = ""
        查詢1_tb.Text = ""
        地區1_cb.Text = ""
    End Sub
End Class
