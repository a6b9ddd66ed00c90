-- YDERPSYS database schema and start data, T-SQL for SQL Server (the SQL Server stand-in in stubs/SqlServer
-- runs it on a new database). One table for each table that the SQL of the program uses, with every column
-- that the SQL reads or writes and the type the code implies: serials, codes and keys as text, dates as
-- yyyy/MM/dd text (the code compares them with BETWEEN, LEFT and LIKE and writes empty text into them), flags
-- as bit (written as True/False or 0/1), amounts as money, quantities, rates and percentages as float,
-- pictures as varbinary(max). Names keep the spelling of the code (業績機算基礎, 磁盘型態).
-- Start data at the end, only what starting the program needs.
-- Comments stand on their own lines and hold no quote marks or semicolons.

-- Login and system tables
CREATE TABLE 版本號管理 (系統認證版本號 nvarchar(10) NULL);

CREATE TABLE FTP資料庫管理 (地區 nvarchar(50) NULL, FTP地址 nvarchar(255) NULL, FTP帳號 nvarchar(50) NULL,
    FTP密碼 nvarchar(50) NULL, FTP物理位置 nvarchar(255) NULL);

CREATE TABLE FTP資料夾管理 (資料夾名稱 nvarchar(100) NULL, 指定頁面 nvarchar(100) NULL, 備註 nvarchar(255) NULL,
    指定 nvarchar(10) NULL);

-- 級別 is text 00 to 09, compared with NOT LIKE in SQL and as a number (Val, <= 3) in the code.
CREATE TABLE 使用者權限管理表 (姓名 nvarchar(50) NULL, 帳號 nvarchar(50) NULL, 密碼 nvarchar(50) NULL,
    職稱 nvarchar(50) NULL, 級別 nvarchar(10) NULL,
    CC01 bit NULL, CC02 bit NULL, CC03 bit NULL, CC04 bit NULL, CC05 bit NULL, CC06 bit NULL, CC07 bit NULL,
    CC08 bit NULL, CC09 bit NULL, CC10 bit NULL, CC11 bit NULL, CC12 bit NULL, CC13 bit NULL, CC14 bit NULL,
    CC15 bit NULL, CC16 bit NULL, CC17 bit NULL, CC18 bit NULL, CC19 bit NULL, CC20 bit NULL, CC21 bit NULL,
    CC22 bit NULL, CC23 bit NULL, CC24 bit NULL, CC25 bit NULL, CC26 bit NULL, CC27 bit NULL, CC28 bit NULL,
    CC29 bit NULL, CC30 bit NULL, CC31 bit NULL, CC32 bit NULL, CC33 bit NULL, CC34 bit NULL, CC35 bit NULL,
    CC36 bit NULL, CC37 bit NULL, ID卡號 nvarchar(20) NULL);

-- 硬碟ID holds the disk size as text (WMI Win32_DiskDrive.size), matched with LIKE.
CREATE TABLE 系統綁定電腦資訊 (MAC碼 nvarchar(50) NULL, 硬碟ID nvarchar(50) NULL, 硬碟序列 nvarchar(100) NULL,
    磁盘型態 nvarchar(100) NULL);

-- Code tables (系統編碼規則)
CREATE TABLE 職稱清單 (職稱 nvarchar(50) NULL, 級別 nvarchar(10) NULL);

CREATE TABLE 地區碼 (地區 nvarchar(50) NULL, 編碼 nvarchar(10) NULL);

CREATE TABLE 倉儲狀態 (狀態 nvarchar(50) NULL, 編碼 nvarchar(20) NULL);

CREATE TABLE 物料訂製狀態 (訂製 nvarchar(50) NULL, 編碼 nvarchar(20) NULL);

-- 起車 and 最低售額 are shown as #,##0 and compared as numbers, but written back from formatted boxes
-- (text such as 1,500), and money is the numeric type that takes the comma.
CREATE TABLE 送貨起車參數 (地區 nvarchar(50) NULL, 起車 money NULL, 最低售額 money NULL);

CREATE TABLE 年份清單 (年份 nvarchar(10) NULL);

-- People and payroll
-- 薪資帳號 is read by 匯入EXCEL only.
CREATE TABLE 人事資料表 (流水號 nvarchar(20) NULL, 舊編 nvarchar(20) NULL, 到職日 nvarchar(20) NULL,
    姓名 nvarchar(50) NULL, 性別 nvarchar(10) NULL, 身分證 nvarchar(20) NULL, 住址 nvarchar(255) NULL,
    電話 nvarchar(50) NULL, 手機 nvarchar(50) NULL, 職務 nvarchar(50) NULL, 備註 nvarchar(255) NULL,
    薪資帳號 nvarchar(50) NULL);

-- 流水號 is M + 9 digits, 結算日期 yyyy/MM/25, 人事資料流水號 = 人事資料表.流水號 (匯入EXCEL). The other columns
-- are the values of the import grid that 匯出EXCEL reads back (編號, 帳號, 身份證字號, 獎金, 薪資, 領現, 薪資合計,
-- 姓名, 給付方式 帳號匯款 or 領現). Present SQL does not fix their names.
CREATE TABLE 薪資轉帳表 (流水號 nvarchar(20) NULL, 人事資料流水號 nvarchar(20) NULL, 結算日期 nvarchar(20) NULL,
    編號 int NULL, 帳號 nvarchar(50) NULL, 身份證字號 nvarchar(20) NULL, 獎金 money NULL, 薪資 money NULL,
    領現 money NULL, 薪資合計 money NULL, 姓名 nvarchar(50) NULL, 給付方式 nvarchar(20) NULL);

-- Suppliers and materials
-- 登入日期 gets both yyyy/MM/dd and the text of a DateTimePicker.Value, so it is wide text.
CREATE TABLE 供應商資料表 (編號 nvarchar(20) NULL, 簡稱 nvarchar(50) NULL, 供應商 nvarchar(100) NULL,
    公司地址 nvarchar(255) NULL, 電話1 nvarchar(50) NULL, 電話2 nvarchar(50) NULL, 電話3 nvarchar(50) NULL,
    電話4 nvarchar(50) NULL, 店面地址 nvarchar(255) NULL, 店面電話 nvarchar(50) NULL, 工廠地址 nvarchar(255) NULL,
    聯繫人1 nvarchar(50) NULL, 聯繫人2 nvarchar(50) NULL, 電話 nvarchar(50) NULL, 傳真 nvarchar(50) NULL,
    POS nvarchar(50) NULL, 備註1 nvarchar(255) NULL, 備註2 nvarchar(255) NULL, 登入日期 nvarchar(50) NULL,
    結算日 int NULL, KR1 float NULL, KR2 float NULL, KR3 float NULL, PEC nvarchar(50) NULL, 停用 bit NULL);

-- 進度條用空白 is only a join key to 系統比例用空白圖片.選擇.
CREATE TABLE 物料資料庫 (料號 nvarchar(50) NULL, 供應商編號 nvarchar(20) NULL, 成本 money NULL,
    品名 nvarchar(100) NULL, 停用 bit NULL, 是否有圖 bit NULL, 最低庫存量 float NULL, 圖片 varbinary(max) NULL,
    進度條用空白 nvarchar(50) NULL);

CREATE TABLE 系統比例用空白圖片 (選擇 nvarchar(50) NULL, 圖片 varbinary(max) NULL);

CREATE TABLE 系統選擇按鈕 (按鈕 nvarchar(50) NULL, 選擇 bit NULL);

-- Warehouse
CREATE TABLE 倉儲分區控制表 (倉級 nvarchar(20) NULL, 倉名編號 nvarchar(20) NULL, 倉名 nvarchar(50) NULL);

CREATE TABLE 倉儲明細執行單號 (執行單號 nvarchar(30) NULL);

-- 採購單號 holds the sales 單號 for 銷售出庫 rows. An empty 審核人 or 倉庫作業 means pending.
CREATE TABLE 倉儲明細表 (資料流水號 nvarchar(20) NULL, 執行單號 nvarchar(30) NULL, 倉級 nvarchar(20) NULL,
    倉名編號 nvarchar(20) NULL, 料號 nvarchar(50) NULL, 入庫 float NULL, 出庫 float NULL, 備註 nvarchar(255) NULL,
    狀態 nvarchar(20) NULL, 採購單號 nvarchar(20) NULL, 申請人 nvarchar(50) NULL, 申請日期 nvarchar(20) NULL,
    審核人 nvarchar(50) NULL, 審核日期 nvarchar(20) NULL, 倉庫作業 nvarchar(50) NULL, 作業日期 nvarchar(20) NULL,
    物料狀態 nvarchar(20) NULL, 訂製狀態 nvarchar(20) NULL, 採購流水 nvarchar(20) NULL);

-- Sales
CREATE TABLE 客戶資料表 (流水號 nvarchar(20) NULL, 舊編 nvarchar(20) NULL, 名稱 nvarchar(100) NULL,
    電話1 nvarchar(50) NULL, 電話2 nvarchar(50) NULL, 地址 nvarchar(255) NULL, 公司名稱 nvarchar(100) NULL,
    統編 nvarchar(20) NULL);

-- 轉業績日期 is written from the .Text of a DateTimePicker (SQL_業績完單_修正), so it is wider than other dates.
-- 運費已付 is the paid flag (shown AS 付清), 已付運費 the amount paid, 合載 the note, 運費付款 the pay date
-- (SQL_業績運費_修正). 銷貨總額 and 稅金另扣 are read by the bonus queries; 銷貨總額 is the order's 銷售合計, written by
-- the saves of 銷售單申請 and 銷售單審核 (SQL_銷售控制表_修改), and no present code writes 稅金另扣.
CREATE TABLE 銷售控制表 (流水號 nvarchar(20) NULL, 單號 nvarchar(20) NULL, 開單日期 nvarchar(20) NULL,
    客戶編號 nvarchar(20) NULL, 交貨日期 nvarchar(20) NULL, 含稅 bit NULL, 單位主管 nvarchar(50) NULL,
    審核日期 nvarchar(20) NULL, 業務人員 nvarchar(50) NULL, 送貨地點 nvarchar(50) NULL, 運費 money NULL,
    管銷費用 money NULL, 稅金 money NULL, 刷卡費用 money NULL, 銷貨總額 money NULL, 稅金另扣 money NULL,
    轉採購 bit NULL, 已出貨 bit NULL, 轉業績日期 nvarchar(50) NULL, 獎金基礎 nvarchar(50) NULL,
    運費付款 nvarchar(20) NULL, 運費已付 bit NULL, 已付運費 money NULL, 合載 nvarchar(255) NULL);

-- 售價 holds the unit price (shown AS 單價). 排序 is read back with TOP (1) ... DESC and Val() + 1.
CREATE TABLE 銷售明細表 (資料流水號 nvarchar(20) NULL, 單號 nvarchar(20) NULL, 料號 nvarchar(50) NULL,
    物料狀態 nvarchar(20) NULL, 訂製狀態 nvarchar(20) NULL, 備註 nvarchar(255) NULL, 數量 float NULL,
    成本 money NULL, 售價 money NULL, 狀態 nvarchar(20) NULL, 含稅 bit NULL, 倉儲狀態 nvarchar(20) NULL,
    排序 int NULL, 已出貨 bit NULL);

CREATE TABLE 銷售備註表 (資料流水號 nvarchar(20) NULL, 單號 nvarchar(20) NULL, 備註 nvarchar(255) NULL,
    收入 money NULL, 支出 money NULL);

-- 項次, where two places disagree: it is written as unpadded digits (0 for the 未收餘額 and 刷卡 rows) and read
-- back by TOP (1) 項次 ... DESC, then incremented as a number, but compared with the text 0 in the grid.
-- int is followed here: the increment and the ORDER BY 項次 DESC of the list (rows with 項次 0 last) need
-- numeric order, and as text 9 would sort above 10.
CREATE TABLE 銷售收款事項 (資料流水號 nvarchar(20) NULL, 單號 nvarchar(20) NULL, 項次 int NULL,
    內容 nvarchar(100) NULL, 金額 money NULL);

CREATE TABLE 銷售衍生運費 (單號 nvarchar(20) NULL, 支出 money NULL);

-- Purchasing
-- 過帳日期 is not in present SQL. 採購應付帳款 reads and writes it (SQL_採購控制表_存檔1 and _過帳).
CREATE TABLE 採購控制表 (資料流水號 nvarchar(20) NULL, 銷售單號 nvarchar(20) NULL, 供商編號 nvarchar(20) NULL,
    料號 nvarchar(50) NULL, 物料狀態 nvarchar(20) NULL, 訂製狀態 nvarchar(20) NULL, 倉儲狀態 nvarchar(20) NULL,
    備註 nvarchar(255) NULL, 訂製圖號 nvarchar(20) NULL, 數量 float NULL, 成本 money NULL, 採購總價 money NULL,
    申請人 nvarchar(50) NULL, 申請日期 nvarchar(20) NULL, 採購日期 nvarchar(20) NULL, 預計進廠日 nvarchar(20) NULL,
    實際進廠日 nvarchar(20) NULL, 已入庫 bit NULL, 已審核 bit NULL, 銷售流水 nvarchar(20) NULL,
    過帳日期 nvarchar(20) NULL);

CREATE TABLE 採購訂製圖庫 (資料流水號 nvarchar(20) NULL, 單號 nvarchar(20) NULL, 版次 nvarchar(10) NULL,
    圖片 varbinary(max) NULL);

-- The next two tables are used only by the Subs of 採購應付帳款. Their names come from the names of those Subs and
-- their columns from the callers. 採購對帳單 is the saved statement of a
-- month, one row per supplier (SQL_採購對帳單_判斷是否有資料, _刪除當天, _存檔 with month PA as yyyy/MM,
-- PA1 編號, PA2 稅金%, PA3 廣告%, PA4 其他扣款, PA5 票期, PA6 公司%, PA7 個人%).
CREATE TABLE 採購對帳單 (月份 nvarchar(10) NULL, 編號 nvarchar(20) NULL, 稅金比例 float NULL, 廣告比例 float NULL,
    其他扣款 money NULL, 票期 nvarchar(20) NULL, 公司比例 float NULL, 個人比例 float NULL);

-- 採購外埔表 holds the 外埔 remarks added to the goods of a supplier (SQL_應負帳款_外埔報表 shows 流水號,
-- 供應商 = 簡稱 text and 金額, SQL_採購外埔表_過帳 clears the posting field by 流水號).
CREATE TABLE 採購外埔表 (流水號 nvarchar(20) NULL, 日期 nvarchar(20) NULL, 供應商 nvarchar(50) NULL,
    備註 nvarchar(255) NULL, 金額 money NULL, 過帳日期 nvarchar(20) NULL);

-- Bonus
-- 階級 are amount thresholds and 比例 percentages, both written as text from NumericUpDowns.
CREATE TABLE 業績機算基礎 (獎金計算 nvarchar(50) NULL,
    階級1 money NULL, 比例1 float NULL, 階級2 money NULL, 比例2 float NULL, 階級3 money NULL, 比例3 float NULL,
    階級4 money NULL, 比例4 float NULL, 階級5 money NULL, 比例5 float NULL, 階級6 money NULL, 比例6 float NULL,
    階級7 money NULL, 比例7 float NULL, 階級8 money NULL, 比例8 float NULL, 階級9 money NULL, 比例9 float NULL,
    階級10 money NULL, 比例10 float NULL);

-- 日期區間 is the texts of two DateTimePicker.Value joined by a dash.
CREATE TABLE 業績運費計算 (日期區間 nvarchar(100) NULL, 扣運費 money NULL, 已出未收 money NULL, 代運費 money NULL);

-- Finance
-- 年 is yyyy and 月 is MM (LIKE prefix). The rates are written as quoted text from boxes and used as numbers
-- (they become 公帳流水帳.匯率, which is multiplied), so float.
CREATE TABLE 歷史匯率表 (年 nvarchar(10) NULL, 月 nvarchar(10) NULL, 買進匯率 float NULL, 賣出匯率 float NULL,
    中心匯率 float NULL, 美金匯率 float NULL);

CREATE TABLE 匯率表 (對應 nvarchar(50) NULL, 匯率 float NULL);

-- 編號 is hierarchical text (LEFT 4, 7, 10), 層級 is text 1 to 3 (LIKE), the flags are written as True/False.
CREATE TABLE 會計科目 (編號 nvarchar(20) NULL, 會計科目 nvarchar(100) NULL, 第一階 nvarchar(100) NULL,
    第二階 nvarchar(100) NULL, 層級 nvarchar(10) NULL, 英文名稱 nvarchar(100) NULL, 統制科目 bit NULL,
    抵銷科目 bit NULL, 停用 bit NULL, 附註 nvarchar(255) NULL, 顯示 bit NULL);

-- 審核人 empty = pending, 作廢-name = void, a name = approved. 審核日期 is text (LEFT 4 and 7, BETWEEN).
-- 出納 here is a user name, unlike the 出納 flag of 公帳流水帳.
CREATE TABLE 公帳控制表 (支付單號 nvarchar(30) NULL, 申請人 nvarchar(50) NULL, 申請日期 nvarchar(20) NULL,
    審核人 nvarchar(50) NULL, 審核日期 nvarchar(20) NULL, 會計 nvarchar(50) NULL, 作帳日期 nvarchar(20) NULL,
    出納 nvarchar(50) NULL, 出納日期 nvarchar(20) NULL, 備註 nvarchar(255) NULL, 公司編號 nvarchar(50) NULL,
    核准圖檔 nvarchar(20) NULL, 簽名編碼 nvarchar(50) NULL);

-- 收入 and 支出, where two places disagree: they are written as text and always read through CAST(... AS money),
-- while 零用金 and 支票數 are summed and multiplied uncast. money is followed for all four (CAST of a money
-- column changes nothing). 項次 is padded text 001 (TOP (1) 項次 ... DESC, LIKE). The flags 會計 to 支票 are
-- written as 0/1 and as grid values. 含稅 is read only by the tax filter of 財務_收支單一覽表.
CREATE TABLE 公帳流水帳 (流水號 nvarchar(20) NULL, 銀行 nvarchar(50) NULL, 日期 nvarchar(20) NULL,
    類別 nvarchar(20) NULL, 收入 money NULL, 支出 money NULL, 明細 nvarchar(255) NULL, 人員 nvarchar(50) NULL,
    支付單號 nvarchar(30) NULL, 項次 nvarchar(10) NULL, 會計 bit NULL, 出納 bit NULL, 現金 bit NULL,
    備用金 bit NULL, 公帳 bit NULL, 支票 bit NULL, 出納日期 nvarchar(20) NULL, 零用金 money NULL,
    支票數 money NULL, 匯率 float NULL, 備註 nvarchar(255) NULL, 含稅 bit NULL);

CREATE TABLE YD主管簽名檔管理 (圖片流水號 nvarchar(20) NULL, 簽名檔人名 nvarchar(50) NULL,
    簽名檔圖片 varbinary(max) NULL);

-- Start data
-- The version row must equal 全域變數.版本, or the login offers a download.
INSERT INTO 版本號管理 (系統認證版本號) VALUES (N'2021010601');

-- Both server areas point at the local FTP server. FTP物理位置 is the folder it serves (OPENROWSET in the SQL
-- Server stand-in reads FTP物理位置 + folder + backslash + file name from there).
INSERT INTO FTP資料庫管理 (地區, FTP地址, FTP帳號, FTP密碼, FTP物理位置)
    VALUES (N'總部', N'ftp://127.0.0.1:2121/', N'yderp', N'yderp', N'/var/tmp/yderpsys-ftp/');
INSERT INTO FTP資料庫管理 (地區, FTP地址, FTP帳號, FTP密碼, FTP物理位置)
    VALUES (N'設計', N'ftp://127.0.0.1:2121/', N'yderp', N'yderp', N'/var/tmp/yderpsys-ftp/');

-- LoginForm1 maps the rows by their order (no ORDER BY), AA00 first (AA(0), executables), then AA01 (AA(1),
-- pictures and drawings).
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'執行檔', N'系統執行檔版本管理', N'執行檔', N'AA00');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'圖檔', N'一般申請_採購單', N'圖片與圖檔', N'AA01');

-- The administrator, account x00001 (LoginForm1 treats it as the administrator), level 00, every permission.
INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, 職稱, 級別,
    CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19,
    CC20, CC21, CC22, CC23, CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37, ID卡號)
    VALUES (N'管理員', N'x00001', N'admin', N'系統管理員', N'00',
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, N'');

-- 匯率管理 only updates the RMB rate (SQL_匯率管理_修改人民幣匯率), so its row must exist. An empty rate shows as 0.00.
INSERT INTO 匯率表 (對應, 匯率) VALUES (N'人民幣兌台幣', NULL);
