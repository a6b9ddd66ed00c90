<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 供應商資料表
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.查詢_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.地區編碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.地區_cb = New System.Windows.Forms.ComboBox()
        Me.精準查詢_ch = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.編號_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.簡稱_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.供應商_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.公司地址_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.電話1_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.電話2_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.電話3_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.電話4_tb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.店面地址_tb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.店面電話_tb = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.工廠地址_tb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.聯繫人1_tb = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.聯繫人2_tb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.手機_tb = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.傳真_tb = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.POS_tb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.備註1_tb = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.備註2_tb = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.登入日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.結算日_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.KR1_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.KR2_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.KR3_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PEC_cb = New System.Windows.Forms.ComboBox()
        Me.停用_ch = New System.Windows.Forms.CheckBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.供應商_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.結算日_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KR1_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KR2_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KR3_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.供應商_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "查詢"
        '
        '查詢_tb
        '
        Me.查詢_tb.Location = New System.Drawing.Point(72, 12)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(120, 23)
        Me.查詢_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(208, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "地區編碼"
        '
        '地區編碼_cb
        '
        Me.地區編碼_cb.FormattingEnabled = True
        Me.地區編碼_cb.Location = New System.Drawing.Point(268, 12)
        Me.地區編碼_cb.Name = "地區編碼_cb"
        Me.地區編碼_cb.Size = New System.Drawing.Size(120, 24)
        Me.地區編碼_cb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(404, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "地區"
        '
        '地區_cb
        '
        Me.地區_cb.FormattingEnabled = True
        Me.地區_cb.Location = New System.Drawing.Point(464, 12)
        Me.地區_cb.Name = "地區_cb"
        Me.地區_cb.Size = New System.Drawing.Size(120, 24)
        Me.地區_cb.TabIndex = 5
        '
        '精準查詢_ch
        '
        Me.精準查詢_ch.AutoSize = True
        Me.精準查詢_ch.Location = New System.Drawing.Point(600, 14)
        Me.精準查詢_ch.Name = "精準查詢_ch"
        Me.精準查詢_ch.Size = New System.Drawing.Size(70, 20)
        Me.精準查詢_ch.TabIndex = 6
        Me.精準查詢_ch.Text = "精準查詢"
        Me.精準查詢_ch.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "編號"
        '
        '編號_tb
        '
        Me.編號_tb.Location = New System.Drawing.Point(72, 41)
        Me.編號_tb.Name = "編號_tb"
        Me.編號_tb.Size = New System.Drawing.Size(120, 23)
        Me.編號_tb.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(208, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "簡稱"
        '
        '簡稱_tb
        '
        Me.簡稱_tb.Location = New System.Drawing.Point(268, 41)
        Me.簡稱_tb.Name = "簡稱_tb"
        Me.簡稱_tb.Size = New System.Drawing.Size(120, 23)
        Me.簡稱_tb.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(404, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "供應商"
        '
        '供應商_tb
        '
        Me.供應商_tb.Location = New System.Drawing.Point(464, 41)
        Me.供應商_tb.Name = "供應商_tb"
        Me.供應商_tb.Size = New System.Drawing.Size(120, 23)
        Me.供應商_tb.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(600, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "公司地址"
        '
        '公司地址_tb
        '
        Me.公司地址_tb.Location = New System.Drawing.Point(660, 41)
        Me.公司地址_tb.Name = "公司地址_tb"
        Me.公司地址_tb.Size = New System.Drawing.Size(120, 23)
        Me.公司地址_tb.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "電話1"
        '
        '電話1_tb
        '
        Me.電話1_tb.Location = New System.Drawing.Point(72, 70)
        Me.電話1_tb.Name = "電話1_tb"
        Me.電話1_tb.Size = New System.Drawing.Size(120, 23)
        Me.電話1_tb.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(208, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "電話2"
        '
        '電話2_tb
        '
        Me.電話2_tb.Location = New System.Drawing.Point(268, 70)
        Me.電話2_tb.Name = "電話2_tb"
        Me.電話2_tb.Size = New System.Drawing.Size(120, 23)
        Me.電話2_tb.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(404, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "電話3"
        '
        '電話3_tb
        '
        Me.電話3_tb.Location = New System.Drawing.Point(464, 70)
        Me.電話3_tb.Name = "電話3_tb"
        Me.電話3_tb.Size = New System.Drawing.Size(120, 23)
        Me.電話3_tb.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(600, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "電話4"
        '
        '電話4_tb
        '
        Me.電話4_tb.Location = New System.Drawing.Point(660, 70)
        Me.電話4_tb.Name = "電話4_tb"
        Me.電話4_tb.Size = New System.Drawing.Size(120, 23)
        Me.電話4_tb.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "店面地址"
        '
        '店面地址_tb
        '
        Me.店面地址_tb.Location = New System.Drawing.Point(72, 99)
        Me.店面地址_tb.Name = "店面地址_tb"
        Me.店面地址_tb.Size = New System.Drawing.Size(120, 23)
        Me.店面地址_tb.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(208, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "店面電話"
        '
        '店面電話_tb
        '
        Me.店面電話_tb.Location = New System.Drawing.Point(268, 99)
        Me.店面電話_tb.Name = "店面電話_tb"
        Me.店面電話_tb.Size = New System.Drawing.Size(120, 23)
        Me.店面電話_tb.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(404, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "工廠地址"
        '
        '工廠地址_tb
        '
        Me.工廠地址_tb.Location = New System.Drawing.Point(464, 99)
        Me.工廠地址_tb.Name = "工廠地址_tb"
        Me.工廠地址_tb.Size = New System.Drawing.Size(120, 23)
        Me.工廠地址_tb.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(600, 103)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 16)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "聯繫人1"
        '
        '聯繫人1_tb
        '
        Me.聯繫人1_tb.Location = New System.Drawing.Point(660, 99)
        Me.聯繫人1_tb.Name = "聯繫人1_tb"
        Me.聯繫人1_tb.Size = New System.Drawing.Size(120, 23)
        Me.聯繫人1_tb.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 16)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "聯繫人2"
        '
        '聯繫人2_tb
        '
        Me.聯繫人2_tb.Location = New System.Drawing.Point(72, 128)
        Me.聯繫人2_tb.Name = "聯繫人2_tb"
        Me.聯繫人2_tb.Size = New System.Drawing.Size(120, 23)
        Me.聯繫人2_tb.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(208, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 16)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "手機"
        '
        '手機_tb
        '
        Me.手機_tb.Location = New System.Drawing.Point(268, 128)
        Me.手機_tb.Name = "手機_tb"
        Me.手機_tb.Size = New System.Drawing.Size(120, 23)
        Me.手機_tb.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(404, 132)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 16)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "傳真"
        '
        '傳真_tb
        '
        Me.傳真_tb.Location = New System.Drawing.Point(464, 128)
        Me.傳真_tb.Name = "傳真_tb"
        Me.傳真_tb.Size = New System.Drawing.Size(120, 23)
        Me.傳真_tb.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(600, 132)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 16)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "POS"
        '
        'POS_tb
        '
        Me.POS_tb.Location = New System.Drawing.Point(660, 128)
        Me.POS_tb.Name = "POS_tb"
        Me.POS_tb.Size = New System.Drawing.Size(120, 23)
        Me.POS_tb.TabIndex = 38
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 161)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 16)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "備註1"
        '
        '備註1_tb
        '
        Me.備註1_tb.Location = New System.Drawing.Point(72, 157)
        Me.備註1_tb.Name = "備註1_tb"
        Me.備註1_tb.Size = New System.Drawing.Size(120, 23)
        Me.備註1_tb.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(208, 161)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 16)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "備註2"
        '
        '備註2_tb
        '
        Me.備註2_tb.Location = New System.Drawing.Point(268, 157)
        Me.備註2_tb.Name = "備註2_tb"
        Me.備註2_tb.Size = New System.Drawing.Size(120, 23)
        Me.備註2_tb.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(404, 161)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 16)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "登入日期"
        '
        '登入日期_dtp
        '
        Me.登入日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.登入日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.登入日期_dtp.Location = New System.Drawing.Point(464, 157)
        Me.登入日期_dtp.Name = "登入日期_dtp"
        Me.登入日期_dtp.Size = New System.Drawing.Size(100, 23)
        Me.登入日期_dtp.TabIndex = 44
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(600, 161)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 16)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "結算日"
        '
        '結算日_nud
        '
        Me.結算日_nud.Location = New System.Drawing.Point(660, 157)
        Me.結算日_nud.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.結算日_nud.Name = "結算日_nud"
        Me.結算日_nud.Size = New System.Drawing.Size(84, 23)
        Me.結算日_nud.TabIndex = 46
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 190)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 16)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "KR1"
        '
        'KR1_nud
        '
        Me.KR1_nud.Location = New System.Drawing.Point(72, 186)
        Me.KR1_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KR1_nud.Name = "KR1_nud"
        Me.KR1_nud.Size = New System.Drawing.Size(84, 23)
        Me.KR1_nud.TabIndex = 48
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(208, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 16)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "KR2"
        '
        'KR2_nud
        '
        Me.KR2_nud.Location = New System.Drawing.Point(268, 186)
        Me.KR2_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KR2_nud.Name = "KR2_nud"
        Me.KR2_nud.Size = New System.Drawing.Size(84, 23)
        Me.KR2_nud.TabIndex = 50
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(404, 190)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 16)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "KR3"
        '
        'KR3_nud
        '
        Me.KR3_nud.Location = New System.Drawing.Point(464, 186)
        Me.KR3_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.KR3_nud.Name = "KR3_nud"
        Me.KR3_nud.Size = New System.Drawing.Size(84, 23)
        Me.KR3_nud.TabIndex = 52
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(600, 190)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 16)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "PEC"
        '
        'PEC_cb
        '
        Me.PEC_cb.FormattingEnabled = True
        Me.PEC_cb.Location = New System.Drawing.Point(660, 186)
        Me.PEC_cb.Name = "PEC_cb"
        Me.PEC_cb.Size = New System.Drawing.Size(120, 24)
        Me.PEC_cb.TabIndex = 54
        '
        '停用_ch
        '
        Me.停用_ch.AutoSize = True
        Me.停用_ch.Location = New System.Drawing.Point(12, 217)
        Me.停用_ch.Name = "停用_ch"
        Me.停用_ch.Size = New System.Drawing.Size(46, 20)
        Me.停用_ch.TabIndex = 55
        Me.停用_ch.Text = "停用"
        Me.停用_ch.UseVisualStyleBackColor = True
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 248)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 56
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(93, 248)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增_bt.TabIndex = 57
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.修改_bt.Location = New System.Drawing.Point(174, 248)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(75, 25)
        Me.修改_bt.TabIndex = 58
        Me.修改_bt.Text = "修改"
        Me.修改_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(255, 248)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 59
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '供應商_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.供應商_dgv.AllowUserToAddRows = False
        Me.供應商_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.供應商_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.供應商_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.供應商_dgv.Location = New System.Drawing.Point(12, 281)
        Me.供應商_dgv.Name = "供應商_dgv"
        Me.供應商_dgv.ReadOnly = True
        Me.供應商_dgv.RowHeadersWidth = 5
        Me.供應商_dgv.RowTemplate.Height = 24
        Me.供應商_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.供應商_dgv.Size = New System.Drawing.Size(960, 318)
        Me.供應商_dgv.TabIndex = 60
        '
        '供應商資料表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.查詢_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.地區編碼_cb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.地區_cb)
        Me.Controls.Add(Me.精準查詢_ch)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.編號_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.簡稱_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.供應商_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.公司地址_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.電話1_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.電話2_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.電話3_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.電話4_tb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.店面地址_tb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.店面電話_tb)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.工廠地址_tb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.聯繫人1_tb)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.聯繫人2_tb)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.手機_tb)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.傳真_tb)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.POS_tb)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.備註1_tb)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.備註2_tb)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.登入日期_dtp)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.結算日_nud)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.KR1_nud)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.KR2_nud)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.KR3_nud)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.PEC_cb)
        Me.Controls.Add(Me.停用_ch)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.供應商_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "供應商資料表"
        Me.Text = "供應商資料表"
        CType(Me.結算日_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KR1_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KR2_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KR3_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.供應商_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 查詢_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 地區編碼_cb As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 地區_cb As ComboBox
    Friend WithEvents 精準查詢_ch As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 編號_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 簡稱_tb As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents 供應商_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents 公司地址_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 電話1_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 電話2_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 電話3_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 電話4_tb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents 店面地址_tb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents 店面電話_tb As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents 工廠地址_tb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents 聯繫人1_tb As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents 聯繫人2_tb As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents 手機_tb As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents 傳真_tb As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents POS_tb As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents 備註1_tb As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents 備註2_tb As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents 登入日期_dtp As DateTimePicker
    Friend WithEvents Label23 As Label
    Friend WithEvents 結算日_nud As NumericUpDown
    Friend WithEvents Label24 As Label
    Friend WithEvents KR1_nud As NumericUpDown
    Friend WithEvents Label25 As Label
    Friend WithEvents KR2_nud As NumericUpDown
    Friend WithEvents Label26 As Label
    Friend WithEvents KR3_nud As NumericUpDown
    Friend WithEvents Label27 As Label
    Friend WithEvents PEC_cb As ComboBox
    Friend WithEvents 停用_ch As CheckBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 供應商_dgv As DataGridView
End Class
