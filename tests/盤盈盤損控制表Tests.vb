Imports YD_ERP_SYS.My

''' <summary>
''' 加銷售單 creates an order with a 倉儲明細表 row under execution number E plus the new number. The test
''' gives that material a 12×8 picture, opens 盤盈盤損控制表 from the menu, and clicks the document row. It
''' checks the header and single line it shows, then clicks the line to check the picture.
''' </summary>
Public Class 盤盈盤損控制表Tests
    <Fact>
    Public Sub 執行單據_are_listed_one_shows_its_lines_and_a_line_its_material_picture()
        執行(Sub()
               管理員登入()
               ' 新號 gives six clock-based digits, so the codes that 加銷售單 builds do not clash
               ' within a run.
               Dim 號 = 新號()
               加銷售單(號)
               Dim 圖 As New IO.MemoryStream()
               Using 點陣 As New Drawing.Bitmap(12, 8)
                   點陣.Save(圖, Drawing.Imaging.ImageFormat.Png)
               End Using
               Using 連線 As New SqlClient.SqlConnection(ConString), 命令 As New SqlClient.SqlCommand("UPDATE 物料資料庫 SET 是否有圖 = 1, 圖片 = @圖 WHERE 料號 = @料號", 連線)
                   命令.Parameters.AddWithValue("@圖", 圖.ToArray())
                   命令.Parameters.AddWithValue("@料號", "P" & 號)
                   連線.Open()
                   命令.ExecuteNonQuery()
               End Using
               Dim 畫面 = CType(開啟("盤盈盤損控制表"), 盤盈盤損控制表)
               點列(畫面.調庫單據_dgv, 找列(畫面.調庫單據_dgv, "執行單號", "E" & 號).Index)
               ' The applicant, the date 2029/05/02, 工廠品, and 入庫 2 all come from the warehouse row
               ' that 加銷售單 inserts.
               Assert.Equal({"E" & 號, "管理員"}, {畫面.調庫單號_tb.Text, 畫面.申請人_tb.Text})
               Assert.Equal(New Date(2029, 5, 2), 畫面.申請日期_dtp.Value.Date)
               Assert.Equal(1, 畫面.調庫明細_dgv.Rows.Count)
               Assert.Equal({"工廠品", "2"}, {畫面.調庫明細_dgv.Rows(0).Cells("倉名").Value.ToString, 畫面.調庫明細_dgv.Rows(0).Cells("盤盈").Value.ToString})
               點列(畫面.調庫明細_dgv, 0)
               ' Clicking the line loads its material's picture, the 12×8 bitmap stored above.
               Assert.Equal(New Drawing.Size(12, 8), 畫面.物料圖1_pb.Image.Size)
               畫面.Close()
           End Sub)
    End Sub
End Class
