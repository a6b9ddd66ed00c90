''' <summary>
''' Keeps one shared connection, command, data adapter and reader, used by every query routine. A
''' caller sets SQL1 and calls ConnOpen, then either CmdSet_For_DGV to point the adapter at that
''' query or CmdSet_For_dr to run it into dr.
''' </summary>
Module SQL_Module
    Public ConString As String 'SQL連接字
    Public conn As New SqlClient.SqlConnection 'SQL連接
    Public cmd As New SqlClient.SqlCommand 'SQL命令
    Public da As New SqlClient.SqlDataAdapter 'SQL數據適配器
    Public SQL1 As String 'SQL語法命令
    Public SQL2 As String 'SQL語法命令
    Public SQL3 As String 'SQL語法命令
    Public dr As SqlClient.SqlDataReader 'SQL數據閱讀器
    Public 登入權限 As String = "姓名, 帳號, 密碼, 職稱, 級別, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19, CC20, CC21," & vbCrLf & "                                 CC22, CC23, CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37 "
    ''' <summary>
    ''' Matches the 37 CC columns, CC01 to CC37, listed in 登入權限.
    ''' </summary>
    Public 權限數量 As Integer = 37 '權限數量

    Public DTP As String
    Public DTP1 As String
    Public DTP2 As String
    Public DTP3 As String
    Public DTP4 As String

    Friend Sub ConnOpen() '連接資料庫函式
        ' Closing first lets Open succeed even if an earlier call left the connection open.
        conn.Close() '先確認連接是關閉
        If conn.State = ConnectionState.Closed Then ' 再確定連接狀態
            conn.ConnectionString = ConString '連接資料庫
            conn.Open() '打開資料庫
        End If
    End Sub

    Friend Sub CmdSet_For_DGV() 'DataDAdapter的命令設定
        cmd.Connection = conn '把連接放入命令
        cmd.CommandText = SQL1 '把命令句放入命令
        da.SelectCommand = cmd 'SELECT放入命令
    End Sub

    Friend Sub CmdSet_For_dr()
        cmd.CommandText = SQL1
        cmd.Connection = conn
        ' dr keeps the shared connection busy until the next ConnOpen closes it.
        dr = cmd.ExecuteReader
    End Sub
End Module
