Partial Class 倉儲出庫
    Inherits System.Windows.Forms.Form

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        未審核_lb = New System.Windows.Forms.Label()
        業務_cb = New System.Windows.Forms.ComboBox()
        Label12 = New System.Windows.Forms.Label()
        客戶1_tb = New System.Windows.Forms.TextBox()
        銷售單據_dgv = New System.Windows.Forms.DataGridView()
        ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(components)
        重新整理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Label2 = New System.Windows.Forms.Label()
        單號_tb = New System.Windows.Forms.TextBox()
        Label3 = New System.Windows.Forms.Label()
        客戶_tb = New System.Windows.Forms.TextBox()
        Label10 = New System.Windows.Forms.Label()
        公司_tb = New System.Windows.Forms.TextBox()
        Label7 = New System.Windows.Forms.Label()
        電話1_tb = New System.Windows.Forms.TextBox()
        Label8 = New System.Windows.Forms.Label()
        電話2_tb = New System.Windows.Forms.TextBox()
        含稅_ch = New System.Windows.Forms.CheckBox()
        Label11 = New System.Windows.Forms.Label()
        統編_tb = New System.Windows.Forms.TextBox()
        Label6 = New System.Windows.Forms.Label()
        住址_tb = New System.Windows.Forms.TextBox()
        Label4 = New System.Windows.Forms.Label()
        開單日期_dtp = New System.Windows.Forms.DateTimePicker()
        Label9 = New System.Windows.Forms.Label()
        交貨日期_dtp = New System.Windows.Forms.DateTimePicker()
        確認出貨_bt = New System.Windows.Forms.Button()
        無資料_bt = New System.Windows.Forms.Button()
        全部選擇_bt = New System.Windows.Forms.Button()
        全部取消_bt = New System.Windows.Forms.Button()
        自動盤盈_cb = New System.Windows.Forms.CheckBox()
        齊套_lb = New System.Windows.Forms.Label()
        出貨形式_lb = New System.Windows.Forms.Label()
        小間距_ch = New System.Windows.Forms.CheckBox()
        中間距_ch = New System.Windows.Forms.CheckBox()
        大間距_ch = New System.Windows.Forms.CheckBox()
        物料圖1_pb = New System.Windows.Forms.PictureBox()
        最低運費_cb = New System.Windows.Forms.ComboBox()
        最低售價_cb = New System.Windows.Forms.ComboBox()
        銷售資料流水號_tb = New System.Windows.Forms.TextBox()
        Label23 = New System.Windows.Forms.Label()
        倉儲資料流水號_tb = New System.Windows.Forms.TextBox()
        Label24 = New System.Windows.Forms.Label()
        銷售備註流水號_tb = New System.Windows.Forms.TextBox()
        Label27 = New System.Windows.Forms.Label()
        銷售收款流水號_tb = New System.Windows.Forms.TextBox()
        Label37 = New System.Windows.Forms.Label()
        Panel1 = New System.Windows.Forms.Panel()
        Label25 = New System.Windows.Forms.Label()
        項次_tb = New System.Windows.Forms.TextBox()
        倉儲單號_lb = New System.Windows.Forms.Label()
        調庫單號_tb = New System.Windows.Forms.TextBox()
        通知_lb = New System.Windows.Forms.Label()
        銷售明細_dgv = New System.Windows.Forms.DataGridView()
        Label26 = New System.Windows.Forms.Label()
        項次1_tb = New System.Windows.Forms.TextBox()
        銷售備註_dgv = New System.Windows.Forms.DataGridView()
        Label36 = New System.Windows.Forms.Label()
        項次2_tb = New System.Windows.Forms.TextBox()
        項次3_tb = New System.Windows.Forms.TextBox()
        收款事項_dgv = New System.Windows.Forms.DataGridView()
        Label47 = New System.Windows.Forms.Label()
        刷卡總和_tb = New System.Windows.Forms.TextBox()
        Label46 = New System.Windows.Forms.Label()
        刷卡稅金_tb = New System.Windows.Forms.TextBox()
        Label48 = New System.Windows.Forms.Label()
        刷卡傭金_tb = New System.Windows.Forms.TextBox()
        Label30 = New System.Windows.Forms.Label()
        售價小計_tb = New System.Windows.Forms.TextBox()
        Label33 = New System.Windows.Forms.Label()
        稅金_tb = New System.Windows.Forms.TextBox()
        Label34 = New System.Windows.Forms.Label()
        銷售合計_tb = New System.Windows.Forms.TextBox()
        Label28 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        送貨地點_cb = New System.Windows.Forms.ComboBox()
        Label38 = New System.Windows.Forms.Label()
        司機運費_tb = New System.Windows.Forms.TextBox()
        Label20 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        收入小計_tb = New System.Windows.Forms.TextBox()
        Label32 = New System.Windows.Forms.Label()
        支出小計_tb = New System.Windows.Forms.TextBox()
        Label35 = New System.Windows.Forms.Label()
        額外收支_tb = New System.Windows.Forms.TextBox()
        Label40 = New System.Windows.Forms.Label()
        Label43 = New System.Windows.Forms.Label()
        物料成本_tb = New System.Windows.Forms.TextBox()
        Label45 = New System.Windows.Forms.Label()
        其他成本_tb = New System.Windows.Forms.TextBox()
        Label41 = New System.Windows.Forms.Label()
        管銷費用_tb = New System.Windows.Forms.TextBox()
        Label42 = New System.Windows.Forms.Label()
        預估利潤_tb = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        流水號_tb = New System.Windows.Forms.TextBox()
        Label5 = New System.Windows.Forms.Label()
        客戶編號_tb = New System.Windows.Forms.TextBox()
        客戶流水_tb = New System.Windows.Forms.TextBox()
        倉庫級別_tb = New System.Windows.Forms.TextBox()
        倉庫編號_tb = New System.Windows.Forms.TextBox()
        儲態編號_cb = New System.Windows.Forms.ComboBox()
        訂製編碼_cb = New System.Windows.Forms.ComboBox()
        客戶資料_dgv = New System.Windows.Forms.DataGridView()
        CType(銷售單據_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        CType(銷售明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(銷售備註_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(收款事項_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(客戶資料_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '未審核_lb
        '
        未審核_lb.AutoSize = True
        未審核_lb.Location = New System.Drawing.Point(3, 8)
        未審核_lb.Name = "未審核_lb"
        未審核_lb.Size = New System.Drawing.Size(68, 16)
        未審核_lb.TabIndex = 0
        未審核_lb.Text = "待出貨單據"
        '
        '業務_cb
        '
        業務_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        業務_cb.FormattingEnabled = True
        業務_cb.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "B", "Y"})
        業務_cb.Location = New System.Drawing.Point(121, 3)
        業務_cb.Name = "業務_cb"
        業務_cb.Size = New System.Drawing.Size(62, 24)
        業務_cb.TabIndex = 1
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(3, 34)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(32, 16)
        Label12.TabIndex = 2
        Label12.Text = "客戶"
        '
        '客戶1_tb
        '
        客戶1_tb.Location = New System.Drawing.Point(41, 31)
        客戶1_tb.Name = "客戶1_tb"
        客戶1_tb.Size = New System.Drawing.Size(142, 23)
        客戶1_tb.TabIndex = 3
        '
        '銷售單據_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        銷售單據_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        銷售單據_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        銷售單據_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售單據_dgv.ContextMenuStrip = ContextMenuStrip1
        銷售單據_dgv.Location = New System.Drawing.Point(3, 58)
        銷售單據_dgv.Name = "銷售單據_dgv"
        銷售單據_dgv.ReadOnly = True
        銷售單據_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        銷售單據_dgv.RowsDefaultCellStyle = DataGridViewCellStyle2
        銷售單據_dgv.RowTemplate.Height = 24
        銷售單據_dgv.Size = New System.Drawing.Size(180, 698)
        銷售單據_dgv.TabIndex = 4
        '
        'ContextMenuStrip1
        '
        ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {重新整理_tsm})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New System.Drawing.Size(123, 26)
        '
        '重新整理_tsm
        '
        重新整理_tsm.Name = "重新整理_tsm"
        重新整理_tsm.Size = New System.Drawing.Size(122, 22)
        重新整理_tsm.Text = "重新整理"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.ForeColor = System.Drawing.Color.Red
        Label2.Location = New System.Drawing.Point(190, 5)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(32, 16)
        Label2.TabIndex = 5
        Label2.Text = "單號"
        '
        '單號_tb
        '
        單號_tb.Enabled = False
        單號_tb.Location = New System.Drawing.Point(227, 2)
        單號_tb.Name = "單號_tb"
        單號_tb.Size = New System.Drawing.Size(122, 23)
        單號_tb.TabIndex = 6
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.ForeColor = System.Drawing.Color.Red
        Label3.Location = New System.Drawing.Point(190, 30)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(32, 16)
        Label3.TabIndex = 7
        Label3.Text = "客戶"
        '
        '客戶_tb
        '
        客戶_tb.Location = New System.Drawing.Point(227, 27)
        客戶_tb.Name = "客戶_tb"
        客戶_tb.ReadOnly = True
        客戶_tb.Size = New System.Drawing.Size(122, 23)
        客戶_tb.TabIndex = 8
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(190, 55)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(32, 16)
        Label10.TabIndex = 9
        Label10.Text = "公司"
        '
        '公司_tb
        '
        公司_tb.Location = New System.Drawing.Point(227, 52)
        公司_tb.Name = "公司_tb"
        公司_tb.ReadOnly = True
        公司_tb.Size = New System.Drawing.Size(310, 23)
        公司_tb.TabIndex = 10
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.ForeColor = System.Drawing.Color.Red
        Label7.Location = New System.Drawing.Point(190, 80)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(39, 16)
        Label7.TabIndex = 11
        Label7.Text = "電話1"
        '
        '電話1_tb
        '
        電話1_tb.Location = New System.Drawing.Point(228, 77)
        電話1_tb.Name = "電話1_tb"
        電話1_tb.ReadOnly = True
        電話1_tb.Size = New System.Drawing.Size(121, 23)
        電話1_tb.TabIndex = 12
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(378, 80)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(39, 16)
        Label8.TabIndex = 13
        Label8.Text = "電話2"
        '
        '電話2_tb
        '
        電話2_tb.Location = New System.Drawing.Point(417, 77)
        電話2_tb.Name = "電話2_tb"
        電話2_tb.ReadOnly = True
        電話2_tb.Size = New System.Drawing.Size(120, 23)
        電話2_tb.TabIndex = 14
        '
        '含稅_ch
        '
        含稅_ch.AutoSize = True
        含稅_ch.Location = New System.Drawing.Point(230, 104)
        含稅_ch.Name = "含稅_ch"
        含稅_ch.Size = New System.Drawing.Size(51, 20)
        含稅_ch.TabIndex = 15
        含稅_ch.Text = "含稅"
        含稅_ch.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(359, 105)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(56, 16)
        Label11.TabIndex = 16
        Label11.Text = "統一編號"
        '
        '統編_tb
        '
        統編_tb.Location = New System.Drawing.Point(417, 102)
        統編_tb.Name = "統編_tb"
        統編_tb.ReadOnly = True
        統編_tb.Size = New System.Drawing.Size(120, 23)
        統編_tb.TabIndex = 17
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.ForeColor = System.Drawing.Color.Red
        Label6.Location = New System.Drawing.Point(190, 130)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(32, 16)
        Label6.TabIndex = 18
        Label6.Text = "住址"
        '
        '住址_tb
        '
        住址_tb.Location = New System.Drawing.Point(227, 127)
        住址_tb.Name = "住址_tb"
        住址_tb.ReadOnly = True
        住址_tb.Size = New System.Drawing.Size(310, 23)
        住址_tb.TabIndex = 19
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.ForeColor = System.Drawing.Color.Red
        Label4.Location = New System.Drawing.Point(354, 5)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(56, 16)
        Label4.TabIndex = 20
        Label4.Text = "開單日期"
        '
        '開單日期_dtp
        '
        開單日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        開單日期_dtp.Location = New System.Drawing.Point(410, 2)
        開單日期_dtp.Name = "開單日期_dtp"
        開單日期_dtp.Size = New System.Drawing.Size(127, 23)
        開單日期_dtp.TabIndex = 21
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.ForeColor = System.Drawing.Color.Red
        Label9.Location = New System.Drawing.Point(354, 30)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(56, 16)
        Label9.TabIndex = 22
        Label9.Text = "交貨日期"
        '
        '交貨日期_dtp
        '
        交貨日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        交貨日期_dtp.Location = New System.Drawing.Point(410, 27)
        交貨日期_dtp.Name = "交貨日期_dtp"
        交貨日期_dtp.Size = New System.Drawing.Size(127, 23)
        交貨日期_dtp.TabIndex = 23
        '
        '確認出貨_bt
        '
        確認出貨_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        確認出貨_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        確認出貨_bt.Location = New System.Drawing.Point(550, 2)
        確認出貨_bt.Name = "確認出貨_bt"
        確認出貨_bt.Size = New System.Drawing.Size(110, 40)
        確認出貨_bt.TabIndex = 24
        確認出貨_bt.Text = "確認出貨"
        確認出貨_bt.UseVisualStyleBackColor = True
        '
        '無資料_bt
        '
        無資料_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        無資料_bt.ForeColor = System.Drawing.Color.Red
        無資料_bt.Location = New System.Drawing.Point(661, 2)
        無資料_bt.Name = "無資料_bt"
        無資料_bt.Size = New System.Drawing.Size(110, 40)
        無資料_bt.TabIndex = 25
        無資料_bt.Text = "無資料結單"
        無資料_bt.UseVisualStyleBackColor = True
        '
        '全部選擇_bt
        '
        全部選擇_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        全部選擇_bt.Location = New System.Drawing.Point(550, 45)
        全部選擇_bt.Name = "全部選擇_bt"
        全部選擇_bt.Size = New System.Drawing.Size(110, 28)
        全部選擇_bt.TabIndex = 26
        全部選擇_bt.Text = "全部選擇"
        全部選擇_bt.UseVisualStyleBackColor = True
        '
        '全部取消_bt
        '
        全部取消_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        全部取消_bt.Location = New System.Drawing.Point(661, 45)
        全部取消_bt.Name = "全部取消_bt"
        全部取消_bt.Size = New System.Drawing.Size(110, 28)
        全部取消_bt.TabIndex = 27
        全部取消_bt.Text = "全部取消"
        全部取消_bt.UseVisualStyleBackColor = True
        '
        '自動盤盈_cb
        '
        自動盤盈_cb.AutoSize = True
        自動盤盈_cb.Location = New System.Drawing.Point(553, 78)
        自動盤盈_cb.Name = "自動盤盈_cb"
        自動盤盈_cb.Size = New System.Drawing.Size(171, 20)
        自動盤盈_cb.TabIndex = 28
        自動盤盈_cb.Text = "自動盤盈 (缺數先盤盈入庫)"
        自動盤盈_cb.UseVisualStyleBackColor = True
        '
        '齊套_lb
        '
        齊套_lb.AutoSize = True
        齊套_lb.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        齊套_lb.ForeColor = System.Drawing.Color.Red
        齊套_lb.Location = New System.Drawing.Point(553, 104)
        齊套_lb.Name = "齊套_lb"
        齊套_lb.Size = New System.Drawing.Size(68, 16)
        齊套_lb.TabIndex = 29
        齊套_lb.Text = "齊套狀態"
        '
        '出貨形式_lb
        '
        出貨形式_lb.AutoSize = True
        出貨形式_lb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        出貨形式_lb.Location = New System.Drawing.Point(553, 128)
        出貨形式_lb.Name = "出貨形式_lb"
        出貨形式_lb.Size = New System.Drawing.Size(110, 16)
        出貨形式_lb.TabIndex = 30
        出貨形式_lb.Text = "出貨形式 : 未選擇"
        '
        '小間距_ch
        '
        小間距_ch.AutoSize = True
        小間距_ch.Location = New System.Drawing.Point(230, 152)
        小間距_ch.Name = "小間距_ch"
        小間距_ch.Size = New System.Drawing.Size(63, 20)
        小間距_ch.TabIndex = 31
        小間距_ch.Text = "小間距"
        小間距_ch.UseVisualStyleBackColor = True
        '
        '中間距_ch
        '
        中間距_ch.AutoSize = True
        中間距_ch.Location = New System.Drawing.Point(299, 152)
        中間距_ch.Name = "中間距_ch"
        中間距_ch.Size = New System.Drawing.Size(63, 20)
        中間距_ch.TabIndex = 32
        中間距_ch.Text = "中間距"
        中間距_ch.UseVisualStyleBackColor = True
        '
        '大間距_ch
        '
        大間距_ch.AutoSize = True
        大間距_ch.Location = New System.Drawing.Point(368, 152)
        大間距_ch.Name = "大間距_ch"
        大間距_ch.Size = New System.Drawing.Size(63, 20)
        大間距_ch.TabIndex = 33
        大間距_ch.Text = "大間距"
        大間距_ch.UseVisualStyleBackColor = True
        '
        '物料圖1_pb
        '
        物料圖1_pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料圖1_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        物料圖1_pb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        物料圖1_pb.Location = New System.Drawing.Point(790, 4)
        物料圖1_pb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        物料圖1_pb.Name = "物料圖1_pb"
        物料圖1_pb.Size = New System.Drawing.Size(470, 167)
        物料圖1_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        物料圖1_pb.TabIndex = 34
        物料圖1_pb.TabStop = False
        '
        '最低運費_cb
        '
        最低運費_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        最低運費_cb.FormattingEnabled = True
        最低運費_cb.Location = New System.Drawing.Point(673, 150)
        最低運費_cb.Name = "最低運費_cb"
        最低運費_cb.Size = New System.Drawing.Size(50, 24)
        最低運費_cb.TabIndex = 35
        最低運費_cb.Visible = False
        '
        '最低售價_cb
        '
        最低售價_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        最低售價_cb.FormattingEnabled = True
        最低售價_cb.Location = New System.Drawing.Point(726, 150)
        最低售價_cb.Name = "最低售價_cb"
        最低售價_cb.Size = New System.Drawing.Size(50, 24)
        最低售價_cb.TabIndex = 36
        最低售價_cb.Visible = False
        '
        '銷售資料流水號_tb
        '
        銷售資料流水號_tb.Enabled = False
        銷售資料流水號_tb.Location = New System.Drawing.Point(453, 150)
        銷售資料流水號_tb.Name = "銷售資料流水號_tb"
        銷售資料流水號_tb.Size = New System.Drawing.Size(100, 23)
        銷售資料流水號_tb.TabIndex = 37
        銷售資料流水號_tb.Visible = False
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(453, 134)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(92, 16)
        Label23.TabIndex = 38
        Label23.Text = "銷售資料流水號"
        Label23.Visible = False
        '
        '倉儲資料流水號_tb
        '
        倉儲資料流水號_tb.Enabled = False
        倉儲資料流水號_tb.Location = New System.Drawing.Point(453, 150)
        倉儲資料流水號_tb.Name = "倉儲資料流水號_tb"
        倉儲資料流水號_tb.Size = New System.Drawing.Size(100, 23)
        倉儲資料流水號_tb.TabIndex = 39
        倉儲資料流水號_tb.Visible = False
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(453, 134)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(92, 16)
        Label24.TabIndex = 40
        Label24.Text = "倉儲資料流水號"
        Label24.Visible = False
        '
        '銷售備註流水號_tb
        '
        銷售備註流水號_tb.Enabled = False
        銷售備註流水號_tb.Location = New System.Drawing.Point(453, 150)
        銷售備註流水號_tb.Name = "銷售備註流水號_tb"
        銷售備註流水號_tb.Size = New System.Drawing.Size(100, 23)
        銷售備註流水號_tb.TabIndex = 41
        銷售備註流水號_tb.Visible = False
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(453, 134)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(92, 16)
        Label27.TabIndex = 42
        Label27.Text = "銷售備註流水號"
        Label27.Visible = False
        '
        '銷售收款流水號_tb
        '
        銷售收款流水號_tb.Enabled = False
        銷售收款流水號_tb.Location = New System.Drawing.Point(453, 150)
        銷售收款流水號_tb.Name = "銷售收款流水號_tb"
        銷售收款流水號_tb.Size = New System.Drawing.Size(100, 23)
        銷售收款流水號_tb.TabIndex = 43
        銷售收款流水號_tb.Visible = False
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Location = New System.Drawing.Point(453, 134)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(92, 16)
        Label37.TabIndex = 44
        Label37.Text = "銷售收款流水號"
        Label37.Visible = False
        '
        'Panel1
        '
        Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel1.AutoScroll = True
        Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel1.Controls.Add(Label25)
        Panel1.Controls.Add(項次_tb)
        Panel1.Controls.Add(倉儲單號_lb)
        Panel1.Controls.Add(調庫單號_tb)
        Panel1.Controls.Add(通知_lb)
        Panel1.Controls.Add(銷售明細_dgv)
        Panel1.Controls.Add(Label26)
        Panel1.Controls.Add(項次1_tb)
        Panel1.Controls.Add(銷售備註_dgv)
        Panel1.Controls.Add(Label36)
        Panel1.Controls.Add(項次2_tb)
        Panel1.Controls.Add(項次3_tb)
        Panel1.Controls.Add(收款事項_dgv)
        Panel1.Controls.Add(Label47)
        Panel1.Controls.Add(刷卡總和_tb)
        Panel1.Controls.Add(Label46)
        Panel1.Controls.Add(刷卡稅金_tb)
        Panel1.Controls.Add(Label48)
        Panel1.Controls.Add(刷卡傭金_tb)
        Panel1.Controls.Add(Label30)
        Panel1.Controls.Add(售價小計_tb)
        Panel1.Controls.Add(Label33)
        Panel1.Controls.Add(稅金_tb)
        Panel1.Controls.Add(Label34)
        Panel1.Controls.Add(銷售合計_tb)
        Panel1.Controls.Add(Label28)
        Panel1.Controls.Add(Label39)
        Panel1.Controls.Add(送貨地點_cb)
        Panel1.Controls.Add(Label38)
        Panel1.Controls.Add(司機運費_tb)
        Panel1.Controls.Add(Label20)
        Panel1.Controls.Add(Label31)
        Panel1.Controls.Add(收入小計_tb)
        Panel1.Controls.Add(Label32)
        Panel1.Controls.Add(支出小計_tb)
        Panel1.Controls.Add(Label35)
        Panel1.Controls.Add(額外收支_tb)
        Panel1.Controls.Add(Label40)
        Panel1.Controls.Add(Label43)
        Panel1.Controls.Add(物料成本_tb)
        Panel1.Controls.Add(Label45)
        Panel1.Controls.Add(其他成本_tb)
        Panel1.Controls.Add(Label41)
        Panel1.Controls.Add(管銷費用_tb)
        Panel1.Controls.Add(Label42)
        Panel1.Controls.Add(預估利潤_tb)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(流水號_tb)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(客戶編號_tb)
        Panel1.Controls.Add(客戶流水_tb)
        Panel1.Controls.Add(倉庫級別_tb)
        Panel1.Controls.Add(倉庫編號_tb)
        Panel1.Controls.Add(儲態編號_cb)
        Panel1.Controls.Add(訂製編碼_cb)
        Panel1.Controls.Add(客戶資料_dgv)
        Panel1.Location = New System.Drawing.Point(190, 176)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(1070, 580)
        Panel1.TabIndex = 45
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(3, 6)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(32, 16)
        Label25.TabIndex = 0
        Label25.Text = "項次"
        '
        '項次_tb
        '
        項次_tb.Enabled = False
        項次_tb.Location = New System.Drawing.Point(37, 3)
        項次_tb.Name = "項次_tb"
        項次_tb.Size = New System.Drawing.Size(68, 23)
        項次_tb.TabIndex = 1
        '
        '倉儲單號_lb
        '
        倉儲單號_lb.AutoSize = True
        倉儲單號_lb.Location = New System.Drawing.Point(120, 6)
        倉儲單號_lb.Name = "倉儲單號_lb"
        倉儲單號_lb.Size = New System.Drawing.Size(56, 16)
        倉儲單號_lb.TabIndex = 2
        倉儲單號_lb.Text = "倉儲單號"
        '
        '調庫單號_tb
        '
        調庫單號_tb.Enabled = False
        調庫單號_tb.Location = New System.Drawing.Point(178, 3)
        調庫單號_tb.Name = "調庫單號_tb"
        調庫單號_tb.Size = New System.Drawing.Size(150, 23)
        調庫單號_tb.TabIndex = 3
        '
        '通知_lb
        '
        通知_lb.AutoSize = True
        通知_lb.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        通知_lb.ForeColor = System.Drawing.Color.Red
        通知_lb.Location = New System.Drawing.Point(345, 7)
        通知_lb.Name = "通知_lb"
        通知_lb.Size = New System.Drawing.Size(127, 15)
        通知_lb.TabIndex = 4
        通知_lb.Text = "........................................"
        '
        '銷售明細_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        銷售明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        銷售明細_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        銷售明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售明細_dgv.Location = New System.Drawing.Point(3, 29)
        銷售明細_dgv.Name = "銷售明細_dgv"
        銷售明細_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        銷售明細_dgv.RowsDefaultCellStyle = DataGridViewCellStyle4
        銷售明細_dgv.RowTemplate.Height = 24
        銷售明細_dgv.Size = New System.Drawing.Size(1040, 409)
        銷售明細_dgv.TabIndex = 5
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(2, 443)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(32, 16)
        Label26.TabIndex = 6
        Label26.Text = "項次"
        '
        '項次1_tb
        '
        項次1_tb.Enabled = False
        項次1_tb.Location = New System.Drawing.Point(36, 440)
        項次1_tb.Name = "項次1_tb"
        項次1_tb.Size = New System.Drawing.Size(68, 23)
        項次1_tb.TabIndex = 7
        '
        '銷售備註_dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        銷售備註_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        銷售備註_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售備註_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        銷售備註_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售備註_dgv.Location = New System.Drawing.Point(3, 465)
        銷售備註_dgv.Name = "銷售備註_dgv"
        銷售備註_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        銷售備註_dgv.RowsDefaultCellStyle = DataGridViewCellStyle6
        銷售備註_dgv.RowTemplate.Height = 24
        銷售備註_dgv.Size = New System.Drawing.Size(860, 165)
        銷售備註_dgv.TabIndex = 8
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Location = New System.Drawing.Point(2, 635)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(32, 16)
        Label36.TabIndex = 9
        Label36.Text = "項次"
        '
        '項次2_tb
        '
        項次2_tb.Enabled = False
        項次2_tb.Location = New System.Drawing.Point(36, 632)
        項次2_tb.Name = "項次2_tb"
        項次2_tb.Size = New System.Drawing.Size(68, 23)
        項次2_tb.TabIndex = 10
        '
        '項次3_tb
        '
        項次3_tb.Enabled = False
        項次3_tb.Location = New System.Drawing.Point(110, 632)
        項次3_tb.Name = "項次3_tb"
        項次3_tb.Size = New System.Drawing.Size(32, 23)
        項次3_tb.TabIndex = 11
        項次3_tb.Visible = False
        '
        '收款事項_dgv
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        收款事項_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        收款事項_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        收款事項_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        收款事項_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        收款事項_dgv.Location = New System.Drawing.Point(3, 657)
        收款事項_dgv.Name = "收款事項_dgv"
        收款事項_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        收款事項_dgv.RowsDefaultCellStyle = DataGridViewCellStyle8
        收款事項_dgv.RowTemplate.Height = 24
        收款事項_dgv.Size = New System.Drawing.Size(700, 118)
        收款事項_dgv.TabIndex = 12
        '
        'Label47
        '
        Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label47.AutoSize = True
        Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label47.Location = New System.Drawing.Point(710, 658)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(83, 16)
        Label47.TabIndex = 13
        Label47.Text = "刷   卡   總   和"
        '
        '刷卡總和_tb
        '
        刷卡總和_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        刷卡總和_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        刷卡總和_tb.Location = New System.Drawing.Point(711, 673)
        刷卡總和_tb.Name = "刷卡總和_tb"
        刷卡總和_tb.ReadOnly = True
        刷卡總和_tb.Size = New System.Drawing.Size(81, 23)
        刷卡總和_tb.TabIndex = 14
        刷卡總和_tb.Text = "0"
        刷卡總和_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label46.AutoSize = True
        Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label46.Location = New System.Drawing.Point(710, 697)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(83, 16)
        Label46.TabIndex = 15
        Label46.Text = "刷   卡   稅   金"
        '
        '刷卡稅金_tb
        '
        刷卡稅金_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        刷卡稅金_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        刷卡稅金_tb.Location = New System.Drawing.Point(711, 713)
        刷卡稅金_tb.Name = "刷卡稅金_tb"
        刷卡稅金_tb.ReadOnly = True
        刷卡稅金_tb.Size = New System.Drawing.Size(81, 23)
        刷卡稅金_tb.TabIndex = 16
        刷卡稅金_tb.Text = "0"
        刷卡稅金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label48.AutoSize = True
        Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label48.Location = New System.Drawing.Point(710, 737)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(83, 16)
        Label48.TabIndex = 17
        Label48.Text = "刷   卡   傭   金"
        '
        '刷卡傭金_tb
        '
        刷卡傭金_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        刷卡傭金_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        刷卡傭金_tb.Location = New System.Drawing.Point(711, 752)
        刷卡傭金_tb.Name = "刷卡傭金_tb"
        刷卡傭金_tb.ReadOnly = True
        刷卡傭金_tb.Size = New System.Drawing.Size(81, 23)
        刷卡傭金_tb.TabIndex = 18
        刷卡傭金_tb.Text = "0"
        刷卡傭金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label30.AutoSize = True
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.Location = New System.Drawing.Point(877, 444)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(85, 16)
        Label30.TabIndex = 19
        Label30.Text = "明細-售價小計"
        '
        '售價小計_tb
        '
        售價小計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        售價小計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        售價小計_tb.Location = New System.Drawing.Point(962, 440)
        售價小計_tb.Name = "售價小計_tb"
        售價小計_tb.ReadOnly = True
        售價小計_tb.Size = New System.Drawing.Size(81, 23)
        售價小計_tb.TabIndex = 20
        售價小計_tb.Text = "0"
        售價小計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label33.AutoSize = True
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label33.Location = New System.Drawing.Point(877, 468)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(85, 16)
        Label33.TabIndex = 21
        Label33.Text = "明細-稅        金"
        '
        '稅金_tb
        '
        稅金_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        稅金_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        稅金_tb.Location = New System.Drawing.Point(962, 465)
        稅金_tb.Name = "稅金_tb"
        稅金_tb.ReadOnly = True
        稅金_tb.Size = New System.Drawing.Size(81, 23)
        稅金_tb.TabIndex = 22
        稅金_tb.Text = "0"
        稅金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label34.AutoSize = True
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label34.Location = New System.Drawing.Point(877, 493)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(86, 16)
        Label34.TabIndex = 23
        Label34.Text = "銷    售   合   計"
        '
        '銷售合計_tb
        '
        銷售合計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售合計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        銷售合計_tb.Location = New System.Drawing.Point(962, 490)
        銷售合計_tb.Name = "銷售合計_tb"
        銷售合計_tb.ReadOnly = True
        銷售合計_tb.Size = New System.Drawing.Size(81, 23)
        銷售合計_tb.TabIndex = 24
        銷售合計_tb.Text = "0"
        銷售合計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(876, 511)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(168, 16)
        Label28.TabIndex = 25
        Label28.Text = "--------------------------------"
        '
        'Label39
        '
        Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(875, 530)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(56, 16)
        Label39.TabIndex = 26
        Label39.Text = "送貨地點"
        '
        '送貨地點_cb
        '
        送貨地點_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        送貨地點_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        送貨地點_cb.FormattingEnabled = True
        送貨地點_cb.Location = New System.Drawing.Point(934, 526)
        送貨地點_cb.Name = "送貨地點_cb"
        送貨地點_cb.Size = New System.Drawing.Size(109, 24)
        送貨地點_cb.TabIndex = 27
        '
        'Label38
        '
        Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label38.AutoSize = True
        Label38.Location = New System.Drawing.Point(878, 557)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(83, 16)
        Label38.TabIndex = 28
        Label38.Text = "司   機   運   費"
        '
        '司機運費_tb
        '
        司機運費_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        司機運費_tb.Location = New System.Drawing.Point(963, 553)
        司機運費_tb.Name = "司機運費_tb"
        司機運費_tb.ReadOnly = True
        司機運費_tb.Size = New System.Drawing.Size(81, 23)
        司機運費_tb.TabIndex = 29
        司機運費_tb.Text = "0"
        司機運費_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(876, 573)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(168, 16)
        Label20.TabIndex = 30
        Label20.Text = "--------------------------------"
        '
        'Label31
        '
        Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label31.AutoSize = True
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label31.Location = New System.Drawing.Point(876, 592)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(85, 16)
        Label31.TabIndex = 31
        Label31.Text = "備註-收入小計"
        '
        '收入小計_tb
        '
        收入小計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        收入小計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        收入小計_tb.Location = New System.Drawing.Point(962, 589)
        收入小計_tb.Name = "收入小計_tb"
        收入小計_tb.ReadOnly = True
        收入小計_tb.Size = New System.Drawing.Size(81, 23)
        收入小計_tb.TabIndex = 32
        收入小計_tb.Text = "0"
        收入小計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label32.AutoSize = True
        Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.Location = New System.Drawing.Point(878, 618)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(85, 16)
        Label32.TabIndex = 33
        Label32.Text = "備註-支出小計"
        '
        '支出小計_tb
        '
        支出小計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        支出小計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        支出小計_tb.Location = New System.Drawing.Point(962, 615)
        支出小計_tb.Name = "支出小計_tb"
        支出小計_tb.ReadOnly = True
        支出小計_tb.Size = New System.Drawing.Size(81, 23)
        支出小計_tb.TabIndex = 34
        支出小計_tb.Text = "0"
        支出小計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label35.AutoSize = True
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label35.Location = New System.Drawing.Point(877, 644)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(86, 16)
        Label35.TabIndex = 35
        Label35.Text = "額    外   收   支"
        '
        '額外收支_tb
        '
        額外收支_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        額外收支_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        額外收支_tb.Location = New System.Drawing.Point(963, 641)
        額外收支_tb.Name = "額外收支_tb"
        額外收支_tb.ReadOnly = True
        額外收支_tb.Size = New System.Drawing.Size(81, 23)
        額外收支_tb.TabIndex = 36
        額外收支_tb.Text = "0"
        額外收支_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(878, 662)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(168, 16)
        Label40.TabIndex = 37
        Label40.Text = "--------------------------------"
        '
        'Label43
        '
        Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label43.AutoSize = True
        Label43.ForeColor = System.Drawing.Color.Green
        Label43.Location = New System.Drawing.Point(879, 680)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(83, 16)
        Label43.TabIndex = 38
        Label43.Text = "物   料   成   本"
        '
        '物料成本_tb
        '
        物料成本_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料成本_tb.ForeColor = System.Drawing.Color.Green
        物料成本_tb.Location = New System.Drawing.Point(961, 677)
        物料成本_tb.Name = "物料成本_tb"
        物料成本_tb.ReadOnly = True
        物料成本_tb.Size = New System.Drawing.Size(81, 23)
        物料成本_tb.TabIndex = 39
        物料成本_tb.Text = "0"
        物料成本_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label45.AutoSize = True
        Label45.ForeColor = System.Drawing.Color.Green
        Label45.Location = New System.Drawing.Point(879, 705)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(83, 16)
        Label45.TabIndex = 40
        Label45.Text = "其   他   成   本"
        '
        '其他成本_tb
        '
        其他成本_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        其他成本_tb.ForeColor = System.Drawing.Color.Green
        其他成本_tb.Location = New System.Drawing.Point(961, 702)
        其他成本_tb.Name = "其他成本_tb"
        其他成本_tb.ReadOnly = True
        其他成本_tb.Size = New System.Drawing.Size(81, 23)
        其他成本_tb.TabIndex = 41
        其他成本_tb.Text = "0"
        其他成本_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label41.AutoSize = True
        Label41.ForeColor = System.Drawing.Color.Green
        Label41.Location = New System.Drawing.Point(880, 730)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(83, 16)
        Label41.TabIndex = 42
        Label41.Text = "管   銷   費   用"
        '
        '管銷費用_tb
        '
        管銷費用_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        管銷費用_tb.ForeColor = System.Drawing.Color.Green
        管銷費用_tb.Location = New System.Drawing.Point(962, 727)
        管銷費用_tb.Name = "管銷費用_tb"
        管銷費用_tb.ReadOnly = True
        管銷費用_tb.Size = New System.Drawing.Size(81, 23)
        管銷費用_tb.TabIndex = 43
        管銷費用_tb.Text = "0"
        管銷費用_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label42.AutoSize = True
        Label42.ForeColor = System.Drawing.Color.Green
        Label42.Location = New System.Drawing.Point(880, 755)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(83, 16)
        Label42.TabIndex = 44
        Label42.Text = "預   估   利   潤"
        '
        '預估利潤_tb
        '
        預估利潤_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        預估利潤_tb.ForeColor = System.Drawing.Color.Green
        預估利潤_tb.Location = New System.Drawing.Point(962, 752)
        預估利潤_tb.Name = "預估利潤_tb"
        預估利潤_tb.ReadOnly = True
        預估利潤_tb.Size = New System.Drawing.Size(81, 23)
        預估利潤_tb.TabIndex = 45
        預估利潤_tb.Text = "0"
        預估利潤_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(39, 334)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(44, 16)
        Label1.TabIndex = 46
        Label1.Text = "流水號"
        Label1.Visible = False
        '
        '流水號_tb
        '
        流水號_tb.Enabled = False
        流水號_tb.Location = New System.Drawing.Point(97, 331)
        流水號_tb.Name = "流水號_tb"
        流水號_tb.Size = New System.Drawing.Size(100, 23)
        流水號_tb.TabIndex = 47
        流水號_tb.Visible = False
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.ForeColor = System.Drawing.Color.Red
        Label5.Location = New System.Drawing.Point(35, 359)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(56, 16)
        Label5.TabIndex = 48
        Label5.Text = "編號客戶"
        Label5.Visible = False
        '
        '客戶編號_tb
        '
        客戶編號_tb.Enabled = False
        客戶編號_tb.Location = New System.Drawing.Point(97, 356)
        客戶編號_tb.Name = "客戶編號_tb"
        客戶編號_tb.Size = New System.Drawing.Size(99, 23)
        客戶編號_tb.TabIndex = 49
        客戶編號_tb.Visible = False
        '
        '客戶流水_tb
        '
        客戶流水_tb.Location = New System.Drawing.Point(202, 356)
        客戶流水_tb.Name = "客戶流水_tb"
        客戶流水_tb.Size = New System.Drawing.Size(100, 23)
        客戶流水_tb.TabIndex = 50
        客戶流水_tb.Visible = False
        '
        '倉庫級別_tb
        '
        倉庫級別_tb.Location = New System.Drawing.Point(441, 332)
        倉庫級別_tb.Name = "倉庫級別_tb"
        倉庫級別_tb.Size = New System.Drawing.Size(120, 23)
        倉庫級別_tb.TabIndex = 51
        倉庫級別_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        倉庫級別_tb.Visible = False
        '
        '倉庫編號_tb
        '
        倉庫編號_tb.Location = New System.Drawing.Point(441, 357)
        倉庫編號_tb.Name = "倉庫編號_tb"
        倉庫編號_tb.Size = New System.Drawing.Size(120, 23)
        倉庫編號_tb.TabIndex = 52
        倉庫編號_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        倉庫編號_tb.Visible = False
        '
        '儲態編號_cb
        '
        儲態編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        儲態編號_cb.Enabled = False
        儲態編號_cb.FormattingEnabled = True
        儲態編號_cb.Location = New System.Drawing.Point(305, 330)
        儲態編號_cb.Name = "儲態編號_cb"
        儲態編號_cb.Size = New System.Drawing.Size(130, 24)
        儲態編號_cb.TabIndex = 53
        儲態編號_cb.Visible = False
        '
        '訂製編碼_cb
        '
        訂製編碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        訂製編碼_cb.Enabled = False
        訂製編碼_cb.FormattingEnabled = True
        訂製編碼_cb.Location = New System.Drawing.Point(305, 356)
        訂製編碼_cb.Name = "訂製編碼_cb"
        訂製編碼_cb.Size = New System.Drawing.Size(130, 24)
        訂製編碼_cb.TabIndex = 54
        訂製編碼_cb.Visible = False
        '
        '客戶資料_dgv
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        客戶資料_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        客戶資料_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        客戶資料_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        客戶資料_dgv.Location = New System.Drawing.Point(17, 240)
        客戶資料_dgv.Name = "客戶資料_dgv"
        客戶資料_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle10.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        客戶資料_dgv.RowsDefaultCellStyle = DataGridViewCellStyle10
        客戶資料_dgv.RowTemplate.Height = 24
        客戶資料_dgv.Size = New System.Drawing.Size(191, 92)
        客戶資料_dgv.TabIndex = 55
        客戶資料_dgv.Visible = False
        '
        '倉儲出庫
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(物料圖1_pb)
        Me.Controls.Add(未審核_lb)
        Me.Controls.Add(業務_cb)
        Me.Controls.Add(Label12)
        Me.Controls.Add(客戶1_tb)
        Me.Controls.Add(銷售單據_dgv)
        Me.Controls.Add(Label2)
        Me.Controls.Add(單號_tb)
        Me.Controls.Add(Label3)
        Me.Controls.Add(客戶_tb)
        Me.Controls.Add(Label10)
        Me.Controls.Add(公司_tb)
        Me.Controls.Add(Label7)
        Me.Controls.Add(電話1_tb)
        Me.Controls.Add(Label8)
        Me.Controls.Add(電話2_tb)
        Me.Controls.Add(含稅_ch)
        Me.Controls.Add(Label11)
        Me.Controls.Add(統編_tb)
        Me.Controls.Add(Label6)
        Me.Controls.Add(住址_tb)
        Me.Controls.Add(Label4)
        Me.Controls.Add(開單日期_dtp)
        Me.Controls.Add(Label9)
        Me.Controls.Add(交貨日期_dtp)
        Me.Controls.Add(確認出貨_bt)
        Me.Controls.Add(無資料_bt)
        Me.Controls.Add(全部選擇_bt)
        Me.Controls.Add(全部取消_bt)
        Me.Controls.Add(自動盤盈_cb)
        Me.Controls.Add(齊套_lb)
        Me.Controls.Add(出貨形式_lb)
        Me.Controls.Add(小間距_ch)
        Me.Controls.Add(中間距_ch)
        Me.Controls.Add(大間距_ch)
        Me.Controls.Add(最低運費_cb)
        Me.Controls.Add(最低售價_cb)
        Me.Controls.Add(銷售資料流水號_tb)
        Me.Controls.Add(Label23)
        Me.Controls.Add(倉儲資料流水號_tb)
        Me.Controls.Add(Label24)
        Me.Controls.Add(銷售備註流水號_tb)
        Me.Controls.Add(Label27)
        Me.Controls.Add(銷售收款流水號_tb)
        Me.Controls.Add(Label37)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "倉儲出庫"
        Me.Text = "倉儲出庫"
        CType(銷售單據_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(銷售明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(銷售備註_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(收款事項_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(客戶資料_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
