''' <summary>
''' A form that lists rows in 彙總1_dgv and switches between two queries with 已完單_bt and 未完單_bt, whose
''' Enabled flags hold the current mode. Set_清單1 is the one refresh path. It runs SQL_業績完單2 when
''' 已完單_bt is disabled and SQL_業績完單1 otherwise, then fills the grid from the shared da and closes
''' the shared conn. Clicking a row copies its 單號 and chooses a 獎金基礎_ch value from the number's
''' first character, and saving runs SQL_業績完單_修正 and then refreshes.
''' </summary>
Public Class 業績單據完單設定
    ReadOnly ds As New DataSet, ds1 As New DataSet, ds2 As New DataSet, ds3 As New DataSet, ds4 As New DataSet, ds5 As New DataSet, ds6 As New DataSet, ds7 As New DataSet, ds8 As New DataSet

    Private Sub Set_清單1()
        彙總1_dgv.DataSource = Nothing
        ' Fill adds rows to the existing table, so clearing ds1 first stops rows from an earlier
        ' query from piling up.
        ds1.Clear()
        彙總1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總1_dgv.ColumnHeadersHeight = 25
        彙總1_dgv.AllowUserToAddRows = False
        彙總1_dgv.RowTemplate.Height = 25
        ' The disabled state of 已完單_bt means that button was the last one pressed, so the second
        ' query runs.
        If 已完單_bt.Enabled = False Then
            SQL_業績計算系統.SQL_業績完單2()
        Else
            SQL_業績計算系統.SQL_業績完單1()
        End If
        da.Fill(ds1)
        彙總1_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        ' Columns 1 to 5 hold numbers: "#,##0" shows 1234567 as 1,234,567, aligned right.
        For i = 1 To 5
            彙總1_dgv.Columns(i).DefaultCellStyle.Format = "#,##0"
            彙總1_dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' A DBNull cell gives "" from ToString, so empty values in columns 1 to 5 are set to 0 to
        ' show under the number format.
        For j = 0 To 彙總1_dgv.Rows.Count - 1
            If 彙總1_dgv.Rows(j).Cells(1).Value.ToString = "" Then
                彙總1_dgv.Rows(j).Cells(1).Value = 0
            End If

            If 彙總1_dgv.Rows(j).Cells(2).Value.ToString = "" Then
                彙總1_dgv.Rows(j).Cells(2).Value = 0
            End If

            If 彙總1_dgv.Rows(j).Cells(3).Value.ToString = "" Then
                彙總1_dgv.Rows(j).Cells(3).Value = 0
            End If

            If 彙總1_dgv.Rows(j).Cells(4).Value.ToString = "" Then
                彙總1_dgv.Rows(j).Cells(4).Value = 0
            End If

            If 彙總1_dgv.Rows(j).Cells(5).Value.ToString = "" Then
                彙總1_dgv.Rows(j).Cells(5).Value = 0
            End If
        Next

    End Sub

    Private Sub Set_獎金基礎下拉()
        SQL_業績計算系統.SQL_獎金基礎下拉()
        ' Each row from dr adds one 獎金計算 item, and this runs only on Load.
        Do While dr.Read
            獎金基礎_ch.Items.Add(dr("獎金計算"))
        Loop
        conn.Close()
    End Sub

    Private Sub 業績單據完單設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            .MdiParent = My.Forms.YD_ERP_SYS
            .WindowState = FormWindowState.Maximized
            .AutoScroll = True
        End With
        未完單_bt.Enabled = False
        Set_獎金基礎下拉()
        Set_清單1()

    End Sub

    Private Sub 彙總1_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總1_dgv.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex = -1 Then
        Else
            業務單號_tb.Text = 彙總1_dgv.Item("單號", e.RowIndex).Value.ToString
            ' For example, with 預設1_tb holding "A", a 單號 of "A001" takes 基礎1_tb, and a number that
            ' matches none of the three takes 基礎4_tb.
            If Microsoft.VisualBasic.Left(業務單號_tb.Text, 1) = 預設1_tb.Text Then
                獎金基礎_ch.Text = 基礎1_tb.Text
            ElseIf Microsoft.VisualBasic.Left(業務單號_tb.Text, 1) = 預設2_tb.Text Then
                獎金基礎_ch.Text = 基礎2_tb.Text
            ElseIf Microsoft.VisualBasic.Left(業務單號_tb.Text, 1) = 預設3_tb.Text Then
                獎金基礎_ch.Text = 基礎3_tb.Text
            Else
                獎金基礎_ch.Text = 基礎4_tb.Text
            End If
        End If
    End Sub

    Private Sub 已完單_bt_Click(sender As Object, e As EventArgs) Handles 已完單_bt.Click
        已完單_bt.Enabled = False
        未完單_bt.Enabled = True
        Set_清單1()
    End Sub

    Private Sub 未完單_bt_Click(sender As Object, e As EventArgs) Handles 未完單_bt.Click
        已完單_bt.Enabled = True
        未完單_bt.Enabled = False
        Set_清單1()
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        Set_清單1()
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        SQL_業績計算系統.SQL_業績完單_修正()
        Set_清單1()
    End Sub
End Class
