Module SQL_連線字串
    Friend Sub SQL_連線字串_測試()
        ' Set 登入人IP before calling; the default connection timeout applies, so opening fails
        ' with an error instead of waiting indefinitely.
        SQL_Module.ConString = "Data Source=" & 全域變數.登入人IP & ";Initial Catalog=QUATAFEN-SERVER;Persist Security Info=True;User ID=<db-user>;Password=<db-password>;Max pool size = 200"
    End Sub
    Friend Sub SQL_連線字串_正式()
        SQL_Module.ConString = "Data Source=" & 全域變數.登入人IP & ";Initial Catalog=QUATAFEN-SERVER;Persist Security Info=True;User ID=<db-user>;Password=<db-password>;Max pool size = 200"
    End Sub
End Module
