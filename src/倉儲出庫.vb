' Holds the form's state (five data sets, a first-open flag and a counter), builds its controls on
' construction, and frees its component container on disposal before the base form cleans up.
Imports System.Data.Odbc

Partial Public Class 倉儲出庫
    Inherits System.Windows.Forms.Form

    'Windows Form 設計工具所需的

    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Private ReadOnly ds6 As New DataSet
    Dim 首次開啟 As Boolean = False
    Dim EDR As Int32 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on an explicit dispose, and only if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is still disposed even if freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
