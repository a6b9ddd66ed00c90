' Shows a supplier payables screen that switches between three grids: purchase details,
' per-supplier payables, and a remarks report. The lists reload through Set_清單4, Set_清單1 and
' Set_清單2, in that order, whenever the date range moves or the user asks for a reload. Editing the
' supplier grid recalculates every row's deductions and company/personal split and rolls them into
' the totals grid by due date. Data access goes through SQL_ helpers that share the conn
' connection and dr reader: a PA-named field is set first, the helper is called, then dr is read
' and conn closed. The three MouseUp handlers share the 已超出 flag and all write their selection sum
' to a status label on YD_ERP_SYS.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Excel
Imports System.IO

Partial Public Class 採購應付帳款
    Inherits Form

    ''' <summary>
    ''' Fills the two sub-account combo boxes in step, one row at a time, so index i of the name
    ''' list (第二階) and index i of the number list (編號) come from the same result row. The connection
    ''' is closed first so the query helper starts from a closed connection.
    ''' </summary>
    Private Sub ComboBox3下拉表單資料載入()
        conn.Close()
        副會科_cb.Items.Clear()
        副會科編號_cb.Items.Clear()
        副會科_cb.Text = ""
        副會科編號_cb.Text = ""
        ' The helper leaves its rows in dr. The loop reads until the reader is exhausted, and the
        ' connection is closed afterwards.
        SQL_採購應付帳款_查詢最左邊公帳控制表會計科目()
        Do While (dr.Read())
            副會科_cb.Items.Add(dr.Item("第二階"))
            副會科編號_cb.Items.Add(dr.Item("編號"))
        Loop
        conn.Close()
    End Sub
#Region "副程式"
    Private Sub 採購應付帳款_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = YD_ERP_SYS
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        Panel1.SendToBack()
        小間距_ch.Checked = True
        採購清單_dgv.Visible = False
        供應商_dgv.Visible = False
        外埔報表_dgv.Visible = False
        應負帳款退回_bt.Enabled = False
        供應商1_dgv.Visible = True
        應負帳款退回_bt.Text = "應付帳款退回"
        提示_lb.Text = "目前呈現表單為應付帳款，若要退回採購明細資料請點選下方採購明細"
        首次 = True
        日期格式()
        副會科_cb.Items.Clear()
        副會科編號_cb.Items.Clear()
        副會科_cb.Text = ""
        副會科編號_cb.Text = ""
        主會科_cb.Items.Clear()
        主會科編號_cb.Items.Clear()
        主會科_cb.Text = ""
        主會科編號_cb.Text = ""
        子會科編號_cb.Visible = False
        ' The account combos must be filled before the SelectedIndex lines that follow. 副會科 needs
        ' at least two items and 子會科 at least six, or setting the index throws
        ' ArgumentOutOfRangeException. Each name combo and its number combo get the same index, so
        ' they stay paired.
        ComboBox2下拉表單資料載入()
        幣別_cb.SelectedIndex = 0
        主會科_cb.SelectedIndex = 0
        副會科_cb.SelectedIndex = 1
        子會科_cb.SelectedIndex = 5
        主會科編號_cb.SelectedIndex = 0
        副會科編號_cb.SelectedIndex = 1
        首次開啟 = True
        日期_dtp.Value = 結束日期_dtp.Value
        ' Same reload order as the month buttons and the reload button.
        Set_清單4()
        Set_清單1()
        Set_清單2()
        ' Layout depends on the parent window, not this form. Both sides above 1440×900 give font
        ' 9 with remarks and dates shown. Both at or below give 7.6 with them hidden. A mixed size
        ' such as 1600 wide by 900 high matches neither branch, so font and check boxes keep their
        ' current state. The check boxes are set before the two hide routines run.
        If YD_ERP_SYS.Size.Width > 1440 And YD_ERP_SYS.Size.Height > 900 Then
            字體_NUD.Value = 9
            備註_ch.Checked = True
            申請與採購日期_ch.Checked = True
            Set_申請與採購日期隱藏()
            Set_銷售單號隱藏()
        ElseIf YD_ERP_SYS.Size.Width <= 1440 And YD_ERP_SYS.Size.Height <= 900 Then
            字體_NUD.Value = 7.6
            備註_ch.Checked = False
            申請與採購日期_ch.Checked = False
            Set_申請與採購日期隱藏()
            Set_銷售單號隱藏()
        End If
    End Sub
#End Region

    Private Sub 採購應付帳款_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' 首次開啟 is only set near the end of Load, after WindowState is maximised, so size changes
        ' raised before that point skip this re-layout.
        If 首次開啟 = True Then
            If YD_ERP_SYS.Size.Width > 1440 And YD_ERP_SYS.Size.Height > 900 Then
                字體_NUD.Value = 9
                備註_ch.Checked = True
                申請與採購日期_ch.Checked = True
                Set_申請與採購日期隱藏()
                Set_銷售單號隱藏()
            ElseIf YD_ERP_SYS.Size.Width <= 1440 And YD_ERP_SYS.Size.Height <= 900 Then
                字體_NUD.Value = 7.6
                備註_ch.Checked = False
                申請與採購日期_ch.Checked = False
                Set_申請與採購日期隱藏()
                Set_銷售單號隱藏()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums the selected cells when the first selected cell lies in column 1 or 2. Only
    ''' SelectedCells(0)'s column is tested. Example: two cells holding 1200 and 300 show "合計 :
    ''' 1,500". If a drag starts in another column, 已超出 latches and the label shows 0 until the
    ''' selection shrinks back to a single cell.
    ''' </summary>
    Private Sub 合計_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 合計_dgv.MouseUp
        Dim sum As Double
        sum = 0
        ' A single-cell selection starts a new selection, so it clears the latch.
        If 合計_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If
        If 合計_dgv.SelectedCells.Count > 0 Then
            If 合計_dgv.SelectedCells.Item(0).ColumnIndex = 1 Or 合計_dgv.SelectedCells.Item(0).ColumnIndex = 2 Then
                If 已超出 = False Then
                    For i = 0 To 合計_dgv.SelectedCells.Count - 1 Step +1
                        sum = sum + Val(合計_dgv.Rows(合計_dgv.SelectedCells.Item(i).RowIndex).Cells(合計_dgv.SelectedCells.Item(i).ColumnIndex).Value())
                    Next
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(sum, "#,##0")
                Else
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            Else
                已超出 = True
                YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same selection-sum pattern as the totals grid, allowing columns 2, 5, 8, 10, 15 and 16.
    ''' </summary>
    Private Sub 供應商1_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 供應商1_dgv.MouseUp
        Dim sum As Double
        sum = 0
        If 供應商1_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If
        If 供應商1_dgv.SelectedCells.Count > 0 Then
            If 供應商1_dgv.SelectedCells.Item(0).ColumnIndex = 2 Or 供應商1_dgv.SelectedCells.Item(0).ColumnIndex = 5 Or 供應商1_dgv.SelectedCells.Item(0).ColumnIndex = 8 Or 供應商1_dgv.SelectedCells.Item(0).ColumnIndex = 10 Or 供應商1_dgv.SelectedCells.Item(0).ColumnIndex = 15 Or 供應商1_dgv.SelectedCells.Item(0).ColumnIndex = 16 Then
                If 已超出 = False Then
                    For i = 0 To 供應商1_dgv.SelectedCells.Count - 1 Step +1
                        sum = sum + Val(供應商1_dgv.Rows(供應商1_dgv.SelectedCells.Item(i).RowIndex).Cells(供應商1_dgv.SelectedCells.Item(i).ColumnIndex).Value())
                    Next
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(sum, "#,##0")
                Else
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            Else
                已超出 = True
                YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, allowing only column 16.
    ''' </summary>
    Private Sub 採購清單_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 採購清單_dgv.MouseUp
        Dim sum As Double
        sum = 0
        If 採購清單_dgv.SelectedCells.Count = 1 Then
            已超出 = False
        End If
        If 採購清單_dgv.SelectedCells.Count > 0 Then
            If 採購清單_dgv.SelectedCells.Item(0).ColumnIndex = 16 Then
                If 已超出 = False Then
                    For i = 0 To 採購清單_dgv.SelectedCells.Count - 1 Step +1
                        sum = sum + Val(採購清單_dgv.Rows(採購清單_dgv.SelectedCells.Item(i).RowIndex).Cells(採購清單_dgv.SelectedCells.Item(i).ColumnIndex).Value())
                    Next
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(sum, "#,##0")
                Else
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            Else
                已超出 = True
                YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every supplier row, not only the edited one, then rebuilds the text-box totals
    ''' and the per-due-date totals grid. Example: 當月貨款 10000, 稅金% 5, 廣告% 2, 其他扣款 100 gives 稅金 500,
    ''' 廣告 200 and 實付金額 9200. With 公司% 60, 個人% becomes 40, 公司 5520 and 個人 3680.
    ''' </summary>
    Private Sub 供應商1_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 供應商1_dgv.CellEndEdit
        稅金_tb.Text = "0" : 廣告費_tb.Text = "0" : 其他扣款_tb.Text = "0" : 實付金額_tb.Text = "0" : 公司實付_tb.Text = "0" : 個人實付_tb.Text = "0"
        For i = 0 To 供應商1_dgv.Rows.Count - 1 Step 1
            ' A blank percentage falls back to the default held in the matching hidden column
            ' (稅金1, 廣告1).
            If 供應商1_dgv.Item("稅金%", i).Value.ToString = "" Then
                供應商1_dgv.Item("稅金%", i).Value = 供應商1_dgv.Item("稅金1", i).Value.ToString
            End If
            供應商1_dgv.Item("稅金", i).Value = (供應商1_dgv.Item("當月貨款", i).Value / 100) * 供應商1_dgv.Item("稅金%", i).Value

            If 供應商1_dgv.Item("廣告%", i).Value.ToString = "" Then
                供應商1_dgv.Item("廣告%", i).Value = 供應商1_dgv.Item("廣告1", i).Value.ToString
            End If
            供應商1_dgv.Item("廣告", i).Value = (供應商1_dgv.Item("當月貨款", i).Value / 100) * 供應商1_dgv.Item("廣告%", i).Value

            ' Blank deductions and percentages become "0" so the arithmetic below does not meet an
            ' empty string.
            If 供應商1_dgv.Item("其他扣款", i).Value.ToString = "" Then
                供應商1_dgv.Item("其他扣款", i).Value = "0"
            End If
            供應商1_dgv.Item("實付金額", i).Value = 供應商1_dgv.Item("當月貨款", i).Value - 供應商1_dgv.Item("稅金", i).Value - 供應商1_dgv.Item("廣告", i).Value - 供應商1_dgv.Item("其他扣款", i).Value

            If 供應商1_dgv.Item("公司%", i).Value.ToString = "" Then
                供應商1_dgv.Item("公司%", i).Value = "0"
            End If
            ' Whatever is typed in 個人%, the next line overwrites it with 100 minus 公司%, so the two
            ' always add to 100.
            If 供應商1_dgv.Item("個人%", i).Value.ToString = "" Then
                供應商1_dgv.Item("個人%", i).Value = "0"
            End If
            供應商1_dgv.Item("個人%", i).Value = 100 - 供應商1_dgv.Item("公司%", i).Value
            供應商1_dgv.Item("公司", i).Value = (供應商1_dgv.Item("實付金額", i).Value / 100) * 供應商1_dgv.Item("公司%", i).Value
            供應商1_dgv.Item("個人", i).Value = (供應商1_dgv.Item("實付金額", i).Value / 100) * 供應商1_dgv.Item("個人%", i).Value
            '-------------------------------------------------------------------
            稅金_tb.Text = Val(稅金_tb.Text) + 供應商1_dgv.Item("稅金", i).Value
            廣告費_tb.Text = Val(廣告費_tb.Text) + 供應商1_dgv.Item("廣告", i).Value
            其他扣款_tb.Text = Val(其他扣款_tb.Text) + 供應商1_dgv.Item("其他扣款", i).Value
            實付金額_tb.Text = Val(實付金額_tb.Text) + 供應商1_dgv.Item("實付金額", i).Value
            公司實付_tb.Text = Val(公司實付_tb.Text) + 供應商1_dgv.Item("公司", i).Value
            個人實付_tb.Text = Val(個人實付_tb.Text) + 供應商1_dgv.Item("個人", i).Value
            '-------------------------------------------------------------------
            If 供應商1_dgv.Item("票期", i).Value.ToString = "" Then
                ' Default due dates fall two months after the end date. A December end date lands
                ' in February, so a default day of 30 is lowered to 28 (giving yyyy/02/28).
                If Mid(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 6, 2) = "12" Then
                    If 供應商1_dgv.Item("票期1", i).Value.ToString = "30" Then
                        供應商1_dgv.Item("票期1", i).Value = "28"
                    End If
                End If
                ' DTP1 is used only to add the two months. The due date is its "yyyy/MM" prefix
                ' plus the day from 票期1. This applies only to rows whose 票期 is blank.
                DTP1.Value = 結束日期_dtp.Value
                DTP1.Value = DTP1.Value.AddMonths(2)
                供應商1_dgv.Item("票期", i).Value = Strings.Left(Format(DTP1.Value, "yyyy/MM/dd"), 7) & "/" & 供應商1_dgv.Item("票期1", i).Value.ToString
            End If
        Next
        '-----------------------------------------------------------------------
        Dim 日期 As String
        日期 = 供應商1_dgv.Item("票期", e.RowIndex).Value.ToString
        ' The edited row's 票期 is parsed through DTP2 and rewritten as yyyy/MM/dd. An unparseable
        ' entry is cleared and so matches no totals row below.
        If 日期 = "" Then
        Else
            If IsDate(日期) Then
                DTP2.Text = 日期
                供應商1_dgv.Rows(e.RowIndex).Cells("票期").Value = Format(DTP2.Value, "yyyy/MM/dd")
            Else
                供應商1_dgv.Rows(e.RowIndex).Cells("票期").Value = ""
            End If
        End If
        '-----------------------------------------------------------------------
        For k = 0 To 合計_dgv.Rows.Count - 1 Step 1
            合計_dgv.Item("個人", k).Value = "0"
            合計_dgv.Item("公司", k).Value = "0"
        Next
        ' 公司 and 個人 were zeroed just above. Each totals row then adds the supplier rows whose 票期
        ' text matches exactly. The match is by string, so both grids must use the same yyyy/MM/dd
        ' form.
        For i = 0 To 合計_dgv.Rows.Count - 1 Step 1
            For k = 0 To 供應商1_dgv.Rows.Count - 1 Step 1
                If 供應商1_dgv.Item("票期", k).Value.ToString = 合計_dgv.Item("票期", i).Value.ToString Then
                    合計_dgv.Item("公司", i).Value = Val(合計_dgv.Item("公司", i).Value.ToString) + Val(供應商1_dgv.Item("公司", k).Value)
                    合計_dgv.Item("個人", i).Value = Val(合計_dgv.Item("個人", i).Value.ToString) + Val(供應商1_dgv.Item("個人", k).Value)
                End If
            Next
        Next
        '-------------------------------------------------------------------
        實付金額_tb.Text = Format(Val(實付金額_tb.Text), "#,##0")
        採購金額1_tb.Text = Format(Val(Replace(採購金額1_tb.Text, ",", "")), "#,##0") 'formatted already by a detail click or Set_合記計算
        稅金_tb.Text = Format(Val(稅金_tb.Text), "#,##0")
        廣告費_tb.Text = Format(Val(廣告費_tb.Text), "#,##0")
        其他扣款_tb.Text = Format(Val(其他扣款_tb.Text), "#,##0")
        公司實付_tb.Text = Format(Val(公司實付_tb.Text), "#,##0")
        個人實付_tb.Text = Format(Val(個人實付_tb.Text), "#,##0")
    End Sub

    Private Sub 採購清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 採購清單_dgv.RowPostPaint
        Dim pen As New Pen(Color.Blue, 2)
        ' The last row has no next row to compare, so the pen is disposed and no line is drawn.
        If e.RowIndex = 採購清單_dgv.Rows.Count - 1 Then pen.Dispose() : Return
        ' A blue line under a row whose supplier differs from the next row's visually separates
        ' the supplier groups.
        If 採購清單_dgv("供應商", e.RowIndex).Value.ToString <> 採購清單_dgv("供應商", e.RowIndex + 1).Value.ToString Then
            '定位線段的座標  
            Dim x1 As Integer = CInt(IIf(採購清單_dgv.RowHeadersVisible, 採購清單_dgv.RowHeadersWidth, 0))
            ' Bottom pixel row of the current row's bounds.
            Dim y1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' Subtracting the horizontal scroll offset makes the line end at the right edge of the
            ' visible columns after scrolling.
            Dim x2 As Integer = x1 + 採購清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 採購清單_dgv.HorizontalScrollingOffset
            Dim y2 As Integer = y1
            e.Graphics.DrawLine(pen, x1, y1, x2, y2)
        Else
        End If
        pen.Dispose()
    End Sub

    Private Sub 採購清單_dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles 採購清單_dgv.CellEndEdit
        ' Totals are recalculated before the lookups below overwrite the status columns.
        Set_合記計算()
        '-------------------------------------------------
        PA20 = 採購清單_dgv(7, e.RowIndex).Value
        SQL_銷售明細_改倉名()
        If dr.Read() Then
            採購清單_dgv.Item("倉儲狀態", e.RowIndex).Value = dr.Item("倉名編號")
        End If
        PA19 = 採購清單_dgv(9, e.RowIndex).Value
        SQL_銷售明細_改物料訂製狀態()
        If dr.Read() Then
            採購清單_dgv.Item("訂製狀態", e.RowIndex).Value = dr.Item("編碼")
        End If
        PA18 = 採購清單_dgv(11, e.RowIndex).Value
        SQL_銷售明細_倉儲狀態()
        If dr.Read() Then
            採購清單_dgv.Item("物料狀態", e.RowIndex).Value = dr.Item("編碼")
        End If
        ' One close after all three lookups.
        conn.Close()
        '-------------------------------------------------
        Dim 日期 As String() = New String(1) {}
        日期(0) = 採購清單_dgv.Item("採購日期", e.RowIndex).Value.ToString
        ' Each date is parsed through a picker and rewritten as yyyy/MM/dd. Blank or unparseable
        ' values are left unchanged.
        If 日期(0) = "" Then
        ElseIf IsDate(日期(0)) Then
            日期1_dtp.Text = 日期(0)
            採購清單_dgv.Rows(e.RowIndex).Cells("採購日期").Value = Format(日期1_dtp.Value, "yyyy/MM/dd")
        End If
        '---------------------------------------------------------------------
        日期(1) = 採購清單_dgv.Item("預計進廠日", e.RowIndex).Value.ToString
        If 日期(1) = "" Then
            Exit Sub
        ElseIf IsDate(日期(1)) Then
            日期2_dtp.Text = 日期(1)
            採購清單_dgv.Rows(e.RowIndex).Cells("預計進廠日").Value = Format(日期2_dtp.Value, "yyyy/MM/dd")
        End If
        '-------------------------------------------------
    End Sub

    Private Sub 採購清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 採購清單_dgv.CellClick
        ' A header click has row index -1 and would throw on the Rows lookup.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            供應商_tb.Text = 採購清單_dgv.Item("供應商", e.RowIndex).Value.ToString
            資料流水號_tb.Text = 採購清單_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString
            ' PA15 takes column 0 by position.
            PA15 = 採購清單_dgv.Item(0, e.RowIndex).Value.ToString
            採購金額1_tb.Text = 採購清單_dgv.Rows(e.RowIndex).Cells("金額").Value
            採購金額1_tb.Text = Format(Val(採購金額1_tb.Text), "#,##0")
            ' The old picture is disposed before the reference is dropped, releasing its GDI+
            ' resources.
            If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
            物料圖1_pb.Image = Nothing
            ' PA1 must be set before the query, which checks whether the material has a picture.
            ' If no row comes back, the box stays empty.
            PA1 = 採購清單_dgv.Rows(e.RowIndex).Cells("料號").Value
            SQL_物料檔案_是否有圖()
            If dr.Read() Then
                If dr.Item("是否有圖") = True Then
                    物料圖1_pb.BackgroundImage = Nothing
                    PA = 採購清單_dgv.Rows(e.RowIndex).Cells("料號").Value
                    SQL_物料圖庫_圖片顯示()
                    ' If several picture rows come back, each replaces and disposes the previous
                    ' one, so only the last is shown.
                    Do While (dr.Read())
                        Dim imageData(-1) As Byte
                        imageData = dr.Item("圖片")
                        ' The MemoryStream is not closed. GDI+ images loaded with Image.FromStream
                        ' need their stream to stay open for the image's lifetime.
                        Dim ms As New IO.MemoryStream(imageData)
                        If 物料圖1_pb.Image IsNot Nothing Then 物料圖1_pb.Image.Dispose()
                        物料圖1_pb.Image = Image.FromStream(ms)
                    Loop
                    conn.Close()
                    物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom
                Else
                    物料圖1_pb.BackgroundImage = My.Resources.底圖1
                    物料圖1_pb.BackgroundImageLayout = ImageLayout.Stretch
                    物料圖1_pb.Image = Nothing
                End If
            End If
            conn.Close()
        End If
    End Sub

    Private Sub 外埔報表_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 外埔報表_dgv.CellClick
        ' Header clicks are ignored. Otherwise the clicked row's 流水號 is copied into the text box.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            流水號_tb.Text = 外埔報表_dgv.Item("流水號", e.RowIndex).Value.ToString
        End If
    End Sub


#Region "日期"
    Private Sub 上個月_bt_Click(sender As Object, e As EventArgs) Handles 上個月_bt.Click
        ' Moves the middle date back one month. In accounting-month mode, start and end both equal
        ' the new middle date. Otherwise start is one month earlier, so a May middle date becomes
        ' April, with start in March and end in April. 日期格式 then adjusts the pickers before the
        ' lists reload.
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        日期格式()
        日期_dtp.Value = 結束日期_dtp.Value
        Set_清單4()
        Set_清單1()
        Set_清單2()
    End Sub

    Private Sub 下個月_bt_Click(sender As Object, e As EventArgs) Handles 下個月_bt.Click
        ' Mirrors the previous-month button: in general mode, a May middle date becomes June, with
        ' start in May and end in June.
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        日期格式()
        日期_dtp.Value = 結束日期_dtp.Value
        Set_清單4()
        Set_清單1()
        Set_清單2()
    End Sub

    ''' <summary>
    ''' Bound to Click, not CheckedChanged, and it forces the two boxes to act like radio buttons.
    ''' Clicking the checked box leaves it checked. Only 日期格式 runs here; the lists reload on the
    ''' month or reload buttons.
    ''' </summary>
    Private Sub 會計月_CheckedChanged(sender As Object, e As EventArgs) Handles 會計月_ch.Click
        會計月_ch.Checked = True
        一般月_ch.Checked = False
        日期格式()
    End Sub

    Private Sub 一般月_CheckedChanged(sender As Object, e As EventArgs) Handles 一般月_ch.Click
        會計月_ch.Checked = False
        一般月_ch.Checked = True
        日期格式()
    End Sub
#End Region

#Region "清單"
    ''' <summary>
    ''' The three spacing boxes use the same radio-style pattern. Only lists 2 and 4 are rebuilt;
    ''' 清單1 is not.
    ''' </summary>
    Private Sub 小間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距_ch.Click
        小間距_ch.Checked = True
        中間距_ch.Checked = False
        大間距_ch.Checked = False
        Set_清單2()
        Set_清單4()
    End Sub

    Private Sub 中間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = True
        大間距_ch.Checked = False
        Set_清單2()
        Set_清單4()
    End Sub

    Private Sub 大間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = False
        大間距_ch.Checked = True
        Set_清單2()
        Set_清單4()
    End Sub

    ''' <summary>
    ''' Purchase-detail view: enables the return button and disables finance posting and all account
    ''' and currency combos. The button for the current view is disabled so it cannot be re-clicked.
    ''' </summary>
    Private Sub 採購明細_bt_Click(sender As Object, e As EventArgs) Handles 採購明細_bt.Click
        採購明細_bt.Enabled = False
        應負帳款_bt.Enabled = True
        補充備註_bt.Enabled = True
        採購清單_dgv.Visible = True
        供應商1_dgv.Visible = False
        外埔報表_dgv.Visible = False
        應負帳款退回_bt.Enabled = True
        提示_lb.Text = "要將採購明細資料退回時，請點選採購明細中要退回的資料後點選左邊的應負帳款退回"
        轉財務系統_bt.Enabled = False
        主會科_cb.Enabled = False
        主會科編號_cb.Enabled = False
        副會科_cb.Enabled = False
        副會科編號_cb.Enabled = False
        子會科_cb.Enabled = False
        幣別_cb.Enabled = False
        應負帳款退回_bt.Text = "應付帳款退回"
        Panel1.SendToBack()
    End Sub

    ''' <summary>
    ''' Payables view: the only view here that enables finance posting and the account combos, with
    ''' the return button disabled.
    ''' </summary>
    Private Sub 應負帳款_bt_Click(sender As Object, e As EventArgs) Handles 應負帳款_bt.Click
        採購明細_bt.Enabled = True
        應負帳款_bt.Enabled = False
        補充備註_bt.Enabled = True
        採購清單_dgv.Visible = False
        供應商1_dgv.Visible = True
        外埔報表_dgv.Visible = False
        應負帳款退回_bt.Enabled = False
        提示_lb.Text = "目前呈現表單為應付帳款，若要退回採購明細資料請點選下方採購明細"
        轉財務系統_bt.Enabled = True
        主會科_cb.Enabled = True
        主會科編號_cb.Enabled = True
        副會科_cb.Enabled = True
        副會科編號_cb.Enabled = True
        子會科_cb.Enabled = True
        幣別_cb.Enabled = True
        應負帳款退回_bt.Text = "應付帳款退回"
        Panel1.SendToBack()
    End Sub

    ''' <summary>
    ''' Remarks view: the shared return button is enabled and relabelled 備註過帳退回. Each view sets the
    ''' label back to its own text.
    ''' </summary>
    Private Sub 補充備註_bt_Click(sender As Object, e As EventArgs) Handles 補充備註_bt.Click
        採購明細_bt.Enabled = True
        應負帳款_bt.Enabled = True
        補充備註_bt.Enabled = False
        採購清單_dgv.Visible = False
        供應商1_dgv.Visible = False
        外埔報表_dgv.Visible = True
        應負帳款退回_bt.Enabled = True
        提示_lb.Text = "要將備註資料退回時，請點選備註明細中要退回的資料後點選左邊的備註過帳退回"
        轉財務系統_bt.Enabled = False
        主會科_cb.Enabled = False
        主會科編號_cb.Enabled = False
        副會科_cb.Enabled = False
        副會科編號_cb.Enabled = False
        子會科_cb.Enabled = False
        幣別_cb.Enabled = False
        應負帳款退回_bt.Text = "備註過帳退回"
        Panel1.SendToBack()

    End Sub

    ''' <summary>
    ''' Manual reload, in the same order as Load.
    ''' </summary>
    Private Sub 重新讀取_bt_Click(sender As Object, e As EventArgs) Handles 重新讀取_bt.Click
        Set_清單4()
        Set_清單1()
        Set_清單2()
    End Sub
#End Region

    ''' <summary>
    ''' Calls Excel's Worksheets.Add with every argument missing, so Excel inserts one new sheet
    ''' before the active sheet. The returned object is returned as a Worksheet.
    ''' </summary>
    Private Shared Function 新增工作表(xlBook As Workbook) As Worksheet
        Return xlBook.Worksheets.Add(System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
    End Function

End Class
