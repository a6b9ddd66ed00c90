' Shared setup of the finance and report screen tests: plain SQL on the test database, opening a
' screen inside the main window, finding a grid row, and an order entered, shipped and credited through the
' program's SQL Subs.
Imports YD_ERP_SYS.My

Public Module 財務與報表測試資料
    ' The logged-in administrator as LoginForm1 sets it (以管理員登入 of the harness logs in once per run only).
    Public Sub 以管理員身分()
        gUserName = "管理員" : 登入人職稱 = "系統管理員" : 登入人級別 = "00" : 業務號碼 = ""
    End Sub

    Public Function 讀取(sql As String, ParamArray 值() As Object) As Object
        Using 連 As New SqlClient.SqlConnection(ConString), 令 As New SqlClient.SqlCommand(sql, 連)
            For i = 0 To 值.Length - 1
                令.Parameters.AddWithValue("@p" & i, 值(i))
            Next
            連.Open()
            Return 令.ExecuteScalar()
        End Using
    End Function

    ''' <summary>An order as 銷售單申請 writes it (header, one line), shipped, and credited on 轉業績 when given.</summary>
    Public Sub 新增訂單(單號 As String, 開單 As String, 交貨 As String, 料號 As String, 倉儲狀態 As String, 成本 As Double, 運費 As Double, 稅金 As Double, 轉業績 As String)
        PA1 = "PO" & 單號.PadLeft(8, "0"c) : PA = 單號 : DTP = 開單 : DTP2 = 交貨
        SQL_業務系統管理.SQL_銷售控制表_新增() : conn.Close()
        PA2 = 單號 : PA3 = "" : DTP1 = 交貨 : BL1 = False : PA5 = "台中" : NU1 = 運費 : NU2 = 0 : NU3 = 稅金 : NU4 = 0
        SQL_跨介面共用.SQL_銷售控制表_修改() : conn.Close()
        PA3 = "SA" & 單號.PadLeft(9, "0"c) : PA4 = 單號 : PA2 = 料號 : PA7 = "" : PA8 = "" : NU1 = 2 : NU2 = 成本 : NU3 = 成本 * 2 : PA9 = "" : BL2 = False : PA10 = 倉儲狀態 : PA11 = "1"
        SQL_跨介面共用.SQL_銷售單申請_銷售明細表_新增() : conn.Close()
        PA = 單號
        SQL_倉儲系統管理.SQL_倉儲入庫_銷售控制表修改() : conn.Close()
        '業績單據完單設定 writes its picker's text (yyyy/MM/dd), which Mono leaves empty on a form not shown
        If 轉業績 <> "" Then 讀取("UPDATE 銷售控制表 SET 轉業績日期 = @p0, 獎金基礎 = N'' WHERE 單號 = @p1", 轉業績, 單號)
    End Sub
End Module
