Partial Class 銷售單申請
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.銷售單據_dgv = New System.Windows.Forms.DataGridView()
        Me.未審核_lb = New System.Windows.Forms.Label()
        Me.開立庫存調整單_bt = New System.Windows.Forms.Button()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.公司_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.電話2_tb = New System.Windows.Forms.TextBox()
        Me.電話1_tb = New System.Windows.Forms.TextBox()
        Me.住址_tb = New System.Windows.Forms.TextBox()
        Me.客戶_tb = New System.Windows.Forms.TextBox()
        Me.客戶編號_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.客戶資料查詢_bt = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.開單日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.交貨日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.銷售明細_dgv = New System.Windows.Forms.DataGridView()
        Me.含稅_ch = New System.Windows.Forms.CheckBox()
        Me.物料圖1_pb = New System.Windows.Forms.PictureBox()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.刪除單據上點選的資料_bt = New System.Windows.Forms.Button()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.區域庫存_dgv = New System.Windows.Forms.DataGridView()
        Me.成本_nud = New System.Windows.Forms.NumericUpDown()
        Me.盤損數_lb = New System.Windows.Forms.Label()
        Me.可申請_tb = New System.Windows.Forms.TextBox()
        Me.最大庫存量_tb = New System.Windows.Forms.TextBox()
        Me.庫存量_tb = New System.Windows.Forms.TextBox()
        Me.訂購數量_nud = New System.Windows.Forms.NumericUpDown()
        Me.盤盈數_lb = New System.Windows.Forms.Label()
        Me.庫存量_lb = New System.Windows.Forms.Label()
        Me.最大庫存量_lb = New System.Windows.Forms.Label()
        Me.可盤損數_lb = New System.Windows.Forms.Label()
        Me.倉儲狀態_cb = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.訂製狀態_cb = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.資料筆數_tb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.選定內容加入庫存調整申請單_bt = New System.Windows.Forms.Button()
        Me.指定倉庫_cb = New System.Windows.Forms.ComboBox()
        Me.指定倉庫_lb = New System.Windows.Forms.Label()
        Me.供應商編碼_tb = New System.Windows.Forms.TextBox()
        Me.物料圖_pb = New System.Windows.Forms.PictureBox()
        Me.品名_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.料號_tb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.查詢_tb = New System.Windows.Forms.TextBox()
        Me.供應商編碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.供應商_cb = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.清空_bt = New System.Windows.Forms.Button()
        Me.地區_cb = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.物料清單_dgv = New System.Windows.Forms.DataGridView()
        Me.需要全部庫存區域清單_ch = New System.Windows.Forms.CheckBox()
        Me.儲態編號_cb = New System.Windows.Forms.ComboBox()
        Me.訂製編碼_cb = New System.Windows.Forms.ComboBox()
        Me.倉庫編號_tb = New System.Windows.Forms.TextBox()
        Me.倉庫級別_tb = New System.Windows.Forms.TextBox()
        Me.售價_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.銷售備註_dgv = New System.Windows.Forms.DataGridView()
        Me.客戶資料驗證_bt = New System.Windows.Forms.Button()
        Me.客戶資料_dgv = New System.Windows.Forms.DataGridView()
        Me.客戶流水_tb = New System.Windows.Forms.TextBox()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.調庫單號_tb = New System.Windows.Forms.TextBox()
        Me.倉儲單號_lb = New System.Windows.Forms.Label()
        Me.倉儲資料流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.銷售資料流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.銷售備註_bt = New System.Windows.Forms.Button()
        Me.項次_tb = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.項次1_tb = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.刪除備註_bt = New System.Windows.Forms.Button()
        Me.銷售備註流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.額外收支_tb = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.銷售合計_tb = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.稅金_tb = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.支出小計_tb = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.收入小計_tb = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.售價小計_tb = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.收款事項_dgv = New System.Windows.Forms.DataGridView()
        Me.刪除收款事項上點選的資料_bt = New System.Windows.Forms.Button()
        Me.新增一筆收款事項_bt = New System.Windows.Forms.Button()
        Me.項次2_tb = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.銷售收款流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.項次3_tb = New System.Windows.Forms.TextBox()
        Me.送貨地點_cb = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.最低售價_cb = New System.Windows.Forms.ComboBox()
        Me.最低運費_cb = New System.Windows.Forms.ComboBox()
        Me.司機運費_tb = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.物料成本_tb = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.預估利潤_tb = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.管銷費用_tb = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.讀取標準成本_bt = New System.Windows.Forms.Button()
        Me.Reset_bt = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.其他成本_tb = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.刷卡收款_bt = New System.Windows.Forms.Button()
        Me.刷卡總和_tb = New System.Windows.Forms.TextBox()
        Me.刷卡稅金_tb = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.刷卡傭金_tb = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.通知_lb = New System.Windows.Forms.Label()
        Me.大間距_ch = New System.Windows.Forms.CheckBox()
        Me.中間距_ch = New System.Windows.Forms.CheckBox()
        Me.小間距_ch = New System.Windows.Forms.CheckBox()
        Me.已審核資料_ch = New System.Windows.Forms.CheckBox()
        Me.刷卡可刪除_ch = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        '銷售單據_dgv
        '
        Me.銷售單據_dgv.Location = New System.Drawing.Point(8, 8)
        Me.銷售單據_dgv.Name = "銷售單據_dgv"
        Me.銷售單據_dgv.Size = New System.Drawing.Size(400, 200)
        Me.銷售單據_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.銷售單據_dgv)
        '
        '未審核_lb
        '
        Me.未審核_lb.Location = New System.Drawing.Point(414, 8)
        Me.未審核_lb.Name = "未審核_lb"
        Me.未審核_lb.Size = New System.Drawing.Size(150, 22)
        Me.未審核_lb.Text = "未審核"
        Me.Controls.Add(Me.未審核_lb)
        '
        '開立庫存調整單_bt
        '
        Me.開立庫存調整單_bt.Location = New System.Drawing.Point(570, 8)
        Me.開立庫存調整單_bt.Name = "開立庫存調整單_bt"
        Me.開立庫存調整單_bt.Size = New System.Drawing.Size(150, 22)
        Me.開立庫存調整單_bt.Text = "開立庫存調整單"
        Me.Controls.Add(Me.開立庫存調整單_bt)
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(726, 8)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.流水號_tb)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(882, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Text = "Label1"
        Me.Controls.Add(Me.Label1)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1038, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Text = "Label2"
        Me.Controls.Add(Me.Label2)
        '
        '單號_tb
        '
        Me.單號_tb.Location = New System.Drawing.Point(8, 214)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.單號_tb)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(164, 214)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 22)
        Me.Label11.Text = "Label11"
        Me.Controls.Add(Me.Label11)
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(320, 214)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.統編_tb)
        '
        '公司_tb
        '
        Me.公司_tb.Location = New System.Drawing.Point(476, 214)
        Me.公司_tb.Name = "公司_tb"
        Me.公司_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.公司_tb)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(632, 214)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 22)
        Me.Label10.Text = "Label10"
        Me.Controls.Add(Me.Label10)
        '
        '電話2_tb
        '
        Me.電話2_tb.Location = New System.Drawing.Point(788, 214)
        Me.電話2_tb.Name = "電話2_tb"
        Me.電話2_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.電話2_tb)
        '
        '電話1_tb
        '
        Me.電話1_tb.Location = New System.Drawing.Point(944, 214)
        Me.電話1_tb.Name = "電話1_tb"
        Me.電話1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.電話1_tb)
        '
        '住址_tb
        '
        Me.住址_tb.Location = New System.Drawing.Point(1100, 214)
        Me.住址_tb.Name = "住址_tb"
        Me.住址_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.住址_tb)
        '
        '客戶_tb
        '
        Me.客戶_tb.Location = New System.Drawing.Point(8, 242)
        Me.客戶_tb.Name = "客戶_tb"
        Me.客戶_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶_tb)
        '
        '客戶編號_tb
        '
        Me.客戶編號_tb.Location = New System.Drawing.Point(164, 242)
        Me.客戶編號_tb.Name = "客戶編號_tb"
        Me.客戶編號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶編號_tb)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(320, 242)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label8.Text = "Label8"
        Me.Controls.Add(Me.Label8)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(476, 242)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 22)
        Me.Label7.Text = "Label7"
        Me.Controls.Add(Me.Label7)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(632, 242)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Label6.Text = "Label6"
        Me.Controls.Add(Me.Label6)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(788, 242)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Text = "Label3"
        Me.Controls.Add(Me.Label3)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(944, 242)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Text = "Label5"
        Me.Controls.Add(Me.Label5)
        '
        '客戶資料查詢_bt
        '
        Me.客戶資料查詢_bt.Location = New System.Drawing.Point(1100, 242)
        Me.客戶資料查詢_bt.Name = "客戶資料查詢_bt"
        Me.客戶資料查詢_bt.Size = New System.Drawing.Size(150, 22)
        Me.客戶資料查詢_bt.Text = "客戶資料查詢"
        Me.Controls.Add(Me.客戶資料查詢_bt)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 270)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Text = "Label4"
        Me.Controls.Add(Me.Label4)
        '
        '開單日期_dtp
        '
        Me.開單日期_dtp.Location = New System.Drawing.Point(164, 270)
        Me.開單日期_dtp.Name = "開單日期_dtp"
        Me.開單日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.開單日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開單日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.開單日期_dtp)
        '
        '交貨日期_dtp
        '
        Me.交貨日期_dtp.Location = New System.Drawing.Point(320, 270)
        Me.交貨日期_dtp.Name = "交貨日期_dtp"
        Me.交貨日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.交貨日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.交貨日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.交貨日期_dtp)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(476, 270)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Label9.Text = "Label9"
        Me.Controls.Add(Me.Label9)
        '
        '銷售明細_dgv
        '
        Me.銷售明細_dgv.Location = New System.Drawing.Point(632, 270)
        Me.銷售明細_dgv.Name = "銷售明細_dgv"
        Me.銷售明細_dgv.Size = New System.Drawing.Size(400, 200)
        Me.銷售明細_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.銷售明細_dgv)
        '
        '含稅_ch
        '
        Me.含稅_ch.Location = New System.Drawing.Point(1038, 270)
        Me.含稅_ch.Name = "含稅_ch"
        Me.含稅_ch.Size = New System.Drawing.Size(150, 22)
        Me.含稅_ch.Text = "含稅"
        Me.Controls.Add(Me.含稅_ch)
        '
        '物料圖1_pb
        '
        Me.物料圖1_pb.Location = New System.Drawing.Point(8, 476)
        Me.物料圖1_pb.Name = "物料圖1_pb"
        Me.物料圖1_pb.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.物料圖1_pb)
        '
        '刪除_bt
        '
        Me.刪除_bt.Location = New System.Drawing.Point(134, 476)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(150, 22)
        Me.刪除_bt.Text = "刪除"
        Me.Controls.Add(Me.刪除_bt)
        '
        '刪除單據上點選的資料_bt
        '
        Me.刪除單據上點選的資料_bt.Location = New System.Drawing.Point(290, 476)
        Me.刪除單據上點選的資料_bt.Name = "刪除單據上點選的資料_bt"
        Me.刪除單據上點選的資料_bt.Size = New System.Drawing.Size(150, 22)
        Me.刪除單據上點選的資料_bt.Text = "刪除單據上點選的資料"
        Me.Controls.Add(Me.刪除單據上點選的資料_bt)
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(446, 476)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(150, 22)
        Me.存檔_bt.Text = "存檔"
        Me.Controls.Add(Me.存檔_bt)
        '
        '區域庫存_dgv
        '
        Me.區域庫存_dgv.Location = New System.Drawing.Point(602, 476)
        Me.區域庫存_dgv.Name = "區域庫存_dgv"
        Me.區域庫存_dgv.Size = New System.Drawing.Size(400, 200)
        Me.區域庫存_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.區域庫存_dgv)
        '
        '成本_nud
        '
        Me.成本_nud.Location = New System.Drawing.Point(1008, 476)
        Me.成本_nud.Name = "成本_nud"
        Me.成本_nud.Size = New System.Drawing.Size(150, 22)
        Me.成本_nud.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.成本_nud)
        '
        '盤損數_lb
        '
        Me.盤損數_lb.Location = New System.Drawing.Point(8, 682)
        Me.盤損數_lb.Name = "盤損數_lb"
        Me.盤損數_lb.Size = New System.Drawing.Size(150, 22)
        Me.盤損數_lb.Text = "盤損數"
        Me.Controls.Add(Me.盤損數_lb)
        '
        '可申請_tb
        '
        Me.可申請_tb.Location = New System.Drawing.Point(164, 682)
        Me.可申請_tb.Name = "可申請_tb"
        Me.可申請_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.可申請_tb)
        '
        '最大庫存量_tb
        '
        Me.最大庫存量_tb.Location = New System.Drawing.Point(320, 682)
        Me.最大庫存量_tb.Name = "最大庫存量_tb"
        Me.最大庫存量_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.最大庫存量_tb)
        '
        '庫存量_tb
        '
        Me.庫存量_tb.Location = New System.Drawing.Point(476, 682)
        Me.庫存量_tb.Name = "庫存量_tb"
        Me.庫存量_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.庫存量_tb)
        '
        '訂購數量_nud
        '
        Me.訂購數量_nud.Location = New System.Drawing.Point(632, 682)
        Me.訂購數量_nud.Name = "訂購數量_nud"
        Me.訂購數量_nud.Size = New System.Drawing.Size(150, 22)
        Me.訂購數量_nud.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.訂購數量_nud)
        '
        '盤盈數_lb
        '
        Me.盤盈數_lb.Location = New System.Drawing.Point(788, 682)
        Me.盤盈數_lb.Name = "盤盈數_lb"
        Me.盤盈數_lb.Size = New System.Drawing.Size(150, 22)
        Me.盤盈數_lb.Text = "盤盈數"
        Me.Controls.Add(Me.盤盈數_lb)
        '
        '庫存量_lb
        '
        Me.庫存量_lb.Location = New System.Drawing.Point(944, 682)
        Me.庫存量_lb.Name = "庫存量_lb"
        Me.庫存量_lb.Size = New System.Drawing.Size(150, 22)
        Me.庫存量_lb.Text = "庫存量"
        Me.Controls.Add(Me.庫存量_lb)
        '
        '最大庫存量_lb
        '
        Me.最大庫存量_lb.Location = New System.Drawing.Point(1100, 682)
        Me.最大庫存量_lb.Name = "最大庫存量_lb"
        Me.最大庫存量_lb.Size = New System.Drawing.Size(150, 22)
        Me.最大庫存量_lb.Text = "最大庫存量"
        Me.Controls.Add(Me.最大庫存量_lb)
        '
        '可盤損數_lb
        '
        Me.可盤損數_lb.Location = New System.Drawing.Point(8, 710)
        Me.可盤損數_lb.Name = "可盤損數_lb"
        Me.可盤損數_lb.Size = New System.Drawing.Size(150, 22)
        Me.可盤損數_lb.Text = "可盤損數"
        Me.Controls.Add(Me.可盤損數_lb)
        '
        '倉儲狀態_cb
        '
        Me.倉儲狀態_cb.Location = New System.Drawing.Point(164, 710)
        Me.倉儲狀態_cb.Name = "倉儲狀態_cb"
        Me.倉儲狀態_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉儲狀態_cb)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(320, 710)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 22)
        Me.Label12.Text = "Label12"
        Me.Controls.Add(Me.Label12)
        '
        '訂製狀態_cb
        '
        Me.訂製狀態_cb.Location = New System.Drawing.Point(476, 710)
        Me.訂製狀態_cb.Name = "訂製狀態_cb"
        Me.訂製狀態_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.訂製狀態_cb)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(632, 710)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 22)
        Me.Label13.Text = "Label13"
        Me.Controls.Add(Me.Label13)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(788, 710)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 22)
        Me.Label14.Text = "Label14"
        Me.Controls.Add(Me.Label14)
        '
        '資料筆數_tb
        '
        Me.資料筆數_tb.Location = New System.Drawing.Point(944, 710)
        Me.資料筆數_tb.Name = "資料筆數_tb"
        Me.資料筆數_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.資料筆數_tb)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(1100, 710)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 22)
        Me.Label15.Text = "Label15"
        Me.Controls.Add(Me.Label15)
        '
        '選定內容加入庫存調整申請單_bt
        '
        Me.選定內容加入庫存調整申請單_bt.Location = New System.Drawing.Point(8, 738)
        Me.選定內容加入庫存調整申請單_bt.Name = "選定內容加入庫存調整申請單_bt"
        Me.選定內容加入庫存調整申請單_bt.Size = New System.Drawing.Size(150, 22)
        Me.選定內容加入庫存調整申請單_bt.Text = "選定內容加入庫存調整申請單"
        Me.Controls.Add(Me.選定內容加入庫存調整申請單_bt)
        '
        '指定倉庫_cb
        '
        Me.指定倉庫_cb.Location = New System.Drawing.Point(164, 738)
        Me.指定倉庫_cb.Name = "指定倉庫_cb"
        Me.指定倉庫_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.指定倉庫_cb)
        '
        '指定倉庫_lb
        '
        Me.指定倉庫_lb.Location = New System.Drawing.Point(320, 738)
        Me.指定倉庫_lb.Name = "指定倉庫_lb"
        Me.指定倉庫_lb.Size = New System.Drawing.Size(150, 22)
        Me.指定倉庫_lb.Text = "指定倉庫"
        Me.Controls.Add(Me.指定倉庫_lb)
        '
        '供應商編碼_tb
        '
        Me.供應商編碼_tb.Location = New System.Drawing.Point(476, 738)
        Me.供應商編碼_tb.Name = "供應商編碼_tb"
        Me.供應商編碼_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.供應商編碼_tb)
        '
        '物料圖_pb
        '
        Me.物料圖_pb.Location = New System.Drawing.Point(632, 738)
        Me.物料圖_pb.Name = "物料圖_pb"
        Me.物料圖_pb.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.物料圖_pb)
        '
        '品名_tb
        '
        Me.品名_tb.Location = New System.Drawing.Point(758, 738)
        Me.品名_tb.Name = "品名_tb"
        Me.品名_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.品名_tb)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(914, 738)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 22)
        Me.Label16.Text = "Label16"
        Me.Controls.Add(Me.Label16)
        '
        '料號_tb
        '
        Me.料號_tb.Location = New System.Drawing.Point(1070, 738)
        Me.料號_tb.Name = "料號_tb"
        Me.料號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.料號_tb)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 864)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 22)
        Me.Label17.Text = "Label17"
        Me.Controls.Add(Me.Label17)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(164, 864)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(150, 22)
        Me.Label29.Text = "Label29"
        Me.Controls.Add(Me.Label29)
        '
        '查詢_tb
        '
        Me.查詢_tb.Location = New System.Drawing.Point(320, 864)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.查詢_tb)
        '
        '供應商編碼_cb
        '
        Me.供應商編碼_cb.Location = New System.Drawing.Point(476, 864)
        Me.供應商編碼_cb.Name = "供應商編碼_cb"
        Me.供應商編碼_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.供應商編碼_cb)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(632, 864)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 22)
        Me.Label18.Text = "Label18"
        Me.Controls.Add(Me.Label18)
        '
        '供應商_cb
        '
        Me.供應商_cb.Location = New System.Drawing.Point(788, 864)
        Me.供應商_cb.Name = "供應商_cb"
        Me.供應商_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.供應商_cb)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(944, 864)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 22)
        Me.Label19.Text = "Label19"
        Me.Controls.Add(Me.Label19)
        '
        '清空_bt
        '
        Me.清空_bt.Location = New System.Drawing.Point(1100, 864)
        Me.清空_bt.Name = "清空_bt"
        Me.清空_bt.Size = New System.Drawing.Size(150, 22)
        Me.清空_bt.Text = "清空"
        Me.Controls.Add(Me.清空_bt)
        '
        '地區_cb
        '
        Me.地區_cb.Location = New System.Drawing.Point(8, 892)
        Me.地區_cb.Name = "地區_cb"
        Me.地區_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.地區_cb)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(164, 892)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 22)
        Me.Label21.Text = "Label21"
        Me.Controls.Add(Me.Label21)
        '
        '物料清單_dgv
        '
        Me.物料清單_dgv.Location = New System.Drawing.Point(320, 892)
        Me.物料清單_dgv.Name = "物料清單_dgv"
        Me.物料清單_dgv.Size = New System.Drawing.Size(400, 200)
        Me.物料清單_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.物料清單_dgv)
        '
        '需要全部庫存區域清單_ch
        '
        Me.需要全部庫存區域清單_ch.Location = New System.Drawing.Point(726, 892)
        Me.需要全部庫存區域清單_ch.Name = "需要全部庫存區域清單_ch"
        Me.需要全部庫存區域清單_ch.Size = New System.Drawing.Size(150, 22)
        Me.需要全部庫存區域清單_ch.Text = "需要全部庫存區域清單"
        Me.Controls.Add(Me.需要全部庫存區域清單_ch)
        '
        '儲態編號_cb
        '
        Me.儲態編號_cb.Location = New System.Drawing.Point(882, 892)
        Me.儲態編號_cb.Name = "儲態編號_cb"
        Me.儲態編號_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.儲態編號_cb)
        '
        '訂製編碼_cb
        '
        Me.訂製編碼_cb.Location = New System.Drawing.Point(1038, 892)
        Me.訂製編碼_cb.Name = "訂製編碼_cb"
        Me.訂製編碼_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.訂製編碼_cb)
        '
        '倉庫編號_tb
        '
        Me.倉庫編號_tb.Location = New System.Drawing.Point(8, 1098)
        Me.倉庫編號_tb.Name = "倉庫編號_tb"
        Me.倉庫編號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉庫編號_tb)
        '
        '倉庫級別_tb
        '
        Me.倉庫級別_tb.Location = New System.Drawing.Point(164, 1098)
        Me.倉庫級別_tb.Name = "倉庫級別_tb"
        Me.倉庫級別_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉庫級別_tb)
        '
        '售價_nud
        '
        Me.售價_nud.Location = New System.Drawing.Point(320, 1098)
        Me.售價_nud.Name = "售價_nud"
        Me.售價_nud.Size = New System.Drawing.Size(150, 22)
        Me.售價_nud.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.售價_nud)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(476, 1098)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 22)
        Me.Label22.Text = "Label22"
        Me.Controls.Add(Me.Label22)
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(632, 1098)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.Panel1)
        '
        '銷售備註_dgv
        '
        Me.銷售備註_dgv.Location = New System.Drawing.Point(758, 1098)
        Me.銷售備註_dgv.Name = "銷售備註_dgv"
        Me.銷售備註_dgv.Size = New System.Drawing.Size(400, 200)
        Me.銷售備註_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.銷售備註_dgv)
        '
        '客戶資料驗證_bt
        '
        Me.客戶資料驗證_bt.Location = New System.Drawing.Point(8, 1304)
        Me.客戶資料驗證_bt.Name = "客戶資料驗證_bt"
        Me.客戶資料驗證_bt.Size = New System.Drawing.Size(150, 22)
        Me.客戶資料驗證_bt.Text = "客戶資料驗證"
        Me.Controls.Add(Me.客戶資料驗證_bt)
        '
        '客戶資料_dgv
        '
        Me.客戶資料_dgv.Location = New System.Drawing.Point(164, 1304)
        Me.客戶資料_dgv.Name = "客戶資料_dgv"
        Me.客戶資料_dgv.Size = New System.Drawing.Size(400, 200)
        Me.客戶資料_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.客戶資料_dgv)
        '
        '客戶流水_tb
        '
        Me.客戶流水_tb.Location = New System.Drawing.Point(570, 1304)
        Me.客戶流水_tb.Name = "客戶流水_tb"
        Me.客戶流水_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶流水_tb)
        '
        '業務_cb
        '
        Me.業務_cb.Location = New System.Drawing.Point(726, 1304)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.業務_cb)
        '
        '調庫單號_tb
        '
        Me.調庫單號_tb.Location = New System.Drawing.Point(882, 1304)
        Me.調庫單號_tb.Name = "調庫單號_tb"
        Me.調庫單號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.調庫單號_tb)
        '
        '倉儲單號_lb
        '
        Me.倉儲單號_lb.Location = New System.Drawing.Point(1038, 1304)
        Me.倉儲單號_lb.Name = "倉儲單號_lb"
        Me.倉儲單號_lb.Size = New System.Drawing.Size(150, 22)
        Me.倉儲單號_lb.Text = "倉儲單號"
        Me.Controls.Add(Me.倉儲單號_lb)
        '
        '倉儲資料流水號_tb
        '
        Me.倉儲資料流水號_tb.Location = New System.Drawing.Point(8, 1510)
        Me.倉儲資料流水號_tb.Name = "倉儲資料流水號_tb"
        Me.倉儲資料流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉儲資料流水號_tb)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(164, 1510)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 22)
        Me.Label24.Text = "Label24"
        Me.Controls.Add(Me.Label24)
        '
        '銷售資料流水號_tb
        '
        Me.銷售資料流水號_tb.Location = New System.Drawing.Point(320, 1510)
        Me.銷售資料流水號_tb.Name = "銷售資料流水號_tb"
        Me.銷售資料流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售資料流水號_tb)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(476, 1510)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 22)
        Me.Label23.Text = "Label23"
        Me.Controls.Add(Me.Label23)
        '
        '銷售備註_bt
        '
        Me.銷售備註_bt.Location = New System.Drawing.Point(632, 1510)
        Me.銷售備註_bt.Name = "銷售備註_bt"
        Me.銷售備註_bt.Size = New System.Drawing.Size(150, 22)
        Me.銷售備註_bt.Text = "銷售備註"
        Me.Controls.Add(Me.銷售備註_bt)
        '
        '項次_tb
        '
        Me.項次_tb.Location = New System.Drawing.Point(788, 1510)
        Me.項次_tb.Name = "項次_tb"
        Me.項次_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次_tb)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(944, 1510)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(150, 22)
        Me.Label25.Text = "Label25"
        Me.Controls.Add(Me.Label25)
        '
        '項次1_tb
        '
        Me.項次1_tb.Location = New System.Drawing.Point(1100, 1510)
        Me.項次1_tb.Name = "項次1_tb"
        Me.項次1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次1_tb)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 1538)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(150, 22)
        Me.Label26.Text = "Label26"
        Me.Controls.Add(Me.Label26)
        '
        '刪除備註_bt
        '
        Me.刪除備註_bt.Location = New System.Drawing.Point(164, 1538)
        Me.刪除備註_bt.Name = "刪除備註_bt"
        Me.刪除備註_bt.Size = New System.Drawing.Size(150, 22)
        Me.刪除備註_bt.Text = "刪除備註"
        Me.Controls.Add(Me.刪除備註_bt)
        '
        '銷售備註流水號_tb
        '
        Me.銷售備註流水號_tb.Location = New System.Drawing.Point(320, 1538)
        Me.銷售備註流水號_tb.Name = "銷售備註流水號_tb"
        Me.銷售備註流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售備註流水號_tb)
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(476, 1538)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 22)
        Me.Label27.Text = "Label27"
        Me.Controls.Add(Me.Label27)
        '
        '額外收支_tb
        '
        Me.額外收支_tb.Location = New System.Drawing.Point(632, 1538)
        Me.額外收支_tb.Name = "額外收支_tb"
        Me.額外收支_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.額外收支_tb)
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(788, 1538)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(150, 22)
        Me.Label35.Text = "Label35"
        Me.Controls.Add(Me.Label35)
        '
        '銷售合計_tb
        '
        Me.銷售合計_tb.Location = New System.Drawing.Point(944, 1538)
        Me.銷售合計_tb.Name = "銷售合計_tb"
        Me.銷售合計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售合計_tb)
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(1100, 1538)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(150, 22)
        Me.Label34.Text = "Label34"
        Me.Controls.Add(Me.Label34)
        '
        '稅金_tb
        '
        Me.稅金_tb.Location = New System.Drawing.Point(8, 1566)
        Me.稅金_tb.Name = "稅金_tb"
        Me.稅金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.稅金_tb)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(164, 1566)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(150, 22)
        Me.Label33.Text = "Label33"
        Me.Controls.Add(Me.Label33)
        '
        '支出小計_tb
        '
        Me.支出小計_tb.Location = New System.Drawing.Point(320, 1566)
        Me.支出小計_tb.Name = "支出小計_tb"
        Me.支出小計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.支出小計_tb)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(476, 1566)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(150, 22)
        Me.Label32.Text = "Label32"
        Me.Controls.Add(Me.Label32)
        '
        '收入小計_tb
        '
        Me.收入小計_tb.Location = New System.Drawing.Point(632, 1566)
        Me.收入小計_tb.Name = "收入小計_tb"
        Me.收入小計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.收入小計_tb)
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(788, 1566)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(150, 22)
        Me.Label31.Text = "Label31"
        Me.Controls.Add(Me.Label31)
        '
        '售價小計_tb
        '
        Me.售價小計_tb.Location = New System.Drawing.Point(944, 1566)
        Me.售價小計_tb.Name = "售價小計_tb"
        Me.售價小計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.售價小計_tb)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(1100, 1566)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(150, 22)
        Me.Label30.Text = "Label30"
        Me.Controls.Add(Me.Label30)
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 1594)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 22)
        Me.Label28.Text = "Label28"
        Me.Controls.Add(Me.Label28)
        '
        '收款事項_dgv
        '
        Me.收款事項_dgv.Location = New System.Drawing.Point(164, 1594)
        Me.收款事項_dgv.Name = "收款事項_dgv"
        Me.收款事項_dgv.Size = New System.Drawing.Size(400, 200)
        Me.收款事項_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.收款事項_dgv)
        '
        '刪除收款事項上點選的資料_bt
        '
        Me.刪除收款事項上點選的資料_bt.Location = New System.Drawing.Point(570, 1594)
        Me.刪除收款事項上點選的資料_bt.Name = "刪除收款事項上點選的資料_bt"
        Me.刪除收款事項上點選的資料_bt.Size = New System.Drawing.Size(150, 22)
        Me.刪除收款事項上點選的資料_bt.Text = "刪除收款事項上點選的資料"
        Me.Controls.Add(Me.刪除收款事項上點選的資料_bt)
        '
        '新增一筆收款事項_bt
        '
        Me.新增一筆收款事項_bt.Location = New System.Drawing.Point(726, 1594)
        Me.新增一筆收款事項_bt.Name = "新增一筆收款事項_bt"
        Me.新增一筆收款事項_bt.Size = New System.Drawing.Size(150, 22)
        Me.新增一筆收款事項_bt.Text = "新增一筆收款事項"
        Me.Controls.Add(Me.新增一筆收款事項_bt)
        '
        '項次2_tb
        '
        Me.項次2_tb.Location = New System.Drawing.Point(882, 1594)
        Me.項次2_tb.Name = "項次2_tb"
        Me.項次2_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次2_tb)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(1038, 1594)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(150, 22)
        Me.Label36.Text = "Label36"
        Me.Controls.Add(Me.Label36)
        '
        '銷售收款流水號_tb
        '
        Me.銷售收款流水號_tb.Location = New System.Drawing.Point(8, 1800)
        Me.銷售收款流水號_tb.Name = "銷售收款流水號_tb"
        Me.銷售收款流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售收款流水號_tb)
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(164, 1800)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 22)
        Me.Label37.Text = "Label37"
        Me.Controls.Add(Me.Label37)
        '
        '項次3_tb
        '
        Me.項次3_tb.Location = New System.Drawing.Point(320, 1800)
        Me.項次3_tb.Name = "項次3_tb"
        Me.項次3_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次3_tb)
        '
        '送貨地點_cb
        '
        Me.送貨地點_cb.Location = New System.Drawing.Point(476, 1800)
        Me.送貨地點_cb.Name = "送貨地點_cb"
        Me.送貨地點_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.送貨地點_cb)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(632, 1800)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 22)
        Me.Label20.Text = "Label20"
        Me.Controls.Add(Me.Label20)
        '
        '最低售價_cb
        '
        Me.最低售價_cb.Location = New System.Drawing.Point(788, 1800)
        Me.最低售價_cb.Name = "最低售價_cb"
        Me.最低售價_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.最低售價_cb)
        '
        '最低運費_cb
        '
        Me.最低運費_cb.Location = New System.Drawing.Point(944, 1800)
        Me.最低運費_cb.Name = "最低運費_cb"
        Me.最低運費_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.最低運費_cb)
        '
        '司機運費_tb
        '
        Me.司機運費_tb.Location = New System.Drawing.Point(1100, 1800)
        Me.司機運費_tb.Name = "司機運費_tb"
        Me.司機運費_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.司機運費_tb)
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 1828)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(150, 22)
        Me.Label38.Text = "Label38"
        Me.Controls.Add(Me.Label38)
        '
        '物料成本_tb
        '
        Me.物料成本_tb.Location = New System.Drawing.Point(164, 1828)
        Me.物料成本_tb.Name = "物料成本_tb"
        Me.物料成本_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.物料成本_tb)
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(320, 1828)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(150, 22)
        Me.Label43.Text = "Label43"
        Me.Controls.Add(Me.Label43)
        '
        '預估利潤_tb
        '
        Me.預估利潤_tb.Location = New System.Drawing.Point(476, 1828)
        Me.預估利潤_tb.Name = "預估利潤_tb"
        Me.預估利潤_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.預估利潤_tb)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(632, 1828)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(150, 22)
        Me.Label42.Text = "Label42"
        Me.Controls.Add(Me.Label42)
        '
        '管銷費用_tb
        '
        Me.管銷費用_tb.Location = New System.Drawing.Point(788, 1828)
        Me.管銷費用_tb.Name = "管銷費用_tb"
        Me.管銷費用_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.管銷費用_tb)
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(944, 1828)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(150, 22)
        Me.Label41.Text = "Label41"
        Me.Controls.Add(Me.Label41)
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(1100, 1828)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(150, 22)
        Me.Label39.Text = "Label39"
        Me.Controls.Add(Me.Label39)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 1856)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(150, 22)
        Me.Label40.Text = "Label40"
        Me.Controls.Add(Me.Label40)
        '
        '讀取標準成本_bt
        '
        Me.讀取標準成本_bt.Location = New System.Drawing.Point(164, 1856)
        Me.讀取標準成本_bt.Name = "讀取標準成本_bt"
        Me.讀取標準成本_bt.Size = New System.Drawing.Size(150, 22)
        Me.讀取標準成本_bt.Text = "讀取標準成本"
        Me.Controls.Add(Me.讀取標準成本_bt)
        '
        'Reset_bt
        '
        Me.Reset_bt.Location = New System.Drawing.Point(320, 1856)
        Me.Reset_bt.Name = "Reset_bt"
        Me.Reset_bt.Size = New System.Drawing.Size(150, 22)
        Me.Reset_bt.Text = "Reset"
        Me.Controls.Add(Me.Reset_bt)
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(476, 1856)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(150, 22)
        Me.Label44.Text = "Label44"
        Me.Controls.Add(Me.Label44)
        '
        '其他成本_tb
        '
        Me.其他成本_tb.Location = New System.Drawing.Point(632, 1856)
        Me.其他成本_tb.Name = "其他成本_tb"
        Me.其他成本_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.其他成本_tb)
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(788, 1856)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(150, 22)
        Me.Label45.Text = "Label45"
        Me.Controls.Add(Me.Label45)
        '
        '刷卡收款_bt
        '
        Me.刷卡收款_bt.Location = New System.Drawing.Point(944, 1856)
        Me.刷卡收款_bt.Name = "刷卡收款_bt"
        Me.刷卡收款_bt.Size = New System.Drawing.Size(150, 22)
        Me.刷卡收款_bt.Text = "刷卡收款"
        Me.Controls.Add(Me.刷卡收款_bt)
        '
        '刷卡總和_tb
        '
        Me.刷卡總和_tb.Location = New System.Drawing.Point(1100, 1856)
        Me.刷卡總和_tb.Name = "刷卡總和_tb"
        Me.刷卡總和_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.刷卡總和_tb)
        '
        '刷卡稅金_tb
        '
        Me.刷卡稅金_tb.Location = New System.Drawing.Point(8, 1884)
        Me.刷卡稅金_tb.Name = "刷卡稅金_tb"
        Me.刷卡稅金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.刷卡稅金_tb)
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(164, 1884)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(150, 22)
        Me.Label46.Text = "Label46"
        Me.Controls.Add(Me.Label46)
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(320, 1884)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(150, 22)
        Me.Label47.Text = "Label47"
        Me.Controls.Add(Me.Label47)
        '
        '刷卡傭金_tb
        '
        Me.刷卡傭金_tb.Location = New System.Drawing.Point(476, 1884)
        Me.刷卡傭金_tb.Name = "刷卡傭金_tb"
        Me.刷卡傭金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.刷卡傭金_tb)
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(632, 1884)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(150, 22)
        Me.Label48.Text = "Label48"
        Me.Controls.Add(Me.Label48)
        '
        '通知_lb
        '
        Me.通知_lb.Location = New System.Drawing.Point(788, 1884)
        Me.通知_lb.Name = "通知_lb"
        Me.通知_lb.Size = New System.Drawing.Size(150, 22)
        Me.通知_lb.Text = "通知"
        Me.Controls.Add(Me.通知_lb)
        '
        '大間距_ch
        '
        Me.大間距_ch.Location = New System.Drawing.Point(944, 1884)
        Me.大間距_ch.Name = "大間距_ch"
        Me.大間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.大間距_ch.Text = "大間距"
        Me.Controls.Add(Me.大間距_ch)
        '
        '中間距_ch
        '
        Me.中間距_ch.Location = New System.Drawing.Point(1100, 1884)
        Me.中間距_ch.Name = "中間距_ch"
        Me.中間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.中間距_ch.Text = "中間距"
        Me.Controls.Add(Me.中間距_ch)
        '
        '小間距_ch
        '
        Me.小間距_ch.Location = New System.Drawing.Point(8, 1912)
        Me.小間距_ch.Name = "小間距_ch"
        Me.小間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.小間距_ch.Text = "小間距"
        Me.Controls.Add(Me.小間距_ch)
        '
        '已審核資料_ch
        '
        Me.已審核資料_ch.Location = New System.Drawing.Point(164, 1912)
        Me.已審核資料_ch.Name = "已審核資料_ch"
        Me.已審核資料_ch.Size = New System.Drawing.Size(150, 22)
        Me.已審核資料_ch.Text = "已審核資料"
        Me.Controls.Add(Me.已審核資料_ch)
        '
        '刷卡可刪除_ch
        '
        Me.刷卡可刪除_ch.Location = New System.Drawing.Point(320, 1912)
        Me.刷卡可刪除_ch.Name = "刷卡可刪除_ch"
        Me.刷卡可刪除_ch.Size = New System.Drawing.Size(150, 22)
        Me.刷卡可刪除_ch.Text = "刷卡可刪除"
        Me.Controls.Add(Me.刷卡可刪除_ch)
        '
        '銷售單申請
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Name = "銷售單申請"
        Me.Text = "銷售單申請"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
