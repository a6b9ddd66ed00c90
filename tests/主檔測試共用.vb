' 主檔測試共用: small helpers of the master-data and administration screen tests.
Public Module 主檔測試共用
    ''' <summary>以管理員登入 again in a run: 登入 types the account only when 使用者帳號_cb changes, and a login clears
    ''' 帳號_tb but not the box, so 帳號_tb is set to what the box says, before and after.</summary>
    Public Sub 重新以管理員登入()
        Dim 表 = YD_ERP_SYS.My.MyProject.Forms.LoginForm1
        表.帳號_tb.Text = "x00001"
        以管理員登入()
        表.帳號_tb.Text = 表.使用者帳號_cb.Text
    End Sub

    ''' <summary>First column of the first row of a query on the test database (Nothing when no row).</summary>
    Public Function 查值(sql As String) As Object
        Using 連線 As New SqlClient.SqlConnection(ConString)
            連線.Open()
            Using 命令 As New SqlClient.SqlCommand(sql, 連線)
                Return 命令.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub 執行SQL(sql As String)
        Using 連線 As New SqlClient.SqlConnection(ConString)
            連線.Open()
            Using 命令 As New SqlClient.SqlCommand(sql, 連線)
                命令.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A unique text for this run (digits only).</summary>
    Public Function 唯一() As String
        Return (DateTime.Now.Ticks Mod 1000000000).ToString("000000000")
    End Function

    ''' <summary>Moves the grid's current cell to the row whose column 欄 holds 值 (raises CellEnter); returns the row.</summary>
    Public Function 選列(表格 As DataGridView, 欄 As String, 值 As String) As Integer
        Dim 列 = 表格.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(欄).Value.ToString = 值).Index
        表格.CurrentCell = Nothing
        表格.CurrentCell = 表格.Rows(列).Cells(欄)
        Return 列
    End Function

    ''' <summary>Writes a small PNG picture into the FTP folder that FTP物理位置 and AA(1) point at; returns its bytes.</summary>
    Public Function 放入FTP圖檔(檔名 As String) As Byte()
        Dim 根 = IO.Path.Combine(IO.Path.GetTempPath(), "yderpsys-ftp-test") & "/"
        IO.Directory.CreateDirectory(根 & "圖檔")
        FTP物理位置 = 根
        AA(1) = "圖檔"
        Using 圖 As New Drawing.Bitmap(40, 20)
            Using g = Drawing.Graphics.FromImage(圖)
                g.Clear(Drawing.Color.Blue)
            End Using
            圖.Save(根 & "圖檔/" & 檔名, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return IO.File.ReadAllBytes(根 & "圖檔/" & 檔名)
    End Function
End Module
