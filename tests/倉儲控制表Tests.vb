Imports YD_ERP_SYS.My

Public Class 倉儲控制表Tests
    <Fact>
    Public Sub 庫存_依倉庫與狀態_可領用與比例_隱藏歸零_明細刪除()
        執行(Sub()
               重新以管理員登入()
               Dim 號 = 唯一()
               ' From nine digits "123456789" this gives "Q123456789", and parts "27890001" and
               ' "27890002" from the last three digits.
               Dim 倉名 = "控倉" & 號, 倉號 = "Q" & 號, 狀態 = "控態" & 號, 料1 = "2" & 號.Substring(6) & "0001", 料2 = "2" & 號.Substring(6) & "0002"
               執行SQL("INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'1', N'" & 倉號 & "', N'" & 倉名 & "')")
               執行SQL("INSERT INTO 倉儲狀態 (狀態, 編碼) VALUES (N'" & 狀態 & "', N'S" & 號 & "')")
               執行SQL("INSERT INTO 物料訂製狀態 (訂製, 編碼) VALUES (N'一般" & 號 & "', N'M" & 號 & "')")
               執行SQL("INSERT INTO 物料資料庫 (料號, 供應商編號, 成本, 品名, 停用, 是否有圖, 最低庫存量) VALUES (N'" & 料1 & "', N'', 1, N'甲', 0, 0, 10)")
               執行SQL("INSERT INTO 物料資料庫 (料號, 供應商編號, 成本, 品名, 停用, 是否有圖, 最低庫存量) VALUES (N'" & 料2 & "', N'', 1, N'乙', 0, 0, 0)")
               ' 料1: 8 in and done, 3 still to go out, 5 still to come in; 料2: 2 in and 2 out, both done.
               Dim 明細 = Sub(流水 As String, 料 As String, 入 As Integer, 出 As Integer, 作業 As String)
                            執行SQL("INSERT INTO 倉儲明細表 (資料流水號, 執行單號, 倉級, 倉名編號, 料號, 入庫, 出庫, 備註, 狀態, 採購單號, 申請人, 申請日期, 審核人, 審核日期, 倉庫作業, 作業日期, 物料狀態, 訂製狀態) VALUES (N'" & 流水 & "', N'WH-" & 號 & "', N'1', N'" & 倉號 & "', N'" & 料 & "', " & 入 & ", " & 出 & ", N'', N'盤盈入庫', N'', N'管理員', N'2026/01/01', N'" & 作業 & "', N'', N'" & 作業 & "', N'', N'S" & 號 & "', N'M" & 號 & "')")
                        End Sub
               明細("WA" & 號, 料1, 8, 0, "管理員")
               明細("WB" & 號, 料1, 0, 3, "")
               明細("WC" & 號, 料1, 5, 0, "")
               明細("WD" & 號, 料2, 2, 0, "管理員")
               明細("WE" & 號, 料2, 0, 2, "管理員")
               開啟("倉儲控制表")
               Dim 表 = MyProject.Forms.倉儲控制表
               表.指定倉庫_cb.Text = 倉名
               表.倉儲狀態_cb.Text = 狀態
               表.不顯示歸零_ch.Checked = False
               表.查詢_bt.PerformClick()
               ' Column 1 of each bound row is the part number, so 料1 comes before 料2.
               Assert.Equal({料1, 料2}, 表.控制表_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CType(r.DataBoundItem, DataRowView)(1).ToString).ToArray())
               With 表.控制表_dgv.Rows(0)
                   ' Only rows with a 倉庫作業 count as stock: 8 for 料1.
                   Assert.Equal(8.0, CDbl(.Cells("庫存").Value))
                   Assert.Equal(3.0, CDbl(.Cells("未出庫").Value))
                   Assert.Equal(5.0, CDbl(.Cells("未入庫").Value))
                   ' 可領用 is stock less what is still to go out: 8 − 3 = 5. What is still to come
                   ' in, 5, is not added.
                   Assert.Equal(5.0, CDbl(.Cells("可領用").Value))
                   ' 5 of a minimum of 10: the bar is red to half its width.
                   Dim 比例 = CType(.Cells("庫存比例").FormattedValue, Drawing.Bitmap)
                   ' Pixel 45 lies inside the red part and pixel 55 past it, in white.
                   Assert.Equal(Drawing.Color.Red.ToArgb(), 比例.GetPixel(45, 18).ToArgb())
                   Assert.Equal(Drawing.Color.White.ToArgb(), 比例.GetPixel(55, 18).ToArgb())
               End With
               表.不顯示歸零_ch.Checked = True
               表.查詢_bt.PerformClick()
               ' 料2 has 2 in and 2 out, so it is hidden once zeros are left out.
               Assert.Equal(1, 表.控制表_dgv.Rows.Count)

               表.控制表_dgv.CurrentCell = 表.控制表_dgv.Rows(0).Cells(2)
               Assert.Equal(3, 表.明細_dgv.Rows.Count)
               選列(表.明細_dgv, "資料流水號", "WB" & 號)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Contains("刪除完成", 訊息)
               Assert.Null(查值("SELECT 料號 FROM 倉儲明細表 WHERE 資料流水號 = N'WB" & 號 & "'"))
               Assert.Equal(2, 表.明細_dgv.Rows.Count)
               ' With WB's 3 gone, nothing is left to go out, so 可領用 becomes 8 − 0 = 8.
               Assert.Equal(8.0, CDbl(表.控制表_dgv.Rows(0).Cells("可領用").Value))
               表.Close()
           End Sub)
    End Sub
End Class
