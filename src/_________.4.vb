Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only row cells change size; column headers keep their own font. Each grid gets its own Font
    ''' object.
    ''' </summary>
    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        單據彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        財務彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        明細_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
    End Sub
End Class
