''' <summary>
''' Lists inventory surplus and loss documents in one grid, shows the detail lines of whichever
''' document is clicked in a second grid, and shows a photo of a clicked part. Loading the form
''' fills the document grid. A click there copies the order number, applicant and date into the
''' header fields and then refills the detail grid, which uses that order number as its query key. A
''' click on a detail row first checks whether the part has a picture, then loads the image bytes
''' into the picture box. Each grid has its own DataSet, which is cleared before every refill.
''' </summary>
Public Class 盤盈盤損控制表
    Dim ds1 As New DataSet
    Dim ds2 As New DataSet

    '清單2
    Private Sub Set_清單2()
        調庫單據_dgv.DataSource = Nothing
        ' The grid is detached and the DataSet cleared so that the refill replaces the earlier
        ' rows instead of adding to them.
        ds2.Clear()
        調庫單據_dgv.ColumnHeadersHeightSizeMode = 2
        調庫單據_dgv.ColumnHeadersHeight = 25
        調庫單據_dgv.AllowUserToAddRows = 0
        調庫單據_dgv.RowTemplate.Height = 25

        '跨表單共用SQL
        SQL_倉儲系統管理.SQL_盤盈盤損控制表_單據()
        ' Fill runs the query that the call above prepared, and the connection is closed right
        ' after.
        da.Fill(ds2)
        調庫單據_dgv.DataSource = ds2.Tables(0)
        conn.Close()

        資料筆數_tb.Text = 調庫單據_dgv.Rows.Count
        調庫單據_dgv.Columns(0).FillWeight = 150
        調庫單據_dgv.Columns(1).FillWeight = 100
        調庫單據_dgv.Columns(2).FillWeight = 100
        調庫單據_dgv.Columns(3).FillWeight = 150
        調庫單據_dgv.Columns(4).FillWeight = 100
        調庫單據_dgv.Columns(5).FillWeight = 100
        調庫單據_dgv.Columns(6).FillWeight = 100
        調庫單據_dgv.Columns(0).ReadOnly = True  '唯讀
        調庫單據_dgv.Columns(1).ReadOnly = True  '唯讀
        調庫單據_dgv.Columns(2).ReadOnly = True  '唯讀
        調庫單據_dgv.Columns(3).ReadOnly = True  '唯讀
        調庫單據_dgv.Columns(4).ReadOnly = True  '唯讀
        調庫單據_dgv.Columns(5).ReadOnly = True  '唯讀
        調庫單據_dgv.Columns(6).ReadOnly = True  '唯讀
    End Sub

    '清單1
    Private Sub Set_清單1()
        調庫明細_dgv.DataSource = Nothing
        ' Clearing ds1 on every document click means only the chosen document's lines remain.
        ds1.Clear()
        調庫明細_dgv.ColumnHeadersHeightSizeMode = 2
        調庫明細_dgv.ColumnHeadersHeight = 40
        調庫明細_dgv.AllowUserToAddRows = 0
        調庫明細_dgv.RowTemplate.Height = 35

        ' PA20 gets the order number before the query call, so 調庫單號_tb must already be set when
        ' this runs.
        PA20 = 調庫單號_tb.Text

        '跨表單共用SQL
        SQL_盤盈盤損申請_明細()
        da.Fill(ds1)
        調庫明細_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        調庫明細_dgv.Columns(0).Visible = False  'PC06
        調庫明細_dgv.Columns(1).FillWeight = 100
        調庫明細_dgv.Columns(2).FillWeight = 100
        調庫明細_dgv.Columns(3).FillWeight = 75
        調庫明細_dgv.Columns(4).FillWeight = 200
        調庫明細_dgv.Columns(5).FillWeight = 100
        調庫明細_dgv.Columns(6).FillWeight = 100
        調庫明細_dgv.Columns(7).FillWeight = 50
        調庫明細_dgv.Columns(8).FillWeight = 50
        調庫明細_dgv.Columns(9).FillWeight = 75
        調庫明細_dgv.Columns(10).FillWeight = 100
        調庫明細_dgv.Columns(11).FillWeight = 35  'PC21
        調庫明細_dgv.Columns("盤盈").DefaultCellStyle.Format = "#,##0"  '數字千分位
        調庫明細_dgv.Columns("盤損").DefaultCellStyle.Format = "#,##0"  '數字千分位
        調庫明細_dgv.Columns("盤盈").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    '內容文字置中
        調庫明細_dgv.Columns("盤盈").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '欄標題文字置中
        調庫明細_dgv.Columns("盤損").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    '內容文字置中
        調庫明細_dgv.Columns("盤損").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '欄標題文字置中

        調庫明細_dgv.Columns(1).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(2).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(3).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(4).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(5).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(6).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(9).ReadOnly = True  '唯讀
        調庫明細_dgv.Columns(11).ReadOnly = True  '唯讀

        調庫明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter

        資料筆數1_tb.Text = 調庫明細_dgv.Rows.Count
    End Sub

    ''' <summary>
    ''' The form opens as a maximized MDI child, and only the document list is filled; the detail
    ''' grid stays empty until a document row is clicked.
    ''' </summary>
    Private Sub 盤盈盤損控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = YD_ERP_SYS
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        Set_清單2()
    End Sub

    '清單2內容顯示於子表單
    Private Sub 調庫單據_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 調庫單據_dgv.CellClick
        ' A RowIndex of -1 means the header was clicked, so there is no row to read.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        調庫單號_tb.Text = 調庫單據_dgv.Rows(e.RowIndex).Cells("執行單號").Value
        申請人_tb.Text = 調庫單據_dgv.Rows(e.RowIndex).Cells("申請人").Value
        申請日期_dtp.Value = 調庫單據_dgv.Rows(e.RowIndex).Cells("申請日期").Value
        ' This call comes last because Set_清單1 reads the order number from 調庫單號_tb.
        Call Set_清單1()
    End Sub

    '料號照片顯示
    Private Sub 調庫明細_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 調庫明細_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' The old image is detached and disposed before any lookup, so the box ends up blank when
        ' the part has no picture.
        Dim 舊圖 As System.Drawing.Image = 物料圖1_pb.Image
        物料圖1_pb.Image = Nothing
        If 舊圖 IsNot Nothing Then 舊圖.Dispose()

        PA1 = 調庫明細_dgv.Rows(e.RowIndex).Cells("料號").Value   '物料料號
        Call SQL_物料檔案_是否有圖()
        ' Only the first record of the picture check is read; if there is no record, the box stays
        ' empty.
        If dr.Read Then  '如果有圖
            If dr("是否有圖") = True Then
                PA = 調庫明細_dgv.Rows(e.RowIndex).Cells("料號").Value   '物料料號

                Call SQL_物料圖庫_圖片顯示()
                ' Each returned row replaces the displayed image and disposes the previous one, so
                ' the last row's picture is the one shown. The MemoryStream stays open because
                ' Image.FromStream needs its stream for as long as the image lives.
                Do While dr.Read = True
                    Dim Data() As Byte = New Byte() {}
                    Data = dr("圖片")
                    Dim Ms As New System.IO.MemoryStream(Data)
                    Dim 前圖 As System.Drawing.Image = 物料圖1_pb.Image
                    物料圖1_pb.Image = System.Drawing.Image.FromStream(Ms)
                    If 前圖 IsNot Nothing Then 前圖.Dispose()
                Loop
                conn.Close()
                物料圖1_pb.SizeMode = PictureBoxSizeMode.Zoom
            Else
                物料圖1_pb.Image = Nothing
            End If
        End If
        ' The connection is closed again on every path, including when the check returned no
        ' record.
        conn.Close()
    End Sub
End Class
