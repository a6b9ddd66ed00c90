''' <summary>
''' Builds the SQL text for the system-administration screens: folder settings, version number, user
''' accounts and permissions, the coding-rule lookup tables, personal account data and signature
''' images. Each method reads values straight off the open forms, passes every text value through
''' SQL字串, and writes the finished statement into the shared SQL1 variable. Methods that run their
''' own statement call ConnOpen before assigning SQL1, then CmdSet_For_dr or CmdSet_For_DGV after
''' it. The many 系統編碼規則 methods without those calls only set SQL1, so the caller must open the
''' connection and execute the statement before another method overwrites SQL1.
''' </summary>
Module SQL_資料庫系統管理
    '-----FTP資料夾管理-----
    Friend Sub SQL_FTP資料夾管理新增() '資料庫【新增】資料
        ConnOpen()
        ' Text goes in as N'' literals so Chinese folder names and remarks keep their characters.
        ' Each value is escaped by SQL字串 because the statement is built by concatenation.
        SQL1 = "INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) 
                VALUES (N'" & SQL字串(FTP資料夾管理.資料夾名稱_tb.Text) & "',N'" & SQL字串(FTP資料夾管理.指定頁面_tb.Text) & "',N'" & SQL字串(FTP資料夾管理.備註_tb.Text) & "',N'" & SQL字串(FTP資料夾管理.指定_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP資料夾管理修改() ' 資料庫【修改】資料
        ConnOpen()
        ' 資料夾名稱 is the row key here and is never changed by this statement, so this method cannot
        ' rename a folder.
        SQL1 = "UPDATE FTP資料夾管理 SET 指定頁面 = N'" & SQL字串(FTP資料夾管理.指定頁面_tb.Text) & "', 備註 = N'" & SQL字串(FTP資料夾管理.備註_tb.Text) & "', 指定 = N'" & SQL字串(FTP資料夾管理.指定_tb.Text) & "' 
                WHERE (資料夾名稱 = N'" & SQL字串(FTP資料夾管理.資料夾名稱_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_FTP資料夾管理刪除() ' 資料庫【刪除】資料
        ConnOpen()
        SQL1 = "DELETE FROM FTP資料夾管理 WHERE (資料夾名稱 = N'" & SQL字串(FTP資料夾管理.資料夾名稱_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    '-----版本號管理-----
    Friend Sub SQL_版本號管理修改()
        ConnOpen()
        ' Right keeps only the last 10 characters of the label, so a label showing a caption
        ' followed by a 10-character version compares just the version against the stored row. A
        ' label shorter than 10 characters is used whole. Only rows holding that old version
        ' receive the new value from 版本號_tb.
        SQL1 = "UPDATE 版本號管理 SET 系統認證版本號 = N'" & SQL字串(系統執行檔版本管理.版本號_tb.Text) & "' WHERE (系統認證版本號 = N'" & SQL字串(Right(系統執行檔版本管理.資料庫版本號_lb.Text, 10)) & "')"
        CmdSet_For_dr()
    End Sub
    '-----系統使用者管理-----
    Friend Sub SQL_系統使用者管理清單() ' 資料庫查詢 系統使用者管理 公司登入權限清單
        ConnOpen()
        ' 登入權限 supplies the column list, so the grid shows whichever columns it names. The insert
        ' below relies on the same list for its column order.
        SQL1 = "SELECT " & 登入權限 & " FROM 使用者權限管理表"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統使用者新增() '資料庫【新增】資料
        ConnOpen()
        ' Values are positional: name, account, password, job title, level, then CheckBox1 through
        ' CheckBox37, 42 in all, so 登入權限 must list matching columns in that order. Concatenating a
        ' Boolean yields "True" or "False", so each permission is stored as the text N'True' or
        ' N'False'.
        SQL1 = "INSERT INTO 使用者權限管理表 (" & 登入權限 & ") VALUES (N'" & SQL字串(系統使用者管理.姓名_tb.Text) & "',N'" & SQL字串(系統使用者管理.帳號_tb.Text) & "',N'" & SQL字串(系統使用者管理.密碼_tb.Text) & "',
                        N'" & SQL字串(系統使用者管理.職務_cb.Text) & "',N'" & SQL字串(系統使用者管理.級別_cb.Text) & "',N'" & 系統使用者管理.CheckBox1.Checked & "',
                        N'" & 系統使用者管理.CheckBox2.Checked & "',N'" & 系統使用者管理.CheckBox3.Checked & "',N'" & 系統使用者管理.CheckBox4.Checked & "',
                        N'" & 系統使用者管理.CheckBox5.Checked & "',N'" & 系統使用者管理.CheckBox6.Checked & "',N'" & 系統使用者管理.CheckBox7.Checked & "',
                        N'" & 系統使用者管理.CheckBox8.Checked & "',N'" & 系統使用者管理.CheckBox9.Checked & "',N'" & 系統使用者管理.CheckBox10.Checked & "',
                        N'" & 系統使用者管理.CheckBox11.Checked & "',N'" & 系統使用者管理.CheckBox12.Checked & "',N'" & 系統使用者管理.CheckBox13.Checked & "',
                        N'" & 系統使用者管理.CheckBox14.Checked & "',N'" & 系統使用者管理.CheckBox15.Checked & "',N'" & 系統使用者管理.CheckBox16.Checked & "',
                        N'" & 系統使用者管理.CheckBox17.Checked & "',N'" & 系統使用者管理.CheckBox18.Checked & "',N'" & 系統使用者管理.CheckBox19.Checked & "',
                        N'" & 系統使用者管理.CheckBox20.Checked & "',N'" & 系統使用者管理.CheckBox21.Checked & "',N'" & 系統使用者管理.CheckBox22.Checked & "',
                        N'" & 系統使用者管理.CheckBox23.Checked & "',N'" & 系統使用者管理.CheckBox24.Checked & "',N'" & 系統使用者管理.CheckBox25.Checked & "',
                        N'" & 系統使用者管理.CheckBox26.Checked & "',N'" & 系統使用者管理.CheckBox27.Checked & "',N'" & 系統使用者管理.CheckBox28.Checked & "',
                        N'" & 系統使用者管理.CheckBox29.Checked & "',N'" & 系統使用者管理.CheckBox30.Checked & "',N'" & 系統使用者管理.CheckBox31.Checked & "',
                        N'" & 系統使用者管理.CheckBox32.Checked & "',N'" & 系統使用者管理.CheckBox33.Checked & "',N'" & 系統使用者管理.CheckBox34.Checked & "',
                        N'" & 系統使用者管理.CheckBox35.Checked & "',N'" & 系統使用者管理.CheckBox36.Checked & "',N'" & 系統使用者管理.CheckBox37.Checked & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者密碼顯示() ' 資料庫【查詢】資料 允許使用系統查詢
        ConnOpen()
        ' Both name and account must match for the password to be returned. When the input
        ' contains no % or _, LIKE behaves as an exact comparison.
        SQL1 = "SELECT 密碼 FROM 使用者權限管理表 WHERE 姓名 LIKE N'" & SQL字串(系統使用者管理.姓名_tb.Text) & "' AND 帳號 LIKE N'" & SQL字串(系統使用者管理.帳號_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者修改() ' 資料庫【修改】資料 系統使用者管理
        ConnOpen()
        ' CheckBoxN maps to column CCnn (CheckBox7 to CC07), the same flags in the same order as
        ' the insert. The account from 帳號_tb selects the row and is not rewritten here. Only
        ' SQL_個人帳號管理_使用者資料修改 changes 帳號.
        SQL1 = "UPDATE 使用者權限管理表 SET 姓名 = N'" & SQL字串(系統使用者管理.姓名_tb.Text) & "', 密碼 = N'" & SQL字串(系統使用者管理.密碼_tb.Text) & "', 職稱 = N'" & SQL字串(系統使用者管理.職務_cb.Text) & "', 
                                            級別 = N'" & SQL字串(系統使用者管理.級別_cb.Text) & "', CC01 = N'" & 系統使用者管理.CheckBox1.Checked & "', CC02 = N'" & 系統使用者管理.CheckBox2.Checked & "', 
                                       CC03 = N'" & 系統使用者管理.CheckBox3.Checked & "', CC04 = N'" & 系統使用者管理.CheckBox4.Checked & "', CC05 = N'" & 系統使用者管理.CheckBox5.Checked & "', 
                                       CC06 = N'" & 系統使用者管理.CheckBox6.Checked & "', CC07 = N'" & 系統使用者管理.CheckBox7.Checked & "', CC08 = N'" & 系統使用者管理.CheckBox8.Checked & "', 
                                       CC09 = N'" & 系統使用者管理.CheckBox9.Checked & "', CC10 = N'" & 系統使用者管理.CheckBox10.Checked & "', CC11 = N'" & 系統使用者管理.CheckBox11.Checked & "', 
                                       CC12 = N'" & 系統使用者管理.CheckBox12.Checked & "', CC13 = N'" & 系統使用者管理.CheckBox13.Checked & "', CC14 = N'" & 系統使用者管理.CheckBox14.Checked & "', 
                                       CC15 = N'" & 系統使用者管理.CheckBox15.Checked & "', CC16 = N'" & 系統使用者管理.CheckBox16.Checked & "', CC17 = N'" & 系統使用者管理.CheckBox17.Checked & "', 
                                       CC18 = N'" & 系統使用者管理.CheckBox18.Checked & "', CC19 = N'" & 系統使用者管理.CheckBox19.Checked & "', CC20 = N'" & 系統使用者管理.CheckBox20.Checked & "', 
                                       CC21 = N'" & 系統使用者管理.CheckBox21.Checked & "', CC22 = N'" & 系統使用者管理.CheckBox22.Checked & "', CC23 = N'" & 系統使用者管理.CheckBox23.Checked & "', 
                                       CC24 = N'" & 系統使用者管理.CheckBox24.Checked & "', CC25 = N'" & 系統使用者管理.CheckBox25.Checked & "', CC26 = N'" & 系統使用者管理.CheckBox26.Checked & "', 
                                       CC27 = N'" & 系統使用者管理.CheckBox27.Checked & "', CC28 = N'" & 系統使用者管理.CheckBox28.Checked & "', CC29 = N'" & 系統使用者管理.CheckBox29.Checked & "', 
                                       CC30 = N'" & 系統使用者管理.CheckBox30.Checked & "', CC31 = N'" & 系統使用者管理.CheckBox31.Checked & "', CC32 = N'" & 系統使用者管理.CheckBox32.Checked & "', 
                                       CC33 = N'" & 系統使用者管理.CheckBox33.Checked & "', CC34 = N'" & 系統使用者管理.CheckBox34.Checked & "', CC35 = N'" & 系統使用者管理.CheckBox35.Checked & "', 
                                       CC36 = N'" & 系統使用者管理.CheckBox36.Checked & "', CC37 = N'" & 系統使用者管理.CheckBox37.Checked & "'
                WHERE (帳號 = '" & SQL字串(系統使用者管理.帳號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統使用者刪除() ' 資料庫【刪除】資料 系統使用者刪除
        ConnOpen()
        ' Deletes by account alone, matching how the update above locates its row.
        SQL1 = "DELETE FROM 使用者權限管理表 WHERE (帳號 = '" & SQL字串(系統使用者管理.帳號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    '-----系統編碼規則-----
    Friend Sub SQL_系統使用者管理_職稱下拉清單() ' 資料庫查詢 系統使用者管理 職稱下拉清單
        ConnOpen()
        ' Same query as SQL_系統編碼規則_職務 but read through CmdSet_For_dr instead of the grid path.
        ' Rows come in ascending 級別 order.
        SQL1 = "SELECT 職稱, 級別 FROM 職稱清單 ORDER BY 級別"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統編碼規則_送貨起車參數() ' 資料庫查詢  系統編碼規則 送貨起車參數清單
        ConnOpen()
        SQL1 = "SELECT 地區, 起車, 最低售額 FROM  送貨起車參數 ORDER BY 起車"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統編碼規則_物料訂製() '資料庫查詢 系統編碼規則 物料訂製狀態清單
        ConnOpen()
        SQL1 = "SELECT 訂製, 編碼 FROM 物料訂製狀態 ORDER BY 編碼 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統編碼規則_物料訂製狀態_最後一筆資料()
        ConnOpen()
        ' TOP (1) with descending order returns only the largest 編碼. An empty table returns no
        ' row, so whatever reads the result must allow for that.
        SQL1 = "SELECT TOP (1) 編碼 FROM 物料訂製狀態 ORDER BY 編碼 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_系統編碼規則_送貨起車參數重複查詢() ' 資料庫查詢  系統編碼規則 送貨起車參數重複查詢
        ' Sets SQL1 only, with no connection or execution. A returned row means the region name is
        ' already present.
        SQL1 = "SELECT 地區 FROM 送貨起車參數 WHERE 地區 LIKE '" & SQL字串(系統編碼規則.地點_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_物料訂製狀態重複查詢() ' 資料庫查詢  系統編碼規則 物料訂製狀態重複查詢
        SQL1 = "SELECT 訂製, 編碼 FROM 物料訂製狀態 WHERE 訂製 LIKE '" & SQL字串(系統編碼規則.訂製內容_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_送貨起車參數新增() ' 資料庫查詢  系統編碼規則 送貨起車參數新增
        SQL1 = "INSERT INTO 送貨起車參數 (地區, 起車, 最低售額) VALUES (N'" & SQL字串(系統編碼規則.地點_tb.Text) & "', N'" & SQL字串(系統編碼規則.運費_tb.Text) & "', N'" & SQL字串(系統編碼規則.低售_tb.Text) & "')"
    End Sub
    Friend Sub SQL_系統編碼規則_物料訂製狀新增() ' 資料庫查詢  系統編碼規則 物料訂製狀新增
        SQL1 = "INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'" & SQL字串(系統編碼規則.訂製內容_tb.Text) & "', N'" & SQL字串(系統編碼規則.訂製編碼_tb.Text) & "')"
    End Sub
    Friend Sub SQL_系統編碼規則_送貨起車參數修改() ' 資料庫查詢  系統編碼規則 送貨起車參數修改
        SQL1 = "UPDATE 送貨起車參數 SET 起車 = N'" & SQL字串(系統編碼規則.運費_tb.Text) & "', 最低售額 = N'" & SQL字串(系統編碼規則.低售_tb.Text) & "' WHERE 地區 LIKE N'" & SQL字串(系統編碼規則.地點_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_物料訂製修改() ' 資料庫查詢  系統編碼規則 物料訂製修改
        ' Renames a row: the current value in 訂製內容_tb selects it and PA becomes the new 訂製 text,
        ' so PA must be set before this is called.
        SQL1 = "UPDATE 物料訂製狀態 SET 訂製 = N'" & SQL字串(PA) & "', 編碼 = N'" & SQL字串(系統編碼規則.訂製編碼_tb.Text) & "' WHERE 訂製 LIKE N'" & SQL字串(系統編碼規則.訂製內容_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_送貨起車參數製刪除() ' 資料庫查詢 系統編碼規則 送貨起車參數刪除
        SQL1 = "DELETE FROM 送貨起車參數 WHERE (地區 = N'" & SQL字串(系統編碼規則.地點_tb.Text) & "')"
    End Sub
    Friend Sub SQL_系統編碼規則物料訂製刪除() '資料庫【刪除】資料 系統編碼規則 物料訂製刪除
        SQL1 = "DELETE FROM 物料訂製狀態 WHERE (編碼 = N'" & SQL字串(系統編碼規則.訂製編碼_tb.Text) & "')"
    End Sub
    '-----編碼規則-職務-----
    Friend Sub SQL_系統編碼規則_職務() ' 資料庫查詢  系統編碼規則 職務清單
        ConnOpen()
        SQL1 = "SELECT 職稱, 級別 FROM 職稱清單 ORDER BY 級別"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統編碼規則_職務重複查詢() ' 資料庫查詢  系統編碼規則 職務重複查詢
        SQL1 = "SELECT 職稱 FROM 職稱清單 WHERE 職稱 LIKE '" & SQL字串(系統編碼規則.職稱_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_職務新增() ' 資料庫查詢  系統編碼規則 職務新增
        SQL1 = "INSERT INTO 職稱清單 (職稱, 級別) VALUES (N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "', N'" & SQL字串(系統編碼規則.級別_cb.Text) & "')"
    End Sub
    Friend Sub SQL_系統編碼規則_職務修改() ' 資料庫查詢  系統編碼規則 職務修改
        ' A job-title rename is spread over three statements: this one, the 人事資料表 one and the
        ' 使用者權限管理表 one. Each matches on the old title in 職稱_tb, so all three must be built and run
        ' with the same PA and 職稱_tb, or the tables stop agreeing on the title.
        SQL1 = "UPDATE 職稱清單 SET 職稱 = N'" & SQL字串(PA) & "', 級別 = N'" & SQL字串(系統編碼規則.級別_cb.Text) & "' WHERE 職稱 LIKE N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_人事職務修改() ' 資料庫查詢  系統編碼規則 職務修改
        SQL1 = "UPDATE 人事資料表 SET 職務 = N'" & SQL字串(PA) & "' WHERE 職務 LIKE N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "'"
    End Sub
    Friend Sub SQL_使用者權限管理表_職務修改() ' 資料庫查詢  系統編碼規則 職務修改
        SQL1 = "UPDATE 使用者權限管理表 SET 職稱 = N'" & SQL字串(PA) & "', 級別 = N'" & SQL字串(系統編碼規則.級別_cb.Text) & "' WHERE 職稱 LIKE N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_級別修改() ' 資料庫查詢  系統編碼規則 職級修改
        ' Changes only the level of the title in 職稱_tb. SQL_使用者權限管理表_級別修改 carries the same level
        ' to user rows holding that title.
        SQL1 = "UPDATE 職稱清單 SET 級別 = N'" & SQL字串(系統編碼規則.級別_cb.Text) & "' WHERE 職稱 LIKE N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "'"
    End Sub
    Friend Sub SQL_使用者權限管理表_級別修改() ' 資料庫查詢  系統編碼規則 職級修改
        ' Every user row whose 職稱 matches 職稱_tb receives the level from 級別_cb, however many such
        ' users exist.
        SQL1 = "UPDATE 使用者權限管理表 SET 級別 = N'" & SQL字串(系統編碼規則.級別_cb.Text) & "' WHERE 職稱 LIKE N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_職務刪除() '資料庫【刪除】資料 系統編碼規則 職務刪除
        SQL1 = "DELETE FROM 職稱清單 WHERE (職稱 = N'" & SQL字串(系統編碼規則.職稱_tb.Text) & "')"
    End Sub
    '----編碼規則-地區-----
    Friend Sub SQL_系統編碼規則_地區碼() ' 資料庫查詢  系統編碼規則 地區清單
        ConnOpen()
        SQL1 = "SELECT 地區, 編碼 FROM 地區碼 ORDER BY 編碼"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統編碼規則_地區重複查詢() ' 資料庫查詢  系統編碼規則 地區重複查詢
        SQL1 = "SELECT 地區 FROM 地區碼 WHERE 地區 LIKE '" & SQL字串(系統編碼規則.地區_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_地區碼新增() ' 資料庫查詢  系統編碼規則 地區清單
        SQL1 = "INSERT INTO 地區碼 (地區, 編碼) VALUES (N'" & SQL字串(系統編碼規則.地區_tb.Text) & "', N'" & SQL字串(系統編碼規則.地區編碼_cb.Text) & "')"
    End Sub
    Friend Sub SQL_系統編碼規則_地區碼修改() ' 資料庫查詢  系統編碼規則 地區清單
        SQL1 = "UPDATE 地區碼 SET 地區 = N'" & SQL字串(PA) & "', 編碼 = N'" & SQL字串(系統編碼規則.地區編碼_cb.Text) & "' WHERE 地區 LIKE N'" & SQL字串(系統編碼規則.地區_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_地區碼刪除() ' 資料庫查詢  系統編碼規則 地區清單
        SQL1 = "DELETE FROM 地區碼 WHERE (地區 = N'" & SQL字串(系統編碼規則.地區_tb.Text) & "')"
    End Sub
    '----編碼規則-倉儲-----
    Friend Sub SQL_系統編碼規則_倉儲狀態() '資料庫【查詢】資料 系統編碼規則 倉儲狀態
        ConnOpen()
        SQL1 = "SELECT 狀態, 編碼 FROM 倉儲狀態"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統編碼規則_倉儲狀態重複查詢() ' 資料庫查詢  系統編碼規則 倉儲狀態重複查詢
        ' OR makes a row count as a duplicate when either the status text or the code already
        ' exists, so neither may repeat.
        SQL1 = "SELECT 狀態, 編碼 FROM 倉儲狀態 WHERE 狀態 LIKE '" & SQL字串(系統編碼規則.倉儲狀態_tb.Text) & "' OR 編碼 LIKE '" & SQL字串(系統編碼規則.倉儲編碼_cb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_倉儲狀態碼新增() ' 資料庫查詢  系統編碼規則 倉儲狀態新增
        SQL1 = "INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'" & SQL字串(系統編碼規則.倉儲狀態_tb.Text) & "', N'" & SQL字串(系統編碼規則.倉儲編碼_cb.Text) & "')"
    End Sub
    Friend Sub SQL_系統編碼規則_倉儲狀態修改() ' 資料庫查詢  系統編碼規則 倉儲狀態修改
        SQL1 = "UPDATE 倉儲狀態 SET 狀態 = N'" & SQL字串(PA) & "', 編碼 = N'" & SQL字串(系統編碼規則.倉儲編碼_cb.Text) & "' WHERE 狀態 LIKE N'" & SQL字串(系統編碼規則.倉儲狀態_tb.Text) & "'"
    End Sub
    Friend Sub SQL_系統編碼規則_倉儲狀態刪除() '資料庫【刪除】資料 系統編碼規則 倉儲狀態刪除
        SQL1 = "DELETE FROM 倉儲狀態 WHERE (狀態 = N'" & SQL字串(系統編碼規則.倉儲狀態_tb.Text) & "')"
    End Sub
    '----編碼規則-年份-----
    Friend Sub SQL_年份清單() ' 資料庫查詢  系統編碼規則 年份清單
        ConnOpen()
        ' Years are listed newest first by the 年份 column.
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_年份清單新增() ' 資料庫查詢  系統編碼規則 年份清單新增
        SQL1 = "INSERT INTO 年份清單 (年份) VALUES (N'" & SQL字串(系統編碼規則.年份_tb.Text) & "')"
    End Sub
    Friend Sub SQL_年份清單修改() ' 資料庫查詢  系統編碼規則 年份清單修改
        ' The old year in 年份_tb picks the row and PA becomes its new value.
        SQL1 = "UPDATE 年份清單 SET 年份 = N'" & SQL字串(PA) & "' WHERE 年份 LIKE N'" & SQL字串(系統編碼規則.年份_tb.Text) & "'"
    End Sub
    Friend Sub SQL_年份清單刪除() ' 資料庫查詢  系統編碼規則 年份清單刪除
        SQL1 = "DELETE FROM 年份清單 WHERE (年份 = N'" & SQL字串(系統編碼規則.年份_tb.Text) & "')"
    End Sub
    Friend Sub SQL_年份清單查詢() '資料庫【查詢】資料 系統編碼規則 年份清單查詢
        ConnOpen()
        ' Matches PA instead of a text box, so it can test whether the year held in PA already
        ' exists before a rename.
        SQL1 = "SELECT 年份 FROM 年份清單 WHERE 年份 LIKE '" & SQL字串(PA) & "'"
        CmdSet_For_dr()
    End Sub
    '-----個人帳號管理-----
    Friend Sub SQL_個人帳號管理_使用者資料查詢() '資料庫【查詢】資料
        ConnOpen()
        ' Looks up the logged-in user by the name in gUserName, not by account. If several rows
        ' share that name, all of them are returned.
        SQL1 = "SELECT 姓名, 帳號, 密碼 FROM 使用者權限管理表 WHERE (姓名 = '" & SQL字串(gUserName) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_個人帳號管理_使用者資料修改()
        ConnOpen()
        ' Account and password are both rewritten, and the row is found by the name in 姓名_tb.
        SQL1 = "UPDATE 使用者權限管理表 SET 帳號 = '" & SQL字串(個人帳號管理.帳號_tb.Text) & "', 密碼 = '" & SQL字串(個人帳號管理.密碼_tb.Text) & "' WHERE (姓名 = '" & SQL字串(個人帳號管理.姓名_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    '--------簽名檔管理--------
    Friend Sub SQL_簽名檔管理_圖片流水號查詢()
        ConnOpen()
        ' 圖片流水號 comes back under the alias 圖檔編碼, so code reading the grid must use the alias name.
        SQL1 = "SELECT 圖片流水號 AS 圖檔編碼, 簽名檔人名 FROM YD主管簽名檔管理 ORDER BY 圖片流水號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_簽名檔管理_使用者權限管理表姓名查詢()
        ConnOpen()
        SQL1 = "SELECT 姓名 FROM 使用者權限管理表 ORDER BY 姓名"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_簽名檔管理_主管簽名檔查詢() '資料庫【查詢】資料
        ConnOpen()
        SQL1 = "SELECT 簽名檔圖片 FROM YD主管簽名檔管理 WHERE 圖片流水號 LIKE '" & SQL字串(簽名檔管理.圖檔編號_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_簽名檔管理_主管簽名檔新增()
        ConnOpen()
        ' OPENROWSET BULK with SINGLE_BLOB is evaluated by SQL Server, which reads the file from
        ' its own side and returns one row whose BULKCOLUMN holds the whole file as binary. The
        ' path joins FTP物理位置, AA(1), a backslash and only the file name from 檔案名稱_tb, so
        ' "C:\tmp\sign.png" contributes just "sign.png". The whole path is escaped because it sits
        ' inside a literal.
        SQL1 = "INSERT INTO YD主管簽名檔管理 (圖片流水號, 簽名檔人名, 簽名檔圖片) 
                SELECT '" & SQL字串(簽名檔管理.圖檔編號_tb.Text) & "', '" & SQL字串(簽名檔管理.簽名檔持有人_cb.Text) & "', BULKCOLUMN FROM OPENROWSET ( BULK '" & SQL字串(FTP物理位置 & AA(1) & "\" & System.IO.Path.GetFileName(簽名檔管理.檔案名稱_tb.Text)) & "', SINGLE_BLOB) AS 
                EMPLOYEEPICTURE"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_簽名檔管理_主管簽名檔最後一筆查詢()
        ConnOpen()
        ' Returns the highest 圖片流水號 in the column's sort order, or no row when the table is empty.
        SQL1 = "SELECT TOP (1) 圖片流水號 FROM YD主管簽名檔管理 ORDER BY 圖片流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_簽名檔管理_主管簽名檔刪除() '資料庫【刪除】資料
        ConnOpen()

        ' Removes only the row whose 圖片流水號 equals 圖檔編號_tb. The file that the insert read from disk
        ' is not touched by this statement.
        SQL1 = "DELETE FROM YD主管簽名檔管理 WHERE (圖片流水號 = N'" & SQL字串(簽名檔管理.圖檔編號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ' SQL 字串常值中的單引號加倍
    Private Function SQL字串(ByVal 值 As String) As String
        ' Doubling each single quote keeps the value inside its quoted literal: it's becomes
        ' it''s, and the server stores it's.
        Return Replace(值, "'", "''")
    End Function

End Module
