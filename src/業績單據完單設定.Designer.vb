<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 業績單據完單設定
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
        Me.彙總1_dgv = New System.Windows.Forms.DataGridView()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.獎金基礎_ch = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.業務單號_tb = New System.Windows.Forms.TextBox()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.預設1_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.基礎1_tb = New System.Windows.Forms.TextBox()
        Me.基礎2_tb = New System.Windows.Forms.TextBox()
        Me.預設2_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.基礎3_tb = New System.Windows.Forms.TextBox()
        Me.預設3_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.基礎4_tb = New System.Windows.Forms.TextBox()
        Me.已完單_bt = New System.Windows.Forms.Button()
        Me.未完單_bt = New System.Windows.Forms.Button()
        Me.查詢單號_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.查詢_bt = New System.Windows.Forms.Button()
        CType(Me.彙總1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCellStyle1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.彙總1_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.彙總1_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.彙總1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總1_dgv.Location = New System.Drawing.Point(4, 33)
        Me.彙總1_dgv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.彙總1_dgv.Name = "彙總1_dgv"
        Me.彙總1_dgv.RowHeadersWidth = 5
        Me.彙總1_dgv.RowTemplate.Height = 24
        Me.彙總1_dgv.Size = New System.Drawing.Size(1330, 565)
        Me.彙總1_dgv.TabIndex = 967
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.Location = New System.Drawing.Point(572, 5)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(91, 23)
        Me.開始日期_dtp.TabIndex = 1508
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(516, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 1513
        Me.Label1.Text = "完單日期"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(669, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 1514
        Me.Label2.Text = "獎金計算基礎"
        '
        '獎金基礎_ch
        '
        Me.獎金基礎_ch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.獎金基礎_ch.FormattingEnabled = True
        Me.獎金基礎_ch.Location = New System.Drawing.Point(750, 5)
        Me.獎金基礎_ch.Name = "獎金基礎_ch"
        Me.獎金基礎_ch.Size = New System.Drawing.Size(70, 24)
        Me.獎金基礎_ch.TabIndex = 1515
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(353, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 1516
        Me.Label3.Text = "業務單號"
        '
        '業務單號_tb
        '
        Me.業務單號_tb.Location = New System.Drawing.Point(410, 5)
        Me.業務單號_tb.Name = "業務單號_tb"
        Me.業務單號_tb.Size = New System.Drawing.Size(100, 23)
        Me.業務單號_tb.TabIndex = 1517
        '
        '存檔_bt
        '
        Me.存檔_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.存檔_bt.ForeColor = System.Drawing.Color.Green
        Me.存檔_bt.Location = New System.Drawing.Point(823, 5)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(60, 23)
        Me.存檔_bt.TabIndex = 1533
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '預設1_tb
        '
        Me.預設1_tb.Location = New System.Drawing.Point(918, 6)
        Me.預設1_tb.Name = "預設1_tb"
        Me.預設1_tb.Size = New System.Drawing.Size(28, 23)
        Me.預設1_tb.TabIndex = 1535
        Me.預設1_tb.Text = "1"
        Me.預設1_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(885, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 1534
        Me.Label4.Text = "預設"
        '
        '基礎1_tb
        '
        Me.基礎1_tb.Location = New System.Drawing.Point(949, 6)
        Me.基礎1_tb.Name = "基礎1_tb"
        Me.基礎1_tb.Size = New System.Drawing.Size(45, 23)
        Me.基礎1_tb.TabIndex = 1536
        Me.基礎1_tb.Text = "經理"
        '
        '基礎2_tb
        '
        Me.基礎2_tb.Location = New System.Drawing.Point(1063, 6)
        Me.基礎2_tb.Name = "基礎2_tb"
        Me.基礎2_tb.Size = New System.Drawing.Size(45, 23)
        Me.基礎2_tb.TabIndex = 1539
        Me.基礎2_tb.Text = "王副理"
        '
        '預設2_tb
        '
        Me.預設2_tb.Location = New System.Drawing.Point(1032, 6)
        Me.預設2_tb.Name = "預設2_tb"
        Me.預設2_tb.Size = New System.Drawing.Size(28, 23)
        Me.預設2_tb.TabIndex = 1538
        Me.預設2_tb.Text = "3"
        Me.預設2_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(999, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 1537
        Me.Label5.Text = "預設"
        '
        '基礎3_tb
        '
        Me.基礎3_tb.Location = New System.Drawing.Point(1177, 6)
        Me.基礎3_tb.Name = "基礎3_tb"
        Me.基礎3_tb.Size = New System.Drawing.Size(45, 23)
        Me.基礎3_tb.TabIndex = 1542
        Me.基礎3_tb.Text = "林姐"
        '
        '預設3_tb
        '
        Me.預設3_tb.Location = New System.Drawing.Point(1146, 6)
        Me.預設3_tb.Name = "預設3_tb"
        Me.預設3_tb.Size = New System.Drawing.Size(28, 23)
        Me.預設3_tb.TabIndex = 1541
        Me.預設3_tb.Text = "7"
        Me.預設3_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1113, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 1540
        Me.Label6.Text = "預設"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1227, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 16)
        Me.Label7.TabIndex = 1543
        Me.Label7.Text = "無預設"
        '
        '基礎4_tb
        '
        Me.基礎4_tb.Location = New System.Drawing.Point(1272, 6)
        Me.基礎4_tb.Name = "基礎4_tb"
        Me.基礎4_tb.Size = New System.Drawing.Size(45, 23)
        Me.基礎4_tb.TabIndex = 1544
        Me.基礎4_tb.Text = "業務"
        '
        '已完單_bt
        '
        Me.已完單_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.已完單_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.已完單_bt.Location = New System.Drawing.Point(63, 6)
        Me.已完單_bt.Name = "已完單_bt"
        Me.已完單_bt.Size = New System.Drawing.Size(57, 23)
        Me.已完單_bt.TabIndex = 1546
        Me.已完單_bt.Text = "已完單"
        Me.已完單_bt.UseVisualStyleBackColor = True
        '
        '未完單_bt
        '
        Me.未完單_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.未完單_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.未完單_bt.Location = New System.Drawing.Point(4, 6)
        Me.未完單_bt.Name = "未完單_bt"
        Me.未完單_bt.Size = New System.Drawing.Size(57, 23)
        Me.未完單_bt.TabIndex = 1545
        Me.未完單_bt.Text = "未完單"
        Me.未完單_bt.UseVisualStyleBackColor = True
        '
        '查詢單號_tb
        '
        Me.查詢單號_tb.Location = New System.Drawing.Point(183, 5)
        Me.查詢單號_tb.Name = "查詢單號_tb"
        Me.查詢單號_tb.Size = New System.Drawing.Size(100, 23)
        Me.查詢單號_tb.TabIndex = 1548
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(126, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 1547
        Me.Label8.Text = "查詢單號"
        '
        '查詢_bt
        '
        Me.查詢_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.查詢_bt.ForeColor = System.Drawing.Color.Green
        Me.查詢_bt.Location = New System.Drawing.Point(289, 5)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(60, 23)
        Me.查詢_bt.TabIndex = 1549
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '業績單據完單設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1338, 603)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.查詢單號_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.已完單_bt)
        Me.Controls.Add(Me.未完單_bt)
        Me.Controls.Add(Me.基礎4_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.基礎3_tb)
        Me.Controls.Add(Me.預設3_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.基礎2_tb)
        Me.Controls.Add(Me.預設2_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.基礎1_tb)
        Me.Controls.Add(Me.預設1_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.業務單號_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.獎金基礎_ch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.開始日期_dtp)
        Me.Controls.Add(Me.彙總1_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "業績單據完單設定"
        Me.Text = "業績單據完單設定"
        CType(Me.彙總1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 彙總1_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 開始日期_dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 獎金基礎_ch As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 業務單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents 存檔_bt As System.Windows.Forms.Button
    Friend WithEvents 預設1_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 基礎1_tb As System.Windows.Forms.TextBox
    Friend WithEvents 基礎2_tb As System.Windows.Forms.TextBox
    Friend WithEvents 預設2_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 基礎3_tb As System.Windows.Forms.TextBox
    Friend WithEvents 預設3_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 基礎4_tb As System.Windows.Forms.TextBox
    Friend WithEvents 已完單_bt As System.Windows.Forms.Button
    Friend WithEvents 未完單_bt As System.Windows.Forms.Button
    Friend WithEvents 查詢單號_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 查詢_bt As System.Windows.Forms.Button
End Class
