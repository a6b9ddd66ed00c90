Imports Microsoft.Office.Interop
''' <summary>
''' Imports the checked monthly sheets of the workbook chosen on load into 薪資轉帳表, one bank-transfer
''' or cash record per employee row.
''' </summary>
Public Class 匯入EXCEL

    Dim app As Excel.Application
    Dim book As Excel.Workbook
    Dim sheet As Excel.Worksheet
    Dim range As Excel.Range
    Dim dtable As New DataTable
    Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog
    Dim ii As Integer = 1
    Dim 全選_index As Integer = 1
    Dim 取消全選_index As Integer = 1
    Dim 首次開啟 As Boolean = False
    Dim EDR As Integer = 0
    Dim ESTR As String
    Dim EDR1 As Integer = 0

    ''' <summary>
    ''' Lists the checked sheets. ii counts every node in tree order starting at 1, so it equals the
    ''' worksheet index as long as the tree holds one node per sheet in workbook order.
    ''' </summary>
    Private Sub 確認選擇月份()
        紀錄Sheet年月_LBox.Items.Clear()
        紀錄選擇月份_LBox.Items.Clear()
        For Each NodeItem As TreeNode In 選擇_TreeView.Nodes
            If NodeItem.Checked Then   '確認已勾選
                紀錄Sheet年月_LBox.Items.Add(NodeItem.Text)
                紀錄選擇月份_LBox.Items.Add(ii)
            End If
            If NodeItem.Nodes.Count > 0 Then   '運用遞迴判斷是否有子節點
                SelCheckNode(NodeItem)
            End If
            ii = ii + 1
        Next
        ' Reset so the next call again starts at the first sheet.
        ii = 1
    End Sub
    '可運用遞迴判斷是否有子節點
    Private Sub SelCheckNode(ByVal Val_node As TreeNode)
        For Each NodeItem As TreeNode In Val_node.Nodes
            If NodeItem.Checked Then   '確認已勾選
                紀錄Sheet年月_LBox.Items.Add(NodeItem.Text)
                紀錄選擇月份_LBox.Items.Add(ii)
            End If
            If NodeItem.Nodes.Count > 0 Then   '運用遞迴判斷是否有子節點
                SelCheckNode(NodeItem)
            End If
            ii = ii + 1
        Next
    End Sub
    ''' <summary>
    ''' NoColumns is a grid row index. Looks up the person by the name in column 7 and fills the
    ''' hidden boxes. When several people share the name, the first row read is used.
    ''' </summary>
    Private Sub 匯入EXCEL_人事資料讀取(ByVal NoColumns As Integer)
        '-------------------------------------------------------------------------------------------------------------
        SQL_Module.ConnOpen()
        SQL_Module.SQL1 = "SELECT 流水號, 身分證, 舊編, 薪資帳號 FROM 人事資料表 WHERE (姓名 = N'" + 薪資匯入EXCEL_dgv.Item(7, NoColumns).Value.ToString.Replace("'", "''") + "')"
        SQL_Module.CmdSet_For_dr()
        SQL_Module.dr.Read()

        ' The warning appears only for a non-empty name with no match. The box is cleared either
        ' way.
        If 薪資匯入EXCEL_dgv.Item(7, NoColumns).Value.ToString <> Nothing And Not SQL_Module.dr.HasRows Then
            人事流水號_tb.Text = ""
            MessageBox.Show(薪資匯入EXCEL_dgv.Item(7, NoColumns).Value.ToString + " ,此人員不在人事資料中 !!!" + vbCrLf + _
                            "請追加人事資料", "重要訊息", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf SQL_Module.dr.HasRows Then
            人事流水號_tb.Text = SQL_Module.dr.Item("流水號").ToString
        Else
            人事流水號_tb.Text = ""
        End If

        If Not SQL_Module.dr.HasRows Then
            身分證_tb.Text = ""
        Else
            身分證_tb.Text = SQL_Module.dr.Item("身分證").ToString
        End If

        If Not SQL_Module.dr.HasRows Then
            薪資帳號_tb.Text = ""
        Else
            薪資帳號_tb.Text = SQL_Module.dr.Item("薪資帳號").ToString
        End If
        SQL_Module.conn.Close()
        '-------------------------------------------------------------------------------------------------------------
    End Sub
    Private Sub 匯入_SQL_薪資轉帳表()
        ' One progress step per grid row.
        Me.匯入Excel_PBar.Maximum = Math.Max(薪資匯入EXCEL_dgv.Rows.Count() - 1, 0)
        Dim 資料重複判斷 As Boolean
        ' For each row, the personnel lookup must run before the duplicate check, because the
        ' check reads 人事流水號_tb.
        For NoColumns As Integer = 0 To 薪資匯入EXCEL_dgv.Rows.Count() - 1
            匯入EXCEL_人事資料讀取(NoColumns)
            資料重複判斷 = 薪資轉帳表_資料重複判斷(NoColumns)

            ' True means no record exists yet for this person and month, so a new one is inserted.
            If 資料重複判斷 Then
                '----------------------------------------------------------------------------
                '匯入第一筆資料需先執行帶出最後一筆資料
                SQL_財務系統管理.SQL_薪資轉帳表_流水號_最後一筆資料()
                ' The serial is computed again for every insert. With no existing record, the
                ' first serial is M000000001.
                If SQL_Module.dr.Read Then
                    ' Only the last 9 characters count. For example, a last serial of M000000041
                    ' gives 41, then 42 becomes M000000042.
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(SQL_Module.dr("流水號").ToString, 9))
                Else
                    EDR = 0
                End If
                SQL_Module.conn.Close()
                EDR += 1
                If EDR < 10 Then
                    ESTR = "M00000000" & EDR
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "M0000000" & EDR
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "M000000" & EDR
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "M00000" & EDR
                ElseIf EDR > 9999 And EDR < 100000 Then
                    ESTR = "M0000" & EDR
                ElseIf EDR > 99999 And EDR < 1000000 Then
                    ESTR = "M000" & EDR
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "M00" & EDR
                ElseIf EDR > 9999999 And EDR < 100000000 Then
                    ESTR = "M0" & EDR
                ElseIf EDR > 99999999 Then
                    ESTR = "M" & EDR
                End If
                流水號_tb.Text = ESTR
                '----------------------------------------------------------------------------
                SQL_財務系統管理.SQL_薪資轉帳表_匯入EXCEL_新增(NoColumns)

            Else

                MessageBox.Show(薪資匯入EXCEL_dgv.Item(7, NoColumns).Value.ToString + ",此人員" + 薪資匯入EXCEL_dgv.Item(8, NoColumns).Value.ToString + "薪資資料已存在", "匯入訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Stops stepping once Maximum is reached, so Value never goes past it.
            If Me.匯入Excel_PBar.Value < Me.匯入Excel_PBar.Maximum Then        '檢查是否已達滾動列的最大值
                Me.匯入Excel_PBar.Value += Me.匯入Excel_PBar.Step        '在執行動作之後,將滾動列的Value更新
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True when 薪資轉帳表 has no row for 人事流水號_tb whose 結算日期 starts with the row's date in
    ''' column 8. When the person was not found, the box is empty and LIKE '' matches only an empty
    ''' 人事資料流水號.
    ''' </summary>
    Private Function 薪資轉帳表_資料重複判斷(ByVal NoColumns As Integer) As Boolean
        SQL_Module.ConnOpen()
        SQL_Module.SQL1 = "SELECT      薪資轉帳表.流水號, 人事資料表.姓名, 薪資轉帳表.結算日期, 薪資轉帳表.人事資料流水號
                FROM        薪資轉帳表  LEFT OUTER JOIN
                            人事資料表 ON 薪資轉帳表.人事資料流水號 = 人事資料表.流水號
                WHERE      (薪資轉帳表.結算日期 NOT LIKE '')  
                           AND (薪資轉帳表.結算日期 LIKE '" + 薪資匯入EXCEL_dgv.Item(8, NoColumns).Value.ToString.Replace("'", "''") + "%')
                           AND (薪資轉帳表.人事資料流水號 LIKE '" + 人事流水號_tb.Text.Replace("'", "''") + "')
               ORDER BY    薪資轉帳表.流水號"
        SQL_Module.CmdSet_For_dr()
        SQL_Module.dr.Read()
        If Not SQL_Module.dr.HasRows Then
            薪資轉帳表_資料重複判斷 = True
        ElseIf SQL_Module.dr.HasRows Then
            薪資轉帳表_資料重複判斷 = False
        End If
        SQL_Module.conn.Close()

    End Function
    ''' <summary>
    ''' Only reads the sheet names into the tree. The chosen path stays in OpenFileDialog1.FileName
    ''' and the import button reopens it. If the dialog is cancelled, the tree stays empty.
    ''' </summary>
    Private Sub 匯入EXCEL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        匯入EXCEL_bt.Enabled = True
        薪資匯入EXCEL_dgv.DataSource = Nothing
        薪資匯入EXCEL_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        薪資匯入EXCEL_dgv.ColumnHeadersHeight = 40
        薪資匯入EXCEL_dgv.AllowUserToAddRows = False

        Me.匯入Excel_PBar.Maximum = 100   '設定滾動列的最大值
        Me.匯入Excel_PBar.Minimum = 0         '設定滾動列的最小值
        Me.匯入Excel_PBar.Value = 0               '設定滾動列的數值

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = OpenFileDialog1.FileName   '取得路徑以OpenFileDialog來變更
            app = New Excel.Application
            '建立Application（亦即整個Excel檔案）
            app.DisplayAlerts = True             '開啟EXCEL檔是否出現對話盒 .True.為出現
            app.Visible = False                  '是否顯示 .True.為顯示
            book = app.Workbooks.Open(fileName)                '開啟檔案
            ' Sheets(2) requires the workbook to have at least two sheets, or this throws.
            sheet = book.Sheets(2)                      '選擇sheet
            range = sheet.Cells(20, 10)                 '起始欄位
            sheet.Activate()                            '將sheet設定為作用中工作表
            '讀取工作表名稱
            Dim Sheet1() As String, item As Excel.Worksheet
            Dim Cnt4 As Integer = -1
            選擇_TreeView.Nodes.Clear()
            ' One top-level node per worksheet, in workbook order, so a node's 1-based position is
            ' its sheet index.
            For Each item In book.Worksheets
                Cnt4 += 1
                ReDim Preserve Sheet1(Cnt4)
                Sheet1(Cnt4) = item.Name
                選擇_TreeView.Nodes.Add(Sheet1(Cnt4))
            Next
            NAR(sheet) '釋放資源 -非常重要，如果不釋放資源，用工作管理員也看得到Excel程序 
            book.Close(False) '執行時若建立的Workbook有提示要儲存，設False可解決問題
            NAR(book) '釋放資源
            app.Quit() '關閉Excel
            NAR(app) '釋放資源

        End If

    End Sub

    Private Sub 匯入EXCEL_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        薪資匯入EXCEL_dgv.DataSource = Nothing
        dtable.Clear()
    End Sub

    ''' <summary>
    ''' Releases the COM object. Any exception is ignored. Setting o to Nothing changes only this
    ''' ByVal copy.
    ''' </summary>
    Private Sub NAR(ByVal o As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    Private Sub 匯入EXCEL_bt_Click(sender As Object, e As EventArgs) Handles 匯入EXCEL_bt.Click
        Call 確認選擇月份()
        dtable.Clear()
        薪資匯入EXCEL_dgv.Columns.Clear()

        ' dtable lives as long as the form, so its columns are added only on the first import.
        If 首次開啟 = False Then
            dtable.Clear()
            薪資匯入EXCEL_dgv.Columns.Clear()

            dtable.Columns.Add("編號", System.Type.GetType("System.Int32"))
            dtable.Columns.Add("帳號", System.Type.GetType("System.String"))
            dtable.Columns.Add("身份證字號", System.Type.GetType("System.String"))
            dtable.Columns.Add("獎金", System.Type.GetType("System.Int32"))
            dtable.Columns.Add("薪資", System.Type.GetType("System.Int32"))
            dtable.Columns.Add("領現", System.Type.GetType("System.Int32"))
            dtable.Columns.Add("合計", System.Type.GetType("System.Int32"))
            dtable.Columns.Add("姓名", System.Type.GetType("System.String"))
            dtable.Columns.Add("結算日期", System.Type.GetType("System.String"))
            dtable.Columns.Add("給付方式", System.Type.GetType("System.String"))
        End If


        Dim fileName As String = OpenFileDialog1.FileName   '取得路徑以OpenFileDialog來變更
        '建立Application（亦即整個Excel檔案）
        app = CreateObject("Excel.Application")   '另一種作法
        app.DisplayAlerts = False             '開啟EXCEL檔是否出現對話盒 .True.為出現
        app.Visible = True                  '是否顯示 .True.為顯示
        book = app.Workbooks.Open(fileName)                '開啟檔案單一檔案

        Dim dr As DataRow
        ' Local 0-based index into 紀錄Sheet年月_LBox, kept in step with the sheet numbers in
        ' 紀錄選擇月份_LBox.
        Dim ii As Integer = 0
        For Each 紀錄選擇月份_LBox_Item As Integer In 紀錄選擇月份_LBox.Items
            sheet = book.Sheets(紀錄選擇月份_LBox_Item)
            sheet.Activate()

            ' Bank-transfer rows start at row 4. The first row with an empty column 1 ends that
            ' block, and cash rows follow from the next row until column 7 (name) is empty.
            Dim NoRow As Integer = 4
            While True
                If sheet.Cells(NoRow, 1).Value = Nothing Then
                    Do Until sheet.Cells(NoRow + 1, 7).Value = Nothing
                        dr = dtable.NewRow()
                        dr("姓名") = sheet.Cells(NoRow + 1, 7).Value.ToString
                        If sheet.Cells(NoRow + 1, 6).Value <> Nothing Then
                            ' In the cash block the amount comes from column 6. In the transfer
                            ' block column 6 goes to 合計.
                            dr("領現") = sheet.Cells(NoRow + 1, 6).Value
                        Else
                            dr("領現") = 0
                        End If

                        ' The sheet name must be numeric. Adding 191100 turns a year-month such as
                        ' 10801 into 201901, which gives "2019/01/25".
                        Dim string_date As String = (191100 + 紀錄Sheet年月_LBox.Items.Item(ii)).ToString
                        dr("結算日期") = string_date.Substring(0, 4) + "/" + string_date.Substring(4, 2) & "/25"
                        dr("給付方式") = "領現"
                        dtable.Rows.Add(dr)
                        NoRow += 1
                    Loop
                    Exit While
                Else

                    dr = dtable.NewRow()
                    dr("編號") = sheet.Cells(NoRow, 1).Value
                    dr("帳號") = sheet.Cells(NoRow, 2).Value.ToString
                    dr("身份證字號") = sheet.Cells(NoRow, 3).Value.ToString
                    dr("姓名") = sheet.Cells(NoRow, 7).Value.ToString
                    If sheet.Cells(NoRow, 4).Value <> Nothing Then
                        dr("獎金") = sheet.Cells(NoRow, 4).Value
                    Else
                        dr("獎金") = 0
                    End If
                    If sheet.Cells(NoRow, 5).Value <> Nothing Then
                        dr("薪資") = sheet.Cells(NoRow, 5).Value
                    Else
                        dr("薪資") = 0
                    End If
                    If sheet.Cells(NoRow, 6).Value <> Nothing Then
                        dr("合計") = sheet.Cells(NoRow, 6).Value
                    Else
                        dr("合計") = 0
                    End If

                    Dim string_date As String = (191100 + 紀錄Sheet年月_LBox.Items.Item(ii)).ToString
                    dr("結算日期") = string_date.Substring(0, 4) + "/" + string_date.Substring(4, 2) & "/25"
                    dr("給付方式") = "帳號匯款"

                    dtable.Rows.Add(dr)
                    NoRow += 1
                End If

            End While

            ii += 1
            ' Rows are marked unchanged per sheet; the database writes below read the grid, not
            ' the row states.
            dtable.AcceptChanges()
        Next
        首次開啟 = True
        薪資匯入EXCEL_dgv.DataSource = dtable
        '-----------------------------------------------------
        '匯入EXCEL資料進入SQL --開始
        匯入_SQL_薪資轉帳表()
        '-----------------------------------------------------

        NAR(sheet) '釋放資源 -非常重要，如果不釋放資源，用工作管理員也看得到Excel程序 
        ' False closes without saving and without a save prompt.
        book.Close(False) '執行時若建立的Workbook有提示要儲存，設False可解決問題
        NAR(book) '釋放資源
        app.Quit() '關閉Excel
        NAR(app) '釋放資源

        MessageBox.Show("匯入完成 !!!", "匯入訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        匯入EXCEL_bt.Enabled = False
        ' The form closes after one import, so selecting again means reopening the form and the
        ' file.
        Me.Close()
    End Sub

    Private Sub 全選_bt_Click(sender As Object, e As EventArgs) Handles 全選_bt.Click
        For Each NodeItem As TreeNode In 選擇_TreeView.Nodes
            NodeItem.Checked = True
            If NodeItem.Nodes.Count > 0 Then   '運用遞迴判斷是否有子節點
                SelAllCheck(NodeItem)
            End If
            全選_index += 1
        Next
    End Sub
    '可運用遞迴判斷是否有子節點
    Private Sub SelAllCheck(ByVal Val_node As TreeNode)
        For Each NodeItem As TreeNode In Val_node.Nodes
            NodeItem.Checked = True
            If NodeItem.Nodes.Count > 0 Then   '運用遞迴判斷是否有子節點
                SelAllCheck(NodeItem)
            End If
            全選_index += 1
        Next

    End Sub

    Private Sub 取消全選_bt_Click(sender As Object, e As EventArgs) Handles 取消全選_bt.Click
        For Each NodeItem As TreeNode In 選擇_TreeView.Nodes
            NodeItem.Checked = False
            If NodeItem.Nodes.Count > 0 Then   '運用遞迴判斷是否有子節點
                CalAllCheck(NodeItem)
            End If
            取消全選_index += 1
        Next
    End Sub

    '可運用遞迴判斷是否有子節點
    Private Sub CalAllCheck(ByVal Val_node As TreeNode)
        For Each NodeItem As TreeNode In Val_node.Nodes
            NodeItem.Checked = False
            If NodeItem.Nodes.Count > 0 Then   '運用遞迴判斷是否有子節點
                CalAllCheck(NodeItem)
            End If
            取消全選_index += 1
        Next

    End Sub
End Class
