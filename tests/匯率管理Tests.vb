Imports YD_ERP_SYS.My

''' <summary>
''' Checks the exchange-rate screen: loading the current month, refusing bad input, and saving
''' either to the current rate or into a chosen history month.
''' </summary>
Public Class 匯率管理Tests
    <Fact>
    Public Sub 匯率_shows_this_month_and_is_saved_for_this_month_or_into_the_chosen_month()
        執行(Sub()
               ' Today's year and month are formatted as the stored strings. That month is removed
               ' and reseeded so the screen loads known values.
               Dim 年 = Format(Today, "yyyy"), 月 = Format(Today, "MM")
               下SQL("DELETE FROM 歷史匯率表 WHERE (年 = N'2089') OR (年 = N'" & 年 & "' AND 月 = N'" & 月 & "')")
               下SQL("INSERT INTO 歷史匯率表 (年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率) VALUES (N'2089', N'01', 1, 1, 1, 11)")
               下SQL("INSERT INTO 歷史匯率表 (年, 月, 買進匯率, 賣出匯率, 中心匯率, 美金匯率) VALUES (N'" & 年 & "', N'" & 月 & "', 4.3, 4.5, 4.4, 33)")
               管理員登入()
               Dim 表 = CType(開啟("匯率管理"), 匯率管理)
               Assert.Equal({"4.3", "4.5", "33"}, {表.買進匯率_tb.Text, 表.賣出匯率_tb.Text, 表.美金匯率_tb.Text})
               Assert.True(表.歷史匯率_dgv.Rows.Count >= 2)

               表.修改_bt.PerformClick()
               表.買進匯率_tb.Text = "4.4"
               表.儲存修改_bt.PerformClick()
               ' Changing only the buying rate to 4.4 is refused.
               Assert.Equal("輸入資料有誤", 訊息.Last())

               表.修改_bt.PerformClick()
               表.買進匯率_tb.Text = "4.4" : 表.賣出匯率_tb.Text = "4.6" : 表.美金匯率_tb.Text = "30"
               ' The current rate shown equals the middle of buying and selling: (4.4 + 4.6) / 2 =
               ' 4.5, the value then saved to 匯率表.
               Assert.Equal("4.5", 表.目前匯率_tb.Text)
               表.儲存修改_bt.PerformClick()
               Assert.Equal("完成", 訊息.Last())
               Assert.Equal(4.5, CDbl(取值("SELECT 匯率 FROM 匯率表 WHERE 對應 = N'人民幣兌台幣'")))
               Assert.Equal(4.6, CDbl(取值("SELECT 賣出匯率 FROM 歷史匯率表 WHERE 年 = N'" & 年 & "' AND 月 = N'" & 月 & "'")))

               表.修改_bt.PerformClick()
               表.買進匯率_tb.Text = "4.8" : 表.賣出匯率_tb.Text = "5" : 表.美金匯率_tb.Text = "31"
               表.寫入歷史資料_cb.Checked = True
               表.DateTimePicker1.Value = New Date(2089, 2, 1)
               表.儲存修改_bt.PerformClick()
               ' With the history box ticked, the middle rate goes only to the chosen month: (4.8
               ' + 5) / 2 = 4.9. The current rate stays at 4.5 and the other 2089 month keeps its
               ' values.
               Assert.Equal(4.9, CDbl(取值("SELECT 中心匯率 FROM 歷史匯率表 WHERE 年 = N'2089' AND 月 = N'02'")))
               Assert.Equal(4.5, CDbl(取值("SELECT 匯率 FROM 匯率表 WHERE 對應 = N'人民幣兌台幣'")))
               Assert.Equal(1, CInt(取值("SELECT COUNT(*) FROM 歷史匯率表 WHERE 年 = N'2089' AND 月 = N'01' AND 美金匯率 = 11")))
               表.Close()
           End Sub)
    End Sub
End Class
