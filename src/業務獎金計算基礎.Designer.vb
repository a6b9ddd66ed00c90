<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 業務獎金計算基礎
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.彙總1_dgv = New System.Windows.Forms.DataGridView()
        Me.基礎_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.階級1_nud = New System.Windows.Forms.NumericUpDown()
        Me.比例1_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.比例2_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.階級2_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.比例3_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.階級3_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.比例4_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.階級4_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.比例5_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.階級5_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.比例6_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.階級6_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.比例7_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.階級7_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.比例8_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.階級8_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.比例9_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.階級9_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.比例10_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.階級10_nud = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        CType(Me.彙總1_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級1_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例1_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例2_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級2_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例3_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級3_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例4_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級4_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例5_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級5_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例6_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級6_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例7_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級7_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例8_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級8_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例9_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級9_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.比例10_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.階級10_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCellStyle3
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.彙總1_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.彙總1_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.彙總1_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.彙總1_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.彙總1_dgv.Location = New System.Drawing.Point(5, 85)
        Me.彙總1_dgv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.彙總1_dgv.Name = "彙總1_dgv"
        Me.彙總1_dgv.RowHeadersWidth = 5
        Me.彙總1_dgv.RowTemplate.Height = 24
        Me.彙總1_dgv.Size = New System.Drawing.Size(1311, 509)
        Me.彙總1_dgv.TabIndex = 967
        '
        '基礎_tb
        '
        Me.基礎_tb.Location = New System.Drawing.Point(45, 4)
        Me.基礎_tb.Name = "基礎_tb"
        Me.基礎_tb.Size = New System.Drawing.Size(100, 23)
        Me.基礎_tb.TabIndex = 968
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 969
        Me.Label1.Text = "基礎"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 970
        Me.Label2.Text = "階級1"
        '
        '階級1_nud
        '
        Me.階級1_nud.Location = New System.Drawing.Point(48, 33)
        Me.階級1_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級1_nud.Name = "階級1_nud"
        Me.階級1_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級1_nud.TabIndex = 971
        Me.階級1_nud.ThousandsSeparator = True
        '
        '比例1_nud
        '
        Me.比例1_nud.Location = New System.Drawing.Point(48, 58)
        Me.比例1_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例1_nud.Name = "比例1_nud"
        Me.比例1_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例1_nud.TabIndex = 973
        Me.比例1_nud.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 972
        Me.Label3.Text = "比例1"
        '
        '比例2_nud
        '
        Me.比例2_nud.Location = New System.Drawing.Point(176, 58)
        Me.比例2_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例2_nud.Name = "比例2_nud"
        Me.比例2_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例2_nud.TabIndex = 977
        Me.比例2_nud.ThousandsSeparator = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(135, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 976
        Me.Label4.Text = "比例2"
        '
        '階級2_nud
        '
        Me.階級2_nud.Location = New System.Drawing.Point(176, 33)
        Me.階級2_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級2_nud.Name = "階級2_nud"
        Me.階級2_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級2_nud.TabIndex = 975
        Me.階級2_nud.ThousandsSeparator = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(135, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 16)
        Me.Label5.TabIndex = 974
        Me.Label5.Text = "階級2"
        '
        '比例3_nud
        '
        Me.比例3_nud.Location = New System.Drawing.Point(304, 58)
        Me.比例3_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例3_nud.Name = "比例3_nud"
        Me.比例3_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例3_nud.TabIndex = 981
        Me.比例3_nud.ThousandsSeparator = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(263, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 16)
        Me.Label6.TabIndex = 980
        Me.Label6.Text = "比例3"
        '
        '階級3_nud
        '
        Me.階級3_nud.Location = New System.Drawing.Point(304, 33)
        Me.階級3_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級3_nud.Name = "階級3_nud"
        Me.階級3_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級3_nud.TabIndex = 979
        Me.階級3_nud.ThousandsSeparator = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(263, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 16)
        Me.Label7.TabIndex = 978
        Me.Label7.Text = "階級3"
        '
        '比例4_nud
        '
        Me.比例4_nud.Location = New System.Drawing.Point(432, 58)
        Me.比例4_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例4_nud.Name = "比例4_nud"
        Me.比例4_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例4_nud.TabIndex = 985
        Me.比例4_nud.ThousandsSeparator = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(391, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 16)
        Me.Label8.TabIndex = 984
        Me.Label8.Text = "比例4"
        '
        '階級4_nud
        '
        Me.階級4_nud.Location = New System.Drawing.Point(432, 33)
        Me.階級4_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級4_nud.Name = "階級4_nud"
        Me.階級4_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級4_nud.TabIndex = 983
        Me.階級4_nud.ThousandsSeparator = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(391, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 16)
        Me.Label9.TabIndex = 982
        Me.Label9.Text = "階級4"
        '
        '比例5_nud
        '
        Me.比例5_nud.Location = New System.Drawing.Point(560, 58)
        Me.比例5_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例5_nud.Name = "比例5_nud"
        Me.比例5_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例5_nud.TabIndex = 989
        Me.比例5_nud.ThousandsSeparator = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(519, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 16)
        Me.Label10.TabIndex = 988
        Me.Label10.Text = "比例5"
        '
        '階級5_nud
        '
        Me.階級5_nud.Location = New System.Drawing.Point(560, 33)
        Me.階級5_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級5_nud.Name = "階級5_nud"
        Me.階級5_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級5_nud.TabIndex = 987
        Me.階級5_nud.ThousandsSeparator = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(519, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 986
        Me.Label11.Text = "階級5"
        '
        '比例6_nud
        '
        Me.比例6_nud.Location = New System.Drawing.Point(688, 57)
        Me.比例6_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例6_nud.Name = "比例6_nud"
        Me.比例6_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例6_nud.TabIndex = 993
        Me.比例6_nud.ThousandsSeparator = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(647, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 16)
        Me.Label12.TabIndex = 992
        Me.Label12.Text = "比例6"
        '
        '階級6_nud
        '
        Me.階級6_nud.Location = New System.Drawing.Point(688, 32)
        Me.階級6_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級6_nud.Name = "階級6_nud"
        Me.階級6_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級6_nud.TabIndex = 991
        Me.階級6_nud.ThousandsSeparator = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(647, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 16)
        Me.Label13.TabIndex = 990
        Me.Label13.Text = "階級6"
        '
        '比例7_nud
        '
        Me.比例7_nud.Location = New System.Drawing.Point(816, 58)
        Me.比例7_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例7_nud.Name = "比例7_nud"
        Me.比例7_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例7_nud.TabIndex = 997
        Me.比例7_nud.ThousandsSeparator = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(775, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 16)
        Me.Label14.TabIndex = 996
        Me.Label14.Text = "比例7"
        '
        '階級7_nud
        '
        Me.階級7_nud.Location = New System.Drawing.Point(816, 33)
        Me.階級7_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級7_nud.Name = "階級7_nud"
        Me.階級7_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級7_nud.TabIndex = 995
        Me.階級7_nud.ThousandsSeparator = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(775, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 16)
        Me.Label15.TabIndex = 994
        Me.Label15.Text = "階級7"
        '
        '比例8_nud
        '
        Me.比例8_nud.Location = New System.Drawing.Point(944, 57)
        Me.比例8_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例8_nud.Name = "比例8_nud"
        Me.比例8_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例8_nud.TabIndex = 1001
        Me.比例8_nud.ThousandsSeparator = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(903, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 16)
        Me.Label16.TabIndex = 1000
        Me.Label16.Text = "比例8"
        '
        '階級8_nud
        '
        Me.階級8_nud.Location = New System.Drawing.Point(944, 32)
        Me.階級8_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級8_nud.Name = "階級8_nud"
        Me.階級8_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級8_nud.TabIndex = 999
        Me.階級8_nud.ThousandsSeparator = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(903, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 16)
        Me.Label17.TabIndex = 998
        Me.Label17.Text = "階級8"
        '
        '比例9_nud
        '
        Me.比例9_nud.Location = New System.Drawing.Point(1072, 57)
        Me.比例9_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例9_nud.Name = "比例9_nud"
        Me.比例9_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例9_nud.TabIndex = 1005
        Me.比例9_nud.ThousandsSeparator = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(1031, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 16)
        Me.Label18.TabIndex = 1004
        Me.Label18.Text = "比例9"
        '
        '階級9_nud
        '
        Me.階級9_nud.Location = New System.Drawing.Point(1072, 32)
        Me.階級9_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級9_nud.Name = "階級9_nud"
        Me.階級9_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級9_nud.TabIndex = 1003
        Me.階級9_nud.ThousandsSeparator = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1031, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 16)
        Me.Label19.TabIndex = 1002
        Me.Label19.Text = "階級9"
        '
        '比例10_nud
        '
        Me.比例10_nud.Location = New System.Drawing.Point(1203, 57)
        Me.比例10_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.比例10_nud.Name = "比例10_nud"
        Me.比例10_nud.Size = New System.Drawing.Size(84, 23)
        Me.比例10_nud.TabIndex = 1009
        Me.比例10_nud.ThousandsSeparator = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1158, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 16)
        Me.Label20.TabIndex = 1008
        Me.Label20.Text = "比例10"
        '
        '階級10_nud
        '
        Me.階級10_nud.Location = New System.Drawing.Point(1203, 32)
        Me.階級10_nud.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.階級10_nud.Name = "階級10_nud"
        Me.階級10_nud.Size = New System.Drawing.Size(84, 23)
        Me.階級10_nud.TabIndex = 1007
        Me.階級10_nud.ThousandsSeparator = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(1158, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 16)
        Me.Label21.TabIndex = 1006
        Me.Label21.Text = "階級10"
        '
        '新增_bt
        '
        Me.新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(149, 3)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(80, 25)
        Me.新增_bt.TabIndex = 1187
        Me.新增_bt.Text = "新增" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.修改_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.修改_bt.Location = New System.Drawing.Point(232, 3)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(80, 25)
        Me.修改_bt.TabIndex = 1188
        Me.修改_bt.Text = "修改"
        Me.修改_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(316, 3)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(80, 25)
        Me.刪除_bt.TabIndex = 1189
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '業務獎金計算基礎
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1322, 600)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.比例10_nud)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.階級10_nud)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.比例9_nud)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.階級9_nud)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.比例8_nud)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.階級8_nud)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.比例7_nud)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.階級7_nud)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.比例6_nud)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.階級6_nud)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.比例5_nud)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.階級5_nud)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.比例4_nud)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.階級4_nud)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.比例3_nud)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.階級3_nud)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.比例2_nud)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.階級2_nud)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.比例1_nud)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.階級1_nud)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.基礎_tb)
        Me.Controls.Add(Me.彙總1_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "業務獎金計算基礎"
        Me.Text = "業務獎金計算基礎"
        CType(Me.彙總1_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級1_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例1_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例2_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級2_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例3_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級3_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例4_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級4_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例5_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級5_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例6_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級6_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例7_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級7_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例8_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級8_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例9_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級9_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.比例10_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.階級10_nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 彙總1_dgv As DataGridView
    Friend WithEvents 基礎_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents 階級1_nud As NumericUpDown
    Friend WithEvents 比例1_nud As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents 比例2_nud As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents 階級2_nud As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents 比例3_nud As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents 階級3_nud As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents 比例4_nud As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents 階級4_nud As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents 比例5_nud As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents 階級5_nud As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents 比例6_nud As NumericUpDown
    Friend WithEvents Label12 As Label
    Friend WithEvents 階級6_nud As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents 比例7_nud As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents 階級7_nud As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents 比例8_nud As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents 階級8_nud As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents 比例9_nud As NumericUpDown
    Friend WithEvents Label18 As Label
    Friend WithEvents 階級9_nud As NumericUpDown
    Friend WithEvents Label19 As Label
    Friend WithEvents 比例10_nud As NumericUpDown
    Friend WithEvents Label20 As Label
    Friend WithEvents 階級10_nud As NumericUpDown
    Friend WithEvents Label21 As Label
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents 刪除_bt As Button
End Class
