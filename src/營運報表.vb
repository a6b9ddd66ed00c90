''' <summary>
''' Builds a yearly operating report from fourteen grids: the whole year, each of the twelve months,
''' and the account list. Load fills the year box from the database. 查詢_bt refuses to run until a
''' year is chosen and then refills each grid through Set_報表 with its own query routine.
''' </summary>
Public Class 營運報表
    Private Sub 營運報表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = YD_ERP_SYS
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        年份_cb.Items.Clear()
        ' Reads every year row the query returned; conn.Close ends the read.
        SQL_財務系統管理.SQL_營運報表_年份查詢()
        While dr.Read
            年份_cb.Items.Add(dr("年份").ToString)
        End While
        conn.Close()
    End Sub

    '每個清單: 會計科目三階 (主項、子項、子細項) 與其金額
    Private Sub Set_報表(ByVal 表 As DataGridView, ByVal 查詢 As Action)
        Dim ds As New DataSet
        表.DataSource = Nothing
        表.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        表.ColumnHeadersHeight = 25
        表.AllowUserToAddRows = False
        查詢()
        ' The delegate must run before Fill, which uses what the delegate prepared.
        da.Fill(ds)
        表.DataSource = ds.Tables(0)
        conn.Close()
        表.Columns("層級").Visible = False
        表.Columns("第一階").Visible = False
        表.Columns("第二階").Visible = False
        For Each 欄 As DataGridViewColumn In 表.Columns
            ' Any column whose name ends in 金額, including one named only 金額, gets thousands
            ' separators and right alignment.
            If 欄.Name Like "*金額" Then
                欄.DefaultCellStyle.Format = "#,##0"
                欄.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next
    End Sub

    Private Sub 查詢_bt_Click(sender As Object, e As EventArgs) Handles 查詢_bt.Click
        ' Nothing is queried while the year box is blank.
        If 年份_cb.Text = "" Then
            MsgBox("請選擇年份")
            Exit Sub
        End If
        ' The grids are refilled one after another, each call opening and closing the connection
        ' in turn.
        Set_報表(清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢清單)
        Set_報表(一月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢一月份清單)
        Set_報表(二月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢二月份清單)
        Set_報表(三月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢三月份清單)
        Set_報表(四月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢四月份清單)
        Set_報表(五月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢五月份清單)
        Set_報表(六月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢六月份清單)
        Set_報表(七月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢七月份清單)
        Set_報表(八月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢八月份清單)
        Set_報表(九月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢九月份清單)
        Set_報表(十月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢十月份清單)
        Set_報表(十一月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢十一月份清單)
        Set_報表(十二月份清單_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢十二月份清單)
        Set_報表(會計科目_dgv, AddressOf SQL_財務系統管理.SQL_營運報表_查詢會計科目)
    End Sub
End Class
