Partial Class 採購應付帳款
    Inherits System.Windows.Forms.Form

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        上個月_bt = New System.Windows.Forms.Button()
        中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        下個月_bt = New System.Windows.Forms.Button()
        會計月_ch = New System.Windows.Forms.CheckBox()
        一般月_ch = New System.Windows.Forms.CheckBox()
        Label4 = New System.Windows.Forms.Label()
        開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Label16 = New System.Windows.Forms.Label()
        結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        重新讀取_bt = New System.Windows.Forms.Button()
        存檔_bt = New System.Windows.Forms.Button()
        匯出Excel_bt = New System.Windows.Forms.Button()
        開啟供應商資料表_bt = New System.Windows.Forms.Button()
        字體大小調整_lb = New System.Windows.Forms.Label()
        字體_NUD = New System.Windows.Forms.NumericUpDown()
        採購明細_bt = New System.Windows.Forms.Button()
        應負帳款_bt = New System.Windows.Forms.Button()
        補充備註_bt = New System.Windows.Forms.Button()
        應負帳款退回_bt = New System.Windows.Forms.Button()
        資料流水號_tb = New System.Windows.Forms.TextBox()
        流水號_tb = New System.Windows.Forms.TextBox()
        小間距_ch = New System.Windows.Forms.CheckBox()
        中間距_ch = New System.Windows.Forms.CheckBox()
        大間距_ch = New System.Windows.Forms.CheckBox()
        備註_ch = New System.Windows.Forms.CheckBox()
        申請與採購日期_ch = New System.Windows.Forms.CheckBox()
        Label14 = New System.Windows.Forms.Label()
        主會科_cb = New System.Windows.Forms.ComboBox()
        主會科編號_cb = New System.Windows.Forms.ComboBox()
        副會科_cb = New System.Windows.Forms.ComboBox()
        副會科編號_cb = New System.Windows.Forms.ComboBox()
        子會科_cb = New System.Windows.Forms.ComboBox()
        子會科編號_cb = New System.Windows.Forms.ComboBox()
        Label18 = New System.Windows.Forms.Label()
        幣別_cb = New System.Windows.Forms.ComboBox()
        日期_dtp = New System.Windows.Forms.DateTimePicker()
        轉財務系統_bt = New System.Windows.Forms.Button()
        開單_bt = New System.Windows.Forms.Button()
        Label19 = New System.Windows.Forms.Label()
        日期5_dtp = New System.Windows.Forms.DateTimePicker()
        指定_bt = New System.Windows.Forms.Button()
        明細表存檔_bt = New System.Windows.Forms.Button()
        營運成本收支單號_tb = New System.Windows.Forms.TextBox()
        申請人_tb = New System.Windows.Forms.TextBox()
        提示_lb = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        當月貨款_tb = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        稅金_tb = New System.Windows.Forms.TextBox()
        Label12 = New System.Windows.Forms.Label()
        廣告費_tb = New System.Windows.Forms.TextBox()
        Label11 = New System.Windows.Forms.Label()
        其他扣款_tb = New System.Windows.Forms.TextBox()
        Label8 = New System.Windows.Forms.Label()
        實付金額_tb = New System.Windows.Forms.TextBox()
        Label7 = New System.Windows.Forms.Label()
        公司實付_tb = New System.Windows.Forms.TextBox()
        Label5 = New System.Windows.Forms.Label()
        個人實付_tb = New System.Windows.Forms.TextBox()
        採購清單_dgv = New System.Windows.Forms.DataGridView()
        供應商1_dgv = New System.Windows.Forms.DataGridView()
        外埔報表_dgv = New System.Windows.Forms.DataGridView()
        供應商_dgv = New System.Windows.Forms.DataGridView()
        合計_dgv = New System.Windows.Forms.DataGridView()
        Label10 = New System.Windows.Forms.Label()
        供應商_tb = New System.Windows.Forms.TextBox()
        Label6 = New System.Windows.Forms.Label()
        採購金額1_tb = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        資料筆數_tb = New System.Windows.Forms.TextBox()
        Label9 = New System.Windows.Forms.Label()
        資料筆數1_tb = New System.Windows.Forms.TextBox()
        Label2 = New System.Windows.Forms.Label()
        物料圖1_pb = New System.Windows.Forms.PictureBox()
        DTP1 = New System.Windows.Forms.DateTimePicker()
        DTP2 = New System.Windows.Forms.DateTimePicker()
        日期1_dtp = New System.Windows.Forms.DateTimePicker()
        日期2_dtp = New System.Windows.Forms.DateTimePicker()
        日期3_dtp = New System.Windows.Forms.DateTimePicker()
        Panel1 = New System.Windows.Forms.Panel()
        CType(字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(採購清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(供應商1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(外埔報表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(供應商_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(合計_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        '上個月_bt
        '
        上個月_bt.Location = New System.Drawing.Point(8, 6)
        上個月_bt.Name = "上個月_bt"
        上個月_bt.Size = New System.Drawing.Size(70, 27)
        上個月_bt.TabIndex = 0
        上個月_bt.Text = "上個月"
        上個月_bt.UseVisualStyleBackColor = True
        '
        '中間日期_dtp
        '
        中間日期_dtp.CustomFormat = "yyyy/MM/dd"
        中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        中間日期_dtp.Location = New System.Drawing.Point(82, 8)
        中間日期_dtp.Name = "中間日期_dtp"
        中間日期_dtp.Size = New System.Drawing.Size(105, 23)
        中間日期_dtp.TabIndex = 1
        '
        '下個月_bt
        '
        下個月_bt.Location = New System.Drawing.Point(191, 6)
        下個月_bt.Name = "下個月_bt"
        下個月_bt.Size = New System.Drawing.Size(70, 27)
        下個月_bt.TabIndex = 2
        下個月_bt.Text = "下個月"
        下個月_bt.UseVisualStyleBackColor = True
        '
        '會計月_ch
        '
        會計月_ch.AutoSize = True
        會計月_ch.Checked = True
        會計月_ch.CheckState = System.Windows.Forms.CheckState.Checked
        會計月_ch.Location = New System.Drawing.Point(268, 9)
        會計月_ch.Name = "會計月_ch"
        會計月_ch.TabIndex = 3
        會計月_ch.Text = "會計月"
        會計月_ch.UseVisualStyleBackColor = True
        '
        '一般月_ch
        '
        一般月_ch.AutoSize = True
        一般月_ch.Location = New System.Drawing.Point(336, 9)
        一般月_ch.Name = "一般月_ch"
        一般月_ch.TabIndex = 4
        一般月_ch.Text = "一般月"
        一般月_ch.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(406, 11)
        Label4.Name = "Label4"
        Label4.TabIndex = 5
        Label4.Text = "期間"
        '
        '開始日期_dtp
        '
        開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        開始日期_dtp.Location = New System.Drawing.Point(440, 8)
        開始日期_dtp.Name = "開始日期_dtp"
        開始日期_dtp.Size = New System.Drawing.Size(100, 23)
        開始日期_dtp.TabIndex = 6
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(542, 11)
        Label16.Name = "Label16"
        Label16.TabIndex = 7
        Label16.Text = "~"
        '
        '結束日期_dtp
        '
        結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        結束日期_dtp.Location = New System.Drawing.Point(558, 8)
        結束日期_dtp.Name = "結束日期_dtp"
        結束日期_dtp.Size = New System.Drawing.Size(100, 23)
        結束日期_dtp.TabIndex = 8
        '
        '重新讀取_bt
        '
        重新讀取_bt.Location = New System.Drawing.Point(666, 6)
        重新讀取_bt.Name = "重新讀取_bt"
        重新讀取_bt.Size = New System.Drawing.Size(75, 27)
        重新讀取_bt.TabIndex = 9
        重新讀取_bt.Text = "重新讀取"
        重新讀取_bt.UseVisualStyleBackColor = True
        '
        '存檔_bt
        '
        存檔_bt.Location = New System.Drawing.Point(745, 6)
        存檔_bt.Name = "存檔_bt"
        存檔_bt.Size = New System.Drawing.Size(60, 27)
        存檔_bt.TabIndex = 10
        存檔_bt.Text = "存檔"
        存檔_bt.UseVisualStyleBackColor = True
        '
        '匯出Excel_bt
        '
        匯出Excel_bt.Location = New System.Drawing.Point(809, 6)
        匯出Excel_bt.Name = "匯出Excel_bt"
        匯出Excel_bt.Size = New System.Drawing.Size(80, 27)
        匯出Excel_bt.TabIndex = 11
        匯出Excel_bt.Text = "匯出Excel"
        匯出Excel_bt.UseVisualStyleBackColor = True
        '
        '開啟供應商資料表_bt
        '
        開啟供應商資料表_bt.Location = New System.Drawing.Point(893, 6)
        開啟供應商資料表_bt.Name = "開啟供應商資料表_bt"
        開啟供應商資料表_bt.Size = New System.Drawing.Size(100, 27)
        開啟供應商資料表_bt.TabIndex = 12
        開啟供應商資料表_bt.Text = "供應商資料"
        開啟供應商資料表_bt.UseVisualStyleBackColor = True
        '
        '字體大小調整_lb
        '
        字體大小調整_lb.AutoSize = True
        字體大小調整_lb.Location = New System.Drawing.Point(998, 11)
        字體大小調整_lb.Name = "字體大小調整_lb"
        字體大小調整_lb.TabIndex = 13
        字體大小調整_lb.Text = "字體"
        '
        '字體_NUD
        '
        字體_NUD.Location = New System.Drawing.Point(1032, 8)
        字體_NUD.DecimalPlaces = 1
        字體_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        字體_NUD.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        字體_NUD.Name = "字體_NUD"
        字體_NUD.Size = New System.Drawing.Size(56, 23)
        字體_NUD.TabIndex = 14
        字體_NUD.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        '採購明細_bt
        '
        採購明細_bt.Location = New System.Drawing.Point(8, 38)
        採購明細_bt.Name = "採購明細_bt"
        採購明細_bt.Size = New System.Drawing.Size(85, 27)
        採購明細_bt.TabIndex = 15
        採購明細_bt.Text = "採購明細"
        採購明細_bt.UseVisualStyleBackColor = True
        '
        '應負帳款_bt
        '
        應負帳款_bt.Enabled = False
        應負帳款_bt.Location = New System.Drawing.Point(97, 38)
        應負帳款_bt.Name = "應負帳款_bt"
        應負帳款_bt.Size = New System.Drawing.Size(85, 27)
        應負帳款_bt.TabIndex = 16
        應負帳款_bt.Text = "應付帳款"
        應負帳款_bt.UseVisualStyleBackColor = True
        '
        '補充備註_bt
        '
        補充備註_bt.Location = New System.Drawing.Point(186, 38)
        補充備註_bt.Name = "補充備註_bt"
        補充備註_bt.Size = New System.Drawing.Size(85, 27)
        補充備註_bt.TabIndex = 17
        補充備註_bt.Text = "補充備註"
        補充備註_bt.UseVisualStyleBackColor = True
        '
        '應負帳款退回_bt
        '
        應負帳款退回_bt.Location = New System.Drawing.Point(275, 38)
        應負帳款退回_bt.Name = "應負帳款退回_bt"
        應負帳款退回_bt.Size = New System.Drawing.Size(100, 27)
        應負帳款退回_bt.TabIndex = 18
        應負帳款退回_bt.Text = "應付帳款退回"
        應負帳款退回_bt.UseVisualStyleBackColor = True
        '
        '資料流水號_tb
        '
        資料流水號_tb.Location = New System.Drawing.Point(379, 40)
        資料流水號_tb.Name = "資料流水號_tb"
        資料流水號_tb.ReadOnly = True
        資料流水號_tb.Size = New System.Drawing.Size(95, 23)
        資料流水號_tb.TabIndex = 19
        '
        '流水號_tb
        '
        流水號_tb.Location = New System.Drawing.Point(478, 40)
        流水號_tb.Name = "流水號_tb"
        流水號_tb.ReadOnly = True
        流水號_tb.Size = New System.Drawing.Size(80, 23)
        流水號_tb.TabIndex = 20
        '
        '小間距_ch
        '
        小間距_ch.AutoSize = True
        小間距_ch.Location = New System.Drawing.Point(568, 42)
        小間距_ch.Name = "小間距_ch"
        小間距_ch.TabIndex = 21
        小間距_ch.Text = "小間距"
        小間距_ch.UseVisualStyleBackColor = True
        '
        '中間距_ch
        '
        中間距_ch.AutoSize = True
        中間距_ch.Location = New System.Drawing.Point(632, 42)
        中間距_ch.Name = "中間距_ch"
        中間距_ch.TabIndex = 22
        中間距_ch.Text = "中間距"
        中間距_ch.UseVisualStyleBackColor = True
        '
        '大間距_ch
        '
        大間距_ch.AutoSize = True
        大間距_ch.Location = New System.Drawing.Point(696, 42)
        大間距_ch.Name = "大間距_ch"
        大間距_ch.TabIndex = 23
        大間距_ch.Text = "大間距"
        大間距_ch.UseVisualStyleBackColor = True
        '
        '備註_ch
        '
        備註_ch.AutoSize = True
        備註_ch.Location = New System.Drawing.Point(762, 42)
        備註_ch.Name = "備註_ch"
        備註_ch.TabIndex = 24
        備註_ch.Text = "備註"
        備註_ch.UseVisualStyleBackColor = True
        '
        '申請與採購日期_ch
        '
        申請與採購日期_ch.AutoSize = True
        申請與採購日期_ch.Location = New System.Drawing.Point(820, 42)
        申請與採購日期_ch.Name = "申請與採購日期_ch"
        申請與採購日期_ch.TabIndex = 25
        申請與採購日期_ch.Text = "申請與採購日期"
        申請與採購日期_ch.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(8, 75)
        Label14.Name = "Label14"
        Label14.TabIndex = 26
        Label14.Text = "會計科目"
        '
        '主會科_cb
        '
        主會科_cb.FormattingEnabled = True
        主會科_cb.Location = New System.Drawing.Point(66, 72)
        主會科_cb.Name = "主會科_cb"
        主會科_cb.Size = New System.Drawing.Size(100, 24)
        主會科_cb.TabIndex = 27
        '
        '主會科編號_cb
        '
        主會科編號_cb.FormattingEnabled = True
        主會科編號_cb.Location = New System.Drawing.Point(170, 72)
        主會科編號_cb.Name = "主會科編號_cb"
        主會科編號_cb.Size = New System.Drawing.Size(55, 24)
        主會科編號_cb.TabIndex = 28
        '
        '副會科_cb
        '
        副會科_cb.FormattingEnabled = True
        副會科_cb.Location = New System.Drawing.Point(229, 72)
        副會科_cb.Name = "副會科_cb"
        副會科_cb.Size = New System.Drawing.Size(110, 24)
        副會科_cb.TabIndex = 29
        '
        '副會科編號_cb
        '
        副會科編號_cb.FormattingEnabled = True
        副會科編號_cb.Location = New System.Drawing.Point(343, 72)
        副會科編號_cb.Name = "副會科編號_cb"
        副會科編號_cb.Size = New System.Drawing.Size(70, 24)
        副會科編號_cb.TabIndex = 30
        '
        '子會科_cb
        '
        子會科_cb.FormattingEnabled = True
        子會科_cb.Location = New System.Drawing.Point(417, 72)
        子會科_cb.Name = "子會科_cb"
        子會科_cb.Size = New System.Drawing.Size(130, 24)
        子會科_cb.TabIndex = 31
        '
        '子會科編號_cb
        '
        子會科編號_cb.FormattingEnabled = True
        子會科編號_cb.Location = New System.Drawing.Point(551, 72)
        子會科編號_cb.Name = "子會科編號_cb"
        子會科編號_cb.Size = New System.Drawing.Size(80, 24)
        子會科編號_cb.TabIndex = 32
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(636, 75)
        Label18.Name = "Label18"
        Label18.TabIndex = 33
        Label18.Text = "幣別"
        '
        '幣別_cb
        '
        幣別_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        幣別_cb.FormattingEnabled = True
        幣別_cb.Items.AddRange(New Object() {"台幣現金", "人民幣現金"})
        幣別_cb.Location = New System.Drawing.Point(668, 72)
        幣別_cb.Name = "幣別_cb"
        幣別_cb.Size = New System.Drawing.Size(90, 24)
        幣別_cb.TabIndex = 34
        '
        '日期_dtp
        '
        日期_dtp.CustomFormat = "yyyy/MM/dd"
        日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期_dtp.Location = New System.Drawing.Point(762, 72)
        日期_dtp.Name = "日期_dtp"
        日期_dtp.Size = New System.Drawing.Size(100, 23)
        日期_dtp.TabIndex = 35
        '
        '轉財務系統_bt
        '
        轉財務系統_bt.Location = New System.Drawing.Point(866, 70)
        轉財務系統_bt.Name = "轉財務系統_bt"
        轉財務系統_bt.Size = New System.Drawing.Size(90, 27)
        轉財務系統_bt.TabIndex = 36
        轉財務系統_bt.Text = "轉財務系統"
        轉財務系統_bt.UseVisualStyleBackColor = True
        '
        '開單_bt
        '
        開單_bt.Location = New System.Drawing.Point(960, 70)
        開單_bt.Name = "開單_bt"
        開單_bt.Size = New System.Drawing.Size(50, 27)
        開單_bt.TabIndex = 37
        開單_bt.Text = "開單"
        開單_bt.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(8, 107)
        Label19.Name = "Label19"
        Label19.TabIndex = 38
        Label19.Text = "過帳日期"
        '
        '日期5_dtp
        '
        日期5_dtp.CustomFormat = "yyyy/MM/dd"
        日期5_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期5_dtp.Location = New System.Drawing.Point(66, 104)
        日期5_dtp.Name = "日期5_dtp"
        日期5_dtp.Size = New System.Drawing.Size(100, 23)
        日期5_dtp.TabIndex = 39
        '
        '指定_bt
        '
        指定_bt.Location = New System.Drawing.Point(170, 102)
        指定_bt.Name = "指定_bt"
        指定_bt.Size = New System.Drawing.Size(50, 27)
        指定_bt.TabIndex = 40
        指定_bt.Text = "指定"
        指定_bt.UseVisualStyleBackColor = True
        '
        '明細表存檔_bt
        '
        明細表存檔_bt.Location = New System.Drawing.Point(224, 102)
        明細表存檔_bt.Name = "明細表存檔_bt"
        明細表存檔_bt.Size = New System.Drawing.Size(90, 27)
        明細表存檔_bt.TabIndex = 41
        明細表存檔_bt.Text = "明細表存檔"
        明細表存檔_bt.UseVisualStyleBackColor = True
        '
        '營運成本收支單號_tb
        '
        營運成本收支單號_tb.Location = New System.Drawing.Point(320, 104)
        營運成本收支單號_tb.Name = "營運成本收支單號_tb"
        營運成本收支單號_tb.ReadOnly = True
        營運成本收支單號_tb.Size = New System.Drawing.Size(130, 23)
        營運成本收支單號_tb.TabIndex = 42
        '
        '申請人_tb
        '
        申請人_tb.Location = New System.Drawing.Point(454, 104)
        申請人_tb.Name = "申請人_tb"
        申請人_tb.ReadOnly = True
        申請人_tb.Size = New System.Drawing.Size(70, 23)
        申請人_tb.TabIndex = 43
        '
        '提示_lb
        '
        提示_lb.ForeColor = System.Drawing.Color.Blue
        提示_lb.Location = New System.Drawing.Point(530, 107)
        提示_lb.Name = "提示_lb"
        提示_lb.Size = New System.Drawing.Size(560, 16)
        提示_lb.TabIndex = 44
        提示_lb.Text = ""
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(8, 139)
        Label3.Name = "Label3"
        Label3.TabIndex = 45
        Label3.Text = "當月貨款"
        '
        '當月貨款_tb
        '
        當月貨款_tb.Location = New System.Drawing.Point(66, 136)
        當月貨款_tb.Name = "當月貨款_tb"
        當月貨款_tb.ReadOnly = True
        當月貨款_tb.Size = New System.Drawing.Size(80, 23)
        當月貨款_tb.TabIndex = 46
        當月貨款_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(154, 139)
        Label13.Name = "Label13"
        Label13.TabIndex = 47
        Label13.Text = "稅金"
        '
        '稅金_tb
        '
        稅金_tb.Location = New System.Drawing.Point(212, 136)
        稅金_tb.Name = "稅金_tb"
        稅金_tb.ReadOnly = True
        稅金_tb.Size = New System.Drawing.Size(80, 23)
        稅金_tb.TabIndex = 48
        稅金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(300, 139)
        Label12.Name = "Label12"
        Label12.TabIndex = 49
        Label12.Text = "廣告費"
        '
        '廣告費_tb
        '
        廣告費_tb.Location = New System.Drawing.Point(358, 136)
        廣告費_tb.Name = "廣告費_tb"
        廣告費_tb.ReadOnly = True
        廣告費_tb.Size = New System.Drawing.Size(80, 23)
        廣告費_tb.TabIndex = 50
        廣告費_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(446, 139)
        Label11.Name = "Label11"
        Label11.TabIndex = 51
        Label11.Text = "其他扣款"
        '
        '其他扣款_tb
        '
        其他扣款_tb.Location = New System.Drawing.Point(504, 136)
        其他扣款_tb.Name = "其他扣款_tb"
        其他扣款_tb.ReadOnly = True
        其他扣款_tb.Size = New System.Drawing.Size(80, 23)
        其他扣款_tb.TabIndex = 52
        其他扣款_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(592, 139)
        Label8.Name = "Label8"
        Label8.TabIndex = 53
        Label8.Text = "實付金額"
        '
        '實付金額_tb
        '
        實付金額_tb.Location = New System.Drawing.Point(650, 136)
        實付金額_tb.Name = "實付金額_tb"
        實付金額_tb.ReadOnly = True
        實付金額_tb.Size = New System.Drawing.Size(80, 23)
        實付金額_tb.TabIndex = 54
        實付金額_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(738, 139)
        Label7.Name = "Label7"
        Label7.TabIndex = 55
        Label7.Text = "公司實付"
        '
        '公司實付_tb
        '
        公司實付_tb.Location = New System.Drawing.Point(796, 136)
        公司實付_tb.Name = "公司實付_tb"
        公司實付_tb.ReadOnly = True
        公司實付_tb.Size = New System.Drawing.Size(80, 23)
        公司實付_tb.TabIndex = 56
        公司實付_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(884, 139)
        Label5.Name = "Label5"
        Label5.TabIndex = 57
        Label5.Text = "個人實付"
        '
        '個人實付_tb
        '
        個人實付_tb.Location = New System.Drawing.Point(942, 136)
        個人實付_tb.Name = "個人實付_tb"
        個人實付_tb.ReadOnly = True
        個人實付_tb.Size = New System.Drawing.Size(80, 23)
        個人實付_tb.TabIndex = 58
        個人實付_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '採購清單_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        採購清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        採購清單_dgv.AllowUserToAddRows = False
        採購清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        採購清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        採購清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        採購清單_dgv.Location = New System.Drawing.Point(8, 168)
        採購清單_dgv.Name = "採購清單_dgv"
        採購清單_dgv.RowHeadersWidth = 20
        採購清單_dgv.RowTemplate.Height = 24
        採購清單_dgv.Size = New System.Drawing.Size(800, 524)
        採購清單_dgv.TabIndex = 59
        '
        '供應商1_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        供應商1_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        供應商1_dgv.AllowUserToAddRows = False
        供應商1_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        供應商1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        供應商1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        供應商1_dgv.Location = New System.Drawing.Point(8, 168)
        供應商1_dgv.Name = "供應商1_dgv"
        供應商1_dgv.RowHeadersWidth = 20
        供應商1_dgv.RowTemplate.Height = 24
        供應商1_dgv.Size = New System.Drawing.Size(800, 524)
        供應商1_dgv.TabIndex = 60
        '
        '外埔報表_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        外埔報表_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        外埔報表_dgv.AllowUserToAddRows = False
        外埔報表_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        外埔報表_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        外埔報表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        外埔報表_dgv.Location = New System.Drawing.Point(8, 168)
        外埔報表_dgv.Name = "外埔報表_dgv"
        外埔報表_dgv.RowHeadersWidth = 20
        外埔報表_dgv.RowTemplate.Height = 24
        外埔報表_dgv.Size = New System.Drawing.Size(800, 524)
        外埔報表_dgv.TabIndex = 61
        '
        '供應商_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        供應商_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        供應商_dgv.AllowUserToAddRows = False
        供應商_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        供應商_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        供應商_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        供應商_dgv.Location = New System.Drawing.Point(8, 168)
        供應商_dgv.Name = "供應商_dgv"
        供應商_dgv.RowHeadersWidth = 20
        供應商_dgv.RowTemplate.Height = 24
        供應商_dgv.Size = New System.Drawing.Size(800, 524)
        供應商_dgv.TabIndex = 62
        供應商_dgv.Visible = False
        '
        '合計_dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
        合計_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        合計_dgv.AllowUserToAddRows = False
        合計_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        合計_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        合計_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        合計_dgv.Location = New System.Drawing.Point(814, 168)
        合計_dgv.Name = "合計_dgv"
        合計_dgv.RowHeadersWidth = 20
        合計_dgv.RowTemplate.Height = 24
        合計_dgv.Size = New System.Drawing.Size(278, 200)
        合計_dgv.TabIndex = 63
        '
        'Label10
        '
        Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(814, 379)
        Label10.Name = "Label10"
        Label10.TabIndex = 64
        Label10.Text = "供應商"
        '
        '供應商_tb
        '
        供應商_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        供應商_tb.Location = New System.Drawing.Point(872, 376)
        供應商_tb.Name = "供應商_tb"
        供應商_tb.ReadOnly = True
        供應商_tb.Size = New System.Drawing.Size(220, 23)
        供應商_tb.TabIndex = 65
        '
        'Label6
        '
        Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(814, 408)
        Label6.Name = "Label6"
        Label6.TabIndex = 66
        Label6.Text = "採購金額"
        '
        '採購金額1_tb
        '
        採購金額1_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        採購金額1_tb.Location = New System.Drawing.Point(872, 405)
        採購金額1_tb.Name = "採購金額1_tb"
        採購金額1_tb.ReadOnly = True
        採購金額1_tb.Size = New System.Drawing.Size(100, 23)
        採購金額1_tb.TabIndex = 67
        採購金額1_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(814, 437)
        Label1.Name = "Label1"
        Label1.TabIndex = 68
        Label1.Text = "明細筆數"
        '
        '資料筆數_tb
        '
        資料筆數_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        資料筆數_tb.Location = New System.Drawing.Point(872, 434)
        資料筆數_tb.Name = "資料筆數_tb"
        資料筆數_tb.ReadOnly = True
        資料筆數_tb.Size = New System.Drawing.Size(50, 23)
        資料筆數_tb.TabIndex = 69
        '
        'Label9
        '
        Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(930, 437)
        Label9.Name = "Label9"
        Label9.TabIndex = 70
        Label9.Text = "供應商筆數"
        '
        '資料筆數1_tb
        '
        資料筆數1_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        資料筆數1_tb.Location = New System.Drawing.Point(1000, 434)
        資料筆數1_tb.Name = "資料筆數1_tb"
        資料筆數1_tb.ReadOnly = True
        資料筆數1_tb.Size = New System.Drawing.Size(50, 23)
        資料筆數1_tb.TabIndex = 71
        '
        'Label2
        '
        Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(814, 466)
        Label2.Name = "Label2"
        Label2.TabIndex = 72
        Label2.Text = "物料圖片"
        '
        '物料圖1_pb
        '
        物料圖1_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料圖1_pb.Location = New System.Drawing.Point(814, 484)
        物料圖1_pb.Name = "物料圖1_pb"
        物料圖1_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        物料圖1_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        物料圖1_pb.Size = New System.Drawing.Size(278, 208)
        物料圖1_pb.TabIndex = 73
        '
        'DTP1
        '
        DTP1.CustomFormat = "yyyy/MM/dd"
        DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        DTP1.Location = New System.Drawing.Point(814, 660)
        DTP1.Name = "DTP1"
        DTP1.Size = New System.Drawing.Size(100, 23)
        DTP1.TabIndex = 74
        DTP1.Visible = False
        '
        'DTP2
        '
        DTP2.CustomFormat = "yyyy/M/d"
        DTP2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        DTP2.Location = New System.Drawing.Point(814, 660)
        DTP2.Name = "DTP2"
        DTP2.Size = New System.Drawing.Size(100, 23)
        DTP2.TabIndex = 75
        DTP2.Visible = False
        '
        '日期1_dtp
        '
        日期1_dtp.CustomFormat = "yyyy/M/d"
        日期1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期1_dtp.Location = New System.Drawing.Point(814, 660)
        日期1_dtp.Name = "日期1_dtp"
        日期1_dtp.Size = New System.Drawing.Size(100, 23)
        日期1_dtp.TabIndex = 76
        日期1_dtp.Visible = False
        '
        '日期2_dtp
        '
        日期2_dtp.CustomFormat = "yyyy/M/d"
        日期2_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期2_dtp.Location = New System.Drawing.Point(814, 660)
        日期2_dtp.Name = "日期2_dtp"
        日期2_dtp.Size = New System.Drawing.Size(100, 23)
        日期2_dtp.TabIndex = 77
        日期2_dtp.Visible = False
        '
        '日期3_dtp
        '
        日期3_dtp.CustomFormat = "yyyy/MM/dd"
        日期3_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期3_dtp.Location = New System.Drawing.Point(814, 660)
        日期3_dtp.Name = "日期3_dtp"
        日期3_dtp.Size = New System.Drawing.Size(100, 23)
        日期3_dtp.TabIndex = 78
        日期3_dtp.Visible = False
        '
        'Panel1
        '
        Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer))
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(1100, 164)
        Panel1.TabIndex = 79
        '
        '採購應付帳款
        '
        AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1100, 700)
        Controls.Add(上個月_bt)
        Controls.Add(中間日期_dtp)
        Controls.Add(下個月_bt)
        Controls.Add(會計月_ch)
        Controls.Add(一般月_ch)
        Controls.Add(Label4)
        Controls.Add(開始日期_dtp)
        Controls.Add(Label16)
        Controls.Add(結束日期_dtp)
        Controls.Add(重新讀取_bt)
        Controls.Add(存檔_bt)
        Controls.Add(匯出Excel_bt)
        Controls.Add(開啟供應商資料表_bt)
        Controls.Add(字體大小調整_lb)
        Controls.Add(字體_NUD)
        Controls.Add(採購明細_bt)
        Controls.Add(應負帳款_bt)
        Controls.Add(補充備註_bt)
        Controls.Add(應負帳款退回_bt)
        Controls.Add(資料流水號_tb)
        Controls.Add(流水號_tb)
        Controls.Add(小間距_ch)
        Controls.Add(中間距_ch)
        Controls.Add(大間距_ch)
        Controls.Add(備註_ch)
        Controls.Add(申請與採購日期_ch)
        Controls.Add(Label14)
        Controls.Add(主會科_cb)
        Controls.Add(主會科編號_cb)
        Controls.Add(副會科_cb)
        Controls.Add(副會科編號_cb)
        Controls.Add(子會科_cb)
        Controls.Add(子會科編號_cb)
        Controls.Add(Label18)
        Controls.Add(幣別_cb)
        Controls.Add(日期_dtp)
        Controls.Add(轉財務系統_bt)
        Controls.Add(開單_bt)
        Controls.Add(Label19)
        Controls.Add(日期5_dtp)
        Controls.Add(指定_bt)
        Controls.Add(明細表存檔_bt)
        Controls.Add(營運成本收支單號_tb)
        Controls.Add(申請人_tb)
        Controls.Add(提示_lb)
        Controls.Add(Label3)
        Controls.Add(當月貨款_tb)
        Controls.Add(Label13)
        Controls.Add(稅金_tb)
        Controls.Add(Label12)
        Controls.Add(廣告費_tb)
        Controls.Add(Label11)
        Controls.Add(其他扣款_tb)
        Controls.Add(Label8)
        Controls.Add(實付金額_tb)
        Controls.Add(Label7)
        Controls.Add(公司實付_tb)
        Controls.Add(Label5)
        Controls.Add(個人實付_tb)
        Controls.Add(採購清單_dgv)
        Controls.Add(供應商1_dgv)
        Controls.Add(外埔報表_dgv)
        Controls.Add(供應商_dgv)
        Controls.Add(合計_dgv)
        Controls.Add(Label10)
        Controls.Add(供應商_tb)
        Controls.Add(Label6)
        Controls.Add(採購金額1_tb)
        Controls.Add(Label1)
        Controls.Add(資料筆數_tb)
        Controls.Add(Label9)
        Controls.Add(資料筆數1_tb)
        Controls.Add(Label2)
        Controls.Add(物料圖1_pb)
        Controls.Add(DTP1)
        Controls.Add(DTP2)
        Controls.Add(日期1_dtp)
        Controls.Add(日期2_dtp)
        Controls.Add(日期3_dtp)
        Controls.Add(Panel1)
        Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Name = "採購應付帳款"
        Text = "採購應付帳款"
        CType(字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(採購清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(供應商1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(外埔報表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(供應商_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(合計_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()

    End Sub

End Class
