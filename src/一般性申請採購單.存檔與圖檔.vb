' Handles the events of the purchase-request form. It paints supplier group separators and stock
' colours in the material grid, and takes a dragged file's name into a textbox. Region, supplier
' and code combos cascade into the list reloads Set_清單 and Set_清單1. It also adds a chosen material
' as a new purchase-control record with a generated serial, saves edited purchase rows back,
' deletes rows, and attaches, previews or downloads custom drawings kept in the database. Handlers
' pass data through shared fields (PA to PA16, NU1 to NU3, BL1, EDR, ESTR) that are loaded just
' before each SQL_ call. Where a reader dr or adapter da is consumed, conn is closed afterwards.
Imports System.IO
Imports System.Net
Imports System.Math
Imports Microsoft.Win32
Imports System.Data.SqlClient

Partial Public Class 一般性申請採購單
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for each painted row. When a row's supplier differs from the next row's, it draws a
    ''' blue line under it to mark a supplier group boundary. Otherwise it recolours every row by
    ''' net stock, stock plus incoming minus outgoing: 3 + 0 - 3 = 0 is pink, and 0 + 5 - 0 = 5 with
    ''' zero stock is yellow.
    ''' </summary>
    Private Sub 物料清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 物料清單_dgv.RowPostPaint
        Dim aPen As New Pen(Color.Blue, 2)
        ' The last row has no following row to compare with, so the pen is released and painting
        ' stops here.
        If e.RowIndex = 物料清單_dgv.Rows.Count - 1 Then
            aPen.Dispose()
            Exit Sub
        Else
            If 物料清單_dgv.Item("供應商", e.RowIndex).Value.ToString <> 物料清單_dgv.Item("供應商", e.RowIndex + 1).Value.ToString Then
                ' The line starts after the row header width when headers are shown, otherwise at
                ' the grid's left edge.
                Dim iStartX As Integer = CInt(IIf(物料清單_dgv.RowHeadersVisible, 物料清單_dgv.RowHeadersWidth, 0))
                ' The line is drawn on the bottom pixel row of the painted row.
                Dim iEndY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                ' The end point is the width of all visible columns shifted by the horizontal
                ' scroll offset, so the line follows scrolled content.
                Dim iEndX As Integer = iStartX + 物料清單_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 物料清單_dgv.HorizontalScrollingOffset
                e.Graphics.DrawLine(aPen, iStartX, iEndY, iEndX, iEndY)
            Else
                For i As Integer = 0 To 物料清單_dgv.Rows.Count - 1
                    ' Val turns empty or non-numeric cells into 0. Because the pink test comes
                    ' first, a row with zero net stock is pink even when its stock is zero and it
                    ' has pending quantities.
                    If Val(物料清單_dgv.Item("庫存", i).Value) + Val(物料清單_dgv.Item("未入庫", i).Value) - Val(物料清單_dgv.Item("未出庫", i).Value) = 0 Then
                        物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf Val(物料清單_dgv.Item("庫存", i).Value) = 0 And (Val(物料清單_dgv.Item("未入庫", i).Value) <> 0 Or Val(物料清單_dgv.Item("未出庫", i).Value) <> 0) Then
                        物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    ElseIf Val(物料清單_dgv.Item("庫存", i).Value) + Val(物料清單_dgv.Item("未入庫", i).Value) - Val(物料清單_dgv.Item("未出庫", i).Value) <> 0 Then
                        物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    End If
                Next i
            End If
        End If
        aPen.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps only the file name of the last dropped path. A working copy is trimmed one character
    ''' at a time from the right until it ends in a backslash, counting the trimmed characters in i.
    ''' Those i characters are then taken from the full path. For example, C:\a\pic.jpg trims 7
    ''' characters and yields pic.jpg.
    ''' </summary>
    Private Sub 檔案名稱_tb_DragEnter(sender As Object, e As DragEventArgs) Handles 檔案名稱_tb.DragEnter
        Dim i As Integer

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then   ' 如果拉到 TextBox 上的物件是檔案
            Try
                ' When several files are dropped, only the last path in the array is used.
                Dim fPaths As String() = e.Data.GetData(DataFormats.FileDrop)
                檔案名稱_tb.Text = fPaths(fPaths.Length - 1)
            Catch ex As Exception
                ' On failure the message is shown and the handler exits before any trimming.
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End If
        ' i counts how many characters were removed before a backslash was found.
        i = 0
        檔名讀取_tb.Text = 檔案名稱_tb.Text
        If 檔案名稱_tb.Text = "" Then

        ElseIf 1 > 0 Then
            Dim MSG = 1
            ' The loop counter doubles as a stop flag: setting it to 9999 ends the loop after the
            ' current pass.
            For MSG = 0 To 9999
                Dim longnum As Integer
                longnum = Len(檔名讀取_tb.Text)
                If Microsoft.VisualBasic.Right(檔名讀取_tb.Text, 1) <> "\" Then
                    longnum = longnum - 1
                    i = i + 1
                    ' When no backslash is found before one character remains, both textboxes are
                    ' cleared, so a bare name without a folder is rejected.
                    If longnum = 0 Then
                        檔名讀取_tb.Text = ""
                        檔案名稱_tb.Text = ""
                        MSG = 9999
                    Else
                        檔名讀取_tb.Text = Microsoft.VisualBasic.Left(檔名讀取_tb.Text, longnum)
                    End If
                Else
                    檔名讀取_tb.Text = Microsoft.VisualBasic.Right(檔案名稱_tb.Text, i)
                    檔案名稱_tb.Text = 檔名讀取_tb.Text
                    MSG = 9999
                End If
            Next MSG
        End If
    End Sub

    ''' <summary>
    ''' Appends every dropped path, each followed by a newline, to the text DragEnter left in the
    ''' textbox.
    ''' </summary>
    Private Sub 檔案名稱_tb_DragDrop(sender As Object, e As DragEventArgs) Handles 檔案名稱_tb.DragDrop
        Dim files As System.Array = e.Data.GetData(DataFormats.FileDrop)
        For Each path As String In files
            檔案名稱_tb.AppendText(path & Environment.NewLine)
        Next
    End Sub

    '選擇業務
    Private Sub 業務1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務1_cb.SelectedIndexChanged
        ' Changing the salesperson reloads list 1.
        Set_清單1()
    End Sub

    '選擇地區
    Private Sub 地區_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 地區_cb.SelectedIndexChanged
        ' Three cases. If region and keyword are both empty, the supplier combos are cleared and
        ' the full list is reloaded. If the region is cleared while a keyword exists, the keyword
        ' and combos are cleared. If a region is chosen, the keyword is cleared and that region's
        ' suppliers are loaded.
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
    ''' Same three-way rule as the first region combo, applied to the controls of list 1.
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

    '選擇供應商
    Private Sub 供應商_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        ' Supplier name and code combos are filled in the same order, so copying the index keeps
        ' them paired. This only happens while a region is selected.
        If 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商編碼_cb.SelectedIndex = 供應商_cb.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Pairs the supplier name and code combos of list 1 by index, as the first pair does.
    ''' </summary>
    Private Sub 供應商1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商1_cb.SelectedIndexChanged
        If 地區1_cb.Text <> "" Then
            查詢1_tb.Text = ""
            供應商編碼1_cb.SelectedIndex = 供應商1_cb.SelectedIndex
        End If
    End Sub

    '選擇供應商編號
    Private Sub 供應商編碼_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編碼_cb.SelectedIndexChanged
        ' Selecting a code selects the matching supplier name, copies the code into 供應商編碼_tb for
        ' later inserts, and reloads the list.
        If 地區_cb.Text <> "" Then
            查詢_tb.Text = ""
            供應商_cb.SelectedIndex = 供應商編碼_cb.SelectedIndex
            供應商編碼_tb.Text = 供應商編碼_cb.Text
            Set_清單()
        End If
    End Sub

    ''' <summary>
    ''' Same pairing for list 1, followed by a reload of list 1.
    ''' </summary>
    Private Sub 供應商編碼1_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編碼1_cb.SelectedIndexChanged
        If 地區1_cb.Text <> "" Then
            查詢1_tb.Text = ""
            供應商1_cb.SelectedIndex = 供應商編碼1_cb.SelectedIndex
            供應商編碼1_tb.Text = 供應商編碼1_cb.Text
            Set_清單1()
        End If
    End Sub

    '關鍵字查詢
    Private Sub 查詢_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 查詢_tb.KeyPress
        ' Pressing Enter (character 13) runs the keyword search. The text goes into PA, the list
        ' reloads, and then the region is cleared so the keyword and region filters don't mix.
        If e.KeyChar = Chr(13) Then
            供應商_cb.Items.Clear()
            供應商編碼_cb.Items.Clear()
            PA = 查詢_tb.Text
            Set_清單()
            地區_cb.Text = ""
        Else

        End If
    End Sub

    Private Sub 查詢1_tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 查詢1_tb.KeyPress
        ' Enter here also sets the 關鍵字 flag before passing the keyword in PA and calling Set_清單.
        If e.KeyChar = Chr(13) Then
            供應商1_cb.Items.Clear()
            供應商編碼1_cb.Items.Clear()
            關鍵字 = True
            PA = 查詢1_tb.Text
            Set_清單()
            地區1_cb.Text = ""
        Else

        End If
    End Sub

    Private Sub 清空_bt_Click(sender As Object, e As EventArgs) Handles 清空_bt.Click
        查詢_tb.Text = ""
        地區_cb.Text = ""
    End Sub

    Private Sub 清空1_bt_Click(sender As Object, e As EventArgs) Handles 清空1_bt.Click
        業務1_cb.Text = ""
        查詢1_tb.Text = ""
        地區1_cb.Text = ""
    End Sub

    '指定倉庫
    Private Sub 指定倉庫_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 指定倉庫_cb.SelectedIndexChanged
        ' PA6 carries the chosen warehouse name to the lookup. Only the first returned row fills
        ' the level and number, and conn is closed whether or not a row was found.
        PA6 = 指定倉庫_cb.Text
        SQL_指定倉儲_資料讀取()
        If dr.Read Then
            倉庫級別_tb.Text = dr("倉級")
            倉庫編號_tb.Text = dr("倉名編號")
        End If
        conn.Close()
    End Sub

    '倉儲狀態選擇
    Private Sub 倉儲狀態_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 倉儲狀態_cb.SelectedIndexChanged
        儲態編號_cb.SelectedIndex = 倉儲狀態_cb.SelectedIndex
    End Sub

    ''' <summary>
    ''' These two combos mirror each other's index. Setting an unchanged SelectedIndex raises no new
    ''' event, so the pair doesn't loop.
    ''' </summary>
    Private Sub 儲態編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 儲態編號_cb.SelectedIndexChanged
        倉儲狀態_cb.SelectedIndex = 儲態編號_cb.SelectedIndex
    End Sub

    Private Sub 訂製狀態_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 訂製狀態_cb.SelectedIndexChanged
        訂製編碼_cb.SelectedIndex = 訂製狀態_cb.SelectedIndex
        ' Only custom code MA0001 preloads the unit price, taken from cost looked up by item
        ' number in PA12. Other codes, or no cost row, set the price to 0.
        If 訂製編碼_cb.Text = "MA0001" Then
            PA12 = 料號_tb.Text
            SQL_銷售明細表_成本讀取()
            If dr.Read Then
                採購單價_nud.Value = dr("成本")
            Else
                採購單價_nud.Value = 0
            End If
            conn.Close()
        Else
            採購單價_nud.Value = 0
        End If
    End Sub

    Private Sub 訂製編碼_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 訂製編碼_cb.SelectedIndexChanged
        訂製狀態_cb.SelectedIndex = 訂製編碼_cb.SelectedIndex
    End Sub

    Private Sub Set_日期格式轉換()
        ' DTP holds today with slashes and DTP1 the same date as eight digits, such as 20240105.
        DTP = Format(Today(), "yyyy/MM/dd")
        DTP1 = Format(Today(), "yyyyMMdd")
    End Sub

    '採購清單轉入庫存調整申請單
    Private Sub 選定內容加入庫存調整申請單_bt_Click(sender As Object, e As EventArgs) Handles 選定內容加入庫存調整申請單_bt.Click
        ' The checks run in order: item, storage status, warehouse, custom status. Only the first
        ' missing value is reported, and nothing is written until all four are present.
        If 料號_tb.Text = "" Then
            MsgBox("請選擇物料，調整庫存需要指定物料!!")
        Else
            If 儲態編號_cb.Text = "" Then
                MsgBox("倉儲狀態是一定要選擇的!!")
            Else
                If 指定倉庫_cb.Text = "" Then
                    MsgBox("指定倉庫是一定要選擇的!!")
                Else
                    If 訂製狀態_cb.Text = "" Then
                        MsgBox("物品的訂製狀態也是一定要選擇的!!")
                    Else

                        SQL_採購控制表_最後一筆資料()
                        If dr.Read Then
                            ' The serial's numeric part is the last 9 characters of the newest
                            ' 資料流水號. With no records, counting starts from 0.
                            EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
                        Else
                            EDR = 0
                        End If
                        conn.Close()
                        ' The next serial is one more than the last. It is zero-padded to 9 digits
                        ' after PU, so 42 becomes PU000000042, and values above 99999999 get no
                        ' padding.
                        EDR += 1
                        If EDR < 10 Then
                            ESTR = "PU00000000" + CStr(EDR)
                        ElseIf EDR > 9 And EDR < 100 Then
                            ESTR = "PU0000000" + CStr(EDR)
                        ElseIf EDR > 99 And EDR < 1000 Then
                            ESTR = "PU000000" + CStr(EDR)
                        ElseIf EDR > 999 And EDR < 10000 Then
                            ESTR = "PU00000" + CStr(EDR)
                        ElseIf EDR > 9999 And EDR < 100000 Then
                            ESTR = "PU0000" + CStr(EDR)
                        ElseIf EDR > 99999 And EDR < 1000000 Then
                            ESTR = "PU000" + CStr(EDR)
                        ElseIf EDR > 999999 And EDR < 10000000 Then
                            ESTR = "PU00" + CStr(EDR)
                        ElseIf EDR > 9999999 And EDR < 100000000 Then
                            ESTR = "PU0" + CStr(EDR)
                        ElseIf EDR > 99999999 Then
                            ESTR = "PU" + CStr(EDR)
                        End If
                        ' Insert parameters: serial, supplier code, item, storage code, custom
                        ' code, warehouse number, quantity, unit price and total. For example, 5 ×
                        ' 12.5 gives NU3 = 62.5. The current user and today's date go in PA9 and
                        ' PA10, and the remaining text fields and BL1 are set empty or False.
                        PA1 = ESTR
                        PA2 = ""
                        PA3 = 供應商編碼_tb.Text
                        PA4 = 料號_tb.Text
                        PA5 = 儲態編號_cb.Text
                        PA6 = 訂製編碼_cb.Text
                        PA7 = 倉庫編號_tb.Text
                        PA8 = ""
                        NU1 = 採購數量_nud.Value
                        NU2 = 採購單價_nud.Value
                        NU3 = NU1 * NU2
                        PA9 = gUserName
                        PA10 = Format(Today(), "yyyy/MM/dd")
                        PA11 = ""
                        PA12 = ""
                        BL1 = False

                        SQL_採購控制表_新增()

                        ' The purchase list is reloaded so the new record appears.
                        Set_清單1()

                    End If
                End If
            End If
        End If

    End Sub

    '檔案儲存方式
    Private Sub 窄間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距_ch.Click
        小間距_ch.Checked = True                                            ' Yes Radio Button
        中間距_ch.Checked = False
        大間距_ch.Checked = False
        存檔1()
        ' The three spacing checkboxes behave as a radio group: the clicked one is forced on and
        ' the others off. Grid edits are saved with 存檔1 before list 1 is reloaded.
        Set_清單1()
    End Sub

    Private Sub 中間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = True                                            ' Yes Radio Button
        大間距_ch.Checked = False
        存檔1()
        Set_清單1()
    End Sub

    Private Sub 大間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = False
        大間距_ch.Checked = True                                            ' Yes Radio Button
        存檔1()
        Set_清單1()
    End Sub

    '轉存修改後的資料庫_採購清單中
    Private Sub 存檔1()
        ' Writes every purchase-grid row back through SQL_採購控制表_存檔, updating the progress bar as
        ' it goes.
        For i = 0 To 採購清單_dgv.Rows.Count - 1
            資料數 = 採購清單_dgv.Rows.Count
            MyModule1.進度條()
            ' A row is skipped when it belongs to another applicant and the login level is 3 or
            ' higher. At level 2, every row is saved.
            If gUserName <> 採購清單_dgv.Item("申請人", i).Value And Val(登入人級別) >= 3 Then

            Else
                PA = 採購清單_dgv.Item("資料流水號", i).Value
                PA1 = 採購清單_dgv.Item("物料狀態", i).Value
                PA2 = 採購清單_dgv.Item("訂製狀態", i).Value
                PA3 = 採購清單_dgv.Item("倉儲狀態", i).Value
                PA4 = 採購清單_dgv.Item("備註", i).Value.ToString
                PA5 = 採購清單_dgv.Item("採購日期", i).Value.ToString
                PA6 = 採購清單_dgv.Item("預計進廠日", i).Value.ToString
                NU1 = 採購清單_dgv.Item("數量", i).Value
                NU2 = 採購清單_dgv.Item("成本", i).Value
                ' The stored total is quantity times cost, recomputed from the grid values rather
                ' than read from a cell.
                NU3 = NU1 * NU2

                SQL_採購控制表_存檔()
            End If
        Next
        ' The progress bar and 最終數 are reset once all rows are processed.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        存檔1()

        MsgBox("修改完成。")
    End Sub

    Private Sub 刪除單據上點選的資料_bt_Click(sender As Object, e As EventArgs) Handles 刪除單據上點選的資料_bt.Click
        ' Uses the same ownership rule as 存檔1. The row to delete is identified by 項次 in PA, and
        ' the list reloads whether or not anything was deleted.
        If gUserName <> 申請人_tb.Text And Val(登入人級別) >= 3 Then
            MsgBox("不能修改其他申請人的資料")
        Else
            PA = 項次_tb.Text
            SQL_採購控制表_刪除()
            MsgBox("已刪除選中的資料")
        End If
        Set_清單1()
    End Sub

    Private Sub 讀取資料夾路徑_bt_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.Click
        ' Only an OK result navigates the browser, so cancelling leaves it unchanged.
        If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then '防止按下"取消"按鈕後的錯誤 
            本機資料夾_wb.Navigate(Me.FolderBrowserDialog1.SelectedPath)
        End If
    End Sub

    '圖檔入系統
    Private Sub 圖檔入系統_bt_Click(sender As Object, e As EventArgs) Handles 圖檔入系統_bt.Click
        ' A purchase row must be selected and a file name present before a drawing can be
        ' attached.
        If 項次_tb.Text = "" Then
            MsgBox("請先選擇要指定訂製圖檔的採購資料!!")
            Exit Sub
        ElseIf 檔案名稱_tb.Text = "" Then
            Exit Sub
        End If

        Dim 檔案類型, st As String
        ' Finds the extension by reading the reversed name until a dot within the first 10
        ' characters, then reversing the collected letters. For example, pic.jpeg gives jpeg. With
        ' no dot in range, the value stays reversed and fails the format test.
        st = StrReverse(檔案名稱_tb.Text)
        For i As Integer = 1 To 10
            If i = 1 Then
                檔案類型 = Microsoft.VisualBasic.Left(st, i)
            Else
                If Mid(st, i, 1) = "." Then
                    檔案類型 = StrReverse(檔案類型)
                    Exit For
                Else
                    檔案類型 = 檔案類型 + (Mid(st, i, 1))
                End If
            End If
        Next

        ' Only the all-lowercase or all-uppercase spellings listed are accepted, so Jpg goes to
        ' the rejection branch.
        If 檔案類型 = "PNG" Or 檔案類型 = "png" Or 檔案類型 = "GIF" Or 檔案類型 = "gif" Or 檔案類型 = "BMP" Or 檔案類型 = "bmp" Or 檔案類型 = "JPG" Or 檔案類型 = "jpg" Or 檔案類型 = "JPEG" Or 檔案類型 = "jpeg" Then
            Dim 版次計算 As Integer

            ' The version starts at V01. Otherwise its last two digits are incremented and padded,
            ' so V09 becomes V10.
            If 版次_tb.Text = "" Then
                版次_tb.Text = "V01"
            Else
                版次計算 = Microsoft.VisualBasic.Right(版次_tb.Text, 2)

                版次計算 += 1
                If 版次計算 < 10 Then
                    版次_tb.Text = "V0" + CStr(版次計算)
                Else
                    版次_tb.Text = "V" + CStr(版次計算)
                End If
            End If
            ' The row, order number, new version and file name are passed to the image insert and
            ' record update.
            PA1 = 項次_tb.Text
            PA2 = 單號1_tb.Text
            PA3 = 版次_tb.Text
            PA4 = 檔案名稱_tb.Text

            SQL_採購控制表_圖片新增()

            SQL_採購控制表_修改()
            conn.Close()

            ' After the database steps, the file at Target1 plus its name is removed from the FTP
            ' folder with DELE. A failed FTP response raises an exception and the rest of the
            ' handler is skipped.
            Dim wrSourceRequest As FtpWebRequest = WebRequest.Create(New Uri(Target1 + 檔案名稱_tb.Text)) ' 建立請求 
            Dim myCredential As New NetworkCredential(FTP帳號, FTP密碼)    ' 身分認證相關 
            wrSourceRequest.Credentials = myCredential
            wrSourceRequest.Method = "DELE"                                 ' 設定執行作業 
            wrSourceRequest.UseBinary = True                                ' 是否使用二進位 
            Dim FileSrcResponse As FtpWebResponse = wrSourceRequest.GetResponse()     ' 取回來源檔案資訊 
            FileSrcResponse.Close()

            FTP資料夾_wb.Refresh()
            物料圖2_pb.Image = Nothing

            ' The drawing is read back for this row and version. Each returned row replaces the
            ' picture, so the last one is shown.
            PA15 = 項次_tb.Text
            PA16 = 版次_tb.Text
            SQL_採購控制表_訂製圖片()

            Do While dr.Read
                Dim b() As Byte = {}
                b = dr.Item("圖片")
                Dim ms As New MemoryStream(b)
                物料圖2_pb.Image = Image.FromStream(ms)
            Loop
            conn.Close()
            物料圖2_pb.SizeMode = PictureBoxSizeMode.Zoom

            存檔1()

            ' Both lists are reloaded so they show the new version.
            Set_清單5()
            Set_清單1()
            檔案名稱_tb.Text = ""
        Else
            ' A rejected file is also deleted from the FTP folder, as the message tells the user.
            MsgBox("上傳文件並非常用圖片格式，文件已自動刪除，請專換成常用圖片檔案再行操作。")
            Dim wrSourceRequest As FtpWebRequest = WebRequest.Create(New Uri(Target1 + 檔案名稱_tb.Text)) ' 建立請求 
            Dim myCredential As New NetworkCredential(FTP帳號, FTP密碼)    ' 身分認證相關 
            wrSourceRequest.Credentials = myCredential
            wrSourceRequest.Method = "DELE"                                 ' 設定執行作業 
            wrSourceRequest.UseBinary = True                                ' 是否使用二進位 
            Dim FileSrcResponse As FtpWebResponse = wrSourceRequest.GetResponse()     ' 取回來源檔案資訊 
            FileSrcResponse.Close()

            FTP資料夾_wb.Refresh()

            檔案名稱_tb.Text = ""
        End If
    End Sub

    '下載訂製圖檔
    Private Sub 下載圖檔_bt_Click(sender As Object, e As EventArgs) Handles 下載圖檔_bt.Click
        '讀出圖片
        If 物料圖1_pb.Image Is Nothing Then
            ' The download only proceeds when a picture is shown for the selected record.
            MsgBox("所選擇的資料沒有圖片檔案，無法下載。")
        Else
            '下載圖片的檔名
            With SaveFileDialog1
                ' The save dialog offers only .jpg, and proposes order number, item number and
                ' version joined by dashes.
                .Filter = "所有文件(*.jpg)|*.jpg"
            End With
            SaveFileDialog1.FileName = 單號1_tb.Text + "-" + 料號_tb.Text + "-" + 版次_tb.Text + ".jpg"
            '檔名目錄
            Dim result As DialogResult = SaveFileDialog1.ShowDialog()
            下載檔名_tb.Text = SaveFileDialog1.FileName
            ' The chosen path is already copied to 下載檔名_tb before a cancel is checked.
            If result = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            PA15 = 項次_tb.Text
            PA16 = 版次_tb.Text
            ' ds3 is cleared first, so Fill doesn't add to rows left from an earlier download.
            ds3.Clear()

            SQL_採購控制表_訂製圖片下載()
            da.Fill(ds3)

            If ds3.Tables(0).Rows.Count > 0 Then
                ' The first row's image bytes are written whole to the chosen file. With no rows,
                ' no file is created, but completion is still reported.
                Dim bytBLOBData() As Byte = ds3.Tables(0).Rows(0).Item("圖片")
                Dim FS As FileStream

                FS = File.Create(下載檔名_tb.Text, bytBLOBData.Length - 1)
                FS.Write(bytBLOBData, 0, bytBLOBData.Length)
                FS.Close()
            End If
            conn.Close()
            MsgBox("下載完成")
        End If
    End Sub

    Private Sub 大圖預覽_bt_Click(sender As Object, e As EventArgs) Handles 大圖預覽_bt.Click
        ' The large preview needs both a selected row and a version.
        If 項次_tb.Text = "" Or 版次_tb.Text = "" Then
            MsgBox("沒有訂製圖或是沒有決哲訂製圖")
        Else
            採購訂製大圖.ShowDialog()
        End If
    End Sub

End Class
