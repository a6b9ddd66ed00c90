<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 營運成本收支單審核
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.營運成本收支單號_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.圖片編碼_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.驗證碼_tb = New System.Windows.Forms.TextBox()
        Me.未審核_bt = New System.Windows.Forms.Button()
        Me.已作廢_bt = New System.Windows.Forms.Button()
        Me.審核_bt = New System.Windows.Forms.Button()
        Me.作廢_bt = New System.Windows.Forms.Button()
        Me.收支單審核_dgv = New System.Windows.Forms.DataGridView()
        Me.圖片流水號_dgv = New System.Windows.Forms.DataGridView()
        Me.費用清單_dgv = New System.Windows.Forms.DataGridView()
        Me.簽名圖_pb = New System.Windows.Forms.PictureBox()
        CType(Me.收支單審核_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.圖片流水號_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.費用清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.簽名圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "營運成本收支單號"
        '
        '營運成本收支單號_tb
        '
        Me.營運成本收支單號_tb.Location = New System.Drawing.Point(120, 12)
        Me.營運成本收支單號_tb.Name = "營運成本收支單號_tb"
        Me.營運成本收支單號_tb.Size = New System.Drawing.Size(120, 23)
        Me.營運成本收支單號_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(256, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "圖片編碼"
        '
        '圖片編碼_tb
        '
        Me.圖片編碼_tb.Location = New System.Drawing.Point(364, 12)
        Me.圖片編碼_tb.Name = "圖片編碼_tb"
        Me.圖片編碼_tb.Size = New System.Drawing.Size(120, 23)
        Me.圖片編碼_tb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(500, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "驗證碼"
        '
        '驗證碼_tb
        '
        Me.驗證碼_tb.Location = New System.Drawing.Point(608, 12)
        Me.驗證碼_tb.Name = "驗證碼_tb"
        Me.驗證碼_tb.Size = New System.Drawing.Size(120, 23)
        Me.驗證碼_tb.TabIndex = 5
        '
        '未審核_bt
        '
        Me.未審核_bt.Location = New System.Drawing.Point(12, 45)
        Me.未審核_bt.Name = "未審核_bt"
        Me.未審核_bt.Size = New System.Drawing.Size(75, 25)
        Me.未審核_bt.TabIndex = 6
        Me.未審核_bt.Text = "未審核"
        Me.未審核_bt.UseVisualStyleBackColor = True
        '
        '已作廢_bt
        '
        Me.已作廢_bt.Location = New System.Drawing.Point(93, 45)
        Me.已作廢_bt.Name = "已作廢_bt"
        Me.已作廢_bt.Size = New System.Drawing.Size(75, 25)
        Me.已作廢_bt.TabIndex = 7
        Me.已作廢_bt.Text = "已作廢"
        Me.已作廢_bt.UseVisualStyleBackColor = True
        '
        '審核_bt
        '
        Me.審核_bt.Location = New System.Drawing.Point(174, 45)
        Me.審核_bt.Name = "審核_bt"
        Me.審核_bt.Size = New System.Drawing.Size(75, 25)
        Me.審核_bt.TabIndex = 8
        Me.審核_bt.Text = "審核"
        Me.審核_bt.UseVisualStyleBackColor = True
        '
        '作廢_bt
        '
        Me.作廢_bt.Location = New System.Drawing.Point(255, 45)
        Me.作廢_bt.Name = "作廢_bt"
        Me.作廢_bt.Size = New System.Drawing.Size(75, 25)
        Me.作廢_bt.TabIndex = 9
        Me.作廢_bt.Text = "作廢"
        Me.作廢_bt.UseVisualStyleBackColor = True
        '
        '收支單審核_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.收支單審核_dgv.AllowUserToAddRows = False
        Me.收支單審核_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.收支單審核_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.收支單審核_dgv.Location = New System.Drawing.Point(12, 78)
        Me.收支單審核_dgv.Name = "收支單審核_dgv"
        Me.收支單審核_dgv.ReadOnly = True
        Me.收支單審核_dgv.RowHeadersWidth = 5
        Me.收支單審核_dgv.RowTemplate.Height = 24
        Me.收支單審核_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.收支單審核_dgv.Size = New System.Drawing.Size(330, 257)
        Me.收支單審核_dgv.TabIndex = 10
        '
        '圖片流水號_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.圖片流水號_dgv.AllowUserToAddRows = False
        Me.圖片流水號_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.圖片流水號_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.圖片流水號_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.圖片流水號_dgv.Location = New System.Drawing.Point(12, 341)
        Me.圖片流水號_dgv.Name = "圖片流水號_dgv"
        Me.圖片流水號_dgv.ReadOnly = True
        Me.圖片流水號_dgv.RowHeadersWidth = 5
        Me.圖片流水號_dgv.RowTemplate.Height = 24
        Me.圖片流水號_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.圖片流水號_dgv.Size = New System.Drawing.Size(330, 258)
        Me.圖片流水號_dgv.TabIndex = 11
        '
        '費用清單_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.費用清單_dgv.AllowUserToAddRows = False
        Me.費用清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.費用清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.費用清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.費用清單_dgv.Location = New System.Drawing.Point(348, 78)
        Me.費用清單_dgv.Name = "費用清單_dgv"
        Me.費用清單_dgv.ReadOnly = True
        Me.費用清單_dgv.RowHeadersWidth = 5
        Me.費用清單_dgv.RowTemplate.Height = 24
        Me.費用清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.費用清單_dgv.Size = New System.Drawing.Size(624, 521)
        Me.費用清單_dgv.TabIndex = 12
        '
        '簽名圖_pb
        '
        Me.簽名圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.簽名圖_pb.Location = New System.Drawing.Point(744, 8)
        Me.簽名圖_pb.Name = "簽名圖_pb"
        Me.簽名圖_pb.Size = New System.Drawing.Size(228, 64)
        Me.簽名圖_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.簽名圖_pb.TabIndex = 13
        Me.簽名圖_pb.TabStop = False
        '
        '營運成本收支單審核
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.營運成本收支單號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.圖片編碼_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.驗證碼_tb)
        Me.Controls.Add(Me.未審核_bt)
        Me.Controls.Add(Me.已作廢_bt)
        Me.Controls.Add(Me.審核_bt)
        Me.Controls.Add(Me.作廢_bt)
        Me.Controls.Add(Me.收支單審核_dgv)
        Me.Controls.Add(Me.圖片流水號_dgv)
        Me.Controls.Add(Me.費用清單_dgv)
        Me.Controls.Add(Me.簽名圖_pb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "營運成本收支單審核"
        Me.Text = "營運成本收支單審核"
        CType(Me.收支單審核_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.圖片流水號_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.費用清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.簽名圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 營運成本收支單號_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 圖片編碼_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 驗證碼_tb As TextBox
    Friend WithEvents 未審核_bt As Button
    Friend WithEvents 已作廢_bt As Button
    Friend WithEvents 審核_bt As Button
    Friend WithEvents 作廢_bt As Button
    Friend WithEvents 收支單審核_dgv As DataGridView
    Friend WithEvents 圖片流水號_dgv As DataGridView
    Friend WithEvents 費用清單_dgv As DataGridView
    Friend WithEvents 簽名圖_pb As PictureBox
End Class
