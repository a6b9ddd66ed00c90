' Windows form for viewing and editing exchange rates by year and month. On load it reads the
' current rate from one query and the buy, sell and USD rates for the picked month from another,
' then lists the rate history in a grid. Saving updates the month's record if it exists and
' inserts it otherwise. The methods share the form-level conn, dr and da, so each query call is
' followed by closing conn and, where a reader was read, dr.
Imports System.Data.SqlClient

Public Class 匯率管理
    ''' <summary>
    ''' Reused on every refresh, so it is cleared before each fill rather than recreated.
    ''' </summary>
    Dim ds As New DataSet
    Dim ds2 As DataSet

    Private Sub Set_grid()
        歷史匯率_dgv.Columns(0).FillWeight = 60
        歷史匯率_dgv.Columns(1).FillWeight = 60
        歷史匯率_dgv.Columns(2).FillWeight = 60
        歷史匯率_dgv.Columns(3).FillWeight = 60
        歷史匯率_dgv.Columns(4).FillWeight = 60
        歷史匯率_dgv.Columns(5).FillWeight = 60
    End Sub

    ''' <summary>
    ''' The year and month boxes are the keys the month queries use, so this must run before those
    ''' queries; month 3 gives "03".
    ''' </summary>
    Private Sub Set_日期()

        年_tb.Text = Format(DateTimePicker1.Value, "yyyy") '轉換成 字串
        月_tb.Text = Format(DateTimePicker1.Value, "MM") '轉換成 字串

    End Sub

    Private Sub Set_歷史匯率清單()
        歷史匯率_dgv.DataSource = Nothing
        ' Without clearing, each refresh would append the same rows again to table 0.
        ds.Clear()
        歷史匯率_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        歷史匯率_dgv.ColumnHeadersHeight = 25
        歷史匯率_dgv.AllowUserToAddRows = False '不顯示最下方新增資料空白行
        SQL_匯率管理_歷史匯率清單()
        ' Relies on SQL_匯率管理_歷史匯率清單 having prepared da for the history query.
        da.Fill(ds)
        歷史匯率_dgv.DataSource = ds.Tables(0)  '顯示記錄為datagridview內容
        conn.Close()
    End Sub

    Private Sub 歷史匯率_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 歷史匯率_dgv.CellClick
        ' Row index -1 is the header row, which has no data to copy.
        If e.RowIndex = -1 Then Exit Sub
        買進匯率_tb.Text = 歷史匯率_dgv.Item(2, e.RowIndex).Value.ToString
        賣出匯率_tb.Text = 歷史匯率_dgv.Item(3, e.RowIndex).Value.ToString
        目前匯率_tb.Text = 歷史匯率_dgv.Item(4, e.RowIndex).Value.ToString
        美金匯率_tb.Text = 歷史匯率_dgv.Item(5, e.RowIndex).Value.ToString

    End Sub

    Private Sub Set_日期寫入()
        Set_日期()
        SQL_匯率管理_查詢指定匯率()
        ' An existing row for this year and month means update, otherwise insert.
        If dr.Read Then
            SQL_匯率管理_修改匯率()
            conn.Close()
        Else
            SQL_匯率管理_新增匯率()
            conn.Close()
        End If
        conn.Close()
        MsgBox("完成")

    End Sub

    Private Sub 匯率管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DateTimePicker1.Value = Today
        Set_日期()
        SQL_匯率管理_查詢人民幣匯率()
        If dr.Read Then
            目前匯率_tb.Text = dr.Item("匯率").ToString
        End If
        ' No row, or an empty value, shows "0.00" instead of a blank box.
        If 目前匯率_tb.Text = "" Then
            目前匯率_tb.Text = "0.00"
        End If
        conn.Close()
        dr.Close()

        SQL_匯率管理_查詢指定匯率()
        If dr.Read Then
            買進匯率_tb.Text = dr.Item("買進匯率").ToString
            賣出匯率_tb.Text = dr.Item("賣出匯率").ToString
            美金匯率_tb.Text = dr.Item("美金匯率").ToString
        End If
        If 目前匯率_tb.Text = "" Then
            目前匯率_tb.Text = "0.00"
        End If
        conn.Close()
        dr.Close()

        Set_歷史匯率清單()
        Set_grid()

    End Sub

    ''' <summary>
    ''' Boxes are cleared, so both buy and sell must be typed before the current rate fills in
    ''' again.
    ''' </summary>
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        目前匯率_tb.Enabled = True
        買進匯率_tb.Enabled = True
        賣出匯率_tb.Enabled = True
        美金匯率_tb.Enabled = True
        儲存修改_bt.Enabled = True
        取消_bt.Enabled = True
        目前匯率_tb.Text = ""
        買進匯率_tb.Text = ""
        賣出匯率_tb.Text = ""
        美金匯率_tb.Text = ""

    End Sub

    Private Sub 取消_bt_Click(sender As Object, e As EventArgs) Handles 取消_bt.Click
        目前匯率_tb.Enabled = False
        買進匯率_tb.Enabled = False
        賣出匯率_tb.Enabled = False
        美金匯率_tb.Enabled = False
        儲存修改_bt.Enabled = False
        取消_bt.Enabled = False
    End Sub

    Private Sub 儲存修改_bt_Click(sender As Object, e As EventArgs) Handles 儲存修改_bt.Click
        ' The USD rate is not required and may be saved empty.
        If 目前匯率_tb.Text = "" Or 買進匯率_tb.Text = "" Or 賣出匯率_tb.Text = "" Then
            MsgBox("輸入資料有誤")
        Else
            If 寫入歷史資料_cb.Checked = False Then
                ' Unchecked means the write goes to today's month and the current rate is also
                ' updated; checked writes to the month chosen in the picker.
                DateTimePicker1.Value = Today
                Set_日期寫入()
                SQL_匯率管理_修改人民幣匯率()
                conn.Close()
                dr.Close()
            Else '寫入歷史資料
                Set_日期寫入()
            End If
        End If
        目前匯率_tb.Enabled = False
        買進匯率_tb.Enabled = False
        賣出匯率_tb.Enabled = False
        美金匯率_tb.Enabled = False
        儲存修改_bt.Enabled = False
        取消_bt.Enabled = False
        Set_歷史匯率清單()
        Set_grid()
        Set_日期()
    End Sub

    ''' <summary>
    ''' Val reads only the leading numeric part, so text that does not start with a number counts as
    ''' 0; buy 4.30 and sell 4.50 give 4.4.
    ''' </summary>
    Private Sub 買進匯率_tb_TextChanged(sender As Object, e As EventArgs) Handles 買進匯率_tb.TextChanged
        If 買進匯率_tb.Text <> "" And 賣出匯率_tb.Text <> "" Then
            目前匯率_tb.Text = (CDbl(Val(買進匯率_tb.Text)) + CDbl(Val(賣出匯率_tb.Text))) / 2  '計算數值
        End If
    End Sub

    Private Sub 賣出匯率_tb_TextChanged(sender As Object, e As EventArgs) Handles 賣出匯率_tb.TextChanged
        If 買進匯率_tb.Text <> "" And 賣出匯率_tb.Text <> "" Then
            目前匯率_tb.Text = (CDbl(Val(買進匯率_tb.Text)) + CDbl(Val(賣出匯率_tb.Text))) / 2  '計算數值
        End If
    End Sub

End Class
