<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 倉儲出庫
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each Friend WithEvents control field can be named in a Handles clause of any method in 倉儲出庫.
    ''' Assigning a new control to the field detaches those handlers from the old control and
    ''' attaches them to the new one. Friend lets all code in the same assembly reach the field.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is a DateTime, never Nothing, so code reading the open date always gets
    ''' a date even if the user never changes the control.
    ''' </summary>
    Friend WithEvents 開單日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 統編_tb As System.Windows.Forms.TextBox
    Friend WithEvents 公司_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents 電話2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 電話1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 住址_tb As System.Windows.Forms.TextBox
    Friend WithEvents 客戶_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 銷售備註流水號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 業務_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 倉儲資料流水號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents 銷售資料流水號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 未審核_lb As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 銷售單據_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 重新整理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 齊套_lb As System.Windows.Forms.Label
    Friend WithEvents 確認出貨_bt As System.Windows.Forms.Button
    Friend WithEvents 自動盤盈_cb As System.Windows.Forms.CheckBox
    Friend WithEvents 全部取消_bt As System.Windows.Forms.Button
    Friend WithEvents 全部選擇_bt As System.Windows.Forms.Button
    Friend WithEvents 出貨形式_lb As System.Windows.Forms.Label
    Friend WithEvents 無資料_bt As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim is private, and each of these Integers starts at 0. A fractional value
    ''' converted into them is rounded to a whole number, not truncated.
    ''' </summary>
    Dim 運費 As Integer
    ''' <summary>
    ''' Unlike the Friend control fields above, this Dim cannot be reached from outside the class,
    ''' so only members of 倉儲出庫, in any of its partial files, can change it.
    ''' </summary>
    Dim NUM1 As Integer
    ''' <summary>
    ''' Starts as Nothing, not an empty string, so a check against an empty string fails until
    ''' something is assigned.
    ''' </summary>
    Dim ESTR As String
End Class
