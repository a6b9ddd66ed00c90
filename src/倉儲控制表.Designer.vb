<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 倉儲控制表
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
        Me.指定倉庫_cb = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.倉儲狀態_cb = New System.Windows.Forms.ComboBox()
        Me.不顯示歸零_ch = New System.Windows.Forms.CheckBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "指定倉庫"
        '
        '指定倉庫_cb
        '
        Me.指定倉庫_cb.FormattingEnabled = True
        Me.指定倉庫_cb.Location = New System.Drawing.Point(72, 12)
        Me.指定倉庫_cb.Name = "指定倉庫_cb"
        Me.指定倉庫_cb.Size = New System.Drawing.Size(120, 24)
        Me.指定倉庫_cb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(208, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "倉儲狀態"
        '
        '倉儲狀態_cb
        '
        Me.倉儲狀態_cb.FormattingEnabled = True
        Me.倉儲狀態_cb.Location = New System.Drawing.Point(268, 12)
        Me.倉儲狀態_cb.Name = "倉儲狀態_cb"
        Me.倉儲狀態_cb.Size = New System.Drawing.Size(120, 24)
        Me.倉儲狀態_cb.TabIndex = 3
        '
        '不顯示歸零_ch
        '
        Me.不顯示歸零_ch.AutoSize = True
        Me.不顯示歸零_ch.Location = New System.Drawing.Point(404, 14)
        Me.不顯示歸零_ch.Name = "不顯示歸零_ch"
        Me.不顯示歸零_ch.Size = New System.Drawing.Size(82, 20)
        Me.不顯示歸零_ch.TabIndex = 4
        Me.不顯示歸零_ch.Text = "不顯示歸零"
        Me.不顯示歸零_ch.UseVisualStyleBackColor = True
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
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(93, 45)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 6
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '控制表_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.控制表_dgv.AllowUserToAddRows = False
        Me.控制表_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.控制表_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.控制表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.控制表_dgv.Location = New System.Drawing.Point(12, 78)
        Me.控制表_dgv.Name = "控制表_dgv"
        Me.控制表_dgv.ReadOnly = True
        Me.控制表_dgv.RowHeadersWidth = 5
        Me.控制表_dgv.RowTemplate.Height = 24
        Me.控制表_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.控制表_dgv.Size = New System.Drawing.Size(960, 257)
        Me.控制表_dgv.TabIndex = 7
        '
        '明細_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.明細_dgv.AllowUserToAddRows = False
        Me.明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.明細_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細_dgv.Location = New System.Drawing.Point(12, 341)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.ReadOnly = True
        Me.明細_dgv.RowHeadersWidth = 5
        Me.明細_dgv.RowTemplate.Height = 24
        Me.明細_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.明細_dgv.Size = New System.Drawing.Size(960, 258)
        Me.明細_dgv.TabIndex = 8
        '
        '倉儲控制表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.指定倉庫_cb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.倉儲狀態_cb)
        Me.Controls.Add(Me.不顯示歸零_ch)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.控制表_dgv)
        Me.Controls.Add(Me.明細_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "倉儲控制表"
        Me.Text = "倉儲控制表"
        CType(Me.控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 指定倉庫_cb As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 倉儲狀態_cb As ComboBox
    Friend WithEvents 不顯示歸零_ch As CheckBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 控制表_dgv As DataGridView
    Friend WithEvents 明細_dgv As DataGridView
End Class
