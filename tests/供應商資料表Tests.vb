Imports YD_ERP_SYS.My

Public Class 供應商資料表Tests
    <Fact>
    Public Sub 供應商_新增下一個地區編號_查詢_修改_刪除()
        執行(Sub()
               重新以管理員登入()
               開啟("供應商資料表")
               Dim 表 = MyProject.Forms.供應商資料表
               Dim 名 = "供" & 唯一()
               表.查詢_tb.Text = ""
               表.地區編碼_cb.Text = "Y"
               表.簡稱_tb.Text = ""
               表.新增_bt.PerformClick()
               ' An empty short name is refused. The region code "Y" is set first so the next
               ' click uses it.
               Assert.Contains("資料有缺或有誤，請重新檢查", 訊息)

               Dim 前 = 查值("SELECT TOP (1) 編號 FROM 供應商資料表 WHERE 編號 LIKE N'Y%' ORDER BY 編號 DESC")
               ' Predicts the next code among Y codes only: the last one plus one, in three
               ' digits. For example, "Y041" gives Right 3 "041", then 42, so "Y042". With no Y
               ' rows it gives "Y001".
               Dim 編號 = "Y" & Format(If(前 Is Nothing, 0, Val(Right(前.ToString, 3))) + 1, "000")
               表.簡稱_tb.Text = 名
               表.供應商_tb.Text = 名 & "公司"
               表.公司地址_tb.Text = "台中市測試路1號"
               表.新增_bt.PerformClick()
               Assert.Contains("新增完成", 訊息)
               Assert.Equal(編號, 查值("SELECT 編號 FROM 供應商資料表 WHERE 簡稱 = N'" & 名 & "'"))

               ' Partial keyword, region code and region name, all required.
               表.精準查詢_ch.Checked = True
               表.地區_cb.Text = "台中"
               表.查詢_tb.Text = 名.Substring(3)
               表.查詢_bt.PerformClick()
               ' 名 is "供" plus nine digits, so Substring(3) keeps its last seven digits. That is a
               ' partial keyword, and it must still find exactly this one supplier.
               Assert.Equal(1, 表.供應商_dgv.Rows.Count)
               選列(表.供應商_dgv, "簡稱", 名)
               Assert.Equal(編號, 表.編號_tb.Text)
               Assert.Equal(名 & "公司", 表.供應商_tb.Text)

               表.電話1_tb.Text = "04-22223333"
               表.KR1_nud.Value = 3
               表.停用_ch.Checked = True
               表.修改_bt.PerformClick()
               Assert.Contains("修改完成", 訊息)
               Assert.Equal("04-22223333", 查值("SELECT 電話1 FROM 供應商資料表 WHERE 編號 = N'" & 編號 & "'"))
               ' KR1 comes back as a number, so CDbl compares it with 3.0 whatever its column
               ' type.
               Assert.Equal(3.0, CDbl(查值("SELECT KR1 FROM 供應商資料表 WHERE 編號 = N'" & 編號 & "'")))
               Assert.Equal(True, 查值("SELECT 停用 FROM 供應商資料表 WHERE 編號 = N'" & 編號 & "'"))
               ' The date is stored as text in "yyyy/MM/dd", the same as the picker's value on the
               ' screen.
               Assert.Equal(Format(表.登入日期_dtp.Value, "yyyy/MM/dd"), 查值("SELECT 登入日期 FROM 供應商資料表 WHERE 編號 = N'" & 編號 & "'"))

               ' Not precise: the code or the address may match, the keyword still must.
               表.精準查詢_ch.Checked = False
               表.查詢_tb.Text = 名 & "無"
               表.查詢_bt.PerformClick()
               ' Appending "無" makes a keyword no supplier holds, so even the looser match lists
               ' nothing.
               Assert.Equal(0, 表.供應商_dgv.Rows.Count)

               ' Region 9 without a keyword lists region 9 only (it used to run the previous SQL).
               表.查詢_tb.Text = ""
               表.地區編碼_cb.Text = "9"
               表.查詢_bt.PerformClick()
               ' Assert.All also passes on an empty grid. It only proves that no listed code
               ' starts with anything but "9".
               Assert.All(表.供應商_dgv.Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.StartsWith("9", r.Cells("編號").Value.ToString))

               表.地區編碼_cb.Text = "Y"
               表.查詢_tb.Text = 名
               表.查詢_bt.PerformClick()
               選列(表.供應商_dgv, "簡稱", 名)
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               Assert.Contains("刪除完成", 訊息)
               ' 編號 is unique, so a Null here shows the delete removed the supplier's row.
               Assert.Null(查值("SELECT 編號 FROM 供應商資料表 WHERE 編號 = N'" & 編號 & "'"))
               表.Close()
           End Sub)
    End Sub
End Class
