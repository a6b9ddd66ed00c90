''' <summary>
''' Maintains system users: the grid lists them with the 密碼 column hidden, and entering a row fills
''' 姓名_tb, 帳號_tb, 職務_cb, 級別_cb and the CheckBox controls from its cells, while 密碼_tb is blanked. 新增,
''' 修改 and 刪除 each check their required boxes, run one query, close conn and reload the grid through
''' Set_清單1, whose 首次開啟 flag keeps the rebinding from running the row handler.
''' </summary>
Public Class 系統使用者管理
    Dim ds1 As New DataSet
    Private 首次開啟 As Boolean = False

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        使用者_dgv.DataSource = Nothing
        ' The DataSet is emptied before Fill, which would otherwise append a second copy of the
        ' rows.
        ds1.Clear()
        使用者_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        使用者_dgv.ColumnHeadersHeight = 25
        使用者_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_系統使用者管理清單()
        da.Fill(ds1)
        使用者_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        ' The password is shown only by 密碼顯示_bt.
        使用者_dgv.Columns("密碼").Visible = False
        首次開啟 = True
    End Sub

    Private Sub 系統使用者管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        ' 職務_cb and 級別_cb hold the pairs of 職稱清單 at the same index.
        職務_cb.Items.Clear()
        級別_cb.Items.Clear()
        SQL_資料庫系統管理.SQL_系統使用者管理_職稱下拉清單()
        Do While dr.Read()
            職務_cb.Items.Add(dr("職稱").ToString)
            級別_cb.Items.Add(dr("級別").ToString)
        Loop
        conn.Close()
        Set_清單1()
        首次開啟 = True
    End Sub

    ''' <summary>
    ''' If 職務_cb has no selection (index −1), 級別_cb is cleared the same way.
    ''' </summary>
    Private Sub 職務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 職務_cb.SelectedIndexChanged
        級別_cb.SelectedIndex = 職務_cb.SelectedIndex
    End Sub

    ' Columns 5 to 41 are CC01 to CC37, one for each of CheckBox1 to CheckBox37.
    Private Sub 使用者_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 使用者_dgv.CellEnter
        ' The handler is ignored while the grid is being bound and for the header row (RowIndex
        ' −1).
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        With 使用者_dgv.Rows(e.RowIndex)
            姓名_tb.Text = .Cells("姓名").Value.ToString
            帳號_tb.Text = .Cells("帳號").Value.ToString
            密碼_tb.Text = ""
            職務_cb.Text = .Cells("職稱").Value.ToString
            級別_cb.Text = .Cells("級別").Value.ToString
            For i = 1 To 權限數量
                ' Cell i + 4 feeds CheckBox i, so CheckBox1 reads column 5. Only the text "True"
                ' checks the box, and a null or False cell, whose text is "" or "False", leaves it
                ' unchecked.
                CType(Me.Controls("CheckBox" & i), CheckBox).Checked = (.Cells(i + 4).Value.ToString = "True")
            Next
        End With
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        ' 職務_cb is not required here, but 級別_cb is.
        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Or 級別_cb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_資料庫系統管理.SQL_系統使用者新增()
            conn.Close()
            MsgBox("新增完成")
        End If
        ' The grid reloads even after a failed check.
        Set_清單1()
    End Sub

    Private Sub 密碼顯示_bt_Click(sender As Object, e As EventArgs) Handles 密碼顯示_bt.Click
        If 帳號_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_資料庫系統管理.SQL_系統使用者密碼顯示()
            ' If no row comes back, 密碼_tb keeps its current text.
            If dr.Read Then
                密碼_tb.Text = dr("密碼").ToString
            End If
            conn.Close()
        End If
    End Sub

    ' The password box is written too, so it must hold the password (密碼顯示_bt or a new one).
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or 密碼_tb.Text = "" Or 級別_cb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_資料庫系統管理.SQL_系統使用者修改()
            conn.Close()
            MsgBox("修改完成")
        End If
        Set_清單1()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        ' Deleting needs only 帳號_tb.
        If 帳號_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            ' Cancel skips the delete, but the grid is still reloaded.
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    SQL_資料庫系統管理.SQL_系統使用者刪除()
                    conn.Close()
                    MsgBox("刪除完成")
            End Select
        End If
        Set_清單1()
    End Sub
End Class
