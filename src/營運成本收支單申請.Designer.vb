<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 營運成本收支單申請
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.營運成本收支單號_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.申請日期_dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.幣別_cb = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.選擇項次_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.關鍵字查詢會計科目_tb = New System.Windows.Forms.TextBox()
        Me.未審核_bt = New System.Windows.Forms.Button()
        Me.已審核_bt = New System.Windows.Forms.Button()
        Me.已作廢_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.新增項次_bt = New System.Windows.Forms.Button()
        Me.刪除項次_bt = New System.Windows.Forms.Button()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.科目查詢_bt = New System.Windows.Forms.Button()
        Me.公帳控制表_dgv = New System.Windows.Forms.DataGridView()
        Me.費用清單_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.公帳控制表_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.費用清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "營運成本收支單號"
        '
        '營運成本收支單號_tb
        '
        Me.營運成本收支單號_tb.Location = New System.Drawing.Point(132, 12)
        Me.營運成本收支單號_tb.Name = "營運成本收支單號_tb"
        Me.營運成本收支單號_tb.Size = New System.Drawing.Size(120, 23)
        Me.營運成本收支單號_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(268, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "申請日期"
        '
        '申請日期_dtp
        '
        Me.申請日期_dtp.CustomFormat = "yyyy/MM/dd"
        Me.申請日期_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.申請日期_dtp.Location = New System.Drawing.Point(388, 12)
        Me.申請日期_dtp.Name = "申請日期_dtp"
        Me.申請日期_dtp.Size = New System.Drawing.Size(100, 23)
        Me.申請日期_dtp.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(524, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "幣別"
        '
        '幣別_cb
        '
        Me.幣別_cb.FormattingEnabled = True
        Me.幣別_cb.Items.AddRange(New Object() {"台幣現金", "人民幣現金"})
        Me.幣別_cb.Location = New System.Drawing.Point(644, 12)
        Me.幣別_cb.Name = "幣別_cb"
        Me.幣別_cb.Size = New System.Drawing.Size(120, 24)
        Me.幣別_cb.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "選擇項次"
        '
        '選擇項次_tb
        '
        Me.選擇項次_tb.Location = New System.Drawing.Point(132, 41)
        Me.選擇項次_tb.Name = "選擇項次_tb"
        Me.選擇項次_tb.Size = New System.Drawing.Size(120, 23)
        Me.選擇項次_tb.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(268, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "第一階編號"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(388, 41)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox2.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(524, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "第二階編號"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(644, 41)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox4.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "會計科目編號"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(132, 70)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox6.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(268, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "關鍵字查詢會計科目"
        '
        '關鍵字查詢會計科目_tb
        '
        Me.關鍵字查詢會計科目_tb.Location = New System.Drawing.Point(388, 70)
        Me.關鍵字查詢會計科目_tb.Name = "關鍵字查詢會計科目_tb"
        Me.關鍵字查詢會計科目_tb.Size = New System.Drawing.Size(120, 23)
        Me.關鍵字查詢會計科目_tb.TabIndex = 15
        '
        '未審核_bt
        '
        Me.未審核_bt.Location = New System.Drawing.Point(12, 103)
        Me.未審核_bt.Name = "未審核_bt"
        Me.未審核_bt.Size = New System.Drawing.Size(75, 25)
        Me.未審核_bt.TabIndex = 16
        Me.未審核_bt.Text = "未審核"
        Me.未審核_bt.UseVisualStyleBackColor = True
        '
        '已審核_bt
        '
        Me.已審核_bt.Location = New System.Drawing.Point(93, 103)
        Me.已審核_bt.Name = "已審核_bt"
        Me.已審核_bt.Size = New System.Drawing.Size(75, 25)
        Me.已審核_bt.TabIndex = 17
        Me.已審核_bt.Text = "已審核"
        Me.已審核_bt.UseVisualStyleBackColor = True
        '
        '已作廢_bt
        '
        Me.已作廢_bt.Location = New System.Drawing.Point(174, 103)
        Me.已作廢_bt.Name = "已作廢_bt"
        Me.已作廢_bt.Size = New System.Drawing.Size(75, 25)
        Me.已作廢_bt.TabIndex = 18
        Me.已作廢_bt.Text = "已作廢"
        Me.已作廢_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(255, 103)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增_bt.TabIndex = 19
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(336, 103)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 20
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '新增項次_bt
        '
        Me.新增項次_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增項次_bt.Location = New System.Drawing.Point(417, 103)
        Me.新增項次_bt.Name = "新增項次_bt"
        Me.新增項次_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增項次_bt.TabIndex = 21
        Me.新增項次_bt.Text = "新增項次"
        Me.新增項次_bt.UseVisualStyleBackColor = True
        '
        '刪除項次_bt
        '
        Me.刪除項次_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除項次_bt.Location = New System.Drawing.Point(498, 103)
        Me.刪除項次_bt.Name = "刪除項次_bt"
        Me.刪除項次_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除項次_bt.TabIndex = 22
        Me.刪除項次_bt.Text = "刪除項次"
        Me.刪除項次_bt.UseVisualStyleBackColor = True
        '
        '存檔_bt
        '
        Me.存檔_bt.Location = New System.Drawing.Point(579, 103)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(75, 25)
        Me.存檔_bt.TabIndex = 23
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '科目查詢_bt
        '
        Me.科目查詢_bt.Location = New System.Drawing.Point(660, 103)
        Me.科目查詢_bt.Name = "科目查詢_bt"
        Me.科目查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.科目查詢_bt.TabIndex = 24
        Me.科目查詢_bt.Text = "科目查詢"
        Me.科目查詢_bt.UseVisualStyleBackColor = True
        '
        '公帳控制表_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.公帳控制表_dgv.AllowUserToAddRows = False
        Me.公帳控制表_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.公帳控制表_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.公帳控制表_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.公帳控制表_dgv.Location = New System.Drawing.Point(12, 136)
        Me.公帳控制表_dgv.Name = "公帳控制表_dgv"
        Me.公帳控制表_dgv.ReadOnly = True
        Me.公帳控制表_dgv.RowHeadersWidth = 5
        Me.公帳控制表_dgv.RowTemplate.Height = 24
        Me.公帳控制表_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.公帳控制表_dgv.Size = New System.Drawing.Size(330, 463)
        Me.公帳控制表_dgv.TabIndex = 25
        '
        '費用清單_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.費用清單_dgv.AllowUserToAddRows = False
        Me.費用清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.費用清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.費用清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.費用清單_dgv.Location = New System.Drawing.Point(348, 136)
        Me.費用清單_dgv.Name = "費用清單_dgv"
        Me.費用清單_dgv.RowHeadersWidth = 5
        Me.費用清單_dgv.RowTemplate.Height = 24
        Me.費用清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.費用清單_dgv.Size = New System.Drawing.Size(624, 463)
        Me.費用清單_dgv.TabIndex = 26
        '
        '營運成本收支單申請
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.營運成本收支單號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.申請日期_dtp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.幣別_cb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.選擇項次_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.關鍵字查詢會計科目_tb)
        Me.Controls.Add(Me.未審核_bt)
        Me.Controls.Add(Me.已審核_bt)
        Me.Controls.Add(Me.已作廢_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.新增項次_bt)
        Me.Controls.Add(Me.刪除項次_bt)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.科目查詢_bt)
        Me.Controls.Add(Me.公帳控制表_dgv)
        Me.Controls.Add(Me.費用清單_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "營運成本收支單申請"
        Me.Text = "營運成本收支單申請"
        CType(Me.公帳控制表_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.費用清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 營運成本收支單號_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 申請日期_dtp As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents 幣別_cb As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 選擇項次_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 關鍵字查詢會計科目_tb As TextBox
    Friend WithEvents 未審核_bt As Button
    Friend WithEvents 已審核_bt As Button
    Friend WithEvents 已作廢_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 新增項次_bt As Button
    Friend WithEvents 刪除項次_bt As Button
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 科目查詢_bt As Button
    Friend WithEvents 公帳控制表_dgv As DataGridView
    Friend WithEvents 費用清單_dgv As DataGridView
End Class
