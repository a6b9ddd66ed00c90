<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 會計科目管理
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.英文名稱_tb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.統制科目_cb = New System.Windows.Forms.CheckBox()
        Me.抵銷科目_cb = New System.Windows.Forms.CheckBox()
        Me.停用_cb = New System.Windows.Forms.CheckBox()
        Me.顯示_cb = New System.Windows.Forms.CheckBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.會計科目_dgv = New System.Windows.Forms.DataGridView()
        CType(Me.會計科目_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "第一階"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(84, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "第一階編號"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(292, 12)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(428, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "第二階"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(500, 12)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox3.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(636, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "第二階編號"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(708, 12)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox4.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "查詢層級"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBox5.Location = New System.Drawing.Point(84, 41)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox5.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(220, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "層級"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBox6.Location = New System.Drawing.Point(292, 41)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox6.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(428, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "會計科目"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(500, 41)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(120, 23)
        Me.TextBox8.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(636, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "編號"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(708, 41)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(120, 23)
        Me.TextBox16.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "英文名稱"
        '
        '英文名稱_tb
        '
        Me.英文名稱_tb.Location = New System.Drawing.Point(84, 70)
        Me.英文名稱_tb.Name = "英文名稱_tb"
        Me.英文名稱_tb.Size = New System.Drawing.Size(120, 23)
        Me.英文名稱_tb.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(220, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 16)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "附註"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(292, 70)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(120, 23)
        Me.TextBox18.TabIndex = 19
        '
        '統制科目_cb
        '
        Me.統制科目_cb.AutoSize = True
        Me.統制科目_cb.Location = New System.Drawing.Point(428, 72)
        Me.統制科目_cb.Name = "統制科目_cb"
        Me.統制科目_cb.Size = New System.Drawing.Size(70, 20)
        Me.統制科目_cb.TabIndex = 20
        Me.統制科目_cb.Text = "統制科目"
        Me.統制科目_cb.UseVisualStyleBackColor = True
        '
        '抵銷科目_cb
        '
        Me.抵銷科目_cb.AutoSize = True
        Me.抵銷科目_cb.Location = New System.Drawing.Point(636, 72)
        Me.抵銷科目_cb.Name = "抵銷科目_cb"
        Me.抵銷科目_cb.Size = New System.Drawing.Size(70, 20)
        Me.抵銷科目_cb.TabIndex = 21
        Me.抵銷科目_cb.Text = "抵銷科目"
        Me.抵銷科目_cb.UseVisualStyleBackColor = True
        '
        '停用_cb
        '
        Me.停用_cb.AutoSize = True
        Me.停用_cb.Location = New System.Drawing.Point(12, 101)
        Me.停用_cb.Name = "停用_cb"
        Me.停用_cb.Size = New System.Drawing.Size(46, 20)
        Me.停用_cb.TabIndex = 22
        Me.停用_cb.Text = "停用"
        Me.停用_cb.UseVisualStyleBackColor = True
        '
        '顯示_cb
        '
        Me.顯示_cb.AutoSize = True
        Me.顯示_cb.Location = New System.Drawing.Point(220, 101)
        Me.顯示_cb.Name = "顯示_cb"
        Me.顯示_cb.Size = New System.Drawing.Size(46, 20)
        Me.顯示_cb.TabIndex = 23
        Me.顯示_cb.Text = "顯示"
        Me.顯示_cb.UseVisualStyleBackColor = True
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 132)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 24
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(93, 132)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增_bt.TabIndex = 25
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.修改_bt.Location = New System.Drawing.Point(174, 132)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(75, 25)
        Me.修改_bt.TabIndex = 26
        Me.修改_bt.Text = "修改"
        Me.修改_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(255, 132)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 27
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '會計科目_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.會計科目_dgv.AllowUserToAddRows = False
        Me.會計科目_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.會計科目_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.會計科目_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.會計科目_dgv.Location = New System.Drawing.Point(12, 165)
        Me.會計科目_dgv.Name = "會計科目_dgv"
        Me.會計科目_dgv.ReadOnly = True
        Me.會計科目_dgv.RowHeadersWidth = 5
        Me.會計科目_dgv.RowTemplate.Height = 24
        Me.會計科目_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.會計科目_dgv.Size = New System.Drawing.Size(960, 434)
        Me.會計科目_dgv.TabIndex = 28
        '
        '會計科目管理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.英文名稱_tb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.統制科目_cb)
        Me.Controls.Add(Me.抵銷科目_cb)
        Me.Controls.Add(Me.停用_cb)
        Me.Controls.Add(Me.顯示_cb)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.會計科目_dgv)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "會計科目管理"
        Me.Text = "會計科目管理"
        CType(Me.會計科目_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents 英文名稱_tb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents 統制科目_cb As CheckBox
    Friend WithEvents 抵銷科目_cb As CheckBox
    Friend WithEvents 停用_cb As CheckBox
    Friend WithEvents 顯示_cb As CheckBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 會計科目_dgv As DataGridView
End Class
