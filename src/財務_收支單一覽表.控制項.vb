' Declares a Windows Forms form's controls as WithEvents fields, along with five DataSets, three
' Excel interop references and a few scalar fields that the form's other partial code can share.
' The constructor calls InitializeComponent before anything else. Dispose releases the components
' container only on an explicit dispose, and the base form's Dispose always runs afterwards.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when components.Dispose throws.
        Try
            ' When disposing is False (the finalizer path), other managed objects are left alone.
            ' A Nothing container is skipped, so a form with no designer components still disposes
            ' without error.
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
    ''' WithEvents lets Handles clauses elsewhere in the form bind to these controls' events, and
    ''' re-binds them whenever a field is assigned a new control.
    ''' </summary>
    Friend WithEvents 會計月_ch As CheckBox
    Friend WithEvents 下個月_bt As Button
    Friend WithEvents 上個月_bt As Button
    Friend WithEvents 中間日期_dtp As DateTimePicker
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 重新讀取ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 一般月_ch As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 人民幣零用金_tb As TextBox
    Friend WithEvents 人民幣零用金_ As Label
    Friend WithEvents 人民幣支票_tb As TextBox
    Friend WithEvents 人民幣現金餘額_tb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents 人民幣支出_tb As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents 人民幣現金_tb As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents 圖片編碼_tb As TextBox
    Friend WithEvents 驗證碼_tb As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents 簽名圖_pb As PictureBox
    Friend WithEvents 彙總_rb As RadioButton
    Friend WithEvents 明細_rb As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents 台幣零用金_tb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents 台幣支票_tb As TextBox
    Friend WithEvents 台幣現金餘額_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 台幣支出_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 當月_bt As Button
    Friend WithEvents 當日_bt As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents 台幣現金_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 支付單列印成EXCEL As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents 審核日期_dtp As DateTimePicker
    Friend WithEvents 申請日期_dtp As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents 審核人_tb As TextBox
    Friend WithEvents 申請人_tb As TextBox
    Friend WithEvents 收支單號_tb As TextBox
    Friend WithEvents 單據彙總_dgv As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents 明細_dgv As DataGridView
    Friend WithEvents 財務彙總_dgv As DataGridView
    Friend WithEvents 字體大小調整_lb As Label
    Friend WithEvents 字體_NUD As NumericUpDown
    Friend WithEvents 非稅_ch As CheckBox
    Friend WithEvents 含稅_ch As CheckBox
    Friend WithEvents 全部_ch As CheckBox
    Friend WithEvents 日期彙總_dgv As DataGridView
    Friend WithEvents 彙總匯率_ch As CheckBox
    Friend WithEvents 財務彙總_天_dgv As DataGridView
    Friend WithEvents 日期浮動_cb As CheckBox

    ''' <summary>
    ''' ReadOnly fixes only the DataSet references after construction. Their tables can still be
    ''' added, filled or cleared at any time.
    ''' </summary>
    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private DTP As String
    Private N1 As Integer
    Private N2 As Integer
    ''' <summary>
    ''' These three Excel interop fields are Nothing until some method assigns them, so any code
    ''' that reads them must check for Nothing first.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Private xlBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    ''' <summary>
    ''' The field is False when the form is created and stays False until other code sets it.
    ''' </summary>
    Private 已超出 As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
