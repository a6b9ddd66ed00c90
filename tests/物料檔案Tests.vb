Imports YD_ERP_SYS.My

''' <summary>
''' On 物料檔案, the test adds materials for a fresh supplier code and edits one through the grid and
''' 修改. It then filters by name and stores a picture from the FTP folder into the material and loads
''' it back. Finally it deletes a ticked row, checking messages, the grid and 物料資料庫 at each step.
''' </summary>
Public Class 物料檔案Tests
    <Fact>
    Public Sub 物料_新增下一個料號_修改_圖片存入與下載_刪除()
        執行(Sub()
               重新以管理員登入()
               ' The supplier code is 3 followed by part of 唯一's value; the DELETE below clears
               ' any earlier materials with that prefix, so numbering starts at 0001.
               Dim 供應商 = "3" & 唯一().Substring(6)
               執行SQL("DELETE FROM 物料資料庫 WHERE 料號 LIKE N'" & 供應商 & "%'")
               開啟("物料檔案")
               Dim 表 = MyProject.Forms.物料檔案
               表.查詢_tb.Text = ""
               表.供應商編碼_cb.Text = ""
               表.新增_bt.PerformClick()
               ' An empty supplier code is refused with this message.
               Assert.Contains("資料有缺或有誤，請重新檢查", 訊息)

               表.供應商編碼_cb.Text = 供應商
               表.新增_bt.PerformClick()
               表.新增_bt.PerformClick()
               Assert.Contains("新增完成", 訊息)
               ' Each 新增 adds one material whose 料號 is the supplier code plus a four-digit
               ' sequence, so two clicks give 0001 and 0002.
               Assert.Equal(2, 表.物料_dgv.Rows.Count)
               Assert.Equal(供應商 & "0002", 表.物料_dgv.Rows(1).Cells("料號").Value)

               ' Edited in the grid and written back by 修改.
               With 表.物料_dgv.Rows(0)
                   ' The four edited cells are each checked against 物料資料庫 after 修改.
                   .Cells("成本").Value = 12.5
                   .Cells("品名").Value = "螺絲" & 供應商
                   .Cells("最低庫存量").Value = 5
                   .Cells("停用").Value = True
               End With
               表.修改_bt.PerformClick()
               Assert.Contains("修改完成", 訊息)
               Assert.Equal(12.5, CDbl(查值("SELECT 成本 FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0001'")))
               Assert.Equal("螺絲" & 供應商, 查值("SELECT 品名 FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0001'"))
               Assert.Equal(5.0, CDbl(查值("SELECT 最低庫存量 FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0001'")))
               Assert.Equal(True, 查值("SELECT 停用 FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0001'"))

               表.查詢_tb.Text = "螺絲"
               表.查詢_bt.PerformClick()
               ' Only the renamed row contains 螺絲.
               Assert.Equal(1, 表.物料_dgv.Rows.Count)

               ' The picture goes from the FTP folder into the material and comes back.
               Dim 圖檔 = 放入FTP圖檔(供應商 & ".png")
               選列(表.物料_dgv, "料號", 供應商 & "0001")
               表.檔案名稱_tb.Text = 供應商 & ".png"
               表.圖片修改_bt.PerformClick()
               ' The stored bytes equal the file that 放入FTP圖檔 placed, and 是否有圖 is set.
               Assert.Equal(圖檔, CType(查值("SELECT 圖片 FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0001'"), Byte()))
               Assert.Equal(True, 查值("SELECT 是否有圖 FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0001'"))
               表.料號_tb.Text = 供應商 & "0001"
               表.圖片下載_bt.PerformClick()
               ' 圖片下載 loads the picture by the 料號 typed into the box, and the test expects it to
               ' be 40 pixels wide.
               Assert.Equal(40, 表.物料圖_pb.Image.Width)

               表.查詢_tb.Text = ""
               表.查詢_bt.PerformClick()
               表.物料_dgv.Rows(1).Cells("刪除").Value = True
               回答.Enqueue("OK")
               表.刪除_bt.PerformClick()
               ' The queued OK confirms the deletion; only the ticked 0002 row is removed.
               Assert.Contains("刪除完成", 訊息)
               Assert.Equal(0, CInt(查值("SELECT COUNT(*) FROM 物料資料庫 WHERE 料號 = N'" & 供應商 & "0002'")))
               Assert.Equal(1, 表.物料_dgv.Rows.Count)
               表.Close()
           End Sub)
    End Sub
End Class
