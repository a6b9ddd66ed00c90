Imports YD_ERP_SYS.My

''' <summary>
''' Two orders for the same July 2033 dates are entered, one with a value in the last date argument
''' and one with it empty, plus an extra freight cost of 80 for the first. The month is queried on
''' 業績運費明細表, and the test checks which tab grid lists each order. The first order's payment cells
''' are then edited and saved, and the saved row is read back.
''' </summary>
Public Class 業績運費明細表Tests
    <Fact>
    Public Sub 完單與未完單的運費_一列的付款存檔()
        執行(Sub()
               以管理員身分()
               新增訂單("983001", "2033/07/01", "2033/07/03", "M983A", "N01", 10, 500, 0, "2033/07/10")
               新增訂單("983002", "2033/07/01", "2033/07/03", "M983A", "N01", 10, 400, 0, "")
               讀取("INSERT INTO 銷售衍生運費 (單號, 支出) VALUES (N'983001', 80)")
               Dim 表 = MyProject.Forms.業績運費明細表
               開啟(表)
               表.開始日期_dtp.Value = #7/1/2033# : 表.結束日期_dtp.Value = #7/31/2033#
               表.查詢_bt.PerformClick()
               Dim 格 = 表.業績運費1_dgv
               ' The 80 comes from the 銷售衍生運費 row inserted above; 列 throws when the order is
               ' missing, which makes the bare 列 calls below assertions too.
               Assert.Equal(80.0, CDbl(格.Rows(列(格, "單號", "983001")).Cells("衍伸運費").Value))
               列(表.業績運費2_dgv, "單號", "983002")
               列(表.業績運費4_dgv, "單號", "983002")
               ' Grid 3 is empty before any payment is saved, and it lists 983001 after 修改.
               Assert.Equal(0, 表.業績運費3_dgv.Rows.Count)

               表.TabControl1.SelectedIndex = 0
               Dim 行 = 格.Rows(列(格, "單號", "983001"))
               格.CurrentCell = 行.Cells("單號")
               行.Cells("付清").Value = True : 行.Cells("已付運費").Value = 500 : 行.Cells("備註").Value = "與983002合載" : 行.Cells("運費付款").Value = "2033/07/20"
               表.修改_bt.PerformClick()
               ' The WHERE clause ties one read to all four edited cells, so a single query checks
               ' 付清, 已付運費, 備註 and 運費付款 together.
               Assert.Equal(500.0, CDbl(讀取("SELECT 已付運費 FROM 銷售控制表 WHERE 單號 = N'983001' AND 運費已付 = 1 AND 合載 = N'與983002合載' AND 運費付款 = N'2033/07/20'")))
               列(表.業績運費3_dgv, "單號", "983001")
           End Sub)
    End Sub
End Class
