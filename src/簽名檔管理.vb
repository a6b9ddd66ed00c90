''' <summary>
''' Lists signature-image records and edits them: entering a grid cell copies that row's 圖檔編碼 and
''' 簽名檔人名 into the boxes, then refreshes the picture with Set_簽名檔. 新增 builds the next serial from
''' the last stored one and inserts, while 刪除 asks first, and both then reload the grid with
''' Set_清單1. 首次開啟 stays False while the grid is rebound, so the CellEnter events that rebinding
''' raises are ignored.
''' </summary>
Public Class 簽名檔管理
    Dim ds1 As New DataSet
    Private 首次開啟 As Boolean = False
    ''' <summary>
    ''' This holds the numeric part of the serial built in 新增_bt_Click.
    ''' </summary>
    Private EDR As Integer = 0
    Private ESTR As String

    Private Sub Set_清單1()
        ' Rebinding moves the current cell; the boxes keep what was typed or saved.
        首次開啟 = False
        簽名檔_dgv.DataSource = Nothing
        ' Fill appends to the rows already there, so the DataSet is emptied first to keep a reload
        ' from doubling the list.
        ds1.Clear()
        簽名檔_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        簽名檔_dgv.ColumnHeadersHeight = 25
        簽名檔_dgv.AllowUserToAddRows = False

        SQL_資料庫系統管理.SQL_簽名檔管理_圖片流水號查詢()
        da.Fill(ds1)
        簽名檔_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        首次開啟 = True
    End Sub

    '簽名檔顯示
    Private Sub Set_簽名檔()
        If 簽名檔_pb.Image IsNot Nothing Then 簽名檔_pb.Image.Dispose()
        簽名檔_pb.Image = Nothing
        SQL_資料庫系統管理.SQL_簽名檔管理_主管簽名檔查詢()
        ' AndAlso keeps the DBNull check from running when no row was read. With no row or a null
        ' picture, the box stays empty.
        If dr.Read AndAlso Not IsDBNull(dr("簽名檔圖片")) Then
            Dim b() As Byte = dr("簽名檔圖片")
            ' The stream stays open while the image is shown.
            Dim ms As New IO.MemoryStream(b)
            簽名檔_pb.Image = Image.FromStream(ms)
        End If
        conn.Close()
    End Sub

    Private Sub 簽名檔管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        首次開啟 = False
        ' 圖檔編號 is generated on insert.
        圖檔編號_tb.Enabled = False
        簽名檔持有人_cb.Items.Clear()
        SQL_資料庫系統管理.SQL_簽名檔管理_使用者權限管理表姓名查詢()
        Do While dr.Read()
            簽名檔持有人_cb.Items.Add(dr("姓名").ToString)
        Loop
        conn.Close()
        Set_清單1()
        首次開啟 = True
    End Sub

    Private Sub 簽名檔_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 簽名檔_dgv.CellEnter
        ' The handler is skipped during loading or rebinding (首次開啟 False) and for the header row,
        ' whose RowIndex is −1.
        If 首次開啟 = False Or e.RowIndex = -1 Then Exit Sub
        圖檔編號_tb.Text = 簽名檔_dgv.Rows(e.RowIndex).Cells("圖檔編碼").Value.ToString
        簽名檔持有人_cb.Text = 簽名檔_dgv.Rows(e.RowIndex).Cells("簽名檔人名").Value.ToString
        Set_簽名檔()
    End Sub

    ' The picture must be in the FTP folder AA(1); only its file name is used.
    Private Sub 選擇檔案_bt_Click(sender As Object, e As EventArgs) Handles 選擇檔案_bt.Click
        Using 選檔 As New OpenFileDialog
            選檔.Filter = "圖片(*.jpg;*.png;*.bmp)|*.jpg;*.png;*.bmp|所有文件(*.*)|*.*"
            If 選檔.ShowDialog() = DialogResult.OK Then 檔案名稱_tb.Text = 選檔.FileName
        End Using
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 簽名檔持有人_cb.Text = "" Or 檔案名稱_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            SQL_資料庫系統管理.SQL_簽名檔管理_主管簽名檔最後一筆查詢()
            If dr.Read Then
                ' Val reads the last nine characters as a number, so "SG000000041" gives 41 and
                ' the new code becomes SG000000042.
                EDR = Val(Microsoft.VisualBasic.Right(dr("圖片流水號").ToString, 9))
            Else
                ' With no stored record, the first code becomes SG000000001.
                EDR = 0
            End If
            conn.Close()
            EDR += 1
            ' "SG" and nine digits, as the program's other serials.
            ESTR = "SG" & Format(EDR, "000000000")
            圖檔編號_tb.Text = ESTR
            SQL_資料庫系統管理.SQL_簽名檔管理_主管簽名檔新增()
            conn.Close()
            MsgBox("新增完成")
            檔案名稱_tb.Text = ""
            Set_簽名檔()
        End If
        ' This runs on the validation-failure path too, so the grid is reloaded either way.
        Set_清單1()
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 圖檔編號_tb.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else
            ' Only OK deletes, and Cancel falls through to the reload below.
            Select Case MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    SQL_資料庫系統管理.SQL_簽名檔管理_主管簽名檔刪除()
                    conn.Close()
                    MsgBox("刪除完成")
                    If 簽名檔_pb.Image IsNot Nothing Then 簽名檔_pb.Image.Dispose()
                    簽名檔_pb.Image = Nothing
                    圖檔編號_tb.Text = ""
            End Select
        End If
        Set_清單1()
    End Sub
End Class
