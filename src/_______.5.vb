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

End Class
