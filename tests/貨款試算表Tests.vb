Imports YD_ERP_SYS.My

''' <summary>
''' Checks 貨款試算表 against two orders of the same day, one with 倉儲狀態 N03 and one with N01.
''' </summary>
Public Class 貨款試算表Tests
    <Fact>
    Public Sub 區間內N03貨品的廠商彙總與物料明細()
        執行(Sub()
               以管理員身分()
               讀取("INSERT INTO 供應商資料表 (編號, 簡稱) VALUES (N'V982', N'測試九八二')")
               讀取("INSERT INTO 物料資料庫 (料號, 供應商編號, 品名) VALUES (N'M982A', N'V982', N'測試水箱')")
               新增訂單("982001", "2033/06/01", "2033/06/03", "M982A", "N03", 70, 0, 0, "")
               新增訂單("982002", "2033/06/01", "2033/06/03", "M982A", "N01", 90, 0, 0, "")
               讀取("UPDATE 銷售明細表 SET 含稅 = 1 WHERE 單號 = N'982001'")
               Dim 表 = MyProject.Forms.貨款試算表
               開啟(表)
               表.依開單日期_ch.Checked = True
               表.開始日期_dtp.Value = #6/1/2033# : 表.結束日期_dtp.Value = #6/1/2033#
               表.查詢_bt.PerformClick()
               ' Only the N03 order's line is listed.
               Assert.Equal({"982001"}, 表.物料明細_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("單號").Value.ToString).ToArray())
               ' 金額 is 數量 × 單價 × 1.05 where 含稅: 2 × 140 × 1.05.
               Assert.Equal(294.0, CDbl(表.物料明細_dgv.Rows(0).Cells("金額").Value), 6)
               ' 列 finds the supplier's row by its 供應商 cell.
               With 表.廠商彙總_dgv.Rows(列(表.廠商彙總_dgv, "供應商", "測試九八二"))
                   ' 預估進貨 is the line's cost, 2 × 70 = 140, and 含稅 does not change it.
                   Assert.Equal(140.0, CDbl(.Cells("預估進貨").Value))
                   ' The one supplier holds the whole total: the bar fills its width.
                   Assert.Equal(Drawing.Color.LimeGreen.ToArgb(), CType(.Cells("成本佔比").FormattedValue, Drawing.Bitmap).GetPixel(95, 18).ToArgb())
               End With
           End Sub)
    End Sub
End Class
