Imports YD_ERP_SYS.My

''' <summary>
''' Two vouchers are written by calling the application's own SQL routines, fed through the 申請
''' form's boxes and the DTP and PA globals. On 營運成本收支單審核, the first voucher is refused without a
''' signature code and then approved with an image code and a signature code. The second is voided
''' with a typed reason. The results are checked in 公帳控制表 and 公帳流水帳, and through the 收支單一覽表 list
''' query.
''' </summary>
Public Class 營運成本收支單審核Tests
    ' A voucher with one line of 支出 as 營運成本收支單申請 writes it.
    Private Sub 新增收支單(單號 As String, 支出 As String)
        ' The routines below take their inputs from this form instance and the globals set beside
        ' it, so the order of assignments and calls matters.
        Dim 申請 = MyProject.Forms.營運成本收支單申請
        申請.營運成本收支單號_tb.Text = 單號 : DTP = "2031/03/04"
        ' Each routine call is followed by conn.Close(), so every call starts with the shared
        ' connection closed.
        SQL_財務系統管理.SQL_營運成本收支單申請_新增一筆公帳控制表() : conn.Close()
        申請.幣別_cb.Text = "台幣現金" : 申請.ComboBox6.Text = "9701001001" : PA19 = "B" & Right(單號, 3) : PA15 = "001" : PA16 = "1"
        SQL_財務系統管理.SQL_營運成本收支單申請_新增公帳流水帳資料() : conn.Close()
        ' PA2 carries this voucher's 支出 and PA4 the account inserted by the test into the line
        ' update that follows.
        PA1 = "車資" : PA2 = 支出 : PA3 = "" : PA4 = "9701001001" : PA5 = "0" : PA6 = "0" : PA7 = "0" : PA8 = "1" : PA9 = "001"
        SQL_財務系統管理.SQL_會計科目管理_修改收支單申請表() : conn.Close()
    End Sub

    <Fact>
    Public Sub 收支單_approved_with_a_signature_or_voided_with_a_reason()
        執行(Sub()
               以管理員身分()
               讀取("INSERT INTO 會計科目 (編號, 會計科目, 第一階, 第二階, 層級, 統制科目, 抵銷科目, 停用, 顯示) VALUES (N'9701001001', N'測交通費', N'測費用', N'測管理費', N'3', 0, 0, 0, 1)")
               Dim 圖 As New IO.MemoryStream()
               Using 點 As New Drawing.Bitmap(8, 4)
                   點.Save(圖, Drawing.Imaging.ImageFormat.Png)
               End Using
               讀取("INSERT INTO YD主管簽名檔管理 (圖片流水號, 簽名檔人名, 簽名檔圖片) VALUES (N'S9701', N'管理員', @p0)", 圖.ToArray())
               新增收支單("OE-20310304-001", "500")
               新增收支單("OE-20310304-002", "80")
               Dim 表 = MyProject.Forms.營運成本收支單審核
               開啟(表)
               表.收支單審核_dgv.CurrentCell = 表.收支單審核_dgv.Item(1, 列(表.收支單審核_dgv, "收支單號", "OE-20310304-001"))
               ' Each voucher has exactly one line, as 新增收支單 writes it.
               Assert.Equal(1, 表.費用清單_dgv.Rows.Count)
               表.圖片流水號_dgv.CurrentCell = 表.圖片流水號_dgv.Item(1, 列(表.圖片流水號_dgv, "圖檔編碼", "S9701"))
               Assert.NotNull(表.簽名圖_pb.Image)
               表.驗證碼_tb.Text = ""
               表.審核_bt.PerformClick()
               ' An empty 驗證碼 is refused with this message, and 審核人 stays empty.
               Assert.Contains("沒有簽名檔或簽名編碼，無法審核", 訊息)
               Assert.Equal("", 讀取("SELECT 審核人 FROM 公帳控制表 WHERE 支付單號 = N'OE-20310304-001'"))

               表.驗證碼_tb.Text = "V9701"
               表.審核_bt.PerformClick()
               Assert.Contains("審核完成", 訊息)
               ' Approval stores the chosen image code as 核准圖檔, together with the approver and the
               ' typed 簽名編碼.
               Assert.Equal("S9701", 讀取("SELECT 核准圖檔 FROM 公帳控制表 WHERE 支付單號 = N'OE-20310304-001' AND 審核人 = N'管理員' AND 簽名編碼 = N'V9701'"))
               Assert.Equal(True, 讀取("SELECT 公帳 FROM 公帳流水帳 WHERE 支付單號 = N'OE-20310304-001' AND 出納 = 1 AND 現金 = 0"))
               ' The list routine is called directly, with its own form's date pickers set to
               ' today, and it fills the shared da.
               MyProject.Forms.財務_收支單一覽表.開始日期_dtp.Value = Today : MyProject.Forms.財務_收支單一覽表.結束日期_dtp.Value = Today
               SQL_財務系統管理.SQL_營運成本收支單一覽表_查詢清單()
               Dim 一覽 As New DataSet : da.Fill(一覽) : conn.Close()
               Assert.Contains("OE-20310304-001", 一覽.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))

               表.收支單審核_dgv.CurrentCell = 表.收支單審核_dgv.Item(1, 列(表.收支單審核_dgv, "收支單號", "OE-20310304-002"))
               回答.Enqueue("金額有誤")
               表.作廢_bt.PerformClick()
               ' The queued text fills the void reason input; the void writes 作廢- plus the user
               ' into 審核人 and the reason into 備註.
               Assert.Equal("作廢-管理員", 讀取("SELECT 審核人 FROM 公帳控制表 WHERE 支付單號 = N'OE-20310304-002' AND 備註 = N'金額有誤'"))
               表.已作廢_bt.PerformClick()
               列(表.收支單審核_dgv, "收支單號", "OE-20310304-002")
           End Sub)
    End Sub
End Class
