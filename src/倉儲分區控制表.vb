''' <summary>
''' Maintains the list of warehouse zones shown in 倉儲分區_dgv and lets the user add, rename or delete
''' one through the text boxes. Every action calls a query in SQL_倉儲系統管理, reads or writes through
''' the shared conn, dr and da, closes conn, then reloads the grid with Set_清單1. The 首次開啟 flag stays
''' False while the grid is rebound, so CellEnter only copies a row into the boxes after binding
''' finishes.
''' </summary>
Public Class 倉儲分區控制表
    Dim ds1 As New DataSet
    Private 首次開啟 As Boolean = False
    Private EDR As Integer = 0
    Private ESTR As String

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        倉儲分區_dgv.DataSource = Nothing
        ' Clearing first keeps Fill from appending a second copy of the rows on each reload.
        ds1.Clear()
        倉儲分區_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        倉儲分區_dgv.ColumnHeadersHeight = 25
        倉儲分區_dgv.AllowUserToAddRows = False

        SQL_倉儲系統管理.SQL_倉儲分區控制表_清單()
        da.Fill(ds1)
        倉儲分區_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    Private Sub 倉儲分區控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        ' 倉名編號 is generated on insert.
        倉名編號_tb.Enabled = False
        首次開啟 = False
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 倉儲分區_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 倉儲分區_dgv.CellEnter
        ' Skips header cells (row -1) and the CellEnter events raised while the grid is being
        ' rebound.
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        倉級_tb.Text = 倉儲分區_dgv.Rows(e.RowIndex).Cells("倉級").Value.ToString
        倉名編號_tb.Text = 倉儲分區_dgv.Rows(e.RowIndex).Cells("倉名編號").Value.ToString
        倉名_tb.Text = 倉儲分區_dgv.Rows(e.RowIndex).Cells("倉名").Value.ToString
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 倉級_tb.Text = "" Or 倉名_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            ' A name already in use stops the insert before any new number is made.
            SQL_倉儲系統管理.SQL_倉儲分區控制表_倉名查詢()
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
            Else
                SQL_倉儲系統管理.SQL_倉儲分區控制表_最後一筆()
                If dr.Read Then
                    ' Mid drops the leading letter, so a last code of N07 gives 7, then 8 and N08.
                    ' With no rows the first code is N01, and from 100 on no padding is added,
                    ' e.g. N100.
                    EDR = Val(Microsoft.VisualBasic.Mid(dr("倉名編號").ToString, 2))
                Else
                    EDR = 0
                End If
                conn.Close()
                EDR += 1
                ' 倉名編號 is N and two digits, e.g. N03.
                If EDR < 10 Then
                    ESTR = "N0" & EDR
                Else
                    ESTR = "N" & EDR
                End If
                倉名編號_tb.Text = ESTR
                SQL_倉儲系統管理.SQL_倉儲分區控制表_新增()
                conn.Close()
                MsgBox("新增完成")
            End If
        End If
        Set_清單1()
    End Sub

    ' Renames the warehouse 倉級/倉名編號 to 倉名_tb, unless another warehouse has that name.
    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        If 倉名編號_tb.Text = "" Or 倉名_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_倉儲系統管理.SQL_倉儲分區控制表_倉名查詢()
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
            Else
                SQL_倉儲系統管理.SQL_倉儲分區控制表_修改()
                conn.Close()
                MsgBox("修改完成")
            End If
        End If
        Set_清單1()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        SQL_倉儲系統管理.SQL_倉儲分區控制表_不重複查詢()
        ' Delete only goes ahead when the lookup finds a matching row. conn is closed before the
        ' confirmation box so it is not held open while the user decides.
        If dr.Read = False Then
            MsgBox("資料有缺或有誤，請重新檢查")
            conn.Close()
        Else
            conn.Close()
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    SQL_倉儲系統管理.SQL_倉儲分區控制表_刪除()
                    conn.Close()
                    MsgBox("刪除完成")
            End Select
        End If
        Set_清單1()
    End Sub
End Class
