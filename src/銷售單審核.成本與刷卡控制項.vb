' Partial piece of a Windows Forms form that declares the form's cost-entry, card-payment, notice
' and layout-option controls, plus a few form-level working fields. Each control field is declared
' WithEvents, so methods with Handles clauses can bind to its events. Other partial pieces of the
' same class read and write these fields directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 銷售單審核
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents 管銷費用_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents 讀取標準成本_bt As System.Windows.Forms.Button
    Friend WithEvents Reset_bt As System.Windows.Forms.Button
    Friend WithEvents 其他成本_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents 刷卡收款_bt As System.Windows.Forms.Button
    Friend WithEvents 刷卡總和_tb As System.Windows.Forms.TextBox
    Friend WithEvents 刷卡稅金_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents 刷卡傭金_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents 通知_lb As System.Windows.Forms.Label
    Friend WithEvents 大間距_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 中間距_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 小間距_ch As System.Windows.Forms.CheckBox
    Friend WithEvents 已審核資料_ch As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Class-level Dim fields are private to the form, and these strings start as Nothing until
    ''' something assigns them.
    ''' </summary>
    Dim ESTR As String
    Dim ESTR1 As String
    Dim NUM1 As Integer
    ''' <summary>
    ''' Integer holds whole numbers only, within the 32-bit signed range, so fractional amounts
    ''' cannot be kept here.
    ''' </summary>
    Dim 運費 As Integer
End Class
