''' <summary>
''' Lets staff create operating-cost vouchers, add, renumber and edit their expense lines, and
''' browse vouchers by status. Set_清單 lists vouchers for 狀態 1, 2 or 3. Entering a voucher row copies
''' its number and date and loads its lines through Set_費用清單, and entering a line row keeps its 項次
''' for deletion. Three chained combo boxes narrow the account code for new lines. While a grid is
''' rebound, 首次開啟 is false, so CellEnter events from the rebinding are ignored. New voucher numbers
''' and line serials are found by trying candidates in order until one is unused.
''' </summary>
Public Class 營運成本收支單申請
    ''' <summary>
    ''' Both DataSets last as long as the form and are cleared before each refill.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private 首次開啟 As Boolean = False
    Private 狀態 As Integer = 1                         '1 未審核, 2 已作廢, 3 已審核

    Private Sub 營運成本收支單申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        營運成本收支單號_tb.ReadOnly = True
        選擇項次_tb.ReadOnly = True
        ' The first account box is filled once at load. Choosing from it fills ComboBox4, and
        ' ComboBox4 in turn fills ComboBox6.
        ComboBox2.Items.Clear()
        SQL_財務系統管理.SQL_營運成本收支單申請_查詢最後一筆公帳控制表會計科目()
        While dr.Read
            ComboBox2.Items.Add(dr("編號").ToString)
        End While
        conn.Close()
        Set_清單()
        首次開啟 = True
    End Sub

    Private Sub Set_清單()
        首次開啟 = False
        公帳控制表_dgv.DataSource = Nothing
        ds1.Clear()
        公帳控制表_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        公帳控制表_dgv.ColumnHeadersHeight = 25
        公帳控制表_dgv.AllowUserToAddRows = False
        ' Only 1, 2 and 3 run a filter routine; the buttons never set any other value.
        Select Case 狀態
            Case 1
                SQL_財務系統管理.SQL_營運成本收支單申請_審核人1()
            Case 2
                SQL_財務系統管理.SQL_營運成本收支單申請_審核人2()
            Case 3
                SQL_財務系統管理.SQL_營運成本收支單申請_審核人3()
        End Select
        SQL_財務系統管理.SQL_營運成本收支單申請_查詢公帳控制表()
        da.Fill(ds1)
        公帳控制表_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    Private Sub Set_費用清單()
        首次開啟 = False
        費用清單_dgv.DataSource = Nothing
        ds2.Clear()
        費用清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        費用清單_dgv.ColumnHeadersHeight = 25
        費用清單_dgv.AllowUserToAddRows = False
        SQL_財務系統管理.SQL_營運成本收支單申請_查詢費用清單()
        da.Fill(ds2)
        費用清單_dgv.DataSource = ds2.Tables(0)
        conn.Close()
        '用途、金額、票期、匯率可直接修改後存檔
        For Each 欄 As String In {"支付單號", "項次", "會計科目", "幣別", "類別", "流水號"}
            費用清單_dgv.Columns(欄).ReadOnly = True
        Next
        費用清單_dgv.Columns("支付單號").Visible = False
        費用清單_dgv.Columns("流水號").Visible = False
        ' The query must return all four of these amount columns.
        For Each 欄 As String In {"零用金", "支票", "現金", "支出"}
            費用清單_dgv.Columns(欄).DefaultCellStyle.Format = "#,##0"
        Next
        選擇項次_tb.Text = ""
        首次開啟 = True
    End Sub

    Private Sub 未審核_bt_Click(sender As Object, e As EventArgs) Handles 未審核_bt.Click
        狀態 = 1
        Set_清單()
    End Sub

    Private Sub 已作廢_bt_Click(sender As Object, e As EventArgs) Handles 已作廢_bt.Click
        狀態 = 2
        Set_清單()
    End Sub

    Private Sub 已審核_bt_Click(sender As Object, e As EventArgs) Handles 已審核_bt.Click
        狀態 = 3
        Set_清單()
    End Sub

    Private Sub 公帳控制表_dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 公帳控制表_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                營運成本收支單號_tb.Text = 公帳控制表_dgv.Item(0, e.RowIndex).Value.ToString
                申請日期_dtp.Value = CDate(公帳控制表_dgv.Item(1, e.RowIndex).Value.ToString)
                ' The voucher number and date are set before the lines are reloaded.
                Set_費用清單()
            End If
        End If
    End Sub

    Private Sub 費用清單_dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 費用清單_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                選擇項次_tb.Text = 費用清單_dgv.Item("項次", e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Cleared on each change, so codes from an earlier choice do not remain.
        ComboBox4.Items.Clear()
        SQL_財務系統管理.SQL_營運成本收支單申請_查詢最左邊公帳控制表會計科目()
        While dr.Read
            ComboBox4.Items.Add(dr("編號").ToString)
        End While
        conn.Close()
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ComboBox6.Items.Clear()
        SQL_財務系統管理.SQL_營運成本收支單申請_查詢公帳控制表會計科目()
        While dr.Read
            ComboBox6.Items.Add(dr("編號").ToString)
        End While
        conn.Close()
    End Sub

    Private Sub 科目查詢_bt_Click(sender As Object, e As EventArgs) Handles 科目查詢_bt.Click
        ComboBox6.Items.Clear()
        SQL_財務系統管理.SQL_營運成本收支單申請_營運成本會計科目查詢()
        While dr.Read
            ComboBox6.Items.Add(dr("編號").ToString)
        End While
        conn.Close()
        ' Selecting the first result fills ComboBox6.Text, so a line can be added straight away;
        ' if nothing is found, the box stays empty and 新增項次_bt refuses.
        If ComboBox6.Items.Count > 0 Then ComboBox6.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' 新收支單號 OE-yyyyMMdd-nnn: 取申請日期下第一個未使用的號碼。
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        DTP = Format(申請日期_dtp.Value, "yyyy/MM/dd")
        ' Tries 001, 002 and so on in order. A returned row means the number is taken; the first
        ' miss ends the loop and leaves that number in the box. Example: if -001 and -002 exist
        ' for that date, the new voucher gets -003.
        For 流水號 As Integer = 1 To 999
            營運成本收支單號_tb.Text = "OE-" & Format(申請日期_dtp.Value, "yyyyMMdd") & "-" & Format(流水號, "000")
            SQL_財務系統管理.SQL_營運成本收支單申請_查詢第一筆公帳支付單號()
            If dr.Read Then
                conn.Close()
            Else
                conn.Close()
                Exit For
            End If
        Next
        SQL_財務系統管理.SQL_營運成本收支單申請_新增一筆公帳控制表()
        conn.Close()
        MsgBox("新增完成")
        狀態 = 1
        ' 狀態 was reset to 1 so that the new voucher, which is still pending, appears in the list.
        Set_清單()
        Set_費用清單()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 營運成本收支單號_tb.Text = "" Then
            MsgBox("沒有選擇收支單")
            Exit Sub
        End If
        ' Only OK deletes; Cancel goes straight to the list reload at the end.
        Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                ' The expense lines are deleted before the voucher header.
                SQL_財務系統管理.SQL_營運成本收支單申請_刪除公帳流水帳()
                SQL_財務系統管理.SQL_營運成本收支單申請_刪除公帳控制表()
                conn.Close()
                MsgBox("刪除完成")
                營運成本收支單號_tb.Text = ""
                Set_費用清單()
        End Select
        Set_清單()
    End Sub

    ''' <summary>
    ''' 新增一筆明細: 流水號 B+yyMMdd+nn, 項次為最後一筆加 1 (001 起), 匯率依幣別 (台幣 1, 其他取該月中心匯率)。
    ''' </summary>
    Private Sub 新增項次_bt_Click(sender As Object, e As EventArgs) Handles 新增項次_bt.Click
        If 營運成本收支單號_tb.Text = "" Or ComboBox6.Text = "" Or 幣別_cb.Text = "" Then
            MsgBox("沒有選擇收支單、會計科目或幣別。")
            Exit Sub
        End If
        ' 台幣現金 always uses rate 1. Any other currency needs that month's 中心匯率, and a missing rate
        ' stops the add before a serial is taken.
        If 幣別_cb.Text = "台幣現金" Then
            PA16 = "1"
        Else
            SQL_財務系統管理.SQL_營運成本收支單申請_查詢匯率()
            If dr.Read Then
                PA16 = dr("中心匯率").ToString
                conn.Close()
            Else
                conn.Close()
                MsgBox("沒有該月份匯率，請先至匯率管理新增")
                Exit Sub
            End If
        End If
        ' Tries B + yyMMdd + 00 up to 99 and keeps the first unused one. Example: if …00 and …01
        ' exist, PA19 ends as …02.
        For I = 0 To 99
            PA19 = "B" & Format(申請日期_dtp.Value, "yyMMdd") & Format(I, "00")
            SQL_財務系統管理.SQL_營運成本收支單申請_查詢收支單公帳流水號()
            If dr.Read Then
                conn.Close()
            Else
                conn.Close()
                Exit For
            End If
        Next
        SQL_財務系統管理.SQL_營運成本收支單申請_查詢最後一筆公帳支付單號()
        If dr.Read Then
            ' The last line's 項次 plus one, zero-padded: 007 gives 008.
            PA15 = Format(Val(dr("項次").ToString) + 1, "000")
        Else
            ' A voucher with no lines starts at 001.
            PA15 = "001"
        End If
        conn.Close()
        DTP = Format(申請日期_dtp.Value, "yyyy/MM/dd")
        SQL_財務系統管理.SQL_營運成本收支單申請_新增公帳流水帳資料()
        conn.Close()
        Set_費用清單()
    End Sub

    ''' <summary>
    ''' 刪除選擇的項次後，其餘項次依序重編為 001、002…
    ''' </summary>
    Private Sub 刪除項次_bt_Click(sender As Object, e As EventArgs) Handles 刪除項次_bt.Click
        If 營運成本收支單號_tb.Text = "" Or 選擇項次_tb.Text = "" Then
            MsgBox("沒有選擇項次")
            Exit Sub
        End If
        Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                SQL_財務系統管理.SQL_營運成本收支單申請_刪除公帳流水帳支付單號()
                conn.Close()
                ' Reloads first, so the loop sees the remaining lines in their current order.
                Set_費用清單()
                For i = 0 To 費用清單_dgv.Rows.Count - 1
                    PA17 = 費用清單_dgv.Item("項次", i).Value.ToString
                    PA18 = Format(i + 1, "000")
                    ' Only lines out of place are rewritten. Example: 001, 003, 004 left after
                    ' deleting 002 become 001, 002, 003 with two updates.
                    If PA17 <> PA18 Then
                        SQL_財務系統管理.SQL_營運成本收支單申請_修改公帳流水帳支付單號()
                        conn.Close()
                    End If
                Next
                MsgBox("刪除完成")
        End Select
        Set_費用清單()
    End Sub

    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        If 營運成本收支單號_tb.Text = "" Then
            MsgBox("沒有選擇收支單")
            Exit Sub
        End If
        費用清單_dgv.EndEdit()
        ' Every line is written back, whether it was edited or not; Val turns a blank amount into
        ' 0.
        For i = 0 To 費用清單_dgv.Rows.Count - 1
            PA1 = 費用清單_dgv.Item("用途", i).Value.ToString
            PA2 = Val(費用清單_dgv.Item("支出", i).Value.ToString)
            PA3 = 費用清單_dgv.Item("票期", i).Value.ToString
            PA4 = 費用清單_dgv.Item("類別", i).Value.ToString
            PA5 = Val(費用清單_dgv.Item("現金", i).Value.ToString)
            PA6 = Val(費用清單_dgv.Item("零用金", i).Value.ToString)
            PA7 = Val(費用清單_dgv.Item("支票", i).Value.ToString)
            ' The rate goes through Val like the amounts, so a blank rate is saved as 0.
            PA8 = Val(費用清單_dgv.Item("匯率", i).Value.ToString)
            PA9 = 費用清單_dgv.Item("項次", i).Value.ToString
            SQL_財務系統管理.SQL_會計科目管理_修改收支單申請表()
            conn.Close()
        Next
        MsgBox("存檔完成")
        Set_費用清單()
    End Sub
End Class
