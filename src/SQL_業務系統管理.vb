''' <summary>
''' Builds the SQL statements for the sales side of the system: customer lists, sales order headers,
''' order approval, analysis reports, supplier totals, turning sales lines into purchases, and
''' renaming an order. Every method works the same way. It calls ConnOpen, puts the statement in the
''' shared SQL1 (sometimes with a filter built in SQL2 first), then hands off to CmdSet_For_DGV for
''' grid results or CmdSet_For_dr for single reads and writes. Inputs arrive through shared fields
''' such as PA, PA1, PA19, PA20, DTP and DTP2, or straight from form controls, so callers must set
''' those fields before calling.
''' </summary>
Module SQL_業務系統管理
    ''' <summary>
    ''' Doubles each single quote so a value stays inside its quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil. The LIKE wildcards % and _ pass through unchanged, so any typed in
    ''' still act as wildcards.
    ''' </summary>
    Private Function SQL文字(ByVal 值 As String) As String
        Return Replace(值, "'", "''")
    End Function
    Friend Sub SQL_客戶資料表_清單()
        ConnOpen()
        ' There are four cases: with or without search text, and with or without a salesperson
        ' prefix. The test reads 查詢_tb, but the search pattern uses PA, so the caller must copy
        ' the search text into PA first.
        If 客戶資料表.查詢_tb.Text = "" Then
            If 客戶資料表.業務_cb.Text = "" Then
                SQL1 = "SELECT 流水號, 流水號 AS 項次, 舊編 AS 編號, 名稱 AS 客戶, 電話1, 電話2, 公司名稱, 統編, 地址 FROM 客戶資料表 
                        ORDER BY 舊編"
            Else
                ' 業務_cb narrows the list to customers whose 舊編 starts with the chosen code; for
                ' example, "A1" keeps A1001 and A1200.
                SQL1 = "SELECT 流水號, 流水號 AS 項次, 舊編 AS 編號, 名稱 AS 客戶, 電話1, 電話2, 公司名稱, 統編, 地址 FROM 客戶資料表 
                        WHERE 舊編 LIKE N'" & SQL文字(客戶資料表.業務_cb.Text) & "%' ORDER BY 舊編"
            End If
        Else
            If 客戶資料表.業務_cb.Text = "" Then
                SQL1 = "SELECT 流水號, 流水號 AS 項次, 舊編 AS 編號, 名稱 AS 客戶, 電話1, 電話2, 公司名稱, 統編, 地址 FROM 客戶資料表 
                        WHERE (名稱 LIKE N'%" & SQL文字(PA) & "%' OR 電話1 LIKE N'%" & SQL文字(PA) & "%' OR 電話2 LIKE N'%" & SQL文字(PA) & "%' OR 地址 LIKE N'%" & SQL文字(PA) & "%') ORDER BY 舊編"
            Else
                ' Both filters apply together. With 業務_cb "A1" and PA "0912", a row must have 舊編
                ' starting with A1, and 名稱, 電話1, 電話2 or 地址 must contain 0912.
                SQL1 = "SELECT 流水號, 流水號 AS 項次, 舊編 AS 編號, 名稱 AS 客戶, 電話1, 電話2, 公司名稱, 統編, 地址 FROM 客戶資料表 
                        WHERE (舊編 LIKE N'" & SQL文字(客戶資料表.業務_cb.Text) & "%') AND (名稱 LIKE N'%" & SQL文字(PA) & "%' OR 電話1 LIKE N'%" & SQL文字(PA) & "%' OR 
                               電話2 LIKE N'%" & SQL文字(PA) & "%' OR 地址 LIKE N'%" & SQL文字(PA) & "%') 
                        ORDER BY 舊編"
            End If
        End If
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售控制表_最後一筆資料()
        ConnOpen()
        ' Sorting descending and taking TOP (1) returns only the highest 流水號, or no row when the
        ' table is empty.
        SQL1 = "SELECT TOP (1) 流水號 FROM 銷售控制表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_單號是否重複()
        ConnOpen()
        ' The pattern has no %, so this matches 單號 equal to PA, unless PA itself contains wildcard
        ' characters. Any returned row means the number is already taken.
        SQL1 = "SELECT TOP (1) 單號 FROM 銷售控制表 WHERE 單號 LIKE '" & SQL文字(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_新增()
        ConnOpen()
        ' The new header starts with an empty 客戶編號, 單位主管 and 審核日期. An empty 單位主管 is what places it
        ' in the unapproved lists below. The empty 客戶編號 keeps it out of SQL_銷售控制表_審核 until a
        ' customer is filled in.
        SQL1 = "INSERT INTO 銷售控制表 (流水號, 單號, 開單日期, 客戶編號, 交貨日期, 含稅, 單位主管, 審核日期, 業務人員) 
                VALUES (N'" & SQL文字(PA1) & "', '" & SQL文字(PA) & "', '" & DTP & "', N'', '" & DTP2 & "', N'0', N'', N'', N'" & SQL文字(gUserName) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_新增_無須審核()
        ConnOpen()
        ' Unlike SQL_銷售控制表_新增, this fills 單位主管 with a fixed approver and sets 審核日期 to DTP. The row
        ' is therefore not blank and skips the unapproved lists.
        SQL1 = "INSERT INTO 銷售控制表 (流水號, 單號, 開單日期, 客戶編號, 交貨日期, 含稅, 單位主管, 審核日期, 業務人員) 
                VALUES (N'" & SQL文字(PA1) & "', '" & SQL文字(PA) & "', '" & DTP & "', N'', '" & DTP2 & "', N'0', N'陳美玲', N'" & DTP & "', N'" & SQL文字(gUserName) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售收款事項_新增()
        ConnOpen()
        ' Adds the 項次 0 receipt row with 內容 未收餘額 and 金額 0. SQL_銷售控制表_訂單控制表 filters on that 內容, so
        ' an order without this row never shows up there.
        SQL1 = "INSERT INTO 銷售收款事項 (資料流水號, 單號, 項次, 內容, 金額) VALUES (N'" & SQL文字(PA1) & "', '" & SQL文字(PA) & "', N'0', N'未收餘額', N'0')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表()
        ' When checked, the list shows every order whose 單位主管 does not start with 作廢, and blank
        ' (unapproved) ones count as not starting with it. When unchecked, only orders with a
        ' blank 單位主管 appear.
        If 銷售單申請.已審核資料_ch.Checked = True Then
            SQL2 = " WHERE 單號 LIKE '" & SQL文字(PA19) & "%' AND 單位主管 NOT LIKE '作廢%' "
        Else
            SQL2 = " WHERE 單號 LIKE '" & SQL文字(PA19) & "%' AND 單位主管 LIKE '' "
        End If
        ConnOpen()
        SQL1 = "SELECT 流水號, 單號, 開單日期, 客戶編號, 交貨日期, 含稅, 單位主管, 審核日期, 業務人員, 送貨地點, 運費
                FROM   銷售控制表 " & SQL2 & " ORDER BY 單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售控制表_審核()
        If 銷售單審核.已審核資料_ch.Checked = True Then
            ' Same split as SQL_銷售控制表, but orders with an empty 客戶編號 are always left out of the
            ' approval list.
            SQL2 = " WHERE 單號 LIKE '" & SQL文字(PA19) & "%' AND 客戶編號 NOT LIKE '' AND 單位主管 NOT LIKE '作廢%' "
        Else
            SQL2 = " WHERE 單號 LIKE '" & SQL文字(PA19) & "%' AND 客戶編號 NOT LIKE '' AND 單位主管 LIKE '' "
        End If
        ConnOpen()
        SQL1 = "SELECT 流水號, 單號, 開單日期, 客戶編號, 交貨日期, 含稅, 單位主管, 審核日期, 業務人員, 送貨地點, 運費
                FROM   銷售控制表 " & SQL2 & " ORDER BY 單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售控制表_審核確認()
        ConnOpen()
        ' PA is written as the approver text, and a value starting with 作廢 drops the order from
        ' the lists above. The WHERE matches by prefix, so PA1 "A10" would also update A101.
        SQL1 = "UPDATE 銷售控制表 SET 單位主管 = N'" & SQL文字(PA) & "', 審核日期 = N'" & DTP & "' WHERE 單號 LIKE '" & SQL文字(PA1) & "%'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售單審核_連帶作廢倉儲明細表()
        ConnOpen()
        ' Updates the warehouse rows whose 採購單号 equals PA11. They get 審核人 PA10 and 倉庫作業 PA9,
        ' stamped with DTP and DTP2 respectively.
        SQL1 = "UPDATE 倉儲明細表 SET 審核人 = N'" & SQL文字(PA10) & "', 審核日期 = N'" & DTP & "', 倉庫作業 = N'" & SQL文字(PA9) & "', 作業日期 = N'" & DTP2 & "' WHERE (採購單號 LIKE N'" & SQL文字(PA11) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_訂單控制表()
        ConnOpen()
        ' The INNER JOIN drops orders whose 客戶編號 has no matching 舊編. The filter on 銷售收款事項.內容 also
        ' drops orders that lack the 未收餘額 row, despite the LEFT JOIN. An empty PA20 gives the
        ' pattern %%, which matches any non-null column.
        SQL1 = "SELECT      銷售控制表.流水號, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.開單日期, 銷售控制表.交貨日期, 
                            銷售控制表.含稅, 銷售控制表.單位主管, 銷售控制表.審核日期, 銷售收款事項.內容, 銷售收款事項.金額, 
                            銷售控制表.送貨地點, 銷售控制表.運費, 銷售控制表.客戶編號, 客戶資料表.電話1, 客戶資料表.電話2, 
                            客戶資料表.地址, 客戶資料表.公司名稱, 客戶資料表.統編
                FROM        銷售控制表 INNER JOIN
                            客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編 LEFT OUTER JOIN
                            銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE      (銷售控制表.單號 LIKE '" & SQL文字(PA19) & "%') AND (銷售收款事項.內容 LIKE '未收餘額') AND (客戶資料表.名稱 LIKE N'%" & SQL文字(PA20) & "%' OR 
                            客戶資料表.電話1 LIKE N'%" & SQL文字(PA20) & "%' OR 客戶資料表.電話2 LIKE N'%" & SQL文字(PA20) & "%' OR 客戶資料表.地址 LIKE N'%" & SQL文字(PA20) & "%' OR 
                            客戶資料表.公司名稱 LIKE N'%" & SQL文字(PA20) & "%' OR 客戶資料表.統編 LIKE N'%" & SQL文字(PA20) & "%')
                ORDER BY    銷售控制表.單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售分析表_物料明細()
        ' The checkbox picks which date the range filters on: 交貨日期 when unchecked, 開單日期 when
        ' checked. BETWEEN includes both end dates, given as yyyy/MM/dd text.
        If 銷售分析表.依開單日期_ch.Checked = False Then
            SQL2 = "(銷售控制表.交貨日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 銷售分析表.依開單日期_ch.Checked = True Then
            SQL2 = "(銷售控制表.開單日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' Keeps material lines only: 單號 not starting with 4, 料號 not starting with 1, and both 成本
        ' and 售價 above zero. Lines whose 料號 has no material row come back with empty 品名 and 供應商.
        SQL1 = "SELECT      銷售控制表.單號 AS 項次, 銷售控制表.單號, 銷售明細表.料號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 銷售明細表.含稅, 銷售明細表.售價, 
                            銷售明細表.狀態 AS 倉儲情況
                FROM        倉儲狀態 RIGHT OUTER JOIN
                            銷售明細表 ON 倉儲狀態.編碼 = 銷售明細表.物料狀態 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            物料資料庫 INNER JOIN
                            供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.編號 ON 
                            銷售明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            銷售控制表 ON 銷售明細表.單號 = 銷售控制表.單號
                WHERE      (銷售控制表.單號 NOT LIKE '4%') AND (銷售控制表.單號 LIKE '" & SQL文字(PA19) & "%') AND (銷售明細表.料號 NOT LIKE '1%') AND (銷售明細表.成本 > 0) AND 
                           (銷售明細表.售價 > 0) AND " & SQL2 & " 
                ORDER BY    銷售控制表.單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售分析表_它項明細()
        If 銷售分析表.依開單日期_ch.Checked = False Then
            SQL2 = "(銷售控制表.交貨日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 銷售分析表.依開單日期_ch.Checked = True Then
            SQL2 = "(銷售控制表.開單日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' This is the complement of 物料明細 on 料號: only codes starting with 1 are kept. Here only 成本
        ' must be positive, and 售價 is not tested.
        SQL1 = "SELECT      銷售控制表.單號 AS 項次, 銷售控制表.單號, 銷售明細表.料號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 銷售明細表.含稅, 銷售明細表.售價, 
                            銷售明細表.狀態 AS 倉儲情況
                FROM        倉儲狀態 RIGHT OUTER JOIN
                            銷售明細表 ON 倉儲狀態.編碼 = 銷售明細表.物料狀態 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            物料資料庫 INNER JOIN
                            供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.編號 ON 
                            銷售明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            銷售控制表 ON 銷售明細表.單號 = 銷售控制表.單號
                WHERE      (銷售控制表.單號 NOT LIKE '4%') AND (銷售控制表.單號 LIKE '" & SQL文字(PA19) & "%') AND (銷售明細表.料號 LIKE '1%') AND (銷售明細表.成本 > 0) AND " & SQL2 & " 
                ORDER BY    銷售控制表.單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售分析表_銷售備註()
        If 銷售分析表.依開單日期_ch.Checked = False Then
            SQL2 = "(銷售控制表.交貨日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 銷售分析表.依開單日期_ch.Checked = True Then
            SQL2 = "(銷售控制表.開單日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' The INNER JOIN keeps only remarks that have an order header. A remark row is listed when
        ' either 收入 or 支出 is positive.
        SQL1 = "SELECT     銷售控制表.單號 AS 項次, 銷售備註表.單號, 銷售備註表.備註, 銷售備註表.收入, 銷售備註表.支出
                FROM       銷售備註表 INNER JOIN 銷售控制表 ON 銷售備註表.單號 = 銷售控制表.單號
                WHERE     (銷售控制表.單號 Not Like '4%') AND (銷售控制表.單號 LIKE '" & SQL文字(PA19) & "%') AND ((銷售備註表.收入 > 0) OR (銷售備註表.支出 > 0)) AND " & SQL2 & " 
                ORDER BY   銷售控制表.單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售分析表_稅金()
        If 銷售分析表.依開單日期_ch.Checked = False Then
            SQL2 = "(銷售控制表.交貨日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 銷售分析表.依開單日期_ch.Checked = True Then
            SQL2 = "(銷售控制表.開單日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' Lists orders with positive 稅金 within the same date and 單號 prefix filters as the other
        ' analysis queries.
        SQL1 = "SELECT     單號 AS 項次, 單號, 稅金
                FROM       銷售控制表
                WHERE     (單號 Not Like '4%') AND (單號 LIKE '" & SQL文字(PA19) & "%') AND (稅金 > 0) AND " & SQL2 & " 
                ORDER BY   單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售分析表_運費()
        If 銷售分析表.依開單日期_ch.Checked = False Then
            ' The date columns are left unqualified because this query reads 銷售控制表 alone.
            SQL2 = "(交貨日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 銷售分析表.依開單日期_ch.Checked = True Then
            SQL2 = "(開單日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        SQL1 = "SELECT  單號 AS 項次, 單號, 送貨地點, 運費 FROM 銷售控制表 WHERE  (單號 Not Like '4%') AND (單號 LIKE '" & SQL文字(PA19) & "%') AND (運費 > 0) AND " & SQL2 & " ORDER BY 單號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售分析表_廠商彙總()
        If 銷售分析表.依開單日期_ch.Checked = False Then
            SQL2 = "(交貨日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 銷售分析表.依開單日期_ch.Checked = True Then
            SQL2 = "(開單日期 BETWEEN '" & Format(銷售分析表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(銷售分析表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' Groups qualifying material lines by supplier and sums 數量 × 成本. For example, lines of
        ' 2×100 and 3×50 give a 成本預估 of 350. The RIGHT JOIN attaches the picture from 系統比例用空白圖片
        ' that matches 進度條用空白 as 成本佔比, and keeps a supplier even when no picture matches.
        SQL1 = "SELECT          AAA.項次, AAA.編號, AAA.供應商, AAA.成本預估, 系統比例用空白圖片.圖片 AS 成本佔比
                FROM              系統比例用空白圖片 RIGHT OUTER JOIN
                                (SELECT          物料資料庫.供應商編號 AS 項次, 物料資料庫.供應商編號 AS 編號, 供應商資料表.簡稱 AS 供應商, 
                                                              SUM(銷售明細表.數量 * 銷售明細表.成本) AS 成本預估, 物料資料庫.進度條用空白
                                  FROM               銷售明細表 LEFT OUTER JOIN
                                                              物料資料庫 INNER JOIN
                                                              供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.編號 ON 
                                                              銷售明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                                                              銷售控制表 ON 銷售明細表.單號 = 銷售控制表.單號
                                  WHERE      (銷售控制表.單號 Not Like '4%') AND (銷售控制表.單號 LIKE '" & SQL文字(PA19) & "%') AND (銷售明細表.料號 NOT LIKE '1%') AND (銷售明細表.成本 > 0) AND 
                                             (銷售明細表.售價 > 0) AND " & SQL2 & "
                                  GROUP BY    供應商資料表.簡稱, 物料資料庫.供應商編號, 物料資料庫.進度條用空白) AS AAA ON 
                            系統比例用空白圖片.選擇 = AAA.進度條用空白
                ORDER BY   AAA.編號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_貨款試算表_廠商彙總()
        If 貨款試算表.依開單日期_ch.Checked = False Then
            SQL2 = "(交貨日期 BETWEEN '" & Format(貨款試算表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(貨款試算表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 貨款試算表.依開單日期_ch.Checked = True Then
            SQL2 = "(開單日期 BETWEEN '" & Format(貨款試算表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(貨款試算表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' Same supplier totals as SQL_銷售分析表_廠商彙總, limited further to lines whose 倉儲狀態 is N03, and
        ' reported as 預估進貨.
        SQL1 = "SELECT          AAA.項次, AAA.編號, AAA.供應商, AAA.預估進貨, 系統比例用空白圖片.圖片 AS 成本佔比
                FROM              系統比例用空白圖片 RIGHT OUTER JOIN
                                (SELECT          物料資料庫.供應商編號 AS 項次, 物料資料庫.供應商編號 AS 編號, 供應商資料表.簡稱 AS 供應商, 
                                                              SUM(銷售明細表.數量 * 銷售明細表.成本) AS 預估進貨, 物料資料庫.進度條用空白
                                  FROM               銷售明細表 LEFT OUTER JOIN
                                                              物料資料庫 INNER JOIN
                                                              供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.編號 ON 
                                                              銷售明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                                                              銷售控制表 ON 銷售明細表.單號 = 銷售控制表.單號
                                  WHERE      (銷售控制表.單號 Not Like '4%') AND (銷售控制表.單號 LIKE '" & SQL文字(PA19) & "%') AND (銷售明細表.料號 NOT LIKE '1%') AND (銷售明細表.成本 > 0) AND 
                                             (銷售明細表.售價 > 0) AND (銷售明細表.倉儲狀態 LIKE 'N03') AND " & SQL2 & "
                                  GROUP BY    供應商資料表.簡稱, 物料資料庫.供應商編號, 物料資料庫.進度條用空白) AS AAA ON 
                            系統比例用空白圖片.選擇 = AAA.進度條用空白
                ORDER BY   AAA.編號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_貨款試算表_物料明細()
        If 貨款試算表.依開單日期_ch.Checked = False Then
            SQL2 = "(銷售控制表.交貨日期 BETWEEN '" & Format(貨款試算表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(貨款試算表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        ElseIf 貨款試算表.依開單日期_ch.Checked = True Then
            SQL2 = "(銷售控制表.開單日期 BETWEEN '" & Format(貨款試算表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(貨款試算表.結束日期_dtp.Value, "yyyy/MM/dd") & "')"
        End If
        ConnOpen()
        ' Here PA20 is the 單號 prefix and PA19 the 料號 prefix, the reverse of the other methods,
        ' where PA19 is the 單號 prefix. Callers must fill them accordingly.
        SQL1 = "SELECT      銷售控制表.單號 AS 項次, 銷售控制表.單號, 銷售明細表.料號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 銷售明細表.含稅, 銷售明細表.售價 AS 金額, 
                            銷售明細表.狀態 AS 倉儲情況
                FROM        倉儲狀態 RIGHT OUTER JOIN
                            銷售明細表 ON 倉儲狀態.編碼 = 銷售明細表.物料狀態 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            物料資料庫 INNER JOIN
                            供應商資料表 ON 物料資料庫.供應商編號 = 供應商資料表.編號 ON 
                            銷售明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            銷售控制表 ON 銷售明細表.單號 = 銷售控制表.單號
                WHERE      (銷售控制表.單號 NOT LIKE '4%') AND (銷售控制表.單號 LIKE '" & SQL文字(PA20) & "%')AND (銷售明細表.料號 LIKE '" & SQL文字(PA19) & "%') AND (銷售明細表.料號 NOT LIKE '1%') AND 
                           (銷售明細表.成本 > 0) AND (銷售明細表.售價 > 0) AND (銷售明細表.倉儲狀態 LIKE 'N03') AND " & SQL2 & " 
                ORDER BY    銷售控制表.單號 DESC"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' The sales lines of a salesperson (PA2 = 單號 prefix) not yet turned into a purchase line (採購控制表.銷售流水),
    ''' with the columns of SQL_銷售明細表_轉採購 and 單號 first.
    ''' </summary>
    Friend Sub SQL_銷售明細表_轉採購_一般用()
        ConnOpen()
        ' The INNER JOINs drop lines with no matching 倉儲狀態 or 倉儲分區控制表 code. NOT EXISTS leaves out
        ' any line already referenced by 採購控制表.銷售流水, so a line disappears from the list once it is
        ' turned into a purchase.
        SQL1 = "SELECT      銷售明細表.單號, 銷售明細表.資料流水號, 銷售明細表.資料流水號 AS 項次, 銷售明細表.料號, 物料資料庫.品名, 倉儲分區控制表.倉名, 
                            物料訂製狀態.訂製, 倉儲狀態.狀態, 銷售明細表.備註, 銷售明細表.數量, 銷售明細表.成本, 銷售明細表.售價 AS 單價, 
                            銷售明細表.含稅, 銷售明細表.售價 AS 金額, 銷售明細表.狀態 AS 倉儲情況, 銷售明細表.資料流水號 AS 倉儲流水號, 
                            銷售明細表.倉儲狀態, 銷售明細表.訂製狀態, 銷售明細表.物料狀態
                FROM        銷售明細表 INNER JOIN
                            倉儲狀態 ON 銷售明細表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 銷售明細表.倉儲狀態 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            物料訂製狀態 ON 銷售明細表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN
                            物料資料庫 ON 銷售明細表.料號 = 物料資料庫.料號
                WHERE      (銷售明細表.單號 LIKE @pa2 + N'%') AND (銷售明細表.料號 NOT LIKE N'1%') AND 
                           NOT EXISTS (SELECT 採購控制表.資料流水號 FROM 採購控制表 WHERE 採購控制表.銷售流水 = 銷售明細表.資料流水號)
                ORDER BY   銷售明細表.單號 DESC, 銷售明細表.料號"
        cmd.Parameters.Clear()
        ' A missing PA2 becomes an empty string, which makes the pattern just % and lists every
        ' salesperson's lines.
        cmd.Parameters.AddWithValue("@pa2", If(PA2, ""))
        CmdSet_For_DGV()
    End Sub
    ''' <summary> 業務號: the accounts of the users whose 職稱 is 業務, 經理 or 董事 (LoginForm1 takes 業務號碼 from them) </summary>
    Friend Sub SQL_業務編號_下拉清單()
        ConnOpen()
        SQL1 = "SELECT 帳號 AS 業務號 FROM 使用者權限管理表 WHERE 職稱 IN (@title1, @title2, @title3) ORDER BY 帳號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@title1", "業務")
        cmd.Parameters.AddWithValue("@title2", "經理")
        cmd.Parameters.AddWithValue("@title3", "董事")
        ' The parameters are cleared after the read so they do not linger on the shared cmd for
        ' the next statement.
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_銷售控制表1()
        ' 業務單號修改功能's list: like SQL_銷售控制表, read from that form's 已審核資料_ch.
        If 業務單號修改功能.已審核資料_ch.Checked = True Then
            SQL2 = " WHERE 單號 LIKE @業務 + '%' AND 單位主管 NOT LIKE '作廢%' "
        Else
            SQL2 = " WHERE 單號 LIKE @業務 + '%' AND 單位主管 LIKE '' "
        End If
        ConnOpen()
        SQL1 = "SELECT 流水號, 單號, 開單日期, 客戶編號, 交貨日期, 含稅, 單位主管, 審核日期, 業務人員, 送貨地點, 運費, 已出貨
                FROM   銷售控制表 " & SQL2 & " ORDER BY 單號 DESC"
        cmd.Parameters.Clear()
        ' A missing PA19 becomes an empty string, so the list then covers every 單號.
        cmd.Parameters.AddWithValue("@業務", If(PA19, ""))
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售單號修改()
        ' Renames order 舊單號_tb to PA in 銷售控制表 and in every table that carries its number.
        ConnOpen()
        ' The batch of seven statements runs as one command text, matching by exact equality.
        ' 採購控制表.銷售單號 and 倉儲明細表.採購單號 are renamed too, so joins by order number still link up
        ' afterwards. The batch does not check that @新 is unused; SQL_銷售控制表_單號是否重複 is the check
        ' available in this module.
        SQL1 = "UPDATE 銷售控制表 SET 單號 = @新 WHERE 單號 = @舊;
                UPDATE 銷售明細表 SET 單號 = @新 WHERE 單號 = @舊;
                UPDATE 銷售備註表 SET 單號 = @新 WHERE 單號 = @舊;
                UPDATE 銷售收款事項 SET 單號 = @新 WHERE 單號 = @舊;
                UPDATE 銷售衍生運費 SET 單號 = @新 WHERE 單號 = @舊;
                UPDATE 採購控制表 SET 銷售單號 = @新 WHERE 銷售單號 = @舊;
                UPDATE 倉儲明細表 SET 採購單號 = @新 WHERE 採購單號 = @舊"
        cmd.Parameters.Clear()
        ' A missing PA becomes an empty string, which would rename the order to an empty 單號.
        cmd.Parameters.AddWithValue("@新", If(PA, ""))
        cmd.Parameters.AddWithValue("@舊", 業務單號修改功能.舊單號_tb.Text)
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
End Module
