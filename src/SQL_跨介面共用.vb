''' <summary>
''' Holds the database statements shared by the program's screens: material lookups, the warehouse
''' ledger (倉儲明細表), sales orders with their notes and payments, customers, purchasing, custom
''' drawings and payables. Each Sub calls ConnOpen, builds its statement into SQL1 from shared
''' values such as PA…PA20, NU1…NU5, BL1, BL2 and DTP, and then calls CmdSet_For_dr or
''' CmdSet_For_DGV. Callers must set those values before calling. Most values are concatenated into
''' the SQL text. Three Subs instead bind some values as parameters on cmd, after clearing its
''' parameter list. New ledger rows are written with an empty 倉庫作業, and the material-list query
''' counts such rows as pending rather than as stock.
''' </summary>
Module SQL_跨介面共用
#Region "SQL_FTP資料夾路徑分配"
    ''' <summary>
    ''' Reads every row of FTP資料夾管理 with no filter and no ordering.
    ''' </summary>
    Friend Sub SQL_FTP資料夾路徑分配()                                                                                         'SQL_FTP資料夾路徑分配
        ConnOpen()
        SQL1 = "SELECT 資料夾名稱, 指定頁面, 備註, 指定 " &
               "FROM FTP資料夾管理"
        CmdSet_For_DGV()                                                                                                       'CmdSet_For_SDA_DGV_
    End Sub
#End Region

#Region "系統版本號驗證"
    ''' <summary>
    ''' Reads 系統認證版本號 from every row of 版本號管理, because there is no WHERE clause.
    ''' </summary>
    Friend Sub SQL_系統版本號驗證()                                                                                             'SQL_系統版本號驗證
        ConnOpen()
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理 "
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "物料圖庫_圖片顯示"
    Friend Sub SQL_物料圖庫_圖片顯示()                                                                                          'SQL_物料圖庫_圖片顯示
        ConnOpen()
        ' LIKE with no wildcard behaves as an exact match on 料號, unless PA itself contains % or _.
        SQL1 = "SELECT 圖片 " &
                "FROM 物料資料庫 " &
                "WHERE 料號 LIKE '" & PA & "'"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "物料檔案_是否有圖"
    Friend Sub SQL_物料檔案_是否有圖()                                                                                          'SQL_物料檔案_是否有圖
        ConnOpen()
        ' The trailing % makes this a prefix match. For example, PA1 "AB1" matches both "AB1" and
        ' "AB10", and one 是否有圖 row comes back for each match.
        SQL1 = "SELECT  是否有圖 " &
               "FROM 物料資料庫 " &
               "WHERE (料號 LIKE N'" & PA1 & "%')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "地區碼"
    Friend Sub SQL_地區碼_下拉清單()                                                                                           'SQL_地區碼_下拉清單
        ConnOpen()
        SQL1 = "SELECT 地區, 編碼 " &
               "FROM 地區碼 " &
               "ORDER BY 編碼"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "指定倉儲_資料讀取"
    Friend Sub SQL_指定倉儲_資料讀取()                                                                                          'SQL_指定倉儲_資料讀取
        ConnOpen()
        ' Looks up the level and code of the warehouse named PA6. This is an exact match because
        ' the pattern has no wildcard.
        SQL1 = "SELECT 倉級, 倉名編號 " &
               "FROM 倉儲分區控制表 " &
               "WHERE (倉名 LIKE N'" & PA6 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_ 
    End Sub
#End Region

#Region "訂製狀態"
    Friend Sub SQL_訂製狀態_下拉清單()                                                                                          'SQL_訂製狀態_下拉清單
        ConnOpen()
        ' Rows are sorted by name and then by code.
        SQL1 = "SELECT 訂製, 編碼 " &
               "FROM 物料訂製狀態 " &
               "ORDER BY 訂製, 編碼"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_ 
    End Sub
#End Region

#Region "倉儲狀態_下拉清單"
    Friend Sub SQL_倉儲狀態_下拉清單()                                                                                          'SQL_倉儲狀態_下拉清單
        ConnOpen()
        SQL1 = "SELECT 狀態, 編碼 " &
               "FROM 倉儲狀態 " &
               "ORDER BY 狀態, 編碼"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_ 
    End Sub
#End Region

#Region "倉儲明細執行單號_驗證單號與日期"
    Friend Sub SQL_倉儲明細執行單號_執行單號驗證()                                                                             'SQL_倉儲明細執行單號_執行單號驗證
        ConnOpen()
        ' Returns a row only when PA1 is already recorded in 倉儲明細執行單號.
        SQL1 = "SELECT 執行單號 " &
               "FROM 倉儲明細執行單號 " &
               "WHERE (執行單號 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉儲明細執行單號_新增"
    Friend Sub SQL_倉儲明細執行單號_新增()                                                                                     'SQL_倉儲明細執行單號_新增
        ConnOpen()
        ' Only the 執行單號 column is written.
        SQL1 = "INSERT " &
                  "INTO 倉儲明細執行單號 " &
                  "(執行單號) " &
                  "VALUES (N'" & PA1 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉儲明細表_確認單據是否申請"
    Friend Sub SQL_倉儲明細表_確認單據是否申請()                                                                               'SQL_倉儲明細表_確認單據是否申請
        ConnOpen()
        ' A row comes back only if one ledger row matches all three values at once: run number
        ' PA1, part PA2 and warehouse code PA3.
        SQL1 = "SELECT 料號 " &
               "FROM 倉儲明細表 " &
               "WHERE 執行單號 LIKE N'" & PA1 & "' " &
               "AND 料號 LIKE N'" & PA2 & "' " &
               "AND 倉名編號 LIKE '" & PA3 & "'"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_  
    End Sub
#End Region

#Region "倉儲明細表_最後一筆資料"
    Friend Sub SQL_倉儲明細表_最後一筆資料()                                                                                   'SQL_倉儲明細表_最後一筆資料
        ConnOpen()
        ' TOP (1) with a descending order returns the highest 資料流水號 in the whole table. An empty
        ' table returns no row.
        SQL1 = "SELECT TOP (1) 資料流水號 " &
                  "FROM 倉儲明細表 " &
                  "ORDER BY 資料流水號 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "採購控制表_最後一筆資料"
    Friend Sub SQL_採購控制表_最後一筆資料()                                                                                   'SQL_採購控制表_最後一筆資料
        ConnOpen()
        ' Returns the highest 資料流水號 in 採購控制表, using the same TOP (1) and descending order.
        SQL1 = "SELECT TOP (1) 資料流水號 " &
               "FROM 採購控制表 " &
               "ORDER BY 資料流水號 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉儲明細表_出入庫及修改"
    Friend Sub SQL_倉儲明細表_出入庫及修改()                                                                                   'SQL_倉儲明細表_出入庫及修改
        ConnOpen()
        ' Overwrites 入庫, 出庫 and 備註 of the ledger row whose 資料流水號 is PA11. The quantities go in as
        ' N'…' literals.
        SQL1 = "UPDATE 倉儲明細表 " &
               "SET  入庫 = N'" & NU1 & "', 出庫 = N'" & NU2 & "', 備註 = N'" & PA10 & "' " &
               "WHERE (資料流水號 LIKE N'" & PA11 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉儲明細表_刪除二"
    Friend Sub SQL_倉儲明細表_刪除二()                                                                                         'SQL_倉儲明細表_刪除二
        ConnOpen()
        ' Removes one ledger row by its 資料流水號. SQL_倉儲明細表_刪除 instead removes every row that shares
        ' a 執行單號.
        SQL1 = "DELETE FROM 倉儲明細表 WHERE (資料流水號 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉儲明細執行單號_刪除"
    Friend Sub SQL_倉儲明細執行單號_刪除()                                                                                     'SQL_倉儲明細執行單號_刪除
        ConnOpen()
        ' Removes only the run-number record. The ledger rows under that number are removed by
        ' SQL_倉儲明細表_刪除.
        SQL1 = "DELETE FROM 倉儲明細執行單號 WHERE (執行單號 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉儲明細表_刪除"
    Friend Sub SQL_倉儲明細表_刪除()                                                                                           'SQL_倉儲明細表_刪除
        ConnOpen()
        ' Removes every ledger row whose 執行單號 is PA1.
        SQL1 = "DELETE FROM 倉儲明細表 WHERE (執行單號 LIKE N'" & PA1 & "')"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "倉名_下拉清單"
    Friend Sub SQL_倉名_下拉清單()                                                                                             'SQL_倉名_下拉清單
        ConnOpen()                                                                                                             'ConnOpen_
        SQL1 = "SELECT 倉名 " &
               "FROM 倉儲分區控制表 " &
               "ORDER BY 倉名"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "SQL_倉名_下拉清單_有條件"
    Friend Sub SQL_倉名_下拉清單_有條件()
        ConnOpen()
        ' Lists the warehouses where part PA20 has ledger rows whose 審核人 does not start with 作廢.
        ' GROUP BY makes each name appear once. A NULL 審核人 fails NOT LIKE, so those rows are left
        ' out too.
        SQL1 = "SELECT 倉儲分區控制表.倉名 
                FROM 倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 
                WHERE (倉儲明細表.料號 LIKE '" & PA20 & "') AND (倉儲明細表.審核人 NOT LIKE '作廢%')
        GROUP BY   倉儲分區控制表.倉名
        ORDER BY   倉儲分區控制表.倉名"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "物料分配查詢_盤點清單"
    Friend Sub SQL_倉名_物料分配查詢()                  'SQL_倉名_物料分配查詢()   '物料搬運  '倉儲核準       
        ConnOpen()
        ' Computes the net quantity per warehouse for part PA20. For example, non-voided rows (入庫
        ' 10, 出庫 3) and (入庫 5, 出庫 0) in one warehouse give 可用 12. ISNULL turns a NULL sum into 0.
        SQL1 = "SELECT    倉儲分區控制表.倉名, ISNULL(SUM(倉儲明細表.入庫 - 倉儲明細表.出庫), 0) AS 可用
                FROM      倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號
                WHERE    (倉儲明細表.料號 LIKE '" & PA20 & "') AND (倉儲明細表.審核人 NOT LIKE '作廢%')
                GROUP BY   倉儲分區控制表.倉名
                ORDER BY   倉儲分區控制表.倉名"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "SQL_盤盈盤損申請_物料清單"
    ''' <summary>
    ''' BB starts from 物料資料庫, and every outer join above it keeps BB's rows. So each material
    ''' appears even if it has no ledger rows, once for each warehouse, material status and custom
    ''' status it has in non-voided ledger rows. RR, QQ and WW attach to BB on all four keys: 料號,
    ''' 倉名編號, 物料狀態 and 訂製狀態.
    ''' </summary>
    Friend Sub SQL_盤盈盤損申請_物料清單()             'SQL_盤盈盤損申請_物料清單()
        ConnOpen()

        ' SQL2 takes one of four forms: no filter, supplier code only, text only, or both joined
        ' with AND.
        If PA1 = "" Then
            If PA2 = "" Then
                SQL2 = ""
            Else
                SQL2 = " WHERE (BB.編號 LIKE '" & PA2 & "')"
            End If
        Else
            If PA2 = "" Then
                ' This text filter matches materials whose 料號 begins with PA or whose 品名 contains
                ' PA. For example, "AB" matches 料號 "AB12" and any 品名 containing "AB".
                SQL2 = " WHERE (BB.料號 LIKE N'" & PA & "%' OR BB.品名 LIKE N'%" & PA & "%')"
            Else
                SQL2 = " WHERE (BB.編號 LIKE '" & PA2 & "') AND (BB.料號 LIKE N'" & PA & "%' OR BB.品名 LIKE N'%" & PA & "%')"
            End If
        End If

        ' 庫存 (from RR) is the sum of 入庫 minus 出庫 over rows whose 倉庫作業 is filled in. 未入庫 (QQ) and
        ' 未出庫 (WW) sum rows whose 倉庫作業 is still empty. For example, completed rows with 入庫 20 and
        ' 出庫 5, plus a pending 入庫 8, give 庫存 15 and 未入庫 8. 倉名1, 倉名2 and 倉名3 are the warehouse
        ' names resolved through RR, QQ and WW respectively.
        SQL1 = "SELECT      RR.倉名, BB.料號, BB.供應商, BB.品名, BB.訂製, BB.狀態, RR.庫存, WW.未出庫, QQ.未入庫, BB.圖片, 
                            BB.最低庫存量, 倉儲分區控制表.倉名 AS 倉名1, 倉儲分區控制表_4.倉名 AS 倉名2, 
                            倉儲分區控制表_5.倉名 AS 倉名3
                FROM              倉儲分區控制表 AS 倉儲分區控制表_4 INNER JOIN
                                (SELECT          SUM(倉儲明細表_1.入庫) AS 未入庫, 倉儲明細表_1.料號, 倉儲分區控制表_1.倉名編號, 
                                                              倉儲明細表_1.物料狀態, 倉儲明細表_1.訂製狀態
                                  FROM               倉儲明細表 AS 倉儲明細表_1 LEFT OUTER JOIN
                                                              倉儲分區控制表 AS 倉儲分區控制表_1 ON 
                                                              倉儲明細表_1.倉名編號 = 倉儲分區控制表_1.倉名編號
                                  WHERE           (倉儲明細表_1.倉庫作業 LIKE '') AND (倉儲明細表_1.審核人 NOT LIKE N'作廢%') AND 
                                                              (倉儲明細表_1.入庫 <> 0)
                                  GROUP BY    倉儲明細表_1.料號, 倉儲分區控制表_1.倉名編號, 倉儲明細表_1.物料狀態, 倉儲明細表_1.訂製狀態) 
                            AS QQ ON 倉儲分區控制表_4.倉名編號 = QQ.倉名編號 RIGHT OUTER JOIN
                                (SELECT          SUM(倉儲明細表_3.入庫) - SUM(倉儲明細表_3.出庫) AS 庫存, 倉儲明細表_3.料號, 
                                                              倉儲分區控制表_3.倉名編號, 倉儲明細表_3.物料狀態, 倉儲明細表_3.訂製狀態, 
                                                              倉儲分區控制表_3.倉名
                                  FROM               倉儲明細表 AS 倉儲明細表_3 LEFT OUTER JOIN
                                                              倉儲分區控制表 AS 倉儲分區控制表_3 ON 
                                                              倉儲明細表_3.倉名編號 = 倉儲分區控制表_3.倉名編號
                                  WHERE           (倉儲明細表_3.審核人 NOT LIKE N'作廢%') AND (倉儲明細表_3.倉庫作業 NOT LIKE '')
                                  GROUP BY    倉儲明細表_3.料號, 倉儲分區控制表_3.倉名編號, 倉儲明細表_3.物料狀態, 倉儲明細表_3.訂製狀態, 
                                                              倉儲分區控制表_3.倉名) AS RR RIGHT OUTER JOIN
                                (SELECT          供應商資料表.編號, 物料資料庫.料號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.品名, 
                                                              物料訂製狀態.訂製, 倉儲狀態.狀態, AA.物料狀態, AA.訂製狀態, 物料資料庫.是否有圖 AS 圖片, 
                                                              物料資料庫.最低庫存量, 物料資料庫.進度條用空白, AA.倉名編號
                                  FROM               物料訂製狀態 RIGHT OUTER JOIN
                                                              倉儲狀態 RIGHT OUTER JOIN
                                                                  (SELECT          料號, 物料狀態, 訂製狀態, 倉名編號
                                                                    FROM               倉儲明細表
                                                                    WHERE           (審核人 NOT LIKE '作廢%')
                                                                    GROUP BY    料號, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態, 倉名編號) AS AA ON
                                                               倉儲狀態.編碼 = AA.物料狀態 ON 物料訂製狀態.編碼 = AA.訂製狀態 RIGHT OUTER JOIN
                                                              供應商資料表 RIGHT OUTER JOIN
                                                              物料資料庫 ON 供應商資料表.編號 = 物料資料庫.供應商編號 ON AA.料號 = 物料資料庫.料號
                                  GROUP BY    供應商資料表.編號, 物料資料庫.料號, 供應商資料表.簡稱, 物料資料庫.品名, 物料訂製狀態.訂製, 
                                                              倉儲狀態.狀態, AA.物料狀態, AA.訂製狀態, 物料資料庫.是否有圖, 物料資料庫.最低庫存量, 
                                                              物料資料庫.進度條用空白, AA.倉名編號) AS BB ON RR.倉名編號 = BB.倉名編號 AND 
                            RR.訂製狀態 = BB.訂製狀態 AND RR.物料狀態 = BB.物料狀態 AND RR.料號 = BB.料號 LEFT OUTER JOIN
                            倉儲分區控制表 AS 倉儲分區控制表_5 INNER JOIN
                                (SELECT          SUM(倉儲明細表_2.出庫) AS 未出庫, 倉儲明細表_2.料號, 倉儲分區控制表_2.倉名編號, 
                                                              倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態
                                  FROM               倉儲明細表 AS 倉儲明細表_2 LEFT OUTER JOIN
                                                              倉儲分區控制表 AS 倉儲分區控制表_2 ON 
                                                              倉儲明細表_2.倉名編號 = 倉儲分區控制表_2.倉名編號
                                  WHERE           (倉儲明細表_2.倉庫作業 LIKE '') AND (倉儲明細表_2.審核人 NOT LIKE N'作廢%') AND 
                                                              (倉儲明細表_2.出庫 <> 0)
                                  GROUP BY    倉儲明細表_2.料號, 倉儲分區控制表_2.倉名編號, 倉儲明細表_2.物料狀態, 倉儲明細表_2.訂製狀態) 
                            AS WW ON 倉儲分區控制表_5.倉名編號 = WW.倉名編號 ON BB.倉名編號 = WW.倉名編號 AND 
                            BB.訂製狀態 = WW.訂製狀態 AND BB.物料狀態 = WW.物料狀態 AND BB.料號 = WW.料號 ON 
                            QQ.倉名編號 = BB.倉名編號 AND QQ.訂製狀態 = BB.訂製狀態 AND QQ.物料狀態 = BB.物料狀態 AND 
                            QQ.料號 = BB.料號 LEFT OUTER JOIN
                            倉儲分區控制表 ON RR.倉名編號 = 倉儲分區控制表.倉名編號
                " & SQL2 & "
                ORDER BY   BB.料號"
        ' SQL2 is spliced in between the joins and ORDER BY. It must therefore be empty or start
        ' with a WHERE clause.
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "SQL_盤盈盤損申請_供應商_下拉清單"
    Friend Sub SQL_盤盈盤損申請_供應商_下拉清單()           'SQL_盤盈盤損申請_供應商_下拉清單()
        ConnOpen()

        ' An empty PA3 lists every supplier whose 停用 is 0, ordered by code.
        If PA3 = "" Then
            SQL1 = "SELECT 編號, 簡稱 FROM   供應商資料表 WHERE 停用 = 0 ORDER BY   編號"
        ElseIf PA3 = "1" Or PA3 = "2" Or PA3 = "9" Or PA3 = "Y" Then
            SQL1 = "SELECT 編號, 簡稱 FROM   供應商資料表
                    WHERE  (編號 LIKE N'" & PA3 & "%') AND (停用 = 0)
                    ORDER BY   編號"
        ElseIf PA3 = "3" Then
            ' "3" excludes codes starting with 2, 9 or Y. Codes starting with 1 or 3, for example,
            ' remain.
            SQL1 = "SELECT  編號, 簡稱 FROM   供應商資料表
                    WHERE  (編號 NOT LIKE N'2%') " &
                " AND (編號 NOT LIKE N'9%') " &
                " AND (編號 NOT LIKE N'Y%') " &
                " AND (停用 = 0) " &
                " ORDER BY   編號"
        End If
        ' When PA3 matches no branch, SQL1 keeps its previous text, and that is what CmdSet_For_dr
        ' receives.
        CmdSet_For_dr()
    End Sub
#End Region

#Region "客戶資料表_最後一筆資料"
    Friend Sub SQL_客戶資料表_流水號_最後一筆資料()                                                                            'SQL_客戶資料表_最後一筆資料'SQL_Customer_GetMaxNumber
        ConnOpen()
        ' Returns the highest 流水號 in 客戶資料表. An empty table gives no row.
        SQL1 = "SELECT TOP (1) 流水號 " &
               "FROM 客戶資料表 " &
               "ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "客戶資料表_編號_最後一筆資料"
    Friend Sub SQL_客戶資料表_編號_最後一筆資料()                                                                            'SQL_客戶資料表_最後一筆資料'SQL_Customer_GetMaxNumber
        ConnOpen()
        ' Returns the highest 舊編 that starts with PA18. For example, "C" considers "C001" and
        ' "C120".
        SQL1 = "SELECT TOP (1) 舊編 " &
               "FROM 客戶資料表 " &
               "WHERE (舊編 LIKE N'" & PA18 & "%') " &
               "ORDER BY 舊編 DESC"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "客戶資料表_新增"
    Friend Sub SQL_客戶資料表_新增()                                                                                'SQL_客戶資料表_新增
        ConnOpen()
        ' Creates the customer row with only 流水號 and 舊編 set. The other six columns start as empty
        ' strings, which SQL_客戶資料表_修改 fills later.
        SQL1 = "INSERT INTO 客戶資料表 (流水號, 舊編, 名稱, 電話1, 電話2, 地址, 公司名稱, 統編) 
                VALUES (N'" & PA16 & "', N'" & PA17 & "', N'', N'', N'', N'', N'', N'')"

        CmdSet_For_dr()
    End Sub
#End Region

#Region "客戶資料表_修改"
    Friend Sub SQL_客戶資料表_修改()                                                                            'SQL_客戶資料表_修改
        ConnOpen()
        ' Every value passes through Replace, which doubles single quotes, so a text such as 5'F
        ' stays inside its N'…' literal. The row is chosen with = on 流水號, not LIKE.
        SQL1 = "UPDATE 客戶資料表 SET 名稱 = N'" & Replace(PA14, "'", "''") & "', 電話1 = N'" & Replace(PA13, "'", "''") & "', 電話2 = N'" & Replace(PA12, "'", "''") & "', 地址 = N'" & Replace(PA11, "'", "''") & "', 公司名稱 = N'" & Replace(PA10, "'", "''") & "', 統編 = N'" & Replace(PA9, "'", "''") & "' 
                WHERE (流水號 = N'" & Replace(PA8, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "客戶資料表_刪除"
    Friend Sub SQL_客戶資料表_刪除()                                                                            'SQL_客戶資料表_刪除
        ConnOpen()
        ' The key comes from the 流水號_tb text box on the 客戶資料表 form, not from a shared value. That
        ' form must therefore hold the 流水號 of the row to delete.
        SQL1 = "DELETE 客戶資料表 WHERE (流水號 = N'" & Replace(客戶資料表.流水號_tb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售明細表_修改"
    Friend Sub SQL_銷售明細表_修改()                                                                        'SQL_銷售明細表_修改'SQL_SalesLine_Update
        ConnOpen()
        ' The 倉儲狀態 column of 銷售明細表 holds a warehouse 倉名編號, as the join in SQL_銷售明細表 shows.
        SQL1 = "UPDATE 銷售明細表 SET 備註 = N'" & PA10 & "', 成本 = N'" & NU1 & "', 售價 = N'" & NU2 & "', 含稅 = N'" & BL5 & "',倉儲狀態 = N'" & PA9 & "', 
                                      物料狀態 = N'" & PA8 & "', 訂製狀態 = N'" & PA7 & "' 
                WHERE (資料流水號 LIKE N'" & PA11 & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售明細表_成本讀取"
    Friend Sub SQL_銷售明細表_成本讀取()                                                                    'SQL_銷售明細表_成本讀取
        ConnOpen()
        ' Reads the cost of part PA12 from 物料資料庫 by exact match.
        SQL1 = "SELECT 成本 FROM 物料資料庫 WHERE 料號 LIKE '" & PA12 & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售備註表_修改"
    Friend Sub SQL_銷售備註表_修改()                                                                        'SQL_銷售備註表_修改
        ConnOpen()
        SQL1 = "UPDATE 銷售備註表 SET 備註 = N'" & PA10 & "', 收入 = N'" & NU1 & "', 支出 = N'" & NU2 & "' WHERE (資料流水號 LIKE N'" & PA11 & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售收款事項_修改"
    Friend Sub SQL_銷售收款事項_修改()                                                                        'SQL_銷售收款事項_修改
        ConnOpen()
        SQL1 = "UPDATE 銷售收款事項 SET 內容 = N'" & PA10 & "', 金額 = N'" & NU1 & "' WHERE (資料流水號 LIKE N'" & PA11 & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售收款事項_資料"
    Friend Sub SQL_銷售收款事項()                                                                            'SQL_銷售收款事項
        ConnOpen()
        ' 項次 is returned twice, once under the name 真項次. Rows are sorted with the highest 項次
        ' first.
        SQL1 = "SELECT 資料流水號, 單號, 項次 AS 真項次, 項次, 內容, 金額 " &
            "FROM 銷售收款事項 " &
            "WHERE (單號 LIKE '" & PA2 & "') ORDER BY 項次 DESC, 內容 DESC"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "銷售控制表_刪除整筆"
    Friend Sub SQL_銷售控制表_刪除()                                                                        'SQL_銷售控制表_刪除整筆
        ConnOpen()
        ' Removes only the header of order PA. Its lines, notes, payments and ledger rows are
        ' removed by the Subs below, each keyed on the same PA.
        SQL1 = "DELETE 銷售控制表 WHERE 單號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售明細表_刪除整筆"
    Friend Sub SQL_銷售明細表_整體刪除()                                                                        'SQL_銷售明細表_刪除整筆
        ConnOpen()
        SQL1 = "DELETE 銷售明細表 WHERE 單號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售備註表_刪除整筆"
    Friend Sub SQL_銷售備註表_整體刪除()                                                                        'SQL_銷售備註表_刪除整筆
        ConnOpen()
        SQL1 = "DELETE 銷售備註表 WHERE 單號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "倉儲控制表(表身)依銷售單號刪除整筆"
    Friend Sub SQL_倉儲控制表_依銷售單號刪除()                                                                                            'SQL_倉儲控制表(表身)依銷售單號刪除整筆
        ConnOpen()
        ' Ledger rows store the sales 單號 in 採購單號, as the 銷售出庫 insert shows. This therefore removes
        ' every 倉儲明細表 row tied to order PA.
        SQL1 = "DELETE 倉儲明細表 WHERE 採購單號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售收款事項_刪除整筆"
    Friend Sub SQL_銷售收款事項_整體刪除()                                                                        'SQL_銷售收款事項_刪除整筆
        ConnOpen()
        SQL1 = "DELETE 銷售收款事項 WHERE 單號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售明細表_單筆刪除"
    Friend Sub SQL_銷售明細表_單筆刪除()                                                                        'SQL_銷售明細表_單筆刪除
        ConnOpen()
        ' Removes one sales line by its 資料流水號.
        SQL1 = "DELETE 銷售明細表 WHERE 資料流水號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "SQL_倉儲控制表_依銷售單號單筆刪除"
    Friend Sub SQL_倉儲控制表_依銷售單號單筆刪除()                                                                                            'SQL_倉儲控制表_依銷售單號單筆刪除
        ConnOpen()
        SQL1 = "DELETE 倉儲明細表 WHERE 資料流水號 LIKE '" & PA1 & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "SQL_銷售單申請_帶出客戶資料()"
    Friend Sub SQL_銷售單申請_客戶資料()                                                    'SQL_銷售單申請_帶出客戶資料()
        ConnOpen()

        ' TOP (1) returns a single customer even when several share the same 舊編.
        SQL1 = "SELECT TOP (1) 名稱, 電話1, 電話2, 地址, 公司名稱, 統編 " &
               "FROM 客戶資料表 " &
               "WHERE 舊編 LIKE '" & PA15 & "'"
        CmdSet_For_dr()

    End Sub
#End Region

#Region "SQL_銷售單申請_客戶姓名驗證()"
    Friend Sub SQL_銷售單申請_客戶資料驗證()                       'SQL_銷售單申請_客戶姓名驗證()
        ConnOpen()

        ' Matches any 名稱 containing PA16. An empty PA16 gives '%%', which matches every non-NULL
        ' name.
        SQL1 = "SELECT 舊編, 名稱, 電話1, 電話2, 地址, 公司名稱, 統編 " &
               "FROM 客戶資料表 " &
               "WHERE 名稱 LIKE '%" & Replace(PA16, "'", "''") & "%'"
        CmdSet_For_DGV()

    End Sub
#End Region

#Region "銷售控制表_修改_增加單別"
    Friend Sub SQL_銷售控制表_修改()                                                                        'SQL_銷售控制表_修改'SQL_SalesHeader_Update
        ConnOpen()
        ' Updates the order header. PA1 followed by % is a prefix match, so "12" also matches 流水號
        ' "120". Only 銷貨總額 is bound as a parameter (@nu5). The dates DTP and DTP1 are spliced in
        ' as text.
        SQL1 = "UPDATE 銷售控制表 SET 單號 = N'" & PA2 & "', 開單日期 = N'" & DTP & "', 客戶編號 = N'" & PA3 & "', 交貨日期 = '" & DTP1 & "', 含稅 = '" & BL1 & "', 送貨地點 = N'" & PA5 & "', 
                       運費 = N'" & NU1 & "', 管銷費用 = N'" & NU2 & "' , 稅金 = N'" & NU3 & "', 刷卡費用 = N'" & NU4 & "', 銷貨總額 = @nu5
                WHERE 流水號 LIKE '" & PA1 & "%'"
        ' Clearing first keeps parameters left on cmd by an earlier statement from being sent with
        ' this one.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@nu5", NU5)
        CmdSet_For_dr()
        ' Clearing afterwards keeps @nu5 from being attached to the next statement that runs
        ' through cmd.
        cmd.Parameters.Clear()
    End Sub
#End Region

#Region "銷售明細表_新增資料"
    Friend Sub SQL_銷售單申請_銷售明細表_新增()                                                                        'SQL_銷售單申請_銷售明細表_新增()
        ConnOpen()

        ' Adds a sales line with an empty 備註, quantity NU1, cost NU2 and price NU3. PA11 goes into
        ' 排序.
        SQL1 = "INSERT INTO 銷售明細表 (資料流水號, 單號, 料號, 物料狀態, 訂製狀態, 備註, 數量, 成本, 售價, 狀態, 含稅, 倉儲狀態, 排序) 
                VALUES (N'" & PA3 & "',N'" & PA4 & "',N'" & PA2 & "',N'" & PA7 & "',N'" & PA8 & "', N'', N'" & NU1 & "', N'" & NU2 & "', N'" & NU3 & "', 
                         '" & PA9 & "', N'" & BL2 & "', N'" & PA10 & "', N'" & PA11 & "')"        'PA11拉進度條用
        CmdSet_For_dr()

    End Sub
#End Region

#Region "倉儲明細表_新增資料_銷售出庫"
    Friend Sub SQL_銷售單申請_倉儲明細表_銷售出庫()                                                                        'SQL_銷售單申請_倉儲明細表_銷售出庫()
        ConnOpen()

        ' Writes an outbound ledger row: 入庫 '0', 出庫 NU1, 狀態 銷售出庫, the sales number PA9 in 採購單號,
        ' and gUserName as applicant. 審核人 and 倉庫作業 are left empty, so SQL_盤盈盤損申請_物料清單 counts the
        ' row under 未出庫 until 倉庫作業 is filled.
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態) 
                VALUES (N'" & PA3 & "',N'" & PA4 & "',N'" & PA5 & "',N'" & PA6 & "',N'" & PA2 & "', N'0',N'" & NU1 & "', N'', N'銷售出庫', N'" & PA9 & "', N'" & gUserName & "', N'" & DTP & "', 
                        N'', N'', N'', N'', N'" & PA7 & "', N'" & PA8 & "')"
        CmdSet_For_dr()

    End Sub
#End Region

#Region "銷售明細表_基本資料"
    Friend Sub SQL_銷售明細表()                         '驗證完關閉
        ConnOpen()
        ' The INNER JOINs drop any line whose 物料狀態 has no 倉儲狀態.編碼, or whose 倉儲狀態 has no 倉名編號.
        ' 資料流水號 is returned three times: as itself, as 項次 and as 倉儲流水號. Lines are sorted by 排序
        ' descending, then by 料號.
        SQL1 = "SELECT      銷售明細表.資料流水號, 銷售明細表.資料流水號 AS 項次, 銷售明細表.料號, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 
                            銷售明細表.含稅, 銷售明細表.售價, 銷售明細表.狀態 AS 倉儲情況, 銷售明細表.資料流水號 AS 倉儲流水號, 銷售明細表.倉儲狀態, 銷售明細表.訂製狀態, 
                            銷售明細表.物料狀態
                FROM              銷售明細表 INNER JOIN
                            倉儲狀態 ON 銷售明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            採購控制表 ON 銷售明細表.資料流水號 = 採購控制表.銷售流水 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            物料資料庫 ON 銷售明細表.料號 = 物料資料庫.料號
                WHERE      (銷售明細表.單號 LIKE '" & PA2 & "')
                ORDER BY   銷售明細表.排序 DESC, 銷售明細表.料號"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "銷售明細表_轉採購_表身"
    Friend Sub SQL_銷售明細表_轉採購()                      '驗證完關閉
        ConnOpen()
        ' Lists lines of order PA2 whose part number does not start with 1. The LEFT JOIN to 倉儲明細表
        ' can repeat a line once per matching ledger row. The GROUP BY over every selected column
        ' folds those copies back into one.
        SQL1 = "SELECT      銷售明細表.資料流水號, 銷售明細表.資料流水號 AS 項次, 銷售明細表.料號, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 
                            銷售明細表.含稅, 銷售明細表.售價 AS 金額, 銷售明細表.狀態 AS 倉儲情況, 銷售明細表.資料流水號 AS 倉儲流水號, 
                            銷售明細表.倉儲狀態, 銷售明細表.訂製狀態, 銷售明細表.物料狀態
                FROM        銷售明細表 INNER JOIN
                            倉儲狀態 ON 銷售明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            倉儲明細表 ON 銷售明細表.料號 = 倉儲明細表.料號 AND 銷售明細表.單號 = 倉儲明細表.採購單號 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            物料資料庫 ON 銷售明細表.料號 = 物料資料庫.料號
                WHERE      (銷售明細表.單號 LIKE '" & PA2 & "') AND (銷售明細表.料號 NOT LIKE '1%')
                GROUP BY    銷售明細表.資料流水號, 銷售明細表.資料流水號, 銷售明細表.料號, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價, 
                            銷售明細表.含稅, 銷售明細表.售價, 銷售明細表.狀態, 銷售明細表.資料流水號, 銷售明細表.倉儲狀態, 
                            銷售明細表.訂製狀態, 銷售明細表.物料狀態
                ORDER BY   銷售明細表.料號"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "銷售備註表_資料讀取與前面帳款呈現"
    Friend Sub SQL_銷售備註表()                               'SQL_銷售備註表
        ConnOpen()
        ' Returns the notes and income and expense rows of order PA2, with 資料流水號 also returned as
        ' 項次.
        SQL1 = "SELECT 資料流水號, 資料流水號 AS 項次, 備註, 收入, 支出 " &
                     "FROM 銷售備註表 " &
                     "WHERE (單號 LIKE '" & PA2 & "') ORDER BY 資料流水號"         'ORDER BY確保每次進入資料表都有相同的資料排序結構放置資料
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "銷售單號串聯倉儲表取得倉儲單號"
    Friend Sub SQL_銷售單號串聯倉儲表取得倉儲單號()
        ConnOpen()
        ' The join links ledger 採購單號 to the sales 單號. GROUP BY returns each 執行單號 once.
        SQL1 = "SELECT 倉儲明細表.執行單號 " &
                "FROM 倉儲明細表 INNER JOIN 銷售明細表 ON 倉儲明細表.採購單號 = 銷售明細表.單號 " &
                "WHERE (銷售明細表.單號 LIKE '" & PA & "') " &
                "GROUP BY 倉儲明細表.執行單號"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售備註表新增資料"
    Friend Sub SQL_銷售備註表_新增()                           '銷售備註表新增
        ConnOpen()
        ' Creates a blank note row for order PA, with 收入 and 支出 set to '0'.
        SQL1 = "INSERT INTO 銷售備註表 (資料流水號, 單號, 備註, 收入, 支出) VALUES (N'" & PA1 & "', '" & PA & "', '', N'0', N'0')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售收款事項新建資料"
    Friend Sub SQL_銷售收款事項_新增2()                         '建立收款事項通用空白資料
        ConnOpen()
        ' Creates a blank payment row with 項次 PA2, empty 內容 and 金額 '0'.
        SQL1 = "INSERT INTO 銷售收款事項 (資料流水號, 單號, 項次, 內容, 金額) VALUES (N'" & PA1 & "', '" & PA & "', '" & PA2 & "', N'', N'0')"        'VALUES (流水號，單號，項次，內容，金額)
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售收款事項新建-刷卡資料"
    Friend Sub SQL_銷售收款事項_新增3()                         '建立收款事項刷卡資料
        ConnOpen()
        ' Creates the card-fee row with fixed 項次 '0' and 內容 刷卡.
        SQL1 = "INSERT INTO 銷售收款事項 (資料流水號, 單號, 項次, 內容, 金額) VALUES (N'" & PA1 & "', '" & PA & "', '0', N'刷卡', N'0')"        'VALUES (流水號，單號，項次，內容，金額)
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售備註表_資料刪除"
    Friend Sub SQL_銷售備註表_刪除()
        ConnOpen()
        ' Removes a single note row by its 資料流水號.
        SQL1 = "DELETE 銷售備註表 WHERE 資料流水號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售收款事項_資料刪除"
    Friend Sub SQL_銷售收款事項_刪除()
        ConnOpen()
        ' Removes a single payment row by its 資料流水號.
        SQL1 = "DELETE 銷售收款事項 WHERE 資料流水號 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售單申請_CmdSet_銷售單申請表頭確認單據是否申請"
    Friend Sub SQL_銷售明細表_確認單據是否申請()                                                                               'SQL_銷售單申請_CmdSet_銷售單申請表頭確認單據是否申請
        ConnOpen()
        ' Returns 料號 only when order PA1 already has part PA2 with custom status PA8.
        SQL1 = "SELECT 料號 " &
               "FROM 銷售明細表 " &
               "WHERE 單號 LIKE N'" & PA1 & "' " &
               "AND 料號 LIKE N'" & PA2 & "' " &
               "AND 訂製狀態 LIKE '" & PA8 & "'"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_  
    End Sub
#End Region

#Region "銷售明細表_排序"
    Friend Sub SQL_銷售明細表_排序()                                                                                   ''SQL_銷售單申請_SQL_銷售明細表_排序
        ConnOpen()
        ' Returns the highest 排序 among the lines of order PA4. No row comes back when the order
        ' has no lines.
        SQL1 = "SELECT TOP (1) 排序 " &
                  "FROM 銷售明細表 " &
                  "WHERE 單號 LIKE N'" & PA4 & "' " &
                  "ORDER BY 排序 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "銷售明細表_最後一筆資料"
    Friend Sub SQL_銷售明細表_最後一筆資料()                                                                                     'SQL_銷售單申請_銷售明細表_最後一筆資料
        ConnOpen()
        ' Returns the highest 資料流水號 across all of 銷售明細表.
        SQL1 = "SELECT TOP (1) 資料流水號 " &
                  "FROM 銷售明細表 " &
                  "ORDER BY 資料流水號 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "銷售備註表_最後一筆資料"
    Friend Sub SQL_銷售備註表_最後一筆資料()                                                                                     'SQL_銷售單申請_銷售備註表_最後一筆資料
        ConnOpen()
        SQL1 = "SELECT TOP (1) 資料流水號 " &
                  "FROM 銷售備註表 " &
                  "ORDER BY 資料流水號 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "銷售收款事項_最後一筆資料"
    Friend Sub SQL_銷售收款事項_最後一筆資料()                                                                                     'SQL_銷售銷售收款事項_最後一筆資料
        ConnOpen()
        SQL1 = "SELECT TOP (1) 資料流水號 " &
                  "FROM 銷售收款事項 " &
                  "ORDER BY 資料流水號 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "銷售收款事項_最後一筆項次"
    Friend Sub SQL_銷售收款事項_最後一筆項次()                                                                                     ''SQL_銷售收款事項_最後一筆項次
        ConnOpen()
        ' Returns the highest 項次 across the whole table, across every 單號.
        SQL1 = "SELECT TOP (1) 項次 " &
                  "FROM 銷售收款事項 " &
                  "ORDER BY 項次 DESC"
        CmdSet_For_dr()                                                                                                        'CmdSet_For_dr_
    End Sub
#End Region

#Region "銷售明細_改倉名"
    Friend Sub SQL_銷售明細_改倉名()                            '倉儲狀態
        ConnOpen()

        ' Converts a warehouse name from a dropdown back into the 倉名編號. That code is the value
        ' stored in the sales line's 倉儲狀態 column.
        SQL1 = "SELECT 倉名編號 " &
               "FROM 倉儲分區控制表 " &
               "WHERE 倉名 LIKE N'" & PA20 & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售明細_改物料訂製狀態"
    Friend Sub SQL_銷售明細_改物料訂製狀態()                    '訂製狀態
        ConnOpen()

        ' Converts a custom-status text back into its 物料訂製狀態.編碼.
        SQL1 = "SELECT 編碼 FROM 物料訂製狀態 WHERE 訂製 LIKE N'" & PA19 & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "銷售明細_改倉儲狀態"
    Friend Sub SQL_銷售明細_倉儲狀態()                          '資料型態
        ConnOpen()

        ' Converts a status text back into its 倉儲狀態.編碼. That code is the value stored in 物料狀態.
        SQL1 = "SELECT 編碼 " &
               "FROM 倉儲狀態 " &
               "WHERE 狀態 LIKE N'" & PA18 & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "盤盈盤損申請_單據"
    Friend Sub SQL_盤盈盤損申請_單據()                                                                                         'SQL_盤損作業單盤損單清單_FILL
        ConnOpen()
        ' Lists open count applications: rows whose 狀態 starts with 盤 and whose 審核人 is empty. The
        ' grouping leaves one row per 執行單號, 申請人 and 申請日期. The two inserts below write 審核人 as
        ' empty, so their rows appear here.
        SQL1 = "SELECT 執行單號, 申請人, 申請日期 FROM 倉儲明細表 WHERE (狀態 LIKE N'盤%') AND (審核人 LIKE '') GROUP BY 執行單號, 申請人, 申請日期"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "盤盈盤損申請_倉儲明細表_盤盈入庫新增"
    Friend Sub SQL_盤盈盤損申請_倉儲明細表_盤盈入庫新增()                                                                                       'SQL_盤盈盤損申請_倉儲明細表_盤盈入庫新增()
        ConnOpen()

        ' Writes a count-gain row: 入庫 NU1, 出庫 '0', 狀態 盤盈入庫. The applicant comes from PA9, and 倉庫作業
        ' is left empty.
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態) 
                VALUES (N'" & PA3 & "',N'" & PA4 & "',N'" & PA5 & "',N'" & PA6 & "',N'" & PA2 & "',N'" & NU1 & "', N'0', N'', N'盤盈入庫', N'', N'" & PA9 & "', 
                        N'" & DTP & "', N'', N'', N'', N'', N'" & PA7 & "', N'" & PA8 & "')"

        CmdSet_For_dr()

    End Sub
#End Region

#Region "盤盈盤損申請_倉儲明細表_盤損出庫新增"
    Friend Sub SQL_盤盈盤損申請_倉儲明細表_盤損出庫新增()                                                                                       'SQL_盤盈盤損申請_倉儲明細表_盤損出庫新增()
        ConnOpen()

        ' Writes a count-loss row, the mirror of the gain insert: 入庫 '0', 出庫 NU2, 狀態 盤損出庫.
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態) 
                VALUES (N'" & PA3 & "',N'" & PA4 & "',N'" & PA5 & "',N'" & PA6 & "',N'" & PA2 & "', N'0',N'" & NU2 & "', N'', N'盤損出庫', N'', N'" & PA9 & "', 
                        N'" & DTP & "', N'', N'', N'', N'', N'" & PA7 & "', N'" & PA8 & "')"

        CmdSet_For_dr()

    End Sub
#End Region

#Region "盤盈盤損申請_盤盈盤損_資料顯示()"     ''指定明細型態
    Friend Sub SQL_盤盈盤損申請_明細()                                                ''盤損作業盤損資料顯示()
        ConnOpen()

        ' Returns the detail rows of run PA20, with 入庫 and 出庫 shown as 盤盈 and 盤損. All the joins
        ' are INNER, so a row with no matching warehouse, material, status or supplier is left
        ' out.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 供應商資料表.簡稱 AS 供應商, 倉儲分區控制表.倉名, 倉儲明細表.料號, 物料資料庫.品名, 物料訂製狀態.訂製, 倉儲狀態.狀態 AS 倉儲狀態, 
                            倉儲明細表.入庫 AS 盤盈, 倉儲明細表.出庫 AS 盤損, 倉儲明細表.狀態 AS 資料型態, 倉儲明細表.備註, 物料資料庫.是否有圖 AS 圖片
                FROM        倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 INNER JOIN
                            倉儲狀態 ON 倉儲明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN 物料訂製狀態 ON 倉儲明細表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN
                            供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.編號
                WHERE      (倉儲明細表.執行單號 LIKE N'" & PA20 & "')
                ORDER BY    倉儲明細表.料號, 倉儲明細表.資料流水號"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "送貨地點_下拉清單"
    Friend Sub SQL_送貨地點_下拉清單()                                                                      'SQL_送貨地點_下拉清單
        ConnOpen()
        ' Returns delivery areas with 起車 and 最低售額, ordered by 起車.
        SQL1 = "SELECT 地區, 起車, 最低售額 " &
                     "FROM 送貨起車參數 " &
                     "ORDER BY 起車"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "採購控制表"
    Friend Sub SQL_採購控制表()                                                                       'SQL_採購控制表()
        ConnOpen()

        ' Lists purchases with 已入庫 NULL or 0 whose supplier code or 簡稱 contains PA and whose 銷售單號
        ' starts with PA20. Empty PA and PA20 remove those two filters, but rows with a NULL 銷售單號
        ' are still dropped.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 
                            倉儲分區控制表.倉名 AS 倉名, 採購控制表.訂製狀態, 物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態 AS 狀態, 採購控制表.備註, 
                            採購控制表.訂製圖號, 採購控制表.數量, 採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 採購控制表.預計進廠日, 
                            採購控制表.實際進廠日, 採購控制表.已入庫, 採購控制表.已審核
                FROM        採購控制表 INNER JOIN 供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 INNER JOIN 物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 INNER JOIN 倉儲狀態 ON 
                            採購控制表.物料狀態 = 倉儲狀態.編碼 INNER JOIN 物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN 倉儲分區控制表 ON 採購控制表.倉儲狀態 = 
                            倉儲分區控制表.倉名編號
                WHERE      ((採購控制表.已入庫 IS NULL) OR (採購控制表.已入庫 = 0)) AND (採購控制表.供商編號 LIKE N'%" & PA & "%' OR 供應商資料表.簡稱 LIKE N'%" & PA & "%') AND 
                           (採購控制表.銷售單號 LIKE N'" & PA20 & "%')
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"

        CmdSet_For_DGV()

    End Sub
#End Region

#Region "採購控制表_驗證"
    Friend Sub SQL_採購控制表_驗證()                                                                            ''CmdSet_For_SDA_DGV_'SQL_採購確認作業資料讀取
        ConnOpen()

        ' Differs from SQL_採購控制表 in two ways: it filters on 已審核 instead of 已入庫, and it matches the
        ' supplier code as a prefix (PA%) rather than a substring.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 
                            倉儲分區控制表.倉名 AS 倉名, 採購控制表.訂製狀態, 物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態 AS 狀態, 採購控制表.備註, 
                            採購控制表.訂製圖號, 採購控制表.數量, 採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 採購控制表.預計進廠日, 
                            採購控制表.實際進廠日, 採購控制表.已入庫, 採購控制表.已審核
                FROM        採購控制表 INNER JOIN 供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 INNER JOIN 物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 INNER JOIN 倉儲狀態 ON 
                            採購控制表.物料狀態 = 倉儲狀態.編碼 INNER JOIN 物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN 倉儲分區控制表 ON 採購控制表.倉儲狀態 = 
                            倉儲分區控制表.倉名編號
                WHERE      ((採購控制表.已審核 IS NULL) OR (採購控制表.已審核 = 0)) AND (採購控制表.供商編號 LIKE N'" & PA & "%' OR 供應商資料表.簡稱 LIKE N'%" & PA & "%') AND 
                           (採購控制表.銷售單號 LIKE N'" & PA20 & "%')
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"

        CmdSet_For_DGV()

    End Sub
#End Region

#Region "採購控制表_新增"
    Friend Sub SQL_採購控制表_新增()                      ''採購控制表新增資料
        ConnOpen()

        ' Inserts a purchase with 實際進廠日 empty, 已入庫 '0' and 已審核 BL1. 銷售流水 PA13 is the sales line
        ' 資料流水號 that SQL_銷售明細表 joins on.
        SQL1 = "INSERT INTO 採購控制表 (資料流水號, 銷售單號, 供商編號, 料號, 物料狀態, 訂製狀態, 倉儲狀態, 備註, 數量,  成本, 採購總價, 申請人, 申請日期, 
                                        採購日期, 預計進廠日, 實際進廠日, 已入庫, 已審核, 銷售流水) 
                                VALUES (N'" & PA1 & "',N'" & PA2 & "',N'" & PA3 & "',N'" & PA4 & "',N'" & PA5 & "', N'" & PA6 & "',N'" & PA7 & "', N'" & PA8 & "', N'" & NU1 & "', N'" & NU2 & "', 
                                        N'" & NU3 & "', N'" & PA9 & "', N'" & PA10 & "', N'" & PA11 & "', N'" & PA12 & "', '', '0', '" & BL1 & "', '" & PA13 & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "採購控制表_修改"
    Friend Sub SQL_採購控制表_修改()                                                                             'SQL_採購控制表_修改
        ConnOpen()

        ' The trailing % makes this a prefix match, so PA1 "12" also updates rows "120" and "125".
        SQL1 = "UPDATE 採購控制表 SET 訂製圖號 = N'" & PA3 & "' WHERE 資料流水號 LIKE '" & PA1 & "%'"
        CmdSet_For_dr()

    End Sub
#End Region

#Region "銷售控制表_轉採購修改為1"
    Friend Sub SQL_銷售控制表_轉採購修改()                                                           'SQL_銷售控制表_轉採購修改為1
        ConnOpen()

        ' Sets 轉採購 to '1' on every order whose 單號 starts with PA.
        SQL1 = "UPDATE 銷售控制表 SET 轉採購 = N'1' WHERE 單號 LIKE '" & PA & "%'"
        CmdSet_For_dr()

    End Sub
#End Region

#Region "採購控制表_刪除"
    Friend Sub SQL_採購控制表_刪除()                                                                            'SQL_採購控制表_刪除
        ConnOpen()
        ' Deletes the purchase row whose 資料流水號 equals PA exactly.
        SQL1 = "DELETE 採購控制表 WHERE (資料流水號 = N'" & PA & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "採購訂製圖庫_圖檔清單"
    Friend Sub SQL_採購控制表_訂製圖檔清單()                                                                     ''採購訂製圖庫_圖檔清單
        ConnOpen()

        ' Lists the drawing versions stored for record PA15.
        SQL1 = "SELECT 資料流水號, 單號, 版次 FROM 採購訂製圖庫 WHERE (資料流水號 LIKE '" & PA15 & "')"
        CmdSet_For_DGV()

    End Sub
#End Region

#Region "採購訂製圖庫_圖片新增"
    Friend Sub SQL_採購控制表_圖片新增()                                                                            ''採購訂製圖庫()_圖片新增
        ConnOpen()

        ' OPENROWSET BULK with SINGLE_BLOB reads the whole file as one BULKCOLUMN value on the
        ' database server, so the path must be reachable from the server. GetFileName keeps only
        ' the name, so "D:\x\a.png" becomes "a.png". Its quotes are then doubled for the BULK
        ' literal.
        SQL1 = "INSERT INTO 採購訂製圖庫 (資料流水號, 單號, 版次, 圖片) SELECT N'" & PA1 & "',N'" & PA2 & "',
                N'" & PA3 & "',BULKCOLUMN FROM OPENROWSET ( BULK '" & FTP物理位置 & AA(1) & "\" & Replace(IO.Path.GetFileName(PA4), "'", "''") & "', SINGLE_BLOB) AS EMPLOYEEPICTURE"

        CmdSet_For_dr()

    End Sub
#End Region

#Region "採購訂製圖庫_圖片顯示()"
    Friend Sub SQL_採購控制表_訂製圖片()                                                                        ''物料設定_盤點排程_圖片顯示()'物料搬運_圖片顯示()
        ConnOpen()
        ' Returns the drawing for record PA15 at version PA16.
        SQL1 = "SELECT 圖片 FROM 採購訂製圖庫 WHERE (資料流水號 LIKE '" & PA15 & "') AND (版次 LIKE '" & PA16 & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "採購訂製圖庫_圖片下載()"
    Friend Sub SQL_採購控制表_訂製圖片下載()                                                                        ''物料設定_盤點排程_圖片顯示()'物料搬運_圖片顯示()
        ConnOpen()
        ' Runs the same query as SQL_採購控制表_訂製圖片, but passes it to CmdSet_For_DGV.
        SQL1 = "SELECT 圖片 FROM 採購訂製圖庫 WHERE (資料流水號 LIKE '" & PA15 & "') AND (版次 LIKE '" & PA16 & "')"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "採購控制表_存檔()"
    Friend Sub SQL_採購控制表_存檔()                                                                          'SQL_採購控制表_存檔
        ConnOpen()

        ' Saves the edited purchase fields. The 資料流水號 match is a prefix match, like the other
        ' purchase updates.
        SQL1 = "UPDATE 採購控制表 SET 物料狀態 = N'" & PA1 & "', 訂製狀態 = N'" & PA2 & "', 倉儲狀態 = N'" & PA3 & "', 備註 = N'" & PA4 & "', 數量 = '" & NU1 & "', 
                                      成本 = '" & NU2 & "', 採購總價 = '" & NU3 & "', 採購日期 = N'" & PA5 & "', 預計進廠日 = N'" & PA6 & "' WHERE 資料流水號 LIKE '" & PA & "%'"
        CmdSet_For_dr()

    End Sub
#End Region

#Region "帳號讀取"
    Friend Sub SQL_帳號讀取()                                        ''CmdSet_For_dr_'SQL_採購控制表_帳號讀取
        ConnOpen()
        ' Returns every account with its 姓名, unfiltered.
        SQL1 = "SELECT 帳號, 姓名 " &
                   "FROM 使用者權限管理表"
        CmdSet_For_dr()                                             ''CmdSet_For_dr_
    End Sub
#End Region

#Region "採購控制表_審核通過 ''BL1"
    Friend Sub SQL_採購控制表_審核通過()                                                    ''SQL_採購審核作業_審核()
        ConnOpen()

        ' Writes BL1 into 已審核 for rows whose 資料流水號 starts with PA.
        SQL1 = "UPDATE 採購控制表 SET 已審核 = N'" & BL1 & "' WHERE 資料流水號 LIKE '" & PA & "%'"
        CmdSet_For_dr()

    End Sub
#End Region

    Friend Sub SQL_應負帳款_外埔報表()
        ConnOpen()
        ' Posted 外埔 remarks dated in the range of 採購應付帳款. 供應商 is the supplier's 簡稱, matched by text in Set_清單1;
        ' 流水號, 過帳日期 and the supplier code are hidden columns (0, 5, 6).
        SQL1 = "SELECT      採購外埔表.流水號, 採購外埔表.日期, 採購外埔表.備註, 採購外埔表.供應商, 採購外埔表.金額, 採購外埔表.過帳日期, 供應商資料表.編號
                FROM        採購外埔表 LEFT OUTER JOIN
                            供應商資料表 ON 採購外埔表.供應商 = 供應商資料表.簡稱
                WHERE      (採購外埔表.過帳日期 <> N'') AND (採購外埔表.日期 BETWEEN @start AND @end)
                ORDER BY    採購外埔表.供應商, 採購外埔表.日期"
        cmd.Parameters.Clear()
        ' Both dates are sent as yyyy/MM/dd strings. BETWEEN includes both ends, so rows dated on
        ' the end day are included. The 過帳日期 <> N'' test also excludes NULL.
        cmd.Parameters.AddWithValue("@start", Format(採購應付帳款.開始日期_dtp.Value, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@end", Format(採購應付帳款.結束日期_dtp.Value, "yyyy/MM/dd"))
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_採購控制表_存檔1()
        ConnOpen()
        ' Every value is bound as a parameter. The row is matched with = on 資料流水號.
        SQL1 = "UPDATE 採購控制表 SET 數量 = @nu1, 成本 = @nu2, 採購總價 = @nu3, 過帳日期 = @pa1 WHERE (資料流水號 = @pa)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@nu1", NU1)
        cmd.Parameters.AddWithValue("@nu2", NU2)
        cmd.Parameters.AddWithValue("@nu3", NU3)
        ' If(…, "") replaces Nothing with an empty string, so the parameter never carries Nothing
        ' as its value.
        cmd.Parameters.AddWithValue("@pa1", If(PA1, ""))
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        CmdSet_For_dr()
        ' Clears the parameters so they are not sent with the next statement run through cmd.
        cmd.Parameters.Clear()
    End Sub
End Module
