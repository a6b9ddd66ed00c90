' Builds and runs the SQL for the finance screens: exchange rates, the chart of accounts,
' operating-cost vouchers from request through approval, listing and reconciliation, yearly and
' monthly operating reports, payroll transfer import and export, and payables vouchers. Nearly
' every method calls ConnOpen, assigns the shared SQL1 text, and only then calls CmdSet_For_DGV or
' CmdSet_For_dr, so that order is kept throughout. Inputs are read directly from controls on other
' forms and from shared fields such as PA1 to PA36, PA, PA20, SQL2, DTP and gUserName, which
' callers must fill before the call. Older methods splice values into the SQL text through SQL字串,
' while newer ones bind values through cmd.Parameters and clear that collection first so
' parameters left on the shared cmd by an earlier statement are not carried over. A voucher has
' one 公帳控制表 row per 支付單號 holding its approval state, and its lines are in 公帳流水帳, keyed by 支付單號 and
' 項次.
Imports System.Data.SqlClient
Module SQL_財務系統管理

    ''字串值內的單引號加倍
    Private Function SQL字串(ByVal value As String) As String
        ' Every single quote is doubled so that a typed quote stays inside the SQL string literal
        ' it is pasted into. For example, a'b becomes a''b, and the server reads it back as a'b.
        ' The characters % and _ are not changed, so inside a LIKE pattern they still act as
        ' wildcards.
        Return Replace(value, "'", "''")
    End Function

#Region "匯率管理"
    ''歷史匯率清單
    Friend Sub SQL_匯率管理_歷史匯率清單()
        ConnOpen()
        ' Rows are ordered newest year first and, within a year, latest month first. The list goes
        ' to CmdSet_For_DGV, while the single-rate lookups below use CmdSet_For_dr.
        SQL1 = "SELECT 年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率 FROM 歷史匯率表 ORDER BY 年 DESC, 月 DESC"
        CmdSet_For_DGV()
    End Sub
    ''查詢指定匯率
    Friend Sub SQL_匯率管理_查詢指定匯率()
        ConnOpen()
        ' 年 and 月 are matched as prefixes: the box text followed by %. An empty box turns its
        ' condition into % and matches every non-NULL value, so with a box left blank several
        ' months can come back.
        SQL1 = "SELECT 買進匯率, 賣出匯率, 中心匯率, 美金匯率 FROM 歷史匯率表 WHERE (年 LIKE '" & SQL字串(匯率管理.年_tb.Text) & "%') AND (月 LIKE '" & SQL字串(匯率管理.月_tb.Text) & "%')"
        CmdSet_For_dr()
    End Sub
    ''修改匯率
    Friend Sub SQL_匯率管理_修改匯率()
        ConnOpen()
        ' This updates every row whose 年 and 月 start with the box text, so the prefix rule of
        ' 查詢指定匯率 applies here too, and with both boxes empty every month is overwritten. 中心匯率 is
        ' taken from 目前匯率_tb, the same box that 修改人民幣匯率 writes into 匯率表.
        SQL1 = "UPDATE 歷史匯率表 SET 買進匯率 = '" & SQL字串(匯率管理.買進匯率_tb.Text) & "', 賣出匯率 = '" & SQL字串(匯率管理.賣出匯率_tb.Text) & "', 中心匯率 = '" & SQL字串(匯率管理.目前匯率_tb.Text) & "', 
                                      美金匯率 = '" & SQL字串(匯率管理.美金匯率_tb.Text) & "'  
                WHERE (年 LIKE '" & SQL字串(匯率管理.年_tb.Text) & "%') AND (月 LIKE '" & SQL字串(匯率管理.月_tb.Text) & "%')"
        CmdSet_For_dr()
    End Sub
    ''新增匯率
    Friend Sub SQL_匯率管理_新增匯率()
        ConnOpen()
        ' The insert runs without looking for an existing row with the same 年 and 月. 查詢指定匯率, run
        ' with the same boxes, returns that row if it is already there.
        SQL1 = "INSERT INTO 歷史匯率表 (年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率) VALUES ('" & SQL字串(匯率管理.年_tb.Text) & "','" & SQL字串(匯率管理.月_tb.Text) & "',
                          '" & SQL字串(匯率管理.買進匯率_tb.Text) & "', '" & SQL字串(匯率管理.賣出匯率_tb.Text) & "', '" & SQL字串(匯率管理.目前匯率_tb.Text) & "', '" & SQL字串(匯率管理.美金匯率_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''查詢人民幣匯率
    Friend Sub SQL_匯率管理_查詢人民幣匯率()
        ConnOpen()
        ' 匯率表 holds one rate per 對應 text. This query reads the row whose 對應 is exactly 人民幣兌台幣.
        SQL1 = "SELECT 匯率 FROM 匯率表 WHERE (對應 = '人民幣兌台幣')"
        CmdSet_For_dr()
    End Sub
    ''修改人民幣匯率
    Friend Sub SQL_匯率管理_修改人民幣匯率()
        ConnOpen()
        ' The 人民幣兌台幣 rate and the 中心匯率 written by 修改匯率 or 新增匯率 both come from 目前匯率_tb. If the row
        ' is missing, nothing is updated and no row is added.
        SQL1 = "UPDATE 匯率表 SET 匯率 = '" & SQL字串(匯率管理.目前匯率_tb.Text) & "' WHERE (對應 = '人民幣兌台幣')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "會計科目管理"

    '' 會計科目管理
    ''查詢會計科目清單
    Friend Sub SQL_會計科目管理_查詢會計科目()
        ConnOpen()
        ' ComboBox2 is compared with LEFT(編號, 4) elsewhere, so it holds a four-character
        ' first-level code. Here it is used as a prefix, so every account in that group is listed
        ' in code order, and an empty box lists the whole chart.
        SQL1 = "SELECT 第一階, 第二階, 會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 顯示 FROM  會計科目 WHERE 編號 LIKE N'" & SQL字串(會計科目管理.ComboBox2.Text) & "%' ORDER BY  編號"
        CmdSet_For_DGV()
    End Sub
    ''查詢第一階編號
    Friend Sub SQL_會計科目管理_查詢第一階編號()
        ConnOpen()
        ' Codes are hierarchical by length: the first 4 characters name the first level, the first
        ' 7 the second, and up to 10 the third. Grouping on 第一階 with LEFT(編號, 4) gives one row per
        ' first-level group, so codes 1234001 and 1234001001 both yield 1234. A group whose rows
        ' disagree on 第一階 appears once for each distinct name.
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目 GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        CmdSet_For_dr()
    End Sub
    ''查詢第二階編號
    Friend Sub SQL_會計科目管理_查詢第二階編號()
        ConnOpen()
        ' This lists the 7-character second-level codes under the group in ComboBox2, limited to
        ' the 層級 chosen in ComboBox5. Neither pattern has a wildcard, so LIKE acts as an equality
        ' test unless the text itself contains % or _.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & SQL字串(會計科目管理.ComboBox2.Text) & "') AND (層級 LIKE '" & SQL字串(會計科目管理.ComboBox5.Text) & "')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        CmdSet_For_dr()
    End Sub
    ''查詢最後一筆編號
    Friend Sub SQL_會計科目管理_查詢最後一筆編號1()
        ConnOpen()
        ' Returns the highest 7-character code among level-2 accounts under the group in
        ' ComboBox2. For example, with 1234001 and 1234002 present it returns 1234002, from which
        ' the next code can be derived. When the group has no level-2 account no row comes back,
        ' and the reader has to handle that empty result.
        SQL1 = "SELECT TOP (1) LEFT(編號, 7) AS 編號 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE '" & SQL字串(會計科目管理.ComboBox2.Text) & "') AND (層級 LIKE '2') 
                                GROUP BY   LEFT(編號, 7) ORDER BY   編號 DESC"
        CmdSet_For_dr()
    End Sub
    ''查詢最後一筆編號
    Friend Sub SQL_會計科目管理_查詢最後一筆編號2()
        ConnOpen()
        ' This is 查詢最後一筆編號1 one level down. ComboBox4 holds a 7-character second-level code, and
        ' the result is the highest 10-character level-3 code beneath it, for example 1234001003
        ' when the suffixes 001 to 003 exist.
        SQL1 = "SELECT TOP (1) LEFT(編號, 10) AS 編號 FROM  會計科目 WHERE (LEFT(編號, 7) LIKE '" & SQL字串(會計科目管理.ComboBox4.Text) & "') AND (層級 LIKE '3') 
                                GROUP BY   LEFT(編號, 10) ORDER BY   編號 DESC"
        CmdSet_For_dr()
    End Sub
    ''修改會計科目資料(注意看有無修改到的欄位)
    Friend Sub SQL_會計科目管理_修改會計科目()
        ConnOpen()
        ' The row is found through TextBox16, and 編號 is not in the SET list, so a code cannot be
        ' changed here. The four check boxes are concatenated as Boolean values, which Visual
        ' Basic turns into the text True or False. SQL Server converts those strings to 1 or 0 for
        ' bit columns, and the filters 停用 = 0, 統制科目 = 0 and 顯示 = 1 used elsewhere compare against
        ' those numbers.
        SQL1 = "UPDATE 會計科目 SET 會計科目 = N'" & SQL字串(會計科目管理.TextBox8.Text) & "', 層級 = N'" & SQL字串(會計科目管理.ComboBox6.Text) & "', 
                                    英文名稱 = N'" & SQL字串(會計科目管理.英文名稱_tb.Text) & "', 統制科目 = N'" & 會計科目管理.統制科目_cb.Checked & "',   
                                    抵銷科目 = N'" & 會計科目管理.抵銷科目_cb.Checked & "', 停用 = N'" & 會計科目管理.停用_cb.Checked & "', 
                                    附註 = N'" & SQL字串(會計科目管理.TextBox18.Text) & "', 第一階 = N'" & SQL字串(會計科目管理.ComboBox1.Text) & "', 第二階 = N'" & SQL字串(會計科目管理.ComboBox3.Text) & "' , 
                                    顯示 = N'" & 會計科目管理.顯示_cb.Checked & "'
                WHERE 編號 LIKE N'" & SQL字串(會計科目管理.TextBox16.Text) & "'"
        CmdSet_For_dr()
    End Sub
    ''刪除會計科目資料
    Friend Sub SQL_會計科目管理_刪除會計科目()
        ConnOpen()
        ' This uses = rather than LIKE, so only the exact code is removed. Lines in 公帳流水帳 whose 類別
        ' still holds the code then drop out of every list that inner-joins 會計科目, such as the
        ' 查詢費用清單 queries.
        SQL1 = "DELETE FROM 會計科目 WHERE (編號 = N'" & SQL字串(會計科目管理.TextBox16.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''查詢是否已有相同編號
    Friend Sub SQL_會計科目管理_查詢會計科目編號()
        ConnOpen()
        ' This is an existence check on TextBox16: any row returned means the code is already
        ' used. Because the match uses LIKE, a code typed with % or _ can match other codes as
        ' well.
        SQL1 = "SELECT 編號 FROM 會計科目 WHERE 編號 LIKE '" & SQL字串(會計科目管理.TextBox16.Text) & "'"
        CmdSet_For_dr()
    End Sub
    ''快速修改會計科目
    Friend Sub SQL_會計科目管理_快速修改會計科目()
        ConnOpen()
        ' The columns are the same as in 修改會計科目 but are read from shared fields. PA1 is 會計科目, PA2
        ' 層級, PA3 英文名稱, PA4 to PA6 the three flags, PA7 附註, PA8 第一階, PA9 第二階 and PA10 顯示, with
        ' PA11 as the 編號 key. The flag values are written as the text they hold.
        SQL1 = "UPDATE 會計科目 SET 會計科目 = N'" & SQL字串(PA1) & "', 層級 = N'" & SQL字串(PA2) & "', 英文名稱 = N'" & SQL字串(PA3) & "', 統制科目 = N'" & SQL字串(PA4) & "', 抵銷科目 = N'" & SQL字串(PA5) & "', 停用 = N'" & SQL字串(PA6) & "', 附註 = N'" & SQL字串(PA7) & "', 第一階 = N'" & SQL字串(PA8) & "', 第二階 = N'" & SQL字串(PA9) & "' , 顯示 = N'" & SQL字串(PA10) & "'
                WHERE  編號 LIKE N'" & SQL字串(PA11) & "'"
        CmdSet_For_dr()
    End Sub
    ''新增會計科目單號,層級=1
    Friend Sub SQL_會計科目管理_新增會計科目編號1()
        ConnOpen()
        ' A level-1 account is its own group, so both 第一階 and 第二階 are filled with its own name
        ' from TextBox8.
        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示) 
                                  VALUES (N'" & SQL字串(會計科目管理.TextBox8.Text) & "', N'" & SQL字串(會計科目管理.TextBox16.Text) & "', N'" & SQL字串(會計科目管理.ComboBox6.Text) & "', N'" & SQL字串(會計科目管理.英文名稱_tb.Text) & "', N'" & 會計科目管理.統制科目_cb.Checked & "', N'" & 會計科目管理.抵銷科目_cb.Checked & "', N'" & 會計科目管理.停用_cb.Checked & "', N'" & SQL字串(會計科目管理.TextBox18.Text) & "', N'" & SQL字串(會計科目管理.TextBox8.Text) & "', N'" & SQL字串(會計科目管理.TextBox8.Text) & "', N'" & 會計科目管理.顯示_cb.Checked & "')"
        CmdSet_For_dr()
    End Sub
    ''新增會計科目單號,層級=2
    Friend Sub SQL_會計科目管理_新增會計科目編號2()
        ConnOpen()
        ' A level-2 account takes 第一階 from the group chosen in ComboBox1 and uses its own name
        ' from TextBox8 as 第二階.
        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示) 
                                  VALUES (N'" & SQL字串(會計科目管理.TextBox8.Text) & "', N'" & SQL字串(會計科目管理.TextBox16.Text) & "', N'" & SQL字串(會計科目管理.ComboBox6.Text) & "', N'" & SQL字串(會計科目管理.英文名稱_tb.Text) & "', N'" & 會計科目管理.統制科目_cb.Checked & "', N'" & 會計科目管理.抵銷科目_cb.Checked & "', N'" & 會計科目管理.停用_cb.Checked & "', N'" & SQL字串(會計科目管理.TextBox18.Text) & "', N'" & SQL字串(會計科目管理.ComboBox1.Text) & "', N'" & SQL字串(會計科目管理.TextBox8.Text) & "', N'" & 會計科目管理.顯示_cb.Checked & "')"
        CmdSet_For_dr()
    End Sub
    ''新增會計科目單號,層級=3
    Friend Sub SQL_會計科目管理_新增會計科目編號3()
        ConnOpen()
        ' A level-3 account copies both ancestor names from ComboBox1 and ComboBox3, and only 會計科目
        ' holds its own name. The code in TextBox16 has to begin with its parents' 4 and 7
        ' characters, because every grouping query and every report total depends on LEFT(編號, 4)
        ' and LEFT(編號, 7).
        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示) 
                                  VALUES (N'" & SQL字串(會計科目管理.TextBox8.Text) & "', N'" & SQL字串(會計科目管理.TextBox16.Text) & "', N'" & SQL字串(會計科目管理.ComboBox6.Text) & "', N'" & SQL字串(會計科目管理.英文名稱_tb.Text) & "', N'" & 會計科目管理.統制科目_cb.Checked & "', N'" & 會計科目管理.抵銷科目_cb.Checked & "', N'" & 會計科目管理.停用_cb.Checked & "', N'" & SQL字串(會計科目管理.TextBox18.Text) & "', N'" & SQL字串(會計科目管理.ComboBox1.Text) & "', N'" & SQL字串(會計科目管理.ComboBox3.Text) & "', N'" & 會計科目管理.顯示_cb.Checked & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "營運成本收支單申請"

    ''查詢公帳控制表
    Friend Sub SQL_營運成本收支單申請_審核人1()
        ' The three 審核人 methods only store a WHERE clause in PA20 for 查詢公帳控制表, so one of them must
        ' run before that query. LIKE '' matches only the empty string, which is the value a new
        ' voucher gets from 新增一筆公帳控制表, so this filter selects vouchers that are not yet approved.
        PA20 = "WHERE (審核人 LIKE '') "
    End Sub
    Friend Sub SQL_營運成本收支單申請_審核人2()
        ' This selects voided vouchers. The void step in the approval region writes 審核人 as 作廢-
        ' followed by the user name, and this prefix matches that text.
        PA20 = "WHERE (審核人 LIKE '作廢%') "
    End Sub
    Friend Sub SQL_營運成本收支單申請_審核人3()
        ' This selects vouchers whose 審核人 is neither empty nor voided. A NULL 審核人 fails all three
        ' filters, because both LIKE and NOT LIKE give unknown on NULL.
        PA20 = "WHERE (審核人 NOT LIKE '作廢%') AND (審核人 NOT LIKE '') "
    End Sub
    ''查詢公帳控制表
    Friend Sub SQL_營運成本收支單申請_查詢公帳控制表()
        ConnOpen()
        ' PA20 is pasted in as raw SQL, so it must hold a full WHERE clause or be empty. The
        ' trailing space in each stored clause keeps it apart from ORDER BY.
        SQL1 = "SELECT 支付單號 AS 收支單號, 申請日期, 審核日期, 申請人 FROM 公帳控制表 " & PA20 & " ORDER BY 申請日期 DESC"
        CmdSet_For_DGV()
    End Sub
    ''查詢費用清單
    Friend Sub SQL_營運成本收支單申請_查詢費用清單()
        ConnOpen()
        ' The lines of one voucher are joined to their account names. Several columns are shown
        ' under other names: 收入 as 現金, 支票數 as 支票, 備註 as 票期 and 銀行 as 幣別. The INNER JOIN hides any
        ' line whose 類別 has no matching 編號. The voucher number is matched without a wildcard, so
        ' it must be typed in full.
        SQL1 = "SELECT      公帳流水帳.支付單號, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            公帳流水帳.零用金, 公帳流水帳.支票數 AS 支票, Cast(公帳流水帳.收入 AS money) AS 現金, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE       (公帳流水帳.支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "')
                ORDER BY    公帳流水帳.項次"
        CmdSet_For_DGV()
    End Sub
    ''查詢公帳控制表會計科目
    Friend Sub SQL_營運成本收支單申請_查詢公帳控制表會計科目()
        ConnOpen()
        ' These are the accounts that can be picked for a voucher line: those under the
        ' second-level code in ComboBox4 that are neither disabled nor control accounts.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (LEFT(編號, 7) LIKE N'" & SQL字串(營運成本收支單申請.ComboBox4.Text) & "') AND (停用 = 0) AND (統制科目 = 0) ORDER BY 編號"
        CmdSet_For_dr()
    End Sub
    ''查詢最後一筆公帳控制表會計科目
    Friend Sub SQL_營運成本收支單申請_查詢最後一筆公帳控制表會計科目()
        ConnOpen()
        ' Despite its name, this returns one row per first-level group as 查詢第一階編號 does, but counts
        ' only accounts that are not disabled.
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  WHERE (停用 = 0) GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        CmdSet_For_dr()
    End Sub
    ''查詢最左邊公帳控制表會計科目
    Friend Sub SQL_營運成本收支單申請_查詢最左邊公帳控制表會計科目()
        ConnOpen()
        ' Returns the second-level codes under the group in ComboBox2, leaving out level-3 rows
        ' and disabled accounts. Grouping by LEFT(編號, 7) gives one row per branch.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & SQL字串(營運成本收支單申請.ComboBox2.Text) & "') AND (層級 NOT LIKE '3') AND (停用 = 0)
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        CmdSet_For_dr()
    End Sub
    ''查詢匯率
    Friend Sub SQL_營運成本收支單申請_查詢匯率()
        ConnOpen()
        ' This fetches the rates for the month of the request date. Format with yyyyMMdd gives
        ' eight digits, so Left 4 is the year and Mid from position 5 for 2 characters is the
        ' zero-padded month, for example 03 for March. Both are used as prefixes against 年 and 月.
        ' The values come from the date picker rather than typed text, so they do not go through
        ' SQL字串.
        SQL1 = "SELECT 中心匯率, 美金匯率 FROM 歷史匯率表 
                WHERE (年 LIKE '" & Left(Format(營運成本收支單申請.申請日期_dtp.Value, "yyyyMMdd"), 4) & "%') AND (月 LIKE '" & Mid(Format(營運成本收支單申請.申請日期_dtp.Value, "yyyyMMdd"), 5, 2) & "%')"
        CmdSet_For_dr()
    End Sub
    ''營運成本會計科目查詢
    Friend Sub SQL_營運成本收支單申請_營運成本會計科目查詢()
        ConnOpen()
        ' The keyword is wrapped in % on both sides, so any selectable account whose name contains
        ' it is returned. An empty box returns every selectable account.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (會計科目 LIKE N'%" & SQL字串(營運成本收支單申請.關鍵字查詢會計科目_tb.Text) & "%') AND (停用 = 0) AND (統制科目 = 0) ORDER BY 編號"
        CmdSet_For_dr()
    End Sub
    '' 收支單編輯存檔
    Friend Sub SQL_會計科目管理_修改收支單申請表()
        ConnOpen()
        ' Saves one edited line. PA1 is 明細, PA2 支出, PA3 備註, PA4 類別, PA5 收入, PA6 零用金, PA7 支票數 and
        ' PA8 匯率. PA9 is the 項次 of the line within the voucher shown in 營運成本收支單號_tb. Amounts are
        ' sent as string literals.
        SQL1 = "UPDATE 公帳流水帳 SET  明細 = N'" & SQL字串(PA1) & "', 支出 = N'" & SQL字串(PA2) & "', 
                       備註 = N'" & SQL字串(PA3) & "' , 類別 = N'" & SQL字串(PA4) & "', 收入 = N'" & SQL字串(PA5) & "',
                       零用金 = N'" & SQL字串(PA6) & "', 支票數 = N'" & SQL字串(PA7) & "', 匯率 = N'" & SQL字串(PA8) & "'
                WHERE  (支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "' AND 項次 LIKE '" & SQL字串(PA9) & "')"
        CmdSet_For_dr()
    End Sub
    ''查詢收支單公帳流水號
    Friend Sub SQL_營運成本收支單申請_查詢收支單公帳流水號()
        ConnOpen()
        ' Returns a row only when the 流水號 in PA19 is already present in 公帳流水帳, so an empty result
        ' means the number is not yet in use.
        SQL1 = "SELECT 流水號 FROM 公帳流水帳 WHERE (流水號 ='" & SQL字串(PA19) & "')"
        CmdSet_For_dr()
    End Sub
    ''查詢第一筆公帳支付單號
    Friend Sub SQL_營運成本收支單申請_查詢第一筆公帳支付單號()
        ConnOpen()
        ' Returns a row when a header already exists for the voucher number in the box, which
        ' shows whether 新增一筆公帳控制表 still has to run.
        SQL1 = "SELECT TOP (1)  支付單號 FROM 公帳控制表 WHERE ( 支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''新增公帳控制表
    Friend Sub SQL_營運成本收支單申請_新增一筆公帳控制表()
        ConnOpen()
        ' Creates the voucher header with the current user as 申請人 and DTP as 申請日期. Every approval
        ' and cashier field is set to the empty string, which places the new voucher in the list
        ' selected by 審核人1. DTP is pasted without SQL字串, so it must be date text that contains no
        ' quote.
        SQL1 = "INSERT INTO 公帳控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 會計, 作帳日期, 出納, 出納日期, 備註, 公司編號) VALUES (N'" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "', N'" & SQL字串(gUserName) & "', N'" & DTP & "', N'', N'', N'', N'', N'', N'', N'', N'示範企業')"
        CmdSet_For_dr()
    End Sub
    ''開立零用金支付單
    Friend Sub SQL_會計科目管理_開立零用金支付單()
        ConnOpen()
        ' Writes a complete line in one step. PA19 is 流水號, PA21 銀行 (the currency), PA22 類別, PA23
        ' 收入, PA24 支出, PA25 明細, PA26 項次, PA27 零用金, PA28 支票數, PA29 匯率 and PA30 備註. 會計 is set to 1
        ' and the five settlement flags to 0, and DTP fills both 日期 and 出納日期. The statement is run
        ' through CmdSet_For_DGV.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註) 
                    VALUES (N'" & SQL字串(PA19) & "', N'" & SQL字串(PA21) & "', N'" & DTP & "', N'" & SQL字串(PA22) & "', N'" & SQL字串(PA23) & "', N'" & SQL字串(PA24) & "', N'" & SQL字串(PA25) & "', 
                            N'" & SQL字串(gUserName) & "', N'" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "', N'" & SQL字串(PA26) & "', '1', '0', '0', '0', '0', '0', '" & DTP & "', N'" & SQL字串(PA27) & "', 
                            N'" & SQL字串(PA28) & "', N'" & SQL字串(PA29) & "', N'" & SQL字串(PA30) & "')"
        CmdSet_For_DGV()
    End Sub
    ''刪除公帳控制表
    Friend Sub SQL_營運成本收支單申請_刪除公帳控制表()
        ConnOpen()
        ' Removes only the header. The voucher's lines remain until 刪除公帳流水帳 is also called, and
        ' the two deletes run as separate statements.
        SQL1 = "DELETE FROM 公帳控制表 WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''刪除公帳流水帳
    Friend Sub SQL_營運成本收支單申請_刪除公帳流水帳()
        ConnOpen()
        ' Removes every line of the voucher. Together with 刪除公帳控制表, this clears the voucher
        ' completely.
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''刪除公帳流水帳支付單號
    Friend Sub SQL_營運成本收支單申請_刪除公帳流水帳支付單號()
        ConnOpen()
        ' Deletes the single line whose 項次 is in 選擇項次_tb. Later lines keep their numbers, so a gap
        ' remains unless they are renumbered through 修改公帳流水帳支付單號.
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "' AND 項次 LIKE '" & SQL字串(營運成本收支單申請.選擇項次_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''修改公帳流水帳支付單號
    Friend Sub SQL_營運成本收支單申請_修改公帳流水帳支付單號()
        ConnOpen()
        ' Moves one line from 項次 PA17 to PA18 within the voucher. Nothing here checks whether PA18
        ' is already taken, so the caller must choose a free number. After deleting item 2, moving
        ' in ascending order (3 to 2, then 4 to 3) never meets an occupied number.
        SQL1 = "UPDATE 公帳流水帳 SET 項次 = N'" & SQL字串(PA18) & "' WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "' AND 項次 LIKE '" & SQL字串(PA17) & "')"
        CmdSet_For_dr()
    End Sub
    ''查詢公帳最後一筆項次
    Friend Sub SQL_營運成本收支單申請_查詢最後一筆公帳支付單號()
        ConnOpen()
        ' Returns the highest 項次 of the voucher, which is used for numbering the next line. No row
        ' comes back while the voucher has no lines.
        SQL1 = "SELECT TOP(1) 項次 FROM 公帳流水帳 WHERE 支付單號 LIKE '" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "' ORDER BY 項次 DESC"
        CmdSet_For_dr()
    End Sub
    ''新增公帳流水帳資料
    Friend Sub SQL_營運成本收支單申請_新增公帳流水帳資料()
        ConnOpen()
        ' Adds an empty line using the 項次 in PA15, the currency from 幣別_cb, the account from
        ' ComboBox6 and the rate from PA16. All amounts and flags start at 0, and 明細 and 備註 are
        ' empty. 修改收支單申請表 later fills the line using the same 項次 as its key.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註) VALUES (N'" & SQL字串(PA19) & "', N'" & SQL字串(營運成本收支單申請.幣別_cb.Text) & "', N'" & DTP & "', N'" & SQL字串(營運成本收支單申請.ComboBox6.Text) & "', N'0', N'0', N'', N'" & SQL字串(gUserName) & "', N'" & SQL字串(營運成本收支單申請.營運成本收支單號_tb.Text) & "', N'" & SQL字串(PA15) & "', N'0', N'0', N'0', N'0', N'0', N'0', N'" & DTP & "', N'0', N'0', N'" & SQL字串(PA16) & "', N'')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "營運成本收支單審核"
    ''' <summary>
    ''' These are the same filters as in the request region but stored in PA, for 查詢收支單審核. This
    ''' region has no approved-only filter.
    ''' </summary>
    Friend Sub SQL_營運成本收支單審核_審核人1()
        PA = "WHERE (審核人 LIKE '') "
    End Sub
    Friend Sub SQL_營運成本收支單審核_審核人2()
        PA = "WHERE (審核人 LIKE '作廢%') "
    End Sub
    Friend Sub SQL_營運成本收支單審核_審核人3()
        ' Although it is named like the filter setters above, this method voids the voucher. 審核人
        ' becomes 作廢- plus the user name, which the 作廢% filters then match, and 審核日期 is set to
        ' DTP. PA is read here as the note stored in 備註. It is the same field the filters are kept
        ' in, so whichever value was assigned to PA last is what this method or 查詢收支單審核 uses.
        ConnOpen()
        SQL1 = "UPDATE 公帳控制表 SET 審核人 = N'作廢-" & SQL字串(gUserName) & "', 審核日期 = N'" & DTP & "', 備註 = N'" & SQL字串(PA) & "' WHERE (支付單號 = N'" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub

    ''查詢收支單審核
    Friend Sub SQL_營運成本收支單審核_查詢收支單審核()
        ConnOpen()
        ' Lists vouchers according to the clause in PA, with the highest 支付單號 first. PA must hold
        ' a full WHERE clause ending in a space, or be empty.
        SQL1 = "SELECT 支付單號 AS 收支單號, 申請日期, 審核日期, 申請人 FROM 公帳控制表 " & PA & " ORDER BY 支付單號 DESC"
        CmdSet_For_DGV()
    End Sub
    ''查詢費用清單
    Friend Sub SQL_營運成本收支單審核_查詢費用清單()
        ConnOpen()
        ' This is the same line list as in the request region, except that 零用金 and 支票數 are also
        ' cast to money here.
        SQL1 = "SELECT      公帳流水帳.支付單號, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            Cast(公帳流水帳.零用金 AS money) AS 零用金, Cast(公帳流水帳.支票數 AS money) AS 支票, Cast(公帳流水帳.收入 AS money) AS 現金, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳流水帳.支付單號 LIKE '" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "')
                ORDER BY    公帳流水帳.項次"
        CmdSet_For_DGV()
    End Sub
    ''查詢圖片流水號
    Friend Sub SQL_營運成本收支單審核_查詢圖片流水號()
        ConnOpen()
        ' Lists every stored signature image by number and holder name, newest number first. The
        ' image itself is fetched one at a time by 查詢簽名檔圖片.
        SQL1 = "SELECT 圖片流水號 AS 圖檔編碼, 簽名檔人名 FROM YD主管簽名檔管理 ORDER BY 圖片流水號 DESC"
        CmdSet_For_DGV()
    End Sub
    ''查詢簽名檔圖片
    Friend Sub SQL_營運成本收支單審核_查詢簽名檔圖片()
        ConnOpen()
        ' Reads the image for the number in 圖片編碼_tb. Without a wildcard, LIKE makes this an exact
        ' match on the typed text.
        SQL1 = "SELECT 簽名檔圖片 FROM YD主管簽名檔管理 WHERE 圖片流水號 LIKE '" & SQL字串(營運成本收支單審核.圖片編碼_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
    ''查詢簽名編碼
    Friend Sub SQL_營運成本收支單審核_查詢簽名編碼()
        ConnOpen()
        ' Looks for any voucher that already carries the code typed in 驗證碼_tb. A returned row
        ' means the code is already in use.
        SQL1 = "SELECT 簽名編碼 FROM 公帳控制表 WHERE 簽名編碼 LIKE '" & SQL字串(營運成本收支單審核.驗證碼_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
    ''修改公帳控制表
    Friend Sub SQL_營運成本收支單審核_修改公帳控制表()
        ConnOpen()
        ' Marks the voucher approved. The user becomes both 審核人 and 出納, DTP goes into both date
        ' fields, and the chosen image number and code are stored alongside. The lines are updated
        ' separately by 修改公帳流水帳, so one approval takes both calls.
        SQL1 = "UPDATE 公帳控制表 SET 審核人 = N'" & SQL字串(gUserName) & "', 審核日期 = N'" & DTP & "', 核准圖檔 = N'" & SQL字串(營運成本收支單審核.圖片編碼_tb.Text) & "', 簽名編碼 = N'" & SQL字串(營運成本收支單審核.驗證碼_tb.Text) & "', 出納 = '" & SQL字串(gUserName) & "', 出納日期 = N'" & DTP & "'
                WHERE (支付單號 = N'" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''修改公帳流水帳
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳()
        ConnOpen()
        ' Sets 出納 to 1 and 出納日期 to DTP on every line of the voucher at once. The reconciliation
        ' list shows 出納 as 點交.
        SQL1 = "UPDATE 公帳流水帳 SET 出納 = '1', 出納日期 = N'" & DTP & "'
                WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    ''修改公帳流水帳備用金
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳備用金()
        ConnOpen()
        ' Sets the flag on one line, with PA1 as its 項次. The reconciliation list shows 備用金 as
        ' 零用金點交.
        SQL1 = "UPDATE 公帳流水帳 SET  備用金 = N'1' WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "' AND 項次 LIKE '" & SQL字串(PA1) & "')"
        CmdSet_For_dr()
    End Sub
    ''修改公帳流水帳現金
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳現金()
        ConnOpen()
        ' Sets the 現金點交 flag on one line, again using PA1 as the 項次.
        SQL1 = "UPDATE 公帳流水帳 SET  現金 = N'1' WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "' AND 項次 LIKE '" & SQL字串(PA1) & "')"
        CmdSet_For_dr()
    End Sub
    ''把支出欄變設定變成1
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳支出()
        ConnOpen()
        ' The column set here is 公帳, which the reconciliation list shows as 支出點交. The 支出 amount
        ' column itself is not changed.
        SQL1 = "UPDATE 公帳流水帳 SET  公帳 = N'1' WHERE (支付單號 LIKE '" & SQL字串(營運成本收支單審核.營運成本收支單號_tb.Text) & "' AND 項次 LIKE '" & SQL字串(PA1) & "')"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "營運成本收支單一覽表"
    ''查詢清單
    Friend Sub SQL_營運成本收支單一覽表_查詢清單()
        ConnOpen()
        ' Lists approved vouchers only, within a range of 審核日期. Both range ends are formatted as
        ' yyyy/MM/dd text. Because the fields are fixed-width and zero-padded, text order equals
        ' date order, so BETWEEN includes both end days.
        SQL1 = "SELECT 支付單號 AS 收支單號, 申請人, 申請日期, 審核人, 審核日期, 核准圖檔,  簽名編碼 FROM 公帳控制表 
                WHERE (審核人 NOT LIKE '') AND (審核人 NOT LIKE '作廢%') AND 
                審核日期 BETWEEN '" & Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "'
                ORDER BY 審核日期 DESC"
        CmdSet_For_DGV()
    End Sub
    ''查詢第二份清單
    Friend Sub SQL_營運成本收支單一覽表_查詢清單2()
        ConnOpen()
        ' Produces totals per month, account, currency and rate. LEFT(審核日期, 7) turns yyyy/MM/dd
        ' into yyyy/MM, so all days of a month fall into one group. Although the joins are RIGHT
        ' OUTER, the WHERE on 公帳控制表.審核日期 drops rows without a header. SQL2 is pasted after the
        ' closing bracket and must be empty or begin with AND. Because 匯率 is a grouping column, a
        ' month with two rates for one currency gives two rows.
        SQL1 = "SELECT      LEFT(公帳控制表.審核日期, 7) AS 日期, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 
                            會計科目.會計科目 AS 子細項, SUM(公帳流水帳.零用金) AS 零用金, SUM(公帳流水帳.支票數) 
                            AS 支票, SUM(Cast(公帳流水帳.收入 AS money)) AS 現金, SUM(Cast(公帳流水帳.支出 AS money)) AS 支出, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.匯率
                FROM        公帳控制表 RIGHT OUTER JOIN
                            公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號 RIGHT OUTER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳控制表.審核日期 BETWEEN '" & Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "')" & SQL2 & "
                GROUP BY    會計科目.第一階, 會計科目.第二階, 會計科目.會計科目, LEFT(會計科目.編號, 7), 
                            LEFT(公帳控制表.審核日期, 7), 公帳流水帳.銀行, 公帳流水帳.匯率
                ORDER BY    幣別, LEFT(公帳控制表.審核日期, 7), LEFT(會計科目.編號, 7)"
        CmdSet_For_DGV()
    End Sub
    ''查詢費用清單
    Friend Sub SQL_營運成本收支單一覽表_查詢費用清單()
        ConnOpen()
        ' Lists the lines of the voucher in 收支單號_tb. SQL2 is appended in the same way as in 查詢清單2,
        ' so any condition it holds applies here too.
        SQL1 = "SELECT      公帳流水帳.支付單號, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途, 
                            Cast(公帳流水帳.零用金 AS money) AS 零用金, Cast(公帳流水帳.支票數 AS money) AS 支票, Cast(公帳流水帳.收入 AS money) AS 現金, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.類別, 公帳流水帳.流水號
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳流水帳.支付單號 LIKE '" & SQL字串(財務_收支單一覽表.收支單號_tb.Text) & "')" & SQL2 & "
                ORDER BY    公帳流水帳.項次"
        CmdSet_For_DGV()
    End Sub
    ''查詢簽名檔圖片
    Friend Sub SQL_營運成本收支單一覽表_查詢簽名檔圖片()
        ConnOpen()
        ' This is the same lookup as in the approval region, but it reads the number from 圖片編碼_tb
        ' on the list form.
        SQL1 = "SELECT 簽名檔圖片 FROM YD主管簽名檔管理 WHERE 圖片流水號 LIKE '" & SQL字串(財務_收支單一覽表.圖片編碼_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
#End Region

#Region "營運成本收支單對帳表"
    ''查詢最後一筆清單
    Friend Sub SQL_營運成本收支單對帳表_查詢最後一筆清單()
        ConnOpen()
        ' Produces one row per voucher line for reconciliation. The INNER JOIN drops lines that
        ' have no matching account. The FULL OUTER JOIN would add header-only rows, but the WHERE
        ' on 審核人 removes every row without a header, so only lines of approved vouchers remain.
        ' PA20, PA19 and PA18 are appended in that order, and each must be empty or a condition
        ' starting with AND. PA19 also holds a 流水號 in other methods, so these fields must be set
        ' right before this call.
        SQL1 = "SELECT      公帳控制表.支付單號 AS 收支單號, 公帳控制表.申請人, 公帳控制表.申請日期, 公帳控制表.審核人, 
                            公帳控制表.審核日期, 公帳流水帳.項次, 會計科目.會計科目, 公帳流水帳.明細 AS 用途與內容, 
                            公帳流水帳.零用金, 公帳流水帳.支票數 AS 支票, Cast(公帳流水帳.收入 AS money) AS 現金, 
                            Cast(公帳流水帳.支出 AS money) AS 支出, 公帳流水帳.備註 AS 票期, 公帳流水帳.會計, 公帳流水帳.日期 AS 作帳日期, 
                            公帳流水帳.出納 AS 點交, 公帳流水帳.出納日期 AS 點交日期, 公帳流水帳.備用金 AS 零用金點交, 
                            公帳流水帳.支票 AS 支票兌現, 公帳流水帳.現金 AS 現金點交, 公帳流水帳.公帳 AS 支出點交, 公帳流水帳.匯率, 公帳流水帳.銀行 AS 幣別
                FROM        公帳流水帳 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號 FULL OUTER JOIN
                            公帳控制表 ON 公帳流水帳.支付單號 = 公帳控制表.支付單號
                WHERE      (公帳控制表.審核人 NOT LIKE '') AND 
                           (公帳控制表.審核人 NOT LIKE '作廢%') " & PA20 & PA19 & PA18 & " 
                ORDER BY    收支單號 DESC, 公帳流水帳.項次"
        CmdSet_For_DGV()
    End Sub
    ''查詢最後一筆年份清單
    Friend Sub SQL_營運成本收支單對帳表_查詢最後一筆年份清單()
        ConnOpen()
        ' Reads the years from the 年份清單 table, newest first. 營運報表_年份查詢 runs the same query.
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"
        CmdSet_For_dr()
    End Sub

    ''修改全部會計成0
    Friend Sub SQL_營運成本收支單對帳表_修改會計()
        ConnOpen()
        ' Each 修改 method in this block replaces NULL in one column of every line, with 0 for the
        ' flags and an empty string for the two date columns. Rows that already hold a value are
        ' not touched, so running a method again changes nothing. Afterwards, comparing a flag
        ' with 0 or 1 no longer runs into NULL.
        SQL1 = "UPDATE 公帳流水帳 SET 會計 = N'0' WHERE (會計 IS NULL)"
        CmdSet_For_dr()
    End Sub
    ''修改全部出納成0
    Friend Sub SQL_營運成本收支單對帳表_修改出納()
        ConnOpen()
        ' 出納 is the column that the reconciliation list shows as 點交.
        SQL1 = "UPDATE 公帳流水帳 SET 出納 = N'0' WHERE (出納 IS NULL)"
        CmdSet_For_dr()
    End Sub
    ''修改全部現金成0
    Friend Sub SQL_營運成本收支單對帳表_修改現金()
        ConnOpen()
        ' 現金 is the column shown as 現金點交 in the reconciliation list.
        SQL1 = "UPDATE 公帳流水帳 SET 現金 = N'0' WHERE (現金 IS NULL)"
        CmdSet_For_dr()
    End Sub
    ''修改全部備用金成0
    Friend Sub SQL_營運成本收支單對帳表_修改備用金()
        ConnOpen()
        ' 備用金 is the column shown as 零用金點交.
        SQL1 = "UPDATE 公帳流水帳 SET 備用金 = N'0' WHERE (備用金 IS NULL)"
        CmdSet_For_dr()
    End Sub
    ''修改全部公帳成0
    Friend Sub SQL_營運成本收支單對帳表_修改公帳()
        ConnOpen()
        ' 公帳 is the column shown as 支出點交.
        SQL1 = "UPDATE 公帳流水帳 SET 公帳 = N'0' WHERE (公帳 IS NULL)"
        CmdSet_For_dr()
    End Sub
    ''修改全部支票成0
    Friend Sub SQL_營運成本收支單對帳表_修改支票()
        ConnOpen()
        ' 支票 is the column shown as 支票兌現, which is separate from the 支票數 amount.
        SQL1 = "UPDATE 公帳流水帳 SET 支票 = N'0' WHERE (支票 IS NULL)"
        CmdSet_For_dr()
    End Sub
    '' 修改日期
    Friend Sub SQL_營運成本收支單對帳表_修改日期()
        ConnOpen()
        ' The two date columns receive an empty string instead of 0.
        SQL1 = "UPDATE 公帳流水帳 SET 日期 = N'' WHERE (日期 IS NULL)"
        CmdSet_For_dr()
    End Sub
    '' 修改出納日期
    Friend Sub SQL_營運成本收支單對帳表_修改出納日期()
        ConnOpen()
        SQL1 = "UPDATE 公帳流水帳 SET 出納日期 = N'' WHERE (出納日期 IS NULL)"
        CmdSet_For_dr()
    End Sub

#Region "對帳表1"
    ''修改對帳記錄存檔
    Friend Sub SQL_營運成本收支單對帳表_修改對帳記錄存檔()
        ConnOpen()
        ' Saves the four settlement flags of one line as set in the reconciliation grid: PA15 is
        ' 現金, PA14 備用金, PA13 公帳 and PA12 支票. The line is found by 支付單號 in PA11 and 項次 in PA10.
        ' This UPDATE is run through CmdSet_For_DGV.
        SQL1 = "UPDATE 公帳流水帳 SET 現金 = '" & SQL字串(PA15) & "', 備用金 = '" & SQL字串(PA14) & "', 
                                      公帳 = '" & SQL字串(PA13) & "', 支票 = '" & SQL字串(PA12) & "' 
                WHERE  支付單號   LIKE       '" & SQL字串(PA11) & "' AND 項次 Like '" & SQL字串(PA10) & "'"
        CmdSet_For_DGV()
    End Sub

#End Region

#End Region

#Region "營運報表"
    ''查詢年份
    Friend Sub SQL_營運報表_年份查詢()
        ConnOpen()
        ' This is the same year list as the reconciliation screen uses.
        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"
        CmdSet_For_dr()
    End Sub
    ''查詢清單
    Friend Sub SQL_營運報表_查詢清單()
        ConnOpen()
        ' Gives one row per account with three amounts: 細項金額 for its exact code, 子項金額 for its
        ' 7-character branch and 主項金額 for its 4-character group, each from a derived table joined
        ' on that many characters of 編號. Each amount adds 零用金, 支票數 and 收入 and subtracts 支出, after
        ' multiplying each by the line's 匯率. For example, 支出 100 at rate 1 and 收入 50 at rate 4.5
        ' under one code give 225 − 100 = 125. Only lines whose header's 審核日期 starts with the year
        ' in 年份_cb count.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, EERR.細項金額
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,4) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "')
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,4) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,4) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢一月清單
    Friend Sub SQL_營運報表_查詢一月份清單()
        ConnOpen()
        ' This is the monthly form of 查詢清單. Each derived table keeps only headers whose first
        ' seven characters of 審核日期 are the 年份_cb year followed by /01. The detail amount is
        ' repeated under the name 金額. The WHERE on 顯示 = 1 drops rows that exist only in a derived
        ' table, because their 顯示 is NULL, so the FULL OUTER JOINs act like left joins from 會計科目.
        ' Accounts without lines get NULL amounts.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/01') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/01')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/01')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢二月清單
    Friend Sub SQL_營運報表_查詢二月份清單()
        ConnOpen()
        ' This is the same as the January query with /02. The ORDER BY puts first characters in
        ' descending order and then sorts by 編號, so each first-level group comes before its
        ' branches and accounts.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/02') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/02')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/02')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢三月清單
    Friend Sub SQL_營運報表_查詢三月份清單()
        ConnOpen()
        ' This is the month query with /03. When one column is NULL on a line, only that product
        ' is skipped by its SUM, and the line's other terms still count.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/03') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/03')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/03')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢四月清單
    Friend Sub SQL_營運報表_查詢四月份清單()
        ConnOpen()
        ' This is the month query with /04. A header whose 審核日期 is still empty never matches the
        ' pattern, so its lines stay out of every monthly total.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/04') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/04')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/04')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢五月清單
    Friend Sub SQL_營運報表_查詢五月份清單()
        ConnOpen()
        ' This is the month query with /05. Each of the three derived tables repeats the same date
        ' filter, so a line is counted either in all three amounts for its account or in none of
        ' them.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/05') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/05')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/05')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢六月清單
    Friend Sub SQL_營運報表_查詢六月份清單()
        ConnOpen()
        ' This is the month query with /06. The year is passed through SQL字串, and the month suffix
        ' is a fixed literal.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/06') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/06')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/06')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub


    ''查詢七月清單
    Friend Sub SQL_營運報表_查詢七月份清單()
        ConnOpen()
        ' This is the month query with /07. The year text must be exactly four characters,
        ' otherwise LEFT(審核日期, 7) cannot equal year plus /07.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/07') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/07')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/07')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢八月清單
    Friend Sub SQL_營運報表_查詢八月份清單()
        ConnOpen()
        ' This is the month query with /08. Rates are applied line by line before summing, so
        ' lines in different currencies add up in one common amount.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/08') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/08')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/08')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢九月清單
    Friend Sub SQL_營運報表_查詢九月份清單()
        ConnOpen()
        ' This is the month query with /09. 細項金額 is empty for a first- or second-level row unless
        ' lines are booked directly to that row's own code.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/09') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/09')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/09')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢十月清單
    Friend Sub SQL_營運報表_查詢十月份清單()
        ConnOpen()
        ' This is the month query with /10. The two-digit month is given as 10, and LEFT(審核日期, 7)
        ' produces the same zero-padded form.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/10') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/10')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/10')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub

    ''查詢十一月清單
    Friend Sub SQL_營運報表_查詢十一月份清單()
        ConnOpen()
        ' This is the month query with /11. Like the other months, it shows only accounts flagged
        ' 顯示 = 1, but the group totals include lines booked to hidden accounts.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/11') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/11')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/11')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub


    ''查詢十二月清單
    Friend Sub SQL_營運報表_查詢十二月份清單()
        ConnOpen()
        ' This is the month query with /12. Adding the twelve monthly detail amounts of one
        ' account gives its yearly 細項金額 from 查詢清單.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, EERR.細項金額 AS [金額]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                WHERE (LEFT(公帳控制表_3.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/12') 
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                WHERE (LEFT(公帳控制表_2.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/12')
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                WHERE (LEFT(公帳控制表_1.審核日期,7) LIKE N'" & SQL字串(營運報表.年份_cb.Text) & "/12')
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub


    ''查詢合計清單
    Friend Sub SQL_營運報表_查詢會計科目()
        ConnOpen()
        ' This query has the same shape as 查詢清單, but its derived tables have no date condition, so
        ' every line that has a header is counted, whatever its 審核人 or 審核日期.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, EERR.細項金額
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 公帳流水帳_3.類別 AS 細項, SUM(公帳流水帳_3.零用金 * (公帳流水帳_3.匯率)) + SUM(公帳流水帳_3.支票數 * (公帳流水帳_3.匯率)) + 
                                       SUM(Cast(公帳流水帳_3.收入 AS money) * (公帳流水帳_3.匯率)) - SUM(Cast(公帳流水帳_3.支出 AS money) * (公帳流水帳_3.匯率)) AS 細項金額
                                FROM   公帳流水帳 AS 公帳流水帳_3 INNER JOIN 公帳控制表 AS 公帳控制表_3 ON 公帳流水帳_3.支付單號 = 公帳控制表_3.支付單號
                                GROUP BY    公帳流水帳_3.類別) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_2.類別, 4) AS 主碼, SUM(公帳流水帳_2.零用金 * (公帳流水帳_2.匯率)) + SUM(公帳流水帳_2.支票數 * (公帳流水帳_2.匯率)) + 
                                       SUM(Cast(公帳流水帳_2.收入 AS money) * (公帳流水帳_2.匯率)) - SUM(Cast(公帳流水帳_2.支出 AS money) * (公帳流水帳_2.匯率)) AS 主項金額
                                FROM   公帳流水帳 AS 公帳流水帳_2 INNER JOIN 公帳控制表 AS 公帳控制表_2 ON 公帳流水帳_2.支付單號 = 公帳控制表_2.支付單號
                                GROUP BY    LEFT(公帳流水帳_2.類別, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(公帳流水帳_1.類別, 7) AS 子碼, SUM(公帳流水帳_1.零用金 * (公帳流水帳_1.匯率)) + SUM(公帳流水帳_1.支票數 * (公帳流水帳_1.匯率)) + 
                                       SUM(Cast(公帳流水帳_1.收入 AS money) * (公帳流水帳_1.匯率)) - SUM(Cast(公帳流水帳_1.支出 AS money) * (公帳流水帳_1.匯率)) AS 子項金額
                                FROM   公帳流水帳 AS 公帳流水帳_1 INNER JOIN 公帳控制表 AS 公帳控制表_1 ON 公帳流水帳_1.支付單號 = 公帳控制表_1.支付單號
                                GROUP BY    LEFT(公帳流水帳_1.類別, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   LEFT(會計科目.編號, 1) DESC, 會計科目.編號"
        CmdSet_For_DGV()
    End Sub
#End Region

#Region "薪資轉帳表"
    ''一個月份的薪轉資料 (匯出EXCEL 依欄位位置讀取)
    Friend Sub 薪資轉帳表_匯出EXCEL_月份清單(str01 As String)
        ConnOpen()
        ' @結算日期 is compared with =, so str01 must match the stored text exactly.
        SQL1 = "SELECT 流水號, 編號, 帳號, 身份證字號, 獎金, 薪資, 領現, 薪資合計, 姓名, 結算日期, 給付方式, 人事資料流水號
                FROM 薪資轉帳表 WHERE (結算日期 = @結算日期) ORDER BY 流水號"
        ' cmd is shared by every method, so the previous statement's parameters are removed before
        ' this one's are added.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@結算日期", str01)
        CmdSet_For_DGV()
    End Sub
    ''最後一筆流水號
    Friend Sub SQL_薪資轉帳表_流水號_最後一筆資料()
        ConnOpen()
        ' Returns the highest 流水號 in the table, and no row when the table is empty.
        SQL1 = "SELECT TOP (1) 流水號 FROM 薪資轉帳表 ORDER BY 流水號 DESC"
        CmdSet_For_dr()
    End Sub
    ''匯入EXCEL 表格一列寫入, 帳號與身份證字號空白時用人事資料的
    Friend Sub SQL_薪資轉帳表_匯入EXCEL_新增(NoColumns As Integer)
        ' NoColumns is used as a row index into 薪資匯入EXCEL_dgv, so one call writes one grid row. An
        ' index past the last row throws before ConnOpen is reached.
        Dim 列 = 匯入EXCEL.薪資匯入EXCEL_dgv.Rows(NoColumns)
        ConnOpen()
        SQL1 = "INSERT INTO 薪資轉帳表 (流水號, 人事資料流水號, 結算日期, 編號, 帳號, 身份證字號, 獎金, 薪資, 領現, 薪資合計, 姓名, 給付方式)
                VALUES (@流水號, @人事資料流水號, @結算日期, @編號, @帳號, @身份證字號, @獎金, @薪資, @領現, @薪資合計, @姓名, @給付方式)"
        cmd.Parameters.Clear()
        ' Both serial numbers come from text boxes rather than from the row. The caller must
        ' therefore put a fresh 流水號 and the matching 人事資料流水號 into those boxes before each row.
        cmd.Parameters.AddWithValue("@流水號", 匯入EXCEL.流水號_tb.Text)
        cmd.Parameters.AddWithValue("@人事資料流水號", 匯入EXCEL.人事流水號_tb.Text)
        cmd.Parameters.AddWithValue("@結算日期", 列.Cells("結算日期").Value)
        cmd.Parameters.AddWithValue("@編號", 列.Cells("編號").Value)
        ' Only a DBNull cell falls back to the personnel value in 薪資帳號_tb; a cell holding an empty
        ' string is written unchanged. The next line applies the same rule to 身份證字號 with 身分證_tb.
        cmd.Parameters.AddWithValue("@帳號", If(IsDBNull(列.Cells("帳號").Value), 匯入EXCEL.薪資帳號_tb.Text, 列.Cells("帳號").Value))
        cmd.Parameters.AddWithValue("@身份證字號", If(IsDBNull(列.Cells("身份證字號").Value), 匯入EXCEL.身分證_tb.Text, 列.Cells("身份證字號").Value))
        cmd.Parameters.AddWithValue("@獎金", 列.Cells("獎金").Value)
        cmd.Parameters.AddWithValue("@薪資", 列.Cells("薪資").Value)
        cmd.Parameters.AddWithValue("@領現", 列.Cells("領現").Value)
        ' The grid column is named 合計, while the table column is 薪資合計.
        cmd.Parameters.AddWithValue("@薪資合計", 列.Cells("合計").Value)
        cmd.Parameters.AddWithValue("@姓名", 列.Cells("姓名").Value)
        cmd.Parameters.AddWithValue("@給付方式", 列.Cells("給付方式").Value)
        CmdSet_For_dr()
        ' Clearing the parameters again afterwards leaves cmd with none for the next statement
        ' that uses spliced text.
        cmd.Parameters.Clear()
    End Sub
#End Region
    Friend Sub SQL_採購應負帳款_新增公帳流水帳資料()
        ConnOpen()
        ' One expense line (支出) of the payables voucher for the company share of supplier PA1: amount PA2, 票期 PA3 in 備註.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註) VALUES (@pa19, @bank, @date, @kind, 0, @pa2, @pa1, @user, @no, @pa15, 0, 0, 0, 0, 0, 0, @dtp, 0, 0, @pa16, @pa3)"
        cmd.Parameters.Clear()
        ' Each If(value, "") replaces Nothing with an empty string. 支出 and 匯率 go through Val
        ' instead, which reads the leading number of the text and gives 0 for empty text. For
        ' example, Val("1500.5") is 1500.5, while Val("1,500") stops at the comma and returns 1.
        cmd.Parameters.AddWithValue("@pa19", If(PA19, ""))
        cmd.Parameters.AddWithValue("@bank", If(採購應付帳款.幣別_cb.Text, ""))
        ' 日期 takes DTP4 while 出納日期 takes DTP, so the two dates can differ.
        cmd.Parameters.AddWithValue("@date", If(DTP4, ""))
        cmd.Parameters.AddWithValue("@kind", If(採購應付帳款.子會科編號_cb.Text, ""))
        cmd.Parameters.AddWithValue("@pa2", Val(PA2))
        cmd.Parameters.AddWithValue("@pa1", If(PA1, ""))
        cmd.Parameters.AddWithValue("@user", If(gUserName, ""))
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        cmd.Parameters.AddWithValue("@pa15", If(PA15, ""))
        cmd.Parameters.AddWithValue("@dtp", If(DTP, ""))
        cmd.Parameters.AddWithValue("@pa16", Val(PA16))
        cmd.Parameters.AddWithValue("@pa3", If(PA3, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' Every parameter is read from the same fields as in the method above. PA2, PA15 and the rest
    ''' must be reset between the two calls if the two lines are to differ in amount or 項次.
    ''' </summary>
    Friend Sub SQL_採購應負帳款_新增公帳流水帳資料1()
        ConnOpen()
        ' The same for the personal share; 明細 marks it 個人 so the two lines of one supplier can be told apart.
        SQL1 = "INSERT INTO 公帳流水帳 (流水號, 銀行, 日期, 類別, 收入, 支出, 明細, 人員, 支付單號, 項次, 會計, 出納, 現金, 備用金, 公帳, 支票, 
                            出納日期, 零用金, 支票數, 匯率, 備註) VALUES (@pa19, @bank, @date, @kind, 0, @pa2, @pa1, @user, @no, @pa15, 0, 0, 0, 0, 0, 0, @dtp, 0, 0, @pa16, @pa3)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa19", If(PA19, ""))
        cmd.Parameters.AddWithValue("@bank", If(採購應付帳款.幣別_cb.Text, ""))
        cmd.Parameters.AddWithValue("@date", If(DTP4, ""))
        cmd.Parameters.AddWithValue("@kind", If(採購應付帳款.子會科編號_cb.Text, ""))
        cmd.Parameters.AddWithValue("@pa2", Val(PA2))
        ' The suffix is added after the Nothing check, so a missing PA1 still produces a space
        ' followed by 個人.
        cmd.Parameters.AddWithValue("@pa1", If(PA1, "") & " 個人")
        cmd.Parameters.AddWithValue("@user", If(gUserName, ""))
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        cmd.Parameters.AddWithValue("@pa15", If(PA15, ""))
        cmd.Parameters.AddWithValue("@dtp", If(DTP, ""))
        cmd.Parameters.AddWithValue("@pa16", Val(PA16))
        cmd.Parameters.AddWithValue("@pa3", If(PA3, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' The six columns come back in the same order as PA31 to PA36 in 修改公帳控制表_應負帳款用. No row comes
    ''' back when the voucher number has no header.
    ''' </summary>
    Friend Sub SQL採購應負帳款_查詢審核狀態()
        ConnOpen()
        SQL1 = "SELECT 審核人, 審核日期, 核准圖檔, 簽名編碼, 出納, 出納日期 FROM 公帳控制表 WHERE (支付單號 = @no)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL採購轉財務_刪除控制表()
        ConnOpen()
        ' This is an exact match on the voucher number. Together with 刪除流水帳, it removes a payables
        ' voucher completely as two separate statements.
        SQL1 = "DELETE FROM 公帳控制表 WHERE (支付單號 = @no)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL採購轉財務_刪除流水帳()
        ConnOpen()
        SQL1 = "DELETE FROM 公帳流水帳 WHERE (支付單號 = @no)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' If PA31 to PA36 were never filled, If turns them into empty strings, which leaves the
    ''' voucher in the not-yet-approved state matched by 審核人1.
    ''' </summary>
    Friend Sub SQL_營運成本收支單審核_修改公帳控制表_應負帳款用()
        ConnOpen()
        ' Writes back the approval saved in PA31 to PA36 before the voucher was rebuilt.
        SQL1 = "UPDATE 公帳控制表 SET 審核人 = @pa31, 審核日期 = @pa32, 核准圖檔 = @pa33, 簽名編碼 = @pa34, 出納 = @pa35, 出納日期 = @pa36 WHERE (支付單號 = @no)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa31", If(PA31, ""))
        cmd.Parameters.AddWithValue("@pa32", If(PA32, ""))
        cmd.Parameters.AddWithValue("@pa33", If(PA33, ""))
        cmd.Parameters.AddWithValue("@pa34", If(PA34, ""))
        cmd.Parameters.AddWithValue("@pa35", If(PA35, ""))
        cmd.Parameters.AddWithValue("@pa36", If(PA36, ""))
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳_應付帳款用()
        ConnOpen()
        ' Every line gets 出納 = 1 together with PA36, the saved 出納日期, so the lines keep the
        ' header's cashier date.
        SQL1 = "UPDATE 公帳流水帳 SET 出納 = 1, 出納日期 = @pa36 WHERE (支付單號 = @no)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@pa36", If(PA36, ""))
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL_營運成本收支單審核_修改公帳流水帳支出_應付帳款用()
        ConnOpen()
        ' Every line of the voucher (支出 lines are paid from the company account).
        SQL1 = "UPDATE 公帳流水帳 SET 公帳 = 1 WHERE (支付單號 = @no)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@no", If(採購應付帳款.營運成本收支單號_tb.Text, ""))
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    Friend Sub SQL採購應負帳款_查詢明細()
        ConnOpen()
        ' A payables voucher already made for this date: its number is OE-yyyyMMdd-nnn of 日期_dtp.
        SQL1 = "SELECT TOP (1) 支付單號 FROM 公帳控制表 WHERE (支付單號 LIKE @pattern) ORDER BY 支付單號"
        cmd.Parameters.Clear()
        ' The trailing % matches any suffix after the date, and ascending order with TOP (1)
        ' returns the lowest number for that day, for example -001 before -002. yyyyMMdd has no
        ' separators, so the pattern is a fixed eight digits.
        cmd.Parameters.AddWithValue("@pattern", "OE-" & Format(採購應付帳款.日期_dtp.Value, "yyyyMMdd") & "-%")
        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub
    ''查詢清單3 (查詢清單2 for the one day 申請日期_dtp, with the tax filter SQL2)
    Friend Sub SQL_營運成本收支單一覽表_查詢清單3()
        ConnOpen()
        ' Uses the same columns as 查詢清單2 but groups by the full 審核日期 instead of its month. It uses
        ' INNER JOINs and keeps approved vouchers only, so lines without a header or an account
        ' are left out.
        SQL1 = "SELECT      公帳控制表.審核日期 AS 日期, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 
                            會計科目.會計科目 AS 子細項, SUM(公帳流水帳.零用金) AS 零用金, SUM(公帳流水帳.支票數) 
                            AS 支票, SUM(Cast(公帳流水帳.收入 AS money)) AS 現金, SUM(Cast(公帳流水帳.支出 AS money)) AS 支出, 公帳流水帳.銀行 AS 幣別, 公帳流水帳.匯率
                FROM        公帳控制表 INNER JOIN
                            公帳流水帳 ON 公帳控制表.支付單號 = 公帳流水帳.支付單號 INNER JOIN
                            會計科目 ON 公帳流水帳.類別 = 會計科目.編號
                WHERE      (公帳控制表.審核人 NOT LIKE '') AND (公帳控制表.審核人 NOT LIKE '作廢%') AND (公帳控制表.審核日期 = @day)" & SQL2 & "
                GROUP BY    會計科目.第一階, 會計科目.第二階, 會計科目.會計科目, LEFT(會計科目.編號, 7), 
                            公帳控制表.審核日期, 公帳流水帳.銀行, 公帳流水帳.匯率
                ORDER BY    幣別, LEFT(會計科目.編號, 7)"
        cmd.Parameters.Clear()
        ' The day is formatted as yyyy/MM/dd to equal the stored 審核日期 text under =. SQL2 is still
        ' pasted into the text, while @day is bound as a parameter.
        cmd.Parameters.AddWithValue("@day", Format(財務_收支單一覽表.申請日期_dtp.Value, "yyyy/MM/dd"))
        CmdSet_For_DGV()
    End Sub
    ''查詢清單純日期 (the days of the range that have approved vouchers)
    Friend Sub SQL_營運成本收支單一覽表_查詢清單純日期()
        ConnOpen()
        ' DISTINCT returns each approved day in the range once, in ascending order, using the same
        ' text comparison as 查詢清單.
        SQL1 = "SELECT DISTINCT 審核日期 AS 日期 FROM 公帳控制表 
                WHERE (審核人 NOT LIKE '') AND (審核人 NOT LIKE '作廢%') AND 審核日期 BETWEEN @start AND @end
                ORDER BY 審核日期"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@start", Format(財務_收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@end", Format(財務_收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd"))
        CmdSet_For_DGV()
    End Sub
End Module
