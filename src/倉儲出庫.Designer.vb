Partial Class 倉儲出庫
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.大間距_ch = New System.Windows.Forms.CheckBox()
        Me.中間距_ch = New System.Windows.Forms.CheckBox()
        Me.小間距_ch = New System.Windows.Forms.CheckBox()
        Me.客戶1_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.最低售價_cb = New System.Windows.Forms.ComboBox()
        Me.物料圖1_pb = New System.Windows.Forms.PictureBox()
        Me.最低運費_cb = New System.Windows.Forms.ComboBox()
        Me.銷售收款流水號_tb = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.通知_lb = New System.Windows.Forms.Label()
        Me.刷卡總和_tb = New System.Windows.Forms.TextBox()
        Me.刷卡稅金_tb = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.刷卡傭金_tb = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.其他成本_tb = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.物料成本_tb = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.預估利潤_tb = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.管銷費用_tb = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.司機運費_tb = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.送貨地點_cb = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.項次3_tb = New System.Windows.Forms.TextBox()
        Me.項次2_tb = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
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
        Me.項次1_tb = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.項次_tb = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.調庫單號_tb = New System.Windows.Forms.TextBox()
        Me.倉儲單號_lb = New System.Windows.Forms.Label()
        Me.客戶流水_tb = New System.Windows.Forms.TextBox()
        Me.客戶資料_dgv = New System.Windows.Forms.DataGridView()
        Me.倉庫級別_tb = New System.Windows.Forms.TextBox()
        Me.倉庫編號_tb = New System.Windows.Forms.TextBox()
        Me.儲態編號_cb = New System.Windows.Forms.ComboBox()
        Me.訂製編碼_cb = New System.Windows.Forms.ComboBox()
        Me.客戶編號_tb = New System.Windows.Forms.TextBox()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.銷售明細_dgv = New System.Windows.Forms.DataGridView()
        Me.銷售備註_dgv = New System.Windows.Forms.DataGridView()
        Me.收款事項_dgv = New System.Windows.Forms.DataGridView()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.含稅_ch = New System.Windows.Forms.CheckBox()
        Me.交貨日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.開單日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.統編_tb = New System.Windows.Forms.TextBox()
        Me.公司_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.電話2_tb = New System.Windows.Forms.TextBox()
        Me.電話1_tb = New System.Windows.Forms.TextBox()
        Me.住址_tb = New System.Windows.Forms.TextBox()
        Me.客戶_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.銷售備註流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.單號_tb = New System.Windows.Forms.TextBox()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.倉儲資料流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.銷售資料流水號_tb = New System.Windows.Forms.TextBox()
        Me.未審核_lb = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.銷售單據_dgv = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.重新整理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.齊套_lb = New System.Windows.Forms.Label()
        Me.確認出貨_bt = New System.Windows.Forms.Button()
        Me.自動盤盈_cb = New System.Windows.Forms.CheckBox()
        Me.全部取消_bt = New System.Windows.Forms.Button()
        Me.全部選擇_bt = New System.Windows.Forms.Button()
        Me.出貨形式_lb = New System.Windows.Forms.Label()
        Me.無資料_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '大間距_ch
        '
        Me.大間距_ch.Location = New System.Drawing.Point(8, 8)
        Me.大間距_ch.Name = "大間距_ch"
        Me.大間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.大間距_ch.Text = "大間距"
        Me.Controls.Add(Me.大間距_ch)
        '
        '中間距_ch
        '
        Me.中間距_ch.Location = New System.Drawing.Point(164, 8)
        Me.中間距_ch.Name = "中間距_ch"
        Me.中間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.中間距_ch.Text = "中間距"
        Me.Controls.Add(Me.中間距_ch)
        '
        '小間距_ch
        '
        Me.小間距_ch.Location = New System.Drawing.Point(320, 8)
        Me.小間距_ch.Name = "小間距_ch"
        Me.小間距_ch.Size = New System.Drawing.Size(150, 22)
        Me.小間距_ch.Text = "小間距"
        Me.Controls.Add(Me.小間距_ch)
        '
        '客戶1_tb
        '
        Me.客戶1_tb.Location = New System.Drawing.Point(476, 8)
        Me.客戶1_tb.Name = "客戶1_tb"
        Me.客戶1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶1_tb)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(632, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 22)
        Me.Label12.Text = "Label12"
        Me.Controls.Add(Me.Label12)
        '
        '最低售價_cb
        '
        Me.最低售價_cb.Location = New System.Drawing.Point(788, 8)
        Me.最低售價_cb.Name = "最低售價_cb"
        Me.最低售價_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.最低售價_cb)
        '
        '物料圖1_pb
        '
        Me.物料圖1_pb.Location = New System.Drawing.Point(944, 8)
        Me.物料圖1_pb.Name = "物料圖1_pb"
        Me.物料圖1_pb.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.物料圖1_pb)
        '
        '最低運費_cb
        '
        Me.最低運費_cb.Location = New System.Drawing.Point(1070, 8)
        Me.最低運費_cb.Name = "最低運費_cb"
        Me.最低運費_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.最低運費_cb)
        '
        '銷售收款流水號_tb
        '
        Me.銷售收款流水號_tb.Location = New System.Drawing.Point(8, 134)
        Me.銷售收款流水號_tb.Name = "銷售收款流水號_tb"
        Me.銷售收款流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售收款流水號_tb)
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(164, 134)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 120)
        Me.Controls.Add(Me.Panel1)
        '
        '通知_lb
        '
        Me.通知_lb.Location = New System.Drawing.Point(290, 134)
        Me.通知_lb.Name = "通知_lb"
        Me.通知_lb.Size = New System.Drawing.Size(150, 22)
        Me.通知_lb.Text = "通知"
        Me.Controls.Add(Me.通知_lb)
        '
        '刷卡總和_tb
        '
        Me.刷卡總和_tb.Location = New System.Drawing.Point(446, 134)
        Me.刷卡總和_tb.Name = "刷卡總和_tb"
        Me.刷卡總和_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.刷卡總和_tb)
        '
        '刷卡稅金_tb
        '
        Me.刷卡稅金_tb.Location = New System.Drawing.Point(602, 134)
        Me.刷卡稅金_tb.Name = "刷卡稅金_tb"
        Me.刷卡稅金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.刷卡稅金_tb)
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(758, 134)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(150, 22)
        Me.Label46.Text = "Label46"
        Me.Controls.Add(Me.Label46)
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(914, 134)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(150, 22)
        Me.Label47.Text = "Label47"
        Me.Controls.Add(Me.Label47)
        '
        '刷卡傭金_tb
        '
        Me.刷卡傭金_tb.Location = New System.Drawing.Point(1070, 134)
        Me.刷卡傭金_tb.Name = "刷卡傭金_tb"
        Me.刷卡傭金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.刷卡傭金_tb)
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 260)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(150, 22)
        Me.Label48.Text = "Label48"
        Me.Controls.Add(Me.Label48)
        '
        '其他成本_tb
        '
        Me.其他成本_tb.Location = New System.Drawing.Point(164, 260)
        Me.其他成本_tb.Name = "其他成本_tb"
        Me.其他成本_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.其他成本_tb)
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(320, 260)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(150, 22)
        Me.Label45.Text = "Label45"
        Me.Controls.Add(Me.Label45)
        '
        '物料成本_tb
        '
        Me.物料成本_tb.Location = New System.Drawing.Point(476, 260)
        Me.物料成本_tb.Name = "物料成本_tb"
        Me.物料成本_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.物料成本_tb)
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(632, 260)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(150, 22)
        Me.Label43.Text = "Label43"
        Me.Controls.Add(Me.Label43)
        '
        '預估利潤_tb
        '
        Me.預估利潤_tb.Location = New System.Drawing.Point(788, 260)
        Me.預估利潤_tb.Name = "預估利潤_tb"
        Me.預估利潤_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.預估利潤_tb)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(944, 260)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(150, 22)
        Me.Label42.Text = "Label42"
        Me.Controls.Add(Me.Label42)
        '
        '管銷費用_tb
        '
        Me.管銷費用_tb.Location = New System.Drawing.Point(1100, 260)
        Me.管銷費用_tb.Name = "管銷費用_tb"
        Me.管銷費用_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.管銷費用_tb)
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 288)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(150, 22)
        Me.Label41.Text = "Label41"
        Me.Controls.Add(Me.Label41)
        '
        '司機運費_tb
        '
        Me.司機運費_tb.Location = New System.Drawing.Point(164, 288)
        Me.司機運費_tb.Name = "司機運費_tb"
        Me.司機運費_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.司機運費_tb)
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(320, 288)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(150, 22)
        Me.Label38.Text = "Label38"
        Me.Controls.Add(Me.Label38)
        '
        '送貨地點_cb
        '
        Me.送貨地點_cb.Location = New System.Drawing.Point(476, 288)
        Me.送貨地點_cb.Name = "送貨地點_cb"
        Me.送貨地點_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.送貨地點_cb)
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(632, 288)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(150, 22)
        Me.Label39.Text = "Label39"
        Me.Controls.Add(Me.Label39)
        '
        '項次3_tb
        '
        Me.項次3_tb.Location = New System.Drawing.Point(788, 288)
        Me.項次3_tb.Name = "項次3_tb"
        Me.項次3_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次3_tb)
        '
        '項次2_tb
        '
        Me.項次2_tb.Location = New System.Drawing.Point(944, 288)
        Me.項次2_tb.Name = "項次2_tb"
        Me.項次2_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次2_tb)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(1100, 288)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(150, 22)
        Me.Label36.Text = "Label36"
        Me.Controls.Add(Me.Label36)
        '
        '額外收支_tb
        '
        Me.額外收支_tb.Location = New System.Drawing.Point(8, 316)
        Me.額外收支_tb.Name = "額外收支_tb"
        Me.額外收支_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.額外收支_tb)
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(164, 316)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(150, 22)
        Me.Label35.Text = "Label35"
        Me.Controls.Add(Me.Label35)
        '
        '銷售合計_tb
        '
        Me.銷售合計_tb.Location = New System.Drawing.Point(320, 316)
        Me.銷售合計_tb.Name = "銷售合計_tb"
        Me.銷售合計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售合計_tb)
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(476, 316)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(150, 22)
        Me.Label34.Text = "Label34"
        Me.Controls.Add(Me.Label34)
        '
        '稅金_tb
        '
        Me.稅金_tb.Location = New System.Drawing.Point(632, 316)
        Me.稅金_tb.Name = "稅金_tb"
        Me.稅金_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.稅金_tb)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(788, 316)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(150, 22)
        Me.Label33.Text = "Label33"
        Me.Controls.Add(Me.Label33)
        '
        '支出小計_tb
        '
        Me.支出小計_tb.Location = New System.Drawing.Point(944, 316)
        Me.支出小計_tb.Name = "支出小計_tb"
        Me.支出小計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.支出小計_tb)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(1100, 316)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(150, 22)
        Me.Label32.Text = "Label32"
        Me.Controls.Add(Me.Label32)
        '
        '收入小計_tb
        '
        Me.收入小計_tb.Location = New System.Drawing.Point(8, 344)
        Me.收入小計_tb.Name = "收入小計_tb"
        Me.收入小計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.收入小計_tb)
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(164, 344)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(150, 22)
        Me.Label31.Text = "Label31"
        Me.Controls.Add(Me.Label31)
        '
        '售價小計_tb
        '
        Me.售價小計_tb.Location = New System.Drawing.Point(320, 344)
        Me.售價小計_tb.Name = "售價小計_tb"
        Me.售價小計_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.售價小計_tb)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(476, 344)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(150, 22)
        Me.Label30.Text = "Label30"
        Me.Controls.Add(Me.Label30)
        '
        '項次1_tb
        '
        Me.項次1_tb.Location = New System.Drawing.Point(632, 344)
        Me.項次1_tb.Name = "項次1_tb"
        Me.項次1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次1_tb)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(788, 344)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(150, 22)
        Me.Label26.Text = "Label26"
        Me.Controls.Add(Me.Label26)
        '
        '項次_tb
        '
        Me.項次_tb.Location = New System.Drawing.Point(944, 344)
        Me.項次_tb.Name = "項次_tb"
        Me.項次_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.項次_tb)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(1100, 344)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(150, 22)
        Me.Label25.Text = "Label25"
        Me.Controls.Add(Me.Label25)
        '
        '調庫單號_tb
        '
        Me.調庫單號_tb.Location = New System.Drawing.Point(8, 372)
        Me.調庫單號_tb.Name = "調庫單號_tb"
        Me.調庫單號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.調庫單號_tb)
        '
        '倉儲單號_lb
        '
        Me.倉儲單號_lb.Location = New System.Drawing.Point(164, 372)
        Me.倉儲單號_lb.Name = "倉儲單號_lb"
        Me.倉儲單號_lb.Size = New System.Drawing.Size(150, 22)
        Me.倉儲單號_lb.Text = "倉儲單號"
        Me.Controls.Add(Me.倉儲單號_lb)
        '
        '客戶流水_tb
        '
        Me.客戶流水_tb.Location = New System.Drawing.Point(320, 372)
        Me.客戶流水_tb.Name = "客戶流水_tb"
        Me.客戶流水_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶流水_tb)
        '
        '客戶資料_dgv
        '
        Me.客戶資料_dgv.Location = New System.Drawing.Point(476, 372)
        Me.客戶資料_dgv.Name = "客戶資料_dgv"
        Me.客戶資料_dgv.Size = New System.Drawing.Size(400, 200)
        Me.客戶資料_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.客戶資料_dgv)
        '
        '倉庫級別_tb
        '
        Me.倉庫級別_tb.Location = New System.Drawing.Point(882, 372)
        Me.倉庫級別_tb.Name = "倉庫級別_tb"
        Me.倉庫級別_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉庫級別_tb)
        '
        '倉庫編號_tb
        '
        Me.倉庫編號_tb.Location = New System.Drawing.Point(1038, 372)
        Me.倉庫編號_tb.Name = "倉庫編號_tb"
        Me.倉庫編號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉庫編號_tb)
        '
        '儲態編號_cb
        '
        Me.儲態編號_cb.Location = New System.Drawing.Point(8, 578)
        Me.儲態編號_cb.Name = "儲態編號_cb"
        Me.儲態編號_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.儲態編號_cb)
        '
        '訂製編碼_cb
        '
        Me.訂製編碼_cb.Location = New System.Drawing.Point(164, 578)
        Me.訂製編碼_cb.Name = "訂製編碼_cb"
        Me.訂製編碼_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.訂製編碼_cb)
        '
        '客戶編號_tb
        '
        Me.客戶編號_tb.Location = New System.Drawing.Point(320, 578)
        Me.客戶編號_tb.Name = "客戶編號_tb"
        Me.客戶編號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶編號_tb)
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(476, 578)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.流水號_tb)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(632, 578)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Text = "Label1"
        Me.Controls.Add(Me.Label1)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(788, 578)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Text = "Label5"
        Me.Controls.Add(Me.Label5)
        '
        '銷售明細_dgv
        '
        Me.銷售明細_dgv.Location = New System.Drawing.Point(8, 606)
        Me.銷售明細_dgv.Name = "銷售明細_dgv"
        Me.銷售明細_dgv.Size = New System.Drawing.Size(400, 200)
        Me.銷售明細_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.銷售明細_dgv)
        '
        '銷售備註_dgv
        '
        Me.銷售備註_dgv.Location = New System.Drawing.Point(414, 606)
        Me.銷售備註_dgv.Name = "銷售備註_dgv"
        Me.銷售備註_dgv.Size = New System.Drawing.Size(400, 200)
        Me.銷售備註_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.銷售備註_dgv)
        '
        '收款事項_dgv
        '
        Me.收款事項_dgv.Location = New System.Drawing.Point(820, 606)
        Me.收款事項_dgv.Name = "收款事項_dgv"
        Me.收款事項_dgv.Size = New System.Drawing.Size(400, 200)
        Me.收款事項_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.收款事項_dgv)
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 812)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 22)
        Me.Label28.Text = "Label28"
        Me.Controls.Add(Me.Label28)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(164, 812)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(150, 22)
        Me.Label40.Text = "Label40"
        Me.Controls.Add(Me.Label40)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(320, 812)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 22)
        Me.Label20.Text = "Label20"
        Me.Controls.Add(Me.Label20)
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(476, 812)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 22)
        Me.Label37.Text = "Label37"
        Me.Controls.Add(Me.Label37)
        '
        '含稅_ch
        '
        Me.含稅_ch.Location = New System.Drawing.Point(632, 812)
        Me.含稅_ch.Name = "含稅_ch"
        Me.含稅_ch.Size = New System.Drawing.Size(150, 22)
        Me.含稅_ch.Text = "含稅"
        Me.Controls.Add(Me.含稅_ch)
        '
        '交貨日期_dtp
        '
        Me.交貨日期_dtp.Location = New System.Drawing.Point(788, 812)
        Me.交貨日期_dtp.Name = "交貨日期_dtp"
        Me.交貨日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.交貨日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.交貨日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.交貨日期_dtp)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(944, 812)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Label9.Text = "Label9"
        Me.Controls.Add(Me.Label9)
        '
        '開單日期_dtp
        '
        Me.開單日期_dtp.Location = New System.Drawing.Point(1100, 812)
        Me.開單日期_dtp.Name = "開單日期_dtp"
        Me.開單日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.開單日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開單日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.開單日期_dtp)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 840)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Text = "Label4"
        Me.Controls.Add(Me.Label4)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(164, 840)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 22)
        Me.Label11.Text = "Label11"
        Me.Controls.Add(Me.Label11)
        '
        '統編_tb
        '
        Me.統編_tb.Location = New System.Drawing.Point(320, 840)
        Me.統編_tb.Name = "統編_tb"
        Me.統編_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.統編_tb)
        '
        '公司_tb
        '
        Me.公司_tb.Location = New System.Drawing.Point(476, 840)
        Me.公司_tb.Name = "公司_tb"
        Me.公司_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.公司_tb)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(632, 840)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 22)
        Me.Label10.Text = "Label10"
        Me.Controls.Add(Me.Label10)
        '
        '電話2_tb
        '
        Me.電話2_tb.Location = New System.Drawing.Point(788, 840)
        Me.電話2_tb.Name = "電話2_tb"
        Me.電話2_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.電話2_tb)
        '
        '電話1_tb
        '
        Me.電話1_tb.Location = New System.Drawing.Point(944, 840)
        Me.電話1_tb.Name = "電話1_tb"
        Me.電話1_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.電話1_tb)
        '
        '住址_tb
        '
        Me.住址_tb.Location = New System.Drawing.Point(1100, 840)
        Me.住址_tb.Name = "住址_tb"
        Me.住址_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.住址_tb)
        '
        '客戶_tb
        '
        Me.客戶_tb.Location = New System.Drawing.Point(8, 868)
        Me.客戶_tb.Name = "客戶_tb"
        Me.客戶_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.客戶_tb)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(164, 868)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label8.Text = "Label8"
        Me.Controls.Add(Me.Label8)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(320, 868)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 22)
        Me.Label7.Text = "Label7"
        Me.Controls.Add(Me.Label7)
        '
        '銷售備註流水號_tb
        '
        Me.銷售備註流水號_tb.Location = New System.Drawing.Point(476, 868)
        Me.銷售備註流水號_tb.Name = "銷售備註流水號_tb"
        Me.銷售備註流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售備註流水號_tb)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(632, 868)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Label6.Text = "Label6"
        Me.Controls.Add(Me.Label6)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(788, 868)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Text = "Label3"
        Me.Controls.Add(Me.Label3)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(944, 868)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Text = "Label2"
        Me.Controls.Add(Me.Label2)
        '
        '單號_tb
        '
        Me.單號_tb.Location = New System.Drawing.Point(1100, 868)
        Me.單號_tb.Name = "單號_tb"
        Me.單號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.單號_tb)
        '
        '業務_cb
        '
        Me.業務_cb.Location = New System.Drawing.Point(8, 896)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.業務_cb)
        '
        '倉儲資料流水號_tb
        '
        Me.倉儲資料流水號_tb.Location = New System.Drawing.Point(164, 896)
        Me.倉儲資料流水號_tb.Name = "倉儲資料流水號_tb"
        Me.倉儲資料流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.倉儲資料流水號_tb)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(320, 896)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 22)
        Me.Label24.Text = "Label24"
        Me.Controls.Add(Me.Label24)
        '
        '銷售資料流水號_tb
        '
        Me.銷售資料流水號_tb.Location = New System.Drawing.Point(476, 896)
        Me.銷售資料流水號_tb.Name = "銷售資料流水號_tb"
        Me.銷售資料流水號_tb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.銷售資料流水號_tb)
        '
        '未審核_lb
        '
        Me.未審核_lb.Location = New System.Drawing.Point(632, 896)
        Me.未審核_lb.Name = "未審核_lb"
        Me.未審核_lb.Size = New System.Drawing.Size(150, 22)
        Me.未審核_lb.Text = "未審核"
        Me.Controls.Add(Me.未審核_lb)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(788, 896)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 22)
        Me.Label23.Text = "Label23"
        Me.Controls.Add(Me.Label23)
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(944, 896)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 22)
        Me.Label27.Text = "Label27"
        Me.Controls.Add(Me.Label27)
        '
        '銷售單據_dgv
        '
        Me.銷售單據_dgv.Location = New System.Drawing.Point(8, 924)
        Me.銷售單據_dgv.Name = "銷售單據_dgv"
        Me.銷售單據_dgv.Size = New System.Drawing.Size(400, 200)
        Me.銷售單據_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.銷售單據_dgv)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        '重新整理_tsm
        '
        Me.重新整理_tsm.Name = "重新整理_tsm"
        Me.重新整理_tsm.Text = "重新整理_tsm"
        Me.ContextMenuStrip1.Items.Add(Me.重新整理_tsm)
        '
        '齊套_lb
        '
        Me.齊套_lb.Location = New System.Drawing.Point(414, 924)
        Me.齊套_lb.Name = "齊套_lb"
        Me.齊套_lb.Size = New System.Drawing.Size(150, 22)
        Me.齊套_lb.Text = "齊套"
        Me.Controls.Add(Me.齊套_lb)
        '
        '確認出貨_bt
        '
        Me.確認出貨_bt.Location = New System.Drawing.Point(570, 924)
        Me.確認出貨_bt.Name = "確認出貨_bt"
        Me.確認出貨_bt.Size = New System.Drawing.Size(150, 22)
        Me.確認出貨_bt.Text = "確認出貨"
        Me.Controls.Add(Me.確認出貨_bt)
        '
        '自動盤盈_cb
        '
        Me.自動盤盈_cb.Location = New System.Drawing.Point(726, 924)
        Me.自動盤盈_cb.Name = "自動盤盈_cb"
        Me.自動盤盈_cb.Size = New System.Drawing.Size(150, 22)
        Me.自動盤盈_cb.Text = "自動盤盈_cb"
        Me.Controls.Add(Me.自動盤盈_cb)
        '
        '全部取消_bt
        '
        Me.全部取消_bt.Location = New System.Drawing.Point(882, 924)
        Me.全部取消_bt.Name = "全部取消_bt"
        Me.全部取消_bt.Size = New System.Drawing.Size(150, 22)
        Me.全部取消_bt.Text = "全部取消"
        Me.Controls.Add(Me.全部取消_bt)
        '
        '全部選擇_bt
        '
        Me.全部選擇_bt.Location = New System.Drawing.Point(1038, 924)
        Me.全部選擇_bt.Name = "全部選擇_bt"
        Me.全部選擇_bt.Size = New System.Drawing.Size(150, 22)
        Me.全部選擇_bt.Text = "全部選擇"
        Me.Controls.Add(Me.全部選擇_bt)
        '
        '出貨形式_lb
        '
        Me.出貨形式_lb.Location = New System.Drawing.Point(8, 1130)
        Me.出貨形式_lb.Name = "出貨形式_lb"
        Me.出貨形式_lb.Size = New System.Drawing.Size(150, 22)
        Me.出貨形式_lb.Text = "出貨形式"
        Me.Controls.Add(Me.出貨形式_lb)
        '
        '無資料_bt
        '
        Me.無資料_bt.Location = New System.Drawing.Point(164, 1130)
        Me.無資料_bt.Name = "無資料_bt"
        Me.無資料_bt.Size = New System.Drawing.Size(150, 22)
        Me.無資料_bt.Text = "無資料"
        Me.Controls.Add(Me.無資料_bt)
        '
        '倉儲出庫
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Name = "倉儲出庫"
        Me.Text = "倉儲出庫"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
