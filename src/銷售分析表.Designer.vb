<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 銷售分析表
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.依開單日期_ch = New System.Windows.Forms.CheckBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.物料明細_dgv = New System.Windows.Forms.DataGridView()
        Me.它項明細_dgv = New System.Windows.Forms.DataGridView()
        Me.銷售備註_dgv = New System.Windows.Forms.DataGridView()
        Me.稅金_dgv = New System.Windows.Forms.DataGridView()
        Me.運費_dgv = New System.Windows.Forms.DataGridView()
        Me.廠商彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.物料明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.它項明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.銷售備註_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.稅金_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.運費_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.廠商彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 78)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(960, 521)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.物料明細_dgv)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(952, 492)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "物料明細"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        '物料明細_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.物料明細_dgv.AllowUserToAddRows = False
        Me.物料明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.物料明細_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.物料明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.物料明細_dgv.Location = New System.Drawing.Point(3, 3)
        Me.物料明細_dgv.Name = "物料明細_dgv"
        Me.物料明細_dgv.ReadOnly = True
        Me.物料明細_dgv.RowHeadersWidth = 5
        Me.物料明細_dgv.RowTemplate.Height = 24
        Me.物料明細_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.物料明細_dgv.Size = New System.Drawing.Size(946, 486)
        Me.物料明細_dgv.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.它項明細_dgv)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(952, 492)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "它項明細"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        '它項明細_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.它項明細_dgv.AllowUserToAddRows = False
        Me.它項明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.它項明細_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.它項明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.它項明細_dgv.Location = New System.Drawing.Point(3, 3)
        Me.它項明細_dgv.Name = "它項明細_dgv"
        Me.它項明細_dgv.ReadOnly = True
        Me.它項明細_dgv.RowHeadersWidth = 5
        Me.它項明細_dgv.RowTemplate.Height = 24
        Me.它項明細_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.它項明細_dgv.Size = New System.Drawing.Size(946, 486)
        Me.它項明細_dgv.TabIndex = 8
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.銷售備註_dgv)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(952, 492)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "銷售備註"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        '銷售備註_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.銷售備註_dgv.AllowUserToAddRows = False
        Me.銷售備註_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.銷售備註_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.銷售備註_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.銷售備註_dgv.Location = New System.Drawing.Point(3, 3)
        Me.銷售備註_dgv.Name = "銷售備註_dgv"
        Me.銷售備註_dgv.ReadOnly = True
        Me.銷售備註_dgv.RowHeadersWidth = 5
        Me.銷售備註_dgv.RowTemplate.Height = 24
        Me.銷售備註_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.銷售備註_dgv.Size = New System.Drawing.Size(946, 486)
        Me.銷售備註_dgv.TabIndex = 9
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.稅金_dgv)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(952, 492)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "稅金"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        '稅金_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.稅金_dgv.AllowUserToAddRows = False
        Me.稅金_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.稅金_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.稅金_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.稅金_dgv.Location = New System.Drawing.Point(3, 3)
        Me.稅金_dgv.Name = "稅金_dgv"
        Me.稅金_dgv.ReadOnly = True
        Me.稅金_dgv.RowHeadersWidth = 5
        Me.稅金_dgv.RowTemplate.Height = 24
        Me.稅金_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.稅金_dgv.Size = New System.Drawing.Size(946, 486)
        Me.稅金_dgv.TabIndex = 10
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.運費_dgv)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(952, 492)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "運費"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        '運費_dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.運費_dgv.AllowUserToAddRows = False
        Me.運費_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.運費_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.運費_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.運費_dgv.Location = New System.Drawing.Point(3, 3)
        Me.運費_dgv.Name = "運費_dgv"
        Me.運費_dgv.ReadOnly = True
        Me.運費_dgv.RowHeadersWidth = 5
        Me.運費_dgv.RowTemplate.Height = 24
        Me.運費_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.運費_dgv.Size = New System.Drawing.Size(946, 486)
        Me.運費_dgv.TabIndex = 11
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.廠商彙總_dgv)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(952, 492)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "廠商彙總"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        '廠商彙總_dgv
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.廠商彙總_dgv.AllowUserToAddRows = False
        Me.廠商彙總_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.廠商彙總_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.廠商彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.廠商彙總_dgv.Location = New System.Drawing.Point(3, 3)
        Me.廠商彙總_dgv.Name = "廠商彙總_dgv"
        Me.廠商彙總_dgv.ReadOnly = True
        Me.廠商彙總_dgv.RowHeadersWidth = 5
        Me.廠商彙總_dgv.RowTemplate.Height = 24
        Me.廠商彙總_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.廠商彙總_dgv.Size = New System.Drawing.Size(946, 486)
        Me.廠商彙總_dgv.TabIndex = 12
        '
        '銷售分析表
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
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "銷售分析表"
        Me.Text = "銷售分析表"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.物料明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.它項明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.銷售備註_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.稅金_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.運費_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.廠商彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 依開單日期_ch As CheckBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents 物料明細_dgv As DataGridView
    Friend WithEvents 它項明細_dgv As DataGridView
    Friend WithEvents 銷售備註_dgv As DataGridView
    Friend WithEvents 稅金_dgv As DataGridView
    Friend WithEvents 運費_dgv As DataGridView
    Friend WithEvents 廠商彙總_dgv As DataGridView
End Class
