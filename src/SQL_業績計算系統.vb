''' <summary>
''' Builds the SQL text behind the sales-performance and bonus screens. Each routine opens the
''' connection with ConnOpen, writes one statement into the shared SQL1 variable, and passes it on
''' through CmdSet_For_DGV for grid queries or CmdSet_For_dr for the rest. The order ConnOpen, then
''' SQL1, then the CmdSet call matters, because every routine overwrites whatever statement SQL1
''' held before. Filter values come straight from controls on the 業績獎金彙總表, 業績單據完單設定 and 業績運費明細表
''' forms, or from the PA, PA1–PA21 values. Text pieces pass through SQL_字串 before they are spliced
''' in. The 業績主表 and 業績彙總 queries all share one completion rule: shipped (已出貨 = 1), a 未收餘額 payment
''' row with 金額 0, and a 轉業績日期 inside the chosen range.
''' </summary>
Module SQL_業績計算系統
#Region "SQL業績_總表"
    ''' <summary>
    ''' 業績主表3
    ''' </summary>
    Friend Sub SQL_業績主表3()
        ConnOpen()
        ' Totals are grouped per two-character order prefix and 獎金基礎, and each row carries that
        ' tier's ten 階級/比例 pairs. The INNER JOIN drops orders whose 獎金基礎 matches no 獎金計算 row, and
        ' a prefix whose orders use two different tiers yields two rows. The date bounds are
        ' formatted as zero-padded year/month/day text, so as text their order follows the
        ' calendar, and BETWEEN is inclusive at both bounds.
        SQL1 =
               "SELECT     LEFT(銷售控制表.單號, 2) AS 編號, QQ.姓名, SUM(銷售控制表.銷貨總額) AS 銷貨總額, SUM(銷售控制表.運費) 
                           AS 成本, SUM(銷售控制表.管銷費用) AS 管銷, SUM(銷售控制表.運費) AS 運費, SUM(銷售控制表.運費) AS [稅額(2.5%)], SUM(銷售控制表.運費) AS [稅額(發票)],
                           SUM(銷售控制表.運費) AS [其他(傭金)], SUM(銷售控制表.運費) AS [手續費(刷卡)], SUM(銷售控制表.運費) AS 毛利, 
                           SUM(銷售控制表.運費) AS 獎金, 銷售控制表.獎金基礎, 業績機算基礎.階級1, 業績機算基礎.比例1, 
                           業績機算基礎.階級2, 業績機算基礎.比例2, 業績機算基礎.階級3, 業績機算基礎.比例3, 業績機算基礎.階級4, 
                           業績機算基礎.比例4, 業績機算基礎.階級5, 業績機算基礎.比例5, 業績機算基礎.階級6, 業績機算基礎.比例6, 
                           業績機算基礎.階級7, 業績機算基礎.比例7, 業績機算基礎.階級8, 業績機算基礎.比例8, 業績機算基礎.階級9, 
                           業績機算基礎.比例9, 業績機算基礎.階級10, 業績機算基礎.比例10
                FROM       銷售控制表 INNER JOIN
                           業績機算基礎 ON 銷售控制表.獎金基礎 = 業績機算基礎.獎金計算 LEFT OUTER JOIN
                          (SELECT  舊編, 姓名
                           FROM    人事資料表) AS QQ ON LEFT(銷售控制表.單號, 2) = QQ.舊編 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                 WHERE    (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND
                          (銷售控制表.轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                       '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   LEFT(銷售控制表.單號, 2), QQ.姓名, 銷售控制表.獎金基礎, 業績機算基礎.階級1, 業績機算基礎.比例1, 
                           業績機算基礎.階級2, 業績機算基礎.比例2, 業績機算基礎.階級3, 業績機算基礎.比例3, 業績機算基礎.階級4, 
                           業績機算基礎.比例4, 業績機算基礎.階級5, 業績機算基礎.比例5, 業績機算基礎.階級6, 業績機算基礎.比例6, 
                           業績機算基礎.階級7, 業績機算基礎.比例7, 業績機算基礎.階級8, 業績機算基礎.比例8, 業績機算基礎.階級9, 
                           業績機算基礎.比例9, 業績機算基礎.階級10, 業績機算基礎.比例10
                ORDER BY   編號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 業績主表2
    ''' </summary>
    Friend Sub SQL_業績主表2()
        ConnOpen()
        ' Returns one row per order rather than per prefix, joined to 客戶資料表 for 名稱 and 地址; that
        ' INNER JOIN removes orders whose 客戶編號 matches no 舊編. 管銷費用 is a grouped column, so it
        ' appears once per order instead of being summed. Because the WHERE clause tests 銷售收款事項
        ' columns, the outer join to that table keeps only orders that actually have a 未收餘額 row.
        SQL1 =
               "SELECT     銷售控制表.單號 AS 編號, QQ.姓名, SUM(銷售控制表.運費) AS 銷貨總額, SUM(銷售控制表.運費) AS 成本, 銷售控制表.管銷費用, 
                           SUM(銷售控制表.運費) AS 運費, SUM(銷售控制表.運費) AS [稅額(2.5%)], SUM(銷售控制表.運費) AS [稅額(發票)], SUM(銷售控制表.運費) AS [其他(傭金)], 
                           SUM(銷售控制表.運費) AS [手續費(刷卡)], SUM(銷售控制表.運費) AS 毛利, SUM(銷售控制表.運費) AS 獎金, 
                           銷售控制表.獎金基礎, 客戶資料表.名稱, 客戶資料表.地址
                FROM       銷售控制表 INNER JOIN
                           客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編 LEFT OUTER JOIN
                          (SELECT  舊編, 姓名
                           FROM    人事資料表) AS QQ ON LEFT(銷售控制表.單號, 2) = QQ.舊編 LEFT OUTER JOIN
                           銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND
                          (銷售控制表.轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                         '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號, QQ.姓名, 銷售控制表.獎金基礎, 客戶資料表.名稱, 客戶資料表.地址, 管銷費用
                ORDER BY   編號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 業績主表1
    ''' </summary>
    Friend Sub SQL_業績主表1()
        ConnOpen()
        ' Totals are grouped per two-character prefix only, with no tier or customer columns.
        ' LEFT(單號, 2) matched to 人事資料表.舊編 supplies 姓名, and a prefix with no personnel row still
        ' appears with a NULL name. Here the 業務_cb filter is applied to LEFT(單號, 2), so filter
        ' text longer than two characters matches no row, while an empty box matches every prefix.
        SQL1 =
               "SELECT     LEFT(銷售控制表.單號, 2) AS 編號, QQ.姓名, SUM(銷售控制表.運費) AS 銷貨總額, SUM(銷售控制表.運費) AS 成本, SUM(銷售控制表.運費) AS 管銷, 
                           SUM(銷售控制表.運費) AS 運費, SUM(銷售控制表.運費) AS [稅額(2.5%)], SUM(銷售控制表.運費) AS [稅額(發票)], SUM(銷售控制表.運費) AS [其他(傭金)], 
                           SUM(銷售控制表.運費) AS [手續費(刷卡)], SUM(銷售控制表.運費) AS 毛利, SUM(銷售控制表.運費) AS 獎金
                FROM       銷售控制表 LEFT OUTER JOIN
                                (SELECT   舊編, 姓名
                                 FROM     人事資料表) AS QQ ON LEFT(銷售控制表.單號, 2) = QQ.舊編 LEFT OUTER JOIN
                           銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND
                          (銷售控制表.轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                       '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           LEFT(銷售控制表.單號, 2) LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   LEFT(銷售控制表.單號, 2), QQ.姓名
                ORDER BY   編號"
        CmdSet_For_DGV()
    End Sub
#End Region
#Region "SQL業績_彙總表"
    ''' <summary>
    ''' 銷售控制表_內容
    ''' </summary>
    Friend Sub SQL_業績彙總1()
        ConnOpen()
        ' Gives per-order figures for the summary. 成本 is the sum of 成本 × 數量 over detail lines
        ' whose 料號 does not start with 1001, while 銷貨總額, 運費, 稅金, 刷卡費用, 管銷費用 and 稅金另扣 come from the
        ' control row as grouped columns. An order whose detail lines all start with 1001, or that
        ' has none, is missing from the result, because the NOT LIKE test also rejects the NULLs
        ' produced by the outer join.
        SQL1 =
               "SELECT     銷售控制表.單號, 銷貨總額, SUM(銷售明細表.成本 * 銷售明細表.數量) 
                           AS 成本, 銷售控制表.運費, 銷售控制表.稅金另扣 AS [稅金2.5%], 銷售控制表.稅金, 銷售控制表.刷卡費用, 管銷費用
                FROM       銷售控制表 LEFT OUTER JOIN
                           銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND (銷售明細表.料號 NOT LIKE '1001%') AND
                          (銷售控制表.轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                       '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷貨總額, 管銷費用, 銷售控制表.稅金另扣
                ORDER BY   銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 銷售衍生運費
    ''' </summary>
    Friend Sub SQL_業績彙總2()
        ConnOpen()
        ' Sums 銷售衍生運費.支出 per order. The INNER JOIN limits the result to orders with at least one
        ' 衍生運費 row, so any other order yields no row rather than a zero.
        SQL1 =
               "SELECT     銷售控制表.單號, SUM(銷售衍生運費.支出) AS 衍生運費
                FROM       銷售控制表 INNER JOIN
                           銷售衍生運費 ON 銷售控制表.單號 = 銷售衍生運費.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND
                          (轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                            '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號
                ORDER BY   銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 銷售備註表1
    ''' </summary>
    Friend Sub SQL_業績彙總3()
        ConnOpen()
        ' Takes the net 支出 − 收入 of 銷售備註表 rows per order, for example 支出 500 and 收入 200 giving 300.
        ' It skips rows that net to zero and rows whose 備註 mentions 外車, 車資 or 運費; 業績彙總6 takes
        ' exactly those remark rows, so the two split the remarks between them. A NULL 備註 fails
        ' the NOT LIKE tests here and the LIKE tests there, so it is counted in neither.
        SQL1 =
               "SELECT     銷售控制表.單號, SUM(銷售備註表.支出 - 銷售備註表.收入) AS 其他支出
                FROM       銷售控制表 LEFT OUTER JOIN
                           銷售備註表 ON 銷售控制表.單號 = 銷售備註表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND (銷售備註表.支出 - 銷售備註表.收入 <> 0) AND 
                          (銷售備註表.備註 NOT LIKE '%外車%') AND (銷售備註表.備註 NOT LIKE '%車資%') AND (銷售備註表.備註 NOT LIKE '%運費%') AND
                          (轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                            '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號
                ORDER BY   銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 銷售明細表_外車
    ''' </summary>
    Friend Sub SQL_業績彙總4()
        ConnOpen()
        ' Totals sales and cost for detail lines whose 料號 starts with 1003. Because 成本 and 售價 are
        ' in the GROUP BY, an order gets one row per distinct price/cost pair. Lines with (成本 100,
        ' 數量 2) and (成本 150, 數量 1) give two rows, with 外車_支 200 and 150, so rows sharing a 單號 must
        ' be added together to get the order's total.
        SQL1 =
               "SELECT     銷售控制表.單號, SUM(銷售明細表.售價 * 銷售明細表.數量) AS [外車_收], SUM(銷售明細表.成本 * 銷售明細表.數量) AS [外車_支]
                FROM       銷售控制表 LEFT OUTER JOIN
                           銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND (銷售明細表.料號 LIKE '1003%')AND
                          (轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                            '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號, 銷售控制表.運費, 銷售控制表.稅金, 銷售明細表.成本, 銷售明細表.售價
                ORDER BY   銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 銷售明細表_料號1
    ''' </summary>
    Friend Sub SQL_業績彙總5()
        ConnOpen()
        ' For lines whose 料號 starts with 1001, returns the cost total minus the sales total, so
        ' the value is positive when cost exceeds price: cost 300 against price 100 gives 200.
        ' Grouping by 成本 and 售價 splits an order into several rows, the same way as in 業績彙總4.
        SQL1 =
               "SELECT     銷售控制表.單號, (SUM(銷售明細表.成本 * 銷售明細表.數量) - SUM(銷售明細表.售價 * 銷售明細表.數量)) AS [料號1_收支]
                FROM       銷售控制表 LEFT OUTER JOIN
                           銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND (銷售明細表.料號 NOT LIKE '1003%') AND (銷售明細表.料號 LIKE '1001%') AND
                          (轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                            '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號, 銷售控制表.運費, 銷售控制表.稅金, 銷售明細表.成本, 銷售明細表.售價
                ORDER BY   銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 銷售備註表2
    ''' </summary>
    Friend Sub SQL_業績彙總6()
        ConnOpen()
        ' Keeps only remark rows whose 備註 contains 外車, 車資 or 運費 and whose 支出 − 收入 is not zero, and
        ' sums them per order as 備註車資.
        SQL1 =
               "SELECT     銷售控制表.單號, SUM(銷售備註表.支出 - 銷售備註表.收入) AS 備註車資
                FROM       銷售控制表 LEFT OUTER JOIN
                           銷售備註表 ON 銷售控制表.單號 = 銷售備註表.單號 LEFT OUTER JOIN
                           銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NOT NULL OR 銷售控制表.轉業績日期 NOT LIKE '') AND (銷售備註表.支出 - 銷售備註表.收入 <> 0) AND 
                          (銷售備註表.備註 LIKE '%外車%' OR 銷售備註表.備註 LIKE '%車資%' OR 銷售備註表.備註 LIKE '%運費%') AND
                          (轉業績日期 BETWEEN '" & Format(業績獎金彙總表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                            '" & Format(業績獎金彙總表.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           銷售控制表.單號 LIKE N'" & SQL_字串(業績獎金彙總表.業務_cb.Text) & "%'
                GROUP BY   銷售控制表.單號
                ORDER BY   銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
#End Region
#Region "業績_獎金計算基礎"
    Friend Sub SQL_獎金計算基礎()
        ConnOpen()
        ' Lists every tier together with its ten 階級/比例 pairs.
        SQL1 =
"SELECT 獎金計算, 階級1, 比例1, 階級2, 比例2, 階級3, 比例3, 階級4, 比例4, 階級5, 比例5, 階級6, 比例6, 階級7, 比例7, 階級8, 比例8, 階級9, 比例9, 階級10, 比例10
                FROM   業績機算基礎"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_獎金計算基礎_刪除()
        ConnOpen()
        ' Deletes the tier named by PA. LIKE without a wildcard acts as an equality test, but a %
        ' or _ inside PA widens the match. Orders that still point at a deleted name drop out of
        ' 業績主表3's INNER JOIN.
        SQL1 =
"DELETE 業績機算基礎 WHERE 獎金計算 LIKE N'" & SQL_字串(PA) & "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_獎金計算基礎_修改()
        ConnOpen()
        ' PA1–PA10 fill 階級1–階級10 and PA11–PA20 fill 比例1–比例10, the same pairing that 獎金計算基礎_新增
        ' uses. The key 獎金計算 is only matched against PA, never changed. Every value is sent as
        ' N'…' text, so numeric columns depend on the database converting it.
        SQL1 =
"UPDATE 業績機算基礎 SET 階級1 = N'" & SQL_字串(PA1) & "', 比例1 = N'" & SQL_字串(PA11) & "', 階級2 = N'" & SQL_字串(PA2) & "', 比例2 = N'" & SQL_字串(PA12) & "', 階級3 = N'" & SQL_字串(PA3) & "', 比例3 = N'" & SQL_字串(PA13) & "', 
                                        階級4 = N'" & SQL_字串(PA4) & "', 比例4 = N'" & SQL_字串(PA14) & "', 階級5 = N'" & SQL_字串(PA5) & "', 比例5 = N'" & SQL_字串(PA15) & "', 階級6 = N'" & SQL_字串(PA6) & "', 比例6 = N'" & SQL_字串(PA16) & "', 
                                        階級7 = N'" & SQL_字串(PA7) & "', 比例7 = N'" & SQL_字串(PA17) & "', 階級8 = N'" & SQL_字串(PA8) & "', 比例8 = N'" & SQL_字串(PA18) & "', 階級9 = N'" & SQL_字串(PA9) & "', 比例9 = N'" & SQL_字串(PA19) & "', 
                                        階級10 = N'" & SQL_字串(PA10) & "', 比例10 = N'" & SQL_字串(PA20) & "' 
                WHERE 獎金計算 LIKE N'" & SQL_字串(PA) & "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_銷售控制表_獎金基礎修改()
        ConnOpen()
        ' Moves every order whose 獎金基礎 matches PA21 over to PA, so orders stay attached to a tier
        ' after its name changes; 業績主表3 joins on this column.
        SQL1 =
"UPDATE 銷售控制表 SET 獎金基礎 = N'" & SQL_字串(PA) & "' WHERE 獎金基礎 LIKE N'" & SQL_字串(PA21) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_獎金計算基礎_新增()
        ConnOpen()
        ' Inserts a new tier named PA, using the same PA1–PA10 / PA11–PA20 pairing as the update.
        SQL1 =
"INSERT INTO 業績機算基礎 (獎金計算, 階級1, 比例1, 階級2, 比例2, 階級3, 比例3, 階級4, 比例4, 階級5, 比例5, 階級6, 比例6, 階級7, 比例7, 階級8, 比例8, 階級9, 比例9, 階級10, 比例10) 
                VALUES (N'" & SQL_字串(PA) & "', N'" & SQL_字串(PA1) & "', N'" & SQL_字串(PA11) & "', N'" & SQL_字串(PA2) & "', N'" & SQL_字串(PA12) & "', N'" & SQL_字串(PA3) & "', N'" & SQL_字串(PA13) & "', N'" & SQL_字串(PA4) &
                "', N'" & SQL_字串(PA14) & "', N'" & SQL_字串(PA5) & "', N'" & SQL_字串(PA15) & "', 
                        N'" & SQL_字串(PA6) & "', N'" & SQL_字串(PA16) & "', N'" & SQL_字串(PA7) & "', N'" & SQL_字串(PA17) & "', N'" & SQL_字串(PA8) & "', N'" & SQL_字串(PA18) & "', N'" & SQL_字串(PA9) & "', N'" & SQL_字串(PA19) & "', N'" & SQL_字串(PA10) & "', N'" & SQL_字串(PA20) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_獎金計算基礎_查詢()
        ConnOpen()
        ' Returns the rows whose 獎金計算 matches PA; an empty result means the name is unused.
        SQL1 =
"SELECT 獎金計算 FROM 業績機算基礎 WHERE 獎金計算 LIKE N'" & SQL_字串(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_查詢()
        ConnOpen()
        ' Returns one row for each order whose 獎金基礎 matches PA, so any row means sales still
        ' reference that tier.
        SQL1 =
"SELECT 獎金基礎 FROM 銷售控制表 WHERE 獎金基礎 LIKE N'" & SQL_字串(PA) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_空值修正1()
        ConnOpen()
        ' Turns a NULL 獎金基礎 into an empty string, so later tests written as LIKE '' also catch
        ' orders that never had a tier.
        SQL1 =
"UPDATE 銷售控制表 SET 獎金基礎 = N'' WHERE 獎金基礎 IS NULL"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_銷售控制表_空值修正2()
        ConnOpen()
        ' Right after this runs, no order has a NULL 轉業績日期; an unconverted order holds '' instead.
        SQL1 =
"UPDATE 銷售控制表 SET 轉業績日期 = N'' WHERE 轉業績日期 IS NULL"
        CmdSet_For_dr()
    End Sub
#End Region
#Region "業績_業績運費計算"
    Friend Sub SQL_業績運費計算_查詢()
        ConnOpen()
        ' The 日期區間 key is made of the two picker Values, converted to text with the default date
        ' conversion and joined by "-". 查詢, 新增 and 修正 must build it the same way, or a saved row
        ' is not found again. A time-of-day part in either Value also becomes part of the key.
        SQL1 =
"SELECT 扣運費, 已出未收, 代運費 FROM 業績運費計算 WHERE 日期區間 LIKE N'" & 業績獎金彙總表.開始日期_dtp.Value & "-" & 業績獎金彙總表.結束日期_dtp.Value & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_業績運費計算_新增()
        ConnOpen()
        ' Stores the NUD2, NUD3 and NUD4 values as 扣運費, 已出未收 and 代運費 for the current date range.
        SQL1 =
"INSERT INTO 業績運費計算 (日期區間, 扣運費, 已出未收, 代運費) 
                VALUES (N'" & 業績獎金彙總表.開始日期_dtp.Value & "-" & 業績獎金彙總表.結束日期_dtp.Value & "', 
                        N'" & 業績獎金彙總表.NUD2.Value & "', N'" & 業績獎金彙總表.NUD3.Value & "', N'" & 業績獎金彙總表.NUD4.Value & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_業績運費計算_修正()
        ConnOpen()
        ' Overwrites the same three figures for the row whose 日期區間 matches. If no row matches,
        ' nothing changes, so a new range first needs 業績運費計算_新增.
        SQL1 =
"UPDATE 業績運費計算 SET 扣運費 = N'" & 業績獎金彙總表.NUD2.Value & "', 已出未收 = N'" & 業績獎金彙總表.NUD3.Value & "', 代運費 = N'" & 業績獎金彙總表.NUD4.Value & "' 
                WHERE 日期區間 LIKE N'" & 業績獎金彙總表.開始日期_dtp.Value & "-" & 業績獎金彙總表.結束日期_dtp.Value & "'"
        CmdSet_For_dr()
    End Sub

#End Region
#Region "業績_完單控制表"
    Friend Sub SQL_業績完單1()
        ConnOpen()
        ' Lists orders ready for completion: shipped, with a zero 未收餘額 row, and no 轉業績日期 yet,
        ' newest 交貨日期 first. 銷貨總額 and 成本 are recomputed from detail lines, excluding 料號 values
        ' that start with 1001. The 查詢單號_tb text is used as a 單號 prefix, and empty text matches
        ' all orders.
        SQL1 =
"SELECT      銷售控制表.單號, SUM(銷售明細表.售價 * 銷售明細表.數量) AS 銷貨總額, SUM(銷售明細表.成本 * 銷售明細表.數量) 
                            AS 成本, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷售控制表.轉業績日期, 銷售控制表.獎金基礎, 
                            客戶資料表.名稱, 客戶資料表.地址, 銷售控制表.開單日期, 銷售控制表.交貨日期
                FROM        銷售控制表 INNER JOIN
                            客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編 LEFT OUTER JOIN
                            銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                            銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE     (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                          (銷售控制表.轉業績日期 IS NULL OR 銷售控制表.轉業績日期 LIKE '') AND (銷售明細表.料號 NOT LIKE '1001%') AND 
                          (銷售控制表.單號 LIKE N'" & SQL_字串(業績單據完單設定.查詢單號_tb.Text) & "%')
                GROUP BY   銷售控制表.單號, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷售控制表.轉業績日期, 
                           銷售控制表.獎金基礎, 客戶資料表.名稱, 客戶資料表.地址, 銷售控制表.開單日期, 銷售控制表.交貨日期
                ORDER BY   銷售控制表.交貨日期 DESC, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_業績完單2()
        ConnOpen()
        ' Returns the same columns for orders that are already converted, newest 轉業績日期 first. Both
        ' NULL and '' are excluded here, the mirror of 業績完單1.
        SQL1 =
"SELECT      銷售控制表.單號, SUM(銷售明細表.售價 * 銷售明細表.數量) AS 銷貨總額, SUM(銷售明細表.成本 * 銷售明細表.數量) 
                            AS 成本, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷售控制表.轉業績日期, 銷售控制表.獎金基礎, 
                            客戶資料表.名稱, 客戶資料表.地址, 銷售控制表.開單日期, 銷售控制表.交貨日期
                FROM        銷售控制表 INNER JOIN
                            客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編 LEFT OUTER JOIN
                            銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                            銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE      (銷售控制表.已出貨 = 1) AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 = 0) AND 
                            銷售控制表.轉業績日期 IS NOT NULL AND 銷售控制表.轉業績日期 NOT LIKE '' AND (銷售明細表.料號 NOT LIKE '1001%') AND 
                           (銷售控制表.單號 LIKE N'" & SQL_字串(業績單據完單設定.查詢單號_tb.Text) & "%')
                GROUP BY    銷售控制表.單號, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷售控制表.轉業績日期, 
                            銷售控制表.獎金基礎, 客戶資料表.名稱, 客戶資料表.地址, 銷售控制表.開單日期, 銷售控制表.交貨日期
                ORDER BY    銷售控制表.轉業績日期 DESC, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_業績完單3()
        ConnOpen()
        ' Lists unconverted orders that are not yet ready: either the 未收餘額 row is non-zero, or the
        ' order is unshipped (已出貨 0 or NULL). AND binds tighter than OR, which is why the 單號
        ' prefix, 內容, 轉業績日期 and 料號 tests are repeated in both branches. Removing them from one
        ' branch would let that branch ignore those conditions.
        SQL1 =
"SELECT      銷售控制表.單號, SUM(銷售明細表.售價 * 銷售明細表.數量) AS 銷貨總額, SUM(銷售明細表.成本 * 銷售明細表.數量) 
                            AS 成本, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷售控制表.轉業績日期, 銷售控制表.獎金基礎, 
                            客戶資料表.名稱, 客戶資料表.地址, 銷售控制表.開單日期, 銷售控制表.交貨日期
                FROM        銷售控制表 INNER JOIN
                            客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編 LEFT OUTER JOIN
                            銷售明細表 ON 銷售控制表.單號 = 銷售明細表.單號 LEFT OUTER JOIN
                            銷售收款事項 ON 銷售控制表.單號 = 銷售收款事項.單號
                WHERE      (銷售控制表.單號 LIKE N'" & SQL_字串(業績單據完單設定.查詢單號_tb.Text) & "%') AND (銷售收款事項.內容 = N'未收餘額') AND (銷售收款事項.金額 <> 0) AND 
                           (銷售控制表.轉業績日期 IS NULL OR
                            銷售控制表.轉業績日期 LIKE '') AND (銷售明細表.料號 NOT LIKE '1001%') OR
                           (銷售控制表.單號 LIKE N'" & SQL_字串(業績單據完單設定.查詢單號_tb.Text) & "%') AND (銷售收款事項.內容 = N'未收餘額') AND 
                           (銷售控制表.轉業績日期 IS NULL OR
                            銷售控制表.轉業績日期 LIKE '') AND (銷售明細表.料號 NOT LIKE '1001%') AND (銷售控制表.已出貨 = 0 OR
                            銷售控制表.已出貨 IS NULL)
                GROUP BY    銷售控制表.單號, 銷售控制表.運費, 銷售控制表.稅金, 銷售控制表.刷卡費用, 銷售控制表.轉業績日期, 
                            銷售控制表.獎金基礎, 客戶資料表.名稱, 客戶資料表.地址, 銷售控制表.開單日期, 銷售控制表.交貨日期
                ORDER BY    銷售控制表.交貨日期 DESC, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_獎金基礎下拉()
        ConnOpen()
        ' Returns every tier name in sorted order.
        SQL1 =
"SELECT 獎金計算 FROM 業績機算基礎 ORDER BY 獎金計算"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_業績完單_修正()
        ConnOpen()
        ' Marks the order named in 業務單號_tb as converted, storing the chosen tier and the 開始日期_dtp
        ' display text as 轉業績日期. That picker's text format therefore decides how the date compares
        ' against the yyyy/MM/dd bounds used by the range queries.
        SQL1 =
"UPDATE 銷售控制表 SET 轉業績日期 = N'" & 業績單據完單設定.開始日期_dtp.Text & "', 獎金基礎 = N'" & SQL_字串(業績單據完單設定.獎金基礎_ch.Text) & "' 
                WHERE 單號 LIKE N'" & SQL_字串(業績單據完單設定.業務單號_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_業績完單_修正退回()
        ConnOpen()
        ' Reverses 業績完單_修正 by setting both fields to ''. The order then appears again among the
        ' unconverted results of 業績完單1, 業績完單3 and 業績運費2.
        SQL1 =
"UPDATE 銷售控制表 SET 轉業績日期 = N'', 獎金基礎 = N'' 
                WHERE 單號 LIKE N'" & SQL_字串(業績單據完單設定.業務單號_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

#End Region
#Region "SQL業績_運費明細表"
    ''' <summary>
    ''' 業績運費1
    ''' </summary>
    Friend Sub SQL_業績運費1()
        ConnOpen()
        ' QQ sums 銷售衍生運費.支出 per 單號 before the join, so each order gives one row however many 衍生
        ' rows it has. 銷售小計 is 銷貨總額 − 稅金 − 刷卡費用, for example 1000 − 50 − 20 = 930, and it becomes
        ' NULL if any of the three is NULL. Only orders converted within the 業績運費明細表 range are
        ' listed.
        SQL1 =
               "SELECT     銷售控制表.轉業績日期 AS 完單日期, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.運費, 銷售控制表.已付運費, 
                           銷售控制表.運費已付 AS 付清, 銷售控制表.運費已付, 客戶資料表.地址, 銷售控制表.合載 AS 備註, 運費付款, 
                           QQ.支出 AS 衍伸運費, 銷售控制表.銷貨總額 - 銷售控制表.稅金 - 銷售控制表.刷卡費用 AS 銷售小計
                FROM       銷售控制表 LEFT OUTER JOIN
                           (SELECT      單號, SUM(支出) AS 支出
                            FROM        銷售衍生運費
                            GROUP BY    單號) AS QQ ON 銷售控制表.單號 = QQ.單號 LEFT OUTER JOIN
                           客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編
                WHERE     (銷售控制表.轉業績日期 NOT LIKE '' OR 銷售控制表.轉業績日期 IS NOT NULL) AND 
                          (銷售控制表.轉業績日期 BETWEEN '" & Format(業績運費明細表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                         '" & Format(業績運費明細表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                ORDER BY   完單日期, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_業績運費2()
        ConnOpen()
        ' Lists orders not yet converted, with no date filter; the columns match 業績運費1.
        SQL1 =
               "SELECT     銷售控制表.轉業績日期 AS 完單日期, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.運費, 銷售控制表.已付運費, 
                           銷售控制表.運費已付 AS 付清, 銷售控制表.運費已付, 客戶資料表.地址, 銷售控制表.合載 AS 備註, 運費付款, 
                           QQ.支出 AS 衍伸運費, 銷售控制表.銷貨總額 - 銷售控制表.稅金 - 銷售控制表.刷卡費用 AS 銷售小計
                FROM       銷售控制表 LEFT OUTER JOIN
                          (SELECT      單號, SUM(支出) AS 支出
                           FROM        銷售衍生運費
                           GROUP BY    單號) AS QQ ON 銷售控制表.單號 = QQ.單號 LEFT OUTER JOIN
                           客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編
                WHERE     (銷售控制表.轉業績日期 LIKE '' OR 銷售控制表.轉業績日期 IS NULL)
                ORDER BY   完單日期, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_業績運費3()
        ConnOpen()
        ' Uses the same columns, but the 業績運費明細表 range is applied to 運費付款 instead of 轉業績日期.
        SQL1 =
               "SELECT     銷售控制表.轉業績日期 AS 完單日期, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.運費, 銷售控制表.已付運費, 
                           銷售控制表.運費已付 AS 付清, 銷售控制表.運費已付, 客戶資料表.地址, 銷售控制表.合載 AS 備註, 運費付款, 
                           QQ.支出 AS 衍伸運費, 銷售控制表.銷貨總額 - 銷售控制表.稅金 - 銷售控制表.刷卡費用 AS 銷售小計
                FROM       銷售控制表 LEFT OUTER JOIN
                          (SELECT      單號, SUM(支出) AS 支出
                           FROM        銷售衍生運費
                           GROUP BY    單號) AS QQ ON 銷售控制表.單號 = QQ.單號 LEFT OUTER JOIN
                           客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編
                WHERE     (銷售控制表.運費付款 NOT LIKE '' OR 銷售控制表.運費付款 IS NOT NULL) AND 
                          (銷售控制表.運費付款 BETWEEN '" & Format(業績運費明細表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND 
                                                         '" & Format(業績運費明細表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                ORDER BY   完單日期, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_業績運費4()
        ConnOpen()
        ' Lists orders that have neither a 轉業績日期 nor a 運費付款, where an empty string and NULL both
        ' count as missing.
        SQL1 =
               "SELECT     銷售控制表.轉業績日期 AS 完單日期, 銷售控制表.單號, 客戶資料表.名稱, 銷售控制表.運費, 銷售控制表.已付運費, 
                           銷售控制表.運費已付 AS 付清, 銷售控制表.運費已付, 客戶資料表.地址, 銷售控制表.合載 AS 備註, 運費付款, 
                           QQ.支出 AS 衍伸運費, 銷售控制表.銷貨總額 - 銷售控制表.稅金 - 銷售控制表.刷卡費用 AS 銷售小計
                FROM       銷售控制表 LEFT OUTER JOIN
                          (SELECT      單號, SUM(支出) AS 支出
                           FROM        銷售衍生運費
                           GROUP BY    單號) AS QQ ON 銷售控制表.單號 = QQ.單號 LEFT OUTER JOIN
                           客戶資料表 ON 銷售控制表.客戶編號 = 客戶資料表.舊編
                WHERE     (銷售控制表.轉業績日期  LIKE '' OR 銷售控制表.轉業績日期 IS  NULL) AND (銷售控制表.運費付款 LIKE '' OR 銷售控制表.運費付款 IS  NULL)  
                ORDER BY   完單日期, 銷售控制表.單號"
        CmdSet_For_DGV()
    End Sub

#End Region
#Region "業績_運費明細表_修正"
    Friend Sub SQL_業績運費_修正()
        ConnOpen()
        ' Writes PA1 to 運費已付, PA2 to 合載, PA3 to 運費付款 and PA4 to 已付運費 for the order PA. 業績運費3
        ' range-filters on 運費付款, so the text form stored there decides whether the order falls
        ' inside a range.
        SQL1 =
"UPDATE 銷售控制表 SET 運費已付 = N'" & SQL_字串(PA1) & "', 合載 = N'" & SQL_字串(PA2) & "', 運費付款 = N'" & SQL_字串(PA3) & "',  已付運費 = N'" & SQL_字串(PA4) & "'
                WHERE  單號 LIKE N'" & SQL_字串(PA) & "'"
        CmdSet_For_dr()
    End Sub
#End Region
    ''' <summary>
    ''' SQL 字串常值的單引號處理
    ''' </summary>
    Private Function SQL_字串(ByVal 值 As String) As String
        ' Doubles each single quote so the text stays inside the N'…' literal it is spliced into:
        ' ab'c becomes ab''c. % and _ are left untouched, so they still act as LIKE wildcards.
        Return Replace(值, "'", "''")
    End Function
End Module
