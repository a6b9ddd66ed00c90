<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 貨款試算表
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.依開單日期_ch = New System.Windows.Forms.CheckBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.廠商彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.物料明細_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.廠商彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "開始日期"
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.Location = New System.Drawing.Point(72, 12)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(100, 23)
        Me.開始日期_dtp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(208, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "結束日期"
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.結束日期_dtp.Location = New System.Drawing.Point(268, 12)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(100, 23)
        Me.結束日期_dtp.TabIndex = 3
        '
        '依開單日期_ch
        '
        Me.依開單日期_ch.AutoSize = True
        Me.依開單日期_ch.Location = New System.Drawing.Point(404, 14)
        Me.依開單日期_ch.Name = "依開單日期_ch"
        Me.依開單日期_ch.Size = New System.Drawing.Size(82, 20)
        Me.依開單日期_ch.TabIndex = 4
        Me.依開單日期_ch.Text = "依開單日期"
        Me.依開單日期_ch.UseVisualStyleBackColor = True
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 45)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 5
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '廠商彙總_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.廠商彙總_dgv.AllowUserToAddRows = False
        Me.廠商彙總_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.廠商彙總_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.廠商彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.廠商彙總_dgv.Location = New System.Drawing.Point(12, 78)
        Me.廠商彙總_dgv.Name = "廠商彙總_dgv"
        Me.廠商彙總_dgv.ReadOnly = True
        Me.廠商彙總_dgv.RowHeadersWidth = 5
        Me.廠商彙總_dgv.RowTemplate.Height = 24
        Me.廠商彙總_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.廠商彙總_dgv.Size = New System.Drawing.Size(360, 521)
        Me.廠商彙總_dgv.TabIndex = 6
        '
        '物料明細_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.物料明細_dgv.AllowUserToAddRows = False
        Me.物料明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.物料明細_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.物料明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.物料明細_dgv.Location = New System.Drawing.Point(378, 78)
        Me.物料明細_dgv.Name = "物料明細_dgv"
        Me.物料明細_dgv.ReadOnly = True
        Me.物料明細_dgv.RowHeadersWidth = 5
        Me.物料明細_dgv.RowTemplate.Height = 24
        Me.物料明細_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.物料明細_dgv.Size = New System.Drawing.Size(594, 521)
        Me.物料明細_dgv.TabIndex = 7
        '
        '貨款試算表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.開始日期_dtp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.結束日期_dtp)
        Me.Controls.Add(Me.依開單日期_ch)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.廠商彙總_dgv)
        Me.Controls.Add(Me.物料明細_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "貨款試算表"
        Me.Text = "貨款試算表"
        CType(Me.廠商彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 依開單日期_ch As CheckBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 廠商彙總_dgv As DataGridView
    Friend WithEvents 物料明細_dgv As DataGridView
End Class
