Partial Class 業績獎金彙總表
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.結束日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.開始日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.獎金彙總_dgv = New System.Windows.Forms.DataGridView()
        Me.獎金明細表_dgv = New System.Windows.Forms.DataGridView()
        Me.NUD2 = New System.Windows.Forms.NumericUpDown()
        Me.NUD3 = New System.Windows.Forms.NumericUpDown()
        Me.NUD4 = New System.Windows.Forms.NumericUpDown()
        Me.NUD5 = New System.Windows.Forms.NumericUpDown()
        Me.彙總1_dgv = New System.Windows.Forms.DataGridView()
        Me.字體大小調整_lb = New System.Windows.Forms.Label()
        Me.字體_NUD = New System.Windows.Forms.NumericUpDown()
        Me.衍生運費_dgv = New System.Windows.Forms.DataGridView()
        Me.其他_dgv = New System.Windows.Forms.DataGridView()
        Me.外車車資_dgv = New System.Windows.Forms.DataGridView()
        Me.料號一_dgv = New System.Windows.Forms.DataGridView()
        Me.備註運費_dgv = New System.Windows.Forms.DataGridView()
        Me.下個月_bt = New System.Windows.Forms.Button()
        Me.上個月_bt = New System.Windows.Forms.Button()
        Me.中間日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.彙總表_bt = New System.Windows.Forms.Button()
        Me.明細表_bt = New System.Windows.Forms.Button()
        Me.過度表_dgv = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NUD1 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.列印成EXCEL_bt = New System.Windows.Forms.Button()
        Me.未審核_lb = New System.Windows.Forms.Label()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.重新計算_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        '結束日期_dtp
        '
        Me.結束日期_dtp.Location = New System.Drawing.Point(8, 8)
        Me.結束日期_dtp.Name = "結束日期_dtp"
        Me.結束日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.結束日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.結束日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.結束日期_dtp)
        '
        '開始日期_dtp
        '
        Me.開始日期_dtp.Location = New System.Drawing.Point(164, 8)
        Me.開始日期_dtp.Name = "開始日期_dtp"
        Me.開始日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.開始日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.開始日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.開始日期_dtp)
        '
        '獎金彙總_dgv
        '
        Me.獎金彙總_dgv.Location = New System.Drawing.Point(320, 8)
        Me.獎金彙總_dgv.Name = "獎金彙總_dgv"
        Me.獎金彙總_dgv.Size = New System.Drawing.Size(400, 200)
        Me.獎金彙總_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.獎金彙總_dgv)
        '
        '獎金明細表_dgv
        '
        Me.獎金明細表_dgv.Location = New System.Drawing.Point(726, 8)
        Me.獎金明細表_dgv.Name = "獎金明細表_dgv"
        Me.獎金明細表_dgv.Size = New System.Drawing.Size(400, 200)
        Me.獎金明細表_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.獎金明細表_dgv)
        '
        'NUD2
        '
        Me.NUD2.Location = New System.Drawing.Point(8, 214)
        Me.NUD2.Name = "NUD2"
        Me.NUD2.Size = New System.Drawing.Size(150, 22)
        Me.NUD2.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.NUD2)
        '
        'NUD3
        '
        Me.NUD3.Location = New System.Drawing.Point(164, 214)
        Me.NUD3.Name = "NUD3"
        Me.NUD3.Size = New System.Drawing.Size(150, 22)
        Me.NUD3.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.NUD3)
        '
        'NUD4
        '
        Me.NUD4.Location = New System.Drawing.Point(320, 214)
        Me.NUD4.Name = "NUD4"
        Me.NUD4.Size = New System.Drawing.Size(150, 22)
        Me.NUD4.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.NUD4)
        '
        'NUD5
        '
        Me.NUD5.Location = New System.Drawing.Point(476, 214)
        Me.NUD5.Name = "NUD5"
        Me.NUD5.Size = New System.Drawing.Size(150, 22)
        Me.NUD5.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.NUD5)
        '
        '彙總1_dgv
        '
        Me.彙總1_dgv.Location = New System.Drawing.Point(632, 214)
        Me.彙總1_dgv.Name = "彙總1_dgv"
        Me.彙總1_dgv.Size = New System.Drawing.Size(400, 200)
        Me.彙總1_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.彙總1_dgv)
        '
        '字體大小調整_lb
        '
        Me.字體大小調整_lb.Location = New System.Drawing.Point(1038, 214)
        Me.字體大小調整_lb.Name = "字體大小調整_lb"
        Me.字體大小調整_lb.Size = New System.Drawing.Size(150, 22)
        Me.字體大小調整_lb.Text = "字體大小調整"
        Me.Controls.Add(Me.字體大小調整_lb)
        '
        '字體_NUD
        '
        Me.字體_NUD.Location = New System.Drawing.Point(8, 420)
        Me.字體_NUD.Name = "字體_NUD"
        Me.字體_NUD.Size = New System.Drawing.Size(150, 22)
        Me.字體_NUD.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.字體_NUD)
        '
        '衍生運費_dgv
        '
        Me.衍生運費_dgv.Location = New System.Drawing.Point(164, 420)
        Me.衍生運費_dgv.Name = "衍生運費_dgv"
        Me.衍生運費_dgv.Size = New System.Drawing.Size(400, 200)
        Me.衍生運費_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.衍生運費_dgv)
        '
        '其他_dgv
        '
        Me.其他_dgv.Location = New System.Drawing.Point(570, 420)
        Me.其他_dgv.Name = "其他_dgv"
        Me.其他_dgv.Size = New System.Drawing.Size(400, 200)
        Me.其他_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.其他_dgv)
        '
        '外車車資_dgv
        '
        Me.外車車資_dgv.Location = New System.Drawing.Point(8, 626)
        Me.外車車資_dgv.Name = "外車車資_dgv"
        Me.外車車資_dgv.Size = New System.Drawing.Size(400, 200)
        Me.外車車資_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.外車車資_dgv)
        '
        '料號一_dgv
        '
        Me.料號一_dgv.Location = New System.Drawing.Point(414, 626)
        Me.料號一_dgv.Name = "料號一_dgv"
        Me.料號一_dgv.Size = New System.Drawing.Size(400, 200)
        Me.料號一_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.料號一_dgv)
        '
        '備註運費_dgv
        '
        Me.備註運費_dgv.Location = New System.Drawing.Point(820, 626)
        Me.備註運費_dgv.Name = "備註運費_dgv"
        Me.備註運費_dgv.Size = New System.Drawing.Size(400, 200)
        Me.備註運費_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.備註運費_dgv)
        '
        '下個月_bt
        '
        Me.下個月_bt.Location = New System.Drawing.Point(8, 832)
        Me.下個月_bt.Name = "下個月_bt"
        Me.下個月_bt.Size = New System.Drawing.Size(150, 22)
        Me.下個月_bt.Text = "下個月"
        Me.Controls.Add(Me.下個月_bt)
        '
        '上個月_bt
        '
        Me.上個月_bt.Location = New System.Drawing.Point(164, 832)
        Me.上個月_bt.Name = "上個月_bt"
        Me.上個月_bt.Size = New System.Drawing.Size(150, 22)
        Me.上個月_bt.Text = "上個月"
        Me.Controls.Add(Me.上個月_bt)
        '
        '中間日期_dtp
        '
        Me.中間日期_dtp.Location = New System.Drawing.Point(320, 832)
        Me.中間日期_dtp.Name = "中間日期_dtp"
        Me.中間日期_dtp.Size = New System.Drawing.Size(150, 22)
        Me.中間日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.中間日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.Controls.Add(Me.中間日期_dtp)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(476, 832)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.Text = "Label1"
        Me.Controls.Add(Me.Label1)
        '
        '彙總表_bt
        '
        Me.彙總表_bt.Location = New System.Drawing.Point(632, 832)
        Me.彙總表_bt.Name = "彙總表_bt"
        Me.彙總表_bt.Size = New System.Drawing.Size(150, 22)
        Me.彙總表_bt.Text = "彙總表"
        Me.Controls.Add(Me.彙總表_bt)
        '
        '明細表_bt
        '
        Me.明細表_bt.Location = New System.Drawing.Point(788, 832)
        Me.明細表_bt.Name = "明細表_bt"
        Me.明細表_bt.Size = New System.Drawing.Size(150, 22)
        Me.明細表_bt.Text = "明細表"
        Me.Controls.Add(Me.明細表_bt)
        '
        '過度表_dgv
        '
        Me.過度表_dgv.Location = New System.Drawing.Point(8, 860)
        Me.過度表_dgv.Name = "過度表_dgv"
        Me.過度表_dgv.Size = New System.Drawing.Size(400, 200)
        Me.過度表_dgv.AllowUserToAddRows = False
        Me.Controls.Add(Me.過度表_dgv)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(414, 860)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.Text = "Label2"
        Me.Controls.Add(Me.Label2)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(570, 860)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.Text = "Label3"
        Me.Controls.Add(Me.Label3)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(726, 860)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Label4.Text = "Label4"
        Me.Controls.Add(Me.Label4)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(882, 860)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.Text = "Label5"
        Me.Controls.Add(Me.Label5)
        '
        'NUD1
        '
        Me.NUD1.Location = New System.Drawing.Point(1038, 860)
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(150, 22)
        Me.NUD1.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.Controls.Add(Me.NUD1)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 1066)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Label6.Text = "Label6"
        Me.Controls.Add(Me.Label6)
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(164, 1066)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(150, 22)
        Me.存檔_bt.Text = "存檔"
        Me.Controls.Add(Me.存檔_bt)
        '
        '列印成EXCEL_bt
        '
        Me.列印成EXCEL_bt.Location = New System.Drawing.Point(320, 1066)
        Me.列印成EXCEL_bt.Name = "列印成EXCEL_bt"
        Me.列印成EXCEL_bt.Size = New System.Drawing.Size(150, 22)
        Me.列印成EXCEL_bt.Text = "列印成EXCEL"
        Me.Controls.Add(Me.列印成EXCEL_bt)
        '
        '未審核_lb
        '
        Me.未審核_lb.Location = New System.Drawing.Point(476, 1066)
        Me.未審核_lb.Name = "未審核_lb"
        Me.未審核_lb.Size = New System.Drawing.Size(150, 22)
        Me.未審核_lb.Text = "未審核"
        Me.Controls.Add(Me.未審核_lb)
        '
        '業務_cb
        '
        Me.業務_cb.Location = New System.Drawing.Point(632, 1066)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(150, 22)
        Me.Controls.Add(Me.業務_cb)
        '
        '重新計算_bt
        '
        Me.重新計算_bt.Location = New System.Drawing.Point(788, 1066)
        Me.重新計算_bt.Name = "重新計算_bt"
        Me.重新計算_bt.Size = New System.Drawing.Size(150, 22)
        Me.重新計算_bt.Text = "重新計算"
        Me.Controls.Add(Me.重新計算_bt)
        '
        '業績獎金彙總表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Name = "業績獎金彙總表"
        Me.Text = "業績獎金彙總表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
