<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 客戶資料表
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
        Me.查詢_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.指定_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.客戶_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.客戶_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "查詢"
        '
        '查詢_tb
        '
        Me.查詢_tb.Location = New System.Drawing.Point(60, 12)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(120, 23)
        Me.查詢_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(196, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "業務"
        '
        '業務_cb
        '
        Me.業務_cb.FormattingEnabled = True
        Me.業務_cb.Location = New System.Drawing.Point(244, 12)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(120, 24)
        Me.業務_cb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(380, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "流水號"
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(428, 12)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(120, 23)
        Me.流水號_tb.TabIndex = 5
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 45)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 6
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '指定_bt
        '
        Me.指定_bt.Location = New System.Drawing.Point(93, 45)
        Me.指定_bt.Name = "指定_bt"
        Me.指定_bt.Size = New System.Drawing.Size(75, 25)
        Me.指定_bt.TabIndex = 7
        Me.指定_bt.Text = "指定"
        Me.指定_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(174, 45)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 8
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '客戶_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.客戶_dgv.AllowUserToAddRows = False
        Me.客戶_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.客戶_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.客戶_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.客戶_dgv.Location = New System.Drawing.Point(12, 78)
        Me.客戶_dgv.Name = "客戶_dgv"
        Me.客戶_dgv.ReadOnly = True
        Me.客戶_dgv.RowHeadersWidth = 5
        Me.客戶_dgv.RowTemplate.Height = 24
        Me.客戶_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.客戶_dgv.Size = New System.Drawing.Size(960, 521)
        Me.客戶_dgv.TabIndex = 9
        '
        '客戶資料表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.查詢_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.業務_cb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.流水號_tb)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.指定_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.客戶_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "客戶資料表"
        Me.Text = "客戶資料表"
        CType(Me.客戶_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 查詢_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 業務_cb As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 流水號_tb As TextBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 指定_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 客戶_dgv As DataGridView
End Class
