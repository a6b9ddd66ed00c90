''' <summary>
''' Lets a user change a sales document's number. On load it fills the salesperson combo box from a
''' query, sets its text to the shared 業務號碼 value, and loads that salesperson's documents into the
''' grid. Clicking a row copies its number into the old-number box and its first character into the
''' combo box. Saving checks that both boxes are filled, the new number's format and its uniqueness,
''' then runs the rename and reloads the grid.
''' </summary>
Public Class 業務單號修改功能
    ReadOnly ds As New DataSet
    ReadOnly ds1 As New DataSet
    ReadOnly ds2 As New DataSet
    ReadOnly ds3 As New DataSet
    ReadOnly ds4 As New DataSet
    ReadOnly ds5 As New DataSet
    ReadOnly ds6 As New DataSet
    ReadOnly ds7 As New DataSet

    Private Sub Set_清單1()
        銷售單據_dgv.DataSource = Nothing
        ' Clearing ds1 first stops rows from an earlier load piling up with the new fill.
        ds1.Clear()

        銷售單據_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        銷售單據_dgv.ColumnHeadersHeight = 25
        銷售單據_dgv.AllowUserToAddRows = False
        銷售單據_dgv.RowTemplate.Height = 25
        PA19 = 業務_cb.Text

        SQL_銷售控制表1()
        da.Fill(ds1)

        銷售單據_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        銷售單據_dgv.Columns(0).Visible = False
        銷售單據_dgv.Columns(1).FillWeight = 100
        銷售單據_dgv.Columns(2).Visible = False
        銷售單據_dgv.Columns(3).Visible = False
        銷售單據_dgv.Columns(4).Visible = False
        銷售單據_dgv.Columns(5).Visible = False
        銷售單據_dgv.Columns(6).Visible = False
        銷售單據_dgv.Columns(7).Visible = False
        銷售單據_dgv.Columns(8).Visible = False
        銷售單據_dgv.Columns(9).Visible = False
        銷售單據_dgv.Columns(10).Visible = False
        銷售單據_dgv.Columns(11).Visible = False
    End Sub

    Private Sub 業務_cb_下拉表單資料載入()
        SQL_業務編號_下拉清單()
        業務_cb.Items.Clear()
        業務_cb.Items.Clear()
        ' These rows replace the designer's fixed list of items.
        While dr.Read()
            業務_cb.Items.Add(dr("業務號"))
        End While
        ' The connection is closed here once the reader has been read to the end.
        conn.Close()
    End Sub

    Private Sub 業務單號修改功能_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        業務_cb_下拉表單資料載入()
        業務_cb.Text = 業務號碼
        Set_清單1()
    End Sub

    Private Sub 銷售單據_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 銷售單據_dgv.CellClick
        ' A RowIndex of -1 is the header row and is ignored.
        If e.RowIndex = -1 Then
        Else
            舊單號_tb.Text = CStr(銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value)
            業務_cb.Text = Strings.Left(CStr(銷售單據_dgv.Rows(e.RowIndex).Cells("單號").Value), 1)
        End If
    End Sub

    Private Sub 業務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務_cb.SelectedIndexChanged
        Set_清單1()
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        PA = 新單號_tb.Text

        If 舊單號_tb.Text = "" Or 新單號_tb.Text = "" Then
            MsgBox("修改單號資料不可空白!!")
            Exit Sub
        End If

        ' Mid(PA, 2, 6) takes characters two to seven, so "A123456" gives "123456".
        If IsNumeric(Mid(PA, 2, 6)) Then
            ' A nine-character number passes if characters two to seven are numeric, so
            ' "A12345678" is accepted; its last two characters are not checked.
            If PA.Length = 7 Or PA.Length = 9 Then
            Else
                MsgBox("輸入的單號需要完整七位數或是九位數。")
                Exit Sub
            End If
        Else
            MsgBox("單號除了開頭第一位其他都必須是數字。")
            Exit Sub
        End If

        PA = 新單號_tb.Text
        SQL_銷售控制表_單號是否重複()
        ' Any returned row means the new number already exists, so nothing is saved.
        If dr.Read() Then
            MsgBox("輸入的銷售單號重複。")
            Exit Sub
        End If

        ' The rename runs only after the empty, format and duplicate checks all pass.
        SQL_銷售單號修改()
        ' The grid is reloaded so the changed number shows.
        Set_清單1()
        MsgBox("修改完成。")

    End Sub


End Class
