Imports YD_ERP_SYS.My

Public Class 銷售分析表Tests
    ''' <summary>
    ''' The 單號 cells from top to bottom.
    ''' </summary>
    Private Function 單號們(表 As DataGridView) As String()
        Return 表.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("單號").Value.ToString).ToArray()
    End Function

    <Fact>
    Public Sub 區間內的物料_它項_備註_稅金_運費與廠商彙總()
        執行(Sub()
               以管理員身分()
               讀取("INSERT INTO 供應商資料表 (編號, 簡稱) VALUES (N'V981', N'測試九八一'), (N'V980', N'測試九八零')")
               讀取("INSERT INTO 物料資料庫 (料號, 供應商編號, 品名) VALUES (N'M981A', N'V981', N'測試馬達'), (N'1981X', N'V981', N'測試安裝'), (N'M981B', N'V980', N'測試水泵')")
               新增訂單("981001", "2033/04/01", "2033/04/05", "M981A", "N01", 100, 300, 50, "")
               新增訂單("981002", "2033/04/02", "2033/04/06", "1981X", "N01", 30, 0, 0, "")
               新增訂單("981003", "2033/04/03", "2033/04/07", "M981B", "N01", 300, 0, 0, "")
               讀取("UPDATE 銷售明細表 SET 含稅 = 1 WHERE 單號 = N'981003'")
               讀取("INSERT INTO 銷售備註表 (資料流水號, 單號, 備註, 收入, 支出) VALUES (N'SR000981001', N'981001', N'吊車', 0, 120)")
               Dim 表 = MyProject.Forms.銷售分析表
               開啟(表)
               表.依開單日期_ch.Checked = False
               表.開始日期_dtp.Value = #4/1/2033# : 表.結束日期_dtp.Value = #4/30/2033#
               表.查詢_bt.PerformClick()
               ' With 依開單日期 off, orders are matched on 交貨; 981002 is absent because its 料號 1981X
               ' is listed under 它項.
               Assert.Equal({"981003", "981001"}, 單號們(表.物料明細_dgv))
               ' 售價 is 數量 × 單價: 2 × 200, and 2 × 600 × 1.05 where 含稅.
               Assert.Equal({1260.0, 400.0}, 表.物料明細_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells("售價").Value)).ToArray())
               Assert.Equal({"981002"}, 單號們(表.它項明細_dgv))
               ' For 它項, 售價 is 2 × 單價 with no tax factor.
               Assert.Equal(2 * CDbl(表.它項明細_dgv.Item("單價", 0).Value), CDbl(表.它項明細_dgv.Item("售價", 0).Value))
               Assert.Equal({"981001"}, 單號們(表.銷售備註_dgv))
               ' Only 981001 was given 稅金 (50).
               Assert.Equal({"981001"}, 單號們(表.稅金_dgv))
               Assert.Equal(300.0, CDbl(表.運費_dgv.Rows(列(表.運費_dgv, "單號", "981001")).Cells("運費").Value))
               With 表.廠商彙總_dgv.Rows(列(表.廠商彙總_dgv, "供應商", "測試九八一"))
                   ' 200 is 2 × 100 for M981A; 1981X, also from V981, is not counted here.
                   Assert.Equal(200.0, CDbl(.Cells("成本預估").Value))
                   ' 200 of 800: the bar fills a quarter of its width.
                   Dim 比例 = CType(.Cells("成本佔比").FormattedValue, Drawing.Bitmap)
                   ' The total is 200 + 2 × 300 = 800, so the green part ends between x = 20 and x
                   ' = 30.
                   Assert.Equal(Drawing.Color.LimeGreen.ToArgb(), 比例.GetPixel(20, 18).ToArgb())
                   Assert.Equal(Drawing.Color.White.ToArgb(), 比例.GetPixel(30, 18).ToArgb())
               End With

               表.開始日期_dtp.Value = #5/1/2033# : 表.結束日期_dtp.Value = #5/31/2033#
               表.查詢_bt.PerformClick()
               ' A May range empties every grid, so no row from the April query stays.
               For Each 格 In {表.物料明細_dgv, 表.它項明細_dgv, 表.銷售備註_dgv, 表.稅金_dgv, 表.運費_dgv, 表.廠商彙總_dgv}
                   Assert.Equal(0, 格.Rows.Count)
               Next
           End Sub)
    End Sub
End Class
