' Fills the 外埔報表 grid: it unbinds the grid, clears ds5, sets row height from the spacing
' checkboxes, loads the query result through da into ds5, binds the first table, then hides and
' sizes columns by position and formats 金額.
Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單4()

        外埔報表_dgv.DataSource = Nothing
        ds5.Clear()


        With 外埔報表_dgv
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersHeight = 25  'DataGridView的行高
            .AllowUserToAddRows = False '表示不要預設的空白行
            Dim DATAGRIDVIEWROW As DataGridViewRow 'DataGridView的行
            DATAGRIDVIEWROW = .RowTemplate
            DATAGRIDVIEWROW.MinimumHeight = 25  'DataGridView的行最小高度
            ' Height changes only when exactly one checkbox is ticked; any other combination keeps
            ' the template's previous height.
            If 小間距_ch.Checked = False And 中間距_ch.Checked = False And 大間距_ch.Checked = True Then
                DATAGRIDVIEWROW.Height = 95 'DataGridView的行高
            ElseIf 小間距_ch.Checked = False And 中間距_ch.Checked = True And 大間距_ch.Checked = False Then
                DATAGRIDVIEWROW.Height = 60 'DataGridView的行高
            ElseIf 小間距_ch.Checked = True And 中間距_ch.Checked = False And 大間距_ch.Checked = False Then
                DATAGRIDVIEWROW.Height = 25 'DataGridView的行高
            End If
            SQL_跨介面共用.SQL_應負帳款_外埔報表()
            ' The fill runs after the shared SQL routine, and conn is closed once the table is
            ' bound.
            da.Fill(ds5)
            外埔報表_dgv.DataSource = ds5.Tables(0)
            conn.Close()

            ' Columns are addressed by position, so the query must return at least seven columns
            ' in this order, plus one named 金額.
            .Columns(0).Visible = False '隱藏資料行
            .Columns(1).FillWeight = 100  '設定第幾個欄位為幾寬
            .Columns(2).FillWeight = 250
            .Columns(3).FillWeight = 80
            .Columns(4).FillWeight = 90
            .Columns(5).Visible = False '隱藏資料行
            .Columns(6).Visible = False '隱藏資料行
            '將欄位內的所有資料套用逗號千分位格式
            .Columns("金額").DefaultCellStyle.Format = "#,##0"
            '將欄位內的所有資料套用靠中間對齊
            .Columns("金額").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With


    End Sub

End Class
