' Applies the size chosen in 字體_NUD to the row font of three grids and disposes of the fonts they
' replaced.
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        ' The old fonts are kept until all three new fonts are assigned, so they can be disposed
        ' afterwards.
        Dim 舊字體1 As Font = 單據彙總_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體2 As Font = 財務彙總_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體3 As Font = 明細_dgv.RowsDefaultCellStyle.Font
        單據彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        財務彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        明細_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        If 舊字體1 IsNot Nothing Then 舊字體1.Dispose()
        ' Identity checks make a font shared by several grids get disposed only once.
        If 舊字體2 IsNot Nothing AndAlso 舊字體2 IsNot 舊字體1 Then 舊字體2.Dispose()
        If 舊字體3 IsNot Nothing AndAlso 舊字體3 IsNot 舊字體1 AndAlso 舊字體3 IsNot 舊字體2 Then 舊字體3.Dispose()
    End Sub
End Class
