''' <summary>
''' Shares program-wide state between forms as public module fields: login identity, FTP settings,
''' company details, timers, print queries, scratch values and scheduling parameters. Only
''' MyModule1.進度條 holds logic. Each call adds an equal share of 10000 per record to 最終數 and shows
''' the total on YD_ERP_SYS's toolbar progress bar. Callers set 資料數 to the record count first.
''' Nothing here resets 最終數, so it carries over between runs unless other code clears it.
''' </summary>
Module 全域變數
    Public gUserName As String
    Public 登入人職稱 As String
    Public 登入人級別 As String
    Public 登入人組別 As String
    Public 登入人IP As String
    Public 業務號碼 As String
    Public g_conn_type As String = ""

    'ftp帳密密碼
    Public Target As String
    Public Target1 As String
    Public Target2 As String
    Public FTP帳號 As String
    Public FTP密碼 As String
    Public FTP物理位置 As String
    '--------------------------------------
    Public AA(99) As String
    Public BB(99) As Boolean
    Public CC(99) As Boolean

    '---------------------------------------------
    Public 登入判斷 As Boolean

    '------------更新程式
    Public 版本號 As String
    Public 版本 As String = "2021010601"

    Public 列印用SQL As String = ""
    Public 列印用SQL2 As String
    Public 公司編號 As String
    Public 公司電話 As String
    Public 公司統編 As String
    Public 公司地址 As String

    Public timeExit As Integer = 0
    Public timeExit2 As Integer = 0 '暫存計時器
    Public timeNow As Integer = 0   '計時器計算
    Public timeNow2 As Integer = 0
    Public 密碼時限 As Integer = 30

    Public 關鍵字編號 As String
    '---------------------開啟作用序號------------
    Public 判斷重登 As Boolean
    Public 內外網 As Boolean
    Public 重登確認 As Boolean
    Public 主頁開啟 As Boolean
    '-----------泛用--------
    Public NU1 As Double
    Public NU2 As Double
    Public NU3 As Double
    Public NU4 As Double
    Public NU5 As Double
    Public NN1 As Integer
    Public BL1 As Boolean
    Public BL2 As Boolean
    Public BL3 As Boolean
    Public BL4 As Boolean
    Public BL5 As Boolean
    Public 客戶資料強制對話框模式 As Boolean

    '----------------------------------------排程用
    Public PA As String = ""
    Public PA1 As String = ""
    Public PA2 As String = ""
    Public PA3 As String = ""
    Public PA4 As String = ""
    Public PA5 As String = ""
    Public PA6 As String = ""
    Public PA7 As String = ""
    Public PA8 As String = ""
    Public PA9 As String = ""
    Public PA10 As String = ""
    Public PA11 As String = ""
    Public PA12 As String = ""
    Public PA13 As String = ""
    Public PA14 As String = ""
    Public PA15 As String = ""
    Public PA16 As String = ""
    Public PA17 As String = ""
    Public PA18 As String = ""
    Public PA19 As String = ""
    Public PA20 As String = ""
    Public PA21 As String = ""
    Public PA22 As String = ""
    Public PA23 As String = ""
    Public PA24 As String = ""
    Public PA25 As String = ""
    Public PA26 As String = ""
    Public PA27 As String = ""
    Public PA28 As String = ""
    Public PA29 As String = ""
    Public PA30 As String = ""
    Public PA31 As String = ""
    Public PA32 As String = ""
    Public PA33 As String = ""
    Public PA34 As String = ""
    Public PA35 As String = ""
    Public PA36 As String = ""

    Public 入庫選擇1 As Boolean
    Public 入庫選擇2 As Boolean
    Public 最終數 As Integer = 0

    Public 資料數 As Integer = 0

    Public 平均數 As Integer

    Public Class MyModule1
        Friend Shared Sub 進度條()

            平均數 = CInt(10000 / 資料數)
            最終數 = 最終數 + 平均數

            ' Rounding up can overshoot. With 資料數 = 6 each share is 1667, and six calls total
            ' 10002, so the counter is capped at 10000.
            If 最終數 > 10000 Then
                最終數 = 10000
            End If
            YD_ERP_SYS.ToolStripProgressBar1.Value = 最終數

        End Sub
    End Class

End Module
