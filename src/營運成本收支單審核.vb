''' <summary>
''' Lets a reviewer approve or void operating-cost vouchers. Set_清單 lists pending or voided vouchers
''' depending on 作廢清單, and entering a voucher row loads its expense lines through Set_費用清單. Entering
''' a picture row sets the picture code, and that change loads the signature image. While a grid is
''' rebound, 首次開啟 is false, so the CellEnter events that the rebinding raises are ignored. Approving
''' writes the reviewer and signature, then marks each expense line by its nonzero amount columns.
''' Voiding records a reason. Both end by reloading the list.
''' </summary>
Public Class 營運成本收支單審核
    ''' <summary>
    ''' Each grid has its own DataSet for the whole life of the form; it is cleared, never replaced,
    ''' before a refill.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private 首次開啟 As Boolean = False
    ''' <summary>
    ''' True while the voided list is shown; approve and void both refuse to act on it.
    ''' </summary>
    Private 作廢清單 As Boolean = False

    Private Sub 營運成本收支單審核_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        營運成本收支單號_tb.ReadOnly = True
        圖片編碼_tb.ReadOnly = True
        Set_清單()
        Set_圖片清單()
        首次開啟 = True
    End Sub

    Private Sub Set_清單()
        首次開啟 = False
        收支單審核_dgv.DataSource = Nothing
        ds1.Clear()
        收支單審核_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        收支單審核_dgv.ColumnHeadersHeight = 25
        收支單審核_dgv.AllowUserToAddRows = False
        ' Picks one of two filter routines before the shared list query runs.
        If 作廢清單 = True Then
            SQL_財務系統管理.SQL_營運成本收支單審核_審核人2()
        Else
            SQL_財務系統管理.SQL_營運成本收支單審核_審核人1()
        End If
        SQL_財務系統管理.SQL_營運成本收支單審核_查詢收支單審核()
        da.Fill(ds1)
        收支單審核_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        營運成本收支單號_tb.Text = ""
        Set_費用清單()
        首次開啟 = True
    End Sub

    Private Sub Set_費用清單()
        費用清單_dgv.DataSource = Nothing
        ds2.Clear()
        費用清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        費用清單_dgv.ColumnHeadersHeight = 25
        費用清單_dgv.AllowUserToAddRows = False
        SQL_財務系統管理.SQL_營運成本收支單審核_查詢費用清單()
        da.Fill(ds2)
        費用清單_dgv.DataSource = ds2.Tables(0)
        conn.Close()
        ' The expense query must return all four of these columns.
        For Each 欄 As String In {"零用金", "支票", "現金", "支出"}
            費用清單_dgv.Columns(欄).DefaultCellStyle.Format = "#,##0"
        Next
    End Sub

    Private Sub Set_圖片清單()
        首次開啟 = False
        圖片流水號_dgv.DataSource = Nothing
        ds3.Clear()
        圖片流水號_dgv.AllowUserToAddRows = False
        SQL_財務系統管理.SQL_營運成本收支單審核_查詢圖片流水號()
        da.Fill(ds3)
        圖片流水號_dgv.DataSource = ds3.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    Private Sub 未審核_bt_Click(sender As Object, e As EventArgs) Handles 未審核_bt.Click
        作廢清單 = False
        Set_清單()
    End Sub

    Private Sub 已作廢_bt_Click(sender As Object, e As EventArgs) Handles 已作廢_bt.Click
        作廢清單 = True
        Set_清單()
    End Sub

    Private Sub 收支單審核_dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 收支單審核_dgv.CellEnter
        ' Rebinding raises CellEnter while 首次開啟 is false, so no reload starts halfway through a
        ' rebind; the empty branch skips row -1.
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                營運成本收支單號_tb.Text = 收支單審核_dgv.Item(0, e.RowIndex).Value.ToString
                Set_費用清單()
            End If
        End If
    End Sub

    Private Sub 圖片流水號_dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 圖片流水號_dgv.CellEnter
        If 首次開啟 = True Then
            If e.RowIndex = -1 Then

            Else
                圖片編碼_tb.Text = 圖片流水號_dgv.Item(0, e.RowIndex).Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each change of the picture code reloads the signature, and the old image is disposed first.
    ''' </summary>
    Private Sub 圖片編碼_tb_TextChanged(sender As Object, e As EventArgs) Handles 圖片編碼_tb.TextChanged
        If 簽名圖_pb.Image IsNot Nothing Then 簽名圖_pb.Image.Dispose()
        簽名圖_pb.Image = Nothing
        SQL_財務系統管理.SQL_營運成本收支單審核_查詢簽名檔圖片()
        ' If several rows come back, each one replaces the image before it, so the last row is the
        ' one shown.
        While Not (dr.Read = False)
            Dim b() As Byte = {}
            b = dr.Item("簽名檔圖片")
            ' The stream stays open, since Image.FromStream needs it for as long as the image is
            ' in use.
            Dim mstream As New System.IO.MemoryStream(b)
            If 簽名圖_pb.Image IsNot Nothing Then 簽名圖_pb.Image.Dispose()
            簽名圖_pb.Image = Image.FromStream(mstream)
        End While
        conn.Close()
    End Sub

    ''' <summary>
    ''' 核准: 寫入審核人、簽名圖檔與簽名編碼，明細標記出納，並依金額標記備用金 (零用金)、現金 (收入)、公帳 (支出)。
    ''' </summary>
    Private Sub 審核_bt_Click(sender As Object, e As EventArgs) Handles 審核_bt.Click
        ' Only a selected voucher from the pending list can be approved.
        If 營運成本收支單號_tb.Text = "" Or 作廢清單 = True Then
            MsgBox("沒有選擇未審核的收支單")
            Exit Sub
        End If
        If 圖片編碼_tb.Text = "" Or 驗證碼_tb.Text = "" Then
            MsgBox("沒有簽名檔或簽名編碼，無法審核")
            Exit Sub
        End If
        SQL_財務系統管理.SQL_營運成本收支單審核_查詢簽名編碼()
        ' A returned row means the signature code is already used, so approval stops before
        ' anything is written.
        If dr.Read Then
            conn.Close()
            MsgBox("簽名編碼重複，請重新輸入")
            Exit Sub
        End If
        conn.Close()
        ' Today's date as yyyy/MM/dd goes into the shared DTP for the updates below.
        DTP = Format(Now, "yyyy/MM/dd")
        SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳控制表()
        conn.Close()
        SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳流水帳()
        conn.Close()
        ' Each line is checked against three amount columns separately, and 支票 is not among them.
        ' Example: 零用金 500, 現金 0, 支出 500 runs the petty-cash and expense updates but not the cash
        ' update.
        For i = 0 To 費用清單_dgv.Rows.Count - 1
            PA1 = 費用清單_dgv.Item("項次", i).Value.ToString
            If Val(費用清單_dgv.Item("零用金", i).Value.ToString) <> 0 Then
                SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳流水帳備用金()
                conn.Close()
            End If
            If Val(費用清單_dgv.Item("現金", i).Value.ToString) <> 0 Then
                SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳流水帳現金()
                conn.Close()
            End If
            If Val(費用清單_dgv.Item("支出", i).Value.ToString) <> 0 Then
                SQL_財務系統管理.SQL_營運成本收支單審核_修改公帳流水帳支出()
                conn.Close()
            End If
        Next
        MsgBox("審核完成")
        驗證碼_tb.Text = ""
        Set_清單()
    End Sub

    Private Sub 作廢_bt_Click(sender As Object, e As EventArgs) Handles 作廢_bt.Click
        If 營運成本收支單號_tb.Text = "" Or 作廢清單 = True Then
            MsgBox("沒有選擇未審核的收支單")
            Exit Sub
        End If
        ' An empty reason, which is also what Cancel returns, stops the void.
        PA = InputBox("請輸入作廢原因")
        If PA = "" Then
            MsgBox("沒有輸入作廢原因")
            Exit Sub
        End If
        DTP = Format(Now, "yyyy/MM/dd")
        SQL_財務系統管理.SQL_營運成本收支單審核_審核人3()
        conn.Close()
        MsgBox("已完成單據作廢")
        Set_清單()
    End Sub
End Class
