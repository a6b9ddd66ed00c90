Partial Class 業績獎金彙總表
    Inherits System.Windows.Forms.Form

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.未審核_lb = New System.Windows.Forms.Label()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.上個月_bt = New System.Windows.Forms.Button()
        Me.中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.下個月_bt = New System.Windows.Forms.Button()
        Me.重新計算_bt = New System.Windows.Forms.Button()
        Me.彙總表_bt = New System.Windows.Forms.Button()
        Me.明細表_bt = New System.Windows.Forms.Button()
        Me.列印成EXCEL_bt = New System.Windows.Forms.Button()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUD2 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUD3 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUD4 = New System.Windows.Forms.NumericUpDown()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NUD5 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NUD1 = New System.Windows.Forms.NumericUpDown()
        Me.獎金彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.獎金明細表_dgv = New System.Windows.Forms.DataGridView()
        Me.過度表_dgv = New System.Windows.Forms.DataGridView()
        Me.彙總1_dgv = New System.Windows.Forms.DataGridView()
        Me.衍生運費_dgv = New System.Windows.Forms.DataGridView()
        Me.其他_dgv = New System.Windows.Forms.DataGridView()
        Me.外車車資_dgv = New System.Windows.Forms.DataGridView()
        Me.料號一_dgv = New System.Windows.Forms.DataGridView()
        Me.備註運費_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.獎金彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.獎金明細表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.過度表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.彙總1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.衍生運費_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.其他_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.外車車資_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.料號一_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.備註運費_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '未審核_lb
        '
        Me.未審核_lb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.未審核_lb.Location = New System.Drawing.Point(8, 8)
        Me.未審核_lb.Name = "未審核_lb"
        Me.未審核_lb.Size = New System.Drawing.Size(40, 24)
        Me.未審核_lb.Text = "業務"
        '
        '業務_cb
        '
        Me.業務_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.業務_cb.FormattingEnabled = True
        Me.業務_cb.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "B", "Y"})
        Me.業務_cb.Location = New System.Drawing.Point(50, 8)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(56, 24)
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.Location = New System.Drawing.Point(114, 8)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(110, 24)
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Location = New System.Drawing.Point(224, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 24)
        Me.Label1.Text = "~"
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.結束日期_dtp.Location = New System.Drawing.Point(244, 8)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(110, 24)
        '
        '上個月_bt
        '
        Me.上個月_bt.Location = New System.Drawing.Point(362, 7)
        Me.上個月_bt.Name = "上個月_bt"
        Me.上個月_bt.Size = New System.Drawing.Size(64, 26)
        Me.上個月_bt.Text = "上個月"
        Me.上個月_bt.UseVisualStyleBackColor = True
        '
        '中間日期_dtp
        '
        Me.中間日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.中間日期_dtp.Location = New System.Drawing.Point(430, 8)
        Me.中間日期_dtp.Name = "中間日期_dtp"
        Me.中間日期_dtp.Size = New System.Drawing.Size(110, 24)
        '
        '下個月_bt
        '
        Me.下個月_bt.Location = New System.Drawing.Point(544, 7)
        Me.下個月_bt.Name = "下個月_bt"
        Me.下個月_bt.Size = New System.Drawing.Size(64, 26)
        Me.下個月_bt.Text = "下個月"
        Me.下個月_bt.UseVisualStyleBackColor = True
        '
        '重新計算_bt
        '
        Me.重新計算_bt.Location = New System.Drawing.Point(616, 7)
        Me.重新計算_bt.Name = "重新計算_bt"
        Me.重新計算_bt.Size = New System.Drawing.Size(80, 26)
        Me.重新計算_bt.Text = "重新計算"
        Me.重新計算_bt.UseVisualStyleBackColor = True
        '
        '彙總表_bt
        '
        Me.彙總表_bt.Location = New System.Drawing.Point(704, 7)
        Me.彙總表_bt.Name = "彙總表_bt"
        Me.彙總表_bt.Size = New System.Drawing.Size(70, 26)
        Me.彙總表_bt.Text = "彙總表"
        Me.彙總表_bt.UseVisualStyleBackColor = True
        '
        '明細表_bt
        '
        Me.明細表_bt.Location = New System.Drawing.Point(778, 7)
        Me.明細表_bt.Name = "明細表_bt"
        Me.明細表_bt.Size = New System.Drawing.Size(70, 26)
        Me.明細表_bt.Text = "明細表"
        Me.明細表_bt.UseVisualStyleBackColor = True
        '
        '列印成EXCEL_bt
        '
        Me.列印成EXCEL_bt.Location = New System.Drawing.Point(856, 7)
        Me.列印成EXCEL_bt.Name = "列印成EXCEL_bt"
        Me.列印成EXCEL_bt.Size = New System.Drawing.Size(110, 26)
        Me.列印成EXCEL_bt.Text = "列印成EXCEL"
        Me.列印成EXCEL_bt.UseVisualStyleBackColor = True
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.字體大小調整_lb.Location = New System.Drawing.Point(972, 8)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(64, 24)
        Me.字體大小調整_lb.Text = "字體大小"
        '
        '字體_NUD
        '
        Me.字體_NUD.DecimalPlaces = 1
        Me.字體_NUD.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.字體_NUD.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.字體_NUD.Location = New System.Drawing.Point(1038, 8)
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(56, 24)
        Me.字體_NUD.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.Text = "扣運費(上月已結)"
        '
        'NUD2
        '
        Me.NUD2.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NUD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD2.ThousandsSeparator = True
        Me.NUD2.Location = New System.Drawing.Point(130, 40)
        Me.NUD2.Name = "NUD2"
        Me.NUD2.Size = New System.Drawing.Size(100, 24)
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(236, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 24)
        Me.Label3.Text = "已出貨未扣款"
        '
        'NUD3
        '
        Me.NUD3.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD3.ThousandsSeparator = True
        Me.NUD3.Location = New System.Drawing.Point(330, 40)
        Me.NUD3.Name = "NUD3"
        Me.NUD3.Size = New System.Drawing.Size(100, 24)
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(436, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 24)
        Me.Label4.Text = "代運費"
        '
        'NUD4
        '
        Me.NUD4.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NUD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD4.ThousandsSeparator = True
        Me.NUD4.Location = New System.Drawing.Point(490, 40)
        Me.NUD4.Name = "NUD4"
        Me.NUD4.Size = New System.Drawing.Size(100, 24)
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(598, 39)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(70, 26)
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(676, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 24)
        Me.Label5.Text = "共計"
        '
        'NUD5
        '
        Me.NUD5.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD5.ThousandsSeparator = True
        Me.NUD5.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.NUD5.ReadOnly = True
        Me.NUD5.Location = New System.Drawing.Point(718, 40)
        Me.NUD5.Name = "NUD5"
        Me.NUD5.Size = New System.Drawing.Size(110, 24)
        '
        'Label6
        '
        Me.Label6.Visible = False
        Me.Label6.Location = New System.Drawing.Point(840, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 24)
        Me.Label6.Text = "NUD1"
        '
        'NUD1
        '
        Me.NUD1.Visible = False
        Me.NUD1.Location = New System.Drawing.Point(884, 40)
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(60, 24)
        '
        '獎金彙總_dgv
        '
        Me.獎金彙總_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.獎金彙總_dgv.AllowUserToAddRows = False
        Me.獎金彙總_dgv.AllowUserToDeleteRows = False
        Me.獎金彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.獎金彙總_dgv.BackgroundColor = System.Drawing.Color.White
        Me.獎金彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.獎金彙總_dgv.ReadOnly = True
        Me.獎金彙總_dgv.RowHeadersWidth = 20
        Me.獎金彙總_dgv.Location = New System.Drawing.Point(8, 72)
        Me.獎金彙總_dgv.Name = "獎金彙總_dgv"
        Me.獎金彙總_dgv.Size = New System.Drawing.Size(1084, 620)
        '
        '獎金明細表_dgv
        '
        Me.獎金明細表_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.獎金明細表_dgv.AllowUserToAddRows = False
        Me.獎金明細表_dgv.AllowUserToDeleteRows = False
        Me.獎金明細表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.獎金明細表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.獎金明細表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.獎金明細表_dgv.ReadOnly = True
        Me.獎金明細表_dgv.RowHeadersWidth = 20
        Me.獎金明細表_dgv.Visible = False
        Me.獎金明細表_dgv.Location = New System.Drawing.Point(8, 72)
        Me.獎金明細表_dgv.Name = "獎金明細表_dgv"
        Me.獎金明細表_dgv.Size = New System.Drawing.Size(1084, 620)
        '
        '過度表_dgv
        '
        Me.過度表_dgv.AllowUserToAddRows = False
        Me.過度表_dgv.AllowUserToDeleteRows = False
        Me.過度表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.過度表_dgv.BackgroundColor = System.Drawing.Color.White
        Me.過度表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.過度表_dgv.ReadOnly = True
        Me.過度表_dgv.RowHeadersWidth = 20
        Me.過度表_dgv.Visible = False
        Me.過度表_dgv.Location = New System.Drawing.Point(8, 700)
        Me.過度表_dgv.Name = "過度表_dgv"
        Me.過度表_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '彙總1_dgv
        '
        Me.彙總1_dgv.AllowUserToAddRows = False
        Me.彙總1_dgv.AllowUserToDeleteRows = False
        Me.彙總1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總1_dgv.BackgroundColor = System.Drawing.Color.White
        Me.彙總1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總1_dgv.ReadOnly = True
        Me.彙總1_dgv.RowHeadersWidth = 20
        Me.彙總1_dgv.Visible = False
        Me.彙總1_dgv.Location = New System.Drawing.Point(52, 700)
        Me.彙總1_dgv.Name = "彙總1_dgv"
        Me.彙總1_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '衍生運費_dgv
        '
        Me.衍生運費_dgv.AllowUserToAddRows = False
        Me.衍生運費_dgv.AllowUserToDeleteRows = False
        Me.衍生運費_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.衍生運費_dgv.BackgroundColor = System.Drawing.Color.White
        Me.衍生運費_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.衍生運費_dgv.ReadOnly = True
        Me.衍生運費_dgv.RowHeadersWidth = 20
        Me.衍生運費_dgv.Visible = False
        Me.衍生運費_dgv.Location = New System.Drawing.Point(96, 700)
        Me.衍生運費_dgv.Name = "衍生運費_dgv"
        Me.衍生運費_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '其他_dgv
        '
        Me.其他_dgv.AllowUserToAddRows = False
        Me.其他_dgv.AllowUserToDeleteRows = False
        Me.其他_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.其他_dgv.BackgroundColor = System.Drawing.Color.White
        Me.其他_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.其他_dgv.ReadOnly = True
        Me.其他_dgv.RowHeadersWidth = 20
        Me.其他_dgv.Visible = False
        Me.其他_dgv.Location = New System.Drawing.Point(140, 700)
        Me.其他_dgv.Name = "其他_dgv"
        Me.其他_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '外車車資_dgv
        '
        Me.外車車資_dgv.AllowUserToAddRows = False
        Me.外車車資_dgv.AllowUserToDeleteRows = False
        Me.外車車資_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.外車車資_dgv.BackgroundColor = System.Drawing.Color.White
        Me.外車車資_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.外車車資_dgv.ReadOnly = True
        Me.外車車資_dgv.RowHeadersWidth = 20
        Me.外車車資_dgv.Visible = False
        Me.外車車資_dgv.Location = New System.Drawing.Point(184, 700)
        Me.外車車資_dgv.Name = "外車車資_dgv"
        Me.外車車資_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '料號一_dgv
        '
        Me.料號一_dgv.AllowUserToAddRows = False
        Me.料號一_dgv.AllowUserToDeleteRows = False
        Me.料號一_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.料號一_dgv.BackgroundColor = System.Drawing.Color.White
        Me.料號一_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.料號一_dgv.ReadOnly = True
        Me.料號一_dgv.RowHeadersWidth = 20
        Me.料號一_dgv.Visible = False
        Me.料號一_dgv.Location = New System.Drawing.Point(228, 700)
        Me.料號一_dgv.Name = "料號一_dgv"
        Me.料號一_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '備註運費_dgv
        '
        Me.備註運費_dgv.AllowUserToAddRows = False
        Me.備註運費_dgv.AllowUserToDeleteRows = False
        Me.備註運費_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.備註運費_dgv.BackgroundColor = System.Drawing.Color.White
        Me.備註運費_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.備註運費_dgv.ReadOnly = True
        Me.備註運費_dgv.RowHeadersWidth = 20
        Me.備註運費_dgv.Visible = False
        Me.備註運費_dgv.Location = New System.Drawing.Point(272, 700)
        Me.備註運費_dgv.Name = "備註運費_dgv"
        Me.備註運費_dgv.Size = New System.Drawing.Size(40, 40)
        '
        '業績獎金彙總表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.備註運費_dgv)
        Me.Controls.Add(Me.料號一_dgv)
        Me.Controls.Add(Me.外車車資_dgv)
        Me.Controls.Add(Me.其他_dgv)
        Me.Controls.Add(Me.衍生運費_dgv)
        Me.Controls.Add(Me.彙總1_dgv)
        Me.Controls.Add(Me.過度表_dgv)
        Me.Controls.Add(Me.獎金明細表_dgv)
        Me.Controls.Add(Me.獎金彙總_dgv)
        Me.Controls.Add(Me.NUD1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NUD5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.NUD4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NUD3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUD2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.字體_NUD)
        Me.Controls.Add(Me.字體大小調整_lb)
        Me.Controls.Add(Me.列印成EXCEL_bt)
        Me.Controls.Add(Me.明細表_bt)
        Me.Controls.Add(Me.彙總表_bt)
        Me.Controls.Add(Me.重新計算_bt)
        Me.Controls.Add(Me.下個月_bt)
        Me.Controls.Add(Me.中間日期_dtp)
        Me.Controls.Add(Me.上個月_bt)
        Me.Controls.Add(Me.結束日期_dtp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.開始日期_dtp)
        Me.Controls.Add(Me.業務_cb)
        Me.Controls.Add(Me.未審核_lb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "業績獎金彙總表"
        Me.Text = "業績獎金彙總表"
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.獎金彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.獎金明細表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.過度表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.彙總1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.衍生運費_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.其他_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.外車車資_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.料號一_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.備註運費_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
