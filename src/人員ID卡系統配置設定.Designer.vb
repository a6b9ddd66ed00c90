<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 人員ID卡系統配置設定
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.姓名_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.帳號_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ID卡號_tb = New System.Windows.Forms.TextBox()
        Me.配卡_bt = New System.Windows.Forms.Button()
        Me.使用者_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.使用者_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "姓名"
        '
        '姓名_tb
        '
        Me.姓名_tb.Location = New System.Drawing.Point(62, 12)
        Me.姓名_tb.Name = "姓名_tb"
        Me.姓名_tb.Size = New System.Drawing.Size(120, 23)
        Me.姓名_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(198, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "帳號"
        '
        '帳號_tb
        '
        Me.帳號_tb.Location = New System.Drawing.Point(248, 12)
        Me.帳號_tb.Name = "帳號_tb"
        Me.帳號_tb.Size = New System.Drawing.Size(120, 23)
        Me.帳號_tb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(384, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ID卡號"
        '
        'ID卡號_tb
        '
        Me.ID卡號_tb.Location = New System.Drawing.Point(434, 12)
        Me.ID卡號_tb.Name = "ID卡號_tb"
        Me.ID卡號_tb.Size = New System.Drawing.Size(120, 23)
        Me.ID卡號_tb.TabIndex = 5
        '
        '配卡_bt
        '
        Me.配卡_bt.Location = New System.Drawing.Point(12, 45)
        Me.配卡_bt.Name = "配卡_bt"
        Me.配卡_bt.Size = New System.Drawing.Size(75, 25)
        Me.配卡_bt.TabIndex = 6
        Me.配卡_bt.Text = "配卡"
        Me.配卡_bt.UseVisualStyleBackColor = True
        '
        '使用者_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.使用者_dgv.AllowUserToAddRows = False
        Me.使用者_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.使用者_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.使用者_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.使用者_dgv.Location = New System.Drawing.Point(12, 78)
        Me.使用者_dgv.Name = "使用者_dgv"
        Me.使用者_dgv.ReadOnly = True
        Me.使用者_dgv.RowHeadersWidth = 5
        Me.使用者_dgv.RowTemplate.Height = 24
        Me.使用者_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.使用者_dgv.Size = New System.Drawing.Size(960, 521)
        Me.使用者_dgv.TabIndex = 7
        '
        '人員ID卡系統配置設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.姓名_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.帳號_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ID卡號_tb)
        Me.Controls.Add(Me.配卡_bt)
        Me.Controls.Add(Me.使用者_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "人員ID卡系統配置設定"
        Me.Text = "人員ID卡系統配置設定"
        CType(Me.使用者_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 姓名_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 帳號_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ID卡號_tb As TextBox
    Friend WithEvents 配卡_bt As Button
    Friend WithEvents 使用者_dgv As DataGridView
End Class
