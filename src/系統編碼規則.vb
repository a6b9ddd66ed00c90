' Maintains six lookup lists, each shown in its own grid (職稱, 地區碼, 倉儲狀態, 料定狀態, 送貨運費, 年份) with its
' own add, modify and delete buttons. Every grid is loaded through a SQL_資料庫系統管理 routine followed
' by the shared adapter da and connection conn, so 式共用1 reloads the grids strictly one after
' another. Entering a grid cell copies that row into the edit boxes. Add buttons run a duplicate
' query read through the shared reader dr before inserting, and modify buttons usually take the
' new value from an InputBox into the shared PA. Each button handler runs its prepared command
' through CmdSet_For_dr and ends by reloading all six grids.
Imports System.Data.SqlClient

Public Class 系統編碼規則
    ''' <summary>
    ''' Reloads the freight grid. The grid is detached and ds5 cleared first so a repeated Fill does
    ''' not append to the previous rows. 起車 and 最低售額 then get thousands separators, so a stored
    ''' 12000 shows as 12,000.
    ''' </summary>
    Private Sub Set_運費參數()

        送貨運費_dgv.DataSource = Nothing
        ds5.Clear()
        送貨運費_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        送貨運費_dgv.ColumnHeadersHeight = 25
        送貨運費_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_系統編碼規則_送貨起車參數()
        ' Fill relies on the preceding SQL call having prepared da for this query. Fill leaves an
        ' already-open connection open, so conn is closed explicitly afterwards.
        da.Fill(ds5)
        送貨運費_dgv.DataSource = ds5.Tables(0)
        conn.Close()

        送貨運費_dgv.Columns(0).FillWeight = 100
        送貨運費_dgv.Columns(1).FillWeight = 50

        送貨運費_dgv.Columns("起車").DefaultCellStyle.Format = "#,##0"
        送貨運費_dgv.Columns("最低售額").DefaultCellStyle.Format = "#,##0"

        送貨運費_dgv.Columns("起車").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        送貨運費_dgv.Columns("起車").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        送貨運費_dgv.Columns("最低售額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        送貨運費_dgv.Columns("最低售額").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    ''' <summary>
    ''' Same reload pattern for the year grid, which only sets a width weight for its first column.
    ''' </summary>
    Private Sub Set_年度清單()
        年份_dgv.DataSource = Nothing
        ds6.Clear()
        年份_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        年份_dgv.ColumnHeadersHeight = 25
        年份_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_年份清單()
        da.Fill(ds6)
        年份_dgv.DataSource = ds6.Tables(0)
        conn.Close()

        年份_dgv.Columns(0).FillWeight = 100
    End Sub

    ''' <summary>
    ''' Same detach, clear, fill, close pattern as the freight grid, using ds4 for the
    ''' custom-material grid.
    ''' </summary>
    Private Sub Set_物料訂製()
        料定狀態_dgv.DataSource = Nothing
        ds4.Clear()
        料定狀態_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        料定狀態_dgv.ColumnHeadersHeight = 25
        料定狀態_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_系統編碼規則_物料訂製()
        da.Fill(ds4)
        料定狀態_dgv.DataSource = ds4.Tables(0)
        conn.Close()

        料定狀態_dgv.Columns(0).FillWeight = 100
        料定狀態_dgv.Columns(1).FillWeight = 50
    End Sub

    ''' <summary>
    ''' Title grid, filled into ds1. The CellEnter handler reads column 0 as the title and column 1
    ''' as the level, so the query's column order matters.
    ''' </summary>
    Private Sub Set_職稱清單()
        職稱_dgv.DataSource = Nothing
        ds1.Clear()
        職稱_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        職稱_dgv.ColumnHeadersHeight = 25
        職稱_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_系統編碼規則_職務()
        da.Fill(ds1)
        職稱_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        職稱_dgv.Columns(0).FillWeight = 100
        職稱_dgv.Columns(1).FillWeight = 50
    End Sub
    ''' <summary>
    ''' Region grid, filled into ds2. Columns 0 and 1 feed 地區_tb and 地區編碼_cb.
    ''' </summary>
    Private Sub Set_地區碼清單()

        地區碼_dgv.DataSource = Nothing
        ds2.Clear()
        地區碼_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        地區碼_dgv.ColumnHeadersHeight = 25
        地區碼_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_系統編碼規則_地區碼()
        da.Fill(ds2)
        地區碼_dgv.DataSource = ds2.Tables(0)
        conn.Close()

        地區碼_dgv.Columns(0).FillWeight = 100
        地區碼_dgv.Columns(1).FillWeight = 50
    End Sub

    ''' <summary>
    ''' Warehouse status grid, filled into ds3. Columns 0 and 1 feed 倉儲狀態_tb and 倉儲編碼_cb.
    ''' </summary>
    Private Sub Set_倉儲狀態()
        倉儲狀態_dgv.DataSource = Nothing
        ds3.Clear()
        倉儲狀態_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        倉儲狀態_dgv.ColumnHeadersHeight = 25
        倉儲狀態_dgv.AllowUserToAddRows = False
        SQL_資料庫系統管理.SQL_系統編碼規則_倉儲狀態()
        da.Fill(ds3)
        倉儲狀態_dgv.DataSource = ds3.Tables(0)
        conn.Close()
        倉儲狀態_dgv.Columns(0).FillWeight = 100
        倉儲狀態_dgv.Columns(1).FillWeight = 50
    End Sub

    ''' <summary>
    ''' One DataSet per grid, each cleared and refilled in place on every reload. ds1 holds titles,
    ''' ds2 regions, ds3 warehouse statuses, ds4 custom materials, ds5 freight and ds6 years.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Private ReadOnly ds6 As New DataSet

    ''' <summary>
    ''' Stays False while Load binds the grids, so the CellEnter handlers ignore the cell entries
    ''' that binding causes. It becomes True once the first load is done.
    ''' </summary>
    Private 首次開啟 As Boolean = False

    ''' <summary>
    ''' Shows the form maximized inside its MDI parent. 訂製編碼_tb is disabled so the user cannot type
    ''' a material code; the box is filled from grid selection or by generation in 料定新增.
    ''' </summary>
    Private Sub 系統編碼規則_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        訂製編碼_tb.Enabled = False
        首次開啟 = False

        式共用1()
        首次開啟 = True
    End Sub

    ''' <summary>
    ''' Wired to CellEnter, so it also runs on keyboard navigation and after each rebind. Columns
    ''' are read by position: 0 is the location, 1 is 起車, 2 is 最低售額. Val then Format regroup the
    ''' numbers, so 12345.6 becomes "12,346".
    ''' </summary>
    Private Sub 送貨運費_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 送貨運費_dgv.CellEnter
        If 首次開啟 = True Then
            ' A row index of -1 (header) copies nothing.
            If e.RowIndex = -1 Then

            Else
                地點_tb.Text = 送貨運費_dgv.Item(0, e.RowIndex).Value.ToString
                運費_tb.Text = 送貨運費_dgv.Item(1, e.RowIndex).Value.ToString
                低售_tb.Text = 送貨運費_dgv.Item(2, e.RowIndex).Value.ToString
                運費_tb.Text = Format(Val(運費_tb.Text), "#,##0")
                低售_tb.Text = Format(Val(低售_tb.Text), "#,##0")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Copies the material description and its code into the edit boxes. The code box is disabled,
    ''' so this is its only source besides generation.
    ''' </summary>
    Private Sub 料定狀態_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 料定狀態_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                訂製內容_tb.Text = 料定狀態_dgv.Item(0, e.RowIndex).Value.ToString
                訂製編碼_tb.Text = 料定狀態_dgv.Item(1, e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies status text and code, and the code goes into a combo box's text.
    ''' </summary>
    Private Sub 倉儲狀態_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 倉儲狀態_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                倉儲狀態_tb.Text = 倉儲狀態_dgv.Item(0, e.RowIndex).Value.ToString
                倉儲編碼_cb.Text = 倉儲狀態_dgv.Item(1, e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the title and its level. The modify buttons later act on whatever these boxes hold.
    ''' </summary>
    Private Sub 職稱_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 職稱_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                職稱_tb.Text = 職稱_dgv.Item(0, e.RowIndex).Value.ToString
                級別_cb.Text = 職稱_dgv.Item(1, e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies region name and region code into the edit boxes.
    ''' </summary>
    Private Sub 地區碼_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 地區碼_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                地區_tb.Text = 地區碼_dgv.Item(0, e.RowIndex).Value.ToString
                地區編碼_cb.Text = 地區碼_dgv.Item(1, e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Year grid has one column, so only 年份_tb is filled.
    ''' </summary>
    Private Sub 年份_dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 年份_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                年份_tb.Text = 年份_dgv.Item(0, e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Executes the insert command prepared just before, reports success, then closes both the
    ''' connection and the reader.
    ''' </summary>
    Private Sub SET_新增按鈕程式共用2()
        CmdSet_For_dr()
        MsgBox("新增完成")
        conn.Close()
        dr.Close()
    End Sub

    ''' <summary>
    ''' Executes the prepared update and closes the connection. Callers reload the grids afterwards.
    ''' </summary>
    Private Sub SET_修改按鈕程式共用1()
        CmdSet_For_dr()
        MsgBox("修改完成")
        conn.Close()
    End Sub

    ''' <summary>
    ''' The connection is opened before asking for confirmation. Cancel skips execution but still
    ''' closes the connection and reloads the grids.
    ''' </summary>
    Private Sub SET_刪除按鈕程式共用1()
        ConnOpen()
        Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                CmdSet_For_dr()
                MsgBox("刪除完成")
        End Select
        conn.Close()

        式共用1()
    End Sub

    ''' <summary>
    ''' Reloads all six grids in a fixed sequence. They share da and conn, so each load finishes
    ''' before the next begins.
    ''' </summary>
    Private Sub 式共用1()
        Call Set_職稱清單()
        Call Set_地區碼清單()
        Call Set_倉儲狀態()
        Call Set_物料訂製()
        Call Set_運費參數()
        Call Set_年度清單()
    End Sub

    ''' <summary>
    ''' Closes the duplicate-check reader before reopening the connection for the insert.
    ''' </summary>
    Private Sub 式共用2()
        dr.Close()
        ConnOpen()
    End Sub

    ''' <summary>
    ''' Opens the connection before a command is prepared.
    ''' </summary>
    Private Sub 式共用3()
        ConnOpen()
    End Sub
#Region "職稱_bt"
    ''' <summary>
    ''' Rejects an empty title. Otherwise a row returned by the duplicate query blocks the insert.
    ''' The grids reload on every path.
    ''' </summary>
    Private Sub 職稱新增_bt_Click(sender As Object, e As EventArgs) Handles 職稱新增_bt.Click
        If 職稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_職務重複查詢()
            CmdSet_For_dr()
            If dr.Read Then

                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL_資料庫系統管理.SQL_系統編碼規則_職務新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' An empty InputBox entry aborts the change, and Cancel also returns an empty string. Three
    ''' update commands then run in turn, each after reopening the connection, so the same rename
    ''' reaches everything those three calls address.
    ''' </summary>
    Private Sub 職稱修改_bt_Click(sender As Object, e As EventArgs) Handles 職稱修改_bt.Click
        If 職稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            PA = InputBox("請輸入要修改的內容")
            If PA = "" Then
                MsgBox("沒有輸入修改內容")
            Else
                式共用3()
                SQL_資料庫系統管理.SQL_系統編碼規則_職務修改()
                CmdSet_For_dr()

                式共用3()
                SQL_資料庫系統管理.SQL_系統編碼規則_人事職務修改()
                CmdSet_For_dr()
                式共用3()
                SQL_資料庫系統管理.SQL_使用者權限管理表_職務修改()
                SET_修改按鈕程式共用1()
            End If
        End If
        式共用1()
    End Sub


    ''' <summary>
    ''' Level change needs no InputBox: two updates run in order, first the level list and then the
    ''' permission table.
    ''' </summary>
    Private Sub 級別修改_bt_Click(sender As Object, e As EventArgs) Handles 級別修改_bt.Click
        If 職稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_級別修改()
            CmdSet_For_dr()
            conn.Close()

            式共用3()
            SQL_資料庫系統管理.SQL_使用者權限管理表_級別修改()
            SET_修改按鈕程式共用1()
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' The delete command is prepared first; the shared routine runs it only after the user
    ''' confirms.
    ''' </summary>
    Private Sub 職稱刪除_bt_Click(sender As Object, e As EventArgs) Handles 職稱刪除_bt.Click
        SQL_資料庫系統管理.SQL_系統編碼規則_職務刪除()
        SET_刪除按鈕程式共用1()

    End Sub
#End Region

#Region "地區碼_bt"
    ''' <summary>
    ''' Same duplicate-check-then-insert flow as the title add, keyed on the region.
    ''' </summary>
    Private Sub 地區碼新增_bt_Click(sender As Object, e As EventArgs) Handles 地區碼新增_bt.Click
        If 地區_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_地區重複查詢()

            CmdSet_For_dr()
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL_資料庫系統管理.SQL_系統編碼規則_地區碼新增()
                SET_新增按鈕程式共用2()

            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Takes the new value into PA from an InputBox; an empty entry aborts before any update.
    ''' </summary>
    Private Sub 地區碼修改_bt_Click(sender As Object, e As EventArgs) Handles 地區碼修改_bt.Click
        If 地區_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            PA = InputBox("請輸入要修改的內容")
            If PA = "" Then
                MsgBox("沒有輸入修改內容")
            Else
                式共用3()
                SQL_資料庫系統管理.SQL_系統編碼規則_地區碼修改()
                SET_修改按鈕程式共用1()
            End If

        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Prepares the region delete; execution waits for confirmation in the shared routine.
    ''' </summary>
    Private Sub 地區碼刪除_bt_Click(sender As Object, e As EventArgs) Handles 地區碼刪除_bt.Click
        SQL_資料庫系統管理.SQL_系統編碼規則_地區碼刪除()
        SET_刪除按鈕程式共用1()

    End Sub
#End Region

#Region "倉儲狀態_bt"
    Private Sub 倉狀碼新增_bt_Click(sender As Object, e As EventArgs) Handles 倉狀碼新增_bt.Click
        ' And rejects only when both fields are empty. Status text with no code, for example,
        ' passes on to the duplicate check.
        If 倉儲狀態_tb.Text = "" And 倉儲編碼_cb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_倉儲狀態重複查詢()
            CmdSet_For_dr()
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
                dr.Close()
            Else
                '新增---------------------------------'
                式共用2()
                SQL_資料庫系統管理.SQL_系統編碼規則_倉儲狀態碼新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Same both-empty test as the add button, then an InputBox value drives a single update.
    ''' </summary>
    Private Sub 倉狀碼修改_bt_Click(sender As Object, e As EventArgs) Handles 倉狀碼修改_bt.Click
        If 倉儲狀態_tb.Text = "" And 倉儲編碼_cb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            PA = InputBox("請輸入要修改的內容")
            If PA = "" Then
                MsgBox("沒有輸入修改內容")
            Else
                式共用3()
                SQL_資料庫系統管理.SQL_系統編碼規則_倉儲狀態修改()
                SET_修改按鈕程式共用1()
            End If
        End If
        式共用1()
    End Sub

    Private Sub 倉狀碼刪除_bt_Click(sender As Object, e As EventArgs) Handles 倉狀碼刪除_bt.Click
        SQL_資料庫系統管理.SQL_系統編碼規則_倉儲狀態刪除()
        SET_刪除按鈕程式共用1()
    End Sub

#End Region
    ''' <summary>
    ''' Kept at class level, so the last sequence number and the generated code persist between
    ''' clicks.
    ''' </summary>
    Private EDR As Integer = 0
    Private ESTR As String
    ''' <summary>
    ''' Generates the next material code from the last stored one after the duplicate check passes.
    ''' </summary>
    Private Sub 料定新增_bt_Click(sender As Object, e As EventArgs) Handles 料定新增_bt.Click
        If 訂製內容_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_物料訂製狀態重複查詢()
            CmdSet_For_dr()
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
                dr.Close()
            Else
                '新增---------------------------------'
                SQL_資料庫系統管理.SQL_系統編碼規則_物料訂製狀態_最後一筆資料()
                ' Relies on the preceding call having left the last-record query's result in dr.
                ' With no record the count starts at 0, so the first code is MA0001.
                If dr.Read Then
                    ' The last four characters are parsed as a number: "MA0042" gives 42, EDR
                    ' becomes 43 and the code MA0043. Non-numeric trailing characters make
                    ' Double.Parse throw.
                    EDR = Double.Parse(Microsoft.VisualBasic.Right(dr.Item("編碼").ToString, 4))
                Else
                    EDR = 0
                End If
                conn.Close()
                EDR += 1

                ' Pads to four digits after the MA prefix. At 10000 or more no branch matches and
                ' ESTR keeps whatever it held before.
                If EDR < 10 Then
                    ESTR = "MA000" & EDR
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "MA00" & EDR
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "MA0" & EDR
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "MA" & EDR
                End If
                訂製編碼_tb.Text = ESTR

                式共用2()
                SQL_資料庫系統管理.SQL_系統編碼規則_物料訂製狀新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' InputBox value into PA, then one update; an empty entry aborts.
    ''' </summary>
    Private Sub 料定修改_bt_Click(sender As Object, e As EventArgs) Handles 料定修改_bt.Click
        If 訂製內容_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            PA = InputBox("請輸入要修改的內容")
            If PA = "" Then
                MsgBox("沒有輸入修改內容")
            Else
                式共用3()
                SQL_資料庫系統管理.SQL_系統編碼規則_物料訂製修改()
                SET_修改按鈕程式共用1()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Prepares the material delete for the shared confirm-and-run routine.
    ''' </summary>
    Private Sub 料定刪除_bt_Click(sender As Object, e As EventArgs) Handles 料定刪除_bt.Click
        SQL_資料庫系統管理.SQL_系統編碼規則物料訂製刪除()
        SET_刪除按鈕程式共用1()
    End Sub

#Region "送貨起車參數"


    ''' <summary>
    ''' All three freight fields must be non-empty before the duplicate check.
    ''' </summary>
    Private Sub 送貨新增_bt_Click(sender As Object, e As EventArgs) Handles 送貨新增_bt.Click
        If 地點_tb.Text = "" Or 運費_tb.Text = "" Or 低售_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_送貨起車參數重複查詢()


            CmdSet_For_dr()
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL_資料庫系統管理.SQL_系統編碼規則_送貨起車參數新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Freight update takes its values straight from the three boxes, with no InputBox step.
    ''' </summary>
    Private Sub 送貨修改_bt_Click(sender As Object, e As EventArgs) Handles 送貨修改_bt.Click
        If 地點_tb.Text = "" Or 運費_tb.Text = "" Or 低售_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            式共用3()
            SQL_資料庫系統管理.SQL_系統編碼規則_送貨起車參數修改()
            SET_修改按鈕程式共用1()
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Prepares the freight delete; it runs only after confirmation.
    ''' </summary>
    Private Sub 送貨刪除_bt_Click(sender As Object, e As EventArgs) Handles 送貨刪除_bt.Click
        SQL_資料庫系統管理.SQL_系統編碼規則_送貨起車參數製刪除()
        SET_刪除按鈕程式共用1()
    End Sub
#End Region

#Region "年份清單"
    ''' <summary>
    ''' The year is put into PA before the duplicate query is prepared.
    ''' </summary>
    Private Sub 年份_新增_bt_Click(sender As Object, e As EventArgs) Handles 年份_新增_bt.Click
        If 年份_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            PA = 年份_tb.Text
            SQL_資料庫系統管理.SQL_年份清單查詢()
            ' dr.Read relies on SQL_年份清單查詢 having executed the query itself, because no
            ' CmdSet_For_dr call precedes it here.
            If dr.Read Then
                MsgBox("資料重複，請從新輸入或檢查")
                conn.Close()
                dr.Close()
            Else
                式共用2()
                SQL_資料庫系統管理.SQL_年份清單新增()
                SET_新增按鈕程式共用2()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' New year value comes from an InputBox; an empty entry aborts the update.
    ''' </summary>
    Private Sub 年份_修改_bt_Click(sender As Object, e As EventArgs) Handles 年份_修改_bt.Click
        If 年份_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            PA = InputBox("請輸入要修改的內容")
            If PA = "" Then
                MsgBox("沒有輸入修改內容")
            Else
                式共用3()
                SQL_資料庫系統管理.SQL_年份清單修改()

                SET_修改按鈕程式共用1()
            End If
        End If
        式共用1()
    End Sub

    ''' <summary>
    ''' Prepares the year delete; the shared routine confirms, runs it and reloads the grids.
    ''' </summary>
    Private Sub 年份_刪除_bt_Click(sender As Object, e As EventArgs) Handles 年份_刪除_bt.Click
        SQL_資料庫系統管理.SQL_年份清單刪除()

        SET_刪除按鈕程式共用1()
    End Sub
#End Region
End Class
