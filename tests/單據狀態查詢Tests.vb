Imports YD_ERP_SYS.My

''' <summary>
''' Order-status query screen: the state and row colour per order, and the detail grids of a clicked
''' order.
''' </summary>
Public Class 單據狀態查詢Tests
    <Fact>
    Public Sub 業務的銷售單_show_their_state_and_colour_and_one_order_its_lines_purchases_and_warehouse_rows()
        執行(Sub()
               管理員登入()
               ' The order from 加銷售單 is expected as shipped, with one line, purchase PU000 plus 號
               ' and warehouse row E plus 號. The one made by 開單 for salesperson 8 is expected only
               ' as opened.
               Dim 號 = 新號(), 單號 = 加銷售單(號), 號2 = 新號()
               開單("8" & 號2, 號2)
               Dim 畫面 = CType(開啟("單據狀態查詢"), 單據狀態查詢)
               畫面.業務_cb.SelectedItem = "8"
               Dim 已出貨 = 找列(畫面.銷售單據_dgv, "單號", 單號), 已開 = 找列(畫面.銷售單據_dgv, "單號", "8" & 號2)
               Assert.Equal({"物料已出貨", "銷售單已開"}, {已出貨.Cells("單據狀態").Value, 已開.Cells("單據狀態").Value})
               ' Shipped orders are shown grey and merely opened ones white.
               Assert.Equal({Drawing.Color.LightGray, Drawing.Color.White}, {已出貨.DefaultCellStyle.BackColor, 已開.DefaultCellStyle.BackColor})

               點列(畫面.銷售單據_dgv, 已出貨.Index)
               Assert.Equal(單號, 畫面.單號_tb.Text)
               Assert.Equal("品" & 號, 畫面.銷售明細_dgv.Rows(0).Cells("品名").Value)
               Assert.Equal(1, 畫面.銷售明細_dgv.Rows.Count)
               Assert.Equal("供" & 號, 找列(畫面.採購清單_dgv, "資料流水號", "PU000" & 號).Cells("供應商").Value)
               Assert.Equal("盤盈", 找列(畫面.明細表_dgv, "執行號", "E" & 號).Cells("倉儲狀態").Value)
               畫面.Close()
           End Sub)
    End Sub
End Class
