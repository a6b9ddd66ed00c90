<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 銷售單申請
    Inherits System.Windows.Forms.Form

    'Windows Form 設計工具需要此程序。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring each control WithEvents lets methods in other parts of this partial class bind to
    ''' its events with Handles clauses, and assigning a new control to the field moves those
    ''' bindings to it.
    ''' </summary>
    Friend WithEvents Label41 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents 讀取標準成本_bt As Button
    Friend WithEvents Reset_bt As Button
    Friend WithEvents Label44 As Label
    Friend WithEvents 其他成本_tb As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents 刷卡收款_bt As Button
    ''' <summary>
    ''' Text boxes hold their contents as String, so card amounts read from them need converting
    ''' before any arithmetic.
    ''' </summary>
    Friend WithEvents 刷卡總和_tb As TextBox
    Friend WithEvents 刷卡稅金_tb As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents 刷卡傭金_tb As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents 通知_lb As Label
    Friend WithEvents 大間距_ch As CheckBox
    Friend WithEvents 中間距_ch As CheckBox
    Friend WithEvents 小間距_ch As CheckBox
    Friend WithEvents 已審核資料_ch As CheckBox
    Friend WithEvents 刷卡可刪除_ch As CheckBox


    ''' <summary>
    ''' Dim at class level makes these Private instance fields, shared by all parts of this partial
    ''' class for one form instance.
    ''' </summary>
    Dim ESTR As String

    Dim ESTR1 As String
    Dim NUM1 As Integer

    ''' <summary>
    ''' Integer holds whole numbers only, so any freight amount kept here has no fractional part.
    ''' </summary>
    Dim 運費 As Integer

End Class
