Option Explicit On

Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports YD_ERP_SYS.MDI_YD

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class 一般申請_採購單
    Inherits System.Windows.Forms.Form

    'Component 設計工具所需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents 倉庫編號2_tb As TextBox
    Friend WithEvents 訂製編碼2_cb As TextBox
    Friend WithEvents 儲態編號2_cb As TextBox
    Friend WithEvents Label35 As Label

    ''' <summary>
    ''' ReadOnly lets these DataSet references be assigned only in their declaration or in a
    ''' constructor. Their tables and rows can still be filled, cleared or replaced at any time.
    ''' </summary>
    Private ReadOnly ds As New DataSet    '建立記憶體資料庫
    Private ReadOnly ds1 As New DataSet    '建立記憶體資料庫
    Private ReadOnly ds2 As New DataSet    '建立記憶體資料庫
    Private ReadOnly ds3 As New DataSet    '建立記憶體資料庫
    Private ReadOnly ds4 As New DataSet    '建立記憶體資料庫
    ''' <summary>
    ''' A Dim at class level declares a Private field. NUM1 and EDR start at 0 until they are
    ''' assigned.
    ''' </summary>
    Dim NUM1 As Integer
    ''' <summary>
    ''' Both flags start False, so code that relies on 首次開啟 being True must set it before the check
    ''' runs.
    ''' </summary>
    Dim 首次開啟 As Boolean
    Dim 關鍵字 As Boolean


End Class
