' Windows form class that builds its controls in the constructor and frees its component container
' on disposal, keeping several read-only DataSet instances plus some flags and counters as
' per-instance state.
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項

    Private ReadOnly ds As New DataSet
    Private ReadOnly ds1 As New DataSet
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Private ReadOnly ds6 As New DataSet
    Dim 首次開啟 As Boolean = False
    Dim EDR As Integer = 0
    Dim EDR1 As Integer = 0
    Dim 刷卡控制 As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Base disposal sits in Finally so it still runs if releasing components throws;
        ' components are released only when disposing is True, not on the finalizer path.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
