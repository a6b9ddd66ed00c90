' Reloads the material list grid from a shared query filtered by the supplier combo and the search
' box, then cleans and colours each row. The grid is unbound and the dataset cleared, the two
' filter values go into PA1 and PA2, the shared SQL routine is called, and da fills ds, whose
' first table becomes the data source. Each row then gets a fallback warehouse name, zero for
' empty quantities and a back colour based on stock plus incoming minus outgoing, while the
' progress bar advances and is finally reset.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class 一般性申請採購單
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單()
        物料清單_dgv.DataSource = Nothing '清除DataGridView DataSource
        ds.Clear() '清除表
        物料清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料清單_dgv.ColumnHeadersHeight = 40
        物料清單_dgv.AllowUserToAddRows = False
        物料清單_dgv.RowTemplate.Height = 35

        PA1 = ""
        PA2 = ""

        ' The filters are assigned before the shared query routine and da.Fill run, so this order
        ' must be kept.
        PA2 = 供應商編碼_cb.Text
        PA1 = 查詢_tb.Text

        SQL_跨介面共用.SQL_盤盈盤損申請_物料清單()
        ' Fill adds rows to ds, so the earlier ds.Clear stops results from earlier searches from
        ' piling up.
        da.Fill(ds)
        物料清單_dgv.DataSource = ds.Tables(0)
        conn.Close()
        物料清單_dgv.Columns.Item(0).FillWeight = 80
        物料清單_dgv.Columns.Item(1).FillWeight = 80
        物料清單_dgv.Columns.Item(2).FillWeight = 100
        物料清單_dgv.Columns.Item(3).FillWeight = 200

        物料清單_dgv.Columns.Item(4).FillWeight = 80
        物料清單_dgv.Columns.Item(5).FillWeight = 80
        物料清單_dgv.Columns.Item(6).FillWeight = 50
        物料清單_dgv.Columns.Item(7).FillWeight = 50
        物料清單_dgv.Columns.Item(8).FillWeight = 50
        物料清單_dgv.Columns.Item(9).FillWeight = 50

        物料清單_dgv.Columns(10).Visible = False
        物料清單_dgv.Columns(11).Visible = False
        物料清單_dgv.Columns(12).Visible = False
        物料清單_dgv.Columns(13).Visible = False
        物料清單_dgv.Columns(1).ReadOnly = True
        物料清單_dgv.Columns(2).ReadOnly = True
        物料清單_dgv.Columns(3).ReadOnly = True
        物料清單_dgv.Columns(4).ReadOnly = True
        物料清單_dgv.Columns(5).ReadOnly = True
        物料清單_dgv.Columns(6).ReadOnly = True
        物料清單_dgv.Columns(7).ReadOnly = True
        物料清單_dgv.Columns(8).ReadOnly = True
        物料清單_dgv.Columns(9).ReadOnly = True
        物料清單_dgv.Columns(0).ReadOnly = True
        物料清單_dgv.Columns("庫存").DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns("未入庫").DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns("未出庫").DefaultCellStyle.Format = "#,##0"

        物料清單_dgv.Columns("庫存").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("庫存").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未入庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未入庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未出庫").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns("未出庫").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        資料筆數_tb.Text = 物料清單_dgv.Rows.Count

        ' With AllowUserToAddRows off, Rows.Count holds only data rows, so the loop never reads
        ' the blank new row.
        For a = 0 To 物料清單_dgv.Rows.Count - 1
            資料數 = 物料清單_dgv.Rows.Count
            MyModule1.進度條()

            ' An empty warehouse name takes the first non-empty value of 倉名1, 倉名2 and 倉名3, in that
            ' order, and DBNull values read as empty through ToString.
            If 物料清單_dgv.Item("倉名", a).Value.ToString = "" Then
                If 物料清單_dgv.Item("倉名1", a).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", a).Value = 物料清單_dgv.Item("倉名1", a).Value.ToString
                ElseIf 物料清單_dgv.Item("倉名2", a).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", a).Value = 物料清單_dgv.Item("倉名2", a).Value.ToString
                ElseIf 物料清單_dgv.Item("倉名3", a).Value.ToString <> "" Then
                    物料清單_dgv.Item("倉名", a).Value = 物料清單_dgv.Item("倉名3", a).Value.ToString
                End If
            End If

            ' Empty quantities become 0 so that the number formats and the colour test below work
            ' on numbers.
            If 物料清單_dgv.Item("庫存", a).Value.ToString = "" Then
                物料清單_dgv.Item("庫存", a).Value = 0
            End If
            If 物料清單_dgv.Item("未入庫", a).Value.ToString = "" Then
                物料清單_dgv.Item("未入庫", a).Value = 0
            End If
            If 物料清單_dgv.Item("未出庫", a).Value.ToString = "" Then
                物料清單_dgv.Item("未出庫", a).Value = 0
            End If

            ' Net is 庫存 + 未入庫 - 未出庫. A net of 0 is pink and wins over the other cases, so 0, 5, 5
            ' gives pink. Stock 0 with a nonzero net is yellow, so 0, 10, 3 gives 7 and yellow.
            ' Any other row is white, so 20, 0, 5 gives 15 and white.
            If Val(物料清單_dgv.Item("庫存", a).Value) + Val(物料清單_dgv.Item("未入庫", a).Value) - Val(物料清單_dgv.Item("未出庫", a).Value) = 0.0 Then
                物料清單_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf Val(物料清單_dgv.Item("庫存", a).Value) = 0.0 And (Val(物料清單_dgv.Item("未入庫", a).Value) <> 0.0 Or Val(物料清單_dgv.Item("未出庫", a).Value) <> 0.0) Then
                物料清單_dgv.Rows(a).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf (Val(物料清單_dgv.Item("庫存", a).Value) + Val(物料清單_dgv.Item("未入庫", a).Value) - Val(物料清單_dgv.Item("未出庫", a).Value)) <> 0.0 Then
                物料清單_dgv.Rows(a).DefaultCellStyle.BackColor = Color.White
            End If
        Next

        ' The progress bar and 最終數 are reset once every row has been processed.
        My.Forms.YD_ERP_SYS.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub

End Class
