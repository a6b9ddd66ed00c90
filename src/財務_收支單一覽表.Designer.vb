Partial Class 財務_收支單一覽表
    Inherits System.Windows.Forms.Form

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新讀取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.當日_bt = New System.Windows.Forms.Button()
        Me.當月_bt = New System.Windows.Forms.Button()
        Me.上個月_bt = New System.Windows.Forms.Button()
        Me.中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.下個月_bt = New System.Windows.Forms.Button()
        Me.會計月_ch = New System.Windows.Forms.CheckBox()
        Me.一般月_ch = New System.Windows.Forms.CheckBox()
        Me.日期浮動_cb = New System.Windows.Forms.CheckBox()
        Me.明細_rb = New System.Windows.Forms.RadioButton()
        Me.彙總_rb = New System.Windows.Forms.RadioButton()
        Me.全部_ch = New System.Windows.Forms.CheckBox()
        Me.含稅_ch = New System.Windows.Forms.CheckBox()
        Me.非稅_ch = New System.Windows.Forms.CheckBox()
        Me.彙總匯率_ch = New System.Windows.Forms.CheckBox()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.支付單列印成EXCEL = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.收支單號_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.申請人_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.申請日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.驗證碼_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.審核人_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.審核日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.圖片編碼_tb = New System.Windows.Forms.TextBox()
        Me.簽名圖_pb = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.台幣零用金_tb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.台幣支票_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.台幣現金_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.台幣支出_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.台幣現金餘額_tb = New System.Windows.Forms.TextBox()
        Me.人民幣零用金_ = New System.Windows.Forms.Label()
        Me.人民幣零用金_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.人民幣支票_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.人民幣現金_tb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.人民幣支出_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.人民幣現金餘額_tb = New System.Windows.Forms.TextBox()
        Me.日期彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.單據彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        Me.財務彙總_天_dgv = New System.Windows.Forms.DataGridView()
        Me.財務彙總_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.簽名圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.日期彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.單據彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.財務彙總_天_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.財務彙總_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.重新讀取ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        '重新讀取ToolStripMenuItem
        '
        Me.重新讀取ToolStripMenuItem.Name = "重新讀取ToolStripMenuItem"
        Me.重新讀取ToolStripMenuItem.Text = "重新讀取"
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.Location = New System.Drawing.Point(8, 8)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(110, 24)
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Location = New System.Drawing.Point(118, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 24)
        Me.Label4.Text = "~"
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.結束日期_dtp.Location = New System.Drawing.Point(138, 8)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(110, 24)
        '
        '當日_bt
        '
        Me.當日_bt.Location = New System.Drawing.Point(254, 7)
        Me.當日_bt.Name = "當日_bt"
        Me.當日_bt.Size = New System.Drawing.Size(50, 26)
        Me.當日_bt.Text = "當日"
        Me.當日_bt.UseVisualStyleBackColor = True
        '
        '當月_bt
        '
        Me.當月_bt.Location = New System.Drawing.Point(306, 7)
        Me.當月_bt.Name = "當月_bt"
        Me.當月_bt.Size = New System.Drawing.Size(50, 26)
        Me.當月_bt.Text = "當月"
        Me.當月_bt.UseVisualStyleBackColor = True
        '
        '上個月_bt
        '
        Me.上個月_bt.Location = New System.Drawing.Point(358, 7)
        Me.上個月_bt.Name = "上個月_bt"
        Me.上個月_bt.Size = New System.Drawing.Size(60, 26)
        Me.上個月_bt.Text = "上個月"
        Me.上個月_bt.UseVisualStyleBackColor = True
        '
        '中間日期_dtp
        '
        Me.中間日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.中間日期_dtp.Location = New System.Drawing.Point(420, 8)
        Me.中間日期_dtp.Name = "中間日期_dtp"
        Me.中間日期_dtp.Size = New System.Drawing.Size(104, 24)
        '
        '下個月_bt
        '
        Me.下個月_bt.Location = New System.Drawing.Point(526, 7)
        Me.下個月_bt.Name = "下個月_bt"
        Me.下個月_bt.Size = New System.Drawing.Size(60, 26)
        Me.下個月_bt.Text = "下個月"
        Me.下個月_bt.UseVisualStyleBackColor = True
        '
        '會計月_ch
        '
        Me.會計月_ch.Location = New System.Drawing.Point(592, 8)
        Me.會計月_ch.Name = "會計月_ch"
        Me.會計月_ch.Size = New System.Drawing.Size(66, 24)
        Me.會計月_ch.Text = "會計月"
        Me.會計月_ch.UseVisualStyleBackColor = True
        '
        '一般月_ch
        '
        Me.一般月_ch.Checked = True
        Me.一般月_ch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.一般月_ch.Location = New System.Drawing.Point(660, 8)
        Me.一般月_ch.Name = "一般月_ch"
        Me.一般月_ch.Size = New System.Drawing.Size(66, 24)
        Me.一般月_ch.Text = "一般月"
        Me.一般月_ch.UseVisualStyleBackColor = True
        '
        '日期浮動_cb
        '
        Me.日期浮動_cb.Location = New System.Drawing.Point(728, 8)
        Me.日期浮動_cb.Name = "日期浮動_cb"
        Me.日期浮動_cb.Size = New System.Drawing.Size(80, 24)
        Me.日期浮動_cb.Text = "日期浮動"
        Me.日期浮動_cb.UseVisualStyleBackColor = True
        '
        '明細_rb
        '
        Me.明細_rb.Checked = True
        Me.明細_rb.Location = New System.Drawing.Point(812, 8)
        Me.明細_rb.Name = "明細_rb"
        Me.明細_rb.Size = New System.Drawing.Size(54, 24)
        Me.明細_rb.Text = "明細"
        Me.明細_rb.UseVisualStyleBackColor = True
        '
        '彙總_rb
        '
        Me.彙總_rb.Location = New System.Drawing.Point(868, 8)
        Me.彙總_rb.Name = "彙總_rb"
        Me.彙總_rb.Size = New System.Drawing.Size(54, 24)
        Me.彙總_rb.Text = "彙總"
        Me.彙總_rb.UseVisualStyleBackColor = True
        '
        '全部_ch
        '
        Me.全部_ch.Checked = True
        Me.全部_ch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.全部_ch.Location = New System.Drawing.Point(928, 8)
        Me.全部_ch.Name = "全部_ch"
        Me.全部_ch.Size = New System.Drawing.Size(54, 24)
        Me.全部_ch.Text = "全部"
        Me.全部_ch.UseVisualStyleBackColor = True
        '
        '含稅_ch
        '
        Me.含稅_ch.Location = New System.Drawing.Point(984, 8)
        Me.含稅_ch.Name = "含稅_ch"
        Me.含稅_ch.Size = New System.Drawing.Size(54, 24)
        Me.含稅_ch.Text = "含稅"
        Me.含稅_ch.UseVisualStyleBackColor = True
        '
        '非稅_ch
        '
        Me.非稅_ch.Location = New System.Drawing.Point(1040, 8)
        Me.非稅_ch.Name = "非稅_ch"
        Me.非稅_ch.Size = New System.Drawing.Size(54, 24)
        Me.非稅_ch.Text = "非稅"
        Me.非稅_ch.UseVisualStyleBackColor = True
        '
        '彙總匯率_ch
        '
        Me.彙總匯率_ch.Location = New System.Drawing.Point(8, 40)
        Me.彙總匯率_ch.Name = "彙總匯率_ch"
        Me.彙總匯率_ch.Size = New System.Drawing.Size(104, 24)
        Me.彙總匯率_ch.Text = "顯示幣別匯率"
        Me.彙總匯率_ch.UseVisualStyleBackColor = True
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.字體大小調整_lb.Location = New System.Drawing.Point(114, 40)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(60, 24)
        Me.字體大小調整_lb.Text = "字體大小"
        '
        '字體_NUD
        '
        Me.字體_NUD.DecimalPlaces = 1
        Me.字體_NUD.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.字體_NUD.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.字體_NUD.Location = New System.Drawing.Point(176, 40)
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(50, 24)
        Me.字體_NUD.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        '支付單列印成EXCEL
        '
        Me.支付單列印成EXCEL.Location = New System.Drawing.Point(232, 39)
        Me.支付單列印成EXCEL.Name = "支付單列印成EXCEL"
        Me.支付單列印成EXCEL.Size = New System.Drawing.Size(104, 26)
        Me.支付單列印成EXCEL.Text = "列印成EXCEL"
        Me.支付單列印成EXCEL.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(340, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.Text = "收支單號"
        '
        '收支單號_tb
        '
        Me.收支單號_tb.ReadOnly = True
        Me.收支單號_tb.Location = New System.Drawing.Point(406, 40)
        Me.收支單號_tb.Name = "收支單號_tb"
        Me.收支單號_tb.Size = New System.Drawing.Size(140, 24)
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(548, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 24)
        Me.Label3.Text = "申請人"
        '
        '申請人_tb
        '
        Me.申請人_tb.ReadOnly = True
        Me.申請人_tb.Location = New System.Drawing.Point(602, 40)
        Me.申請人_tb.Name = "申請人_tb"
        Me.申請人_tb.Size = New System.Drawing.Size(90, 24)
        '
        'Label5
        '
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(694, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 24)
        Me.Label5.Text = "申請日期"
        '
        '申請日期_dtp
        '
        Me.申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.申請日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.申請日期_dtp.Location = New System.Drawing.Point(758, 40)
        Me.申請日期_dtp.Name = "申請日期_dtp"
        Me.申請日期_dtp.Size = New System.Drawing.Size(106, 24)
        '
        'Label19
        '
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Location = New System.Drawing.Point(340, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 24)
        Me.Label19.Text = "驗證碼"
        '
        '驗證碼_tb
        '
        Me.驗證碼_tb.ReadOnly = True
        Me.驗證碼_tb.Location = New System.Drawing.Point(406, 70)
        Me.驗證碼_tb.Name = "驗證碼_tb"
        Me.驗證碼_tb.Size = New System.Drawing.Size(140, 24)
        '
        'Label7
        '
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(548, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 24)
        Me.Label7.Text = "審核人"
        '
        '審核人_tb
        '
        Me.審核人_tb.ReadOnly = True
        Me.審核人_tb.Location = New System.Drawing.Point(602, 70)
        Me.審核人_tb.Name = "審核人_tb"
        Me.審核人_tb.Size = New System.Drawing.Size(90, 24)
        '
        'Label8
        '
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(694, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 24)
        Me.Label8.Text = "審核日期"
        '
        '審核日期_dtp
        '
        Me.審核日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.審核日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.審核日期_dtp.Location = New System.Drawing.Point(758, 70)
        Me.審核日期_dtp.Name = "審核日期_dtp"
        Me.審核日期_dtp.Size = New System.Drawing.Size(106, 24)
        '
        'Label20
        '
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label20.Location = New System.Drawing.Point(8, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 24)
        Me.Label20.Text = "圖片編碼"
        '
        '圖片編碼_tb
        '
        Me.圖片編碼_tb.ReadOnly = True
        Me.圖片編碼_tb.Location = New System.Drawing.Point(76, 70)
        Me.圖片編碼_tb.Name = "圖片編碼_tb"
        Me.圖片編碼_tb.Size = New System.Drawing.Size(100, 24)
        '
        '簽名圖_pb
        '
        Me.簽名圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.簽名圖_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.簽名圖_pb.TabStop = False
        Me.簽名圖_pb.Location = New System.Drawing.Point(872, 38)
        Me.簽名圖_pb.Name = "簽名圖_pb"
        Me.簽名圖_pb.Size = New System.Drawing.Size(220, 86)
        '
        'Label14
        '
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 24)
        Me.Label14.Text = "台幣零用金"
        '
        '台幣零用金_tb
        '
        Me.台幣零用金_tb.ReadOnly = True
        Me.台幣零用金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.台幣零用金_tb.BackColor = System.Drawing.Color.White
        Me.台幣零用金_tb.Location = New System.Drawing.Point(88, 104)
        Me.台幣零用金_tb.Name = "台幣零用金_tb"
        Me.台幣零用金_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label15
        '
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(190, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 24)
        Me.Label15.Text = "台幣支票"
        '
        '台幣支票_tb
        '
        Me.台幣支票_tb.ReadOnly = True
        Me.台幣支票_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.台幣支票_tb.BackColor = System.Drawing.Color.White
        Me.台幣支票_tb.Location = New System.Drawing.Point(264, 104)
        Me.台幣支票_tb.Name = "台幣支票_tb"
        Me.台幣支票_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label10
        '
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(366, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.Text = "台幣收入"
        '
        '台幣現金_tb
        '
        Me.台幣現金_tb.ReadOnly = True
        Me.台幣現金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.台幣現金_tb.BackColor = System.Drawing.Color.White
        Me.台幣現金_tb.Location = New System.Drawing.Point(440, 104)
        Me.台幣現金_tb.Name = "台幣現金_tb"
        Me.台幣現金_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label11
        '
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(542, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 24)
        Me.Label11.Text = "台幣支出"
        '
        '台幣支出_tb
        '
        Me.台幣支出_tb.ReadOnly = True
        Me.台幣支出_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.台幣支出_tb.BackColor = System.Drawing.Color.White
        Me.台幣支出_tb.Location = New System.Drawing.Point(616, 104)
        Me.台幣支出_tb.Name = "台幣支出_tb"
        Me.台幣支出_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label9
        '
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(718, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 24)
        Me.Label9.Text = "台幣現金餘額"
        '
        '台幣現金餘額_tb
        '
        Me.台幣現金餘額_tb.ReadOnly = True
        Me.台幣現金餘額_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.台幣現金餘額_tb.BackColor = System.Drawing.Color.White
        Me.台幣現金餘額_tb.Location = New System.Drawing.Point(810, 104)
        Me.台幣現金餘額_tb.Name = "台幣現金餘額_tb"
        Me.台幣現金餘額_tb.Size = New System.Drawing.Size(96, 24)
        '
        '人民幣零用金_
        '
        Me.人民幣零用金_.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.人民幣零用金_.Location = New System.Drawing.Point(8, 132)
        Me.人民幣零用金_.Name = "人民幣零用金_"
        Me.人民幣零用金_.Size = New System.Drawing.Size(78, 24)
        Me.人民幣零用金_.Text = "人民幣零用金"
        '
        '人民幣零用金_tb
        '
        Me.人民幣零用金_tb.ReadOnly = True
        Me.人民幣零用金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.人民幣零用金_tb.BackColor = System.Drawing.Color.White
        Me.人民幣零用金_tb.Location = New System.Drawing.Point(88, 132)
        Me.人民幣零用金_tb.Name = "人民幣零用金_tb"
        Me.人民幣零用金_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label13
        '
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(190, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 24)
        Me.Label13.Text = "人民幣支票"
        '
        '人民幣支票_tb
        '
        Me.人民幣支票_tb.ReadOnly = True
        Me.人民幣支票_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.人民幣支票_tb.BackColor = System.Drawing.Color.White
        Me.人民幣支票_tb.Location = New System.Drawing.Point(264, 132)
        Me.人民幣支票_tb.Name = "人民幣支票_tb"
        Me.人民幣支票_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label16
        '
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(366, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 24)
        Me.Label16.Text = "人民幣收入"
        '
        '人民幣現金_tb
        '
        Me.人民幣現金_tb.ReadOnly = True
        Me.人民幣現金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.人民幣現金_tb.BackColor = System.Drawing.Color.White
        Me.人民幣現金_tb.Location = New System.Drawing.Point(440, 132)
        Me.人民幣現金_tb.Name = "人民幣現金_tb"
        Me.人民幣現金_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label17
        '
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Location = New System.Drawing.Point(542, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 24)
        Me.Label17.Text = "人民幣支出"
        '
        '人民幣支出_tb
        '
        Me.人民幣支出_tb.ReadOnly = True
        Me.人民幣支出_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.人民幣支出_tb.BackColor = System.Drawing.Color.White
        Me.人民幣支出_tb.Location = New System.Drawing.Point(616, 132)
        Me.人民幣支出_tb.Name = "人民幣支出_tb"
        Me.人民幣支出_tb.Size = New System.Drawing.Size(96, 24)
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(718, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 24)
        Me.Label2.Text = "人民幣現金餘額"
        '
        '人民幣現金餘額_tb
        '
        Me.人民幣現金餘額_tb.ReadOnly = True
        Me.人民幣現金餘額_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.人民幣現金餘額_tb.BackColor = System.Drawing.Color.White
        Me.人民幣現金餘額_tb.Location = New System.Drawing.Point(810, 132)
        Me.人民幣現金餘額_tb.Name = "人民幣現金餘額_tb"
        Me.人民幣現金餘額_tb.Size = New System.Drawing.Size(96, 24)
        '
        '日期彙總_dgv
        '
        Me.日期彙總_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.日期彙總_dgv.AllowUserToAddRows = False
        Me.日期彙總_dgv.AllowUserToDeleteRows = False
        Me.日期彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.日期彙總_dgv.BackgroundColor = System.Drawing.Color.White
        Me.日期彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.日期彙總_dgv.ReadOnly = True
        Me.日期彙總_dgv.RowHeadersWidth = 20
        Me.日期彙總_dgv.Location = New System.Drawing.Point(8, 164)
        Me.日期彙總_dgv.Name = "日期彙總_dgv"
        Me.日期彙總_dgv.Size = New System.Drawing.Size(100, 528)
        '
        '單據彙總_dgv
        '
        Me.單據彙總_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.單據彙總_dgv.AllowUserToAddRows = False
        Me.單據彙總_dgv.AllowUserToDeleteRows = False
        Me.單據彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.單據彙總_dgv.BackgroundColor = System.Drawing.Color.White
        Me.單據彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.單據彙總_dgv.ReadOnly = True
        Me.單據彙總_dgv.RowHeadersWidth = 20
        Me.單據彙總_dgv.Location = New System.Drawing.Point(112, 164)
        Me.單據彙總_dgv.Name = "單據彙總_dgv"
        Me.單據彙總_dgv.Size = New System.Drawing.Size(340, 528)
        '
        '明細_dgv
        '
        Me.明細_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.明細_dgv.AllowUserToAddRows = False
        Me.明細_dgv.AllowUserToDeleteRows = False
        Me.明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.明細_dgv.BackgroundColor = System.Drawing.Color.White
        Me.明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.明細_dgv.ReadOnly = True
        Me.明細_dgv.RowHeadersWidth = 20
        Me.明細_dgv.Location = New System.Drawing.Point(456, 164)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.Size = New System.Drawing.Size(636, 270)
        '
        '財務彙總_天_dgv
        '
        Me.財務彙總_天_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.財務彙總_天_dgv.AllowUserToAddRows = False
        Me.財務彙總_天_dgv.AllowUserToDeleteRows = False
        Me.財務彙總_天_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.財務彙總_天_dgv.BackgroundColor = System.Drawing.Color.White
        Me.財務彙總_天_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.財務彙總_天_dgv.ReadOnly = True
        Me.財務彙總_天_dgv.RowHeadersWidth = 20
        Me.財務彙總_天_dgv.Visible = False
        Me.財務彙總_天_dgv.Location = New System.Drawing.Point(456, 164)
        Me.財務彙總_天_dgv.Name = "財務彙總_天_dgv"
        Me.財務彙總_天_dgv.Size = New System.Drawing.Size(636, 270)
        '
        '財務彙總_dgv
        '
        Me.財務彙總_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.財務彙總_dgv.AllowUserToAddRows = False
        Me.財務彙總_dgv.AllowUserToDeleteRows = False
        Me.財務彙總_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.財務彙總_dgv.BackgroundColor = System.Drawing.Color.White
        Me.財務彙總_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.財務彙總_dgv.ReadOnly = True
        Me.財務彙總_dgv.RowHeadersWidth = 20
        Me.財務彙總_dgv.Location = New System.Drawing.Point(456, 438)
        Me.財務彙總_dgv.Name = "財務彙總_dgv"
        Me.財務彙總_dgv.Size = New System.Drawing.Size(636, 254)
        '
        '財務_收支單一覽表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.財務彙總_dgv)
        Me.Controls.Add(Me.財務彙總_天_dgv)
        Me.Controls.Add(Me.明細_dgv)
        Me.Controls.Add(Me.單據彙總_dgv)
        Me.Controls.Add(Me.日期彙總_dgv)
        Me.Controls.Add(Me.人民幣現金餘額_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.人民幣支出_tb)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.人民幣現金_tb)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.人民幣支票_tb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.人民幣零用金_tb)
        Me.Controls.Add(Me.人民幣零用金_)
        Me.Controls.Add(Me.台幣現金餘額_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.台幣支出_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.台幣現金_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.台幣支票_tb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.台幣零用金_tb)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.簽名圖_pb)
        Me.Controls.Add(Me.圖片編碼_tb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.審核日期_dtp)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.審核人_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.驗證碼_tb)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.申請日期_dtp)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.申請人_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.收支單號_tb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.支付單列印成EXCEL)
        Me.Controls.Add(Me.字體_NUD)
        Me.Controls.Add(Me.字體大小調整_lb)
        Me.Controls.Add(Me.彙總匯率_ch)
        Me.Controls.Add(Me.非稅_ch)
        Me.Controls.Add(Me.含稅_ch)
        Me.Controls.Add(Me.全部_ch)
        Me.Controls.Add(Me.彙總_rb)
        Me.Controls.Add(Me.明細_rb)
        Me.Controls.Add(Me.日期浮動_cb)
        Me.Controls.Add(Me.一般月_ch)
        Me.Controls.Add(Me.會計月_ch)
        Me.Controls.Add(Me.下個月_bt)
        Me.Controls.Add(Me.中間日期_dtp)
        Me.Controls.Add(Me.上個月_bt)
        Me.Controls.Add(Me.當月_bt)
        Me.Controls.Add(Me.當日_bt)
        Me.Controls.Add(Me.結束日期_dtp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.開始日期_dtp)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "財務_收支單一覽表"
        Me.Text = "財務_收支單一覽表"
        CType(Me.字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.簽名圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.日期彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.單據彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.財務彙總_天_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.財務彙總_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
