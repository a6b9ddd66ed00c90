Imports YD_ERP_SYS.My

''' <summary>
''' Order-completion screen: finding a shipped order by number and crediting it with a date and a
''' bonus basis.
''' </summary>
Public Class 業績單據完單設定Tests
    <Fact>
    Public Sub 出貨結清的單_is_found_by_number_and_credited_with_a_date_and_a_bonus_basis()
        執行(Sub()
               管理員登入()
               Dim 號 = 新號(), 單號 = 加銷售單(號)
               下SQL("INSERT INTO 業績機算基礎 (獎金計算, 階級1, 比例1) VALUES (N'完" & 號 & "', 0, 5)")
               Dim 畫面 = CType(開啟("業績單據完單設定"), 業績單據完單設定)
               畫面.查詢單號_tb.Text = 單號
               畫面.查詢_bt.PerformClick()
               ' A search by number lists that order alone, with a sales total of 200.
               Assert.Equal(1, 畫面.彙總1_dgv.Rows.Count)
               Assert.Equal(200.0, CDbl(畫面.彙總1_dgv.Rows(0).Cells("銷貨總額").Value))

               點列(畫面.彙總1_dgv, 0)
               Assert.Equal(單號, 畫面.業務單號_tb.Text)
               畫面.獎金基礎_ch.SelectedItem = "完" & 號
               畫面.開始日期_dtp.Value = New Date(2029, 6, 30)
               畫面.存檔_bt.PerformClick()
               ' Once credited, the order leaves the list of open orders.
               Assert.Equal(0, 畫面.彙總1_dgv.Rows.Count)
               ' The stored credit date is the picker's displayed text, stored together with the
               ' chosen basis.
               Assert.Equal({畫面.開始日期_dtp.Text, "完" & 號}, {取值("SELECT 轉業績日期 FROM 銷售控制表 WHERE 單號 = N'" & 單號 & "'"), 取值("SELECT 獎金基礎 FROM 銷售控制表 WHERE 單號 = N'" & 單號 & "'")})

               畫面.已完單_bt.PerformClick()
               ' 已完單 lists credited orders, now including this one with its date.
               Assert.Equal(畫面.開始日期_dtp.Text, 畫面.彙總1_dgv.Rows(0).Cells("轉業績日期").Value)
               Assert.Equal(1, 畫面.彙總1_dgv.Rows.Count)
               畫面.Close()
           End Sub)
    End Sub
End Class
