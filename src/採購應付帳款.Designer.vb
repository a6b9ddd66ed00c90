Partial Class 採購應付帳款
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.一般月_ch = New System.Windows.Forms.CheckBox()
        Me.會計月_ch = New System.Windows.Forms.CheckBox()
        Me.下個月_bt = New System.Windows.Forms.Button()
        Me.上個月_bt = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.供應商_dgv = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.資料筆數1_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.採購清單_dgv = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.資料筆數_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.大間距_ch = New System.Windows.Forms.CheckBox()
        Me.中間距_ch = New System.Windows.Forms.CheckBox()
        Me.小間距_ch = New System.Windows.Forms.CheckBox()
        Me.採購金額1_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.供應商_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.當月貨款_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.日期2_dtp = New System.Windows.Forms.DateTimePicker()
        Me.日期1_dtp = New System.Windows.Forms.DateTimePicker()
        Me.物料圖1_pb = New System.Windows.Forms.PictureBox()
        Me.採購明細_bt = New System.Windows.Forms.Button()
        Me.應負帳款_bt = New System.Windows.Forms.Button()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.DTP2 = New System.Windows.Forms.DateTimePicker()
        Me.開啟供應商資料表_bt = New System.Windows.Forms.Button()
        Me.重新讀取_bt = New System.Windows.Forms.Button()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.個人實付_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.公司實付_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.實付金額_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.其他扣款_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.廣告費_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.稅金_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.合計_dgv = New System.Windows.Forms.DataGridView()
        Me.匯出Excel_bt = New System.Windows.Forms.Button()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.應負帳款退回_bt = New System.Windows.Forms.Button()
        Me.資料流水號_tb = New System.Windows.Forms.TextBox()
        Me.提示_lb = New System.Windows.Forms.Label()
        Me.開單_bt = New System.Windows.Forms.Button()
        Me.轉財務系統_bt = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.主會科_cb = New System.Windows.Forms.ComboBox()
        Me.主會科編號_cb = New System.Windows.Forms.ComboBox()
        Me.副會科_cb = New System.Windows.Forms.ComboBox()
        Me.副會科編號_cb = New System.Windows.Forms.ComboBox()
        Me.幣別_cb = New System.Windows.Forms.ComboBox()
        Me.子會科編號_cb = New System.Windows.Forms.ComboBox()
        Me.營運成本收支單號_tb = New System.Windows.Forms.TextBox()
        Me.申請人_tb = New System.Windows.Forms.TextBox()
        Me.日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.日期3_dtp = New System.Windows.Forms.DateTimePicker()
        Me.日期5_dtp = New System.Windows.Forms.DateTimePicker()
        Me.供應商1_dgv = New System.Windows.Forms.DataGridView()
        Me.子會科_cb = New System.Windows.Forms.ComboBox()
        Me.備註_ch = New System.Windows.Forms.CheckBox()
        Me.申請與採購日期_ch = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.明細表存檔_bt = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.指定_bt = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.外埔報表_dgv = New System.Windows.Forms.DataGridView()
        Me.補充備註_bt = New System.Windows.Forms.Button()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.明細表存檔_bt = New System.Windows.Forms.Button()
        Me.指定_bt = New System.Windows.Forms.Button()
        Me.備註_ch = New System.Windows.Forms.CheckBox()
        Me.申請與採購日期_ch = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        '中間日期_dtp
        '
        Me.中間日期_dtp.Location = New System.Drawing.Point(8, 8)
        Me.中間日期_dtp.Name = "中間日期_dtp"
        Me.中間日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.中間日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.中間日期_dtp)
        '
        '一般月_ch
        '
        Me.一般月_ch.Location = New System.Drawing.Point(164, 8)
        Me.一般月_ch.Name = "一般月_ch"
        Me.一般月_ch.Size = New System.Drawing.Size(150, 22)
        Me.一般月_ch.Text = "一般月"
        Me.Controls.Add(Me.一般月_ch)
        '
        '會計月_ch
        '
        Me.會計月_ch.Location = New System.Drawing.Point(320, 8)
        Me.會計月_ch.Name = "會計月_ch"
        Me.會計月_ch.Size = New System.Drawing.Size(150, 22)
        Me.會計月_ch.Text = "會計月"
        Me.Controls.Add(Me.會計月_ch)
        '
        '下個月_bt
        '
        Me.下個月_bt.Location = New System.Drawing.Point(476, 8)
        Me.下個月_bt.Name = "下個月_bt"
        Me.下個月_bt.Size = New System.Drawing.Size(150, 22)
        Me.下個月_bt.Text = "下個月"
        Me.Controls.Add(Me.下個月_bt)
        '
        '上個月_bt
        '
        Me.上個月_bt.Location = New System.Drawing.Point(632, 8)
        Me.上個月_bt.Name = "上個月_bt"
        Me.上個月_bt.Size = New System.Drawing.Size(150, 22)
        Me.上個月_bt.Text = "上個月"
        Me.Controls.Add(Me.上個月_bt)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(788, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Text = "Label4"
        Me.Controls.Add(Me.Label4)
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.Location = New System.Drawing.Point(944, 8)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.結束日期_dtp)
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.Location = New System.Drawing.Point(1100, 8)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.開始日期_dtp)
        '
        '供應商_dgv
        '
        Me.供應商_dgv.Location = New System.Drawing.Point(8, 36)
        Me.供應商_dgv.Name = "供應商_dgv"
        Me.供應商_dgv.Size = New System.Drawing.Size(400, 200)
        Me.供應商_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.供應商_dgv)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(414, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Label9.Text = "Label9"
        Me.Controls.Add(Me.Label9)
        '
        '資料筆數1_tb
        '
        Me.資料筆數1_tb.Location = New System.Drawing.Point(570, 36)
        Me.資料筆數1_tb.Name = "資料筆數1_tb"
        Me.資料筆數1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.資料筆數1_tb)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(726, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 22)
        Me.Label10.Text = "Label10"
        Me.Controls.Add(Me.Label10)
        '
        '採購清單_dgv
        '
        Me.採購清單_dgv.Location = New System.Drawing.Point(8, 242)
        Me.採購清單_dgv.Name = "採購清單_dgv"
        Me.採購清單_dgv.Size = New System.Drawing.Size(400, 200)
        Me.採購清單_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.採購清單_dgv)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(414, 242)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Text = "Label1"
        Me.Controls.Add(Me.Label1)
        '
        '資料筆數_tb
        '
        Me.資料筆數_tb.Location = New System.Drawing.Point(570, 242)
        Me.資料筆數_tb.Name = "資料筆數_tb"
        Me.資料筆數_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.資料筆數_tb)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(726, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Text = "Label2"
        Me.Controls.Add(Me.Label2)
        '
        '大間距_ch
        '
        Me.大間距_ch.Location = New System.Drawing.Point(882, 242)
        Me.大間距_ch.Name = "大間距_ch"
        Me.大間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.大間距_ch.Text = "大間距"
        Me.Controls.Add(Me.大間距_ch)
        '
        '中間距_ch
        '
        Me.中間距_ch.Location = New System.Drawing.Point(1038, 242)
        Me.中間距_ch.Name = "中間距_ch"
        Me.中間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.中間距_ch.Text = "中間距"
        Me.Controls.Add(Me.中間距_ch)
        '
        '小間距_ch
        '
        Me.小間距_ch.Location = New System.Drawing.Point(8, 448)
        Me.小間距_ch.Name = "小間距_ch"
        Me.小間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.小間距_ch.Text = "小間距"
        Me.Controls.Add(Me.小間距_ch)
        '
        '採購金額1_tb
        '
        Me.採購金額1_tb.Location = New System.Drawing.Point(164, 448)
        Me.採購金額1_tb.Name = "採購金額1_tb"
        Me.採購金額1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.採購金額1_tb)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(320, 448)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Label6.Text = "Label6"
        Me.Controls.Add(Me.Label6)
        '
        '供應商_tb
        '
        Me.供應商_tb.Location = New System.Drawing.Point(476, 448)
        Me.供應商_tb.Name = "供應商_tb"
        Me.供應商_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.供應商_tb)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(632, 448)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Text = "Label3"
        Me.Controls.Add(Me.Label3)
        '
        '當月貨款_tb
        '
        Me.當月貨款_tb.Location = New System.Drawing.Point(788, 448)
        Me.當月貨款_tb.Name = "當月貨款_tb"
        Me.當月貨款_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.當月貨款_tb)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(944, 448)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 22)
        Me.Label16.Text = "Label16"
        Me.Controls.Add(Me.Label16)
        '
        '日期2_dtp
        '
        Me.日期2_dtp.Location = New System.Drawing.Point(1100, 448)
        Me.日期2_dtp.Name = "日期2_dtp"
        Me.日期2_dtp.Size = New System.Drawing.Size(150, 22)
        Me.日期2_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.日期2_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.日期2_dtp)
        '
        '日期1_dtp
        '
        Me.日期1_dtp.Location = New System.Drawing.Point(8, 476)
        Me.日期1_dtp.Name = "日期1_dtp"
        Me.日期1_dtp.Size = New System.Drawing.Size(150, 22)
        Me.日期1_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.日期1_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.日期1_dtp)
        '
        '物料圖1_pb
        '
        Me.物料圖1_pb.Location = New System.Drawing.Point(164, 476)
        Me.物料圖1_pb.Name = "物料圖1_pb"
        Me.物料圖1_pb.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.物料圖1_pb)
        '
        '採購明細_bt
        '
        Me.採購明細_bt.Location = New System.Drawing.Point(290, 476)
        Me.採購明細_bt.Name = "採購明細_bt"
        Me.採購明細_bt.Size = New System.Drawing.Size(150, 22)
        Me.採購明細_bt.Text = "採購明細"
        Me.Controls.Add(Me.採購明細_bt)
        '
        '應負帳款_bt
        '
        Me.應負帳款_bt.Location = New System.Drawing.Point(446, 476)
        Me.應負帳款_bt.Name = "應負帳款_bt"
        Me.應負帳款_bt.Size = New System.Drawing.Size(150, 22)
        Me.應負帳款_bt.Text = "應負帳款"
        Me.Controls.Add(Me.應負帳款_bt)
        '
        'DTP1
        '
        Me.DTP1.Location = New System.Drawing.Point(602, 476)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(150, 22)
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.DTP1)
        '
        'DTP2
        '
        Me.DTP2.Location = New System.Drawing.Point(758, 476)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(150, 22)
        Me.DTP2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP2.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.DTP2)
        '
        '開啟供應商資料表_bt
        '
        Me.開啟供應商資料表_bt.Location = New System.Drawing.Point(914, 476)
        Me.開啟供應商資料表_bt.Name = "開啟供應商資料表_bt"
        Me.開啟供應商資料表_bt.Size = New System.Drawing.Size(150, 22)
        Me.開啟供應商資料表_bt.Text = "開啟供應商資料表"
        Me.Controls.Add(Me.開啟供應商資料表_bt)
        '
        '重新讀取_bt
        '
        Me.重新讀取_bt.Location = New System.Drawing.Point(1070, 476)
        Me.重新讀取_bt.Name = "重新讀取_bt"
        Me.重新讀取_bt.Size = New System.Drawing.Size(150, 22)
        Me.重新讀取_bt.Text = "重新讀取"
        Me.Controls.Add(Me.重新讀取_bt)
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(8, 602)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(150, 22)
        Me.存檔_bt.Text = "存檔"
        Me.Controls.Add(Me.存檔_bt)
        '
        '個人實付_tb
        '
        Me.個人實付_tb.Location = New System.Drawing.Point(164, 602)
        Me.個人實付_tb.Name = "個人實付_tb"
        Me.個人實付_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.個人實付_tb)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(320, 602)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Text = "Label5"
        Me.Controls.Add(Me.Label5)
        '
        '公司實付_tb
        '
        Me.公司實付_tb.Location = New System.Drawing.Point(476, 602)
        Me.公司實付_tb.Name = "公司實付_tb"
        Me.公司實付_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.公司實付_tb)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(632, 602)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 22)
        Me.Label7.Text = "Label7"
        Me.Controls.Add(Me.Label7)
        '
        '實付金額_tb
        '
        Me.實付金額_tb.Location = New System.Drawing.Point(788, 602)
        Me.實付金額_tb.Name = "實付金額_tb"
        Me.實付金額_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.實付金額_tb)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(944, 602)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label8.Text = "Label8"
        Me.Controls.Add(Me.Label8)
        '
        '其他扣款_tb
        '
        Me.其他扣款_tb.Location = New System.Drawing.Point(1100, 602)
        Me.其他扣款_tb.Name = "其他扣款_tb"
        Me.其他扣款_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.其他扣款_tb)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 630)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 22)
        Me.Label11.Text = "Label11"
        Me.Controls.Add(Me.Label11)
        '
        '廣告費_tb
        '
        Me.廣告費_tb.Location = New System.Drawing.Point(164, 630)
        Me.廣告費_tb.Name = "廣告費_tb"
        Me.廣告費_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.廣告費_tb)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(320, 630)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 22)
        Me.Label12.Text = "Label12"
        Me.Controls.Add(Me.Label12)
        '
        '稅金_tb
        '
        Me.稅金_tb.Location = New System.Drawing.Point(476, 630)
        Me.稅金_tb.Name = "稅金_tb"
        Me.稅金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.稅金_tb)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(632, 630)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 22)
        Me.Label13.Text = "Label13"
        Me.Controls.Add(Me.Label13)
        '
        '合計_dgv
        '
        Me.合計_dgv.Location = New System.Drawing.Point(788, 630)
        Me.合計_dgv.Name = "合計_dgv"
        Me.合計_dgv.Size = New System.Drawing.Size(400, 200)
        Me.合計_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.合計_dgv)
        '
        '匯出Excel_bt
        '
        Me.匯出Excel_bt.Location = New System.Drawing.Point(8, 836)
        Me.匯出Excel_bt.Name = "匯出Excel_bt"
        Me.匯出Excel_bt.Size = New System.Drawing.Size(150, 22)
        Me.匯出Excel_bt.Text = "匯出Excel"
        Me.Controls.Add(Me.匯出Excel_bt)
        '
        '字體_NUD
        '
        Me.字體_NUD.Location = New System.Drawing.Point(164, 836)
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(150, 22)
        Me.字體_NUD.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.字體_NUD)
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.Location = New System.Drawing.Point(320, 836)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(150, 22)
        Me.字體大小調整_lb.Text = "字體大小調整"
        Me.Controls.Add(Me.字體大小調整_lb)
        '
        '應負帳款退回_bt
        '
        Me.應負帳款退回_bt.Location = New System.Drawing.Point(476, 836)
        Me.應負帳款退回_bt.Name = "應負帳款退回_bt"
        Me.應負帳款退回_bt.Size = New System.Drawing.Size(150, 22)
        Me.應負帳款退回_bt.Text = "應負帳款退回"
        Me.Controls.Add(Me.應負帳款退回_bt)
        '
        '資料流水號_tb
        '
        Me.資料流水號_tb.Location = New System.Drawing.Point(632, 836)
        Me.資料流水號_tb.Name = "資料流水號_tb"
        Me.資料流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.資料流水號_tb)
        '
        '提示_lb
        '
        Me.提示_lb.Location = New System.Drawing.Point(788, 836)
        Me.提示_lb.Name = "提示_lb"
        Me.提示_lb.Size = New System.Drawing.Size(150, 22)
        Me.提示_lb.Text = "提示"
        Me.Controls.Add(Me.提示_lb)
        '
        '開單_bt
        '
        Me.開單_bt.Location = New System.Drawing.Point(944, 836)
        Me.開單_bt.Name = "開單_bt"
        Me.開單_bt.Size = New System.Drawing.Size(150, 22)
        Me.開單_bt.Text = "開單"
        Me.Controls.Add(Me.開單_bt)
        '
        '轉財務系統_bt
        '
        Me.轉財務系統_bt.Location = New System.Drawing.Point(1100, 836)
        Me.轉財務系統_bt.Name = "轉財務系統_bt"
        Me.轉財務系統_bt.Size = New System.Drawing.Size(150, 22)
        Me.轉財務系統_bt.Text = "轉財務系統"
        Me.Controls.Add(Me.轉財務系統_bt)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 864)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 22)
        Me.Label14.Text = "Label14"
        Me.Controls.Add(Me.Label14)
        '
        '主會科_cb
        '
        Me.主會科_cb.Location = New System.Drawing.Point(164, 864)
        Me.主會科_cb.Name = "主會科_cb"
        Me.主會科_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.主會科_cb)
        '
        '主會科編號_cb
        '
        Me.主會科編號_cb.Location = New System.Drawing.Point(320, 864)
        Me.主會科編號_cb.Name = "主會科編號_cb"
        Me.主會科編號_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.主會科編號_cb)
        '
        '副會科_cb
        '
        Me.副會科_cb.Location = New System.Drawing.Point(476, 864)
        Me.副會科_cb.Name = "副會科_cb"
        Me.副會科_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.副會科_cb)
        '
        '副會科編號_cb
        '
        Me.副會科編號_cb.Location = New System.Drawing.Point(632, 864)
        Me.副會科編號_cb.Name = "副會科編號_cb"
        Me.副會科編號_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.副會科編號_cb)
        '
        '幣別_cb
        '
        Me.幣別_cb.Location = New System.Drawing.Point(788, 864)
        Me.幣別_cb.Name = "幣別_cb"
        Me.幣別_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.幣別_cb)
        '
        '子會科編號_cb
        '
        Me.子會科編號_cb.Location = New System.Drawing.Point(944, 864)
        Me.子會科編號_cb.Name = "子會科編號_cb"
        Me.子會科編號_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.子會科編號_cb)
        '
        '營運成本收支單號_tb
        '
        Me.營運成本收支單號_tb.Location = New System.Drawing.Point(1100, 864)
        Me.營運成本收支單號_tb.Name = "營運成本收支單號_tb"
        Me.營運成本收支單號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.營運成本收支單號_tb)
        '
        '申請人_tb
        '
        Me.申請人_tb.Location = New System.Drawing.Point(8, 892)
        Me.申請人_tb.Name = "申請人_tb"
        Me.申請人_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.申請人_tb)
        '
        '日期_dtp
        '
        Me.日期_dtp.Location = New System.Drawing.Point(164, 892)
        Me.日期_dtp.Name = "日期_dtp"
        Me.日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.日期_dtp)
        '
        '日期3_dtp
        '
        Me.日期3_dtp.Location = New System.Drawing.Point(320, 892)
        Me.日期3_dtp.Name = "日期3_dtp"
        Me.日期3_dtp.Size = New System.Drawing.Size(150, 22)
        Me.日期3_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.日期3_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.日期3_dtp)
        '
        '日期5_dtp
        '
        Me.日期5_dtp.Location = New System.Drawing.Point(476, 892)
        Me.日期5_dtp.Name = "日期5_dtp"
        Me.日期5_dtp.Size = New System.Drawing.Size(150, 22)
        Me.日期5_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.日期5_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.日期5_dtp)
        '
        '供應商1_dgv
        '
        Me.供應商1_dgv.Location = New System.Drawing.Point(632, 892)
        Me.供應商1_dgv.Name = "供應商1_dgv"
        Me.供應商1_dgv.Size = New System.Drawing.Size(400, 200)
        Me.供應商1_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.供應商1_dgv)
        '
        '子會科_cb
        '
        Me.子會科_cb.Location = New System.Drawing.Point(1038, 892)
        Me.子會科_cb.Name = "子會科_cb"
        Me.子會科_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.子會科_cb)
        '
        '備註_ch
        '
        Me.備註_ch.Location = New System.Drawing.Point(8, 1098)
        Me.備註_ch.Name = "備註_ch"
        Me.備註_ch.Size = New System.Drawing.Size(150, 22)
        Me.備註_ch.Text = "備註"
        Me.Controls.Add(Me.備註_ch)
        '
        '申請與採購日期_ch
        '
        Me.申請與採購日期_ch.Location = New System.Drawing.Point(164, 1098)
        Me.申請與採購日期_ch.Name = "申請與採購日期_ch"
        Me.申請與採購日期_ch.Size = New System.Drawing.Size(150, 22)
        Me.申請與採購日期_ch.Text = "申請與採購日期"
        Me.Controls.Add(Me.申請與採購日期_ch)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(320, 1098)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 22)
        Me.Label18.Text = "Label18"
        Me.Controls.Add(Me.Label18)
        '
        '明細表存檔_bt
        '
        Me.明細表存檔_bt.Location = New System.Drawing.Point(476, 1098)
        Me.明細表存檔_bt.Name = "明細表存檔_bt"
        Me.明細表存檔_bt.Size = New System.Drawing.Size(150, 22)
        Me.明細表存檔_bt.Text = "明細表存檔"
        Me.Controls.Add(Me.明細表存檔_bt)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(632, 1098)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 22)
        Me.Label19.Text = "Label19"
        Me.Controls.Add(Me.Label19)
        '
        '指定_bt
        '
        Me.指定_bt.Location = New System.Drawing.Point(788, 1098)
        Me.指定_bt.Name = "指定_bt"
        Me.指定_bt.Size = New System.Drawing.Size(150, 22)
        Me.指定_bt.Text = "指定"
        Me.Controls.Add(Me.指定_bt)
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(944, 1098)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.Panel1)
        '
        '外埔報表_dgv
        '
        Me.外埔報表_dgv.Location = New System.Drawing.Point(8, 1224)
        Me.外埔報表_dgv.Name = "外埔報表_dgv"
        Me.外埔報表_dgv.Size = New System.Drawing.Size(400, 200)
        Me.外埔報表_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.外埔報表_dgv)
        '
        '補充備註_bt
        '
        Me.補充備註_bt.Location = New System.Drawing.Point(414, 1224)
        Me.補充備註_bt.Name = "補充備註_bt"
        Me.補充備註_bt.Size = New System.Drawing.Size(150, 22)
        Me.補充備註_bt.Text = "補充備註"
        Me.Controls.Add(Me.補充備註_bt)
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(570, 1224)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.流水號_tb)
        '
        '明細表存檔_bt
        '
        Me.明細表存檔_bt.Location = New System.Drawing.Point(726, 1224)
        Me.明細表存檔_bt.Name = "明細表存檔_bt"
        Me.明細表存檔_bt.Size = New System.Drawing.Size(150, 22)
        Me.明細表存檔_bt.Text = "明細表存檔"
        Me.Controls.Add(Me.明細表存檔_bt)
        '
        '指定_bt
        '
        Me.指定_bt.Location = New System.Drawing.Point(882, 1224)
        Me.指定_bt.Name = "指定_bt"
        Me.指定_bt.Size = New System.Drawing.Size(150, 22)
        Me.指定_bt.Text = "指定"
        Me.Controls.Add(Me.指定_bt)
        '
        '備註_ch
        '
        Me.備註_ch.Location = New System.Drawing.Point(1038, 1224)
        Me.備註_ch.Name = "備註_ch"
        Me.備註_ch.Size = New System.Drawing.Size(150, 22)
        Me.備註_ch.Text = "備註"
        Me.Controls.Add(Me.備註_ch)
        '
        '申請與採購日期_ch
        '
        Me.申請與採購日期_ch.Location = New System.Drawing.Point(8, 1430)
        Me.申請與採購日期_ch.Name = "申請與採購日期_ch"
        Me.申請與採購日期_ch.Size = New System.Drawing.Size(150, 22)
        Me.申請與採購日期_ch.Text = "申請與採購日期"
        Me.Controls.Add(Me.申請與採購日期_ch)
        '
        '採購應付帳款
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Name = "採購應付帳款"
        Me.Text = "採購應付帳款"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
