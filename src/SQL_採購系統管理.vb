''' <summary>
''' Builds the SQL text for the supplier, purchase-request, sales-to-purchase, purchase statement
''' and purchase-control screens, reading filters straight from form controls and module-level
''' values. The query methods follow one order: ConnOpen, then assign SQL1, then (for parameterised
''' queries) clear and refill cmd.Parameters, and finally hand off to CmdSet_For_DGV or
''' CmdSet_For_dr. The supplier queries splice text escaped by SQL字串 into SQL1, while most statement
''' and purchase-control queries pass values as named parameters. SQL1, SQL2 and cmd are shared
''' module state, so each call overwrites what the previous one left.
''' </summary>
Module SQL_採購系統管理

    ''' <summary> 將字串中的單引號加倍，供 SQL 字串常值使用 </summary>
    Private Function SQL字串(ByVal 值 As String) As String
        ' Doubling each quote keeps the value inside its N'...' literal, e.g. O'Brien becomes
        ' O''Brien. Percent and underscore are left alone, so they still act as LIKE wildcards in
        ' the callers.
        Return Replace(值, "'", "''")
    End Function

#Region " 供應商資料表 "

    ''' <summary> 供應商資料表 - 清單 </summary>
    Friend Sub SQL_供應商資料表_清單()
        ' SQL2 holds the keyword that joins the code-prefix test to the address test below.
        ' Checked is a Boolean, so one of the two branches always runs.
        If 供應商資料表.精準查詢_ch.Checked = True Then
            SQL2 = "AND"
        ElseIf 供應商資料表.精準查詢_ch.Checked = False Then
            SQL2 = "OR"
        End If

        ConnOpen()
        ' With the search box empty only the region filters apply; otherwise the keyword test on
        ' PA is added to each case.
        If 供應商資料表.查詢_tb.Text = "" Then

            ' No region code means no WHERE clause, so every supplier is listed.
            If 供應商資料表.地區編碼_cb.Text = "" Then
                SQL1 = "SELECT 編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話 AS 手機, 傳真, POS, 備註1, 備註2, 登入日期, 結算日, 
                               KR1, KR2, KR3, PEC, 停用
                        FROM   供應商資料表
                        ORDER BY   編號"

            ElseIf 供應商資料表.地區編碼_cb.Text <> "9" And 供應商資料表.地區編碼_cb.Text <> "" Then
                ' A supplier qualifies by its 編號 prefix and/or (per SQL2) any of its three
                ' addresses containing the region text. If 地區_cb is empty, LIKE '%%' matches every
                ' non-null address, so with OR every such supplier passes.
                SQL1 = "SELECT 編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話 AS 手機, 傳真, POS, 備註1, 備註2, 登入日期, 結算日, 
                               KR1, KR2, KR3, PEC, 停用
                        FROM   供應商資料表
                        WHERE  (編號 LIKE N'" & SQL字串(供應商資料表.地區編碼_cb.Text) & "%') " & SQL2 & " 
                               (公司地址 LIKE '%" & SQL字串(供應商資料表.地區_cb.Text) & "%' OR 店面地址 LIKE '%" & SQL字串(供應商資料表.地區_cb.Text) & "%' OR 工廠地址 LIKE '%" & SQL字串(供應商資料表.地區_cb.Text) & "%') 
                        ORDER BY   編號"

            ElseIf 供應商資料表.地區編碼_cb.Text = "9" Or 供應商資料表.地區編碼_cb.Text = "Y" Then
                ' Code 9 reaches this branch and filters on the 編號 prefix alone, with no address
                ' test.
                SQL1 = "SELECT 編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話 AS 手機, 傳真, POS, 備註1, 備註2, 登入日期, 結算日, 
                               KR1, KR2, KR3, PEC, 停用
                        FROM   供應商資料表
                        WHERE  (編號 LIKE N'" & SQL字串(供應商資料表.地區編碼_cb.Text) & "%') ORDER BY   編號"
            End If

        Else
            If 供應商資料表.地區編碼_cb.Text = "" Then '全部
                ' The value of PA is searched as a substring in 16 columns at once; one match in
                ' any of them keeps the row.
                SQL1 = "SELECT 編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話 AS 手機, 傳真, POS, 備註1, 備註2, 登入日期, 結算日, 
                               KR1, KR2, KR3, PEC, 停用
                        FROM   供應商資料表
                        WHERE (供應商 LIKE N'%" & SQL字串(PA) & "%' OR 公司地址 LIKE N'%" & SQL字串(PA) & "%' OR 電話1 LIKE N'%" & SQL字串(PA) & "%' OR 電話2 LIKE N'%" & SQL字串(PA) & "%' OR 電話3 LIKE N'%" & SQL字串(PA) & "%' OR 
                               電話4 LIKE N'%" & SQL字串(PA) & "%' OR 店面地址 LIKE N'%" & SQL字串(PA) & "%' OR 店面電話 LIKE N'%" & SQL字串(PA) & "%' OR 簡稱 LIKE N'%" & SQL字串(PA) & "%' OR 工廠地址 LIKE N'%" & SQL字串(PA) & "%' OR 
                               聯繫人1 LIKE N'%" & SQL字串(PA) & "%' OR 聯繫人2 LIKE N'%" & SQL字串(PA) & "%' OR 電話 LIKE N'%" & SQL字串(PA) & "%' OR 傳真 LIKE N'%" & SQL字串(PA) & "%' OR 備註1 LIKE N'%" & SQL字串(PA) & "%' OR 
                               備註2 LIKE N'%" & SQL字串(PA) & "%')
                        ORDER BY   編號"

            ElseIf 供應商資料表.地區編碼_cb.Text <> "9" And 供應商資料表.地區編碼_cb.Text <> "" Then
                ' The code prefix and the address test are joined by SQL2 inside one pair of
                ' brackets, so the keyword must match either way.
                SQL1 = "SELECT 編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話 AS 手機, 傳真, POS, 備註1, 備註2, 登入日期, 結算日, 
                               KR1, KR2, KR3, PEC, 停用
                        FROM   供應商資料表
                        WHERE ((編號 LIKE N'" & SQL字串(供應商資料表.地區編碼_cb.Text) & "%') " & SQL2 & " 
                              (公司地址 LIKE '%" & SQL字串(供應商資料表.地區_cb.Text) & "%' OR 店面地址 LIKE '%" & SQL字串(供應商資料表.地區_cb.Text) & "%' OR 工廠地址 LIKE '%" & SQL字串(供應商資料表.地區_cb.Text) & "%')) AND 
                              (供應商 LIKE N'%" & SQL字串(PA) & "%' OR 公司地址 LIKE N'%" & SQL字串(PA) & "%' OR 電話1 LIKE N'%" & SQL字串(PA) & "%' OR 
                               電話2 LIKE N'%" & SQL字串(PA) & "%' OR 電話3 LIKE N'%" & SQL字串(PA) & "%' OR 電話4 LIKE N'%" & SQL字串(PA) & "%' OR 店面地址 LIKE N'%" & SQL字串(PA) & "%' OR 店面電話 LIKE N'%" & SQL字串(PA) & "%' OR 
                               簡稱 LIKE N'%" & SQL字串(PA) & "%' OR 工廠地址 LIKE N'%" & SQL字串(PA) & "%' OR 聯繫人1 LIKE N'%" & SQL字串(PA) & "%' OR 聯繫人2 LIKE N'%" & SQL字串(PA) & "%' OR 電話 LIKE N'%" & SQL字串(PA) & "%' OR 
                               傳真 LIKE N'%" & SQL字串(PA) & "%' OR 備註1 LIKE N'%" & SQL字串(PA) & "%' OR 備註2 LIKE N'%" & SQL字串(PA) & "%')
                        ORDER BY   編號"

            ElseIf 供應商資料表.地區編碼_cb.Text = "9" Or 供應商資料表.地區編碼_cb.Text = "Y" Then ' 查 9 n Y
                ' Here the code prefix and the keyword test are always joined with AND, whatever
                ' the checkbox says.
                SQL1 = "SELECT 編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話 AS 手機, 傳真, POS, 備註1, 備註2, 登入日期, 結算日, 
                               KR1, KR2, KR3, PEC, 停用
                        FROM   供應商資料表
                        WHERE (編號 LIKE N'" & SQL字串(供應商資料表.地區編碼_cb.Text) & "%') AND 
                              (供應商 LIKE N'%" & SQL字串(PA) & "%' OR 公司地址 LIKE N'%" & SQL字串(PA) & "%' OR 電話1 LIKE N'%" & SQL字串(PA) & "%' OR 
                               電話2 LIKE N'%" & SQL字串(PA) & "%' OR 電話3 LIKE N'%" & SQL字串(PA) & "%' OR 電話4 LIKE N'%" & SQL字串(PA) & "%' OR 店面地址 LIKE N'%" & SQL字串(PA) & "%' OR 店面電話 LIKE N'%" & SQL字串(PA) & "%' OR 
                               簡稱 LIKE N'%" & SQL字串(PA) & "%' OR 工廠地址 LIKE N'%" & SQL字串(PA) & "%' OR 聯繫人1 LIKE N'%" & SQL字串(PA) & "%' OR 聯繫人2 LIKE N'%" & SQL字串(PA) & "%' OR 電話 LIKE N'%" & SQL字串(PA) & "%' OR 
                               傳真 LIKE N'%" & SQL字串(PA) & "%' OR 備註1 LIKE N'%" & SQL字串(PA) & "%' OR 備註2 LIKE N'%" & SQL字串(PA) & "%')
                        ORDER BY   編號"

            End If
        End If
        ' The same column list is selected in every branch, so the grid layout does not change
        ' with the filter chosen.
        CmdSet_For_DGV()

    End Sub

    ''' <summary> 供應商資料表 - 編號 - 最後一筆資料 </summary>
    Friend Sub SQL_供應商資料表_編號_最後一筆資料()
        ConnOpen()
        ' The codes are compared as text, so DESC with TOP (1) returns the highest code under the
        ' prefix: with 3001 and 3002 stored and prefix 3 it returns 3002. When no code has the
        ' prefix, no row comes back.
        SQL1 = "SELECT TOP (1) 編號 FROM 供應商資料表 WHERE (編號 LIKE N'" & SQL字串(供應商資料表.地區編碼_cb.Text) & "%') ORDER BY 編號 DESC"
        CmdSet_For_dr()
    End Sub

    ''' <summary> 供應商資料表 - 新增 </summary>
    Friend Sub SQL_供應商資料表_新增()
        ConnOpen()
        ' Only 編號 and 登入日期 receive values; text columns start empty and the numeric-like columns,
        ' 停用 included, start as '0', to be filled later by 修改.
        SQL1 = "INSERT INTO 供應商資料表 (編號, 簡稱, 供應商, 公司地址, 電話1, 電話2, 電話3, 電話4, 店面地址, 店面電話, 工廠地址, 聯繫人1, 聯繫人2, 電話, 傳真, POS, 備註1, 
                                          備註2, 登入日期, 結算日, KR1, KR2, KR3, PEC, 停用) 
                VALUES (N'" & SQL字串(PA) & "', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'" & DTP & "', N'0', N'0', N'0', N'0', N'0', N'0')"
        CmdSet_For_dr()
    End Sub

    ''' <summary> 供應商資料表 - 修改 </summary>
    Friend Sub SQL_供應商資料表_修改()
        ConnOpen()
        ' Every column is written from the form, so a blank box clears the stored value. 停用 goes
        ' in as the text of the Boolean, and the date as yyyy/MM/dd, as 新增 writes it.
        SQL1 = "UPDATE 供應商資料表 SET 簡稱 = N'" & SQL字串(供應商資料表.簡稱_tb.Text) & "', 供應商 = N'" & SQL字串(供應商資料表.供應商_tb.Text) & "', 公司地址 = N'" & SQL字串(供應商資料表.公司地址_tb.Text) & "', 
                                        電話1 = N'" & SQL字串(供應商資料表.電話1_tb.Text) & "', 電話2 = N'" & SQL字串(供應商資料表.電話2_tb.Text) & "', 電話3 = N'" & SQL字串(供應商資料表.電話3_tb.Text) & "', 
                                        電話4 = N'" & SQL字串(供應商資料表.電話4_tb.Text) & "', 店面地址 = N'" & SQL字串(供應商資料表.店面地址_tb.Text) & "', 店面電話 = N'" & SQL字串(供應商資料表.店面電話_tb.Text) & "', 
                                        工廠地址 = N'" & SQL字串(供應商資料表.工廠地址_tb.Text) & "', 聯繫人1 = N'" & SQL字串(供應商資料表.聯繫人1_tb.Text) & "', 聯繫人2 = N'" & SQL字串(供應商資料表.聯繫人2_tb.Text) & "', 
                                        電話 = N'" & SQL字串(供應商資料表.手機_tb.Text) & "', 傳真 = N'" & SQL字串(供應商資料表.傳真_tb.Text) & "', POS = N'" & SQL字串(供應商資料表.POS_tb.Text) & "', 
                                        備註1 = N'" & SQL字串(供應商資料表.備註1_tb.Text) & "', 備註2 = N'" & SQL字串(供應商資料表.備註2_tb.Text) & "', 登入日期 = N'" & Format(供應商資料表.登入日期_dtp.Value, "yyyy/MM/dd") & "', 
                                        結算日 = N'" & 供應商資料表.結算日_nud.Value & "', KR1 = N'" & 供應商資料表.KR1_nud.Value & "', KR2 = N'" & 供應商資料表.KR2_nud.Value & "', 
                                        KR3 = N'" & 供應商資料表.KR3_nud.Value & "', PEC = N'" & SQL字串(供應商資料表.PEC_cb.Text) & "', 停用 = N'" & 供應商資料表.停用_ch.Checked & "' 
                WHERE (編號 = N'" & SQL字串(供應商資料表.編號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary> 供應商資料表 - 刪除 </summary>
    Friend Sub SQL_供應商資料表_刪除()
        ConnOpen()
        ' The match on 編號 is exact, so an empty box removes only rows whose 編號 is itself empty.
        SQL1 = "DELETE 供應商資料表 WHERE (編號 = N'" & SQL字串(供應商資料表.編號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

#End Region

#Region " 採購申請單 - 找資料 "

    Friend Sub SQL_採購申請單_單據()
        ConnOpen()
        ' LIKE with no wildcard works as an equality test here; 審核人 LIKE '' keeps empty-string
        ' reviewers but not NULL ones. GROUP BY collapses the detail lines into one row per
        ' request.
        SQL1 = "SELECT 執行單號, 申請人, 申請日期 FROM 倉儲明細表 WHERE (狀態 LIKE N'採購入庫') AND (審核人 LIKE '') GROUP BY 執行單號, 申請人, 申請日期"
        CmdSet_For_DGV()
    End Sub

#End Region

#Region " 銷售控制表 - 轉採購單 "
    ''' <summary> 銷售控制表 - 轉採購單 </summary>
    Friend Sub SQL_銷售控制表_轉採購()
        ConnOpen()
        ' A sales order is listed when its 單號 starts with PA19, its 單位主管 is filled and does not
        ' start with 作廢, and it has not been marked in 轉採購 (NULL or 0). Sorting 單號 descending puts
        ' the newest numbers first.
        SQL1 = "SELECT   流水號, 單號, 開單日期, 客戶編號, 交貨日期, 含稅, 單位主管, 審核日期, 業務人員, 送貨地點, 運費
                FROM     銷售控制表
                WHERE   (單號 LIKE '" & SQL字串(PA19) & "%' AND 單位主管 NOT LIKE '作廢%') AND (單位主管 NOT LIKE '') AND (轉採購 IS NULL OR 轉採購 = 0) 
                ORDER BY 單號 DESC"
        CmdSet_For_DGV()
    End Sub

#End Region

#Region " 採購對帳單 "

    Friend Sub SQL_採購對帳單_總表()
        ConnOpen()
        ' The supplier is taken as the first 4 characters of 料號 and matched against 編號. Items
        ' whose prefix matches no supplier drop out of the INNER JOIN. Both BETWEEN ends are
        ' inclusive and are compared as yyyy/MM/dd text.
        ' The goods of the month (the query above, kept as the inner table P) joined to the supplier list and to the month's
        ' saved statement: one row per supplier with goods or with posted 外埔 remarks in the range, in the 20 columns that
        ' Set_清單1 reads. A supplier with 外埔 remarks only has an empty 編號 and 供應商. Rates, deductions, 票期 and
        ' shares left empty (no saved statement) are filled in by Set_清單1.
        SQL1 = "SELECT      ISNULL(P.編號, N'') AS 編號, ISNULL(P.供應商, N'') AS 供應商, CAST(ISNULL(P.當月貨款, 0) AS float) AS 當月貨款,
                            CAST(0 AS float) AS 稅金1, 採購對帳單.稅金比例 AS [稅金%], CAST(0 AS float) AS 稅金, CAST(0 AS float) AS 廣告1,
                            採購對帳單.廣告比例 AS [廣告%], CAST(0 AS float) AS 廣告, 採購對帳單.其他扣款, CAST(0 AS float) AS 實付金額,
                            ISNULL(供應商資料表.結算日, 0) AS 票期1, 採購對帳單.票期, 採購對帳單.公司比例 AS [公司%], 採購對帳單.個人比例 AS [個人%],
                            CAST(0 AS float) AS 公司, CAST(0 AS float) AS 個人, N'' AS 支票_公司, N'' AS 支票_私人, 供應商資料表.編號 AS 廠商編碼
                FROM        供應商資料表 LEFT OUTER JOIN
                           (SELECT      LEFT(採購控制表.料號, 4) AS 編號, 供應商資料表.簡稱 AS 供應商, SUM(採購控制表.數量 * 採購控制表.成本) AS 當月貨款
                            FROM        採購控制表 INNER JOIN
                                        供應商資料表 ON LEFT(採購控制表.料號, 4) = 供應商資料表.編號
                            WHERE      (採購控制表.預計進廠日 NOT LIKE '') AND 
                                       (採購控制表.預計進廠日 BETWEEN '" & Format(採購應付帳款.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(採購應付帳款.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                            GROUP BY    LEFT(採購控制表.料號, 4), 供應商資料表.簡稱) AS P ON P.編號 = 供應商資料表.編號 LEFT OUTER JOIN
                            採購對帳單 ON 採購對帳單.編號 = 供應商資料表.編號 AND 採購對帳單.月份 = @month
                WHERE      (P.編號 IS NOT NULL) OR (供應商資料表.簡稱 IN (SELECT 供應商 FROM 採購外埔表 WHERE (過帳日期 <> N'') AND (日期 BETWEEN @start AND @end)))
                ORDER BY    供應商資料表.編號"
        ' The SQL mixes inline dates with named parameters; clearing first keeps parameters left
        ' by an earlier command off this one.
        cmd.Parameters.Clear()
        ' The month key is the first seven characters of the yyyy/MM/dd end date, i.e. yyyy/MM,
        ' the same form 採購對帳單.月份 is matched against here and in 合計.
        cmd.Parameters.AddWithValue("@month", Strings.Left(Format(採購應付帳款.結束日期_dtp.Value, "yyyy/MM/dd"), 7))
        ' @start and @end bound the 外埔 dates in the same yyyy/MM/dd text form as the inline
        ' BETWEEN on 預計進廠日.
        cmd.Parameters.AddWithValue("@start", Format(採購應付帳款.開始日期_dtp.Value, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@end", Format(採購應付帳款.結束日期_dtp.Value, "yyyy/MM/dd"))
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_採購對帳單_明細()
        ConnOpen()
        ' Unlike the 總表 subquery, the supplier comes from 供商編號, and only approved lines (已審核 = 1)
        ' count. Every lookup is an INNER JOIN, so a line missing a material, status, custom or
        ' warehouse entry is left out.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 
                            採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 倉儲分區控制表.倉名, 採購控制表.訂製狀態, 
                            物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態, 採購控制表.備註, 採購控制表.訂製圖號, 採購控制表.數量, 
                            採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 
                            採購控制表.預計進廠日, 採購控制表.實際進廠日, ISNULL(採購控制表.過帳日期, N'') AS 過帳日期, 採購控制表.已入庫, 採購控制表.已審核
                FROM        採購控制表 INNER JOIN
                            供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 INNER JOIN
                            物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 INNER JOIN
                            倉儲狀態 ON 採購控制表.物料狀態 = 倉儲狀態.編碼 INNER JOIN
                            物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 INNER JOIN
                            倉儲分區控制表 ON 採購控制表.倉儲狀態 = 倉儲分區控制表.倉名編號
                WHERE      (採購控制表.預計進廠日 NOT LIKE '') AND 
                           (採購控制表.預計進廠日 BETWEEN '" & Format(採購應付帳款.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(採購應付帳款.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           (採購控制表.已審核 = 1)
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"
        ' Sorting by 供商編號 then 料號 groups each supplier's lines together.
        CmdSet_For_DGV()
    End Sub

#End Region

    Friend Sub SQL_採購對帳單_總表1()
        ' The same rows as 總表, in the same order: Set_清單1 overwrites them by position with the suppliers that have goods.
        SQL_採購對帳單_總表()
    End Sub
    ''' <summary>
    ''' Returns the 簡稱 for an exact 編號 match; a Nothing PA36 becomes an empty string so the
    ''' parameter always has a value.
    ''' </summary>
    Friend Sub SQL_採購對帳單_總表供應商外埔()
        ConnOpen()
        SQL1 = "SELECT 簡稱 FROM 供應商資料表 WHERE (編號 = @code)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@code", If(PA36, ""))
        CmdSet_For_dr()
        ' Clearing afterwards stops @code from riding along on a later command that does not clear
        ' first.
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購對帳單_合計()
        ConnOpen()
        ' One row per 票期 of the month's saved statement; Set_清單3 fills 公司 and 個人 from 供應商1_dgv.
        SQL1 = "SELECT 票期, CAST(0 AS float) AS 公司, CAST(0 AS float) AS 個人 FROM 採購對帳單 WHERE (月份 = @month) AND (票期 <> N'') GROUP BY 票期 ORDER BY 票期"
        cmd.Parameters.Clear()
        ' Uses the same yyyy/MM key as 總表, so the 票期 rows come from the same saved month.
        cmd.Parameters.AddWithValue("@month", Strings.Left(Format(採購應付帳款.結束日期_dtp.Value, "yyyy/MM/dd"), 7))
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_採購應付帳款_查詢公帳控制表會計科目()
        ConnOpen()
        ' Active, non-control accounts under the chosen level-2 code (as SQL_營運成本收支單申請_查詢公帳控制表會計科目).
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (LEFT(編號, 7) LIKE @code) AND (停用 = 0) AND (統制科目 = 0) ORDER BY 編號"
        cmd.Parameters.Clear()
        ' The box text has no wildcards added, so LIKE acts as an equality test on the first seven
        ' characters of 編號.
        cmd.Parameters.AddWithValue("@code", If(採購應付帳款.副會科編號_cb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購應付帳款_查詢最後一筆公帳控制表會計科目()
        ConnOpen()
        ' Grouping by 第一階 and the first four characters of 編號 gives one row per level-1 account.
        ' The clear has nothing to add; it only drops parameters left from before.
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目 WHERE (停用 = 0) GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        cmd.Parameters.Clear()
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_採購應付帳款_查詢最左邊公帳控制表會計科目()
        ConnOpen()
        ' Level-1 and level-2 entries under the chosen level-1 code; the level-1 entry itself comes first.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM 會計科目 WHERE (LEFT(編號, 4) LIKE @code) AND (層級 NOT LIKE '3') AND (停用 = 0)
                GROUP BY LEFT(編號, 7), 第二階, 層級 ORDER BY 編號"
        cmd.Parameters.Clear()
        ' A Nothing box value falls back to an empty string, which matches no four-character
        ' prefix.
        cmd.Parameters.AddWithValue("@code", If(採購應付帳款.主會科編號_cb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購控制表_過帳()
        ConnOpen()
        ' PA2 is the approval flag (0 returns the line to the purchase screen) and PA1 the posting date.
        SQL1 = "UPDATE 採購控制表 SET 已審核 = @pa2, 過帳日期 = @pa1 WHERE (資料流水號 = @pa)"
        cmd.Parameters.Clear()
        ' A missing flag is written as 0, which puts the line back among the unapproved rows read
        ' by 未出庫.
        cmd.Parameters.AddWithValue("@pa2", If(PA2, "0"))
        cmd.Parameters.AddWithValue("@pa1", If(PA1, ""))
        ' 資料流水號 is matched exactly, so one line per call is updated.
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購外埔表_過帳()
        ConnOpen()
        ' Once 過帳日期 is non-empty, the 外埔 row's 供應商 passes the 過帳日期 <> N'' test in 總表, so that
        ' supplier shows up there even without goods.
        SQL1 = "UPDATE 採購外埔表 SET 過帳日期 = @pa32 WHERE (流水號 = @pa35)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa32", If(PA32, ""))
        cmd.Parameters.AddWithValue("@pa35", If(PA35, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購對帳單_判斷是否有資料()
        ConnOpen()
        ' Used as an existence check: TOP (1) returns at most one row for the month key, and none
        ' if the month has no saved statement.
        SQL1 = "SELECT TOP (1) 月份 FROM 採購對帳單 WHERE (月份 = @pa)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購對帳單_刪除當天()
        ConnOpen()
        ' Every call to 存檔 adds a row and nothing here updates in place; re-saving a month without
        ' this delete would leave two rows per supplier, and 總表's join on 編號 and 月份 would then
        ' return that supplier twice.
        SQL1 = "DELETE FROM 採購對帳單 WHERE (月份 = @pa)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_採購對帳單_存檔()
        ConnOpen()
        SQL1 = "INSERT INTO 採購對帳單 (月份, 編號, 稅金比例, 廣告比例, 其他扣款, 票期, 公司比例, 個人比例) VALUES (@pa, @pa1, @pa2, @pa3, @pa4, @pa5, @pa6, @pa7)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        cmd.Parameters.AddWithValue("@pa1", If(PA1, ""))
        ' Val reads the leading number of the text and yields 0 for empty or non-numeric text,
        ' e.g. Val("5%") is 5 and Val("abc") is 0.
        cmd.Parameters.AddWithValue("@pa2", Val(PA2))
        cmd.Parameters.AddWithValue("@pa3", Val(PA3))
        cmd.Parameters.AddWithValue("@pa4", Val(PA4))
        ' 票期 stays text; 合計 groups on it and skips rows where it is empty.
        cmd.Parameters.AddWithValue("@pa5", If(PA5, ""))
        cmd.Parameters.AddWithValue("@pa6", Val(PA6))
        cmd.Parameters.AddWithValue("@pa7", Val(PA7))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    ''' <summary> 採購控制表 - 未核准 (已審核 not set) and not yet 入庫: PA supplier code, name or keyword, PA20 銷售單號 prefix </summary>
    Friend Sub SQL_採購控制表_一般採購_未出庫()
        ConnOpen()
        ' LEFT OUTER JOINs keep a purchase line even when a lookup row is missing; its looked-up
        ' columns then come back NULL. An empty @pa gives LIKE N'%%', which still matches through
        ' the non-null 供商編號. An empty @pa20 matches any 銷售單號 that is not NULL.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 
                            倉儲分區控制表.倉名 AS 倉名, 採購控制表.訂製狀態, 物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態 AS 狀態, 採購控制表.備註, 
                            採購控制表.訂製圖號, 採購控制表.數量, 採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 採購控制表.預計進廠日, 
                            採購控制表.實際進廠日, 採購控制表.已入庫, 採購控制表.已審核
                FROM        採購控制表 LEFT OUTER JOIN 供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 LEFT OUTER JOIN 物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 倉儲狀態 ON 
                            採購控制表.物料狀態 = 倉儲狀態.編碼 LEFT OUTER JOIN 物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN 倉儲分區控制表 ON 採購控制表.倉儲狀態 = 
                            倉儲分區控制表.倉名編號
                WHERE      ((採購控制表.已審核 IS NULL) OR (採購控制表.已審核 = 0)) AND ((採購控制表.已入庫 IS NULL) OR (採購控制表.已入庫 = 0)) AND 
                           (採購控制表.供商編號 LIKE N'%' + @pa + N'%' OR 供應商資料表.簡稱 LIKE N'%' + @pa + N'%' OR 採購控制表.料號 LIKE N'%' + @pa + N'%' OR 物料資料庫.品名 LIKE N'%' + @pa + N'%') AND 
                           (採購控制表.銷售單號 LIKE @pa20 + N'%')
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        cmd.Parameters.AddWithValue("@pa20", If(PA20, ""))
        CmdSet_For_DGV()
    End Sub
    ''' <summary> 採購控制表 - 已核准 (已審核 = 1) and not yet 入庫: PA supplier code, name or keyword, PA20 銷售單號 prefix </summary>
    Friend Sub SQL_採購控制表_一般採購_已出庫()
        ConnOpen()
        ' The only difference from the query above is 已審核 = 1, so 過帳 moves a line between the two
        ' lists by setting or clearing that flag.
        SQL1 = "SELECT      採購控制表.資料流水號, 採購控制表.銷售單號, 採購控制表.供商編號, 供應商資料表.簡稱 AS 供應商, 採購控制表.料號, 物料資料庫.品名, 採購控制表.倉儲狀態, 
                            倉儲分區控制表.倉名 AS 倉名, 採購控制表.訂製狀態, 物料訂製狀態.訂製, 採購控制表.物料狀態, 倉儲狀態.狀態 AS 狀態, 採購控制表.備註, 
                            採購控制表.訂製圖號, 採購控制表.數量, 採購控制表.成本, 採購控制表.採購總價 AS 金額, 採購控制表.申請人, 採購控制表.申請日期, 採購控制表.採購日期, 採購控制表.預計進廠日, 
                            採購控制表.實際進廠日, 採購控制表.已入庫, 採購控制表.已審核
                FROM        採購控制表 LEFT OUTER JOIN 供應商資料表 ON 採購控制表.供商編號 = 供應商資料表.編號 LEFT OUTER JOIN 物料資料庫 ON 採購控制表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 倉儲狀態 ON 
                            採購控制表.物料狀態 = 倉儲狀態.編碼 LEFT OUTER JOIN 物料訂製狀態 ON 採購控制表.訂製狀態 = 物料訂製狀態.編碼 LEFT OUTER JOIN 倉儲分區控制表 ON 採購控制表.倉儲狀態 = 
                            倉儲分區控制表.倉名編號
                WHERE      (採購控制表.已審核 = 1) AND ((採購控制表.已入庫 IS NULL) OR (採購控制表.已入庫 = 0)) AND 
                           (採購控制表.供商編號 LIKE N'%' + @pa + N'%' OR 供應商資料表.簡稱 LIKE N'%' + @pa + N'%' OR 採購控制表.料號 LIKE N'%' + @pa + N'%' OR 物料資料庫.品名 LIKE N'%' + @pa + N'%') AND 
                           (採購控制表.銷售單號 LIKE @pa20 + N'%')
                ORDER BY    採購控制表.供商編號, 採購控制表.料號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa", If(PA, ""))
        cmd.Parameters.AddWithValue("@pa20", If(PA20, ""))
        CmdSet_For_DGV()
    End Sub
End Module
