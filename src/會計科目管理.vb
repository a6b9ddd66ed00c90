''' <summary>
''' Maintains a three-level chart of accounts: a grid lists all accounts, and combo boxes and text
''' boxes hold the account being added, edited or deleted. Each SQL_財務系統管理 call leaves its result in
''' the shared da or dr with conn open, and the calling method reads it and then closes conn. 首次開啟
''' is cleared while the grid reloads, so CellEnter ignores rows raised by rebinding; ComboBox5
''' reloads the second-level lists only when the flag is set. The name and code combo pairs hold
''' items at matching indices and keep each other's selection in step. Choosing a first-level code
''' reloads the second-level lists.
''' </summary>
Public Class 會計科目管理
    Private ReadOnly ds1 As New DataSet
    Private 首次開啟 As Boolean = False

    Private Sub 會計科目管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        TextBox16.Enabled = False                        '編號由新增時產生
        首次開啟 = False
        ' This is set while 首次開啟 is False, so ComboBox5's handler does not load the second-level
        ' lists before the first-level lists exist.
        ComboBox5.Text = "2"
        Set_第一階清單()
        Set_清單()
        首次開啟 = True
    End Sub

    Private Sub Set_清單()
        首次開啟 = False
        會計科目_dgv.DataSource = Nothing
        ' Clear keeps the tables but drops their rows, so the next Fill does not append a second
        ' copy of every account.
        ds1.Clear()
        會計科目_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        會計科目_dgv.ColumnHeadersHeight = 25
        會計科目_dgv.AllowUserToAddRows = False
        SQL_財務系統管理.SQL_會計科目管理_查詢會計科目()
        da.Fill(ds1)
        會計科目_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    '第一階名稱與編號 (ComboBox1 與 ComboBox2 的項目一一對應)
    Private Sub Set_第一階清單()
        ' The selected code is restored after the rebuild. If it matches an item, that item is
        ' selected again, which re-syncs ComboBox1 and reloads the second level.
        Dim 原編號 As String = ComboBox2.Text
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        SQL_財務系統管理.SQL_會計科目管理_查詢第一階編號()
        ' Names and codes are added in the same reader order, so the same index in both boxes
        ' refers to the same account.
        While dr.Read
            ComboBox1.Items.Add(dr("第一階").ToString)
            ComboBox2.Items.Add(dr("編號").ToString)
        End While
        conn.Close()
        ComboBox2.Text = 原編號
    End Sub

    '第二階名稱與編號 (ComboBox3 與 ComboBox4)
    Private Sub Set_第二階清單()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        SQL_財務系統管理.SQL_會計科目管理_查詢第二階編號()
        While dr.Read
            ComboBox3.Items.Add(dr("第二階").ToString)
            ComboBox4.Items.Add(dr("編號").ToString)
        End While
        conn.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Each handler in a pair sets the other box only when the indices differ, so the mutual
        ' updates stop after one round.
        If ComboBox2.SelectedIndex <> ComboBox1.SelectedIndex Then ComboBox2.SelectedIndex = ComboBox1.SelectedIndex
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox1.SelectedIndex <> ComboBox2.SelectedIndex Then ComboBox1.SelectedIndex = ComboBox2.SelectedIndex
        ' This runs whether the change came from ComboBox2 or from ComboBox1, so the second-level
        ' lists always follow the current first-level code.
        Set_第二階清單()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        If 首次開啟 = True Then Set_第二階清單()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If ComboBox4.SelectedIndex <> ComboBox3.SelectedIndex Then ComboBox4.SelectedIndex = ComboBox3.SelectedIndex
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If ComboBox3.SelectedIndex <> ComboBox4.SelectedIndex Then ComboBox3.SelectedIndex = ComboBox4.SelectedIndex
    End Sub

    Private Sub 會計科目_dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 會計科目_dgv.CellEnter
        If 首次開啟 = True Then
            ' Row index -1 is the header row, which has no data to copy.
            If e.RowIndex = -1 Then

            Else
                ' Setting ComboBox1 first reloads the second-level lists through the sync chain,
                ' so ComboBox3 can then find its name in the new list.
                ComboBox1.Text = 會計科目_dgv.Item(0, e.RowIndex).Value.ToString
                ComboBox3.Text = 會計科目_dgv.Item(1, e.RowIndex).Value.ToString
                TextBox8.Text = 會計科目_dgv.Item(2, e.RowIndex).Value.ToString
                TextBox16.Text = 會計科目_dgv.Item(3, e.RowIndex).Value.ToString
                ' Column 4 holds the account level (1 to 3), which decides how 新增 builds a new
                ' code.
                ComboBox6.Text = 會計科目_dgv.Item(4, e.RowIndex).Value.ToString
                英文名稱_tb.Text = 會計科目_dgv.Item(5, e.RowIndex).Value.ToString
                統制科目_cb.Checked = 會計科目_dgv.Item(6, e.RowIndex).Value.ToString = "True"
                抵銷科目_cb.Checked = 會計科目_dgv.Item(7, e.RowIndex).Value.ToString = "True"
                停用_cb.Checked = 會計科目_dgv.Item(8, e.RowIndex).Value.ToString = "True"
                TextBox18.Text = 會計科目_dgv.Item(9, e.RowIndex).Value.ToString
                顯示_cb.Checked = 會計科目_dgv.Item(10, e.RowIndex).Value.ToString = "True"
            End If
        End If
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單()
    End Sub

    ''' <summary>
    ''' 層級1 的編號為 4 碼 (手動輸入), 層級2、3 取上一階下最後一筆編號加 1 (7 碼、10 碼)。
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If TextBox8.Text = "" Or ComboBox6.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
            Exit Sub
        End If
        Select Case ComboBox6.Text
            Case "1"
                ' A cancelled InputBox returns an empty string, which fails the length-4 check
                ' below.
                TextBox16.Text = InputBox("請輸入第一階編號(4碼)")
                If Len(TextBox16.Text) <> 4 Then
                    MsgBox("資料有缺或有誤，請重新檢查")
                    Exit Sub
                End If
            Case "2"
                If Len(ComboBox2.Text) <> 4 Then
                    MsgBox("請選擇第一階")
                    Exit Sub
                End If
                SQL_財務系統管理.SQL_會計科目管理_查詢最後一筆編號1()
                If dr.Read Then
                    ' For example, parent 1101 with last code 1101007 gives Right 3 = "007", then
                    ' 7 + 1 = 8, which becomes "1101008".
                    TextBox16.Text = ComboBox2.Text & Format(Val(Strings.Right(dr("編號").ToString, 3)) + 1, "000")
                Else
                    ' If the parent has no children yet, the first code under it ends in 001.
                    TextBox16.Text = ComboBox2.Text & "001"
                End If
                conn.Close()
            Case "3"
                If Len(ComboBox4.Text) <> 7 Then
                    MsgBox("請選擇第二階")
                    Exit Sub
                End If
                SQL_財務系統管理.SQL_會計科目管理_查詢最後一筆編號2()
                If dr.Read Then
                    TextBox16.Text = ComboBox4.Text & Format(Val(Strings.Right(dr("編號").ToString, 3)) + 1, "000")
                Else
                    TextBox16.Text = ComboBox4.Text & "001"
                End If
                conn.Close()
            Case Else
                MsgBox("資料有缺或有誤，請重新檢查")
                Exit Sub
        End Select
        ' The generated or typed code is checked for duplicates before any insert.
        SQL_財務系統管理.SQL_會計科目管理_查詢會計科目編號()
        If dr.Read Then
            MsgBox("資料重複，請從新輸入或檢查")
            conn.Close()
            Exit Sub
        End If
        conn.Close()
        ' The level chosen in ComboBox6 selects which insert query runs.
        Select Case ComboBox6.Text
            Case "1"
                SQL_財務系統管理.SQL_會計科目管理_新增會計科目編號1()
            Case "2"
                SQL_財務系統管理.SQL_會計科目管理_新增會計科目編號2()
            Case "3"
                SQL_財務系統管理.SQL_會計科目管理_新增會計科目編號3()
        End Select
        conn.Close()
        MsgBox("新增完成")
        ' A level-1 insert adds a new first-level entry, so the first-level lists are rebuilt
        ' before the grid.
        Set_第一階清單()
        Set_清單()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        If TextBox16.Text = "" Or TextBox8.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_財務系統管理.SQL_會計科目管理_修改會計科目()
            conn.Close()
            MsgBox("修改完成")
            Set_清單()
        End If
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If TextBox16.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
            Exit Sub
        End If
        ' Cancel skips the delete, but the grid is still reloaded below.
        Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                SQL_財務系統管理.SQL_會計科目管理_刪除會計科目()
                conn.Close()
                MsgBox("刪除完成")
                ' Clearing the code means 修改 or 刪除 needs a row to be picked again first.
                TextBox16.Text = ""
                Set_第一階清單()
        End Select
        Set_清單()
    End Sub
End Class
