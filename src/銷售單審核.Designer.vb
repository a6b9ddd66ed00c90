Partial Class 銷售單審核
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        業務_cb = New System.Windows.Forms.ComboBox()
        客戶資料驗證_bt = New System.Windows.Forms.Button()
        售價_nud = New System.Windows.Forms.NumericUpDown()
        Label22 = New System.Windows.Forms.Label()
        區域庫存_dgv = New System.Windows.Forms.DataGridView()
        成本_nud = New System.Windows.Forms.NumericUpDown()
        盤損數_lb = New System.Windows.Forms.Label()
        可申請_tb = New System.Windows.Forms.TextBox()
        最大庫存量_tb = New System.Windows.Forms.TextBox()
        庫存量_tb = New System.Windows.Forms.TextBox()
        訂購數量_nud = New System.Windows.Forms.NumericUpDown()
        盤盈數_lb = New System.Windows.Forms.Label()
        庫存量_lb = New System.Windows.Forms.Label()
        最大庫存量_lb = New System.Windows.Forms.Label()
        可盤損數_lb = New System.Windows.Forms.Label()
        倉儲狀態_cb = New System.Windows.Forms.ComboBox()
        Label12 = New System.Windows.Forms.Label()
        訂製狀態_cb = New System.Windows.Forms.ComboBox()
        Label13 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        資料筆數_tb = New System.Windows.Forms.TextBox()
        Label15 = New System.Windows.Forms.Label()
        選定內容加入庫存調整申請單_bt = New System.Windows.Forms.Button()
        指定倉庫_cb = New System.Windows.Forms.ComboBox()
        指定倉庫_lb = New System.Windows.Forms.Label()
        供應商編碼_tb = New System.Windows.Forms.TextBox()
        品名_tb = New System.Windows.Forms.TextBox()
        Label16 = New System.Windows.Forms.Label()
        料號_tb = New System.Windows.Forms.TextBox()
        Label17 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        查詢_tb = New System.Windows.Forms.TextBox()
        供應商編碼_cb = New System.Windows.Forms.ComboBox()
        Label18 = New System.Windows.Forms.Label()
        供應商_cb = New System.Windows.Forms.ComboBox()
        Label19 = New System.Windows.Forms.Label()
        清空_bt = New System.Windows.Forms.Button()
        地區_cb = New System.Windows.Forms.ComboBox()
        Label21 = New System.Windows.Forms.Label()
        物料清單_dgv = New System.Windows.Forms.DataGridView()
        需要全部庫存區域清單_ch = New System.Windows.Forms.CheckBox()
        刪除_bt = New System.Windows.Forms.Button()
        刪除單據上點選的資料_bt = New System.Windows.Forms.Button()
        存檔_bt = New System.Windows.Forms.Button()
        含稅_ch = New System.Windows.Forms.CheckBox()
        交貨日期_dtp = New System.Windows.Forms.DateTimePicker()
        Label9 = New System.Windows.Forms.Label()
        開單日期_dtp = New System.Windows.Forms.DateTimePicker()
        Label4 = New System.Windows.Forms.Label()
        客戶資料查詢_bt = New System.Windows.Forms.Button()
        Label11 = New System.Windows.Forms.Label()
        統編_tb = New System.Windows.Forms.TextBox()
        公司_tb = New System.Windows.Forms.TextBox()
        Label10 = New System.Windows.Forms.Label()
        電話2_tb = New System.Windows.Forms.TextBox()
        電話1_tb = New System.Windows.Forms.TextBox()
        住址_tb = New System.Windows.Forms.TextBox()
        客戶_tb = New System.Windows.Forms.TextBox()
        Label8 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        單號_tb = New System.Windows.Forms.TextBox()
        銷售單據_dgv = New System.Windows.Forms.DataGridView()
        未審核_lb = New System.Windows.Forms.Label()
        單據核准_bt = New System.Windows.Forms.Button()
        單據作廢_bt = New System.Windows.Forms.Button()
        Panel1 = New System.Windows.Forms.Panel()
        通知_lb = New System.Windows.Forms.Label()
        刷卡總和_tb = New System.Windows.Forms.TextBox()
        刷卡稅金_tb = New System.Windows.Forms.TextBox()
        Label46 = New System.Windows.Forms.Label()
        Label47 = New System.Windows.Forms.Label()
        刷卡傭金_tb = New System.Windows.Forms.TextBox()
        Label48 = New System.Windows.Forms.Label()
        刷卡收款_bt = New System.Windows.Forms.Button()
        其他成本_tb = New System.Windows.Forms.TextBox()
        Label45 = New System.Windows.Forms.Label()
        Reset_bt = New System.Windows.Forms.Button()
        讀取標準成本_bt = New System.Windows.Forms.Button()
        物料成本_tb = New System.Windows.Forms.TextBox()
        Label43 = New System.Windows.Forms.Label()
        預估利潤_tb = New System.Windows.Forms.TextBox()
        Label42 = New System.Windows.Forms.Label()
        管銷費用_tb = New System.Windows.Forms.TextBox()
        Label41 = New System.Windows.Forms.Label()
        司機運費_tb = New System.Windows.Forms.TextBox()
        Label38 = New System.Windows.Forms.Label()
        送貨地點_cb = New System.Windows.Forms.ComboBox()
        Label20 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        項次3_tb = New System.Windows.Forms.TextBox()
        刪除收款事項上點選的資料_bt = New System.Windows.Forms.Button()
        新增一筆收款事項_bt = New System.Windows.Forms.Button()
        項次2_tb = New System.Windows.Forms.TextBox()
        Label36 = New System.Windows.Forms.Label()
        額外收支_tb = New System.Windows.Forms.TextBox()
        Label35 = New System.Windows.Forms.Label()
        銷售合計_tb = New System.Windows.Forms.TextBox()
        Label34 = New System.Windows.Forms.Label()
        稅金_tb = New System.Windows.Forms.TextBox()
        Label33 = New System.Windows.Forms.Label()
        支出小計_tb = New System.Windows.Forms.TextBox()
        Label32 = New System.Windows.Forms.Label()
        收入小計_tb = New System.Windows.Forms.TextBox()
        Label31 = New System.Windows.Forms.Label()
        售價小計_tb = New System.Windows.Forms.TextBox()
        Label30 = New System.Windows.Forms.Label()
        刪除備註_bt = New System.Windows.Forms.Button()
        銷售備註_bt = New System.Windows.Forms.Button()
        項次1_tb = New System.Windows.Forms.TextBox()
        Label26 = New System.Windows.Forms.Label()
        項次_tb = New System.Windows.Forms.TextBox()
        Label25 = New System.Windows.Forms.Label()
        調庫單號_tb = New System.Windows.Forms.TextBox()
        倉儲單號_lb = New System.Windows.Forms.Label()
        客戶流水_tb = New System.Windows.Forms.TextBox()
        客戶資料_dgv = New System.Windows.Forms.DataGridView()
        倉庫級別_tb = New System.Windows.Forms.TextBox()
        倉庫編號_tb = New System.Windows.Forms.TextBox()
        儲態編號_cb = New System.Windows.Forms.ComboBox()
        訂製編碼_cb = New System.Windows.Forms.ComboBox()
        客戶編號_tb = New System.Windows.Forms.TextBox()
        流水號_tb = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        銷售明細_dgv = New System.Windows.Forms.DataGridView()
        銷售備註_dgv = New System.Windows.Forms.DataGridView()
        收款事項_dgv = New System.Windows.Forms.DataGridView()
        Label28 = New System.Windows.Forms.Label()
        Label40 = New System.Windows.Forms.Label()
        銷售收款流水號_tb = New System.Windows.Forms.TextBox()
        Label37 = New System.Windows.Forms.Label()
        銷售備註流水號_tb = New System.Windows.Forms.TextBox()
        倉儲資料流水號_tb = New System.Windows.Forms.TextBox()
        Label24 = New System.Windows.Forms.Label()
        銷售資料流水號_tb = New System.Windows.Forms.TextBox()
        Label27 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        物料圖_pb = New System.Windows.Forms.PictureBox()
        物料圖1_pb = New System.Windows.Forms.PictureBox()
        最低售價_cb = New System.Windows.Forms.ComboBox()
        最低運費_cb = New System.Windows.Forms.ComboBox()
        大間距_ch = New System.Windows.Forms.CheckBox()
        中間距_ch = New System.Windows.Forms.CheckBox()
        小間距_ch = New System.Windows.Forms.CheckBox()
        已審核資料_ch = New System.Windows.Forms.CheckBox()
        CType(售價_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(區域庫存_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(成本_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(訂購數量_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(銷售單據_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        CType(客戶資料_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(銷售明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(銷售備註_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(收款事項_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '業務_cb
        '
        業務_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        業務_cb.FormattingEnabled = True
        業務_cb.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "B", "Y"})
        業務_cb.Location = New System.Drawing.Point(696, 3)
        業務_cb.Name = "業務_cb"
        業務_cb.Size = New System.Drawing.Size(62, 24)
        業務_cb.TabIndex = 1328
        '
        '客戶資料驗證_bt
        '
        客戶資料驗證_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        客戶資料驗證_bt.ForeColor = System.Drawing.Color.Purple
        客戶資料驗證_bt.Location = New System.Drawing.Point(1220, 50)
        客戶資料驗證_bt.Name = "客戶資料驗證_bt"
        客戶資料驗證_bt.Size = New System.Drawing.Size(110, 40)
        客戶資料驗證_bt.TabIndex = 1327
        客戶資料驗證_bt.Text = "客戶驗證"
        客戶資料驗證_bt.UseVisualStyleBackColor = True
        '
        '售價_nud
        '
        售價_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        售價_nud.ForeColor = System.Drawing.Color.Green
        售價_nud.Location = New System.Drawing.Point(487, 627)
        售價_nud.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        售價_nud.Name = "售價_nud"
        售價_nud.Size = New System.Drawing.Size(118, 23)
        售價_nud.TabIndex = 1325
        售價_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label22.AutoSize = True
        Label22.ForeColor = System.Drawing.Color.Green
        Label22.Location = New System.Drawing.Point(413, 629)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(68, 16)
        Label22.TabIndex = 1324
        Label22.Text = "售            價"
        '
        '區域庫存_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        區域庫存_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        區域庫存_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        區域庫存_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        區域庫存_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        區域庫存_dgv.Location = New System.Drawing.Point(417, 318)
        區域庫存_dgv.Name = "區域庫存_dgv"
        區域庫存_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        區域庫存_dgv.RowsDefaultCellStyle = DataGridViewCellStyle2
        區域庫存_dgv.RowTemplate.Height = 24
        區域庫存_dgv.Size = New System.Drawing.Size(191, 92)
        區域庫存_dgv.TabIndex = 1323
        '
        '成本_nud
        '
        成本_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        成本_nud.ForeColor = System.Drawing.Color.Green
        成本_nud.Location = New System.Drawing.Point(488, 603)
        成本_nud.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        成本_nud.Name = "成本_nud"
        成本_nud.Size = New System.Drawing.Size(118, 23)
        成本_nud.TabIndex = 1321
        成本_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '盤損數_lb
        '
        盤損數_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        盤損數_lb.AutoSize = True
        盤損數_lb.ForeColor = System.Drawing.Color.Green
        盤損數_lb.Location = New System.Drawing.Point(414, 581)
        盤損數_lb.Name = "盤損數_lb"
        盤損數_lb.Size = New System.Drawing.Size(68, 16)
        盤損數_lb.TabIndex = 1320
        盤損數_lb.Text = "訂  購 數 量"
        '
        '可申請_tb
        '
        可申請_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        可申請_tb.Enabled = False
        可申請_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        可申請_tb.Location = New System.Drawing.Point(488, 555)
        可申請_tb.Name = "可申請_tb"
        可申請_tb.Size = New System.Drawing.Size(118, 23)
        可申請_tb.TabIndex = 1319
        可申請_tb.Text = "0"
        可申請_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '最大庫存量_tb
        '
        最大庫存量_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        最大庫存量_tb.Enabled = False
        最大庫存量_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        最大庫存量_tb.Location = New System.Drawing.Point(488, 531)
        最大庫存量_tb.Name = "最大庫存量_tb"
        最大庫存量_tb.Size = New System.Drawing.Size(118, 23)
        最大庫存量_tb.TabIndex = 1316
        最大庫存量_tb.Text = "0"
        最大庫存量_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '庫存量_tb
        '
        庫存量_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        庫存量_tb.Enabled = False
        庫存量_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        庫存量_tb.Location = New System.Drawing.Point(488, 507)
        庫存量_tb.Name = "庫存量_tb"
        庫存量_tb.Size = New System.Drawing.Size(118, 23)
        庫存量_tb.TabIndex = 1314
        庫存量_tb.Text = "0"
        庫存量_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '訂購數量_nud
        '
        訂購數量_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        訂購數量_nud.ForeColor = System.Drawing.Color.Green
        訂購數量_nud.Location = New System.Drawing.Point(488, 579)
        訂購數量_nud.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        訂購數量_nud.Name = "訂購數量_nud"
        訂購數量_nud.Size = New System.Drawing.Size(118, 23)
        訂購數量_nud.TabIndex = 1313
        訂購數量_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '盤盈數_lb
        '
        盤盈數_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        盤盈數_lb.AutoSize = True
        盤盈數_lb.ForeColor = System.Drawing.Color.Green
        盤盈數_lb.Location = New System.Drawing.Point(414, 605)
        盤盈數_lb.Name = "盤盈數_lb"
        盤盈數_lb.Size = New System.Drawing.Size(68, 16)
        盤盈數_lb.TabIndex = 1312
        盤盈數_lb.Text = "成            本"
        '
        '庫存量_lb
        '
        庫存量_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        庫存量_lb.AutoSize = True
        庫存量_lb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        庫存量_lb.Location = New System.Drawing.Point(414, 510)
        庫存量_lb.Name = "庫存量_lb"
        庫存量_lb.Size = New System.Drawing.Size(68, 16)
        庫存量_lb.TabIndex = 1315
        庫存量_lb.Text = "庫    存    量"
        '
        '最大庫存量_lb
        '
        最大庫存量_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        最大庫存量_lb.AutoSize = True
        最大庫存量_lb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        最大庫存量_lb.Location = New System.Drawing.Point(414, 534)
        最大庫存量_lb.Name = "最大庫存量_lb"
        最大庫存量_lb.Size = New System.Drawing.Size(68, 16)
        最大庫存量_lb.TabIndex = 1317
        最大庫存量_lb.Text = "最大庫存量"
        '
        '可盤損數_lb
        '
        可盤損數_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        可盤損數_lb.AutoSize = True
        可盤損數_lb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        可盤損數_lb.Location = New System.Drawing.Point(414, 558)
        可盤損數_lb.Name = "可盤損數_lb"
        可盤損數_lb.Size = New System.Drawing.Size(71, 16)
        可盤損數_lb.TabIndex = 1318
        可盤損數_lb.Text = "可  出  庫 數"
        '
        '倉儲狀態_cb
        '
        倉儲狀態_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        倉儲狀態_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        倉儲狀態_cb.FormattingEnabled = True
        倉儲狀態_cb.Items.AddRange(New Object() {"2019"})
        倉儲狀態_cb.Location = New System.Drawing.Point(471, 456)
        倉儲狀態_cb.Name = "倉儲狀態_cb"
        倉儲狀態_cb.Size = New System.Drawing.Size(134, 24)
        倉儲狀態_cb.TabIndex = 1310
        '
        'Label12
        '
        Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(413, 459)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(56, 16)
        Label12.TabIndex = 1311
        Label12.Text = "倉儲狀態"
        '
        '訂製狀態_cb
        '
        訂製狀態_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        訂製狀態_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        訂製狀態_cb.FormattingEnabled = True
        訂製狀態_cb.Items.AddRange(New Object() {"2019"})
        訂製狀態_cb.Location = New System.Drawing.Point(471, 482)
        訂製狀態_cb.Name = "訂製狀態_cb"
        訂製狀態_cb.Size = New System.Drawing.Size(134, 24)
        訂製狀態_cb.TabIndex = 1308
        '
        'Label13
        '
        Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(413, 485)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(56, 16)
        Label13.TabIndex = 1309
        Label13.Text = "訂製狀態"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label14.Location = New System.Drawing.Point(565, 57)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(44, 16)
        Label14.TabIndex = 1307
        Label14.Text = "筆資料"
        '
        '資料筆數_tb
        '
        資料筆數_tb.Location = New System.Drawing.Point(496, 54)
        資料筆數_tb.Name = "資料筆數_tb"
        資料筆數_tb.Size = New System.Drawing.Size(64, 23)
        資料筆數_tb.TabIndex = 1306
        資料筆數_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label15.Location = New System.Drawing.Point(474, 57)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(20, 16)
        Label15.TabIndex = 1305
        Label15.Text = "共"
        '
        '選定內容加入庫存調整申請單_bt
        '
        選定內容加入庫存調整申請單_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        選定內容加入庫存調整申請單_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        選定內容加入庫存調整申請單_bt.ForeColor = System.Drawing.Color.Green
        選定內容加入庫存調整申請單_bt.Location = New System.Drawing.Point(418, 652)
        選定內容加入庫存調整申請單_bt.Name = "選定內容加入庫存調整申請單_bt"
        選定內容加入庫存調整申請單_bt.Size = New System.Drawing.Size(190, 26)
        選定內容加入庫存調整申請單_bt.TabIndex = 1304
        選定內容加入庫存調整申請單_bt.Text = "選定內容加入銷售申請單"
        選定內容加入庫存調整申請單_bt.UseVisualStyleBackColor = True
        '
        '指定倉庫_cb
        '
        指定倉庫_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        指定倉庫_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        指定倉庫_cb.FormattingEnabled = True
        指定倉庫_cb.Items.AddRange(New Object() {"2019"})
        指定倉庫_cb.Location = New System.Drawing.Point(471, 412)
        指定倉庫_cb.Name = "指定倉庫_cb"
        指定倉庫_cb.Size = New System.Drawing.Size(134, 24)
        指定倉庫_cb.TabIndex = 1302
        '
        '指定倉庫_lb
        '
        指定倉庫_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        指定倉庫_lb.AutoSize = True
        指定倉庫_lb.Location = New System.Drawing.Point(413, 416)
        指定倉庫_lb.Name = "指定倉庫_lb"
        指定倉庫_lb.Size = New System.Drawing.Size(56, 16)
        指定倉庫_lb.TabIndex = 1303
        指定倉庫_lb.Text = "庫存區域"
        '
        '供應商編碼_tb
        '
        供應商編碼_tb.Location = New System.Drawing.Point(60, 130)
        供應商編碼_tb.Name = "供應商編碼_tb"
        供應商編碼_tb.Size = New System.Drawing.Size(67, 23)
        供應商編碼_tb.TabIndex = 1301
        '
        '品名_tb
        '
        品名_tb.Location = New System.Drawing.Point(153, 54)
        品名_tb.Name = "品名_tb"
        品名_tb.Size = New System.Drawing.Size(316, 23)
        品名_tb.TabIndex = 1298
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label16.Location = New System.Drawing.Point(120, 57)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(32, 16)
        Label16.TabIndex = 1297
        Label16.Text = "品名"
        '
        '料號_tb
        '
        料號_tb.Location = New System.Drawing.Point(36, 54)
        料號_tb.Name = "料號_tb"
        料號_tb.Size = New System.Drawing.Size(82, 23)
        料號_tb.TabIndex = 1296
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label17.Location = New System.Drawing.Point(3, 58)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(32, 16)
        Label17.TabIndex = 1295
        Label17.Text = "料號"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label29.Location = New System.Drawing.Point(256, 6)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(68, 16)
        Label29.TabIndex = 1294
        Label29.Text = "關鍵字查詢"
        '
        '查詢_tb
        '
        查詢_tb.Location = New System.Drawing.Point(324, 3)
        查詢_tb.Name = "查詢_tb"
        查詢_tb.Size = New System.Drawing.Size(145, 23)
        查詢_tb.TabIndex = 1293
        '
        '供應商編碼_cb
        '
        供應商編碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        供應商編碼_cb.FormattingEnabled = True
        供應商編碼_cb.Location = New System.Drawing.Point(176, 3)
        供應商編碼_cb.Name = "供應商編碼_cb"
        供應商編碼_cb.Size = New System.Drawing.Size(76, 24)
        供應商編碼_cb.TabIndex = 1292
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.ForeColor = System.Drawing.Color.Red
        Label18.Location = New System.Drawing.Point(121, 7)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(56, 16)
        Label18.TabIndex = 1291
        Label18.Text = "廠商編碼"
        '
        '供應商_cb
        '
        供應商_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        供應商_cb.FormattingEnabled = True
        供應商_cb.Location = New System.Drawing.Point(47, 28)
        供應商_cb.Name = "供應商_cb"
        供應商_cb.Size = New System.Drawing.Size(205, 24)
        供應商_cb.TabIndex = 1290
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.ForeColor = System.Drawing.Color.Red
        Label19.Location = New System.Drawing.Point(3, 32)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(44, 16)
        Label19.TabIndex = 1289
        Label19.Text = "供應商"
        '
        '清空_bt
        '
        清空_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        清空_bt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        清空_bt.Location = New System.Drawing.Point(256, 28)
        清空_bt.Name = "清空_bt"
        清空_bt.Size = New System.Drawing.Size(213, 24)
        清空_bt.TabIndex = 1286
        清空_bt.Text = "清除查詢條件"
        清空_bt.UseVisualStyleBackColor = True
        '
        '地區_cb
        '
        地區_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        地區_cb.FormattingEnabled = True
        地區_cb.Items.AddRange(New Object() {"", "北部", "南部", "材料", "調貨", "其他"})
        地區_cb.Location = New System.Drawing.Point(47, 3)
        地區_cb.Name = "地區_cb"
        地區_cb.Size = New System.Drawing.Size(71, 24)
        地區_cb.TabIndex = 1285
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.ForeColor = System.Drawing.Color.Red
        Label21.Location = New System.Drawing.Point(4, 7)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(32, 16)
        Label21.TabIndex = 1284
        Label21.Text = "地區"
        '
        '物料清單_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        物料清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        物料清單_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        物料清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        物料清單_dgv.Location = New System.Drawing.Point(6, 80)
        物料清單_dgv.Name = "物料清單_dgv"
        物料清單_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        物料清單_dgv.RowsDefaultCellStyle = DataGridViewCellStyle4
        物料清單_dgv.RowTemplate.Height = 24
        物料清單_dgv.Size = New System.Drawing.Size(602, 235)
        物料清單_dgv.TabIndex = 1283
        '
        '需要全部庫存區域清單_ch
        '
        需要全部庫存區域清單_ch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        需要全部庫存區域清單_ch.AutoSize = True
        需要全部庫存區域清單_ch.Location = New System.Drawing.Point(439, 436)
        需要全部庫存區域清單_ch.Name = "需要全部庫存區域清單_ch"
        需要全部庫存區域清單_ch.Size = New System.Drawing.Size(147, 20)
        需要全部庫存區域清單_ch.TabIndex = 1322
        需要全部庫存區域清單_ch.Text = "需要全部庫存區域清單"
        需要全部庫存區域清單_ch.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        刪除_bt.ForeColor = System.Drawing.Color.Red
        刪除_bt.Location = New System.Drawing.Point(1220, 9)
        刪除_bt.Name = "刪除_bt"
        刪除_bt.Size = New System.Drawing.Size(110, 40)
        刪除_bt.TabIndex = 1282
        刪除_bt.Text = "刪除銷售單據"
        刪除_bt.UseVisualStyleBackColor = True
        '
        '刪除單據上點選的資料_bt
        '
        刪除單據上點選的資料_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        刪除單據上點選的資料_bt.ForeColor = System.Drawing.Color.Red
        刪除單據上點選的資料_bt.Location = New System.Drawing.Point(202, 3)
        刪除單據上點選的資料_bt.Name = "刪除單據上點選的資料_bt"
        刪除單據上點選的資料_bt.Size = New System.Drawing.Size(163, 23)
        刪除單據上點選的資料_bt.TabIndex = 1281
        刪除單據上點選的資料_bt.Text = "刪除銷售單據上點選的資料"
        刪除單據上點選的資料_bt.UseVisualStyleBackColor = True
        '
        '存檔_bt
        '
        存檔_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        存檔_bt.ForeColor = System.Drawing.Color.Green
        存檔_bt.Location = New System.Drawing.Point(1109, 132)
        存檔_bt.Name = "存檔_bt"
        存檔_bt.Size = New System.Drawing.Size(221, 40)
        存檔_bt.TabIndex = 1280
        存檔_bt.Text = "存檔"
        存檔_bt.UseVisualStyleBackColor = True
        '
        '含稅_ch
        '
        含稅_ch.AutoSize = True
        含稅_ch.Location = New System.Drawing.Point(800, 104)
        含稅_ch.Name = "含稅_ch"
        含稅_ch.Size = New System.Drawing.Size(51, 20)
        含稅_ch.TabIndex = 1278
        含稅_ch.Text = "含稅"
        含稅_ch.UseVisualStyleBackColor = True
        '
        '交貨日期_dtp
        '
        交貨日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        交貨日期_dtp.Location = New System.Drawing.Point(980, 27)
        交貨日期_dtp.Name = "交貨日期_dtp"
        交貨日期_dtp.Size = New System.Drawing.Size(127, 23)
        交貨日期_dtp.TabIndex = 1277
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.ForeColor = System.Drawing.Color.Red
        Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label9.Location = New System.Drawing.Point(924, 30)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(56, 16)
        Label9.TabIndex = 1276
        Label9.Text = "交貨日期"
        '
        '開單日期_dtp
        '
        開單日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        開單日期_dtp.Location = New System.Drawing.Point(980, 2)
        開單日期_dtp.Name = "開單日期_dtp"
        開單日期_dtp.Size = New System.Drawing.Size(127, 23)
        開單日期_dtp.TabIndex = 1275
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.ForeColor = System.Drawing.Color.Red
        Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label4.Location = New System.Drawing.Point(924, 5)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(56, 16)
        Label4.TabIndex = 1274
        Label4.Text = "開單日期"
        '
        '客戶資料查詢_bt
        '
        客戶資料查詢_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        客戶資料查詢_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        客戶資料查詢_bt.Location = New System.Drawing.Point(1109, 50)
        客戶資料查詢_bt.Name = "客戶資料查詢_bt"
        客戶資料查詢_bt.Size = New System.Drawing.Size(110, 40)
        客戶資料查詢_bt.TabIndex = 1273
        客戶資料查詢_bt.Text = "客戶資料查詢"
        客戶資料查詢_bt.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.ForeColor = System.Drawing.Color.Black
        Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label11.Location = New System.Drawing.Point(929, 105)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(56, 16)
        Label11.TabIndex = 1272
        Label11.Text = "統一編號"
        '
        '統編_tb
        '
        統編_tb.Location = New System.Drawing.Point(987, 102)
        統編_tb.Name = "統編_tb"
        統編_tb.Size = New System.Drawing.Size(120, 23)
        統編_tb.TabIndex = 1271
        '
        '公司_tb
        '
        公司_tb.Location = New System.Drawing.Point(797, 52)
        公司_tb.Name = "公司_tb"
        公司_tb.Size = New System.Drawing.Size(310, 23)
        公司_tb.TabIndex = 1270
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.ForeColor = System.Drawing.Color.Black
        Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label10.Location = New System.Drawing.Point(760, 55)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(32, 16)
        Label10.TabIndex = 1269
        Label10.Text = "公司"
        '
        '電話2_tb
        '
        電話2_tb.Location = New System.Drawing.Point(987, 77)
        電話2_tb.Name = "電話2_tb"
        電話2_tb.Size = New System.Drawing.Size(120, 23)
        電話2_tb.TabIndex = 1268
        '
        '電話1_tb
        '
        電話1_tb.Location = New System.Drawing.Point(798, 77)
        電話1_tb.Name = "電話1_tb"
        電話1_tb.Size = New System.Drawing.Size(121, 23)
        電話1_tb.TabIndex = 1267
        '
        '住址_tb
        '
        住址_tb.Location = New System.Drawing.Point(797, 127)
        住址_tb.Name = "住址_tb"
        住址_tb.Size = New System.Drawing.Size(310, 23)
        住址_tb.TabIndex = 1266
        '
        '客戶_tb
        '
        客戶_tb.Location = New System.Drawing.Point(797, 27)
        客戶_tb.Name = "客戶_tb"
        客戶_tb.Size = New System.Drawing.Size(122, 23)
        客戶_tb.TabIndex = 1265
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label8.Location = New System.Drawing.Point(948, 80)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(39, 16)
        Label8.TabIndex = 1264
        Label8.Text = "電話2"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.ForeColor = System.Drawing.Color.Red
        Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label7.Location = New System.Drawing.Point(760, 80)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(39, 16)
        Label7.TabIndex = 1263
        Label7.Text = "電話1"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.ForeColor = System.Drawing.Color.Red
        Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label6.Location = New System.Drawing.Point(760, 130)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(32, 16)
        Label6.TabIndex = 1262
        Label6.Text = "住址"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.ForeColor = System.Drawing.Color.Red
        Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label3.Location = New System.Drawing.Point(760, 32)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(32, 16)
        Label3.TabIndex = 1261
        Label3.Text = "客戶"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.ForeColor = System.Drawing.Color.Red
        Label2.Location = New System.Drawing.Point(760, 5)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(32, 16)
        Label2.TabIndex = 1260
        Label2.Text = "單號"
        '
        '單號_tb
        '
        單號_tb.Enabled = False
        單號_tb.Location = New System.Drawing.Point(797, 2)
        單號_tb.Name = "單號_tb"
        單號_tb.Size = New System.Drawing.Size(122, 23)
        單號_tb.TabIndex = 1259
        '
        '銷售單據_dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        銷售單據_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        銷售單據_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售單據_dgv.Location = New System.Drawing.Point(612, 29)
        銷售單據_dgv.Name = "銷售單據_dgv"
        銷售單據_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        銷售單據_dgv.RowsDefaultCellStyle = DataGridViewCellStyle6
        銷售單據_dgv.RowTemplate.Height = 24
        銷售單據_dgv.Size = New System.Drawing.Size(146, 141)
        銷售單據_dgv.TabIndex = 1256
        '
        '未審核_lb
        '
        未審核_lb.AutoSize = True
        未審核_lb.Location = New System.Drawing.Point(613, 8)
        未審核_lb.Name = "未審核_lb"
        未審核_lb.Size = New System.Drawing.Size(68, 16)
        未審核_lb.TabIndex = 1257
        未審核_lb.Text = "業務銷售單"
        '
        '單據核准_bt
        '
        單據核准_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        單據核准_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        單據核准_bt.Location = New System.Drawing.Point(1109, 91)
        單據核准_bt.Name = "單據核准_bt"
        單據核准_bt.Size = New System.Drawing.Size(110, 40)
        單據核准_bt.TabIndex = 1329
        單據核准_bt.Text = "單據核准"
        單據核准_bt.UseVisualStyleBackColor = True
        '
        '單據作廢_bt
        '
        單據作廢_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        單據作廢_bt.ForeColor = System.Drawing.Color.Red
        單據作廢_bt.Location = New System.Drawing.Point(1220, 91)
        單據作廢_bt.Name = "單據作廢_bt"
        單據作廢_bt.Size = New System.Drawing.Size(110, 40)
        單據作廢_bt.TabIndex = 1330
        單據作廢_bt.Text = "單據作廢"
        單據作廢_bt.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel1.AutoScroll = True
        Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel1.Controls.Add(通知_lb)
        Panel1.Controls.Add(刷卡總和_tb)
        Panel1.Controls.Add(刷卡稅金_tb)
        Panel1.Controls.Add(Label46)
        Panel1.Controls.Add(Label47)
        Panel1.Controls.Add(刷卡傭金_tb)
        Panel1.Controls.Add(Label48)
        Panel1.Controls.Add(刷卡收款_bt)
        Panel1.Controls.Add(其他成本_tb)
        Panel1.Controls.Add(Label45)
        Panel1.Controls.Add(Reset_bt)
        Panel1.Controls.Add(讀取標準成本_bt)
        Panel1.Controls.Add(物料成本_tb)
        Panel1.Controls.Add(Label43)
        Panel1.Controls.Add(預估利潤_tb)
        Panel1.Controls.Add(Label42)
        Panel1.Controls.Add(管銷費用_tb)
        Panel1.Controls.Add(Label41)
        Panel1.Controls.Add(司機運費_tb)
        Panel1.Controls.Add(Label38)
        Panel1.Controls.Add(送貨地點_cb)
        Panel1.Controls.Add(Label20)
        Panel1.Controls.Add(Label39)
        Panel1.Controls.Add(項次3_tb)
        Panel1.Controls.Add(刪除收款事項上點選的資料_bt)
        Panel1.Controls.Add(新增一筆收款事項_bt)
        Panel1.Controls.Add(項次2_tb)
        Panel1.Controls.Add(Label36)
        Panel1.Controls.Add(額外收支_tb)
        Panel1.Controls.Add(Label35)
        Panel1.Controls.Add(銷售合計_tb)
        Panel1.Controls.Add(Label34)
        Panel1.Controls.Add(稅金_tb)
        Panel1.Controls.Add(Label33)
        Panel1.Controls.Add(支出小計_tb)
        Panel1.Controls.Add(Label32)
        Panel1.Controls.Add(收入小計_tb)
        Panel1.Controls.Add(Label31)
        Panel1.Controls.Add(售價小計_tb)
        Panel1.Controls.Add(Label30)
        Panel1.Controls.Add(刪除備註_bt)
        Panel1.Controls.Add(銷售備註_bt)
        Panel1.Controls.Add(項次1_tb)
        Panel1.Controls.Add(Label26)
        Panel1.Controls.Add(項次_tb)
        Panel1.Controls.Add(Label25)
        Panel1.Controls.Add(調庫單號_tb)
        Panel1.Controls.Add(倉儲單號_lb)
        Panel1.Controls.Add(客戶流水_tb)
        Panel1.Controls.Add(客戶資料_dgv)
        Panel1.Controls.Add(倉庫級別_tb)
        Panel1.Controls.Add(倉庫編號_tb)
        Panel1.Controls.Add(儲態編號_cb)
        Panel1.Controls.Add(訂製編碼_cb)
        Panel1.Controls.Add(客戶編號_tb)
        Panel1.Controls.Add(流水號_tb)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(銷售明細_dgv)
        Panel1.Controls.Add(銷售備註_dgv)
        Panel1.Controls.Add(收款事項_dgv)
        Panel1.Controls.Add(Label28)
        Panel1.Controls.Add(刪除單據上點選的資料_bt)
        Panel1.Controls.Add(Label40)
        Panel1.Location = New System.Drawing.Point(611, 176)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(731, 502)
        Panel1.TabIndex = 1331
        '
        '通知_lb
        '
        通知_lb.AutoSize = True
        通知_lb.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        通知_lb.ForeColor = System.Drawing.Color.Red
        通知_lb.Location = New System.Drawing.Point(368, 7)
        通知_lb.Name = "通知_lb"
        通知_lb.Size = New System.Drawing.Size(127, 15)
        通知_lb.TabIndex = 1343
        通知_lb.Text = "........................................"
        '
        '刷卡總和_tb
        '
        刷卡總和_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        刷卡總和_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        刷卡總和_tb.Location = New System.Drawing.Point(453, 673)
        刷卡總和_tb.Name = "刷卡總和_tb"
        刷卡總和_tb.Size = New System.Drawing.Size(81, 23)
        刷卡總和_tb.TabIndex = 1340
        刷卡總和_tb.Text = "0"
        刷卡總和_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '刷卡稅金_tb
        '
        刷卡稅金_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        刷卡稅金_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        刷卡稅金_tb.Location = New System.Drawing.Point(453, 713)
        刷卡稅金_tb.Name = "刷卡稅金_tb"
        刷卡稅金_tb.Size = New System.Drawing.Size(81, 23)
        刷卡稅金_tb.TabIndex = 1342
        刷卡稅金_tb.Text = "0"
        刷卡稅金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label46.AutoSize = True
        Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label46.Location = New System.Drawing.Point(452, 697)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(83, 16)
        Label46.TabIndex = 1341
        Label46.Text = "刷   卡   稅   金"
        '
        'Label47
        '
        Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label47.AutoSize = True
        Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label47.Location = New System.Drawing.Point(452, 658)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(83, 16)
        Label47.TabIndex = 1339
        Label47.Text = "刷   卡   總   和"
        '
        '刷卡傭金_tb
        '
        刷卡傭金_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        刷卡傭金_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        刷卡傭金_tb.Location = New System.Drawing.Point(454, 752)
        刷卡傭金_tb.Name = "刷卡傭金_tb"
        刷卡傭金_tb.Size = New System.Drawing.Size(81, 23)
        刷卡傭金_tb.TabIndex = 1338
        刷卡傭金_tb.Text = "0"
        刷卡傭金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label48.AutoSize = True
        Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label48.Location = New System.Drawing.Point(452, 737)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(83, 16)
        Label48.TabIndex = 1337
        Label48.Text = "刷   卡   傭   金"
        '
        '刷卡收款_bt
        '
        刷卡收款_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        刷卡收款_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        刷卡收款_bt.Location = New System.Drawing.Point(433, 632)
        刷卡收款_bt.Name = "刷卡收款_bt"
        刷卡收款_bt.Size = New System.Drawing.Size(92, 23)
        刷卡收款_bt.TabIndex = 1336
        刷卡收款_bt.Text = "新增刷卡收款"
        刷卡收款_bt.UseVisualStyleBackColor = True
        '
        '其他成本_tb
        '
        其他成本_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        其他成本_tb.ForeColor = System.Drawing.Color.Green
        其他成本_tb.Location = New System.Drawing.Point(622, 702)
        其他成本_tb.Name = "其他成本_tb"
        其他成本_tb.Size = New System.Drawing.Size(81, 23)
        其他成本_tb.TabIndex = 1335
        其他成本_tb.Text = "0"
        其他成本_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label45.AutoSize = True
        Label45.ForeColor = System.Drawing.Color.Green
        Label45.Location = New System.Drawing.Point(540, 705)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(83, 16)
        Label45.TabIndex = 1334
        Label45.Text = "其   他   成   本"
        '
        'Reset_bt
        '
        Reset_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Reset_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Reset_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Reset_bt.Location = New System.Drawing.Point(675, 526)
        Reset_bt.Name = "Reset_bt"
        Reset_bt.Size = New System.Drawing.Size(30, 24)
        Reset_bt.TabIndex = 1333
        Reset_bt.Text = "R"
        Reset_bt.UseVisualStyleBackColor = True
        '
        '讀取標準成本_bt
        '
        讀取標準成本_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        讀取標準成本_bt.ForeColor = System.Drawing.Color.Green
        讀取標準成本_bt.Location = New System.Drawing.Point(106, 3)
        讀取標準成本_bt.Name = "讀取標準成本_bt"
        讀取標準成本_bt.Size = New System.Drawing.Size(95, 23)
        讀取標準成本_bt.TabIndex = 1332
        讀取標準成本_bt.Text = "讀取標準成本"
        讀取標準成本_bt.UseVisualStyleBackColor = True
        '
        '物料成本_tb
        '
        物料成本_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料成本_tb.ForeColor = System.Drawing.Color.Green
        物料成本_tb.Location = New System.Drawing.Point(622, 677)
        物料成本_tb.Name = "物料成本_tb"
        物料成本_tb.Size = New System.Drawing.Size(81, 23)
        物料成本_tb.TabIndex = 1311
        物料成本_tb.Text = "0"
        物料成本_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label43.AutoSize = True
        Label43.ForeColor = System.Drawing.Color.Green
        Label43.Location = New System.Drawing.Point(540, 680)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(83, 16)
        Label43.TabIndex = 1310
        Label43.Text = "物   料   成   本"
        '
        '預估利潤_tb
        '
        預估利潤_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        預估利潤_tb.ForeColor = System.Drawing.Color.Green
        預估利潤_tb.Location = New System.Drawing.Point(623, 752)
        預估利潤_tb.Name = "預估利潤_tb"
        預估利潤_tb.Size = New System.Drawing.Size(81, 23)
        預估利潤_tb.TabIndex = 1309
        預估利潤_tb.Text = "0"
        預估利潤_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label42.AutoSize = True
        Label42.ForeColor = System.Drawing.Color.Green
        Label42.Location = New System.Drawing.Point(541, 755)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(83, 16)
        Label42.TabIndex = 1308
        Label42.Text = "預   估   利   潤"
        '
        '管銷費用_tb
        '
        管銷費用_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        管銷費用_tb.ForeColor = System.Drawing.Color.Green
        管銷費用_tb.Location = New System.Drawing.Point(623, 727)
        管銷費用_tb.Name = "管銷費用_tb"
        管銷費用_tb.Size = New System.Drawing.Size(81, 23)
        管銷費用_tb.TabIndex = 1307
        管銷費用_tb.Text = "0"
        管銷費用_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label41.AutoSize = True
        Label41.ForeColor = System.Drawing.Color.Green
        Label41.Location = New System.Drawing.Point(541, 730)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(83, 16)
        Label41.TabIndex = 1306
        Label41.Text = "管   銷   費   用"
        '
        '司機運費_tb
        '
        司機運費_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        司機運費_tb.ForeColor = System.Drawing.Color.Black
        司機運費_tb.Location = New System.Drawing.Point(624, 553)
        司機運費_tb.Name = "司機運費_tb"
        司機運費_tb.Size = New System.Drawing.Size(81, 23)
        司機運費_tb.TabIndex = 1301
        司機運費_tb.Text = "0"
        司機運費_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label38.AutoSize = True
        Label38.ForeColor = System.Drawing.Color.Black
        Label38.Location = New System.Drawing.Point(539, 557)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(83, 16)
        Label38.TabIndex = 1300
        Label38.Text = "司   機   運   費"
        '
        '送貨地點_cb
        '
        送貨地點_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        送貨地點_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        送貨地點_cb.FormattingEnabled = True
        送貨地點_cb.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "Y"})
        送貨地點_cb.Location = New System.Drawing.Point(595, 526)
        送貨地點_cb.Name = "送貨地點_cb"
        送貨地點_cb.Size = New System.Drawing.Size(78, 24)
        送貨地點_cb.TabIndex = 1298
        '
        'Label20
        '
        Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(537, 573)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(168, 16)
        Label20.TabIndex = 1297
        Label20.Text = "--------------------------------"
        '
        'Label39
        '
        Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(536, 530)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(56, 16)
        Label39.TabIndex = 1299
        Label39.Text = "送貨地點"
        '
        '項次3_tb
        '
        項次3_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        項次3_tb.Enabled = False
        項次3_tb.Location = New System.Drawing.Point(202, 331)
        項次3_tb.Name = "項次3_tb"
        項次3_tb.Size = New System.Drawing.Size(32, 23)
        項次3_tb.TabIndex = 1290
        項次3_tb.Visible = False
        '
        '刪除收款事項上點選的資料_bt
        '
        刪除收款事項上點選的資料_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        刪除收款事項上點選的資料_bt.ForeColor = System.Drawing.Color.Red
        刪除收款事項上點選的資料_bt.Location = New System.Drawing.Point(269, 632)
        刪除收款事項上點選的資料_bt.Name = "刪除收款事項上點選的資料_bt"
        刪除收款事項上點選的資料_bt.Size = New System.Drawing.Size(163, 23)
        刪除收款事項上點選的資料_bt.TabIndex = 1287
        刪除收款事項上點選的資料_bt.Text = "刪除收款事項上點選的資料"
        刪除收款事項上點選的資料_bt.UseVisualStyleBackColor = True
        '
        '新增一筆收款事項_bt
        '
        新增一筆收款事項_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        新增一筆收款事項_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        新增一筆收款事項_bt.Location = New System.Drawing.Point(105, 632)
        新增一筆收款事項_bt.Name = "新增一筆收款事項_bt"
        新增一筆收款事項_bt.Size = New System.Drawing.Size(163, 23)
        新增一筆收款事項_bt.TabIndex = 1286
        新增一筆收款事項_bt.Text = "新增一筆收款事項"
        新增一筆收款事項_bt.UseVisualStyleBackColor = True
        '
        '項次2_tb
        '
        項次2_tb.Enabled = False
        項次2_tb.Location = New System.Drawing.Point(36, 632)
        項次2_tb.Name = "項次2_tb"
        項次2_tb.Size = New System.Drawing.Size(68, 23)
        項次2_tb.TabIndex = 1284
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Location = New System.Drawing.Point(2, 635)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(32, 16)
        Label36.TabIndex = 1285
        Label36.Text = "項次"
        '
        '額外收支_tb
        '
        額外收支_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        額外收支_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        額外收支_tb.Location = New System.Drawing.Point(624, 641)
        額外收支_tb.Name = "額外收支_tb"
        額外收支_tb.Size = New System.Drawing.Size(81, 23)
        額外收支_tb.TabIndex = 1281
        額外收支_tb.Text = "0"
        額外收支_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label35.AutoSize = True
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label35.Location = New System.Drawing.Point(538, 644)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(86, 16)
        Label35.TabIndex = 1280
        Label35.Text = "額    外   收   支"
        '
        '銷售合計_tb
        '
        銷售合計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售合計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        銷售合計_tb.Location = New System.Drawing.Point(623, 490)
        銷售合計_tb.Name = "銷售合計_tb"
        銷售合計_tb.Size = New System.Drawing.Size(81, 23)
        銷售合計_tb.TabIndex = 1279
        銷售合計_tb.Text = "0"
        銷售合計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label34.AutoSize = True
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label34.Location = New System.Drawing.Point(538, 493)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(86, 16)
        Label34.TabIndex = 1278
        Label34.Text = "銷    售   合   計"
        '
        '稅金_tb
        '
        稅金_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        稅金_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        稅金_tb.Location = New System.Drawing.Point(623, 465)
        稅金_tb.Name = "稅金_tb"
        稅金_tb.Size = New System.Drawing.Size(81, 23)
        稅金_tb.TabIndex = 1277
        稅金_tb.Text = "0"
        稅金_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label33.AutoSize = True
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label33.Location = New System.Drawing.Point(538, 468)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(85, 16)
        Label33.TabIndex = 1276
        Label33.Text = "明細-稅        金"
        '
        '支出小計_tb
        '
        支出小計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        支出小計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        支出小計_tb.Location = New System.Drawing.Point(623, 615)
        支出小計_tb.Name = "支出小計_tb"
        支出小計_tb.Size = New System.Drawing.Size(81, 23)
        支出小計_tb.TabIndex = 1275
        支出小計_tb.Text = "0"
        支出小計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label32.AutoSize = True
        Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label32.Location = New System.Drawing.Point(539, 618)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(85, 16)
        Label32.TabIndex = 1274
        Label32.Text = "備註-支出小計"
        '
        '收入小計_tb
        '
        收入小計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        收入小計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        收入小計_tb.Location = New System.Drawing.Point(623, 589)
        收入小計_tb.Name = "收入小計_tb"
        收入小計_tb.Size = New System.Drawing.Size(81, 23)
        收入小計_tb.TabIndex = 1273
        收入小計_tb.Text = "0"
        收入小計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label31.AutoSize = True
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label31.Location = New System.Drawing.Point(537, 592)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(85, 16)
        Label31.TabIndex = 1272
        Label31.Text = "備註-收入小計"
        '
        '售價小計_tb
        '
        售價小計_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        售價小計_tb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        售價小計_tb.Location = New System.Drawing.Point(623, 440)
        售價小計_tb.Name = "售價小計_tb"
        售價小計_tb.Size = New System.Drawing.Size(81, 23)
        售價小計_tb.TabIndex = 1271
        售價小計_tb.Text = "0"
        售價小計_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label30.AutoSize = True
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label30.Location = New System.Drawing.Point(538, 444)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(85, 16)
        Label30.TabIndex = 1270
        Label30.Text = "明細-售價小計"
        '
        '刪除備註_bt
        '
        刪除備註_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        刪除備註_bt.ForeColor = System.Drawing.Color.Red
        刪除備註_bt.Location = New System.Drawing.Point(268, 440)
        刪除備註_bt.Name = "刪除備註_bt"
        刪除備註_bt.Size = New System.Drawing.Size(163, 23)
        刪除備註_bt.TabIndex = 1256
        刪除備註_bt.Text = "刪除銷售備註上點選的資料"
        刪除備註_bt.UseVisualStyleBackColor = True
        '
        '銷售備註_bt
        '
        銷售備註_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        銷售備註_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        銷售備註_bt.Location = New System.Drawing.Point(105, 440)
        銷售備註_bt.Name = "銷售備註_bt"
        銷售備註_bt.Size = New System.Drawing.Size(163, 23)
        銷售備註_bt.TabIndex = 1261
        銷售備註_bt.Text = "新增一筆備註"
        銷售備註_bt.UseVisualStyleBackColor = True
        '
        '項次1_tb
        '
        項次1_tb.Enabled = False
        項次1_tb.Location = New System.Drawing.Point(36, 440)
        項次1_tb.Name = "項次1_tb"
        項次1_tb.Size = New System.Drawing.Size(68, 23)
        項次1_tb.TabIndex = 1264
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(2, 443)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(32, 16)
        Label26.TabIndex = 1265
        Label26.Text = "項次"
        '
        '項次_tb
        '
        項次_tb.Enabled = False
        項次_tb.Location = New System.Drawing.Point(37, 3)
        項次_tb.Name = "項次_tb"
        項次_tb.Size = New System.Drawing.Size(68, 23)
        項次_tb.TabIndex = 1262
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(3, 6)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(32, 16)
        Label25.TabIndex = 1263
        Label25.Text = "項次"
        '
        '調庫單號_tb
        '
        調庫單號_tb.Enabled = False
        調庫單號_tb.Location = New System.Drawing.Point(567, 356)
        調庫單號_tb.Name = "調庫單號_tb"
        調庫單號_tb.Size = New System.Drawing.Size(126, 23)
        調庫單號_tb.TabIndex = 1255
        調庫單號_tb.Visible = False
        '
        '倉儲單號_lb
        '
        倉儲單號_lb.AutoSize = True
        倉儲單號_lb.Location = New System.Drawing.Point(564, 335)
        倉儲單號_lb.Name = "倉儲單號_lb"
        倉儲單號_lb.Size = New System.Drawing.Size(56, 16)
        倉儲單號_lb.TabIndex = 1256
        倉儲單號_lb.Text = "倉儲單號"
        倉儲單號_lb.Visible = False
        '
        '客戶流水_tb
        '
        客戶流水_tb.Location = New System.Drawing.Point(202, 356)
        客戶流水_tb.Name = "客戶流水_tb"
        客戶流水_tb.Size = New System.Drawing.Size(100, 23)
        客戶流水_tb.TabIndex = 1254
        客戶流水_tb.Visible = False
        '
        '客戶資料_dgv
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        客戶資料_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        客戶資料_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        客戶資料_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        客戶資料_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        客戶資料_dgv.Location = New System.Drawing.Point(17, 8276)
        客戶資料_dgv.Name = "客戶資料_dgv"
        客戶資料_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        客戶資料_dgv.RowsDefaultCellStyle = DataGridViewCellStyle8
        客戶資料_dgv.RowTemplate.Height = 24
        客戶資料_dgv.Size = New System.Drawing.Size(191, 92)
        客戶資料_dgv.TabIndex = 1254
        客戶資料_dgv.Visible = False
        '
        '倉庫級別_tb
        '
        倉庫級別_tb.Location = New System.Drawing.Point(441, 332)
        倉庫級別_tb.Name = "倉庫級別_tb"
        倉庫級別_tb.Size = New System.Drawing.Size(120, 23)
        倉庫級別_tb.TabIndex = 1246
        倉庫級別_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        倉庫級別_tb.Visible = False
        '
        '倉庫編號_tb
        '
        倉庫編號_tb.Location = New System.Drawing.Point(441, 357)
        倉庫編號_tb.Name = "倉庫編號_tb"
        倉庫編號_tb.Size = New System.Drawing.Size(120, 23)
        倉庫編號_tb.TabIndex = 1247
        倉庫編號_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        倉庫編號_tb.Visible = False
        '
        '儲態編號_cb
        '
        儲態編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        儲態編號_cb.Enabled = False
        儲態編號_cb.FormattingEnabled = True
        儲態編號_cb.Items.AddRange(New Object() {"2019"})
        儲態編號_cb.Location = New System.Drawing.Point(305, 330)
        儲態編號_cb.Name = "儲態編號_cb"
        儲態編號_cb.Size = New System.Drawing.Size(130, 24)
        儲態編號_cb.TabIndex = 1249
        儲態編號_cb.Visible = False
        '
        '訂製編碼_cb
        '
        訂製編碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        訂製編碼_cb.Enabled = False
        訂製編碼_cb.FormattingEnabled = True
        訂製編碼_cb.Items.AddRange(New Object() {"2019"})
        訂製編碼_cb.Location = New System.Drawing.Point(305, 356)
        訂製編碼_cb.Name = "訂製編碼_cb"
        訂製編碼_cb.Size = New System.Drawing.Size(130, 24)
        訂製編碼_cb.TabIndex = 1248
        訂製編碼_cb.Visible = False
        '
        '客戶編號_tb
        '
        客戶編號_tb.Enabled = False
        客戶編號_tb.Location = New System.Drawing.Point(97, 356)
        客戶編號_tb.Name = "客戶編號_tb"
        客戶編號_tb.Size = New System.Drawing.Size(99, 23)
        客戶編號_tb.TabIndex = 1183
        客戶編號_tb.Visible = False
        '
        '流水號_tb
        '
        流水號_tb.Enabled = False
        流水號_tb.Location = New System.Drawing.Point(97, 331)
        流水號_tb.Name = "流水號_tb"
        流水號_tb.Size = New System.Drawing.Size(100, 23)
        流水號_tb.TabIndex = 1172
        流水號_tb.Visible = False
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(39, 334)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(44, 16)
        Label1.TabIndex = 1173
        Label1.Text = "流水號"
        Label1.Visible = False
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.ForeColor = System.Drawing.Color.Red
        Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label5.Location = New System.Drawing.Point(35, 359)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(56, 16)
        Label5.TabIndex = 1178
        Label5.Text = "編號客戶"
        Label5.Visible = False
        '
        '銷售明細_dgv
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        銷售明細_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        銷售明細_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        銷售明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售明細_dgv.Location = New System.Drawing.Point(3, 29)
        銷售明細_dgv.Name = "銷售明細_dgv"
        銷售明細_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle10.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        銷售明細_dgv.RowsDefaultCellStyle = DataGridViewCellStyle10
        銷售明細_dgv.RowTemplate.Height = 24
        銷售明細_dgv.Size = New System.Drawing.Size(721, 409)
        銷售明細_dgv.TabIndex = 1199
        '
        '銷售備註_dgv
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        銷售備註_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        銷售備註_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售備註_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        銷售備註_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售備註_dgv.Location = New System.Drawing.Point(3, 465)
        銷售備註_dgv.Name = "銷售備註_dgv"
        銷售備註_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle12.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        銷售備註_dgv.RowsDefaultCellStyle = DataGridViewCellStyle12
        銷售備註_dgv.RowTemplate.Height = 24
        銷售備註_dgv.Size = New System.Drawing.Size(532, 165)
        銷售備註_dgv.TabIndex = 1250
        '
        '收款事項_dgv
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        收款事項_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        收款事項_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        收款事項_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        收款事項_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        收款事項_dgv.Location = New System.Drawing.Point(3, 657)
        收款事項_dgv.Name = "收款事項_dgv"
        收款事項_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle14.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        收款事項_dgv.RowsDefaultCellStyle = DataGridViewCellStyle14
        收款事項_dgv.RowTemplate.Height = 24
        收款事項_dgv.Size = New System.Drawing.Size(445, 118)
        收款事項_dgv.TabIndex = 1282
        '
        'Label28
        '
        Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(537, 511)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(168, 16)
        Label28.TabIndex = 1283
        Label28.Text = "--------------------------------"
        '
        'Label40
        '
        Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(539, 662)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(168, 16)
        Label40.TabIndex = 1305
        Label40.Text = "--------------------------------"
        '
        '銷售收款流水號_tb
        '
        銷售收款流水號_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售收款流水號_tb.Enabled = False
        銷售收款流水號_tb.Location = New System.Drawing.Point(185, 483)
        銷售收款流水號_tb.Name = "銷售收款流水號_tb"
        銷售收款流水號_tb.Size = New System.Drawing.Size(165, 23)
        銷售收款流水號_tb.TabIndex = 1288
        銷售收款流水號_tb.Visible = False
        '
        'Label37
        '
        Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label37.AutoSize = True
        Label37.Location = New System.Drawing.Point(188, 467)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(92, 16)
        Label37.TabIndex = 1289
        Label37.Text = "銷售收款流水號"
        Label37.Visible = False
        '
        '銷售備註流水號_tb
        '
        銷售備註流水號_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售備註流水號_tb.Enabled = False
        銷售備註流水號_tb.Location = New System.Drawing.Point(185, 444)
        銷售備註流水號_tb.Name = "銷售備註流水號_tb"
        銷售備註流水號_tb.Size = New System.Drawing.Size(165, 23)
        銷售備註流水號_tb.TabIndex = 1266
        銷售備註流水號_tb.Visible = False
        '
        '倉儲資料流水號_tb
        '
        倉儲資料流水號_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        倉儲資料流水號_tb.Enabled = False
        倉儲資料流水號_tb.Location = New System.Drawing.Point(185, 405)
        倉儲資料流水號_tb.Name = "倉儲資料流水號_tb"
        倉儲資料流水號_tb.Size = New System.Drawing.Size(165, 23)
        倉儲資料流水號_tb.TabIndex = 1259
        倉儲資料流水號_tb.Visible = False
        '
        'Label24
        '
        Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(188, 389)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(92, 16)
        Label24.TabIndex = 1260
        Label24.Text = "倉儲資料流水號"
        Label24.Visible = False
        '
        '銷售資料流水號_tb
        '
        銷售資料流水號_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售資料流水號_tb.Enabled = False
        銷售資料流水號_tb.Location = New System.Drawing.Point(185, 366)
        銷售資料流水號_tb.Name = "銷售資料流水號_tb"
        銷售資料流水號_tb.Size = New System.Drawing.Size(165, 23)
        銷售資料流水號_tb.TabIndex = 1257
        銷售資料流水號_tb.Visible = False
        '
        'Label27
        '
        Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(188, 429)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(92, 16)
        Label27.TabIndex = 1267
        Label27.Text = "銷售備註流水號"
        Label27.Visible = False
        '
        'Label23
        '
        Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(188, 351)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(92, 16)
        Label23.TabIndex = 1258
        Label23.Text = "銷售資料流水號"
        Label23.Visible = False
        '
        '物料圖_pb
        '
        物料圖_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        物料圖_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        物料圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        物料圖_pb.Location = New System.Drawing.Point(6, 318)
        物料圖_pb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        物料圖_pb.Name = "物料圖_pb"
        物料圖_pb.Size = New System.Drawing.Size(408, 360)
        物料圖_pb.TabIndex = 1300
        物料圖_pb.TabStop = False
        '
        '物料圖1_pb
        '
        物料圖1_pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料圖1_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        物料圖1_pb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        物料圖1_pb.Location = New System.Drawing.Point(1332, 4)
        物料圖1_pb.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        物料圖1_pb.Name = "物料圖1_pb"
        物料圖1_pb.Size = New System.Drawing.Size(10, 167)
        物料圖1_pb.TabIndex = 1279
        物料圖1_pb.TabStop = False
        '
        '最低售價_cb
        '
        最低售價_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        最低售價_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        最低售價_cb.FormattingEnabled = True
        最低售價_cb.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "Y"})
        最低售價_cb.Location = New System.Drawing.Point(240, 538)
        最低售價_cb.Name = "最低售價_cb"
        最低售價_cb.Size = New System.Drawing.Size(110, 24)
        最低售價_cb.TabIndex = 1303
        最低售價_cb.Visible = False
        '
        '最低運費_cb
        '
        最低運費_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        最低運費_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        最低運費_cb.FormattingEnabled = True
        最低運費_cb.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "Y"})
        最低運費_cb.Location = New System.Drawing.Point(240, 512)
        最低運費_cb.Name = "最低運費_cb"
        最低運費_cb.Size = New System.Drawing.Size(110, 24)
        最低運費_cb.TabIndex = 1302
        最低運費_cb.Visible = False
        '
        '大間距_ch
        '
        大間距_ch.AutoSize = True
        大間距_ch.Location = New System.Drawing.Point(1045, 152)
        大間距_ch.Name = "大間距_ch"
        大間距_ch.Size = New System.Drawing.Size(63, 20)
        大間距_ch.TabIndex = 1334
        大間距_ch.Text = "大間距"
        大間距_ch.UseVisualStyleBackColor = True
        '
        '中間距_ch
        '
        中間距_ch.AutoSize = True
        中間距_ch.Location = New System.Drawing.Point(976, 152)
        中間距_ch.Name = "中間距_ch"
        中間距_ch.Size = New System.Drawing.Size(63, 20)
        中間距_ch.TabIndex = 1333
        中間距_ch.Text = "中間距"
        中間距_ch.UseVisualStyleBackColor = True
        '
        '小間距_ch
        '
        小間距_ch.AutoSize = True
        小間距_ch.Location = New System.Drawing.Point(907, 152)
        小間距_ch.Name = "小間距_ch"
        小間距_ch.Size = New System.Drawing.Size(63, 20)
        小間距_ch.TabIndex = 1332
        小間距_ch.Text = "小間距"
        小間距_ch.UseVisualStyleBackColor = True
        '
        '已審核資料_ch
        '
        已審核資料_ch.AutoSize = True
        已審核資料_ch.Location = New System.Drawing.Point(764, 152)
        已審核資料_ch.Name = "已審核資料_ch"
        已審核資料_ch.Size = New System.Drawing.Size(111, 20)
        已審核資料_ch.TabIndex = 1335
        已審核資料_ch.Text = "已審核資料顯示"
        已審核資料_ch.TextAlign = System.Drawing.ContentAlignment.BottomRight
        已審核資料_ch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        已審核資料_ch.UseVisualStyleBackColor = True
        '
        '銷售單審核
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1344, 681)
        Me.Controls.Add(已審核資料_ch)
        Me.Controls.Add(大間距_ch)
        Me.Controls.Add(中間距_ch)
        Me.Controls.Add(小間距_ch)
        Me.Controls.Add(最低售價_cb)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(最低運費_cb)
        Me.Controls.Add(銷售收款流水號_tb)
        Me.Controls.Add(Label37)
        Me.Controls.Add(單據作廢_bt)
        Me.Controls.Add(單據核准_bt)
        Me.Controls.Add(業務_cb)
        Me.Controls.Add(客戶資料驗證_bt)
        Me.Controls.Add(售價_nud)
        Me.Controls.Add(Label22)
        Me.Controls.Add(區域庫存_dgv)
        Me.Controls.Add(成本_nud)
        Me.Controls.Add(盤損數_lb)
        Me.Controls.Add(可申請_tb)
        Me.Controls.Add(最大庫存量_tb)
        Me.Controls.Add(庫存量_tb)
        Me.Controls.Add(訂購數量_nud)
        Me.Controls.Add(盤盈數_lb)
        Me.Controls.Add(庫存量_lb)
        Me.Controls.Add(最大庫存量_lb)
        Me.Controls.Add(可盤損數_lb)
        Me.Controls.Add(倉儲狀態_cb)
        Me.Controls.Add(銷售備註流水號_tb)
        Me.Controls.Add(Label12)
        Me.Controls.Add(訂製狀態_cb)
        Me.Controls.Add(Label13)
        Me.Controls.Add(Label14)
        Me.Controls.Add(資料筆數_tb)
        Me.Controls.Add(Label15)
        Me.Controls.Add(倉儲資料流水號_tb)
        Me.Controls.Add(選定內容加入庫存調整申請單_bt)
        Me.Controls.Add(Label24)
        Me.Controls.Add(指定倉庫_cb)
        Me.Controls.Add(銷售資料流水號_tb)
        Me.Controls.Add(指定倉庫_lb)
        Me.Controls.Add(供應商編碼_tb)
        Me.Controls.Add(品名_tb)
        Me.Controls.Add(Label16)
        Me.Controls.Add(料號_tb)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Label29)
        Me.Controls.Add(查詢_tb)
        Me.Controls.Add(供應商編碼_cb)
        Me.Controls.Add(Label18)
        Me.Controls.Add(供應商_cb)
        Me.Controls.Add(Label19)
        Me.Controls.Add(清空_bt)
        Me.Controls.Add(地區_cb)
        Me.Controls.Add(Label21)
        Me.Controls.Add(Label27)
        Me.Controls.Add(物料清單_dgv)
        Me.Controls.Add(需要全部庫存區域清單_ch)
        Me.Controls.Add(Label23)
        Me.Controls.Add(刪除_bt)
        Me.Controls.Add(存檔_bt)
        Me.Controls.Add(物料圖1_pb)
        Me.Controls.Add(含稅_ch)
        Me.Controls.Add(交貨日期_dtp)
        Me.Controls.Add(Label9)
        Me.Controls.Add(開單日期_dtp)
        Me.Controls.Add(Label4)
        Me.Controls.Add(客戶資料查詢_bt)
        Me.Controls.Add(Label11)
        Me.Controls.Add(統編_tb)
        Me.Controls.Add(公司_tb)
        Me.Controls.Add(Label10)
        Me.Controls.Add(電話2_tb)
        Me.Controls.Add(電話1_tb)
        Me.Controls.Add(住址_tb)
        Me.Controls.Add(客戶_tb)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(單號_tb)
        Me.Controls.Add(銷售單據_dgv)
        Me.Controls.Add(未審核_lb)
        Me.Controls.Add(物料圖_pb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "銷售單審核"
        Me.Text = "銷售單審核"
        CType(售價_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(區域庫存_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(成本_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(訂購數量_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(銷售單據_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(客戶資料_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(銷售明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(銷售備註_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(收款事項_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
