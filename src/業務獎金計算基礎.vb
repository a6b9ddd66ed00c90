''' <summary>
''' Keeps a table of bonus calculation bases that the user can view, add, modify and delete. On load
''' the form becomes a maximized MDI child and Set_清單1 fills the grid from a query prepared by
''' SQL_業績計算系統. Clicking a row copies its values into the text box and the numeric controls. Before
''' each add, modify or delete, 取資料 copies those controls into the shared PA to PA20 values, and
''' then the matching SQL_業績計算系統 routine runs. Each handler finishes by closing the shared conn.
''' </summary>
Public Class 業務獎金計算基礎
    Dim ds As New DataSet
    Dim ds1 As New DataSet
    Dim ds2 As New DataSet
    Dim ds3 As New DataSet
    Dim ds4 As New DataSet
    Dim ds5 As New DataSet
    Dim ds6 As New DataSet
    Sub Set_清單1()
        Dim x As Integer
        彙總1_dgv.DataSource = Nothing                                                                     '說DataGridView1 不要顯示數據
        ' Clearing first means a refill after an add, modify or delete does not pile the new rows
        ' onto the old ones.
        ds1.Clear()
        Me.彙總1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing     '標題高度改變
        Me.彙總1_dgv.ColumnHeadersHeight = 25
        彙總1_dgv.AllowUserToAddRows = False                                                                     '刪除雙視窗的空白行
        彙總1_dgv.RowTemplate.Height = 35
        ' The shared da filled on the next line and the conn closed after it come from this call.
        SQL_業績計算系統.SQL_獎金計算基礎()                                                                    '指定程式設定資料庫
        da.Fill(ds1)                                                                                '填滿全部欄
        彙總1_dgv.DataSource = ds1.Tables(0)                                                        '給定要顯示的表格
        conn.Close()
        ' Columns 1 to 20 get thousand separators and right alignment, and column 0 (the base
        ' name) is left as is, so the query must return at least 21 columns.
        For x = 1 To 20
            彙總1_dgv.Columns(x).DefaultCellStyle.Format = "#,##0"
            彙總1_dgv.Columns(x).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Next
    End Sub

    Private Sub 業務獎金計算基礎_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim x As Form
        x = YD_ERP_SYS

        Me.MdiParent = x                                '顯視在主表身內
        Me.WindowState = FormWindowState.Maximized      '給定該視窗 最大化
        Me.AutoScroll = True                            '只要元件超出視窗大小，會自動跑出卷軸
        Set_清單1()
    End Sub

    Private Sub 彙總1_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總1_dgv.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex = -1 Then Exit Sub
        基礎_tb.Text = 彙總1_dgv.Item(0, e.RowIndex).Value.ToString
        ' PA21 holds the clicked row's name, and typing in 基礎_tb does not change it.
        PA21 = 彙總1_dgv.Item(0, e.RowIndex).Value.ToString
        階級1_nud.Value = 彙總1_dgv.Item(1, e.RowIndex).Value
        比例1_nud.Value = 彙總1_dgv.Item(2, e.RowIndex).Value
        階級2_nud.Value = 彙總1_dgv.Item(3, e.RowIndex).Value
        比例2_nud.Value = 彙總1_dgv.Item(4, e.RowIndex).Value
        階級3_nud.Value = 彙總1_dgv.Item(5, e.RowIndex).Value
        比例3_nud.Value = 彙總1_dgv.Item(6, e.RowIndex).Value
        階級4_nud.Value = 彙總1_dgv.Item(7, e.RowIndex).Value
        比例4_nud.Value = 彙總1_dgv.Item(8, e.RowIndex).Value
        階級5_nud.Value = 彙總1_dgv.Item(9, e.RowIndex).Value
        比例5_nud.Value = 彙總1_dgv.Item(10, e.RowIndex).Value
        階級6_nud.Value = 彙總1_dgv.Item(11, e.RowIndex).Value
        比例6_nud.Value = 彙總1_dgv.Item(12, e.RowIndex).Value
        階級7_nud.Value = 彙總1_dgv.Item(13, e.RowIndex).Value
        比例7_nud.Value = 彙總1_dgv.Item(14, e.RowIndex).Value
        階級8_nud.Value = 彙總1_dgv.Item(15, e.RowIndex).Value
        比例8_nud.Value = 彙總1_dgv.Item(16, e.RowIndex).Value
        階級9_nud.Value = 彙總1_dgv.Item(17, e.RowIndex).Value
        比例9_nud.Value = 彙總1_dgv.Item(18, e.RowIndex).Value
        階級10_nud.Value = 彙總1_dgv.Item(19, e.RowIndex).Value
        比例10_nud.Value = 彙總1_dgv.Item(20, e.RowIndex).Value

    End Sub

    Sub 取資料()
        PA = 基礎_tb.Text
        ' The order differs from the grid. PA1 to PA10 take the ten tiers and PA11 to PA20 the ten
        ' ratios, so 比例3 lands in PA13.
        PA1 = 階級1_nud.Value
        PA2 = 階級2_nud.Value
        PA3 = 階級3_nud.Value
        PA4 = 階級4_nud.Value
        PA5 = 階級5_nud.Value
        PA6 = 階級6_nud.Value
        PA7 = 階級7_nud.Value
        PA8 = 階級8_nud.Value
        PA9 = 階級9_nud.Value
        PA10 = 階級10_nud.Value
        PA11 = 比例1_nud.Value
        PA12 = 比例2_nud.Value
        PA13 = 比例3_nud.Value
        PA14 = 比例4_nud.Value
        PA15 = 比例5_nud.Value
        PA16 = 比例6_nud.Value
        PA17 = 比例7_nud.Value
        PA18 = 比例8_nud.Value
        PA19 = 比例9_nud.Value
        PA20 = 比例10_nud.Value
    End Sub

    Private Sub 刪除_bt_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        If 基礎_tb.Text = "" Then
            MsgBox("沒有基礎資料!!!")
        Else
            '獎金計算控制表資料取出判斷
            取資料()
            Call SQL_業績計算系統.SQL_銷售控制表_查詢()
            ' Any row returned by the sales control query means the base is still in use, so
            ' deletion is refused.
            If dr.Read = True Then
                MsgBox("該資料已經有被引用不可刪除!!!")
            Else
                SQL_業績計算系統.SQL_獎金計算基礎_刪除()
                MsgBox("刪除完成!!!")
                Set_清單1()
            End If
        End If
        ' Reached on every path, including an empty name.
        conn.Close()
    End Sub

    Private Sub 修改_bt_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        If 基礎_tb.Text = "" Then
            MsgBox("沒有基礎資料!!!")
        Else
            '獎金計算控制表資料取出判斷
            取資料()
            ' The base record is updated before the sales control table update that follows.
            SQL_業績計算系統.SQL_獎金計算基礎_修改()
            Call SQL_業績計算系統.SQL_銷售控制表_獎金基礎修改()
            MsgBox("修改完成!!!")
            Set_清單1()
        End If
        conn.Close()
    End Sub

    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 基礎_tb.Text = "" Then
            MsgBox("沒有基礎資料!!!")
            Exit Sub
        End If
        '獎金計算控制表資料取出判斷
        取資料()
        SQL_業績計算系統.SQL_獎金計算基礎_查詢()
        ' Any existing row with this base blocks the insert.
        If dr.Read = True Then
            MsgBox("以有資料不可新增!!!")
        Else
            SQL_業績計算系統.SQL_獎金計算基礎_新增()
            MsgBox("新增完成!!!")
            Set_清單1()
        End If
        conn.Close()
    End Sub
End Class
