' Moves purchase payables into the finance ledger. 轉財務系統 looks up an existing payment record, and
' 確認動作後執行 deletes it and rebuilds it by clicking 開單. 開單 writes one control record, then one ledger
' row for each nonzero company or personal amount in 供應商1_dgv. Serial numbers come from loops that
' try candidates in order until a query finds no match. Steps pass values through shared PA, DTP
' and dr globals and the form's controls, so each helper must run after the one that sets what it
' reads.
Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    Friend WithEvents 幣別_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 子會科編號_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 營運成本收支單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 申請人_tb As System.Windows.Forms.TextBox
    Friend WithEvents 日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 日期3_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 日期5_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 供應商1_dgv As System.Windows.Forms.DataGridView

    Dim 新流水1 As String
    Dim 新項次 As String
    Dim 新支付單號 As String
    Dim NUM1 As Integer
    ''' <summary>
    ''' Set to 1 only when the currency is 台幣現金; for other currencies PA16 gets whatever value it
    ''' already holds.
    ''' </summary>
    Dim 匯率1 As Double
    Dim 狀態 As String
    Private Sub 開單_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開單_bt.Click
        Dim 公司數 As Integer = 0
        Dim 個人數 As Integer = 0
        Dim 開單數 As Integer = 0
        PA10 = 0
        PA11 = 0
        ' Totals both amount columns first, so a grid whose amounts are all zero is refused before
        ' any record is written.
        For i = 0 To 供應商1_dgv.Rows.Count - 1
            PA10 = Val(PA10) + Val(供應商1_dgv.Rows(i).Cells("公司").Value.ToString)
            PA11 = Val(PA11) + Val(供應商1_dgv.Rows(i).Cells("個人").Value.ToString)
        Next
        If 子會科編號_cb.Text = "" Or 幣別_cb.Text = "" Then
            MsgBox("沒有選擇會計科目或幣別。")
            Exit Sub
        End If
        If 供應商1_dgv.Rows.Count = 0 Then
            MsgBox("沒有任何一筆資料，無法開單")
            Exit Sub
        End If
        If Val(PA10) + Val(PA11) = 0 Then
            MsgBox("總金額為0，無法開單")
            Exit Sub
        End If
        開立零用金支付單()
        For i = 0 To 供應商1_dgv.Rows.Count - 1
            資料數 = 供應商1_dgv.Rows.Count
            MyModule1.進度條()
            If Val(供應商1_dgv.Rows(i).Cells("公司").Value.ToString) <> 0 Then
                PA1 = 供應商1_dgv.Rows(i).Cells("供應商").Value
                PA2 = 供應商1_dgv.Rows(i).Cells("公司").Value
                PA3 = 供應商1_dgv.Rows(i).Cells("票期").Value
                ' DTP values come from 日期_dtp, not the row's due date. The due date goes into
                ' 日期3_dtp next, and only Set_流水號 reads it.
                Set_日期格式轉換()
                日期3_dtp.Value = 供應商1_dgv.Rows(i).Cells("票期").Value
                Set_流水號()
                PA = 營運成本收支單號_tb.Text
                營運成本收支單申請.營運成本收支單號_tb.Text = PA
                SQL_財務系統管理.SQL_營運成本收支單申請_查詢最後一筆公帳支付單號()
                ' The item number is the last one stored under the payment number just placed in
                ' PA, plus one. With none stored, "000" makes the first item 001.
                If dr.Read Then
                    新項次 = dr("項次")
                Else
                    新項次 = "000"
                End If
                conn.Close()
                NUM1 = Double.Parse(新項次) + 1

                ' Pads to three digits: "007" gives NUM1 8, then "008"; "009" gives 10, then
                ' "010". From 100 upward the number is used unpadded.
                If NUM1 < 10 Then
                    新項次 = "00" & NUM1
                ElseIf NUM1 > 9 And NUM1 < 100 Then
                    新項次 = "0" & NUM1
                ElseIf NUM1 > 99 Then
                    新項次 = NUM1
                End If
                If 幣別_cb.Text = "台幣現金" Then 匯率1 = 1
                PA16 = 匯率1
                PA15 = 新項次
                SQL_財務系統管理.SQL_採購應負帳款_新增公帳流水帳資料()
                公司數 = 公司數 + 1
                conn.Close()
            End If
            ' One row can produce two ledger entries, a company one and a personal one, each
            ' counted separately in the final message.
            If Val(供應商1_dgv.Rows(i).Cells("個人").Value.ToString) = 0 Then
                Continue For
            Else
                PA1 = 供應商1_dgv.Rows(i).Cells("供應商").Value
                PA2 = 供應商1_dgv.Rows(i).Cells("個人").Value
                PA3 = 供應商1_dgv.Rows(i).Cells("票期").Value
                Set_日期格式轉換()
                日期3_dtp.Value = 供應商1_dgv.Rows(i).Cells("票期").Value
                Set_流水號()
                PA = 營運成本收支單號_tb.Text
                營運成本收支單申請.營運成本收支單號_tb.Text = PA
                SQL_財務系統管理.SQL_營運成本收支單申請_查詢最後一筆公帳支付單號()
                If dr.Read Then
                    新項次 = dr("項次")
                Else
                    新項次 = "000"
                End If
                conn.Close()
                NUM1 = Double.Parse(新項次) + 1

                If NUM1 < 10 Then
                    新項次 = "00" & NUM1
                ElseIf NUM1 > 9 And NUM1 < 100 Then
                    新項次 = "0" & NUM1
                ElseIf NUM1 > 99 Then
                    新項次 = NUM1
                End If
                If 幣別_cb.Text = "台幣現金" Then 匯率1 = 1
                PA16 = 匯率1
                PA15 = 新項次
                SQL_財務系統管理.SQL_採購應負帳款_新增公帳流水帳資料1()

                個人數 = 個人數 + 1
                conn.Close()
            End If
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        開單數 = 公司數 + 個人數
        MsgBox("單據轉完成，申請" & 開單數 & "筆。公司" & 公司數 & "筆、個人" & 個人數 & "筆。")
    End Sub
    ''' <summary>
    ''' Called before each serial number search so that DTP3, DTP4 and DTP follow the current 日期_dtp
    ''' value.
    ''' </summary>
    Private Sub Set_日期格式轉換()
        DTP3 = Format(日期_dtp.Value, "yyyyMMdd")
        DTP4 = Format(日期_dtp.Value, "yyyy/MM/dd")
        DTP = Format(日期_dtp.Value, "yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Expects 新支付單號 to be set by 轉財務系統_bt_Click; an empty value means no payment record exists
    ''' yet.
    ''' </summary>
    Private Sub 確認動作後執行()
        營運成本收支單號_tb.Text = 新支付單號
        SQL_財務系統管理.SQL採購應負帳款_查詢審核狀態()
        If dr.Read Then
            狀態 = Strings.Left(dr("審核人"), 2)
            ' Approval fields are read before the delete below, because the records that hold them
            ' are removed.
            PA31 = dr("審核人").ToString
            PA32 = dr("審核日期").ToString
            PA33 = dr("核准圖檔").ToString
            PA34 = dr("簽名編碼").ToString
            PA35 = dr("出納").ToString
            PA36 = dr("出納日期").ToString
        Else
            狀態 = ""
        End If
        conn.Close()
        If 狀態 = "" Or 狀態 = "作廢" Then

            SQL_財務系統管理.SQL採購轉財務_刪除控制表()
            SQL_財務系統管理.SQL採購轉財務_刪除流水帳()
            conn.Close()
            開單_bt.PerformClick()

        Else

            SQL_財務系統管理.SQL採購轉財務_刪除控制表()
            SQL_財務系統管理.SQL採購轉財務_刪除流水帳()
            conn.Close()

            開單_bt.PerformClick()
            ' Only taken for an already reviewed bill: after the rebuild these calls modify the
            ' new control and ledger records.
            SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳控制表_應負帳款用()
            SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳流水帳_應付帳款用()
            SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳流水帳支出_應付帳款用()
            conn.Close()

        End If

    End Sub
    Private Sub 轉財務系統_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 轉財務系統_bt.Click
        SQL_財務系統管理.SQL採購應負帳款_查詢明細()
        If dr.Read Then
            新支付單號 = dr("支付單號")
            ' The connection is closed before the confirmation dialog, so it is not held open
            ' while the user decides.
            conn.Close()
            Dim ok1 As MsgBoxResult = MsgBox("已有財務資料是否更新?", MsgBoxStyle.OkCancel)
            If ok1 = MsgBoxResult.Ok Then
                Call 確認動作後執行()
            End If
        Else
            新支付單號 = ""
            conn.Close()
            Call 確認動作後執行()
        End If


    End Sub
    Private Sub 明細表存檔_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 明細表存檔_bt.Click
        For i = 0 To 採購清單_dgv.Rows.Count - 1
            資料數 = 採購清單_dgv.Rows.Count
            MyModule1.進度條()
            ' Users whose level is 3 or higher can save only rows where they are the applicant;
            ' other users save every row.
            If gUserName <> 採購清單_dgv("申請人", i).Value And Val(登入人級別) >= 3 Then
                Continue For
            End If
            PA = 採購清單_dgv("資料流水號", i).Value
            NU1 = 採購清單_dgv("數量", i).Value
            NU2 = 採購清單_dgv("成本", i).Value
            ' Stored cost is quantity times unit cost, for example 4 × 25.5 = 102.
            NU3 = NU1 * NU2
            PA1 = 採購清單_dgv("過帳日期", i).Value
            SQL_跨介面共用.SQL_採購控制表_存檔1()
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
        ' The list grids reload after the save, so they show what was stored.
        Call Set_清單4()
        Call Set_清單1()
        Call Set_清單2()
        MsgBox("修改完成。")
    End Sub
    Private Sub 指定_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 指定_bt.Click
        For i = 0 To 採購清單_dgv.Rows.Count - 1
            ' Changes only the grid cell; the date is stored when 明細表存檔 saves.
            If 採購清單_dgv("資料流水號", i).Value.ToString = 資料流水號_tb.Text Then
                採購清單_dgv("過帳日期", i).Value = Format(日期5_dtp.Value, "yyyy/MM/dd")
            End If
        Next
    End Sub
#Region "開立零用金支付單"
    Private Sub 開立零用金支付單()
        Call Set_日期格式轉換()
        ' Tries OE-DTP3-001, -002 and so on. If 001 and 002 already exist, 003 is kept. Setting
        ' 流水號 to 999 ends the loop after Next, so the text box keeps the first unused number.
        For 流水號 As Integer = 1 To 999
            Dim B1 As Integer = 0 + 流水號
            If B1 < 10 Then
                營運成本收支單號_tb.Text = "OE-" & DTP3 & "-00" & B1
            ElseIf B1 > 9 And B1 < 100 Then
                營運成本收支單號_tb.Text = "OE-" & DTP3 & "-0" & B1
            ElseIf B1 > 99 Then
                營運成本收支單號_tb.Text = "OE-" & DTP3 & "-" & B1
            End If
            conn.Close()
            PA = 營運成本收支單號_tb.Text
            營運成本收支單申請.營運成本收支單號_tb.Text = PA
            SQL_財務系統管理.SQL_營運成本收支單申請_查詢第一筆公帳支付單號()
            If dr.Read Then
            Else
                流水號 = 999
                conn.Close()
            End If
            conn.Close()
        Next
        申請人_tb.Text = gUserName
        SQL_財務系統管理.SQL_營運成本收支單申請_新增一筆公帳控制表()
        conn.Close()
    End Sub
    Private Sub Set_流水號()
        conn.Close()
        dr.Close()
        ' Builds B + two-digit year + MM + DD + two-digit suffix from 日期3_dtp. For example, I = 5
        ' gives suffix "05" and month 3 gives "03". The first number with no match stays in 新流水1
        ' and PA19.
        For I = 0 To 99
            Dim 月, 日 As String
            Dim i1 As Integer = 1
            If Month(日期3_dtp.Value) < 10 Then
                月 = "0" & Month(日期3_dtp.Value)
            Else
                月 = Month(日期3_dtp.Value)
            End If
            If 日期3_dtp.Value.Day < 10 Then
                日 = "0" & 日期3_dtp.Value.Day
            Else
                日 = 日期3_dtp.Value.Day
            End If
            If I < 10 Then
                新流水1 = "B" & Strings.Right(Year(日期3_dtp.Value), 2) & 月 & 日 & "0" & I
            Else
                新流水1 = "B" & Strings.Right(Year(日期3_dtp.Value), 2) & 月 & 日 & I
            End If
            PA19 = 新流水1
            SQL_財務系統管理.SQL_營運成本收支單申請_查詢收支單公帳流水號()
            If dr.Read Then
                conn.Close()
            Else
                conn.Close()
                I = 99
            End If
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so it runs only on a user click, not when code
    ''' sets Checked.
    ''' </summary>
    Private Sub 備註_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 備註_ch.Click
        Call Set_銷售單號隱藏()
    End Sub
    Private Sub 申請與採購日期_ch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 申請與採購日期_ch.Click
        Call Set_申請與採購日期隱藏()
    End Sub

End Class
