Imports YD_ERP_SYS.My

''' <summary>
''' Bonus-basis screen: a basis is added once, edited, and deleted only while no order refers to it.
''' </summary>
Public Class 業務獎金計算基礎Tests
    <Fact>
    Public Sub 獎金基礎_is_added_once_edited_and_deleted_only_when_no_order_uses_it()
        執行(Sub()
               管理員登入()
               Dim 號 = 新號(), 基礎 = "基" & 號
               Dim 畫面 = CType(開啟("業務獎金計算基礎"), 業務獎金計算基礎)
               畫面.基礎_tb.Text = 基礎 : 畫面.階級1_nud.Value = 100000 : 畫面.比例1_nud.Value = 3 : 畫面.階級10_nud.Value = 900000 : 畫面.比例10_nud.Value = 12
               畫面.新增_bt.PerformClick()
               畫面.新增_bt.PerformClick()
               ' The second add with the same name is refused.
               Assert.Equal({"新增完成!!!", "以有資料不可新增!!!"}, 訊息.ToArray())
               Assert.Equal(12.0, CDbl(取值("SELECT 比例10 FROM 業績機算基礎 WHERE 獎金計算 = N'" & 基礎 & "'")))

               畫面.基礎_tb.Text = "" : 畫面.階級1_nud.Value = 0
               點列(畫面.彙總1_dgv, 找列(畫面.彙總1_dgv, "獎金計算", 基礎).Index)
               ' The fields were cleared first, so this shows that clicking the row reloads them
               ' from the stored record.
               Assert.Equal(基礎, 畫面.基礎_tb.Text)
               Assert.Equal({100000D, 900000D}, {畫面.階級1_nud.Value, 畫面.階級10_nud.Value})
               畫面.階級2_nud.Value = 200000
               畫面.修改_bt.PerformClick()
               Assert.Equal("修改完成!!!", 訊息.Last())
               ' The edit writes 階級2 into the same record.
               Assert.Equal(200000.0, CDbl(取值("SELECT 階級2 FROM 業績機算基礎 WHERE 獎金計算 = N'" & 基礎 & "'")))

               開單("8" & 號, 號)
               下SQL("UPDATE 銷售控制表 SET 獎金基礎 = N'" & 基礎 & "' WHERE 單號 = N'8" & 號 & "'")
               畫面.刪除_bt.PerformClick()
               ' While an order's 獎金基礎 names this basis, the delete is refused.
               Assert.Equal("該資料已經有被引用不可刪除!!!", 訊息.Last())
               下SQL("UPDATE 銷售控制表 SET 獎金基礎 = N'' WHERE 單號 = N'8" & 號 & "'")
               畫面.刪除_bt.PerformClick()
               ' Emptying that reference lets the delete go through.
               Assert.Equal("刪除完成!!!", 訊息.Last())
               Assert.Null(取值("SELECT 獎金計算 FROM 業績機算基礎 WHERE 獎金計算 = N'" & 基礎 & "'"))
               ' The grid is reloaded without the deleted basis.
               Assert.DoesNotContain(基礎, 畫面.彙總1_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
               畫面.Close()
           End Sub)
    End Sub
End Class
