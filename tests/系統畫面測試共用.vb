' 系統畫面測試共用: small helpers of the system, sales-side and payroll screen tests (issues 15 to 17).
Imports YD_ERP_SYS.My

Public Module 系統畫面測試共用
    ''' <summary>First column of the first row of a query on the test database (Nothing when no row).</summary>
    Public Function 取值(sql As String) As Object
        Using 連線 As New SqlClient.SqlConnection(ConString)
            連線.Open()
            Using 命令 As New SqlClient.SqlCommand(sql, 連線)
                Return 命令.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub 下SQL(sql As String)
        Using 連線 As New SqlClient.SqlConnection(ConString)
            連線.Open()
            Using 命令 As New SqlClient.SqlCommand(sql, 連線)
                命令.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Logs in as the administrator unless he is logged in (a second login with the same account leaves 帳號_tb empty).</summary>
    Public Sub 管理員登入()
        If gUserName = "管理員" AndAlso MyProject.Forms.YD_ERP_SYS.Visible Then Return
        以管理員登入()
    End Sub

    ''' <summary>Six digits unique in this run.</summary>
    Public Function 新號() As String
        Threading.Thread.Sleep(2)
        Return (DateTime.Now.Ticks \ 10000 Mod 1000000).ToString("000000")
    End Function

    ''' <summary>Adds a person through 人事資料表's own Subs (新增 then 修改 with the form's boxes).</summary>
    Public Sub 加人事(流水號 As String, 姓名 As String, 身分證 As String)
        Dim 表 = MyProject.Forms.人事資料表
        表.流水號_tb.Text = 流水號
        表.編號_tb.Text = 流水號
        DTP = "2020/01/01"
        SQL_人事系統管理.SQL_人事資料表_新增()
        conn.Close()
        表.姓名_tb.Text = 姓名
        表.身分證_tb.Text = 身分證
        SQL_人事系統管理.SQL_人事資料表_修改()
        conn.Close()
    End Sub

    ''' <summary>Moves the grid's current cell to the row whose column 欄 holds 值 (raises CellEnter); returns the row.</summary>
    Public Function 選到(表格 As DataGridView, 欄 As String, 值 As String) As Integer
        Dim 列 = 表格.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(欄).Value.ToString = 值).Index
        表格.CurrentCell = Nothing
        表格.CurrentCell = 表格.Rows(列).Cells(欄)
        Return 列
    End Function

    ''' <summary>Raises a grid's CellClick on a row, as a click of the user does.</summary>
    Public Sub 點列(表格 As DataGridView, 列 As Integer, Optional 欄 As Integer = 1)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(表格, {New DataGridViewCellEventArgs(欄, 列)})
    End Sub
    ''' <summary>Types 路徑 into the file name box of the next open or save dialog; the harness then presses its default button.</summary>
    Public Sub 檔名填入(路徑 As String)
        Dim 計時 As New Windows.Forms.Timer With {.Interval = 10}
        AddHandler 計時.Tick, Sub()
                                For Each 表 As Form In Application.OpenForms
                                    Dim 框 = If(表.Modal, 表.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown), Nothing)
                                    If 框 IsNot Nothing Then 框.Text = 路徑 : 計時.Stop()
                                Next
                            End Sub
        計時.Start()
    End Sub
End Module
