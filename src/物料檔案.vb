''' <summary>
''' Maintains the material master. A filtered grid lets cost, name, minimum stock and the disabled
''' flag be edited in place, and buttons add, delete, attach a picture and show it. Set_清單1 reloads
''' the grid from the search box after every action. The region box limits the supplier list. A new
''' material number is the chosen supplier code followed by the next four-digit sequence.
''' </summary>
Public Class 物料檔案
    Dim ds1 As New DataSet
    Dim ds2 As New DataSet
    Private 首次開啟 As Boolean = False
    ''' <summary>
    ''' EDR holds the sequence number and ESTR the material number built from it when adding.
    ''' </summary>
    Private EDR As Integer = 0
    Private ESTR As String

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        物料_dgv.DataSource = Nothing
        ds1.Clear()
        物料_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料_dgv.ColumnHeadersHeight = 25
        物料_dgv.AllowUserToAddRows = False

        ' The search text goes into the shared PA before the list query.
        PA = 查詢_tb.Text
        SQL_倉儲系統管理.SQL_物料檔案_清單()
        da.Fill(ds1)
        物料_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        ' 成本, 品名, 最低庫存量 and 停用 are edited in the grid; 刪除 marks the rows to delete.
        物料_dgv.Columns("料號").ReadOnly = True  '唯讀
        物料_dgv.Columns("供應商").ReadOnly = True  '唯讀
        物料_dgv.Columns("圖片").ReadOnly = True  '唯讀
        物料_dgv.Columns("成本").DefaultCellStyle.Format = "#,##0.0"
        首次開啟 = True
    End Sub

    '供應商下拉清單，依地區編碼
    Private Sub Set_供應商清單()
        供應商編碼_cb.Items.Clear()
        供應商編碼_cb.Items.Add("")
        ' The empty first item lets the supplier stay unset; the region code goes to PA3 for the
        ' supplier query.
        PA3 = 地區編碼_cb.Text
        SQL_盤盈盤損申請_供應商_下拉清單()
        Do While dr.Read()
            供應商編碼_cb.Items.Add(dr("編號").ToString)
        Loop
        conn.Close()
    End Sub

    Private Sub 物料檔案_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        地區編碼_cb.Items.Clear()
        地區編碼_cb.Items.AddRange(New Object() {"", "1", "2", "3", "9", "Y"})
        ' Filled directly here, because the region handler does nothing until 首次開啟 becomes True.
        Set_供應商清單()
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 地區編碼_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 地區編碼_cb.SelectedIndexChanged
        If 首次開啟 = True Then Set_供應商清單()
    End Sub

    ''' <summary>
    ''' Handles CellEnter despite its name, so moving with the keyboard also updates 料號_tb.
    ''' </summary>
    Private Sub 物料_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料_dgv.CellEnter
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        料號_tb.Text = 物料_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單1()
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 供應商編碼_cb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_倉儲系統管理.SQL_物料檔案_料號_最後一筆資料()
            If dr.Read Then
                ' Takes the last four characters of the latest 料號 as its sequence, so "0042"
                ' becomes 42.
                EDR = Val(Microsoft.VisualBasic.Right(dr("料號").ToString, 4))
            Else
                EDR = 0
            End If
            conn.Close()
            ' The next sequence is one more than the last, or 1 when no material exists.
            EDR += 1
            ' 料號 is the supplier code and four digits.
            If EDR < 10 Then
                ' Zero-pads to four digits: EDR 7 gives the supplier code plus "0007", and 43
                ' gives "0043".
                ESTR = 供應商編碼_cb.Text & "000" & EDR
            ElseIf EDR > 9 And EDR < 100 Then
                ESTR = 供應商編碼_cb.Text & "00" & EDR
            ElseIf EDR > 99 And EDR < 1000 Then
                ESTR = 供應商編碼_cb.Text & "0" & EDR
            ElseIf EDR > 999 And EDR < 10000 Then
                ESTR = 供應商編碼_cb.Text & EDR
            End If
            料號_tb.Text = ESTR
            SQL_倉儲系統管理.SQL_物料檔案_新增()
            conn.Close()
            MsgBox("新增完成")
        End If
        Set_清單1()
    End Sub

    ' Writes every listed row back: 成本, 品名, 停用 and 最低庫存量 as edited in the grid.
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        物料_dgv.EndEdit()
        If 物料_dgv.Rows.Count = 0 Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            ' Every row is sent, changed or not, and conn.Close runs once after the loop.
            For i = 0 To 物料_dgv.Rows.Count - 1
                NU1 = Val(物料_dgv.Rows(i).Cells("成本").Value.ToString)
                PA1 = 物料_dgv.Rows(i).Cells("品名").Value.ToString
                ' 停用 is True only when its text is "True"; a blank cell counts as False.
                BL1 = (物料_dgv.Rows(i).Cells("停用").Value.ToString = "True")
                NU2 = Val(物料_dgv.Rows(i).Cells("最低庫存量").Value.ToString)
                PA2 = 物料_dgv.Rows(i).Cells("料號").Value.ToString
                SQL_倉儲系統管理.SQL_物料檔案_修改()
            Next
            conn.Close()
            MsgBox("修改完成")
        End If
        Set_清單1()
    End Sub

    ' Deletes the rows whose 刪除 box is ticked.
    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        物料_dgv.EndEdit()
        Dim 筆數 As Integer = 0
        ' Counts the ticked rows first, so with none ticked nothing is asked or deleted.
        For i = 0 To 物料_dgv.Rows.Count - 1
            If 物料_dgv.Rows(i).Cells("刪除").Value.ToString = "True" Then 筆數 += 1
        Next
        If 筆數 = 0 Then
            MsgBox("請勾選要刪除的資料")
        Else
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    For i = 0 To 物料_dgv.Rows.Count - 1
                        If 物料_dgv.Rows(i).Cells("刪除").Value.ToString = "True" Then
                            PA20 = 物料_dgv.Rows(i).Cells("料號").Value.ToString
                            SQL_倉儲系統管理.SQL_物料檔案_刪除()
                        End If
                    Next
                    conn.Close()
                    MsgBox("刪除完成")
            End Select
        End If
        Set_清單1()
    End Sub

    ' Stores the picture file 檔案名稱_tb of the FTP folder AA(1) into the material 料號_tb.
    Private Sub 圖片修改_bt_Click(sender As Object, e As EventArgs) Handles 圖片修改_bt.Click
        If 料號_tb.Text = "" Or 檔案名稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_倉儲系統管理.SQL_物料檔案_圖片修改()
            conn.Close()
            MsgBox("修改完成")
            檔案名稱_tb.Text = ""
        End If
        Set_清單1()
    End Sub

    Private Sub 圖片下載_bt_Click(sender As Object, e As EventArgs) Handles 圖片下載_bt.Click
        If 物料圖_pb.Image IsNot Nothing Then 物料圖_pb.Image.Dispose()
        物料圖_pb.Image = Nothing
        If 料號_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
            Exit Sub
        End If
        ' Cleared so the check below sees only this material's picture.
        ds2.Clear()
        SQL_倉儲系統管理.SQL_物料圖庫_圖片下載()
        da.Fill(ds2)
        conn.Close()
        ' Checks both that a row exists and that 圖片 is not null, so a material with no picture
        ' shows the message instead of reaching the byte-array cast.
        If ds2.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds2.Tables(0).Rows(0).Item("圖片")) Then
            Dim b() As Byte = ds2.Tables(0).Rows(0).Item("圖片")
            ' The stream stays open while the image is shown.
            Dim ms As New IO.MemoryStream(b)
            物料圖_pb.Image = Image.FromStream(ms)
        Else
            MsgBox("所選擇的資料沒有圖片檔案，無法下載。")
        End If
    End Sub
End Class
