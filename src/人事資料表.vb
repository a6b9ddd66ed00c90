''' <summary>
''' Maintains the personnel table. A grid lists the rows, and entering a cell copies that row into
''' the edit boxes. The add, modify and delete buttons each call an SQL_人事系統管理 routine, close the
''' shared conn and reload the grid. Each routine is followed at once by a read of the shared dr or
''' a Fill of da, then conn.Close, so one query finishes before the next starts. 首次開啟 is False while
''' the grid is rebound, so cell events fired then leave the boxes alone. Adding takes the next 流水號
''' and 編號 from the last stored rows.
''' </summary>
Public Class 人事資料表
    ''' <summary>
    ''' Reused on every refresh, so it is cleared before each Fill to keep rows from piling onto the
    ''' last load.
    ''' </summary>
    Dim ds1 As New DataSet
    Private 首次開啟 As Boolean = False
    ''' <summary>
    ''' Working number and text for the next 流水號; they are set and read only inside 新增_bt_Click.
    ''' </summary>
    Private EDR As Integer = 0
    Private ESTR As String
    ''' <summary>
    ''' Working number and text for the next 編號, used the same way as EDR and ESTR.
    ''' </summary>
    Private EDR1 As Integer = 0
    Private ESTR1 As String

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        人事_dgv.DataSource = Nothing
        ds1.Clear()
        人事_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        人事_dgv.ColumnHeadersHeight = 25
        人事_dgv.AllowUserToAddRows = False

        SQL_人事系統管理.SQL_人事資料表_清單()
        ' The CellEnter handler reads this table's columns by name, so the query must keep those
        ' column names.
        da.Fill(ds1)
        人事_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    Private Sub 人事資料表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        ' 流水號 and 編號 are generated on insert.
        流水號_tb.Enabled = False
        編號_tb.Enabled = False
        職務_cb.Items.Clear()
        SQL_人事系統管理.SQL_職稱清單_下拉清單()
        ' Each row adds one job title; the list is cleared first, so reopening the form does not
        ' double it.
        Do While dr.Read()
            職務_cb.Items.Add(dr("職稱").ToString)
        Loop
        conn.Close()
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 人事_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 人事_dgv.CellEnter
        ' Skips header cells (RowIndex -1) and any event raised while Set_清單1 is rebinding.
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        With 人事_dgv.Rows(e.RowIndex)
            流水號_tb.Text = .Cells("流水號").Value.ToString
            編號_tb.Text = .Cells("編號").Value.ToString
            ' A blank or null date leaves the picker where it was, so the box can still show the
            ' previous row's date.
            If IsDate(.Cells("到職日").Value.ToString) Then 到職日_dtp.Value = CDate(.Cells("到職日").Value.ToString)
            姓名_tb.Text = .Cells("姓名").Value.ToString
            性別_cb.Text = .Cells("性別").Value.ToString
            身分證_tb.Text = .Cells("身分證").Value.ToString
            住址_tb.Text = .Cells("住址").Value.ToString
            電話_tb.Text = .Cells("電話").Value.ToString
            手機_tb.Text = .Cells("手機").Value.ToString
            職務_cb.Text = .Cells("職務").Value.ToString
            備註_tb.Text = .Cells("備註").Value.ToString
        End With
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 姓名_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_人事系統管理.SQL_人事資料表_流水號_最後一筆資料()
            If dr.Read Then
                ' Right keeps the nine digits after HR, so a last serial HR000000041 gives 41, and
                ' the new serial is HR000000042.
                EDR = Val(Microsoft.VisualBasic.Right(dr("流水號").ToString, 9))
            Else
                ' With no rows, numbering starts at 1, giving HR000000001.
                EDR = 0
            End If
            conn.Close()
            EDR += 1
            ' "HR" and nine digits, as the program's other serials.
            ESTR = "HR" & Format(EDR, "000000000")
            流水號_tb.Text = ESTR

            SQL_人事系統管理.SQL_人事資料表_編號_最後一筆資料()
            If dr.Read Then
                ' 舊編 is read whole, so 07 gives 7 and the next code is 08.
                EDR1 = Val(dr("舊編").ToString)
            Else
                EDR1 = 0
            End If
            conn.Close()
            EDR1 += 1
            ' 編號 is two digits, the code that begins the salesperson's order numbers.
            If EDR1 < 10 Then
                ' Below 10 a zero is prefixed; from 10 up the number is written as is, so 100
                ' would give three digits.
                ESTR1 = "0" & EDR1
            Else
                ESTR1 = EDR1
            End If
            編號_tb.Text = ESTR1

            ' DTP carries the hire date as yyyy/MM/dd text to the insert and update routines.
            DTP = Format(到職日_dtp.Value, "yyyy/MM/dd")
            ' The insert writes the serial, code and date; the update then writes the boxes.
            SQL_人事系統管理.SQL_人事資料表_新增()
            SQL_人事系統管理.SQL_人事資料表_修改()
            conn.Close()
            MsgBox("新增完成")
        End If
        ' The grid reloads even when validation fails.
        Set_清單1()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        ' A row must have been picked, giving a 流水號, before it can be modified.
        If 流水號_tb.Text = "" Or 姓名_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            DTP = Format(到職日_dtp.Value, "yyyy/MM/dd")
            SQL_人事系統管理.SQL_人事資料表_修改()
            conn.Close()
            MsgBox("修改完成")
        End If
        Set_清單1()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 流水號_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            ' Only OK deletes; Cancel falls through to the reload.
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    SQL_人事系統管理.SQL_人事資料表_刪除()
                    conn.Close()
                    MsgBox("刪除完成")
            End Select
        End If
        Set_清單1()
    End Sub
End Class
