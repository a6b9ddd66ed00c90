' Builds a supplier payables screen on a Windows form, with Excel border formatting for an
' exported statement, a font-size control for three grids, reversal of posted entries, linked
' account-code dropdowns and a monthly save of per-supplier settings. The database routines take
' no arguments; each handler first loads the shared fields PA, PA1 to PA7, PA32 or PA35 and then
' calls the matching SQL_ routine, so the assignments must come before the call. The shared conn
' and dr hold the connection and reader between a query and its reads. After saving or reversing,
' the grids and totals are reloaded from the Set_ routines.
Imports Microsoft.Office.Interop

Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Borders the block from column H, row N2 + 4, down to column J, row N1. With N2 = 10 and N1 =
    ''' 20 that is H14:J20. It works through Selection, and Select needs xlSheet to be the active
    ''' sheet. The first pass draws every line thin. The second pass redraws the four outer edges
    ''' medium and keeps the inner lines thin, so the result is a thin grid inside a heavier frame.
    ''' </summary>
    Private Sub CC(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        xlSheet.Range("H" & N2 + 4 & ":J" & N1).Select()
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        ' This second pass overrides the outer edges of the first one; removing it leaves the
        ' whole block thin.
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
    End Sub

    ''' <summary>
    ''' The same borders as CC on the statement itself, columns A to L from the header row 2 to the
    ''' totals row N2 + 1.
    ''' </summary>
    Private Sub BB(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        ' With N2 = 10 the selection is A2:L11. The two passes below leave a thin inner grid and a
        ' medium outer frame, as in CC.
        xlSheet.Range("A2:L" & N2 + 1).Select()
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        ' These medium edge settings replace the thin ones set just above; the inner vertical and
        ' horizontal lines stay thin.
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Excel.Constants.xlNone
        myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Excel.Constants.xlNone
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
    End Sub

    ''' <summary>
    ''' Applies the chosen size to the row style of all three grids. NumericUpDown gives a Decimal,
    ''' so it is converted to Single for the Font constructor.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        ' The current fonts are kept before they are replaced so that they can be disposed
        ' afterwards. Without this, each size change would leave a Font object undisposed.
        Dim 舊字體1 As Font = 供應商1_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體2 As Font = 合計_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體3 As Font = 採購清單_dgv.RowsDefaultCellStyle.Font
        供應商1_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        合計_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        採購清單_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", Convert.ToSingle(字體_NUD.Value))
        If 舊字體1 IsNot Nothing Then 舊字體1.Dispose()
        ' Two grids can share one Font object, and disposing the same object twice is avoided by
        ' these identity checks.
        If 舊字體2 IsNot Nothing AndAlso 舊字體2 IsNot 舊字體1 Then 舊字體2.Dispose()
        If 舊字體3 IsNot Nothing AndAlso 舊字體3 IsNot 舊字體1 AndAlso 舊字體3 IsNot 舊字體2 Then 舊字體3.Dispose()
    End Sub

    ''' <summary>
    ''' The button caption picks the mode. The caption "應付帳款退回" reverses a posting by record serial
    ''' through SQL_採購控制表_過帳. Any other caption clears PA32 with PA35 set from 流水號_tb and runs
    ''' SQL_採購外埔表_過帳.
    ''' </summary>
    Private Sub 應負帳款退回_bt_Click(sender As Object, e As EventArgs) Handles 應負帳款退回_bt.Click
        If 應負帳款退回_bt.Text = "應付帳款退回" Then
            If 資料流水號_tb.Text <> "" Then
                ' PA2 is set to "0" and PA1 to an empty string before the call, because the
                ' routine reads these shared fields.
                PA = 資料流水號_tb.Text
                PA2 = "0"
                PA1 = ""
                SQL_採購控制表_過帳()
                MsgBox("帳務退回完成!!")
            Else
                ' With an empty serial nothing is posted, but the list below is still reloaded and
                ' the box cleared.
                MsgBox("沒有選擇資料!!!")
            End If
            ' Runs whether or not a reversal took place, so the list always shows the current
            ' database state.
            Set_清單2()
            資料流水號_tb.Text = ""
        Else
            ' This branch checks 流水號_tb, but it still clears 資料流水號_tb at the end, not 流水號_tb.
            If 流水號_tb.Text <> "" Then
                PA32 = ""
                PA35 = 流水號_tb.Text
                SQL_採購外埔表_過帳()

                Set_清單4()
                MsgBox("帳務退回完成!!")
            Else
                MsgBox("沒有選擇資料!!!")
            End If
            Set_清單4()
            資料流水號_tb.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Keeps the name box and the code box on the same index, so the two lists must hold matching
    ''' entries in the same order. Assigning the partner's index fires the partner's handler, which
    ''' assigns back the same index. Since the value does not change, no further event follows and
    ''' the loop ends. Text that matches no entry gives index -1 to both boxes. A change to the main
    ''' account reloads both dependent lists.
    ''' </summary>
    Private Sub 主會科_cb_TextChanged(sender As Object, e As EventArgs) Handles 主會科_cb.TextChanged
        主會科編號_cb.SelectedIndex = 主會科_cb.SelectedIndex
        ComboBox3下拉表單資料載入()
        ComboBox1下拉表單資料載入()
    End Sub
    Private Sub 主會科編號_cb_TextChanged(sender As Object, e As EventArgs) Handles 主會科編號_cb.TextChanged
        主會科_cb.SelectedIndex = 主會科編號_cb.SelectedIndex
        ComboBox3下拉表單資料載入()
        ComboBox1下拉表單資料載入()
    End Sub
    ''' <summary>
    ''' A change to the sub account reloads only the list loaded by ComboBox1下拉表單資料載入, not
    ''' ComboBox3.
    ''' </summary>
    Private Sub 副會科_cb_TextChanged(sender As Object, e As EventArgs) Handles 副會科_cb.TextChanged
        副會科編號_cb.SelectedIndex = 副會科_cb.SelectedIndex
        ComboBox1下拉表單資料載入()
    End Sub
    Private Sub 副會科編號_cb_TextChanged(sender As Object, e As EventArgs) Handles 副會科編號_cb.TextChanged
        副會科_cb.SelectedIndex = 副會科編號_cb.SelectedIndex
        ComboBox1下拉表單資料載入()
    End Sub
    ''' <summary>
    ''' The child account pair is mirrored on SelectedIndexChanged and nothing is reloaded.
    ''' </summary>
    Private Sub 子會科_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 子會科_cb.SelectedIndexChanged
        子會科編號_cb.SelectedIndex = 子會科_cb.SelectedIndex
    End Sub

    Private Sub 子會科編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 子會科編號_cb.SelectedIndexChanged
        子會科_cb.SelectedIndex = 子會科編號_cb.SelectedIndex
    End Sub
    ''' <summary>
    ''' 供應商資料表 is the form's default instance, so repeated clicks reuse one window and bring it to
    ''' the front instead of opening another.
    ''' </summary>
    Private Sub 開啟供應商資料表_bt_Click(sender As Object, e As EventArgs) Handles 開啟供應商資料表_bt.Click
        PA = ""
        供應商資料表.MdiParent = YD_ERP_SYS '它的 Load 也會設定; 先設定, Mono 才不會在已有子畫面時停住
        供應商資料表.Show()
        供應商資料表.BringToFront()
    End Sub
    Private Sub 存檔()

        ' Keeps the first seven characters of the yyyy/MM/dd text, which are the year, a slash and
        ' the two-digit month. Saved rows are therefore keyed by month.
        PA = Strings.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 7)
        SQL_採購對帳單_判斷是否有資料()
        ' If rows already exist for that key they are deleted first, so saving again replaces them
        ' instead of adding duplicates.
        If dr.Read Then '有查到資料
            SQL_採購對帳單_刪除當天()

            conn.Close()
        End If
        conn.Close()
        ' Each grid row is copied into PA1 to PA7 and saved one at a time. The columns are read by
        ' header name, so renaming a grid column breaks this loop.
        For i As Integer = 0 To 供應商1_dgv.Rows.Count - 1
            PA1 = 供應商1_dgv.Rows(i).Cells("編號").Value
            PA2 = 供應商1_dgv.Rows(i).Cells("稅金%").Value
            PA3 = 供應商1_dgv.Rows(i).Cells("廣告%").Value
            PA4 = 供應商1_dgv.Rows(i).Cells("其他扣款").Value
            PA5 = 供應商1_dgv.Rows(i).Cells("票期").Value
            PA6 = 供應商1_dgv.Rows(i).Cells("公司%").Value
            PA7 = 供應商1_dgv.Rows(i).Cells("個人%").Value
            SQL_採購對帳單_存檔()
        Next
        conn.Close()
    End Sub

    ''' <summary>
    ''' Saves first and then reloads the lists and totals, so the screen shows what was written.
    ''' Calling the Set_ routines before 存檔 would show stale data.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        存檔()
        Set_清單4()

        Set_清單1()
        Set_合記計算()

        MsgBox("存檔完成!!")
    End Sub

End Class
