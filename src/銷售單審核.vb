' Windows Forms partial class that holds seven read-only DataSets plus flags and counters, builds
' its controls in the constructor, and releases its designer components on dispose.
Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    'Windows 窗體設計工具所需的

    Private ReadOnly ds As New DataSet '存放上半部資料 
    Private ReadOnly ds1 As New DataSet  '存放查詢資料
    Private ReadOnly ds2 As New DataSet
    Private ReadOnly ds3 As New DataSet
    Private ReadOnly ds4 As New DataSet
    Private ReadOnly ds5 As New DataSet
    Private ReadOnly ds6 As New DataSet
    Dim 首次開啟 As Boolean = False
#Region "宣告"
    Dim EDR As Integer = 0, EDR1 As Integer = 0
#End Region

#Region "載入"
    Dim 刷卡控制 As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, not on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in Finally, base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
