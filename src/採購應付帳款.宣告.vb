' Declares part of the 採購應付帳款 form: its Dispose override, several WithEvents controls, and
' form-level state (five DataSets, Excel interop references, two counters and three flags) shared
' across the class. The constructor only calls InitializeComponent.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.Logging
Imports ZXing
Imports System.Runtime.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if disposing the components throws.
        Try
            ' On the finalizer path disposing is False, so managed components are left alone; the
            ' null check covers a form with no container.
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
    ''' WithEvents lets Handles clauses in this class bind to these controls' events.
    ''' </summary>
    Friend WithEvents 子會科_cb As Windows.Forms.ComboBox
    Friend WithEvents 備註_ch As Windows.Forms.CheckBox
    Friend WithEvents 申請與採購日期_ch As Windows.Forms.CheckBox
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents 明細表存檔_bt As Windows.Forms.Button
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents 指定_bt As Windows.Forms.Button
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents 外埔報表_dgv As Windows.Forms.DataGridView
    Friend WithEvents 補充備註_bt As Windows.Forms.Button
    Friend WithEvents 流水號_tb As Windows.Forms.TextBox

    ''' <summary>
    ''' ReadOnly fixes each DataSet reference for the form's lifetime, though its tables can still
    ''' change.
    ''' </summary>
    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly da2 As New DataSet
    Private ReadOnly da3 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Dim xlApp As Excel.Application
    Dim xlBook As Excel.Workbook
    Dim xlSheet As Excel.Worksheet

    ''' <summary>
    ''' Both start at zero by language default.
    ''' </summary>
    Dim N1 As Integer
    Dim N2 As Integer
    Dim 首次開啟 As Boolean = False
    Dim 首次 As Boolean = False
    ''' <summary>
    ''' Starts False by language default, like the two flags above.
    ''' </summary>
    Dim 已超出 As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
