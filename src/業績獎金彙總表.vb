Imports YD_ERP_SYS.自定義函數
Imports YD_ERP_SYS.整理好的函數
Imports System.Management
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 業績獎金彙總表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control is used, since every WithEvents field stays
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its handle even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ReadOnly fixes only these references; each DataSet's tables can still be cleared and
    ''' refilled.
    ''' </summary>
    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Private ReadOnly ds6 As New DataSet
    Private ReadOnly ds7 As New DataSet
    Private ReadOnly ds8 As New DataSet


    Dim 已超出 As Boolean

    Dim 首次開啟 As Boolean

    ''' <summary>
    ''' Opens inside the main window on this month (1st to last day), with the saved freight figures
    ''' of that range and the summary computed, as the sibling screens load their lists.
    ''' </summary>
    Private Sub 業績獎金彙總表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        中間日期_dtp.Value = Today
        月份設定()
        業務_cb.Text = 業務號碼
        獎金彙總_dgv.Visible = True
        獎金明細表_dgv.Visible = False
        讀取運費()
        重新計算()
        首次開啟 = True
    End Sub

    Private Sub 業績獎金彙總表_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Resize events raised before Load sets 首次開啟 are ignored.
        If 首次開啟 = True Then
            If YD_ERP_SYS.Size.Width > 1440 And YD_ERP_SYS.Size.Height > 900 Then
                字體_NUD.Value = 9
            ElseIf YD_ERP_SYS.Size.Width <= 1440 And YD_ERP_SYS.Size.Height <= 900 Then
                字體_NUD.Value = 7.6
            End If
        End If
    End Sub

    ''' <summary>
    ''' The range is the whole month of 中間日期_dtp: the 1st to the 1st of the next month minus a day.
    ''' </summary>
    Private Sub 月份設定()
        DTP = Strings.Left(Format(中間日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
        開始日期_dtp.Value = DTP
        結束日期_dtp.Value = 開始日期_dtp.Value.AddMonths(1).AddDays(-1)
    End Sub

    Private Sub 上個月_bt_Click(sender As Object, e As EventArgs) Handles 上個月_bt.Click
        中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
        月份設定()
        讀取運費()
        重新計算()
    End Sub

    Private Sub 下個月_bt_Click(sender As Object, e As EventArgs) Handles 下個月_bt.Click
        中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
        月份設定()
        讀取運費()
        重新計算()
    End Sub

    ''' <summary>
    ''' A date picked by hand becomes the month anchor of the month buttons, and the freight figures
    ''' saved for the new range are read back.
    ''' </summary>
    Private Sub 開始日期_dtp_Click(sender As Object, e As EventArgs) Handles 開始日期_dtp.Click
        中間日期_dtp.Value = 開始日期_dtp.Value
        讀取運費()
    End Sub

    Private Sub 結束日期_dtp_Click(sender As Object, e As EventArgs) Handles 結束日期_dtp.Click
        中間日期_dtp.Value = 結束日期_dtp.Value
        讀取運費()
    End Sub

    Private Sub 業務_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 業務_cb.SelectedIndexChanged
        重新計算()
    End Sub

    Private Sub 重新計算_bt_Click(sender As Object, e As EventArgs) Handles 重新計算_bt.Click
        重新計算()
    End Sub

    ''' <summary>
    ''' The work grids first, then the detail per order, the summary per salesperson and basis with
    ''' its bonus, and last the export grid per salesperson.
    ''' </summary>
    Private Sub 重新計算()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_彙總明細()
        Set_彙總過度表()
        Set_獎金彙總()
    End Sub

    ''' <summary>
    ''' 獎金彙總_dgv gets one row per salesperson from SQL_業績主表1 (its amount columns are
    ''' placeholders), and each row adds up the rows of 過度表_dgv with the same 編號, one per bonus
    ''' basis.
    ''' </summary>
    Private Sub Set_獎金彙總()
        獎金彙總_dgv.DataSource = Nothing
        ds6.Clear()
        獎金彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        獎金彙總_dgv.ColumnHeadersHeight = 25
        獎金彙總_dgv.AllowUserToAddRows = False
        獎金彙總_dgv.RowTemplate.Height = 25

        SQL_業績計算系統.SQL_業績主表1()
        da.Fill(ds6)
        獎金彙總_dgv.DataSource = ds6.Tables(0)
        conn.Close()

        For i = 2 To 11
            獎金彙總_dgv.Columns(i).DefaultCellStyle.Format = "#,##0"
            獎金彙總_dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        For k = 0 To 獎金彙總_dgv.Rows.Count - 1
            For i = 2 To 11
                獎金彙總_dgv.Rows(k).Cells(i).Value = 0
                For j = 0 To 過度表_dgv.Rows.Count - 1
                    If 過度表_dgv.Rows(j).Cells("編號").Value.ToString = 獎金彙總_dgv.Rows(k).Cells("編號").Value.ToString Then
                        獎金彙總_dgv.Rows(k).Cells(i).Value += 過度表_dgv.Rows(j).Cells(獎金彙總_dgv.Columns(i).Name).Value
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' 彙總表 and 明細表 choose the grid that is shown, which is also the one the export takes.
    ''' </summary>
    Private Sub 彙總表_bt_Click(sender As Object, e As EventArgs) Handles 彙總表_bt.Click
        獎金彙總_dgv.Visible = True
        獎金明細表_dgv.Visible = False
    End Sub

    Private Sub 明細表_bt_Click(sender As Object, e As EventArgs) Handles 明細表_bt.Click
        獎金彙總_dgv.Visible = False
        獎金明細表_dgv.Visible = True
    End Sub

    ''' <summary>
    ''' NUD2 to NUD4 of the range are saved under its 日期區間 key: updated when a row exists, added
    ''' otherwise.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        SQL_業績計算系統.SQL_業績運費計算_查詢()
        If dr.Read() Then
            SQL_業績計算系統.SQL_業績運費計算_修正()
        Else
            SQL_業績計算系統.SQL_業績運費計算_新增()
        End If
        conn.Close()
        MsgBox("存檔完成。")
    End Sub

    Private Sub 讀取運費()
        NUD2.Value = 0
        NUD3.Value = 0
        NUD4.Value = 0
        SQL_業績計算系統.SQL_業績運費計算_查詢()
        If dr.Read() Then
            NUD2.Value = dr("扣運費")
            NUD3.Value = dr("已出未收")
            NUD4.Value = dr("代運費")
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' 共計 (NUD5) is the sum of the three freight lines above it.
    ''' </summary>
    Private Sub NUD2_ValueChanged(sender As Object, e As EventArgs) Handles NUD2.ValueChanged, NUD3.ValueChanged, NUD4.ValueChanged
        NUD5.Value = NUD2.Value + NUD3.Value + NUD4.Value
    End Sub

    Private Sub 字體_NUD_ValueChanged(sender As Object, e As EventArgs) Handles 字體_NUD.ValueChanged
        Dim 舊字體1 As Font = 獎金彙總_dgv.RowsDefaultCellStyle.Font
        Dim 舊字體2 As Font = 獎金明細表_dgv.RowsDefaultCellStyle.Font
        獎金彙總_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        獎金明細表_dgv.RowsDefaultCellStyle.Font = New Font("微軟正黑體", CSng(字體_NUD.Value))
        If 舊字體1 IsNot Nothing Then 舊字體1.Dispose()
        If 舊字體2 IsNot Nothing AndAlso 舊字體2 IsNot 舊字體1 Then 舊字體2.Dispose()
    End Sub

    ''' <summary>
    ''' Sums the selected amounts into 合計_TSSL of the main window, as 財務_收支單一覽表 does; the first
    ''' selected cell must be in the amount columns 2 to 11.
    ''' </summary>
    Private Sub 獎金彙總_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 獎金彙總_dgv.MouseUp, 獎金明細表_dgv.MouseUp
        Dim 表 As DataGridView = sender
        Dim Total As Double
        If 表.SelectedCells.Count = 1 Then
            已超出 = False
        End If

        If 表.SelectedCells.Count > 0 Then
            If 表.SelectedCells(0).ColumnIndex >= 2 And 表.SelectedCells(0).ColumnIndex <= 11 Then
                If 已超出 = False Then
                    Total = 0
                    For i = 0 To 表.SelectedCells.Count - 1
                        Total = Total + Val(表.SelectedCells(i).Value)
                    Next
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(Total, "#,##0")
                Else
                    YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
                End If
            End If
        Else
            已超出 = True
            YD_ERP_SYS.合計_TSSL.Text = "合計 : " & Format(0, "#,##0")
        End If
    End Sub

    ''' <summary>
    ''' Draws a blue line under the last order of each salesperson (the first two characters of 編號).
    ''' </summary>
    Private Sub 獎金明細表_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 獎金明細表_dgv.RowPostPaint
        If e.RowIndex = 獎金明細表_dgv.Rows.Count - 1 Then
            Return
        End If
        If Strings.Left(獎金明細表_dgv.Item(0, e.RowIndex).Value.ToString, 2) <> Strings.Left(獎金明細表_dgv.Item(0, e.RowIndex + 1).Value.ToString, 2) Then
            Dim x As Integer = IIf(獎金明細表_dgv.RowHeadersVisible, 獎金明細表_dgv.RowHeadersWidth, 0)
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim Width As Integer = x + 獎金明細表_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 獎金明細表_dgv.HorizontalScrollingOffset
            Using 藍筆 As New Pen(Color.Blue, 2)
                e.Graphics.DrawLine(藍筆, x, y, Width, y)
            End Using
        End If
    End Sub

End Class
