''' <summary>
''' Maintains the supplier table behind a search box: 查詢_tb goes into the shared PA before the list
''' query runs. Entering a grid cell copies the row into the edit boxes. Add, modify and delete call
''' SQL_採購系統管理 routines, close conn and reload the grid. Adding builds a 編號 from the chosen region
''' code and a three-digit counter, passes it through PA, then inserts and updates. 首次開啟 guards the
''' cell handler during rebinding.
''' </summary>
Public Class 供應商資料表
    Dim ds1 As New DataSet
    Private 首次開啟 As Boolean = False
    ''' <summary>
    ''' Counter and text for the next 編號, used only inside 新增_bt_Click.
    ''' </summary>
    Private EDR As Integer = 0
    Private ESTR As String

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        供應商_dgv.DataSource = Nothing
        ds1.Clear()
        供應商_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        供應商_dgv.ColumnHeadersHeight = 25
        供應商_dgv.AllowUserToAddRows = False

        ' PA is shared, so it must hold the search text when the list routine runs; after an add,
        ' this line sets it back from the search box.
        PA = 查詢_tb.Text
        SQL_採購系統管理.SQL_供應商資料表_清單()
        da.Fill(ds1)
        供應商_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    Private Sub 供應商資料表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        地區編碼_cb.Items.Clear()
        地區編碼_cb.Items.AddRange(New Object() {"", "1", "2", "3", "9", "Y"})
        地區_cb.Items.Clear()
        地區_cb.Items.Add("")
        ' The blank first entry lets a supplier be left without an area.
        SQL_地區碼_下拉清單()
        Do While dr.Read()
            地區_cb.Items.Add(dr("地區").ToString)
        Loop
        conn.Close()
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 供應商_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 供應商_dgv.CellEnter
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        With 供應商_dgv.Rows(e.RowIndex)
            編號_tb.Text = .Cells("編號").Value.ToString
            簡稱_tb.Text = .Cells("簡稱").Value.ToString
            供應商_tb.Text = .Cells("供應商").Value.ToString
            公司地址_tb.Text = .Cells("公司地址").Value.ToString
            電話1_tb.Text = .Cells("電話1").Value.ToString
            電話2_tb.Text = .Cells("電話2").Value.ToString
            電話3_tb.Text = .Cells("電話3").Value.ToString
            電話4_tb.Text = .Cells("電話4").Value.ToString
            店面地址_tb.Text = .Cells("店面地址").Value.ToString
            店面電話_tb.Text = .Cells("店面電話").Value.ToString
            工廠地址_tb.Text = .Cells("工廠地址").Value.ToString
            聯繫人1_tb.Text = .Cells("聯繫人1").Value.ToString
            聯繫人2_tb.Text = .Cells("聯繫人2").Value.ToString
            手機_tb.Text = .Cells("手機").Value.ToString
            傳真_tb.Text = .Cells("傳真").Value.ToString
            POS_tb.Text = .Cells("POS").Value.ToString
            備註1_tb.Text = .Cells("備註1").Value.ToString
            備註2_tb.Text = .Cells("備註2").Value.ToString
            ' A blank or null date leaves the picker on its previous value.
            If IsDate(.Cells("登入日期").Value.ToString) Then 登入日期_dtp.Value = CDate(.Cells("登入日期").Value.ToString)
            結算日_nud.Value = Val(.Cells("結算日").Value.ToString)
            KR1_nud.Value = Val(.Cells("KR1").Value.ToString)
            KR2_nud.Value = Val(.Cells("KR2").Value.ToString)
            KR3_nud.Value = Val(.Cells("KR3").Value.ToString)
            PEC_cb.Text = .Cells("PEC").Value.ToString
            停用_ch.Checked = (.Cells("停用").Value.ToString = "True")
        End With
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單1()
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        ' The region code is required because it becomes the first character of 編號.
        If 地區編碼_cb.Text = "" Or 簡稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_採購系統管理.SQL_供應商資料表_編號_最後一筆資料()
            If dr.Read Then
                ' Right keeps the three counter digits, so a last code 1042 gives 42, and the new
                ' code for region 2 is 2043.
                EDR = Val(Microsoft.VisualBasic.Right(dr("編號").ToString, 3))
            Else
                EDR = 0
            End If
            conn.Close()
            EDR += 1
            ' The region code and three digits make the four characters that begin each 料號.
            If EDR < 10 Then
                ' Zeros pad the counter to three digits: 7 gives 007, 43 gives 043. At 1000 or
                ' above no branch matches, and ESTR keeps whatever it last held.
                ESTR = 地區編碼_cb.Text & "00" & EDR
            ElseIf EDR > 9 And EDR < 100 Then
                ESTR = 地區編碼_cb.Text & "0" & EDR
            ElseIf EDR > 99 And EDR < 1000 Then
                ESTR = 地區編碼_cb.Text & EDR
            End If
            編號_tb.Text = ESTR
            ' PA carries the new code to the insert and update routines that follow.
            PA = ESTR
            ' DTP carries the login date as yyyy/MM/dd text to the same routines.
            DTP = Format(登入日期_dtp.Value, "yyyy/MM/dd")
            ' The insert writes the code and date only; the update then writes the boxes.
            SQL_採購系統管理.SQL_供應商資料表_新增()
            SQL_採購系統管理.SQL_供應商資料表_修改()
            conn.Close()
            MsgBox("新增完成")
        End If
        Set_清單1()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        ' Modify needs a selected row's 編號 and a short name.
        If 編號_tb.Text = "" Or 簡稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_採購系統管理.SQL_供應商資料表_修改()
            conn.Close()
            MsgBox("修改完成")
        End If
        Set_清單1()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 編號_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            ' Only OK deletes; Cancel falls through to the reload.
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    SQL_採購系統管理.SQL_供應商資料表_刪除()
                    conn.Close()
                    MsgBox("刪除完成")
            End Select
        End If
        ' Reloads with the current search text whether or not anything was deleted.
        Set_清單1()
    End Sub
End Class
