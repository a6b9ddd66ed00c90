<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 系統編碼規則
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.級別修改_bt = New System.Windows.Forms.Button()
        Me.級別_cb = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.職稱_dgv = New System.Windows.Forms.DataGridView()
        Me.職稱修改_bt = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.職稱新增_bt = New System.Windows.Forms.Button()
        Me.職稱刪除_bt = New System.Windows.Forms.Button()
        Me.職稱_tb = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.地區編碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.地區碼_dgv = New System.Windows.Forms.DataGridView()
        Me.地區碼修改_bt = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.地區碼新增_bt = New System.Windows.Forms.Button()
        Me.地區碼刪除_bt = New System.Windows.Forms.Button()
        Me.地區_tb = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.倉儲編碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.倉儲狀態_dgv = New System.Windows.Forms.DataGridView()
        Me.倉狀碼修改_bt = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.倉狀碼新增_bt = New System.Windows.Forms.Button()
        Me.倉狀碼刪除_bt = New System.Windows.Forms.Button()
        Me.倉儲狀態_tb = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.訂製編碼_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.料定狀態_dgv = New System.Windows.Forms.DataGridView()
        Me.料定修改_bt = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.料定新增_bt = New System.Windows.Forms.Button()
        Me.料定刪除_bt = New System.Windows.Forms.Button()
        Me.訂製內容_tb = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.低售_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.運費_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.送貨運費_dgv = New System.Windows.Forms.DataGridView()
        Me.送貨修改_bt = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.送貨新增_bt = New System.Windows.Forms.Button()
        Me.送貨刪除_bt = New System.Windows.Forms.Button()
        Me.地點_tb = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.年份_dgv = New System.Windows.Forms.DataGridView()
        Me.年份_修改_bt = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.年份_新增_bt = New System.Windows.Forms.Button()
        Me.年份_刪除_bt = New System.Windows.Forms.Button()
        Me.年份_tb = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.職稱_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.地區碼_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.倉儲狀態_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.料定狀態_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.送貨運費_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.年份_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微軟正黑體", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(986, 34)
        Me.Label3.TabIndex = 241
        Me.Label3.Text = "*  編碼原則對於系統非常重要，如有更動需求請與系統開發商進行討論後再行修改"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.級別修改_bt)
        Me.GroupBox2.Controls.Add(Me.級別_cb)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.職稱_dgv)
        Me.GroupBox2.Controls.Add(Me.職稱修改_bt)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.職稱新增_bt)
        Me.GroupBox2.Controls.Add(Me.職稱刪除_bt)
        Me.GroupBox2.Controls.Add(Me.職稱_tb)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(210, 356)
        Me.GroupBox2.TabIndex = 242
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "職稱清單管理"
        '
        '級別修改_bt
        '
        Me.級別修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.級別修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.級別修改_bt.Location = New System.Drawing.Point(108, 70)
        Me.級別修改_bt.Name = "級別修改_bt"
        Me.級別修改_bt.Size = New System.Drawing.Size(95, 25)
        Me.級別修改_bt.TabIndex = 1006
        Me.級別修改_bt.Text = "級別修改"
        Me.級別修改_bt.UseVisualStyleBackColor = True
        '
        '級別_cb
        '
        Me.級別_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.級別_cb.FormattingEnabled = True
        Me.級別_cb.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09"})
        Me.級別_cb.Location = New System.Drawing.Point(156, 18)
        Me.級別_cb.Name = "級別_cb"
        Me.級別_cb.Size = New System.Drawing.Size(49, 24)
        Me.級別_cb.TabIndex = 1005
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(118, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 16)
        Me.Label32.TabIndex = 231
        Me.Label32.Text = "級別"
        '
        '職稱_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.職稱_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.職稱_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.職稱_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.職稱_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.職稱_dgv.Location = New System.Drawing.Point(6, 96)
        Me.職稱_dgv.Name = "職稱_dgv"
        Me.職稱_dgv.RowHeadersWidth = 5
        Me.職稱_dgv.RowTemplate.Height = 24
        Me.職稱_dgv.Size = New System.Drawing.Size(197, 254)
        Me.職稱_dgv.TabIndex = 222
        '
        '職稱修改_bt
        '
        Me.職稱修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.職稱修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.職稱修改_bt.Location = New System.Drawing.Point(9, 70)
        Me.職稱修改_bt.Name = "職稱修改_bt"
        Me.職稱修改_bt.Size = New System.Drawing.Size(95, 25)
        Me.職稱修改_bt.TabIndex = 224
        Me.職稱修改_bt.Text = "修改"
        Me.職稱修改_bt.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 229
        Me.Label4.Text = "職稱"
        '
        '職稱新增_bt
        '
        Me.職稱新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.職稱新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.職稱新增_bt.Location = New System.Drawing.Point(9, 45)
        Me.職稱新增_bt.Name = "職稱新增_bt"
        Me.職稱新增_bt.Size = New System.Drawing.Size(95, 25)
        Me.職稱新增_bt.TabIndex = 223
        Me.職稱新增_bt.Text = "新增"
        Me.職稱新增_bt.UseVisualStyleBackColor = True
        '
        '職稱刪除_bt
        '
        Me.職稱刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.職稱刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.職稱刪除_bt.Location = New System.Drawing.Point(108, 45)
        Me.職稱刪除_bt.Name = "職稱刪除_bt"
        Me.職稱刪除_bt.Size = New System.Drawing.Size(95, 25)
        Me.職稱刪除_bt.TabIndex = 225
        Me.職稱刪除_bt.Text = "刪除"
        Me.職稱刪除_bt.UseVisualStyleBackColor = True
        '
        '職稱_tb
        '
        Me.職稱_tb.Location = New System.Drawing.Point(42, 19)
        Me.職稱_tb.Name = "職稱_tb"
        Me.職稱_tb.Size = New System.Drawing.Size(73, 23)
        Me.職稱_tb.TabIndex = 227
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.地區編碼_cb)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.地區碼_dgv)
        Me.GroupBox1.Controls.Add(Me.地區碼修改_bt)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.地區碼新增_bt)
        Me.GroupBox1.Controls.Add(Me.地區碼刪除_bt)
        Me.GroupBox1.Controls.Add(Me.地區_tb)
        Me.GroupBox1.Location = New System.Drawing.Point(228, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 356)
        Me.GroupBox1.TabIndex = 243
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "地區碼管理"
        '
        '地區編碼_cb
        '
        Me.地區編碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.地區編碼_cb.FormattingEnabled = True
        Me.地區編碼_cb.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "Y"})
        Me.地區編碼_cb.Location = New System.Drawing.Point(153, 18)
        Me.地區編碼_cb.Name = "地區編碼_cb"
        Me.地區編碼_cb.Size = New System.Drawing.Size(49, 24)
        Me.地區編碼_cb.TabIndex = 1005
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 231
        Me.Label1.Text = "編碼"
        '
        '地區碼_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.地區碼_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.地區碼_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.地區碼_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.地區碼_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.地區碼_dgv.Location = New System.Drawing.Point(5, 70)
        Me.地區碼_dgv.Name = "地區碼_dgv"
        Me.地區碼_dgv.RowHeadersWidth = 5
        Me.地區碼_dgv.RowTemplate.Height = 24
        Me.地區碼_dgv.Size = New System.Drawing.Size(197, 280)
        Me.地區碼_dgv.TabIndex = 222
        '
        '地區碼修改_bt
        '
        Me.地區碼修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.地區碼修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.地區碼修改_bt.Location = New System.Drawing.Point(70, 43)
        Me.地區碼修改_bt.Name = "地區碼修改_bt"
        Me.地區碼修改_bt.Size = New System.Drawing.Size(66, 25)
        Me.地區碼修改_bt.TabIndex = 224
        Me.地區碼修改_bt.Text = "修改"
        Me.地區碼修改_bt.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "地區"
        '
        '地區碼新增_bt
        '
        Me.地區碼新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.地區碼新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.地區碼新增_bt.Location = New System.Drawing.Point(3, 43)
        Me.地區碼新增_bt.Name = "地區碼新增_bt"
        Me.地區碼新增_bt.Size = New System.Drawing.Size(66, 25)
        Me.地區碼新增_bt.TabIndex = 223
        Me.地區碼新增_bt.Text = "新增"
        Me.地區碼新增_bt.UseVisualStyleBackColor = True
        '
        '地區碼刪除_bt
        '
        Me.地區碼刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.地區碼刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.地區碼刪除_bt.Location = New System.Drawing.Point(138, 43)
        Me.地區碼刪除_bt.Name = "地區碼刪除_bt"
        Me.地區碼刪除_bt.Size = New System.Drawing.Size(66, 25)
        Me.地區碼刪除_bt.TabIndex = 225
        Me.地區碼刪除_bt.Text = "刪除"
        Me.地區碼刪除_bt.UseVisualStyleBackColor = True
        '
        '地區_tb
        '
        Me.地區_tb.Location = New System.Drawing.Point(42, 19)
        Me.地區_tb.Name = "地區_tb"
        Me.地區_tb.Size = New System.Drawing.Size(73, 23)
        Me.地區_tb.TabIndex = 227
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.倉儲編碼_cb)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.倉儲狀態_dgv)
        Me.GroupBox3.Controls.Add(Me.倉狀碼修改_bt)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.倉狀碼新增_bt)
        Me.GroupBox3.Controls.Add(Me.倉狀碼刪除_bt)
        Me.GroupBox3.Controls.Add(Me.倉儲狀態_tb)
        Me.GroupBox3.Location = New System.Drawing.Point(444, 39)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 356)
        Me.GroupBox3.TabIndex = 244
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "倉儲狀態"
        '
        '倉儲編碼_cb
        '
        Me.倉儲編碼_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.倉儲編碼_cb.FormattingEnabled = True
        Me.倉儲編碼_cb.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.倉儲編碼_cb.Location = New System.Drawing.Point(153, 18)
        Me.倉儲編碼_cb.Name = "倉儲編碼_cb"
        Me.倉儲編碼_cb.Size = New System.Drawing.Size(49, 24)
        Me.倉儲編碼_cb.TabIndex = 1005
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(118, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 231
        Me.Label5.Text = "編碼"
        '
        '倉儲狀態_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.倉儲狀態_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.倉儲狀態_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.倉儲狀態_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.倉儲狀態_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.倉儲狀態_dgv.Location = New System.Drawing.Point(5, 70)
        Me.倉儲狀態_dgv.Name = "倉儲狀態_dgv"
        Me.倉儲狀態_dgv.RowHeadersWidth = 5
        Me.倉儲狀態_dgv.RowTemplate.Height = 24
        Me.倉儲狀態_dgv.Size = New System.Drawing.Size(197, 280)
        Me.倉儲狀態_dgv.TabIndex = 222
        '
        '倉狀碼修改_bt
        '
        Me.倉狀碼修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.倉狀碼修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.倉狀碼修改_bt.Location = New System.Drawing.Point(70, 43)
        Me.倉狀碼修改_bt.Name = "倉狀碼修改_bt"
        Me.倉狀碼修改_bt.Size = New System.Drawing.Size(66, 25)
        Me.倉狀碼修改_bt.TabIndex = 224
        Me.倉狀碼修改_bt.Text = "修改"
        Me.倉狀碼修改_bt.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 229
        Me.Label6.Text = "狀態"
        '
        '倉狀碼新增_bt
        '
        Me.倉狀碼新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.倉狀碼新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.倉狀碼新增_bt.Location = New System.Drawing.Point(3, 43)
        Me.倉狀碼新增_bt.Name = "倉狀碼新增_bt"
        Me.倉狀碼新增_bt.Size = New System.Drawing.Size(66, 25)
        Me.倉狀碼新增_bt.TabIndex = 223
        Me.倉狀碼新增_bt.Text = "新增"
        Me.倉狀碼新增_bt.UseVisualStyleBackColor = True
        '
        '倉狀碼刪除_bt
        '
        Me.倉狀碼刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.倉狀碼刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.倉狀碼刪除_bt.Location = New System.Drawing.Point(138, 43)
        Me.倉狀碼刪除_bt.Name = "倉狀碼刪除_bt"
        Me.倉狀碼刪除_bt.Size = New System.Drawing.Size(66, 25)
        Me.倉狀碼刪除_bt.TabIndex = 225
        Me.倉狀碼刪除_bt.Text = "刪除"
        Me.倉狀碼刪除_bt.UseVisualStyleBackColor = True
        '
        '倉儲狀態_tb
        '
        Me.倉儲狀態_tb.Location = New System.Drawing.Point(42, 19)
        Me.倉儲狀態_tb.Name = "倉儲狀態_tb"
        Me.倉儲狀態_tb.Size = New System.Drawing.Size(73, 23)
        Me.倉儲狀態_tb.TabIndex = 227
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.訂製編碼_tb)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.料定狀態_dgv)
        Me.GroupBox4.Controls.Add(Me.料定修改_bt)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.料定新增_bt)
        Me.GroupBox4.Controls.Add(Me.料定刪除_bt)
        Me.GroupBox4.Controls.Add(Me.訂製內容_tb)
        Me.GroupBox4.Location = New System.Drawing.Point(660, 39)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(276, 356)
        Me.GroupBox4.TabIndex = 245
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "物料訂製狀態"
        '
        '訂製編碼_tb
        '
        Me.訂製編碼_tb.Location = New System.Drawing.Point(42, 44)
        Me.訂製編碼_tb.Name = "訂製編碼_tb"
        Me.訂製編碼_tb.Size = New System.Drawing.Size(88, 23)
        Me.訂製編碼_tb.TabIndex = 1006
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "編碼"
        '
        '料定狀態_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.料定狀態_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.料定狀態_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.料定狀態_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.料定狀態_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.料定狀態_dgv.Location = New System.Drawing.Point(8, 70)
        Me.料定狀態_dgv.Name = "料定狀態_dgv"
        Me.料定狀態_dgv.RowHeadersWidth = 5
        Me.料定狀態_dgv.RowTemplate.Height = 24
        Me.料定狀態_dgv.Size = New System.Drawing.Size(262, 280)
        Me.料定狀態_dgv.TabIndex = 222
        '
        '料定修改_bt
        '
        Me.料定修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.料定修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.料定修改_bt.Location = New System.Drawing.Point(204, 43)
        Me.料定修改_bt.Name = "料定修改_bt"
        Me.料定修改_bt.Size = New System.Drawing.Size(66, 25)
        Me.料定修改_bt.TabIndex = 224
        Me.料定修改_bt.Text = "修改"
        Me.料定修改_bt.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 229
        Me.Label8.Text = "訂製"
        '
        '料定新增_bt
        '
        Me.料定新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.料定新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.料定新增_bt.Location = New System.Drawing.Point(204, 17)
        Me.料定新增_bt.Name = "料定新增_bt"
        Me.料定新增_bt.Size = New System.Drawing.Size(66, 25)
        Me.料定新增_bt.TabIndex = 223
        Me.料定新增_bt.Text = "新增"
        Me.料定新增_bt.UseVisualStyleBackColor = True
        '
        '料定刪除_bt
        '
        Me.料定刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.料定刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.料定刪除_bt.Location = New System.Drawing.Point(136, 43)
        Me.料定刪除_bt.Name = "料定刪除_bt"
        Me.料定刪除_bt.Size = New System.Drawing.Size(66, 25)
        Me.料定刪除_bt.TabIndex = 225
        Me.料定刪除_bt.Text = "刪除"
        Me.料定刪除_bt.UseVisualStyleBackColor = True
        '
        '訂製內容_tb
        '
        Me.訂製內容_tb.Location = New System.Drawing.Point(42, 19)
        Me.訂製內容_tb.Name = "訂製內容_tb"
        Me.訂製內容_tb.Size = New System.Drawing.Size(160, 23)
        Me.訂製內容_tb.TabIndex = 227
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.低售_tb)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.運費_tb)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.送貨運費_dgv)
        Me.GroupBox5.Controls.Add(Me.送貨修改_bt)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.送貨新增_bt)
        Me.GroupBox5.Controls.Add(Me.送貨刪除_bt)
        Me.GroupBox5.Controls.Add(Me.地點_tb)
        Me.GroupBox5.Location = New System.Drawing.Point(942, 39)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(276, 356)
        Me.GroupBox5.TabIndex = 246
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "送貨起車參數"
        '
        '低售_tb
        '
        Me.低售_tb.Location = New System.Drawing.Point(42, 45)
        Me.低售_tb.Name = "低售_tb"
        Me.低售_tb.Size = New System.Drawing.Size(88, 23)
        Me.低售_tb.TabIndex = 1008
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 16)
        Me.Label11.TabIndex = 1007
        Me.Label11.Text = "低售"
        '
        '運費_tb
        '
        Me.運費_tb.Location = New System.Drawing.Point(173, 19)
        Me.運費_tb.Name = "運費_tb"
        Me.運費_tb.Size = New System.Drawing.Size(88, 23)
        Me.運費_tb.TabIndex = 1006
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(136, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 231
        Me.Label9.Text = "運費"
        '
        '送貨運費_dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.送貨運費_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.送貨運費_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.送貨運費_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.送貨運費_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.送貨運費_dgv.Location = New System.Drawing.Point(8, 96)
        Me.送貨運費_dgv.Name = "送貨運費_dgv"
        Me.送貨運費_dgv.RowHeadersWidth = 5
        Me.送貨運費_dgv.RowTemplate.Height = 24
        Me.送貨運費_dgv.Size = New System.Drawing.Size(262, 254)
        Me.送貨運費_dgv.TabIndex = 222
        '
        '送貨修改_bt
        '
        Me.送貨修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.送貨修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.送貨修改_bt.Location = New System.Drawing.Point(95, 70)
        Me.送貨修改_bt.Name = "送貨修改_bt"
        Me.送貨修改_bt.Size = New System.Drawing.Size(85, 25)
        Me.送貨修改_bt.TabIndex = 224
        Me.送貨修改_bt.Text = "修改"
        Me.送貨修改_bt.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 16)
        Me.Label10.TabIndex = 229
        Me.Label10.Text = "地點"
        '
        '送貨新增_bt
        '
        Me.送貨新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.送貨新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.送貨新增_bt.Location = New System.Drawing.Point(8, 70)
        Me.送貨新增_bt.Name = "送貨新增_bt"
        Me.送貨新增_bt.Size = New System.Drawing.Size(85, 25)
        Me.送貨新增_bt.TabIndex = 223
        Me.送貨新增_bt.Text = "新增"
        Me.送貨新增_bt.UseVisualStyleBackColor = True
        '
        '送貨刪除_bt
        '
        Me.送貨刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.送貨刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.送貨刪除_bt.Location = New System.Drawing.Point(182, 70)
        Me.送貨刪除_bt.Name = "送貨刪除_bt"
        Me.送貨刪除_bt.Size = New System.Drawing.Size(85, 25)
        Me.送貨刪除_bt.TabIndex = 225
        Me.送貨刪除_bt.Text = "刪除"
        Me.送貨刪除_bt.UseVisualStyleBackColor = True
        '
        '地點_tb
        '
        Me.地點_tb.Location = New System.Drawing.Point(42, 19)
        Me.地點_tb.Name = "地點_tb"
        Me.地點_tb.Size = New System.Drawing.Size(88, 23)
        Me.地點_tb.TabIndex = 227
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.年份_dgv)
        Me.GroupBox6.Controls.Add(Me.年份_修改_bt)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.年份_新增_bt)
        Me.GroupBox6.Controls.Add(Me.年份_刪除_bt)
        Me.GroupBox6.Controls.Add(Me.年份_tb)
        Me.GroupBox6.Location = New System.Drawing.Point(1224, 39)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(99, 356)
        Me.GroupBox6.TabIndex = 681
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "報表及對帳單年份清單"
        '
        '年份_dgv
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.年份_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.年份_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.年份_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.年份_dgv.Location = New System.Drawing.Point(6, 133)
        Me.年份_dgv.Name = "年份_dgv"
        Me.年份_dgv.RowHeadersWidth = 5
        Me.年份_dgv.RowTemplate.Height = 24
        Me.年份_dgv.Size = New System.Drawing.Size(86, 217)
        Me.年份_dgv.TabIndex = 222
        '
        '年份_修改_bt
        '
        Me.年份_修改_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.年份_修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.年份_修改_bt.Location = New System.Drawing.Point(6, 82)
        Me.年份_修改_bt.Name = "年份_修改_bt"
        Me.年份_修改_bt.Size = New System.Drawing.Size(86, 25)
        Me.年份_修改_bt.TabIndex = 224
        Me.年份_修改_bt.Text = "修改"
        Me.年份_修改_bt.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 16)
        Me.Label12.TabIndex = 229
        Me.Label12.Text = "年份"
        '
        '年份_新增_bt
        '
        Me.年份_新增_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.年份_新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.年份_新增_bt.Location = New System.Drawing.Point(6, 56)
        Me.年份_新增_bt.Name = "年份_新增_bt"
        Me.年份_新增_bt.Size = New System.Drawing.Size(86, 25)
        Me.年份_新增_bt.TabIndex = 223
        Me.年份_新增_bt.Text = "新增"
        Me.年份_新增_bt.UseVisualStyleBackColor = True
        '
        '年份_刪除_bt
        '
        Me.年份_刪除_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.年份_刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.年份_刪除_bt.Location = New System.Drawing.Point(6, 107)
        Me.年份_刪除_bt.Name = "年份_刪除_bt"
        Me.年份_刪除_bt.Size = New System.Drawing.Size(86, 25)
        Me.年份_刪除_bt.TabIndex = 225
        Me.年份_刪除_bt.Text = "刪除"
        Me.年份_刪除_bt.UseVisualStyleBackColor = True
        '
        '年份_tb
        '
        Me.年份_tb.Location = New System.Drawing.Point(37, 32)
        Me.年份_tb.Name = "年份_tb"
        Me.年份_tb.Size = New System.Drawing.Size(55, 23)
        Me.年份_tb.TabIndex = 227
        '
        '系統編碼規則
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1490, 681)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "系統編碼規則"
        Me.Text = "系統編碼規則"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.職稱_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.地區碼_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.倉儲狀態_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.料定狀態_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.送貨運費_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.年份_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents 級別修改_bt As System.Windows.Forms.Button
    Friend WithEvents 級別_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents 職稱_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 職稱修改_bt As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 職稱新增_bt As System.Windows.Forms.Button
    Friend WithEvents 職稱刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 職稱_tb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents 地區編碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 地區碼_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 地區碼修改_bt As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 地區碼新增_bt As System.Windows.Forms.Button
    Friend WithEvents 地區碼刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 地區_tb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents 倉儲編碼_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 倉儲狀態_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 倉狀碼修改_bt As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents 倉狀碼新增_bt As System.Windows.Forms.Button
    Friend WithEvents 倉狀碼刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 倉儲狀態_tb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents 訂製編碼_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 料定狀態_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 料定修改_bt As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 料定新增_bt As System.Windows.Forms.Button
    Friend WithEvents 料定刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 訂製內容_tb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents 低售_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 運費_tb As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 送貨運費_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 送貨修改_bt As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents 送貨新增_bt As System.Windows.Forms.Button
    Friend WithEvents 送貨刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 地點_tb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents 年份_dgv As System.Windows.Forms.DataGridView
    Friend WithEvents 年份_修改_bt As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents 年份_新增_bt As System.Windows.Forms.Button
    Friend WithEvents 年份_刪除_bt As System.Windows.Forms.Button
    Friend WithEvents 年份_tb As System.Windows.Forms.TextBox
End Class
