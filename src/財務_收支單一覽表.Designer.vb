Partial Class 財務_收支單一覽表
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.會計月_ch = New System.Windows.Forms.CheckBox()
        Me.下個月_bt = New System.Windows.Forms.Button()
        Me.上個月_bt = New System.Windows.Forms.Button()
        Me.中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新讀取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.一般月_ch = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.人民幣零用金_tb = New System.Windows.Forms.TextBox()
        Me.人民幣零用金_ = New System.Windows.Forms.Label()
        Me.人民幣支票_tb = New System.Windows.Forms.TextBox()
        Me.人民幣現金餘額_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.人民幣支出_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.人民幣現金_tb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.圖片編碼_tb = New System.Windows.Forms.TextBox()
        Me.驗證碼_tb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.簽名圖_pb = New System.Windows.Forms.PictureBox()
        Me.彙總_rb = New System.Windows.Forms.RadioButton()
        Me.明細_rb = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.台幣零用金_tb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.台幣支票_tb = New System.Windows.Forms.TextBox()
        Me.台幣現金餘額_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.台幣支出_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.當月_bt = New System.Windows.Forms.Button()
        Me.當日_bt = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.台幣現金_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.支付單列印成EXCEL = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.審核日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.申請日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.審核人_tb = New System.Windows.Forms.TextBox()
        Me.申請人_tb = New System.Windows.Forms.TextBox()
        Me.收支單號_tb = New System.Windows.Forms.TextBox()
        Me.單據彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.明細_dgv = New System.Windows.Forms.DataGridView()
        Me.財務彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.非稅_ch = New System.Windows.Forms.CheckBox()
        Me.含稅_ch = New System.Windows.Forms.CheckBox()
        Me.全部_ch = New System.Windows.Forms.CheckBox()
        Me.日期彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.彙總匯率_ch = New System.Windows.Forms.CheckBox()
        Me.財務彙總_天_dgv = New System.Windows.Forms.DataGridView()
        Me.日期浮動_cb = New System.Windows.Forms.CheckBox()
        Me.日期浮動_cb = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        '會計月_ch
        '
        Me.會計月_ch.Location = New System.Drawing.Point(8, 8)
        Me.會計月_ch.Name = "會計月_ch"
        Me.會計月_ch.Size = New System.Drawing.Size(150, 22)
        Me.會計月_ch.Text = "會計月"
        Me.Controls.Add(Me.會計月_ch)
        '
        '下個月_bt
        '
        Me.下個月_bt.Location = New System.Drawing.Point(164, 8)
        Me.下個月_bt.Name = "下個月_bt"
        Me.下個月_bt.Size = New System.Drawing.Size(150, 22)
        Me.下個月_bt.Text = "下個月"
        Me.Controls.Add(Me.下個月_bt)
        '
        '上個月_bt
        '
        Me.上個月_bt.Location = New System.Drawing.Point(320, 8)
        Me.上個月_bt.Name = "上個月_bt"
        Me.上個月_bt.Size = New System.Drawing.Size(150, 22)
        Me.上個月_bt.Text = "上個月"
        Me.Controls.Add(Me.上個月_bt)
        '
        '中間日期_dtp
        '
        Me.中間日期_dtp.Location = New System.Drawing.Point(476, 8)
        Me.中間日期_dtp.Name = "中間日期_dtp"
        Me.中間日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.中間日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.中間日期_dtp)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        '重新讀取ToolStripMenuItem
        '
        Me.重新讀取ToolStripMenuItem.Name = "重新讀取ToolStripMenuItem"
        Me.重新讀取ToolStripMenuItem.Text = "重新讀取ToolStripMenuItem"
        Me.ContextMenuStrip1.Items.Add(Me.重新讀取ToolStripMenuItem)
        '
        '一般月_ch
        '
        Me.一般月_ch.Location = New System.Drawing.Point(632, 8)
        Me.一般月_ch.Name = "一般月_ch"
        Me.一般月_ch.Size = New System.Drawing.Size(150, 22)
        Me.一般月_ch.Text = "一般月"
        Me.Controls.Add(Me.一般月_ch)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(788, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Text = "Label2"
        Me.Controls.Add(Me.Label2)
        '
        '人民幣零用金_tb
        '
        Me.人民幣零用金_tb.Location = New System.Drawing.Point(944, 8)
        Me.人民幣零用金_tb.Name = "人民幣零用金_tb"
        Me.人民幣零用金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.人民幣零用金_tb)
        '
        '人民幣零用金_
        '
        Me.人民幣零用金_.Location = New System.Drawing.Point(1100, 8)
        Me.人民幣零用金_.Name = "人民幣零用金_"
        Me.人民幣零用金_.Size = New System.Drawing.Size(150, 22)
        Me.人民幣零用金_.Text = "人民幣零用金_"
        Me.Controls.Add(Me.人民幣零用金_)
        '
        '人民幣支票_tb
        '
        Me.人民幣支票_tb.Location = New System.Drawing.Point(8, 36)
        Me.人民幣支票_tb.Name = "人民幣支票_tb"
        Me.人民幣支票_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.人民幣支票_tb)
        '
        '人民幣現金餘額_tb
        '
        Me.人民幣現金餘額_tb.Location = New System.Drawing.Point(164, 36)
        Me.人民幣現金餘額_tb.Name = "人民幣現金餘額_tb"
        Me.人民幣現金餘額_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.人民幣現金餘額_tb)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(320, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 22)
        Me.Label13.Text = "Label13"
        Me.Controls.Add(Me.Label13)
        '
        '人民幣支出_tb
        '
        Me.人民幣支出_tb.Location = New System.Drawing.Point(476, 36)
        Me.人民幣支出_tb.Name = "人民幣支出_tb"
        Me.人民幣支出_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.人民幣支出_tb)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(632, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 22)
        Me.Label16.Text = "Label16"
        Me.Controls.Add(Me.Label16)
        '
        '人民幣現金_tb
        '
        Me.人民幣現金_tb.Location = New System.Drawing.Point(788, 36)
        Me.人民幣現金_tb.Name = "人民幣現金_tb"
        Me.人民幣現金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.人民幣現金_tb)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(944, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 22)
        Me.Label17.Text = "Label17"
        Me.Controls.Add(Me.Label17)
        '
        '圖片編碼_tb
        '
        Me.圖片編碼_tb.Location = New System.Drawing.Point(1100, 36)
        Me.圖片編碼_tb.Name = "圖片編碼_tb"
        Me.圖片編碼_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.圖片編碼_tb)
        '
        '驗證碼_tb
        '
        Me.驗證碼_tb.Location = New System.Drawing.Point(8, 64)
        Me.驗證碼_tb.Name = "驗證碼_tb"
        Me.驗證碼_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.驗證碼_tb)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(164, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 22)
        Me.Label20.Text = "Label20"
        Me.Controls.Add(Me.Label20)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(320, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 22)
        Me.Label19.Text = "Label19"
        Me.Controls.Add(Me.Label19)
        '
        '簽名圖_pb
        '
        Me.簽名圖_pb.Location = New System.Drawing.Point(476, 64)
        Me.簽名圖_pb.Name = "簽名圖_pb"
        Me.簽名圖_pb.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.簽名圖_pb)
        '
        '彙總_rb
        '
        Me.彙總_rb.Location = New System.Drawing.Point(602, 64)
        Me.彙總_rb.Name = "彙總_rb"
        Me.彙總_rb.Size = New System.Drawing.Size(150, 22)
        Me.彙總_rb.Text = "彙總"
        Me.Controls.Add(Me.彙總_rb)
        '
        '明細_rb
        '
        Me.明細_rb.Location = New System.Drawing.Point(758, 64)
        Me.明細_rb.Name = "明細_rb"
        Me.明細_rb.Size = New System.Drawing.Size(150, 22)
        Me.明細_rb.Text = "明細"
        Me.Controls.Add(Me.明細_rb)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(914, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 22)
        Me.Label14.Text = "Label14"
        Me.Controls.Add(Me.Label14)
        '
        '台幣零用金_tb
        '
        Me.台幣零用金_tb.Location = New System.Drawing.Point(1070, 64)
        Me.台幣零用金_tb.Name = "台幣零用金_tb"
        Me.台幣零用金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.台幣零用金_tb)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 22)
        Me.Label15.Text = "Label15"
        Me.Controls.Add(Me.Label15)
        '
        '台幣支票_tb
        '
        Me.台幣支票_tb.Location = New System.Drawing.Point(164, 190)
        Me.台幣支票_tb.Name = "台幣支票_tb"
        Me.台幣支票_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.台幣支票_tb)
        '
        '台幣現金餘額_tb
        '
        Me.台幣現金餘額_tb.Location = New System.Drawing.Point(320, 190)
        Me.台幣現金餘額_tb.Name = "台幣現金餘額_tb"
        Me.台幣現金餘額_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.台幣現金餘額_tb)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(476, 190)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Label9.Text = "Label9"
        Me.Controls.Add(Me.Label9)
        '
        '台幣支出_tb
        '
        Me.台幣支出_tb.Location = New System.Drawing.Point(632, 190)
        Me.台幣支出_tb.Name = "台幣支出_tb"
        Me.台幣支出_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.台幣支出_tb)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(788, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 22)
        Me.Label11.Text = "Label11"
        Me.Controls.Add(Me.Label11)
        '
        '當月_bt
        '
        Me.當月_bt.Location = New System.Drawing.Point(944, 190)
        Me.當月_bt.Name = "當月_bt"
        Me.當月_bt.Size = New System.Drawing.Size(150, 22)
        Me.當月_bt.Text = "當月"
        Me.Controls.Add(Me.當月_bt)
        '
        '當日_bt
        '
        Me.當日_bt.Location = New System.Drawing.Point(1100, 190)
        Me.當日_bt.Name = "當日_bt"
        Me.當日_bt.Size = New System.Drawing.Size(150, 22)
        Me.當日_bt.Text = "當日"
        Me.Controls.Add(Me.當日_bt)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 218)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Text = "Label4"
        Me.Controls.Add(Me.Label4)
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.Location = New System.Drawing.Point(164, 218)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.結束日期_dtp)
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.Location = New System.Drawing.Point(320, 218)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.開始日期_dtp)
        '
        '台幣現金_tb
        '
        Me.台幣現金_tb.Location = New System.Drawing.Point(476, 218)
        Me.台幣現金_tb.Name = "台幣現金_tb"
        Me.台幣現金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.台幣現金_tb)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(632, 218)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 22)
        Me.Label10.Text = "Label10"
        Me.Controls.Add(Me.Label10)
        '
        '支付單列印成EXCEL
        '
        Me.支付單列印成EXCEL.Location = New System.Drawing.Point(788, 218)
        Me.支付單列印成EXCEL.Name = "支付單列印成EXCEL"
        Me.支付單列印成EXCEL.Size = New System.Drawing.Size(150, 22)
        Me.支付單列印成EXCEL.Text = "支付單列印成EXCEL"
        Me.Controls.Add(Me.支付單列印成EXCEL)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(944, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label8.Text = "Label8"
        Me.Controls.Add(Me.Label8)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(1100, 218)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 22)
        Me.Label7.Text = "Label7"
        Me.Controls.Add(Me.Label7)
        '
        '審核日期_dtp
        '
        Me.審核日期_dtp.Location = New System.Drawing.Point(8, 246)
        Me.審核日期_dtp.Name = "審核日期_dtp"
        Me.審核日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.審核日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.審核日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.審核日期_dtp)
        '
        '申請日期_dtp
        '
        Me.申請日期_dtp.Location = New System.Drawing.Point(164, 246)
        Me.申請日期_dtp.Name = "申請日期_dtp"
        Me.申請日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.申請日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.申請日期_dtp)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(320, 246)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Text = "Label5"
        Me.Controls.Add(Me.Label5)
        '
        '審核人_tb
        '
        Me.審核人_tb.Location = New System.Drawing.Point(476, 246)
        Me.審核人_tb.Name = "審核人_tb"
        Me.審核人_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.審核人_tb)
        '
        '申請人_tb
        '
        Me.申請人_tb.Location = New System.Drawing.Point(632, 246)
        Me.申請人_tb.Name = "申請人_tb"
        Me.申請人_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.申請人_tb)
        '
        '收支單號_tb
        '
        Me.收支單號_tb.Location = New System.Drawing.Point(788, 246)
        Me.收支單號_tb.Name = "收支單號_tb"
        Me.收支單號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.收支單號_tb)
        '
        '單據彙總_dgv
        '
        Me.單據彙總_dgv.Location = New System.Drawing.Point(8, 274)
        Me.單據彙總_dgv.Name = "單據彙總_dgv"
        Me.單據彙總_dgv.Size = New System.Drawing.Size(400, 200)
        Me.單據彙總_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.單據彙總_dgv)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(414, 274)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Text = "Label1"
        Me.Controls.Add(Me.Label1)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(570, 274)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Text = "Label3"
        Me.Controls.Add(Me.Label3)
        '
        '明細_dgv
        '
        Me.明細_dgv.Location = New System.Drawing.Point(726, 274)
        Me.明細_dgv.Name = "明細_dgv"
        Me.明細_dgv.Size = New System.Drawing.Size(400, 200)
        Me.明細_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.明細_dgv)
        '
        '財務彙總_dgv
        '
        Me.財務彙總_dgv.Location = New System.Drawing.Point(8, 480)
        Me.財務彙總_dgv.Name = "財務彙總_dgv"
        Me.財務彙總_dgv.Size = New System.Drawing.Size(400, 200)
        Me.財務彙總_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.財務彙總_dgv)
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.Location = New System.Drawing.Point(414, 480)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(150, 22)
        Me.字體大小調整_lb.Text = "字體大小調整"
        Me.Controls.Add(Me.字體大小調整_lb)
        '
        '字體_NUD
        '
        Me.字體_NUD.Location = New System.Drawing.Point(570, 480)
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(150, 22)
        Me.字體_NUD.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.字體_NUD)
        '
        '非稅_ch
        '
        Me.非稅_ch.Location = New System.Drawing.Point(726, 480)
        Me.非稅_ch.Name = "非稅_ch"
        Me.非稅_ch.Size = New System.Drawing.Size(150, 22)
        Me.非稅_ch.Text = "非稅"
        Me.Controls.Add(Me.非稅_ch)
        '
        '含稅_ch
        '
        Me.含稅_ch.Location = New System.Drawing.Point(882, 480)
        Me.含稅_ch.Name = "含稅_ch"
        Me.含稅_ch.Size = New System.Drawing.Size(150, 22)
        Me.含稅_ch.Text = "含稅"
        Me.Controls.Add(Me.含稅_ch)
        '
        '全部_ch
        '
        Me.全部_ch.Location = New System.Drawing.Point(1038, 480)
        Me.全部_ch.Name = "全部_ch"
        Me.全部_ch.Size = New System.Drawing.Size(150, 22)
        Me.全部_ch.Text = "全部"
        Me.Controls.Add(Me.全部_ch)
        '
        '日期彙總_dgv
        '
        Me.日期彙總_dgv.Location = New System.Drawing.Point(8, 686)
        Me.日期彙總_dgv.Name = "日期彙總_dgv"
        Me.日期彙總_dgv.Size = New System.Drawing.Size(400, 200)
        Me.日期彙總_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.日期彙總_dgv)
        '
        '彙總匯率_ch
        '
        Me.彙總匯率_ch.Location = New System.Drawing.Point(414, 686)
        Me.彙總匯率_ch.Name = "彙總匯率_ch"
        Me.彙總匯率_ch.Size = New System.Drawing.Size(150, 22)
        Me.彙總匯率_ch.Text = "彙總匯率"
        Me.Controls.Add(Me.彙總匯率_ch)
        '
        '財務彙總_天_dgv
        '
        Me.財務彙總_天_dgv.Location = New System.Drawing.Point(570, 686)
        Me.財務彙總_天_dgv.Name = "財務彙總_天_dgv"
        Me.財務彙總_天_dgv.Size = New System.Drawing.Size(400, 200)
        Me.財務彙總_天_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.財務彙總_天_dgv)
        '
        '日期浮動_cb
        '
        Me.日期浮動_cb.Location = New System.Drawing.Point(976, 686)
        Me.日期浮動_cb.Name = "日期浮動_cb"
        Me.日期浮動_cb.Size = New System.Drawing.Size(150, 22)
        Me.日期浮動_cb.Text = "日期浮動_cb"
        Me.Controls.Add(Me.日期浮動_cb)
        '
        '日期浮動_cb
        '
        Me.日期浮動_cb.Location = New System.Drawing.Point(8, 892)
        Me.日期浮動_cb.Name = "日期浮動_cb"
        Me.日期浮動_cb.Size = New System.Drawing.Size(150, 22)
        Me.日期浮動_cb.Text = "日期浮動_cb"
        Me.Controls.Add(Me.日期浮動_cb)
        '
        '財務_收支單一覽表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Name = "財務_收支單一覽表"
        Me.Text = "財務_收支單一覽表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
