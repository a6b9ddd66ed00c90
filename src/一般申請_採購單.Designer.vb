Partial Class 一般申請_採購單
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Sub New()
        ' 此呼叫為設計工具所需。
        InitializeComponent()
    End Sub

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        TabControl1 = New System.Windows.Forms.TabControl()
        TabPage1 = New System.Windows.Forms.TabPage()
        TabPage2 = New System.Windows.Forms.TabPage()
        Label2 = New System.Windows.Forms.Label()
        地區_cb = New System.Windows.Forms.ComboBox()
        Label5 = New System.Windows.Forms.Label()
        供應商_cb = New System.Windows.Forms.ComboBox()
        Label6 = New System.Windows.Forms.Label()
        供應商編碼_cb = New System.Windows.Forms.ComboBox()
        Label29 = New System.Windows.Forms.Label()
        查詢_tb = New System.Windows.Forms.TextBox()
        清空_bt = New System.Windows.Forms.Button()
        Label4 = New System.Windows.Forms.Label()
        資料筆數_tb = New System.Windows.Forms.TextBox()
        Label3 = New System.Windows.Forms.Label()
        物料清單_dgv = New System.Windows.Forms.DataGridView()
        Label7 = New System.Windows.Forms.Label()
        料號_tb = New System.Windows.Forms.TextBox()
        供應商編碼_tb = New System.Windows.Forms.TextBox()
        Label8 = New System.Windows.Forms.Label()
        品名_tb = New System.Windows.Forms.TextBox()
        物料圖_pb = New System.Windows.Forms.PictureBox()
        區域庫存_dgv = New System.Windows.Forms.DataGridView()
        需要全部庫存區域清單_ch = New System.Windows.Forms.CheckBox()
        指定倉庫_lb = New System.Windows.Forms.Label()
        指定倉庫_cb = New System.Windows.Forms.ComboBox()
        倉庫級別_tb = New System.Windows.Forms.TextBox()
        倉庫編號_tb = New System.Windows.Forms.TextBox()
        Label12 = New System.Windows.Forms.Label()
        倉儲狀態_cb = New System.Windows.Forms.ComboBox()
        儲態編號_cb = New System.Windows.Forms.ComboBox()
        Label11 = New System.Windows.Forms.Label()
        訂製狀態_cb = New System.Windows.Forms.ComboBox()
        訂製編碼_cb = New System.Windows.Forms.ComboBox()
        選擇_lb = New System.Windows.Forms.Label()
        庫存量_lb = New System.Windows.Forms.Label()
        庫存量_tb = New System.Windows.Forms.TextBox()
        最大庫存量_lb = New System.Windows.Forms.Label()
        最大庫存量_tb = New System.Windows.Forms.TextBox()
        可盤損數_lb = New System.Windows.Forms.Label()
        可申請_tb = New System.Windows.Forms.TextBox()
        盤損數_lb = New System.Windows.Forms.Label()
        採購數量_nud = New System.Windows.Forms.NumericUpDown()
        採購單價_lb = New System.Windows.Forms.Label()
        採購單價_nud = New System.Windows.Forms.NumericUpDown()
        選定內容加入庫存調整申請單_bt = New System.Windows.Forms.Button()
        Label21 = New System.Windows.Forms.Label()
        讀取資料夾路徑_bt = New System.Windows.Forms.Button()
        本機資料夾_wb = New System.Windows.Forms.WebBrowser()
        Label22 = New System.Windows.Forms.Label()
        FTP資料夾_wb = New System.Windows.Forms.WebBrowser()
        Label23 = New System.Windows.Forms.Label()
        檔案名稱_tb = New System.Windows.Forms.TextBox()
        圖檔入系統_bt = New System.Windows.Forms.Button()
        Label24 = New System.Windows.Forms.Label()
        版次_tb = New System.Windows.Forms.TextBox()
        單號1_tb = New System.Windows.Forms.TextBox()
        訂製圖檔_dgv = New System.Windows.Forms.DataGridView()
        物料圖2_pb = New System.Windows.Forms.PictureBox()
        大圖預覽_bt = New System.Windows.Forms.Button()
        下載圖檔_bt = New System.Windows.Forms.Button()
        下載檔名_tb = New System.Windows.Forms.TextBox()
        檔名讀取_tb = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        地區1_cb = New System.Windows.Forms.ComboBox()
        Label1 = New System.Windows.Forms.Label()
        供應商1_cb = New System.Windows.Forms.ComboBox()
        Label14 = New System.Windows.Forms.Label()
        供應商編碼1_cb = New System.Windows.Forms.ComboBox()
        供應商編碼1_tb = New System.Windows.Forms.TextBox()
        Label15 = New System.Windows.Forms.Label()
        查詢1_tb = New System.Windows.Forms.TextBox()
        清空1_bt = New System.Windows.Forms.Button()
        Label18 = New System.Windows.Forms.Label()
        業務1_cb = New System.Windows.Forms.ComboBox()
        未核准_ch = New System.Windows.Forms.CheckBox()
        已核准_ch = New System.Windows.Forms.CheckBox()
        Label17 = New System.Windows.Forms.Label()
        小間距_ch = New System.Windows.Forms.CheckBox()
        中間距_ch = New System.Windows.Forms.CheckBox()
        大間距_ch = New System.Windows.Forms.CheckBox()
        字體大小調整_lb = New System.Windows.Forms.Label()
        字體_NUD = New System.Windows.Forms.NumericUpDown()
        Label27 = New System.Windows.Forms.Label()
        銷售單號_ch = New System.Windows.Forms.CheckBox()
        成本與總額_ch = New System.Windows.Forms.CheckBox()
        狀態列_ch = New System.Windows.Forms.CheckBox()
        供應商資料_ch = New System.Windows.Forms.CheckBox()
        申請人與申請日期_ch = New System.Windows.Forms.CheckBox()
        TabControl2 = New System.Windows.Forms.TabControl()
        TabPage3 = New System.Windows.Forms.TabPage()
        TabPage4 = New System.Windows.Forms.TabPage()
        採購清單_dgv = New System.Windows.Forms.DataGridView()
        Label28 = New System.Windows.Forms.Label()
        業務_cb = New System.Windows.Forms.ComboBox()
        銷售明細_dgv = New System.Windows.Forms.DataGridView()
        Label30 = New System.Windows.Forms.Label()
        單號_tb = New System.Windows.Forms.TextBox()
        Label31 = New System.Windows.Forms.Label()
        儲態編號2_cb = New System.Windows.Forms.TextBox()
        Label32 = New System.Windows.Forms.Label()
        倉庫編號2_tb = New System.Windows.Forms.TextBox()
        Label33 = New System.Windows.Forms.Label()
        訂製編碼2_cb = New System.Windows.Forms.TextBox()
        Label34 = New System.Windows.Forms.Label()
        採購數量1_nud = New System.Windows.Forms.NumericUpDown()
        Label35 = New System.Windows.Forms.Label()
        採購單價1_nud = New System.Windows.Forms.NumericUpDown()
        Label16 = New System.Windows.Forms.Label()
        備註1_tb = New System.Windows.Forms.TextBox()
        Label25 = New System.Windows.Forms.Label()
        採購日期_dtp = New System.Windows.Forms.DateTimePicker()
        Label26 = New System.Windows.Forms.Label()
        交貨日期_dtp = New System.Windows.Forms.DateTimePicker()
        轉採購_bt = New System.Windows.Forms.Button()
        流水號_tb = New System.Windows.Forms.TextBox()
        倉庫編號1_tb = New System.Windows.Forms.TextBox()
        訂製編碼1_cb = New System.Windows.Forms.TextBox()
        儲態編號1_cb = New System.Windows.Forms.TextBox()
        存檔_bt = New System.Windows.Forms.Button()
        刪除單據上點選的資料_bt = New System.Windows.Forms.Button()
        Label9 = New System.Windows.Forms.Label()
        資料筆數1_tb = New System.Windows.Forms.TextBox()
        Label20 = New System.Windows.Forms.Label()
        採購金額_tb = New System.Windows.Forms.TextBox()
        Label19 = New System.Windows.Forms.Label()
        供應商_tb = New System.Windows.Forms.TextBox()
        採購金額1_tb = New System.Windows.Forms.TextBox()
        Label10 = New System.Windows.Forms.Label()
        項次_tb = New System.Windows.Forms.TextBox()
        申請人_tb = New System.Windows.Forms.TextBox()
        日期1_dtp = New System.Windows.Forms.DateTimePicker()
        日期2_dtp = New System.Windows.Forms.DateTimePicker()
        物料圖1_pb = New System.Windows.Forms.PictureBox()
        ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(components)
        重新整理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        開立庫存調整單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        選定內容加入庫存調整申請單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        存檔_tsm = New System.Windows.Forms.ToolStripMenuItem()
        ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        刪除庫存調整單據上點選的資料_tsm = New System.Windows.Forms.ToolStripMenuItem()
        刪除庫存調整單據_tsm = New System.Windows.Forms.ToolStripMenuItem()
        FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabPage2.SuspendLayout()
        TabControl2.SuspendLayout()
        TabPage3.SuspendLayout()
        TabPage4.SuspendLayout()
        ContextMenuStrip1.SuspendLayout()
        CType(物料清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(區域庫存_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(採購數量_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(採購單價_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(訂製圖檔_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料圖2_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(字體_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(採購清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(銷售明細_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(採購數量1_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(採購單價1_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        TabControl1.SelectedIndex = 0
        TabControl1.Location = New System.Drawing.Point(3, 3)
        TabControl1.Name = "TabControl1"
        TabControl1.TabIndex = 0
        TabControl1.Size = New System.Drawing.Size(560, 844)
        '
        'TabPage1
        '
        TabPage1.Controls.Add(選定內容加入庫存調整申請單_bt)
        TabPage1.Controls.Add(採購單價_nud)
        TabPage1.Controls.Add(採購單價_lb)
        TabPage1.Controls.Add(採購數量_nud)
        TabPage1.Controls.Add(盤損數_lb)
        TabPage1.Controls.Add(可申請_tb)
        TabPage1.Controls.Add(可盤損數_lb)
        TabPage1.Controls.Add(最大庫存量_tb)
        TabPage1.Controls.Add(最大庫存量_lb)
        TabPage1.Controls.Add(庫存量_tb)
        TabPage1.Controls.Add(庫存量_lb)
        TabPage1.Controls.Add(選擇_lb)
        TabPage1.Controls.Add(訂製編碼_cb)
        TabPage1.Controls.Add(訂製狀態_cb)
        TabPage1.Controls.Add(Label11)
        TabPage1.Controls.Add(儲態編號_cb)
        TabPage1.Controls.Add(倉儲狀態_cb)
        TabPage1.Controls.Add(Label12)
        TabPage1.Controls.Add(倉庫編號_tb)
        TabPage1.Controls.Add(倉庫級別_tb)
        TabPage1.Controls.Add(指定倉庫_cb)
        TabPage1.Controls.Add(指定倉庫_lb)
        TabPage1.Controls.Add(需要全部庫存區域清單_ch)
        TabPage1.Controls.Add(區域庫存_dgv)
        TabPage1.Controls.Add(物料圖_pb)
        TabPage1.Controls.Add(品名_tb)
        TabPage1.Controls.Add(Label8)
        TabPage1.Controls.Add(供應商編碼_tb)
        TabPage1.Controls.Add(料號_tb)
        TabPage1.Controls.Add(Label7)
        TabPage1.Controls.Add(物料清單_dgv)
        TabPage1.Controls.Add(Label3)
        TabPage1.Controls.Add(資料筆數_tb)
        TabPage1.Controls.Add(Label4)
        TabPage1.Controls.Add(清空_bt)
        TabPage1.Controls.Add(查詢_tb)
        TabPage1.Controls.Add(Label29)
        TabPage1.Controls.Add(供應商編碼_cb)
        TabPage1.Controls.Add(Label6)
        TabPage1.Controls.Add(供應商_cb)
        TabPage1.Controls.Add(Label5)
        TabPage1.Controls.Add(地區_cb)
        TabPage1.Controls.Add(Label2)
        TabPage1.Padding = New System.Windows.Forms.Padding(3)
        TabPage1.UseVisualStyleBackColor = True
        TabPage1.Location = New System.Drawing.Point(4, 25)
        TabPage1.Name = "TabPage1"
        TabPage1.Size = New System.Drawing.Size(552, 815)
        TabPage1.Text = "申請物料"
        '
        'TabPage2
        '
        TabPage2.Controls.Add(檔名讀取_tb)
        TabPage2.Controls.Add(下載檔名_tb)
        TabPage2.Controls.Add(下載圖檔_bt)
        TabPage2.Controls.Add(大圖預覽_bt)
        TabPage2.Controls.Add(物料圖2_pb)
        TabPage2.Controls.Add(訂製圖檔_dgv)
        TabPage2.Controls.Add(單號1_tb)
        TabPage2.Controls.Add(版次_tb)
        TabPage2.Controls.Add(Label24)
        TabPage2.Controls.Add(圖檔入系統_bt)
        TabPage2.Controls.Add(檔案名稱_tb)
        TabPage2.Controls.Add(Label23)
        TabPage2.Controls.Add(FTP資料夾_wb)
        TabPage2.Controls.Add(Label22)
        TabPage2.Controls.Add(本機資料夾_wb)
        TabPage2.Controls.Add(讀取資料夾路徑_bt)
        TabPage2.Controls.Add(Label21)
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.UseVisualStyleBackColor = True
        TabPage2.Location = New System.Drawing.Point(4, 25)
        TabPage2.Name = "TabPage2"
        TabPage2.Size = New System.Drawing.Size(552, 815)
        TabPage2.Text = "訂製圖檔"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(6, 10)
        Label2.Name = "Label2"
        Label2.TabIndex = 0
        Label2.Text = "地區"
        '
        '地區_cb
        '
        地區_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        地區_cb.FormattingEnabled = True
        地區_cb.Items.AddRange(New Object() {"", "北部", "南部", "材料", "調貨"})
        地區_cb.Location = New System.Drawing.Point(40, 6)
        地區_cb.Name = "地區_cb"
        地區_cb.TabIndex = 1
        地區_cb.Size = New System.Drawing.Size(70, 24)
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(118, 10)
        Label5.Name = "Label5"
        Label5.TabIndex = 2
        Label5.Text = "供應商"
        '
        '供應商_cb
        '
        供應商_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        供應商_cb.FormattingEnabled = True
        供應商_cb.Items.AddRange(New Object() {})
        供應商_cb.Location = New System.Drawing.Point(166, 6)
        供應商_cb.Name = "供應商_cb"
        供應商_cb.TabIndex = 3
        供應商_cb.Size = New System.Drawing.Size(130, 24)
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(304, 10)
        Label6.Name = "Label6"
        Label6.TabIndex = 4
        Label6.Text = "編碼"
        '
        '供應商編碼_cb
        '
        供應商編碼_cb.FormattingEnabled = True
        供應商編碼_cb.Location = New System.Drawing.Point(340, 6)
        供應商編碼_cb.Name = "供應商編碼_cb"
        供應商編碼_cb.TabIndex = 5
        供應商編碼_cb.Size = New System.Drawing.Size(80, 24)
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Location = New System.Drawing.Point(6, 38)
        Label29.Name = "Label29"
        Label29.TabIndex = 6
        Label29.Text = "關鍵字"
        '
        '查詢_tb
        '
        查詢_tb.Location = New System.Drawing.Point(54, 34)
        查詢_tb.Name = "查詢_tb"
        查詢_tb.TabIndex = 7
        查詢_tb.Size = New System.Drawing.Size(230, 23)
        '
        '清空_bt
        '
        清空_bt.UseVisualStyleBackColor = True
        清空_bt.Location = New System.Drawing.Point(290, 32)
        清空_bt.Name = "清空_bt"
        清空_bt.TabIndex = 8
        清空_bt.Size = New System.Drawing.Size(60, 28)
        清空_bt.Text = "清空"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(400, 38)
        Label4.Name = "Label4"
        Label4.TabIndex = 9
        Label4.Text = "共"
        '
        '資料筆數_tb
        '
        資料筆數_tb.ReadOnly = True
        資料筆數_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        資料筆數_tb.Location = New System.Drawing.Point(420, 34)
        資料筆數_tb.Name = "資料筆數_tb"
        資料筆數_tb.TabIndex = 10
        資料筆數_tb.Size = New System.Drawing.Size(60, 23)
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(484, 38)
        Label3.Name = "Label3"
        Label3.TabIndex = 11
        Label3.Text = "筆資料"
        '
        '物料清單_dgv
        '
        物料清單_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        物料清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        物料清單_dgv.RowHeadersWidth = 5
        物料清單_dgv.RowTemplate.Height = 24
        物料清單_dgv.Location = New System.Drawing.Point(6, 62)
        物料清單_dgv.Name = "物料清單_dgv"
        物料清單_dgv.TabIndex = 12
        物料清單_dgv.Size = New System.Drawing.Size(540, 380)
        '
        'Label7
        '
        Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(6, 455)
        Label7.Name = "Label7"
        Label7.TabIndex = 13
        Label7.Text = "料號"
        '
        '料號_tb
        '
        料號_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        料號_tb.Location = New System.Drawing.Point(60, 452)
        料號_tb.Name = "料號_tb"
        料號_tb.TabIndex = 14
        料號_tb.Size = New System.Drawing.Size(150, 23)
        '
        '供應商編碼_tb
        '
        供應商編碼_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        供應商編碼_tb.ReadOnly = True
        供應商編碼_tb.Location = New System.Drawing.Point(216, 452)
        供應商編碼_tb.Name = "供應商編碼_tb"
        供應商編碼_tb.TabIndex = 15
        供應商編碼_tb.Size = New System.Drawing.Size(104, 23)
        '
        'Label8
        '
        Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(6, 481)
        Label8.Name = "Label8"
        Label8.TabIndex = 16
        Label8.Text = "品名"
        '
        '品名_tb
        '
        品名_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        品名_tb.ReadOnly = True
        品名_tb.Location = New System.Drawing.Point(60, 478)
        品名_tb.Name = "品名_tb"
        品名_tb.TabIndex = 17
        品名_tb.Size = New System.Drawing.Size(260, 23)
        '
        '物料圖_pb
        '
        物料圖_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        物料圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        物料圖_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        物料圖_pb.TabStop = False
        物料圖_pb.Location = New System.Drawing.Point(330, 452)
        物料圖_pb.Name = "物料圖_pb"
        物料圖_pb.TabIndex = 18
        物料圖_pb.Size = New System.Drawing.Size(216, 128)
        '
        '區域庫存_dgv
        '
        區域庫存_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        區域庫存_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        區域庫存_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        區域庫存_dgv.RowHeadersWidth = 5
        區域庫存_dgv.RowTemplate.Height = 24
        區域庫存_dgv.Location = New System.Drawing.Point(6, 506)
        區域庫存_dgv.Name = "區域庫存_dgv"
        區域庫存_dgv.TabIndex = 19
        區域庫存_dgv.Size = New System.Drawing.Size(314, 110)
        '
        '需要全部庫存區域清單_ch
        '
        需要全部庫存區域清單_ch.AutoSize = True
        需要全部庫存區域清單_ch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        需要全部庫存區域清單_ch.UseVisualStyleBackColor = True
        需要全部庫存區域清單_ch.Location = New System.Drawing.Point(6, 622)
        需要全部庫存區域清單_ch.Name = "需要全部庫存區域清單_ch"
        需要全部庫存區域清單_ch.TabIndex = 20
        需要全部庫存區域清單_ch.Text = "需要全部庫存區域清單"
        '
        '指定倉庫_lb
        '
        指定倉庫_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        指定倉庫_lb.AutoSize = True
        指定倉庫_lb.Location = New System.Drawing.Point(6, 651)
        指定倉庫_lb.Name = "指定倉庫_lb"
        指定倉庫_lb.TabIndex = 21
        指定倉庫_lb.Text = "指定倉庫"
        '
        '指定倉庫_cb
        '
        指定倉庫_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        指定倉庫_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        指定倉庫_cb.FormattingEnabled = True
        指定倉庫_cb.Location = New System.Drawing.Point(80, 647)
        指定倉庫_cb.Name = "指定倉庫_cb"
        指定倉庫_cb.TabIndex = 22
        指定倉庫_cb.Size = New System.Drawing.Size(160, 24)
        '
        '倉庫級別_tb
        '
        倉庫級別_tb.Visible = False
        倉庫級別_tb.Location = New System.Drawing.Point(246, 647)
        倉庫級別_tb.Name = "倉庫級別_tb"
        倉庫級別_tb.TabIndex = 23
        倉庫級別_tb.Size = New System.Drawing.Size(30, 23)
        '
        '倉庫編號_tb
        '
        倉庫編號_tb.Visible = False
        倉庫編號_tb.Location = New System.Drawing.Point(280, 647)
        倉庫編號_tb.Name = "倉庫編號_tb"
        倉庫編號_tb.TabIndex = 24
        倉庫編號_tb.Size = New System.Drawing.Size(40, 23)
        '
        'Label12
        '
        Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(6, 677)
        Label12.Name = "Label12"
        Label12.TabIndex = 25
        Label12.Text = "倉儲狀態"
        '
        '倉儲狀態_cb
        '
        倉儲狀態_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        倉儲狀態_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        倉儲狀態_cb.FormattingEnabled = True
        倉儲狀態_cb.Location = New System.Drawing.Point(80, 673)
        倉儲狀態_cb.Name = "倉儲狀態_cb"
        倉儲狀態_cb.TabIndex = 26
        倉儲狀態_cb.Size = New System.Drawing.Size(160, 24)
        '
        '儲態編號_cb
        '
        儲態編號_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        儲態編號_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        儲態編號_cb.FormattingEnabled = True
        儲態編號_cb.Visible = False
        儲態編號_cb.Location = New System.Drawing.Point(246, 673)
        儲態編號_cb.Name = "儲態編號_cb"
        儲態編號_cb.TabIndex = 27
        儲態編號_cb.Size = New System.Drawing.Size(74, 24)
        '
        'Label11
        '
        Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(6, 703)
        Label11.Name = "Label11"
        Label11.TabIndex = 28
        Label11.Text = "訂製狀態"
        '
        '訂製狀態_cb
        '
        訂製狀態_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        訂製狀態_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        訂製狀態_cb.FormattingEnabled = True
        訂製狀態_cb.Location = New System.Drawing.Point(80, 699)
        訂製狀態_cb.Name = "訂製狀態_cb"
        訂製狀態_cb.TabIndex = 29
        訂製狀態_cb.Size = New System.Drawing.Size(160, 24)
        '
        '訂製編碼_cb
        '
        訂製編碼_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        訂製編碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        訂製編碼_cb.FormattingEnabled = True
        訂製編碼_cb.Visible = False
        訂製編碼_cb.Location = New System.Drawing.Point(246, 699)
        訂製編碼_cb.Name = "訂製編碼_cb"
        訂製編碼_cb.TabIndex = 30
        訂製編碼_cb.Size = New System.Drawing.Size(74, 24)
        '
        '選擇_lb
        '
        選擇_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        選擇_lb.AutoSize = True
        選擇_lb.Location = New System.Drawing.Point(6, 733)
        選擇_lb.Name = "選擇_lb"
        選擇_lb.TabIndex = 31
        選擇_lb.Text = "選擇物料後指定倉庫與狀態，再加入採購申請。"
        '
        '庫存量_lb
        '
        庫存量_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        庫存量_lb.AutoSize = True
        庫存量_lb.Location = New System.Drawing.Point(330, 591)
        庫存量_lb.Name = "庫存量_lb"
        庫存量_lb.TabIndex = 32
        庫存量_lb.Text = "庫存量"
        '
        '庫存量_tb
        '
        庫存量_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        庫存量_tb.Enabled = False
        庫存量_tb.Text = "0"
        庫存量_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        庫存量_tb.Location = New System.Drawing.Point(420, 588)
        庫存量_tb.Name = "庫存量_tb"
        庫存量_tb.TabIndex = 33
        庫存量_tb.Size = New System.Drawing.Size(126, 23)
        '
        '最大庫存量_lb
        '
        最大庫存量_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        最大庫存量_lb.AutoSize = True
        最大庫存量_lb.Location = New System.Drawing.Point(330, 617)
        最大庫存量_lb.Name = "最大庫存量_lb"
        最大庫存量_lb.TabIndex = 34
        最大庫存量_lb.Text = "最低庫存量"
        '
        '最大庫存量_tb
        '
        最大庫存量_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        最大庫存量_tb.Enabled = False
        最大庫存量_tb.Text = "0"
        最大庫存量_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        最大庫存量_tb.Location = New System.Drawing.Point(420, 614)
        最大庫存量_tb.Name = "最大庫存量_tb"
        最大庫存量_tb.TabIndex = 35
        最大庫存量_tb.Size = New System.Drawing.Size(126, 23)
        '
        '可盤損數_lb
        '
        可盤損數_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        可盤損數_lb.AutoSize = True
        可盤損數_lb.Location = New System.Drawing.Point(330, 643)
        可盤損數_lb.Name = "可盤損數_lb"
        可盤損數_lb.TabIndex = 36
        可盤損數_lb.Text = "可申請數"
        '
        '可申請_tb
        '
        可申請_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        可申請_tb.Enabled = False
        可申請_tb.Text = "0"
        可申請_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        可申請_tb.Location = New System.Drawing.Point(420, 640)
        可申請_tb.Name = "可申請_tb"
        可申請_tb.TabIndex = 37
        可申請_tb.Size = New System.Drawing.Size(126, 23)
        '
        '盤損數_lb
        '
        盤損數_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        盤損數_lb.AutoSize = True
        盤損數_lb.Location = New System.Drawing.Point(330, 669)
        盤損數_lb.Name = "盤損數_lb"
        盤損數_lb.TabIndex = 38
        盤損數_lb.Text = "採購數量"
        '
        '採購數量_nud
        '
        採購數量_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購數量_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        採購數量_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        採購數量_nud.Location = New System.Drawing.Point(420, 666)
        採購數量_nud.Name = "採購數量_nud"
        採購數量_nud.TabIndex = 39
        採購數量_nud.Size = New System.Drawing.Size(126, 23)
        '
        '採購單價_lb
        '
        採購單價_lb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購單價_lb.AutoSize = True
        採購單價_lb.Location = New System.Drawing.Point(330, 695)
        採購單價_lb.Name = "採購單價_lb"
        採購單價_lb.TabIndex = 40
        採購單價_lb.Text = "採購單價"
        '
        '採購單價_nud
        '
        採購單價_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購單價_nud.DecimalPlaces = 2
        採購單價_nud.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        採購單價_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        採購單價_nud.Location = New System.Drawing.Point(420, 692)
        採購單價_nud.Name = "採購單價_nud"
        採購單價_nud.TabIndex = 41
        採購單價_nud.Size = New System.Drawing.Size(126, 23)
        '
        '選定內容加入庫存調整申請單_bt
        '
        選定內容加入庫存調整申請單_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        選定內容加入庫存調整申請單_bt.UseVisualStyleBackColor = True
        選定內容加入庫存調整申請單_bt.Location = New System.Drawing.Point(330, 724)
        選定內容加入庫存調整申請單_bt.Name = "選定內容加入庫存調整申請單_bt"
        選定內容加入庫存調整申請單_bt.TabIndex = 42
        選定內容加入庫存調整申請單_bt.Size = New System.Drawing.Size(216, 40)
        選定內容加入庫存調整申請單_bt.Text = "加入採購申請"
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(6, 9)
        Label21.Name = "Label21"
        Label21.TabIndex = 0
        Label21.Text = "本機資料夾"
        '
        '讀取資料夾路徑_bt
        '
        讀取資料夾路徑_bt.UseVisualStyleBackColor = True
        讀取資料夾路徑_bt.Location = New System.Drawing.Point(90, 3)
        讀取資料夾路徑_bt.Name = "讀取資料夾路徑_bt"
        讀取資料夾路徑_bt.TabIndex = 1
        讀取資料夾路徑_bt.Size = New System.Drawing.Size(130, 27)
        讀取資料夾路徑_bt.Text = "讀取資料夾路徑"
        '
        '本機資料夾_wb
        '
        本機資料夾_wb.MinimumSize = New System.Drawing.Size(20, 20)
        本機資料夾_wb.Location = New System.Drawing.Point(6, 34)
        本機資料夾_wb.Name = "本機資料夾_wb"
        本機資料夾_wb.TabIndex = 2
        本機資料夾_wb.Size = New System.Drawing.Size(540, 220)
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(6, 262)
        Label22.Name = "Label22"
        Label22.TabIndex = 3
        Label22.Text = "FTP資料夾 (將圖檔放入此資料夾)"
        '
        'FTP資料夾_wb
        '
        FTP資料夾_wb.MinimumSize = New System.Drawing.Size(20, 20)
        FTP資料夾_wb.Location = New System.Drawing.Point(6, 282)
        FTP資料夾_wb.Name = "FTP資料夾_wb"
        FTP資料夾_wb.TabIndex = 4
        FTP資料夾_wb.Size = New System.Drawing.Size(540, 220)
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(6, 514)
        Label23.Name = "Label23"
        Label23.TabIndex = 5
        Label23.Text = "檔案名稱"
        '
        '檔案名稱_tb
        '
        檔案名稱_tb.AllowDrop = True
        檔案名稱_tb.Location = New System.Drawing.Point(70, 510)
        檔案名稱_tb.Name = "檔案名稱_tb"
        檔案名稱_tb.TabIndex = 6
        檔案名稱_tb.Size = New System.Drawing.Size(310, 23)
        '
        '圖檔入系統_bt
        '
        圖檔入系統_bt.UseVisualStyleBackColor = True
        圖檔入系統_bt.Location = New System.Drawing.Point(390, 507)
        圖檔入系統_bt.Name = "圖檔入系統_bt"
        圖檔入系統_bt.TabIndex = 7
        圖檔入系統_bt.Size = New System.Drawing.Size(156, 29)
        圖檔入系統_bt.Text = "圖檔入系統"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(6, 546)
        Label24.Name = "Label24"
        Label24.TabIndex = 8
        Label24.Text = "版次 / 銷售單號"
        '
        '版次_tb
        '
        版次_tb.ReadOnly = True
        版次_tb.Location = New System.Drawing.Point(110, 542)
        版次_tb.Name = "版次_tb"
        版次_tb.TabIndex = 9
        版次_tb.Size = New System.Drawing.Size(80, 23)
        '
        '單號1_tb
        '
        單號1_tb.ReadOnly = True
        單號1_tb.Location = New System.Drawing.Point(196, 542)
        單號1_tb.Name = "單號1_tb"
        單號1_tb.TabIndex = 10
        單號1_tb.Size = New System.Drawing.Size(120, 23)
        '
        '訂製圖檔_dgv
        '
        訂製圖檔_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        訂製圖檔_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        訂製圖檔_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        訂製圖檔_dgv.RowHeadersWidth = 5
        訂製圖檔_dgv.RowTemplate.Height = 24
        訂製圖檔_dgv.Location = New System.Drawing.Point(6, 572)
        訂製圖檔_dgv.Name = "訂製圖檔_dgv"
        訂製圖檔_dgv.TabIndex = 11
        訂製圖檔_dgv.Size = New System.Drawing.Size(150, 200)
        '
        '物料圖2_pb
        '
        物料圖2_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料圖2_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        物料圖2_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        物料圖2_pb.TabStop = False
        物料圖2_pb.Location = New System.Drawing.Point(162, 572)
        物料圖2_pb.Name = "物料圖2_pb"
        物料圖2_pb.TabIndex = 12
        物料圖2_pb.Size = New System.Drawing.Size(384, 200)
        '
        '大圖預覽_bt
        '
        大圖預覽_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        大圖預覽_bt.UseVisualStyleBackColor = True
        大圖預覽_bt.Location = New System.Drawing.Point(162, 778)
        大圖預覽_bt.Name = "大圖預覽_bt"
        大圖預覽_bt.TabIndex = 13
        大圖預覽_bt.Size = New System.Drawing.Size(120, 30)
        大圖預覽_bt.Text = "大圖預覽"
        '
        '下載圖檔_bt
        '
        下載圖檔_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        下載圖檔_bt.UseVisualStyleBackColor = True
        下載圖檔_bt.Location = New System.Drawing.Point(290, 778)
        下載圖檔_bt.Name = "下載圖檔_bt"
        下載圖檔_bt.TabIndex = 14
        下載圖檔_bt.Size = New System.Drawing.Size(120, 30)
        下載圖檔_bt.Text = "下載圖檔"
        '
        '下載檔名_tb
        '
        下載檔名_tb.Visible = False
        下載檔名_tb.Location = New System.Drawing.Point(420, 782)
        下載檔名_tb.Name = "下載檔名_tb"
        下載檔名_tb.TabIndex = 15
        下載檔名_tb.Size = New System.Drawing.Size(60, 23)
        '
        '檔名讀取_tb
        '
        檔名讀取_tb.Visible = False
        檔名讀取_tb.Location = New System.Drawing.Point(486, 782)
        檔名讀取_tb.Name = "檔名讀取_tb"
        檔名讀取_tb.TabIndex = 16
        檔名讀取_tb.Size = New System.Drawing.Size(60, 23)
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(570, 10)
        Label13.Name = "Label13"
        Label13.TabIndex = 1
        Label13.Text = "地區"
        '
        '地區1_cb
        '
        地區1_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        地區1_cb.FormattingEnabled = True
        地區1_cb.Items.AddRange(New Object() {"", "北部", "南部", "材料", "調貨"})
        地區1_cb.Location = New System.Drawing.Point(604, 6)
        地區1_cb.Name = "地區1_cb"
        地區1_cb.TabIndex = 2
        地區1_cb.Size = New System.Drawing.Size(70, 24)
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(682, 10)
        Label1.Name = "Label1"
        Label1.TabIndex = 3
        Label1.Text = "供應商"
        '
        '供應商1_cb
        '
        供應商1_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        供應商1_cb.FormattingEnabled = True
        供應商1_cb.Items.AddRange(New Object() {})
        供應商1_cb.Location = New System.Drawing.Point(730, 6)
        供應商1_cb.Name = "供應商1_cb"
        供應商1_cb.TabIndex = 4
        供應商1_cb.Size = New System.Drawing.Size(130, 24)
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Location = New System.Drawing.Point(868, 10)
        Label14.Name = "Label14"
        Label14.TabIndex = 5
        Label14.Text = "編碼"
        '
        '供應商編碼1_cb
        '
        供應商編碼1_cb.FormattingEnabled = True
        供應商編碼1_cb.Location = New System.Drawing.Point(904, 6)
        供應商編碼1_cb.Name = "供應商編碼1_cb"
        供應商編碼1_cb.TabIndex = 6
        供應商編碼1_cb.Size = New System.Drawing.Size(80, 24)
        '
        '供應商編碼1_tb
        '
        供應商編碼1_tb.Visible = False
        供應商編碼1_tb.Location = New System.Drawing.Point(990, 6)
        供應商編碼1_tb.Name = "供應商編碼1_tb"
        供應商編碼1_tb.TabIndex = 7
        供應商編碼1_tb.Size = New System.Drawing.Size(40, 23)
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(990, 10)
        Label15.Name = "Label15"
        Label15.TabIndex = 8
        Label15.Text = "關鍵字"
        '
        '查詢1_tb
        '
        查詢1_tb.Location = New System.Drawing.Point(1038, 6)
        查詢1_tb.Name = "查詢1_tb"
        查詢1_tb.TabIndex = 9
        查詢1_tb.Size = New System.Drawing.Size(150, 23)
        '
        '清空1_bt
        '
        清空1_bt.UseVisualStyleBackColor = True
        清空1_bt.Location = New System.Drawing.Point(1194, 4)
        清空1_bt.Name = "清空1_bt"
        清空1_bt.TabIndex = 10
        清空1_bt.Size = New System.Drawing.Size(60, 28)
        清空1_bt.Text = "清空"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(1262, 10)
        Label18.Name = "Label18"
        Label18.TabIndex = 11
        Label18.Text = "業務"
        '
        '業務1_cb
        '
        業務1_cb.FormattingEnabled = True
        業務1_cb.Location = New System.Drawing.Point(1296, 6)
        業務1_cb.Name = "業務1_cb"
        業務1_cb.TabIndex = 12
        業務1_cb.Size = New System.Drawing.Size(60, 24)
        '
        '未核准_ch
        '
        未核准_ch.AutoSize = True
        未核准_ch.Checked = True
        未核准_ch.UseVisualStyleBackColor = True
        未核准_ch.Location = New System.Drawing.Point(570, 36)
        未核准_ch.Name = "未核准_ch"
        未核准_ch.TabIndex = 13
        未核准_ch.Text = "未核准"
        '
        '已核准_ch
        '
        已核准_ch.AutoSize = True
        已核准_ch.UseVisualStyleBackColor = True
        已核准_ch.Location = New System.Drawing.Point(646, 36)
        已核准_ch.Name = "已核准_ch"
        已核准_ch.TabIndex = 14
        已核准_ch.Text = "已核准"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(730, 38)
        Label17.Name = "Label17"
        Label17.TabIndex = 15
        Label17.Text = "列高"
        '
        '小間距_ch
        '
        小間距_ch.AutoSize = True
        小間距_ch.UseVisualStyleBackColor = True
        小間距_ch.Location = New System.Drawing.Point(766, 36)
        小間距_ch.Name = "小間距_ch"
        小間距_ch.TabIndex = 16
        小間距_ch.Text = "小"
        '
        '中間距_ch
        '
        中間距_ch.AutoSize = True
        中間距_ch.UseVisualStyleBackColor = True
        中間距_ch.Location = New System.Drawing.Point(810, 36)
        中間距_ch.Name = "中間距_ch"
        中間距_ch.TabIndex = 17
        中間距_ch.Text = "中"
        '
        '大間距_ch
        '
        大間距_ch.AutoSize = True
        大間距_ch.UseVisualStyleBackColor = True
        大間距_ch.Location = New System.Drawing.Point(854, 36)
        大間距_ch.Name = "大間距_ch"
        大間距_ch.TabIndex = 18
        大間距_ch.Text = "大"
        '
        '字體大小調整_lb
        '
        字體大小調整_lb.AutoSize = True
        字體大小調整_lb.Location = New System.Drawing.Point(904, 38)
        字體大小調整_lb.Name = "字體大小調整_lb"
        字體大小調整_lb.TabIndex = 19
        字體大小調整_lb.Text = "字體大小"
        '
        '字體_NUD
        '
        字體_NUD.DecimalPlaces = 1
        字體_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        字體_NUD.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        字體_NUD.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        字體_NUD.Value = New Decimal(New Integer() {9, 0, 0, 0})
        字體_NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        字體_NUD.Location = New System.Drawing.Point(966, 34)
        字體_NUD.Name = "字體_NUD"
        字體_NUD.TabIndex = 20
        字體_NUD.Size = New System.Drawing.Size(60, 23)
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(570, 64)
        Label27.Name = "Label27"
        Label27.TabIndex = 21
        Label27.Text = "顯示欄位"
        '
        '銷售單號_ch
        '
        銷售單號_ch.AutoSize = True
        銷售單號_ch.UseVisualStyleBackColor = True
        銷售單號_ch.Location = New System.Drawing.Point(634, 62)
        銷售單號_ch.Name = "銷售單號_ch"
        銷售單號_ch.TabIndex = 22
        銷售單號_ch.Text = "銷售單號"
        '
        '成本與總額_ch
        '
        成本與總額_ch.AutoSize = True
        成本與總額_ch.UseVisualStyleBackColor = True
        成本與總額_ch.Location = New System.Drawing.Point(720, 62)
        成本與總額_ch.Name = "成本與總額_ch"
        成本與總額_ch.TabIndex = 23
        成本與總額_ch.Text = "成本與金額"
        '
        '狀態列_ch
        '
        狀態列_ch.AutoSize = True
        狀態列_ch.UseVisualStyleBackColor = True
        狀態列_ch.Location = New System.Drawing.Point(818, 62)
        狀態列_ch.Name = "狀態列_ch"
        狀態列_ch.TabIndex = 24
        狀態列_ch.Text = "審核狀態"
        '
        '供應商資料_ch
        '
        供應商資料_ch.AutoSize = True
        供應商資料_ch.UseVisualStyleBackColor = True
        供應商資料_ch.Location = New System.Drawing.Point(904, 62)
        供應商資料_ch.Name = "供應商資料_ch"
        供應商資料_ch.TabIndex = 25
        供應商資料_ch.Text = "供應商"
        '
        '申請人與申請日期_ch
        '
        申請人與申請日期_ch.AutoSize = True
        申請人與申請日期_ch.UseVisualStyleBackColor = True
        申請人與申請日期_ch.Location = New System.Drawing.Point(976, 62)
        申請人與申請日期_ch.Name = "申請人與申請日期_ch"
        申請人與申請日期_ch.TabIndex = 26
        申請人與申請日期_ch.Text = "申請人與申請日期"
        '
        'TabControl2
        '
        TabControl2.Controls.Add(TabPage3)
        TabControl2.Controls.Add(TabPage4)
        TabControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TabControl2.SelectedIndex = 0
        TabControl2.Location = New System.Drawing.Point(570, 88)
        TabControl2.Name = "TabControl2"
        TabControl2.TabIndex = 27
        TabControl2.Size = New System.Drawing.Size(826, 632)
        '
        'TabPage3
        '
        TabPage3.Controls.Add(採購清單_dgv)
        TabPage3.Padding = New System.Windows.Forms.Padding(3)
        TabPage3.UseVisualStyleBackColor = True
        TabPage3.Location = New System.Drawing.Point(4, 25)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New System.Drawing.Size(818, 603)
        TabPage3.Text = "採購清單"
        '
        'TabPage4
        '
        TabPage4.Controls.Add(儲態編號1_cb)
        TabPage4.Controls.Add(訂製編碼1_cb)
        TabPage4.Controls.Add(倉庫編號1_tb)
        TabPage4.Controls.Add(流水號_tb)
        TabPage4.Controls.Add(轉採購_bt)
        TabPage4.Controls.Add(交貨日期_dtp)
        TabPage4.Controls.Add(Label26)
        TabPage4.Controls.Add(採購日期_dtp)
        TabPage4.Controls.Add(Label25)
        TabPage4.Controls.Add(備註1_tb)
        TabPage4.Controls.Add(Label16)
        TabPage4.Controls.Add(採購單價1_nud)
        TabPage4.Controls.Add(Label35)
        TabPage4.Controls.Add(採購數量1_nud)
        TabPage4.Controls.Add(Label34)
        TabPage4.Controls.Add(訂製編碼2_cb)
        TabPage4.Controls.Add(Label33)
        TabPage4.Controls.Add(倉庫編號2_tb)
        TabPage4.Controls.Add(Label32)
        TabPage4.Controls.Add(儲態編號2_cb)
        TabPage4.Controls.Add(Label31)
        TabPage4.Controls.Add(單號_tb)
        TabPage4.Controls.Add(Label30)
        TabPage4.Controls.Add(銷售明細_dgv)
        TabPage4.Controls.Add(業務_cb)
        TabPage4.Controls.Add(Label28)
        TabPage4.Padding = New System.Windows.Forms.Padding(3)
        TabPage4.UseVisualStyleBackColor = True
        TabPage4.Location = New System.Drawing.Point(4, 25)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New System.Drawing.Size(818, 603)
        TabPage4.Text = "銷售明細轉採購"
        '
        '採購清單_dgv
        '
        採購清單_dgv.Dock = System.Windows.Forms.DockStyle.Fill
        採購清單_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        採購清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        採購清單_dgv.RowHeadersWidth = 5
        採購清單_dgv.RowTemplate.Height = 24
        採購清單_dgv.Name = "採購清單_dgv"
        採購清單_dgv.TabIndex = 0
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(6, 10)
        Label28.Name = "Label28"
        Label28.TabIndex = 0
        Label28.Text = "業務"
        '
        '業務_cb
        '
        業務_cb.FormattingEnabled = True
        業務_cb.Location = New System.Drawing.Point(44, 6)
        業務_cb.Name = "業務_cb"
        業務_cb.TabIndex = 1
        業務_cb.Size = New System.Drawing.Size(60, 24)
        '
        '銷售明細_dgv
        '
        銷售明細_dgv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        銷售明細_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        銷售明細_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        銷售明細_dgv.RowHeadersWidth = 5
        銷售明細_dgv.RowTemplate.Height = 24
        銷售明細_dgv.Location = New System.Drawing.Point(6, 34)
        銷售明細_dgv.Name = "銷售明細_dgv"
        銷售明細_dgv.TabIndex = 2
        銷售明細_dgv.Size = New System.Drawing.Size(806, 440)
        '
        'Label30
        '
        Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label30.AutoSize = True
        Label30.Location = New System.Drawing.Point(6, 485)
        Label30.Name = "Label30"
        Label30.TabIndex = 3
        Label30.Text = "銷售單號"
        '
        '單號_tb
        '
        單號_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        單號_tb.ReadOnly = True
        單號_tb.Location = New System.Drawing.Point(66, 482)
        單號_tb.Name = "單號_tb"
        單號_tb.TabIndex = 4
        單號_tb.Size = New System.Drawing.Size(110, 23)
        '
        'Label31
        '
        Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(186, 485)
        Label31.Name = "Label31"
        Label31.TabIndex = 5
        Label31.Text = "倉儲狀態"
        '
        '儲態編號2_cb
        '
        儲態編號2_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        儲態編號2_cb.ReadOnly = True
        儲態編號2_cb.Location = New System.Drawing.Point(246, 482)
        儲態編號2_cb.Name = "儲態編號2_cb"
        儲態編號2_cb.TabIndex = 6
        儲態編號2_cb.Size = New System.Drawing.Size(110, 23)
        '
        'Label32
        '
        Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label32.AutoSize = True
        Label32.Location = New System.Drawing.Point(366, 485)
        Label32.Name = "Label32"
        Label32.TabIndex = 7
        Label32.Text = "倉名"
        '
        '倉庫編號2_tb
        '
        倉庫編號2_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        倉庫編號2_tb.ReadOnly = True
        倉庫編號2_tb.Location = New System.Drawing.Point(402, 482)
        倉庫編號2_tb.Name = "倉庫編號2_tb"
        倉庫編號2_tb.TabIndex = 8
        倉庫編號2_tb.Size = New System.Drawing.Size(130, 23)
        '
        'Label33
        '
        Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label33.AutoSize = True
        Label33.Location = New System.Drawing.Point(542, 485)
        Label33.Name = "Label33"
        Label33.TabIndex = 9
        Label33.Text = "訂製"
        '
        '訂製編碼2_cb
        '
        訂製編碼2_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        訂製編碼2_cb.ReadOnly = True
        訂製編碼2_cb.Location = New System.Drawing.Point(578, 482)
        訂製編碼2_cb.Name = "訂製編碼2_cb"
        訂製編碼2_cb.TabIndex = 10
        訂製編碼2_cb.Size = New System.Drawing.Size(130, 23)
        '
        'Label34
        '
        Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label34.AutoSize = True
        Label34.Location = New System.Drawing.Point(6, 515)
        Label34.Name = "Label34"
        Label34.TabIndex = 11
        Label34.Text = "採購數量"
        '
        '採購數量1_nud
        '
        採購數量1_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購數量1_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        採購數量1_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        採購數量1_nud.Location = New System.Drawing.Point(66, 512)
        採購數量1_nud.Name = "採購數量1_nud"
        採購數量1_nud.TabIndex = 12
        採購數量1_nud.Size = New System.Drawing.Size(110, 23)
        '
        'Label35
        '
        Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label35.AutoSize = True
        Label35.Location = New System.Drawing.Point(186, 515)
        Label35.Name = "Label35"
        Label35.TabIndex = 13
        Label35.Text = "採購單價"
        '
        '採購單價1_nud
        '
        採購單價1_nud.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購單價1_nud.DecimalPlaces = 2
        採購單價1_nud.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        採購單價1_nud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        採購單價1_nud.Location = New System.Drawing.Point(246, 512)
        採購單價1_nud.Name = "採購單價1_nud"
        採購單價1_nud.TabIndex = 14
        採購單價1_nud.Size = New System.Drawing.Size(110, 23)
        '
        'Label16
        '
        Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(366, 515)
        Label16.Name = "Label16"
        Label16.TabIndex = 15
        Label16.Text = "備註"
        '
        '備註1_tb
        '
        備註1_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        備註1_tb.Location = New System.Drawing.Point(402, 512)
        備註1_tb.Name = "備註1_tb"
        備註1_tb.TabIndex = 16
        備註1_tb.Size = New System.Drawing.Size(306, 23)
        '
        'Label25
        '
        Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(6, 545)
        Label25.Name = "Label25"
        Label25.TabIndex = 17
        Label25.Text = "採購日期"
        '
        '採購日期_dtp
        '
        採購日期_dtp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        採購日期_dtp.Location = New System.Drawing.Point(66, 541)
        採購日期_dtp.Name = "採購日期_dtp"
        採購日期_dtp.TabIndex = 18
        採購日期_dtp.Size = New System.Drawing.Size(130, 23)
        '
        'Label26
        '
        Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(206, 545)
        Label26.Name = "Label26"
        Label26.TabIndex = 19
        Label26.Text = "交貨日期"
        '
        '交貨日期_dtp
        '
        交貨日期_dtp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        交貨日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        交貨日期_dtp.Location = New System.Drawing.Point(266, 541)
        交貨日期_dtp.Name = "交貨日期_dtp"
        交貨日期_dtp.TabIndex = 20
        交貨日期_dtp.Size = New System.Drawing.Size(130, 23)
        '
        '轉採購_bt
        '
        轉採購_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        轉採購_bt.UseVisualStyleBackColor = True
        轉採購_bt.Location = New System.Drawing.Point(578, 538)
        轉採購_bt.Name = "轉採購_bt"
        轉採購_bt.TabIndex = 21
        轉採購_bt.Size = New System.Drawing.Size(130, 32)
        轉採購_bt.Text = "轉採購"
        '
        '流水號_tb
        '
        流水號_tb.Visible = False
        流水號_tb.Location = New System.Drawing.Point(720, 482)
        流水號_tb.Name = "流水號_tb"
        流水號_tb.TabIndex = 22
        流水號_tb.Size = New System.Drawing.Size(40, 23)
        '
        '倉庫編號1_tb
        '
        倉庫編號1_tb.Visible = False
        倉庫編號1_tb.Location = New System.Drawing.Point(720, 512)
        倉庫編號1_tb.Name = "倉庫編號1_tb"
        倉庫編號1_tb.TabIndex = 23
        倉庫編號1_tb.Size = New System.Drawing.Size(40, 23)
        '
        '訂製編碼1_cb
        '
        訂製編碼1_cb.Visible = False
        訂製編碼1_cb.Location = New System.Drawing.Point(766, 482)
        訂製編碼1_cb.Name = "訂製編碼1_cb"
        訂製編碼1_cb.TabIndex = 24
        訂製編碼1_cb.Size = New System.Drawing.Size(40, 23)
        '
        '儲態編號1_cb
        '
        儲態編號1_cb.Visible = False
        儲態編號1_cb.Location = New System.Drawing.Point(766, 512)
        儲態編號1_cb.Name = "儲態編號1_cb"
        儲態編號1_cb.TabIndex = 25
        儲態編號1_cb.Size = New System.Drawing.Size(40, 23)
        '
        '存檔_bt
        '
        存檔_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        存檔_bt.UseVisualStyleBackColor = True
        存檔_bt.Location = New System.Drawing.Point(570, 728)
        存檔_bt.Name = "存檔_bt"
        存檔_bt.TabIndex = 28
        存檔_bt.Size = New System.Drawing.Size(90, 30)
        存檔_bt.Text = "存檔"
        '
        '刪除單據上點選的資料_bt
        '
        刪除單據上點選的資料_bt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        刪除單據上點選的資料_bt.UseVisualStyleBackColor = True
        刪除單據上點選的資料_bt.Location = New System.Drawing.Point(666, 728)
        刪除單據上點選的資料_bt.Name = "刪除單據上點選的資料_bt"
        刪除單據上點選的資料_bt.TabIndex = 29
        刪除單據上點選的資料_bt.Size = New System.Drawing.Size(150, 30)
        刪除單據上點選的資料_bt.Text = "刪除點選的資料"
        '
        'Label9
        '
        Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(826, 735)
        Label9.Name = "Label9"
        Label9.TabIndex = 30
        Label9.Text = "資料筆數"
        '
        '資料筆數1_tb
        '
        資料筆數1_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        資料筆數1_tb.ReadOnly = True
        資料筆數1_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        資料筆數1_tb.Location = New System.Drawing.Point(886, 731)
        資料筆數1_tb.Name = "資料筆數1_tb"
        資料筆數1_tb.TabIndex = 31
        資料筆數1_tb.Size = New System.Drawing.Size(60, 23)
        '
        'Label20
        '
        Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label20.AutoSize = True
        Label20.Location = New System.Drawing.Point(570, 770)
        Label20.Name = "Label20"
        Label20.TabIndex = 32
        Label20.Text = "採購總額"
        '
        '採購金額_tb
        '
        採購金額_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購金額_tb.ReadOnly = True
        採購金額_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        採購金額_tb.Location = New System.Drawing.Point(630, 766)
        採購金額_tb.Name = "採購金額_tb"
        採購金額_tb.TabIndex = 33
        採購金額_tb.Size = New System.Drawing.Size(110, 23)
        '
        'Label19
        '
        Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(750, 770)
        Label19.Name = "Label19"
        Label19.TabIndex = 34
        Label19.Text = "供應商 / 小計"
        '
        '供應商_tb
        '
        供應商_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        供應商_tb.ReadOnly = True
        供應商_tb.Location = New System.Drawing.Point(836, 766)
        供應商_tb.Name = "供應商_tb"
        供應商_tb.TabIndex = 35
        供應商_tb.Size = New System.Drawing.Size(110, 23)
        '
        '採購金額1_tb
        '
        採購金額1_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        採購金額1_tb.ReadOnly = True
        採購金額1_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        採購金額1_tb.Location = New System.Drawing.Point(952, 766)
        採購金額1_tb.Name = "採購金額1_tb"
        採購金額1_tb.TabIndex = 36
        採購金額1_tb.Size = New System.Drawing.Size(100, 23)
        '
        'Label10
        '
        Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(570, 802)
        Label10.Name = "Label10"
        Label10.TabIndex = 37
        Label10.Text = "點選項次 / 申請人"
        '
        '項次_tb
        '
        項次_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        項次_tb.ReadOnly = True
        項次_tb.Location = New System.Drawing.Point(680, 798)
        項次_tb.Name = "項次_tb"
        項次_tb.TabIndex = 38
        項次_tb.Size = New System.Drawing.Size(110, 23)
        '
        '申請人_tb
        '
        申請人_tb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        申請人_tb.ReadOnly = True
        申請人_tb.Location = New System.Drawing.Point(796, 798)
        申請人_tb.Name = "申請人_tb"
        申請人_tb.TabIndex = 39
        申請人_tb.Size = New System.Drawing.Size(110, 23)
        '
        '日期1_dtp
        '
        日期1_dtp.CustomFormat = "yyyy/MM/dd"
        日期1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期1_dtp.Visible = False
        日期1_dtp.Location = New System.Drawing.Point(990, 798)
        日期1_dtp.Name = "日期1_dtp"
        日期1_dtp.TabIndex = 40
        日期1_dtp.Size = New System.Drawing.Size(50, 23)
        '
        '日期2_dtp
        '
        日期2_dtp.CustomFormat = "yyyy/MM/dd"
        日期2_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        日期2_dtp.Visible = False
        日期2_dtp.Location = New System.Drawing.Point(1046, 798)
        日期2_dtp.Name = "日期2_dtp"
        日期2_dtp.TabIndex = 41
        日期2_dtp.Size = New System.Drawing.Size(50, 23)
        '
        '物料圖1_pb
        '
        物料圖1_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        物料圖1_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        物料圖1_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        物料圖1_pb.TabStop = False
        物料圖1_pb.Location = New System.Drawing.Point(1116, 726)
        物料圖1_pb.Name = "物料圖1_pb"
        物料圖1_pb.TabIndex = 42
        物料圖1_pb.Size = New System.Drawing.Size(280, 120)
        '
        'ContextMenuStrip1
        '
        ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {重新整理_tsm, ToolStripSeparator1, 開立庫存調整單_tsm, 選定內容加入庫存調整申請單_tsm, 存檔_tsm, ToolStripSeparator9, 刪除庫存調整單據上點選的資料_tsm, 刪除庫存調整單據_tsm})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New System.Drawing.Size(245, 148)
        '
        '重新整理_tsm
        '
        重新整理_tsm.Name = "重新整理_tsm"
        重新整理_tsm.Size = New System.Drawing.Size(244, 22)
        重新整理_tsm.Text = "重新整理"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(241, 6)
        '
        '開立庫存調整單_tsm
        '
        開立庫存調整單_tsm.Name = "開立庫存調整單_tsm"
        開立庫存調整單_tsm.Size = New System.Drawing.Size(244, 22)
        開立庫存調整單_tsm.Text = "開立庫存調整單"
        '
        '選定內容加入庫存調整申請單_tsm
        '
        選定內容加入庫存調整申請單_tsm.Name = "選定內容加入庫存調整申請單_tsm"
        選定內容加入庫存調整申請單_tsm.Size = New System.Drawing.Size(244, 22)
        選定內容加入庫存調整申請單_tsm.Text = "選定內容加入庫存調整申請單"
        '
        '存檔_tsm
        '
        存檔_tsm.Name = "存檔_tsm"
        存檔_tsm.Size = New System.Drawing.Size(244, 22)
        存檔_tsm.Text = "存檔"
        '
        'ToolStripSeparator9
        '
        ToolStripSeparator9.Name = "ToolStripSeparator9"
        ToolStripSeparator9.Size = New System.Drawing.Size(241, 6)
        '
        '刪除庫存調整單據上點選的資料_tsm
        '
        刪除庫存調整單據上點選的資料_tsm.Name = "刪除庫存調整單據上點選的資料_tsm"
        刪除庫存調整單據上點選的資料_tsm.Size = New System.Drawing.Size(244, 22)
        刪除庫存調整單據上點選的資料_tsm.Text = "刪除庫存調整單據上點選的資料"
        '
        '刪除庫存調整單據_tsm
        '
        刪除庫存調整單據_tsm.Name = "刪除庫存調整單據_tsm"
        刪除庫存調整單據_tsm.Size = New System.Drawing.Size(244, 22)
        刪除庫存調整單據_tsm.Text = "刪除庫存調整單據"
        '
        'SaveFileDialog1
        '
        SaveFileDialog1.Filter = "所有文件(*.jpg)|*.jpg"
        '
        '一般申請_採購單
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1400, 850)
        Me.Controls.Add(物料圖1_pb)
        Me.Controls.Add(日期2_dtp)
        Me.Controls.Add(日期1_dtp)
        Me.Controls.Add(申請人_tb)
        Me.Controls.Add(項次_tb)
        Me.Controls.Add(Label10)
        Me.Controls.Add(採購金額1_tb)
        Me.Controls.Add(供應商_tb)
        Me.Controls.Add(Label19)
        Me.Controls.Add(採購金額_tb)
        Me.Controls.Add(Label20)
        Me.Controls.Add(資料筆數1_tb)
        Me.Controls.Add(Label9)
        Me.Controls.Add(刪除單據上點選的資料_bt)
        Me.Controls.Add(存檔_bt)
        Me.Controls.Add(TabControl2)
        Me.Controls.Add(申請人與申請日期_ch)
        Me.Controls.Add(供應商資料_ch)
        Me.Controls.Add(狀態列_ch)
        Me.Controls.Add(成本與總額_ch)
        Me.Controls.Add(銷售單號_ch)
        Me.Controls.Add(Label27)
        Me.Controls.Add(字體_NUD)
        Me.Controls.Add(字體大小調整_lb)
        Me.Controls.Add(大間距_ch)
        Me.Controls.Add(中間距_ch)
        Me.Controls.Add(小間距_ch)
        Me.Controls.Add(Label17)
        Me.Controls.Add(已核准_ch)
        Me.Controls.Add(未核准_ch)
        Me.Controls.Add(業務1_cb)
        Me.Controls.Add(Label18)
        Me.Controls.Add(清空1_bt)
        Me.Controls.Add(查詢1_tb)
        Me.Controls.Add(Label15)
        Me.Controls.Add(供應商編碼1_tb)
        Me.Controls.Add(供應商編碼1_cb)
        Me.Controls.Add(Label14)
        Me.Controls.Add(供應商1_cb)
        Me.Controls.Add(Label1)
        Me.Controls.Add(地區1_cb)
        Me.Controls.Add(Label13)
        Me.Controls.Add(TabControl1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "一般申請_採購單"
        Me.Text = "一般申請_採購單"
        CType(物料清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(區域庫存_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(採購數量_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(採購單價_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(訂製圖檔_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料圖2_pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(字體_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(採購清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(銷售明細_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(採購數量1_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(採購單價1_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(物料圖1_pb, System.ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        TabControl2.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
