' Ships the selected lines of a sales order from the grid and optionally books an automatic
' surplus for lines that are short of stock. The confirm handler counts the ticked rows to label
' the shipment as whole, split or unselected. It asks for confirmation and, when the surplus box
' is ticked and some line is short, posts surplus rows before calling Set_銷售出貨. Every database
' step reads its input from the shared PA, PA1–PA11, NU1 and NU2 fields and returns rows through
' the shared dr reader. conn is closed after each step.
Imports System.Data.SqlClient
Partial Public Class 倉儲出庫
    Inherits System.Windows.Forms.Form

#Region "查詢"
    ''' <summary>
    ''' Chr(13) is the Enter key, so pressing Enter in the customer box reloads the list.
    ''' </summary>
    Private Sub 客戶1_tb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles 客戶1_tb.KeyPress
        If (e.KeyChar = Chr(13)) Then
            Set_清單1()
        End If
    End Sub
    ''' <summary>
    ''' The confirm button's Enabled follows the box after each click, so shipping can only start
    ''' from that button while the box is ticked.
    ''' </summary>
    Private Sub 自動盤盈_cb_CheckedChanged(sender As Object, e As EventArgs) Handles 自動盤盈_cb.Click
        If 自動盤盈_cb.Checked Then
            確認出貨_bt.Enabled = True
        Else
            確認出貨_bt.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The label is set inside the loop, so an empty grid leaves the label as it was.
    ''' </summary>
    Private Sub 全部選擇_bt_Click(sender As Object, e As EventArgs) Handles 全部選擇_bt.Click
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            銷售明細_dgv.Rows(i).Cells("準備出貨").Value = True
            出貨形式_lb.Text = "出貨形式 : 整單出貨"
        Next
    End Sub
    ''' <summary>
    ''' As with select-all, an empty grid leaves the label untouched.
    ''' </summary>
    Private Sub 全部取消_bt_Click(sender As Object, e As EventArgs) Handles 全部取消_bt.Click
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            銷售明細_dgv.Rows(i).Cells("準備出貨").Value = False
            出貨形式_lb.Text = "出貨形式 : 未選擇"
        Next
    End Sub
#End Region

#Region "銷售出貨"
    ''' <summary>
    ''' DTP gets the slashed form of today. DTP1 gets the compact yyyyMMdd form, which is embedded
    ''' in the execution number.
    ''' </summary>
    Private Sub Set_日期格式轉換1()
        DTP = Format(Today, "yyyy/MM/dd")
        DTP1 = Format(Today, "yyyyMMdd")
    End Sub
    Private Sub Set_銷售出貨()
        Set_日期格式轉換1()
        For I = 0 + 1 To 999
            資料數 = 999 : MyModule1.進度條()
            NUM1 = 0 + I
            ' Pads the suffix to three digits: 7 gives "-007", 42 gives "-042" and 123 gives
            ' "-123".
            If CInt(NUM1) < 10 Then : 調庫單號_tb.Text = "WH-" & DTP1 & "-00" & CStr(NUM1)
            ElseIf CInt(NUM1) > 9 And NUM1 < 100 Then : 調庫單號_tb.Text = "WH-" & DTP1 & "-0" & CStr(NUM1)
            ElseIf CInt(NUM1) > 99 Then : 調庫單號_tb.Text = "WH-" & DTP1 & "-" & CStr(NUM1)
            End If
            PA1 = 調庫單號_tb.Text
            ' The check query takes the candidate number from PA1 and answers through dr, so
            ' dr.Read being false means the number is unused.
            SQL_倉儲明細執行單號_執行單號驗證()
            If dr.Read Then
            Else : I = 999 : conn.Close()
            End If
            conn.Close()
        Next

        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 : 最終數 = 0
        ' PA1 still holds the number found by the search, which this call relies on.
        SQL_倉儲明細執行單號_新增()
        conn.Close()
        For i = 0 To 銷售明細_dgv.Rows.Count - 1
            資料數 = 銷售明細_dgv.Rows.Count
            MyModule1.進度條()
            ' Only ticked rows are posted. Unticked rows only advance the progress bar.
            If 銷售明細_dgv.Rows(i).Cells("準備出貨").Value = True Then
                SQL_倉儲明細表_最後一筆資料()
                If dr.Read Then
                    ' The numeric part is the last nine characters of the latest 資料流水號. With no
                    ' previous row the count starts from 0, so the first serial is 1.
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
                Else : EDR = 0
                End If
                conn.Close()
                EDR += 1

                ' Pads the serial to nine digits after "WH". A last serial ending in 41 becomes 42
                ' and then "WH000000042".
                If EDR < 10 Then
                    ESTR = "WH00000000" & CStr(EDR)
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "WH0000000" & CStr(EDR)
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "WH000000" & CStr(EDR)
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "WH00000" & CStr(EDR)
                ElseIf EDR > 9999 And EDR < 100000 Then
                    ESTR = "WH0000" & CStr(EDR)
                ElseIf EDR > 99999 And EDR < 1000000 Then
                    ESTR = "WH000" & CStr(EDR)
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "WH00" & CStr(EDR)
                ElseIf EDR > 9999999 And EDR < 100000000 Then
                    ESTR = "WH0" & CStr(EDR)
                ElseIf EDR > 99999999 Then
                    ESTR = "WH" & CStr(EDR)
                End If

                Set_日期格式轉換1()
                PA3 = ESTR '流水號3
                PA4 = 調庫單號_tb.Text '執行單號4
                PA5 = 銷售明細_dgv.Rows(i).Cells("倉級").Value.ToString
                PA6 = 銷售明細_dgv.Rows(i).Cells("倉儲狀態").Value.ToString
                PA2 = 銷售明細_dgv.Rows(i).Cells("料號").Value.ToString
                ' For a normal shipment NU1 is 0 and NU2 is the row quantity. The surplus path
                ' sets them the other way round.
                NU1 = 0
                NU2 = CDbl(銷售明細_dgv.Rows(i).Cells("數量").Value)
                PA1 = 銷售明細_dgv.Rows(i).Cells("備註").Value.ToString
                PA = 單號_tb.Text
                PA7 = 銷售明細_dgv.Rows(i).Cells("物料狀態").Value.ToString
                PA8 = 銷售明細_dgv.Rows(i).Cells("訂製狀態").Value.ToString
                PA9 = gUserName '使用者
                PA10 = 銷售明細_dgv.Rows(i).Cells("採購流水").Value.ToString '最後採購單號
                PA11 = 銷售明細_dgv.Rows(i).Cells("資料流水號").Value.ToString
                ' Both calls read the same PA fields set just above, so they must run before the
                ' next row overwrites them.
                SQL_倉儲明細表_倉儲出庫()
                SQL_倉儲入庫_銷售明細表修改()
                conn.Close()
            End If
        Next
        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 : 最終數 = 0

    End Sub

    Private Sub 確認出貨_bt_Click(sender As Object, e As EventArgs) Handles 確認出貨_bt.Click
        Dim SS As Integer = 0
        ' SS counts the ticked rows. With 5 rows, 5 ticked gives a whole shipment, 3 gives a split
        ' shipment and 0 gives an unselected one.
        For I = 0 To 銷售明細_dgv.Rows.Count - 1
            If 銷售明細_dgv("準備出貨", I).Value = True Then
                SS += 1
            End If
        Next
        If SS = 0 Then
            出貨形式_lb.Text = "出貨形式 : 未選擇"
        ElseIf SS = 銷售明細_dgv.Rows.Count Then
            出貨形式_lb.Text = "出貨形式 : 整單出貨"
        ElseIf SS < 銷售明細_dgv.Rows.Count Then
            出貨形式_lb.Text = "出貨形式 : 拆單出貨"
        End If
        ' Leaving with nothing ticked stops before any number is searched or posted.
        If (出貨形式_lb.Text = "出貨形式 : 未選擇") Then
            MsgBox("需要選擇出貨明細!!")
            Exit Sub
        Else
            Dim scmd As MsgBoxResult
            scmd = MsgBox("請確定選擇的入庫資料是否正確?", MsgBoxStyle.OkCancel)
            ' Cancel leaves the grid and the database untouched.
            If scmd = vbOK Then
                If 自動盤盈_cb.Checked Then
                    ' V00 becomes true as soon as one ticked row orders more than its stock. Val
                    ' turns non-numeric text into 0, so a blank stock counts as 0.
                    Dim V00 As Boolean = False
                    For I = 0 To 銷售明細_dgv.Rows.Count - 1
                        If 銷售明細_dgv.Rows(I).Cells("準備出貨").Value = True Then
                            If Val(銷售明細_dgv.Rows(I).Cells("數量").Value) > Val(銷售明細_dgv.Rows(I).Cells("庫存").Value) Then
                                V00 = True
                                Exit For
                            End If
                        End If
                    Next
                    If V00 = True Then
                        ' The execution number built below embeds DTP1 as left by Set_日期格式轉換.
                        Set_日期格式轉換()
                        ' Uses the same free-number search as Set_銷售出貨, so the surplus postings
                        ' are filed under their own execution number.
                        For I = 0 + 1 To 999
                            資料數 = 999 : MyModule1.進度條()
                            NUM1 = 0 + I
                            If CInt(NUM1) < 10 Then : 調庫單號_tb.Text = "WH-" & DTP1 & "-00" & CStr(NUM1)
                            ElseIf CInt(NUM1) > 9 And NUM1 < 100 Then : 調庫單號_tb.Text = "WH-" & DTP1 & "-0" & CStr(NUM1)
                            ElseIf CInt(NUM1) > 99 Then : 調庫單號_tb.Text = "WH-" & DTP1 & "-" & CStr(NUM1)
                            End If
                            PA1 = 調庫單號_tb.Text
                            SQL_倉儲明細執行單號_執行單號驗證()
                            If dr.Read Then
                            Else : I = 999 : conn.Close()
                            End If
                            conn.Close()
                        Next
                        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 : 最終數 = 0
                        SQL_倉儲明細執行單號_新增()
                        For i = 0 To 銷售明細_dgv.Rows.Count - 1
                            資料數 = 銷售明細_dgv.Rows.Count
                            MyModule1.進度條()
                            ' Only ticked rows whose quantity exceeds stock get a surplus row.
                            ' Rows with enough stock are skipped here.
                            If 銷售明細_dgv.Rows(i).Cells("準備出貨").Value = True Then
                                If Val(銷售明細_dgv.Rows(i).Cells("數量").Value) > Val(銷售明細_dgv.Rows(i).Cells("庫存").Value) Then
                                    Dim CT As Double = 0
                                    ' The surplus is the shortfall only. Ordering 10 with 4 in
                                    ' stock books 6. CT is a Double, so a fractional difference
                                    ' is kept as it is.
                                    CT = Val(銷售明細_dgv.Rows(i).Cells("數量").Value) - Val(銷售明細_dgv.Rows(i).Cells("庫存").Value)
                                    ' Serial numbering works as in Set_銷售出貨 and continues from
                                    ' whichever row was posted last.
                                    SQL_倉儲明細表_最後一筆資料()
                                    If dr.Read Then
                                        EDR = Double.Parse(Microsoft.VisualBasic.Right(dr("資料流水號").ToString, 9))
                                    Else : EDR = 0
                                    End If
                                    conn.Close()
                                    EDR += 1
                                    If EDR < 10 Then
                                        ESTR = "WH00000000" & CStr(EDR)
                                    ElseIf EDR > 9 And EDR < 100 Then
                                        ESTR = "WH0000000" & CStr(EDR)
                                    ElseIf EDR > 99 And EDR < 1000 Then
                                        ESTR = "WH000000" & CStr(EDR)
                                    ElseIf EDR > 999 And EDR < 10000 Then
                                        ESTR = "WH00000" & CStr(EDR)
                                    ElseIf EDR > 9999 And EDR < 100000 Then
                                        ESTR = "WH0000" & CStr(EDR)
                                    ElseIf EDR > 99999 And EDR < 1000000 Then
                                        ESTR = "WH000" & CStr(EDR)
                                    ElseIf EDR > 999999 And EDR < 10000000 Then
                                        ESTR = "WH00" & CStr(EDR)
                                    ElseIf EDR > 9999999 And EDR < 100000000 Then
                                        ESTR = "WH0" & CStr(EDR)
                                    ElseIf EDR > 99999999 Then
                                        ESTR = "WH" & CStr(EDR)
                                    End If
                                    Set_日期格式轉換()
                                    PA3 = ESTR : PA4 = 調庫單號_tb.Text
                                    ' NU1 carries the shortfall and NU2 is 0. For example,
                                    ' ordering 10 with 4 in stock gives NU1 = 6.
                                    NU1 = CT : NU2 = 0
                                    PA9 = gUserName : PA = 單號_tb.Text '使用者
                                    PA5 = 銷售明細_dgv.Rows(i).Cells("倉級").Value.ToString
                                    PA6 = 銷售明細_dgv.Rows(i).Cells("倉儲狀態").Value.ToString '倉儲狀態6
                                    PA7 = 銷售明細_dgv.Rows(i).Cells("物料狀態").Value.ToString
                                    PA8 = 銷售明細_dgv.Rows(i).Cells("訂製狀態").Value.ToString
                                    PA1 = 銷售明細_dgv.Rows(i).Cells("備註").Value.ToString
                                    PA2 = 銷售明細_dgv.Rows(i).Cells("料號").Value.ToString
                                    SQL_倉儲出庫_自動盤盈()
                                    conn.Close()
                                End If
                            End If
                        Next
                        YD_ERP_SYS.ToolStripProgressBar1.Value = 0 : 最終數 = 0
                        ' After the surplus is booked, every ticked row is shipped for its full
                        ' quantity by the normal path.
                        Set_銷售出貨()
                        ' The control table is updated only for a whole shipment. PA still holds
                        ' the order number set during the posting loop.
                        If 出貨形式_lb.Text = "出貨形式 : 整單出貨" Then
                            SQL_倉儲入庫_銷售控制表修改()
                            conn.Close()
                        End If
                        ' The list is reloaded and the shipped-line correction runs before the
                        ' grid is unbound and ds4 is cleared, so the next order starts empty.
                        Set_清單1() : SQL_銷售明細表_已出貨明細修正()
                        MsgBox("出貨完成") : 銷售明細_dgv.DataSource = Nothing : ds4.Clear()
                    Else
                        ' With no short line, shipping goes straight to the normal path without a
                        ' surplus number.
                        Set_銷售出貨()
                        If 出貨形式_lb.Text = "出貨形式 : 整單出貨" Then
                            SQL_倉儲入庫_銷售控制表修改()
                            conn.Close()
                        End If
                        Set_清單1() : SQL_銷售明細表_已出貨明細修正()
                        MsgBox("出貨完成") : 銷售明細_dgv.DataSource = Nothing : ds4.Clear()
                    End If
                ElseIf Not 自動盤盈_cb.Checked Then
                    ' Without the surplus option, ticked rows ship at their full quantity even if
                    ' it exceeds stock.
                    Set_銷售出貨()
                    If 出貨形式_lb.Text = "出貨形式 : 整單出貨" Then
                        SQL_倉儲入庫_銷售控制表修改()
                        conn.Close()
                    End If
                    Set_清單1() : SQL_銷售明細表_已出貨明細修正()
                    MsgBox("出貨完成") : 銷售明細_dgv.DataSource = Nothing : ds4.Clear()
                End If
            End If

        End If

    End Sub
#End Region

    Private Sub 重新整理_tsm_Click(sender As Object, e As EventArgs) Handles 重新整理_tsm.Click
        ' Refreshing reloads the list and then reruns the shipped-line correction, in the same
        ' order as after a shipment.
        Set_清單1() : SQL_銷售明細表_已出貨明細修正()
    End Sub
    Private Sub 無資料_bt_Click(sender As Object, e As EventArgs) Handles 無資料_bt.Click
        ' Sets the order number and updates the control table without posting any line, then
        ' reloads the list.
        PA = 單號_tb.Text
        SQL_倉儲入庫_銷售控制表修改()
        Set_清單1() : conn.Close()
    End Sub
End Class
