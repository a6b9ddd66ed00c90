' Shows one custom-order picture from the database in a resizable tool window and lets the user
' rotate, flip, zoom and drag it. Load sizes the window from the main ERP form's width, runs a
' shared query, and reads SQL_Module's shared reader, then closes the reader and the connection.
' Rotate and flip change the Image itself, while zoom and drag paint straight onto the PictureBox
' surface. The drag offset and m_Zoom are shared by the mouse handlers, 放大 and Picturemove.
Imports System.Data.SqlClient
Imports System.IO
Public Class 採購訂製大圖
    ''' <summary>
    ''' Drag offset that builds up over drags; 復原 leaves it unchanged.
    ''' </summary>
    Private m_Leftx As Integer = 152
    Private m_Lefty As Integer = 0
    Private m_MousePosX As Integer
    Private m_MousePosY As Integer
    Private m_DeltaX As Integer
    Private m_DeltaY As Integer
    ''' <summary>
    ''' Scale used by 放大 and Picturemove; only 復原 sets it back to 1.
    ''' </summary>
    Private m_Zoom As Single = 1

    Private Sub 採購訂製大圖_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        '調整大小
        If My.Forms.YD_ERP_SYS.Size.Width > 1900 Then
            Me.Size = New Size(1760, 850)
            Me.Location = New Point(100, 50)
        ElseIf My.Forms.YD_ERP_SYS.Size.Width > 1800 Then
            Me.Size = New Size(1660, 800)
            Me.Location = New Point(100, 50)
        ElseIf My.Forms.YD_ERP_SYS.Size.Width > 1600 Then
            Me.Size = New Size(1560, 750)
            Me.Location = New Point(100, 50)
        ElseIf My.Forms.YD_ERP_SYS.Size.Width > 1500 Then
            Me.Size = New Size(1460, 700)
            Me.Location = New Point(100, 50)
        ElseIf My.Forms.YD_ERP_SYS.Size.Width > 1400 Then
            Me.Size = New Size(1360, 650)
            Me.Location = New Point(100, 50)
        ElseIf My.Forms.YD_ERP_SYS.Size.Width > 1300 Then
            Me.Size = New Size(1260, 600)
            Me.Location = New Point(100, 50)
        End If

        ' The reader and connection it leaves open are closed by the Finally below, even if
        ' decoding a picture throws.
        Call SQL_跨介面共用.SQL_採購控制表_訂製圖片()


        '變數設立
        訂製圖_pb.Image = Nothing

        '把進來的img第幾個 轉成imgbyte
        Try
        ' Each row replaces the previous picture and disposes it first, so the last row's 圖片 is
        ' the one shown; with no rows the box stays empty.
        Do While SQL_Module.dr.Read
            Dim imgbyte As Byte() = New Byte(-1) {}

            '把byte轉成圖片，才能用
            imgbyte = SQL_Module.dr("圖片")
            ' The stream is left open because an Image made by Image.FromStream needs its stream
            ' for as long as the image lives.
            Dim ms As New MemoryStream(imgbyte)
            If 訂製圖_pb.Image IsNot Nothing Then 訂製圖_pb.Image.Dispose()
            訂製圖_pb.Image = Image.FromStream(ms)

        Loop
        Finally
            SQL_Module.dr.Close()
            SQL_Module.conn.Close()
        End Try
        訂製圖_pb.SizeMode = PictureBoxSizeMode.Zoom


    End Sub

    Private Sub 順時鐘90_bt_Click(sender As Object, e As EventArgs) Handles 順時鐘90_bt.Click
        ' RotateFlip changes the bitmap itself, so later drags and zooms draw the turned picture.
        Me.訂製圖_pb.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        Me.訂製圖_pb.Refresh()
        Me.訂製圖_pb.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 逆時鐘90_bt_Click(sender As Object, e As EventArgs) Handles 逆時鐘90_bt.Click
        Me.訂製圖_pb.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Me.訂製圖_pb.Refresh()
        Me.訂製圖_pb.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 水平翻轉_bt_Click(sender As Object, e As EventArgs) Handles 水平翻轉_bt.Click
        Me.訂製圖_pb.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
        Me.訂製圖_pb.Refresh()
        Me.訂製圖_pb.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 垂直翻轉_bt_Click(sender As Object, e As EventArgs) Handles 垂直翻轉_bt.Click
        ' Turning 180 degrees and then mirroring on X gives the same result as a vertical flip.
        Me.訂製圖_pb.Image.RotateFlip(RotateFlipType.Rotate180FlipX)
        Me.訂製圖_pb.Refresh()
        Me.訂製圖_pb.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub 放大_bt_Click(sender As Object, e As EventArgs) Handles 放大_bt.Click

        Dim objImage As Image
        objImage = 訂製圖_pb.Image
        Dim objGraphics As Graphics
        objGraphics = 訂製圖_pb.CreateGraphics
        ' This draws on the control, not into Image, so the next repaint (復原) drops it. Each click
        ' draws 1% larger than the last: 1000x800 draws as 1010x808, then 1020x816.
        m_Zoom *= 1.01
        objGraphics.DrawImage(objImage, New Rectangle(0, 0, CInt(objImage.Width * m_Zoom), CInt(objImage.Height * m_Zoom)))
        objGraphics.Dispose()


    End Sub

    Private Sub 復原_bt_Click(sender As Object, e As EventArgs) Handles 復原_bt.Click
        '復原
        m_Zoom = 1
        Me.訂製圖_pb.Refresh()

    End Sub
    ''' <summary>
    ''' Needs the position stored by MouseDown; e.g. pressing at x=100 and releasing at x=130 gives
    ''' a delta of -30, which raises m_Leftx by 30.
    ''' </summary>
    Private Sub 訂製圖_pb_MouseUp(sender As Object, e As MouseEventArgs) Handles 訂製圖_pb.MouseUp


        '--Calculating the distance of movement
        m_DeltaX = m_MousePosX - e.X
        m_DeltaY = m_MousePosY - e.Y
        'Moving our picturebox
        m_Leftx -= m_DeltaX
        m_Lefty -= m_DeltaY

        Picturemove(sender, e)

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub 訂製圖_pb_MouseDown(sender As Object, e As MouseEventArgs) Handles 訂製圖_pb.MouseDown
        Me.Cursor = Cursors.Hand
        m_MousePosX = e.X
        m_MousePosY = e.Y
    End Sub

    Private Sub Picturemove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


        ' Clearing the surface first removes the picture drawn at the earlier position before the
        ' moved copy is drawn.
        Dim myBitmap As New Bitmap(訂製圖_pb.Image)
        Dim myGraphics As Graphics = 訂製圖_pb.CreateGraphics
        myGraphics.Clear(訂製圖_pb.BackColor)
        ' m_Leftx starts at 152, so subtracting 152 here puts the first drawing at x=0; a 30-pixel
        ' drag right then draws at x=30. The picture keeps the size that 放大 gave it.
        myGraphics.DrawImage(myBitmap, m_Leftx - 152, m_Lefty, CInt(myBitmap.Width * m_Zoom), CInt(myBitmap.Height * m_Zoom))
        myBitmap.Dispose()
        myGraphics.Dispose()

    End Sub

End Class
