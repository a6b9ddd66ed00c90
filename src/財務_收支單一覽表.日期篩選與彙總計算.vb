' Keeps a cash-voucher overview form in sync with its filters: grid clicks, tax-type checkboxes,
' mode radio buttons and date buttons all re-run the list loaders and then 彙總計算. The date buttons
' only move the date pickers, and each picker's ValueChanged handler does the reloading, so every
' date assignment triggers a refresh. Row-paint handlers draw separator lines between groups of
' adjacent rows. Clicking a voucher copies its header into the text boxes, and changing 圖片編碼_tb
' loads a signature image through the shared reader dr and connection conn.
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports YD_ERP_SYS.PUB_Module
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the voucher number from column 0 of the clicked detail row, finds the matching row in
    ''' 單據彙總_dgv and copies that row's columns into the header controls.
    ''' </summary>
    Private Sub 明細_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        ' rownum defaults to 0, so if no summary row matches, the header is filled from the first
        ' summary row.
        Dim rownum As Integer

        ' A click on the column header gives RowIndex -1, which would fail when indexing the grid.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        收支單號_tb.Text = 明細_dgv.Item(0, e.RowIndex).Value.ToString

        ' Linear search on column 0 text; the first matching row wins.
        For i = 0 To 單據彙總_dgv.Rows.Count - 1
            If 收支單號_tb.Text = 單據彙總_dgv.Item(0, i).Value.ToString Then
                rownum = i
                Exit For
            End If
        Next

        收支單號_tb.Text = 單據彙總_dgv.Item(0, rownum).Value.ToString
        驗證碼_tb.Text = 單據彙總_dgv.Item(6, rownum).Value.ToString
        申請人_tb.Text = 單據彙總_dgv.Item(1, rownum).Value.ToString
        申請日期_dtp.Value = 單據彙總_dgv.Item(2, rownum).Value.ToString
        審核人_tb.Text = 單據彙總_dgv.Item(3, rownum).Value.ToString
        圖片編碼_tb.Text = 單據彙總_dgv.Item(5, rownum).Value.ToString

        ' An empty review date in column 4 cannot be assigned to a DateTimePicker, so the
        ' application date from column 2 is shown instead.
        If 單據彙總_dgv.Item(4, rownum).Value.ToString = "" Then
            審核日期_dtp.Value = 單據彙總_dgv.Item(2, rownum).Value.ToString
        Else
            審核日期_dtp.Value = 單據彙總_dgv.Item(4, rownum).Value.ToString
        End If

        ' Runs only after the header fields are filled, so the reload sees the selected voucher.
        Set_費用清單()


    End Sub

    ''' <summary>
    ''' Clicking a day in the date summary makes that day the application date and reloads the lists
    ''' for it.
    ''' </summary>
    Private Sub 日期彙總_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 日期彙總_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' In floating mode the end date follows the clicked day, and its ValueChanged handler
        ' reloads Set_清單1, Set_清單2 and 彙總計算 before the calls below run.
        If 日期浮動_cb.Checked Then
            結束日期_dtp.Value = 日期彙總_dgv.Item(0, e.RowIndex).Value.ToString
        End If
        申請日期_dtp.Value = 日期彙總_dgv.Item(0, e.RowIndex).Value.ToString

        Set_費用清單()
        Set_清單3()
        Set_清單2()
        彙總計算()
        ' Showing the first voucher's image code fires 圖片編碼_tb_TextChanged, which loads that
        ' voucher's signature.
        If 單據彙總_dgv.Rows.Count > 0 Then
            圖片編碼_tb.Text = 單據彙總_dgv.Item(5, 0).Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' Draws a blue line under a row whose column 2 value differs from the next row's, so groups
    ''' are only marked correctly when the grid is sorted by that column.
    ''' </summary>
    Private Sub 單據彙總_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 單據彙總_dgv.RowPostPaint
        ' Three pens are created on every paint, but only the blue one is drawn with here.
        Dim blueBrush As New Pen(Color.Blue, 2)
        Dim redBrush As New Pen(Color.Red, 2)
        Dim greenBrush As New Pen(Color.Green, 2)

        '判断当前行是否等于 DataGridView 数据源的行数
        If e.RowIndex = 單據彙總_dgv.Rows.Count - 1 Then
            ' The last row has no next row to compare with; the pens are disposed before the early
            ' return.
            blueBrush.Dispose() : redBrush.Dispose() : greenBrush.Dispose()
            Return
        End If

        '此时正常进行绘制边框
        '判断本行 与 下一行数据 是否相同
        If 單據彙總_dgv.Item(2, e.RowIndex).Value.ToString <> 單據彙總_dgv.Item(2, e.RowIndex + 1).Value.ToString Then
            '不同（绘制一个边框）
            '起始绘制的位置
            Dim x As Integer = IIf(單據彙總_dgv.RowHeadersVisible, 單據彙總_dgv.RowHeadersWidth, 0)
            '求出当前行的高度
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            '宽度就是当前 DataGridView 的宽度
            Dim Width As Integer = x + 單據彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 單據彙總_dgv.HorizontalScrollingOffset
            '进行绘制边框
            e.Graphics.DrawLine(blueBrush, x, y, Width, y)
        Else
        End If
        blueBrush.Dispose() : redBrush.Dispose() : greenBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Marks three levels of grouping under each row: a change in column 0 draws blue; otherwise a
    ''' change in column 8 draws green; otherwise a change in column 1 draws red. For example, two
    ''' rows that share column 0 but differ in column 8 get a green line.
    ''' </summary>
    Private Sub 財務彙總_dgv_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 財務彙總_dgv.RowPostPaint
        Dim blueBrush As New Pen(Color.Blue, 2)
        Dim redBrush As New Pen(Color.Red, 2)
        Dim greenBrush As New Pen(Color.Green, 2)

        '判断当前行是否等于 DataGridView 数据源的行数
        If e.RowIndex = 財務彙總_dgv.Rows.Count - 1 Then
            blueBrush.Dispose() : redBrush.Dispose() : greenBrush.Dispose()
            Return
        End If

        '此时正常进行绘制边框
        '判断本行 與 下一行数据 是否相同
        If 財務彙總_dgv.Item(0, e.RowIndex).Value.ToString <> 財務彙總_dgv.Item(0, e.RowIndex + 1).Value.ToString Then
            '不同（绘制一个边框）
            '起始绘制的位置
            Dim x As Integer = IIf(財務彙總_dgv.RowHeadersVisible, 財務彙總_dgv.RowHeadersWidth, 0)
            '求出当前行的高度
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            '宽度就是当前 DataGridView 的宽度
            Dim Width As Integer = x + 財務彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 財務彙總_dgv.HorizontalScrollingOffset
            '进行绘制边框
            e.Graphics.DrawLine(blueBrush, x, y, Width, y)
        Else
            ' Only reached when column 0 is equal to the next row's.
            If 財務彙總_dgv.Item(8, e.RowIndex).Value.ToString <> 財務彙總_dgv.Item(8, e.RowIndex + 1).Value.ToString Then

                '起始绘制的位置
                Dim x As Integer = IIf(財務彙總_dgv.RowHeadersVisible, 財務彙總_dgv.RowHeadersWidth, 0)
                '求出当前行的高度
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                '宽度就是当前 DataGridView 的宽度
                Dim Width As Integer = x + 財務彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 財務彙總_dgv.HorizontalScrollingOffset
                '进行绘制边框
                e.Graphics.DrawLine(greenBrush, x, y, Width, y)
            Else
                ' Only reached when columns 0 and 8 both match the next row's.
                If 財務彙總_dgv.Item(1, e.RowIndex).Value.ToString <> 財務彙總_dgv.Item(1, e.RowIndex + 1).Value.ToString Then

                    '起始绘制的位置
                    Dim x As Integer = IIf(財務彙總_dgv.RowHeadersVisible, 財務彙總_dgv.RowHeadersWidth, 0)
                    '求出当前行的高度
                    Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                    '宽度就是当前 DataGridView 的宽度
                    Dim Width As Integer = x + 財務彙總_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 財務彙總_dgv.HorizontalScrollingOffset
                    '进行绘制边框
                    e.Graphics.DrawLine(redBrush, x, y, Width, y)

                Else
                End If
            End If
        End If
        ' Frees all three pens on every path that did not return early.
        blueBrush.Dispose() : redBrush.Dispose() : greenBrush.Dispose()
    End Sub


    ''' <summary>
    ''' Handles Click, which fires after the checkbox has already toggled, so Checked holds the new
    ''' state. Unchecking resets the range to the current month.
    ''' </summary>
    Private Sub 日期浮動_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 日期浮動_cb.Click

        If 日期浮動_cb.Checked = False Then
            日期浮動_cb.Checked = False
            當月_bt.PerformClick()
            Exit Sub
        Else

        End If
    End Sub


    ''' <summary>
    ''' The three tax checkboxes behave like radio buttons: the clicked one is forced on and the
    ''' others off. Handling Click rather than CheckedChanged keeps these assignments from
    ''' re-entering the handler.
    ''' </summary>
    Private Sub 全部_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 全部_ch.Click
        全部_ch.Checked = True
        含稅_ch.Checked = False
        非稅_ch.Checked = False
        Set_費用清單()
        Set_清單()
        Set_清單2()
        彙總計算()
    End Sub

    Private Sub 含稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 含稅_ch.Click
        全部_ch.Checked = False
        含稅_ch.Checked = True
        非稅_ch.Checked = False

        Set_費用清單()

        Set_清單()
        Set_清單2()
        彙總計算()
    End Sub

    Private Sub 非稅_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 非稅_ch.Click
        全部_ch.Checked = False
        含稅_ch.Checked = False
        非稅_ch.Checked = True

        Set_費用清單()

        Set_清單()
        Set_清單2()
        彙總計算()
    End Sub

    Private Sub 當日_bt_Click(sender As Object, e As EventArgs) Handles 當日_bt.Click
        日期浮動_cb.Checked = False
        ' Start and end are set to the same day, and each assignment fires its ValueChanged
        ' reload.
        DTP = Format(Today, "yyyy/MM/dd")
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = DTP

    End Sub

    Private Sub 當月_bt_Click(sender As Object, e As EventArgs) Handles 當月_bt.Click
        日期浮動_cb.Checked = False
        ' Keeps "yyyy/MM/" from the formatted date and appends "01", giving the first day of the
        ' current month.
        DTP = Strings.Left(Format(Today, "yyyy/MM/dd"), 8) & "01"
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = Today
    End Sub

    ''' <summary>
    ''' Works only in summary mode. It zeroes the totals, adds the rows of each currency, then
    ''' computes the balance as petty cash plus cash minus expense. For example, 1000 + 500 − 300
    ''' gives 1200, shown as 1,200.
    ''' </summary>
    Private Sub 彙總計算()
        If 明細_rb.Checked = False And 彙總_rb.Checked = True Then
            台幣現金_tb.Text = "0"
            台幣支出_tb.Text = "0"
            台幣現金餘額_tb.Text = "0"
            台幣零用金_tb.Text = "0"
            台幣支票_tb.Text = "0"

            人民幣零用金_tb.Text = "0"
            人民幣支票_tb.Text = "0"
            人民幣現金_tb.Text = "0"
            人民幣支出_tb.Text = "0"
            人民幣現金餘額_tb.Text = "0"

            ' Sums are kept as plain numbers in the text boxes during the loop. The "#,##0"
            ' formatting must come last, because Val stops at a comma and would read "1,200" as 1.
            For i = 0 To 財務彙總_dgv.Rows.Count - 1

                ' New Taiwan dollar rows are added for every 主項.
                If 財務彙總_dgv.Rows(i).Cells("幣別").Value = "台幣現金" Then
                    台幣現金_tb.Text = Val(台幣現金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("現金").Value
                    台幣支出_tb.Text = Val(台幣支出_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支出").Value
                    台幣零用金_tb.Text = Val(台幣零用金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("零用金").Value

                    台幣支票_tb.Text = Val(台幣支票_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支票").Value
                End If
                If 財務彙總_dgv.Rows(i).Cells("幣別").Value = "人民幣現金" Then
                    ' Renminbi rows whose 主項 is 上月結存 are left out of the renminbi totals.
                    If 財務彙總_dgv.Rows(i).Cells("主項").Value <> "上月結存" Then
                        人民幣現金_tb.Text = Val(人民幣現金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("現金").Value
                        人民幣支出_tb.Text = Val(人民幣支出_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支出").Value

                        人民幣零用金_tb.Text = Val(人民幣零用金_tb.Text) + 財務彙總_dgv.Rows(i).Cells("零用金").Value
                        人民幣支票_tb.Text = Val(人民幣支票_tb.Text) + 財務彙總_dgv.Rows(i).Cells("支票").Value

                    End If
                End If
            Next

            台幣現金餘額_tb.Text = Val(台幣零用金_tb.Text) + Val(台幣現金_tb.Text) - Val(台幣支出_tb.Text)
            人民幣現金餘額_tb.Text = Val(人民幣零用金_tb.Text) + Val(人民幣現金_tb.Text) - Val(人民幣支出_tb.Text)

            台幣現金_tb.Text = Format(Val(台幣現金_tb.Text), "#,##0")
            台幣支出_tb.Text = Format(Val(台幣支出_tb.Text), "#,##0")
            台幣現金餘額_tb.Text = Format(Val(台幣現金餘額_tb.Text), "#,##0")
            台幣零用金_tb.Text = Format(Val(台幣零用金_tb.Text), "#,##0")
            台幣支票_tb.Text = Format(Val(台幣支票_tb.Text), "#,##0")

            人民幣零用金_tb.Text = Format(Val(人民幣零用金_tb.Text), "#,##0")
            人民幣支票_tb.Text = Format(Val(人民幣支票_tb.Text), "#,##0")
            人民幣現金_tb.Text = Format(Val(人民幣現金_tb.Text), "#,##0")
            人民幣支出_tb.Text = Format(Val(人民幣支出_tb.Text), "#,##0")
            人民幣現金餘額_tb.Text = Format(Val(人民幣現金餘額_tb.Text), "#,##0")
        End If
    End Sub

    ''' <summary>
    ''' Both branches do the same thing: move the middle date back one month, set start and end to
    ''' it, then call 日期格式. Each picker assignment fires a reload.
    ''' </summary>
    Private Sub 上個月_bt_Click(sender As Object, e As EventArgs) Handles 上個月_bt.Click
        日期浮動_cb.Checked = False
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value

        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value

        End If

        日期格式()
    End Sub

    ''' <summary>
    ''' Same as the previous-month button, but moves forward one month.
    ''' </summary>
    Private Sub 下個月_bt_Click(sender As Object, e As EventArgs) Handles 下個月_bt.Click
        日期浮動_cb.Checked = False
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value

        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        日期格式()
    End Sub

    ''' <summary>
    ''' Floating mode skips Set_清單; otherwise all three loaders run before the totals are
    ''' recomputed.
    ''' </summary>
    Private Sub 開始日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 開始日期_dtp.ValueChanged
        If 日期浮動_cb.Checked = True Then
            Set_清單1()
            Set_清單2()
            彙總計算()
        Else
            Set_清單1()
            Set_清單()
            Set_清單2()
            彙總計算()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the start-date handler, so changing either end of the range reloads the same lists.
    ''' </summary>
    Private Sub 結束日期_dtp_ValueChanged(sender As Object, e As EventArgs) Handles 結束日期_dtp.ValueChanged
        If 日期浮動_cb.Checked = True Then
            Set_清單1()

            Set_清單2()
            彙總計算()
        Else
            Set_清單1()
            Set_清單()
            Set_清單2()
            彙總計算()
        End If
    End Sub

    ''' <summary>
    ''' The accounting-month and calendar-month checkboxes are kept mutually exclusive through their
    ''' Click handlers.
    ''' </summary>
    Private Sub 會計月_CheckedChanged(sender As Object, e As EventArgs) Handles 會計月_ch.Click
        會計月_ch.Checked = True
        一般月_ch.Checked = False

        日期格式()
    End Sub

    Private Sub 一般月_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 一般月_ch.Click
        會計月_ch.Checked = False
        一般月_ch.Checked = True

        日期格式()
    End Sub

    ''' <summary>
    ''' Detail mode swaps the visible grid and zeroes only the New Taiwan dollar totals, because
    ''' 彙總計算 leaves all totals untouched outside summary mode.
    ''' </summary>
    Private Sub 明細_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 明細_rb.Click
        明細_dgv.Visible = True
        財務彙總_天_dgv.Visible = False
        明細_rb.Checked = True
        彙總_rb.Checked = False

        台幣現金_tb.Text = "0"
        台幣支出_tb.Text = "0"
        台幣現金餘額_tb.Text = "0"
        台幣零用金_tb.Text = "0"
        台幣支票_tb.Text = "0"
    End Sub

    ''' <summary>
    ''' Summary mode clears the selected voucher's header, unbinds the detail grid and clears the
    ''' shared ds before recomputing the totals.
    ''' </summary>
    Private Sub 彙總_rb_CheckedChanged(sender As Object, e As EventArgs) Handles 彙總_rb.Click
        明細_dgv.Visible = False
        財務彙總_天_dgv.Visible = True
        明細_rb.Checked = False
        彙總_rb.Checked = True

        收支單號_tb.Text = ""
        申請人_tb.Text = ""
        審核人_tb.Text = ""
        明細_dgv.DataSource = Nothing
        ds.Clear()

        彙總計算()
    End Sub

    ''' <summary>
    ''' Runs the signature-image query and walks every row of dr. Each row replaces the picture, so
    ''' the image from the last row is the one that stays.
    ''' </summary>
    Private Sub 圖片編碼_tb_TextChanged(sender As Object, e As EventArgs) Handles 圖片編碼_tb.TextChanged
        SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢簽名檔圖片()

        While Not (dr.Read = False)
            Dim b() As Byte = {}
            b = dr.Item("簽名檔圖片")
            Dim mstream As New System.IO.MemoryStream(b)
            ' Disposes the previous image before replacing it so its resources are released.
            If 簽名圖_pb.Image IsNot Nothing Then 簽名圖_pb.Image.Dispose()
            簽名圖_pb.Image = Image.FromStream(mstream)
        End While
        ' Closed only after the reader loop finishes, because dr reads through this connection.
        conn.Close()
        簽名圖_pb.SizeMode = PictureBoxSizeMode.Zoom

    End Sub

    ''' <summary>
    ''' Unlike the other checkboxes this one handles CheckedChanged, so it also fires when Checked
    ''' is set in code. It reloads Set_清單 and Set_清單2 without calling 彙總計算.
    ''' </summary>
    Private Sub 彙總匯率_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 彙總匯率_ch.CheckedChanged
        Set_清單()
        Set_清單2()
    End Sub

End Class
