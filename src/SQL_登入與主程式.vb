''' <summary>
''' Each routine opens the shared connection, stores a parameterized SELECT in SQL1 and runs it
''' through CmdSet_For_dr, leaving the rows in dr for the caller to read before the next query.
''' Values come from login form text boxes, gUserName or PA2 to PA4, and Nothing is sent as an empty
''' string.
''' </summary>
Module SQL_登入與主程式
    Friend Sub SQL_FTP伺服器登入位置() 'SQL:搜索FTP伺服器登入位置
        ConnOpen() '連接資料庫
        SQL1 = "SELECT  FTP地址, FTP帳號, FTP密碼, FTP物理位置 FROM FTP資料庫管理 WHERE 地區 LIKE @area" '查詢
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@area", If(LoginForm1.伺服器區域_ch.Text, ""))
        CmdSet_For_dr() '執行SQL指令
        ' Clearing after execution leaves the shared cmd with no parameters for the next query
        ' that reuses it.
        cmd.Parameters.Clear()
    End Sub
    '使用者權限宣告
    Friend Sub SQL_使用者權限宣告()
        ConnOpen() '打開資料庫
        SQL1 = "SELECT " + 登入權限 + " FROM 使用者權限管理表 WHERE (帳號 = @account)" '使用者權限宣告 
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@account", If(LoginForm1.帳號_tb.Text, ""))
        CmdSet_For_dr() '執行SQL指令
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_使用者職務讀取()
        ConnOpen() '打開資料庫
        SQL1 = "SELECT 職務, 舊編 FROM 人事資料表 WHERE (姓名 = @name)" '查詢
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@name", If(gUserName, ""))
        CmdSet_For_dr() '執行SQL指令
        cmd.Parameters.Clear()
    End Sub
    '刷卡登入
    Friend Sub SQL_刷卡登入()
        ConnOpen() '打開資料庫
        SQL1 = "SELECT 帳號, 密碼 FROM 使用者權限管理表 WHERE (ID卡號 = @card)" '使用者權限宣告
        cmd.Parameters.Clear()
        ' The card number is read from the account text box and matched against ID卡號.
        cmd.Parameters.AddWithValue("@card", If(LoginForm1.帳號_tb.Text, ""))
        CmdSet_For_dr() '執行SQL指令
        cmd.Parameters.Clear()
    End Sub
    '電腦綁定
    Friend Sub SQL_電腦綁定()
        ConnOpen() '打開資料庫
        SQL1 = "SELECT MAC碼 FROM 系統綁定電腦資訊 WHERE 硬碟ID LIKE @pa2 AND 硬碟序列 LIKE @pa3 AND 磁盘型態 LIKE @pa4" '查詢
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa2", If(PA2, ""))
        cmd.Parameters.AddWithValue("@pa3", If(PA3, ""))
        cmd.Parameters.AddWithValue("@pa4", If(PA4, ""))
        CmdSet_For_dr() '執行SQL指令
        cmd.Parameters.Clear()
    End Sub
End Module
