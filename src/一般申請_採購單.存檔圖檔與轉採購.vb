' Backs a purchase-request form: it keeps paired name/code selectors in step, files grid rows as
' purchase-control records with generated "PU" serials, saves grid edits back, attaches revisioned
' custom drawings, and converts a request into an approved purchase. Data reaches the database
' only through the shared PA/NU/BL values, which are assigned just before each SQL_ call as its
' inputs. Read-style calls leave dr and conn for the caller, which reads dr and then closes conn.
' Set_清單 routines run after each change so the grids show the new state.
Imports System.IO
Imports System.Net

Partial Public Class 一般申請_採購單
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Numeric part of the newest purchase serial, incremented to give the next one.
    ''' </summary>
    Dim EDR As Integer
    ''' <summary>
    ''' Next serial: "PU" followed by EDR zero-padded to nine digits.
    ''' </summary>
    Dim ESTR As String

    ''' <summary>
    ''' The controls ending in "1" supply the converted purchase in 轉採購_bt_Click; 訂製編碼1_cb and
    ''' 儲態編號1_cb are TextBoxes, so only their Text is read.
    ''' </summary>
    Friend WithEvents 單號_tb As TextBox
    Friend WithEvents 倉庫編號1_tb As TextBox
    Friend WithEvents 訂製編碼1_cb As TextBox
    Friend WithEvents 儲態編號1_cb As TextBox
    Friend WithEvents 備註1_tb As TextBox
    Friend WithEvents 採購單價1_nud As NumericUpDown
    Friend WithEvents 採購數量1_nud As NumericUpDown
    Friend WithEvents 流水號_tb As TextBox
    Friend WithEvents 交貨日期_dtp As DateTimePicker
    Friend WithEvents 採購日期_dtp As DateTimePicker
    Friend WithEvents 未核准_ch As CheckBox
    Friend WithEvents 已核准_ch As CheckBox

    ''' <summary>
    ''' Looks up the chosen warehouse by its name in PA6; with no matching row both boxes keep their
    ''' old values, and conn is closed either way.
    ''' </summary>
    Private Sub 指定倉庫_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 指定倉庫_cb.SelectedIndexChanged
        PA6 = 指定倉庫_cb.Text
        SQL_指定倉儲_資料讀取()

        If dr.Read Then
            倉庫級別_tb.Text = dr("倉級")
            倉庫編號_tb.Text = dr("倉名編號")
        End If


        conn.Close()

    End Sub

    ''' <summary>
    ''' Paired with 儲態編號_cb: each mirrors the other's index, and the echo sets an index already in
    ''' place, so the two handlers do not loop.
    ''' </summary>
    Private Sub 倉儲狀態_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 倉儲狀態_cb.SelectedIndexChanged
        儲態編號_cb.SelectedIndex = 倉儲狀態_cb.SelectedIndex
    End Sub

    Private Sub 儲態編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 儲態編號_cb.SelectedIndexChanged
        倉儲狀態_cb.SelectedIndex = 儲態編號_cb.SelectedIndex

    End Sub

    ''' <summary>
    ''' Only the custom code "MA0001" prices the item from its recorded cost for the part number in
    ''' PA12; every other code, or a missing cost row, sets the unit price to 0.
    ''' </summary>
    Private Sub 訂製狀態_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 訂製狀態_cb.SelectedIndexChanged
        訂製編碼_cb.SelectedIndex = 訂製狀態_cb.SelectedIndex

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

    ''' <summary>
    ''' Sets the shared DTP and DTP1 to today in two forms, e.g. "2024/03/05" and "20240305".
    ''' </summary>
    Private Sub Set_日期格式轉換()
        DTP = Format(Today, "yyyy/MM/dd")
        DTP1 = Format(Today, "yyyyMMdd")
    End Sub

    ''' <summary>
    ''' Validates the four required selections, builds the next serial, reprices the item the same
    ''' way as 訂製狀態_cb, then inserts one general-request row.
    ''' </summary>
    Private Sub 選定內容加入庫存調整申請單_bt_Click(sender As Object, e As EventArgs) Handles 選定內容加入庫存調整申請單_bt.Click
        If 料號_tb.Text = "" Then
            MsgBox("請選擇物料，調整庫存需要指定物料!!")
            Exit Sub
        End If

        If 儲態編號_cb.Text = "" Then
            MsgBox("倉儲狀態是一定要選擇的!!")
            Exit Sub
        End If

        If 指定倉庫_cb.Text = "" Then
            MsgBox("指定倉庫是一定要選擇的!!")
            Exit Sub
        End If

        If 訂製狀態_cb.Text = "" Then
            MsgBox("物品的訂製狀態也是一定要選擇的!!")
            Exit Sub
        End If

        SQL_採購控制表_最後一筆資料()
        ' With no existing record EDR starts at 0, so the first serial is PU000000001.
        If dr.Read = True Then
            ' Takes the last nine characters of the newest serial: "PU000000123" gives
            ' "000000123", parsed to 123, so EDR becomes 124.
            EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        ' Pads by magnitude to keep nine digits: 124 falls in 100–999 and becomes "PU000000" & 124
        ' = "PU000000124".
        If EDR < 10 Then
            ESTR = "PU00000000" & EDR
        ElseIf EDR > 9 And EDR < 100 Then
            ESTR = "PU0000000" & EDR
        ElseIf EDR > 99 And EDR < 1000 Then
            ESTR = "PU000000" & EDR
        ElseIf EDR > 999 And EDR < 10000 Then
            ESTR = "PU00000" & EDR
        ElseIf EDR > 9999 And EDR < 100000 Then
            ESTR = "PU0000" & EDR
        ElseIf EDR > 99999 And EDR < 1000000 Then
            ESTR = "PU000" & EDR
        ElseIf EDR > 999999 And EDR < 10000000 Then
            ESTR = "PU00" & EDR
        ElseIf EDR > 9999999 And EDR < 100000000 Then
            ESTR = "PU0" & EDR
        ElseIf EDR > 99999999 Then
            ESTR = "PU" & EDR
        End If

        訂製編碼_cb.SelectedIndex = 訂製狀態_cb.SelectedIndex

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


        ' A general request carries no order number (PA2), no sales serial (PA13) and BL1 = 0,
        ' which sets it apart from a converted purchase (BL1 = 1). NU3 is quantity times unit
        ' price, e.g. 5 × 12.5 = 62.5.
        PA1 = ESTR
        PA2 = ""
        PA3 = 供應商編碼_cb.Text
        PA4 = 料號_tb.Text
        PA5 = 儲態編號_cb.Text
        PA6 = 訂製編碼_cb.Text
        PA7 = 倉庫編號_tb.Text
        PA8 = ""
        NU1 = 採購數量_nud.Value
        NU2 = 採購單價_nud.Value
        NU3 = NU1 * NU2
        PA9 = gUserName
        PA10 = Format(Today, "yyyy/MM/dd")
        PA11 = ""
        PA12 = ""
        PA13 = "" '一般申請沒有銷售流水
        BL1 = 0


        SQL_採購控制表_新增()

        Call Set_清單1()
    End Sub

    ''' <summary>
    ''' The three spacing boxes act as one choice through their Click handlers; each writes grid
    ''' edits via 存檔1 before Set_清單1 runs.
    ''' </summary>
    Private Sub 小間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 小間距_ch.Click
        小間距_ch.Checked = True
        中間距_ch.Checked = False
        大間距_ch.Checked = False

        存檔1()

        Call Set_清單1()

    End Sub

    Private Sub 中間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 中間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = True
        大間距_ch.Checked = False

        存檔1()

        Call Set_清單1()

    End Sub

    Private Sub 大間距_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 大間距_ch.Click
        小間距_ch.Checked = False
        中間距_ch.Checked = False
        大間距_ch.Checked = True

        存檔1()

        Call Set_清單1()

    End Sub

    ''' <summary>
    ''' Writes each grid row's status fields, note, dates, quantity and cost back by its 資料流水號,
    ''' recomputing the total as quantity × cost; 進度條 is called once per row with 資料數 as the row
    ''' count.
    ''' </summary>
    Private Sub 存檔1()
        For X = 0 To 採購清單_dgv.Rows.Count - 1
            資料數 = 採購清單_dgv.Rows.Count
            MyModule1.進度條()

            ' Users whose level is 3 or above save only their own rows; lower levels save every
            ' row.
            If gUserName <> 採購清單_dgv("申請人", X).Value And Val(登入人級別) >= 3 Then
                Continue For
            Else
                PA = 採購清單_dgv("資料流水號", X).Value
                PA1 = 採購清單_dgv("物料狀態", X).Value
                PA2 = 採購清單_dgv("訂製狀態", X).Value
                PA3 = 採購清單_dgv("倉儲狀態", X).Value
                PA4 = 採購清單_dgv("備註", X).Value.ToString()
                PA5 = 採購清單_dgv("採購日期", X).Value.ToString()
                PA6 = 採購清單_dgv("預計進廠日", X).Value.ToString()
                NU1 = 採購清單_dgv("數量", X).Value
                NU2 = 採購清單_dgv("成本", X).Value
                NU3 = NU1 * NU2
                SQL_採購控制表_存檔()
            End If

        Next

        ' Resets the main window's progress bar and 最終數 after the loop.
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        存檔1()
        MsgBox("修改完成。")
    End Sub

    ''' <summary>
    ''' Uses the same ownership rule as 存檔1; Set_清單1 runs whether or not the row was deleted.
    ''' </summary>
    Private Sub 刪除單據上點選的資料_bt_Click(sender As Object, e As EventArgs) Handles 刪除單據上點選的資料_bt.Click
        If gUserName <> 申請人_tb.Text And Val(登入人級別) >= 3 Then
            MsgBox("不能修改其他申請人的資料")
        Else
            PA = 項次_tb.Text
            SQL_採購控制表_刪除()
            MsgBox("已刪除選中的資料")
        End If

        Call Set_清單1()
    End Sub

    ''' <summary>
    ''' Shows the chosen local folder in the browser control.
    ''' </summary>
    Private Sub 讀取資料夾路徑_bt_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.Click


        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            本機資料夾_wb.Navigate(FolderBrowserDialog1.SelectedPath)
        End If
    End Sub

    ''' <summary>
    ''' Stores the named FTP file as the selected row's next drawing revision, removes the FTP copy,
    ''' reloads the stored image, then saves and refreshes the grids.
    ''' </summary>
    Private Sub 圖檔入系統_bt_Click(sender As Object, e As EventArgs) Handles 圖檔入系統_bt.Click
        Dim B As Integer

        If 項次_tb.Text = "" Then
            MsgBox("請先選擇要指定訂製圖檔的採購資料!!")
            Exit Sub
        End If

        If 檔案名稱_tb.Text <> "" Then

            ' Reads the extension backwards, scanning at most ten characters for a dot: "a.jpeg"
            ' reversed is "gepj.a", collecting "gepj" until the dot at position 5, then reversing
            ' to "jpeg".
            Dim Left20dot As String
            Dim Left10Str = StrReverse(檔案名稱_tb.Text)

            For intI = 1 To 10
                If intI = 1 Then
                    Left20dot = Microsoft.VisualBasic.Left(Left10Str, intI)
                Else
                    If Mid(Left10Str, intI, 1) = "." Then
                        Left20dot = StrReverse(Left20dot)
                        Exit For
                    Else
                        Left20dot = Left20dot & Mid(Left10Str, intI, 1)
                    End If
                End If
            Next

            '檢查輸入文件名稱是否是圖片格式，若是才運行，若否，則刪除
            If Left20dot = "PNG" Or Left20dot = "png" _
            Or Left20dot = "GIF" Or Left20dot = "gif" _
            Or Left20dot = "BMP" Or Left20dot = "bmp" _
            Or Left20dot = "JPG" Or Left20dot = "jpg" _
            Or Left20dot = "JPEG" Or Left20dot = "jpeg" Then
                '   文件名有輸入

                If 版次_tb.Text = "" Then
                    版次_tb.Text = "V01"
                Else
                    ' Bumps the two-digit revision: "V09" gives 9 + 1 = 10 and becomes "V10"; an
                    ' empty revision starts at "V01".
                    B = CInt(Microsoft.VisualBasic.Right(版次_tb.Text, 2))
                    B = B + 1
                    If B < 10 Then
                        版次_tb.Text = "V0" & B
                    Else
                        版次_tb.Text = "V" & B
                    End If
                End If

                PA1 = 項次_tb.Text
                PA2 = 單號1_tb.Text
                PA3 = 版次_tb.Text
                PA4 = 檔案名稱_tb.Text


                ' The picture insert and row update both run before conn is closed, and before the
                ' FTP file is deleted.
                SQL_採購控制表_圖片新增()
                SQL_採購控制表_修改()
                conn.Close()


                ' Deletes the uploaded file from the FTP folder at Target1 once its content is in
                ' the database; GetResponse throws a WebException if the server refuses.
                Dim FTP_Request As FtpWebRequest = FtpWebRequest.Create(New Uri(Target1 & 檔案名稱_tb.Text))
                Dim FTP_Response As FtpWebResponse
                Dim FTP_Credentials As New NetworkCredential(FTP帳號, FTP密碼)

                FTP_Request.Credentials = FTP_Credentials
                FTP_Request.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                FTP_Request.UseBinary = True
                FTP_Response = CType(FTP_Request.GetResponse(), FtpWebResponse)
                FTP_Response.Close()

                FTP資料夾_wb.Refresh()
                ' Releases the old image before reloading, so the picture box does not hold a
                ' disposed image.
                If 物料圖2_pb.Image IsNot Nothing Then 物料圖2_pb.Image.Dispose()
                物料圖2_pb.Image = Nothing

                PA15 = 項次_tb.Text
                PA16 = 版次_tb.Text

                SQL_採購控制表_訂製圖片()
                ' Each row replaces and disposes the previous image, so the last row read is the
                ' one shown.
                While dr.Read
                    Dim img As Byte() = {}
                    img = CType(dr("圖片"), Byte())
                    Dim ms As New MemoryStream(img)
                    If 物料圖2_pb.Image IsNot Nothing Then 物料圖2_pb.Image.Dispose()
                    物料圖2_pb.Image = Image.FromStream(ms)
                End While
                conn.Close()


                物料圖2_pb.SizeMode = PictureBoxSizeMode.Zoom
                存檔1()
                Call Set_清單5()
                Call Set_清單1()
                檔案名稱_tb.Text = ""


            Else
                ' A file that is not an accepted image is still deleted from the FTP folder, and
                ' nothing is written to the database.
                MsgBox("上傳文件並非常用圖片格式，文件已自動刪除，請專換成常用圖片檔案再行操作。")
                Dim FTP_Request As FtpWebRequest = FtpWebRequest.Create(New Uri(Target1 & 檔案名稱_tb.Text))
                Dim FTP_Response As FtpWebResponse
                Dim FTP_Credentials As New NetworkCredential(FTP帳號, FTP密碼)

                FTP_Request.Credentials = FTP_Credentials
                FTP_Request.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                FTP_Request.UseBinary = True
                FTP_Response = CType(FTP_Request.GetResponse(), FtpWebResponse)
                FTP_Response.Close()

                FTP資料夾_wb.Refresh()

                檔案名稱_tb.Text = ""

            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves the selected row's stored drawing for its current revision to a local file chosen by
    ''' the user.
    ''' </summary>
    Private Sub 下載圖檔_bt_Click(sender As Object, e As EventArgs) Handles 下載圖檔_bt.Click

        If 物料圖2_pb.Image Is Nothing Then
            MsgBox("所選擇的資料沒有圖片檔案，無法下載。")
            Exit Sub
        End If

        Dim dig As DialogResult

        With SaveFileDialog1
            .Filter = "所有文件(*.jpg)|*.jpg"
        End With

        ' Default name is order-part-revision.jpg, e.g. "A01-P100-V02.jpg".
        SaveFileDialog1.FileName = 單號1_tb.Text & "-" & 料號_tb.Text & "-" & 版次_tb.Text & ".jpg"
        dig = SaveFileDialog1.ShowDialog()

        下載檔名_tb.Text = SaveFileDialog1.FileName

        ' 下載檔名_tb already holds the dialog's name, even when the user cancels.
        If dig = DialogResult.Cancel Then
            Exit Sub
        End If

        PA15 = 項次_tb.Text
        PA16 = 版次_tb.Text

        ' A DataSet of its own, so the download neither adds to an earlier one nor touches 區域庫存's ds3.
        Dim ds3 As New DataSet


        SQL_採購控制表_訂製圖片下載()


        da.Fill(ds3)

        If ds3.Tables(0).Rows.Count > 0 Then
            Dim img2 As Byte() = {}
            img2 = CType(ds3.Tables(0).Rows(0).Item("圖片"), Byte())
            ' The second argument of File.Create is a buffer size, not a length; Write then writes
            ' every byte of the image.
            Dim fs As FileStream = File.Create(下載檔名_tb.Text, img2.Length - 1)
            fs.Write(img2, 0, img2.Length)
            fs.Close()
        End If
        conn.Close()
        MsgBox("下載完成")

    End Sub

    ''' <summary>
    ''' PA15 and PA16 pass the row and revision to 採購訂製大圖 before it opens.
    ''' </summary>
    Private Sub 大圖預覽_bt_Click(sender As Object, e As EventArgs) Handles 大圖預覽_bt.Click
        If 項次_tb.Text = "" Or 版次_tb.Text = "" Then
            MsgBox("沒有訂製圖或是沒有決哲訂製圖")
        Else
            PA15 = 項次_tb.Text
            PA16 = 版次_tb.Text
            採購訂製大圖.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Gives each grid its own new font, then disposes the old ones, skipping any instance shared
    ''' between grids so none is disposed twice.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        Dim 舊字體1 As Font = 採購清單_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體2 As Font = 區域庫存_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體3 As Font = 物料清單_dgv.RowsDefaultCellStyle.Font
        採購清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        區域庫存_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        物料清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        If 舊字體1 IsNot Nothing Then 舊字體1.Dispose()
        If 舊字體2 IsNot Nothing AndAlso 舊字體2 IsNot 舊字體1 Then 舊字體2.Dispose()
        If 舊字體3 IsNot Nothing AndAlso 舊字體3 IsNot 舊字體1 AndAlso 舊字體3 IsNot 舊字體2 Then 舊字體3.Dispose()
    End Sub

    ''' <summary>
    ''' Converts the selected order into a purchase row flagged BL1 = 1, carrying the order number,
    ''' purchase and delivery dates, and sales serial from 流水號_tb.
    ''' </summary>
    Private Sub 轉採購_bt_Click(sender As Object, e As EventArgs) Handles 轉採購_bt.Click

        If 單號_tb.Text = "" Then
            MsgBox("請選擇單號!!")
            Exit Sub
        End If

        ' PA carries the order number into the newest-serial lookup.
        PA = 單號_tb.Text
        SQL_採購控制表_最後一筆資料()
        If dr.Read = True Then
            EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        If EDR < 10 Then
            ESTR = "PU00000000" & EDR
        ElseIf EDR > 9 And EDR < 100 Then
            ESTR = "PU0000000" & EDR
        ElseIf EDR > 99 And EDR < 1000 Then
            ESTR = "PU000000" & EDR
        ElseIf EDR > 999 And EDR < 10000 Then
            ESTR = "PU00000" & EDR
        ElseIf EDR > 9999 And EDR < 100000 Then
            ESTR = "PU0000" & EDR
        ElseIf EDR > 99999 And EDR < 1000000 Then
            ESTR = "PU000" & EDR
        ElseIf EDR > 999999 And EDR < 10000000 Then
            ESTR = "PU00" & EDR
        ElseIf EDR > 9999999 And EDR < 100000000 Then
            ESTR = "PU0" & EDR
        ElseIf EDR > 99999999 Then
            ESTR = "PU" & EDR
        End If

        PA1 = ESTR
        PA2 = 單號_tb.Text
        PA3 = 供應商編碼_cb.Text
        PA4 = 料號_tb.Text
        PA5 = 儲態編號1_cb.Text
        PA6 = 訂製編碼1_cb.Text
        PA7 = 倉庫編號1_tb.Text
        PA8 = 備註1_tb.Text
        NU1 = 採購數量1_nud.Value
        NU2 = 採購單價1_nud.Value
        NU3 = NU1 * NU2
        PA9 = gUserName
        PA10 = Format(Today, "yyyy/MM/dd")
        PA11 = Format(採購日期_dtp.Value, "yyyy/MM/dd")
        PA13 = 流水號_tb.Text
        BL1 = 1
        PA12 = Format(交貨日期_dtp.Value, "yyyy/MM/dd")

        SQL_採購控制表_新增()

        未核准_ch.Checked = False
        已核准_ch.Checked = True

        ' Setting Checked in code does not raise the Click handlers, so the lists are refreshed
        ' here directly.
        Call Set_清單1()
        Call Set_清單4()
    End Sub

    ''' <summary>
    ''' 未核准_ch and 已核准_ch behave as a pair: a click forces one on and the other off, then reloads
    ''' the list.
    ''' </summary>
    Private Sub 未核准_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 未核准_ch.Click
        未核准_ch.Checked = True
        已核准_ch.Checked = False

        Call Set_清單1()
    End Sub

    Private Sub 已核准_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 已核准_ch.Click
        未核准_ch.Checked = False
        已核准_ch.Checked = True

        Call Set_清單1()
    End Sub

    ''' <summary>
    ''' Each column-group box toggles its columns' visibility through its own Set_ routine on click.
    ''' </summary>
    Private Sub 供應商資料_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 供應商資料_ch.Click
        Set_供應商抬頭隱藏()
    End Sub

    Private Sub 申請人與申請日期_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 申請人與申請日期_ch.Click
        Set_申請人抬頭隱藏()
    End Sub

    Private Sub 成本與總額_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 成本與總額_ch.Click
        Set_成本與金額隱藏()
    End Sub

    Private Sub 狀態列_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 狀態列_ch.Click
        Set_狀態列隱藏()
    End Sub

    Private Sub 銷售單號_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 銷售單號_ch.Click
        Set_銷售單號隱藏()
    End Sub

    ''' <summary>
    ''' A different salesperson reloads list 4 only.
    ''' </summary>
    Private Sub 業務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務_cb.SelectedIndexChanged
        Call Set_清單4()
    End Sub


End Class
