Imports YD_ERP_SYS.My

''' <summary>
''' Drives the 系統編碼規則 screen through its buttons and reads each code table back with SQL after every
''' step.
''' </summary>
Public Class 系統編碼規則Tests
    ''' <summary>
    ''' Logs in as administrator, then reuses the screen if it is already showing and opens it
    ''' through the menu only otherwise, so both tests work on the same form.
    ''' </summary>
    Private Function 表() As 系統編碼規則
        管理員登入()
        If MyProject.Forms.系統編碼規則.Visible Then Return MyProject.Forms.系統編碼規則
        Return CType(開啟("系統編碼規則"), 系統編碼規則)
    End Function

    <Fact>
    Public Sub 職稱_is_added_once_renamed_also_in_人事資料表_and_使用者權限管理表_and_deleted()
        執行(Sub()
               ' 號 is appended to every name, so one run's rows differ from rows left by other
               ' runs, and the duplicate check fires only where the test intends it.
               Dim 號 = 新號(), 職 = "職" & 號, 新職 = "新職" & 號
               Dim 畫面 = 表()
               畫面.職稱_tb.Text = 職
               畫面.級別_cb.SelectedItem = "05"
               畫面.職稱新增_bt.PerformClick()
               ' The new 職稱清單 row stores the 級別 picked in the combo box.
               Assert.Equal("05", 取值("SELECT 級別 FROM 職稱清單 WHERE 職稱 = N'" & 職 & "'"))
               選到(畫面.職稱_dgv, "職稱", 職)
               畫面.職稱新增_bt.PerformClick()
               ' A second add of the same name is refused; comparing the whole message list also
               ' shows that the first add gave exactly one message.
               Assert.Equal({"新增完成", "資料重複，請從新輸入或檢查"}, 訊息.ToArray())

               加人事("HR000" & 號, "人" & 號, "A1" & 號)
               下SQL("UPDATE 人事資料表 SET 職務 = N'" & 職 & "' WHERE 流水號 = N'HR000" & 號 & "'")
               下SQL("INSERT INTO 使用者權限管理表 (姓名, 帳號, 職稱, 級別) VALUES (N'人" & 號 & "', N'k" & 號 & "', N'" & 職 & "', N'05')")
               選到(畫面.職稱_dgv, "職稱", 職)
               回答.Enqueue(新職)
               畫面.職稱修改_bt.PerformClick()
               Assert.Equal("修改完成", 訊息.Last())
               ' The renamed row keeps its 級別 "05", and the new name also replaces the old one in
               ' the person's 職務 and the account's 職稱 set just above.
               Assert.Equal("05", 取值("SELECT 級別 FROM 職稱清單 WHERE 職稱 = N'" & 新職 & "'"))
               Assert.Equal(新職, 取值("SELECT 職務 FROM 人事資料表 WHERE 流水號 = N'HR000" & 號 & "'"))
               Assert.Equal(新職, 取值("SELECT 職稱 FROM 使用者權限管理表 WHERE 帳號 = N'k" & 號 & "'"))

               選到(畫面.職稱_dgv, "職稱", 新職)
               回答.Enqueue("OK")
               畫面.職稱刪除_bt.PerformClick()
               Assert.Equal("刪除完成", 訊息.Last())
               ' A Null lookup means no row is left.
               Assert.Null(取值("SELECT 職稱 FROM 職稱清單 WHERE 職稱 = N'" & 新職 & "'"))
               畫面.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub 地區碼_倉儲狀態_物料訂製狀態_送貨起車參數_年份_are_added_edited_and_deleted()
        執行(Sub()
               Dim 號 = 新號()
               Dim 畫面 = 表()
               '地區碼: 新增, 重複, 改名, 刪除
               畫面.地區_tb.Text = "區" & 號 : 畫面.地區編碼_cb.SelectedItem = "7"
               畫面.地區碼新增_bt.PerformClick()
               選到(畫面.地區碼_dgv, "地區", "區" & 號)
               畫面.地區碼新增_bt.PerformClick()
               ' Same pattern as 職稱; 訊息 holds only this test's messages, so these two are the
               ' whole list.
               Assert.Equal({"新增完成", "資料重複，請從新輸入或檢查"}, 訊息.ToArray())
               選到(畫面.地區碼_dgv, "地區", "區" & 號)
               回答.Enqueue("新區" & 號)
               畫面.地區碼修改_bt.PerformClick()
               ' A rename keeps the 編碼 "7" chosen at insert.
               Assert.Equal("7", 取值("SELECT 編碼 FROM 地區碼 WHERE 地區 = N'新區" & 號 & "'"))
               選到(畫面.地區碼_dgv, "地區", "新區" & 號)
               回答.Enqueue("OK")
               畫面.地區碼刪除_bt.PerformClick()
               Assert.Null(取值("SELECT 編碼 FROM 地區碼 WHERE 地區 = N'新區" & 號 & "'"))

               '倉儲狀態: 一個沒用過的編碼
               Dim 碼 = Enumerable.Range(0, 10).Select(Function(i) i.ToString()).First(Function(c) 取值("SELECT 編碼 FROM 倉儲狀態 WHERE 編碼 = N'" & c & "'") Is Nothing)
               畫面.倉儲狀態_tb.Text = "倉" & 號 : 畫面.倉儲編碼_cb.SelectedItem = 碼
               畫面.倉狀碼新增_bt.PerformClick()
               ' 碼 is the first digit from 0 to 9 with no 倉儲狀態 row, so the add can't hit a
               ' duplicate code; First throws if all ten digits are taken.
               Assert.Equal(碼, 取值("SELECT 編碼 FROM 倉儲狀態 WHERE 狀態 = N'倉" & 號 & "'"))
               選到(畫面.倉儲狀態_dgv, "狀態", "倉" & 號)
               回答.Enqueue("OK")
               畫面.倉狀碼刪除_bt.PerformClick()
               Assert.Null(取值("SELECT 編碼 FROM 倉儲狀態 WHERE 狀態 = N'倉" & 號 & "'"))

               '物料訂製狀態: 編碼 MA 加四位數, 接在最後一筆之後
               Dim 前 = 取值("SELECT TOP (1) 編碼 FROM 物料訂製狀態 ORDER BY 編碼 DESC")
               畫面.訂製內容_tb.Text = "訂" & 號
               畫面.料定新增_bt.PerformClick()
               ' Worked example: if the last code read before the add was MA0041, Right gives
               ' "0041", 41 + 1 = 42, formatted as "MA0042"; an empty table gives MA0001.
               Dim 編碼 = "MA" & Format(If(前 Is Nothing, 0, CInt(Right(前.ToString, 4))) + 1, "0000")
               Assert.Equal(編碼, 取值("SELECT 編碼 FROM 物料訂製狀態 WHERE 訂製 = N'訂" & 號 & "'"))
               選到(畫面.料定狀態_dgv, "訂製", "訂" & 號)
               回答.Enqueue("新訂" & 號)
               畫面.料定修改_bt.PerformClick()
               Assert.Equal(編碼, 取值("SELECT 編碼 FROM 物料訂製狀態 WHERE 訂製 = N'新訂" & 號 & "'"))
               選到(畫面.料定狀態_dgv, "訂製", "新訂" & 號)
               回答.Enqueue("OK")
               畫面.料定刪除_bt.PerformClick()
               Assert.Null(取值("SELECT 訂製 FROM 物料訂製狀態 WHERE 編碼 = N'" & 編碼 & "'"))

               '送貨起車參數: 三格都要填, 修改不問 InputBox
               畫面.地點_tb.Text = "點" & 號 : 畫面.運費_tb.Text = "" : 畫面.低售_tb.Text = "20,000"
               畫面.送貨新增_bt.PerformClick()
               ' An empty 運費 is refused even when the other two boxes are filled.
               Assert.Equal("資料有缺或有誤，請重新檢查", 訊息.Last())
               畫面.地點_tb.Text = "點" & 號 : 畫面.運費_tb.Text = "1,500" : 畫面.低售_tb.Text = "20,000"
               畫面.送貨新增_bt.PerformClick()
               選到(畫面.送貨運費_dgv, "地區", "點" & 號)
               ' Picking the row fills the box with the stored fee in thousands-separated form.
               Assert.Equal("1,500", 畫面.運費_tb.Text)
               畫面.運費_tb.Text = "1,800"
               畫面.送貨修改_bt.PerformClick()
               ' The edit saves the box's 1,800 directly, with no answer queued for it.
               Assert.Equal(1800.0, CDbl(取值("SELECT 起車 FROM 送貨起車參數 WHERE 地區 = N'點" & 號 & "'")))
               選到(畫面.送貨運費_dgv, "地區", "點" & 號)
               回答.Enqueue("OK")
               畫面.送貨刪除_bt.PerformClick()
               Assert.Null(取值("SELECT 地區 FROM 送貨起車參數 WHERE 地區 = N'點" & 號 & "'"))

               '年份清單
               畫面.年份_tb.Text = "Y" & 號
               畫面.年份_新增_bt.PerformClick()
               選到(畫面.年份_dgv, "年份", "Y" & 號)
               回答.Enqueue("Z" & 號)
               畫面.年份_修改_bt.PerformClick()
               選到(畫面.年份_dgv, "年份", "Z" & 號)
               回答.Enqueue("OK")
               畫面.年份_刪除_bt.PerformClick()
               Assert.Null(取值("SELECT 年份 FROM 年份清單 WHERE 年份 = N'Z" & 號 & "'"))
               ' Four edits ran here (地區碼, 物料訂製狀態, 送貨起車參數, 年份), each showing 修改完成 once; 倉儲狀態 had
               ' none.
               Assert.Equal(4, 訊息.Where(Function(m) m = "修改完成").Count())
               畫面.Close()
           End Sub)
    End Sub
End Class
