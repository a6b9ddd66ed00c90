<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 人事資料表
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
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.編號_tb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.姓名_tb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.性別_cb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.身分證_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.住址_tb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.電話_tb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.手機_tb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.職務_cb = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.備註_tb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.到職日_dtp = New System.Windows.Forms.DateTimePicker()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.人事_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.人事_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "流水號"
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(60, 12)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(120, 23)
        Me.流水號_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(196, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "編號"
        '
        '編號_tb
        '
        Me.編號_tb.Location = New System.Drawing.Point(244, 12)
        Me.編號_tb.Name = "編號_tb"
        Me.編號_tb.Size = New System.Drawing.Size(120, 23)
        Me.編號_tb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(380, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "姓名"
        '
        '姓名_tb
        '
        Me.姓名_tb.Location = New System.Drawing.Point(428, 12)
        Me.姓名_tb.Name = "姓名_tb"
        Me.姓名_tb.Size = New System.Drawing.Size(120, 23)
        Me.姓名_tb.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(564, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "性別"
        '
        '性別_cb
        '
        Me.性別_cb.FormattingEnabled = True
        Me.性別_cb.Items.AddRange(New Object() {"男", "女"})
        Me.性別_cb.Location = New System.Drawing.Point(612, 12)
        Me.性別_cb.Name = "性別_cb"
        Me.性別_cb.Size = New System.Drawing.Size(120, 24)
        Me.性別_cb.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(748, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "身分證"
        '
        '身分證_tb
        '
        Me.身分證_tb.Location = New System.Drawing.Point(796, 12)
        Me.身分證_tb.Name = "身分證_tb"
        Me.身分證_tb.Size = New System.Drawing.Size(120, 23)
        Me.身分證_tb.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "住址"
        '
        '住址_tb
        '
        Me.住址_tb.Location = New System.Drawing.Point(60, 41)
        Me.住址_tb.Name = "住址_tb"
        Me.住址_tb.Size = New System.Drawing.Size(120, 23)
        Me.住址_tb.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(196, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "電話"
        '
        '電話_tb
        '
        Me.電話_tb.Location = New System.Drawing.Point(244, 41)
        Me.電話_tb.Name = "電話_tb"
        Me.電話_tb.Size = New System.Drawing.Size(120, 23)
        Me.電話_tb.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(380, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "手機"
        '
        '手機_tb
        '
        Me.手機_tb.Location = New System.Drawing.Point(428, 41)
        Me.手機_tb.Name = "手機_tb"
        Me.手機_tb.Size = New System.Drawing.Size(120, 23)
        Me.手機_tb.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(564, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "職務"
        '
        '職務_cb
        '
        Me.職務_cb.FormattingEnabled = True
        Me.職務_cb.Location = New System.Drawing.Point(612, 41)
        Me.職務_cb.Name = "職務_cb"
        Me.職務_cb.Size = New System.Drawing.Size(120, 24)
        Me.職務_cb.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(748, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "備註"
        '
        '備註_tb
        '
        Me.備註_tb.Location = New System.Drawing.Point(796, 41)
        Me.備註_tb.Name = "備註_tb"
        Me.備註_tb.Size = New System.Drawing.Size(120, 23)
        Me.備註_tb.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(260, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "到職日"
        '
        '到職日_dtp
        '
        Me.到職日_dtp.CustomFormat = "yyyy/MM/dd"
        Me.到職日_dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.到職日_dtp.Location = New System.Drawing.Point(308, 74)
        Me.到職日_dtp.Name = "到職日_dtp"
        Me.到職日_dtp.Size = New System.Drawing.Size(120, 23)
        Me.到職日_dtp.TabIndex = 25
        '
        '新增_bt
        '
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(12, 74)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增_bt.TabIndex = 20
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.修改_bt.Location = New System.Drawing.Point(93, 74)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(75, 25)
        Me.修改_bt.TabIndex = 21
        Me.修改_bt.Text = "修改"
        Me.修改_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(174, 74)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 22
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '人事_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.人事_dgv.AllowUserToAddRows = False
        Me.人事_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.人事_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.人事_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.人事_dgv.Location = New System.Drawing.Point(12, 107)
        Me.人事_dgv.Name = "人事_dgv"
        Me.人事_dgv.ReadOnly = True
        Me.人事_dgv.RowHeadersWidth = 5
        Me.人事_dgv.RowTemplate.Height = 24
        Me.人事_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.人事_dgv.Size = New System.Drawing.Size(960, 492)
        Me.人事_dgv.TabIndex = 23
        '
        '人事資料表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.流水號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.編號_tb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.姓名_tb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.性別_cb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.身分證_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.住址_tb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.電話_tb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.手機_tb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.職務_cb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.備註_tb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.到職日_dtp)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.人事_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "人事資料表"
        Me.Text = "人事資料表"
        CType(Me.人事_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 流水號_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 編號_tb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 姓名_tb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 性別_cb As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 身分證_tb As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents 住址_tb As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents 電話_tb As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents 手機_tb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 職務_cb As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents 備註_tb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents 到職日_dtp As DateTimePicker
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 人事_dgv As DataGridView
End Class
