<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 盤盈盤損控制表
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.調庫單據_dgv = New System.Windows.Forms.DataGridView()
        Me.物料圖1_pb = New System.Windows.Forms.PictureBox()
        Me.申請日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.申請人_lb = New System.Windows.Forms.Label()
        Me.申請人_tb = New System.Windows.Forms.TextBox()
        Me.申請日期_lb = New System.Windows.Forms.Label()
        Me.調庫單號_tb = New System.Windows.Forms.TextBox()
        Me.倉儲單號_lb = New System.Windows.Forms.Label()
        Me.調庫明細_dgv = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.資料筆數1_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.資料筆數_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.調庫單據_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料圖1_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.調庫明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCellStyle5
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.調庫單據_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.調庫單據_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.調庫單據_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.調庫單據_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.調庫單據_dgv.Location = New System.Drawing.Point(12, 9)
        Me.調庫單據_dgv.Name = "調庫單據_dgv"
        Me.調庫單據_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.調庫單據_dgv.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.調庫單據_dgv.RowTemplate.Height = 24
        Me.調庫單據_dgv.Size = New System.Drawing.Size(585, 133)
        Me.調庫單據_dgv.TabIndex = 1153
        '
        '物料圖1_pb
        '
        Me.物料圖1_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.物料圖1_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.物料圖1_pb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.物料圖1_pb.Location = New System.Drawing.Point(12, 173)
        Me.物料圖1_pb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.物料圖1_pb.Name = "物料圖1_pb"
        Me.物料圖1_pb.Size = New System.Drawing.Size(585, 496)
        Me.物料圖1_pb.TabIndex = 1204
        Me.物料圖1_pb.TabStop = False
        '
        '申請日期_dtp
        '
        Me.申請日期_dtp.Enabled = False
        Me.申請日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.申請日期_dtp.Location = New System.Drawing.Point(1059, 9)
        Me.申請日期_dtp.Name = "申請日期_dtp"
        Me.申請日期_dtp.Size = New System.Drawing.Size(102, 23)
        Me.申請日期_dtp.TabIndex = 1202
        '
        '申請人_lb
        '
        Me.申請人_lb.AutoSize = True
        Me.申請人_lb.Location = New System.Drawing.Point(835, 12)
        Me.申請人_lb.Name = "申請人_lb"
        Me.申請人_lb.Size = New System.Drawing.Size(56, 16)
        Me.申請人_lb.TabIndex = 1201
        Me.申請人_lb.Text = "申  請  人"
        '
        '申請人_tb
        '
        Me.申請人_tb.Enabled = False
        Me.申請人_tb.Location = New System.Drawing.Point(892, 9)
        Me.申請人_tb.Name = "申請人_tb"
        Me.申請人_tb.Size = New System.Drawing.Size(104, 23)
        Me.申請人_tb.TabIndex = 1200
        '
        '申請日期_lb
        '
        Me.申請日期_lb.AutoSize = True
        Me.申請日期_lb.Location = New System.Drawing.Point(1002, 12)
        Me.申請日期_lb.Name = "申請日期_lb"
        Me.申請日期_lb.Size = New System.Drawing.Size(56, 16)
        Me.申請日期_lb.TabIndex = 1199
        Me.申請日期_lb.Text = "申請日期"
        '
        '調庫單號_tb
        '
        Me.調庫單號_tb.Enabled = False
        Me.調庫單號_tb.Location = New System.Drawing.Point(664, 9)
        Me.調庫單號_tb.Name = "調庫單號_tb"
        Me.調庫單號_tb.Size = New System.Drawing.Size(165, 23)
        Me.調庫單號_tb.TabIndex = 1197
        '
        '倉儲單號_lb
        '
        Me.倉儲單號_lb.AutoSize = True
        Me.倉儲單號_lb.Location = New System.Drawing.Point(606, 12)
        Me.倉儲單號_lb.Name = "倉儲單號_lb"
        Me.倉儲單號_lb.Size = New System.Drawing.Size(56, 16)
        Me.倉儲單號_lb.TabIndex = 1198
        Me.倉儲單號_lb.Text = "執行單號"
        '
        '調庫明細_dgv
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.調庫明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.調庫明細_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.調庫明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.調庫明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.調庫明細_dgv.Location = New System.Drawing.Point(603, 38)
        Me.調庫明細_dgv.Name = "調庫明細_dgv"
        Me.調庫明細_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.調庫明細_dgv.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.調庫明細_dgv.RowTemplate.Height = 24
        Me.調庫明細_dgv.Size = New System.Drawing.Size(735, 631)
        Me.調庫明細_dgv.TabIndex = 1203
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(1294, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 16)
        Me.Label9.TabIndex = 1207
        Me.Label9.Text = "筆資料"
        '
        '資料筆數1_tb
        '
        Me.資料筆數1_tb.Location = New System.Drawing.Point(1252, 9)
        Me.資料筆數1_tb.Name = "資料筆數1_tb"
        Me.資料筆數1_tb.Size = New System.Drawing.Size(39, 23)
        Me.資料筆數1_tb.TabIndex = 1206
        Me.資料筆數1_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(1230, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 16)
        Me.Label10.TabIndex = 1205
        Me.Label10.Text = "共"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(553, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 1210
        Me.Label3.Text = "筆資料"
        '
        '資料筆數_tb
        '
        Me.資料筆數_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.資料筆數_tb.Location = New System.Drawing.Point(484, 146)
        Me.資料筆數_tb.Name = "資料筆數_tb"
        Me.資料筆數_tb.Size = New System.Drawing.Size(64, 23)
        Me.資料筆數_tb.TabIndex = 1209
        Me.資料筆數_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(462, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 16)
        Me.Label4.TabIndex = 1208
        Me.Label4.Text = "共"
        '
        '盤盈盤損控制表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 681)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.資料筆數_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.資料筆數1_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.物料圖1_pb)
        Me.Controls.Add(Me.申請日期_dtp)
        Me.Controls.Add(Me.申請人_lb)
        Me.Controls.Add(Me.申請人_tb)
        Me.Controls.Add(Me.申請日期_lb)
        Me.Controls.Add(Me.調庫單號_tb)
        Me.Controls.Add(Me.倉儲單號_lb)
        Me.Controls.Add(Me.調庫明細_dgv)
        Me.Controls.Add(Me.調庫單據_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "盤盈盤損控制表"
        Me.Text = "盤盈盤損控制表"
        CType(Me.調庫單據_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料圖1_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.調庫明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 調庫單據_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 物料圖1_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 申請日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents 申請人_lb As System.Windows.Forms.Label
    Friend WithEvents 申請人_tb As System.Windows.Forms.TextBox
    Friend WithEvents 申請日期_lb As System.Windows.Forms.Label
    Friend WithEvents 調庫單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 倉儲單號_lb As System.Windows.Forms.Label
    Friend WithEvents 調庫明細_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 資料筆數1_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 資料筆數_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
