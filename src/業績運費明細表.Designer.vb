<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 業績運費明細表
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.業績運費1_dgv = New System.Windows.Forms.DataGridView()
        Me.業績運費2_dgv = New System.Windows.Forms.DataGridView()
        Me.業績運費3_dgv = New System.Windows.Forms.DataGridView()
        Me.業績運費4_dgv = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.業績運費1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.業績運費2_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.業績運費3_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.業績運費4_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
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
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 45)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 4
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.修改_bt.Location = New System.Drawing.Point(93, 45)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(75, 25)
        Me.修改_bt.TabIndex = 5
        Me.修改_bt.Text = "修改"
        Me.修改_bt.UseVisualStyleBackColor = True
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
        Me.TabControl1.Location = New System.Drawing.Point(12, 78)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(960, 521)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.業績運費1_dgv)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(952, 492)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "業績運費1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        '業績運費1_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.業績運費1_dgv.AllowUserToAddRows = False
        Me.業績運費1_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.業績運費1_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.業績運費1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.業績運費1_dgv.Location = New System.Drawing.Point(3, 3)
        Me.業績運費1_dgv.Name = "業績運費1_dgv"
        Me.業績運費1_dgv.RowHeadersWidth = 5
        Me.業績運費1_dgv.RowTemplate.Height = 24
        Me.業績運費1_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.業績運費1_dgv.Size = New System.Drawing.Size(946, 486)
        Me.業績運費1_dgv.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.業績運費2_dgv)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(952, 492)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "業績運費2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        '業績運費2_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.業績運費2_dgv.AllowUserToAddRows = False
        Me.業績運費2_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.業績運費2_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.業績運費2_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.業績運費2_dgv.Location = New System.Drawing.Point(3, 3)
        Me.業績運費2_dgv.Name = "業績運費2_dgv"
        Me.業績運費2_dgv.RowHeadersWidth = 5
        Me.業績運費2_dgv.RowTemplate.Height = 24
        Me.業績運費2_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.業績運費2_dgv.Size = New System.Drawing.Size(946, 486)
        Me.業績運費2_dgv.TabIndex = 8
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.業績運費3_dgv)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(952, 492)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "業績運費3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        '業績運費3_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.業績運費3_dgv.AllowUserToAddRows = False
        Me.業績運費3_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.業績運費3_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.業績運費3_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.業績運費3_dgv.Location = New System.Drawing.Point(3, 3)
        Me.業績運費3_dgv.Name = "業績運費3_dgv"
        Me.業績運費3_dgv.RowHeadersWidth = 5
        Me.業績運費3_dgv.RowTemplate.Height = 24
        Me.業績運費3_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.業績運費3_dgv.Size = New System.Drawing.Size(946, 486)
        Me.業績運費3_dgv.TabIndex = 9
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.業績運費4_dgv)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(952, 492)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "業績運費4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        '業績運費4_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.業績運費4_dgv.AllowUserToAddRows = False
        Me.業績運費4_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.業績運費4_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.業績運費4_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.業績運費4_dgv.Location = New System.Drawing.Point(3, 3)
        Me.業績運費4_dgv.Name = "業績運費4_dgv"
        Me.業績運費4_dgv.RowHeadersWidth = 5
        Me.業績運費4_dgv.RowTemplate.Height = 24
        Me.業績運費4_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.業績運費4_dgv.Size = New System.Drawing.Size(946, 486)
        Me.業績運費4_dgv.TabIndex = 10
        '
        '業績運費明細表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.開始日期_dtp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.結束日期_dtp)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "業績運費明細表"
        Me.Text = "業績運費明細表"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.業績運費1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.業績運費2_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.業績運費3_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.業績運費4_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents 業績運費1_dgv As DataGridView
    Friend WithEvents 業績運費2_dgv As DataGridView
    Friend WithEvents 業績運費3_dgv As DataGridView
    Friend WithEvents 業績運費4_dgv As DataGridView
End Class
