<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 業務單號修改功能
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    '可以使用 Windows Form 設計工具進行修改。請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.未審核_lb = New System.Windows.Forms.Label()
        Me.銷售單據_dgv = New System.Windows.Forms.DataGridView()
        Me.業務_cb = New System.Windows.Forms.ComboBox()
        Me.舊單號_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.新單號_tb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.存檔_bt = New System.Windows.Forms.Button()
        Me.已審核資料_ch = New System.Windows.Forms.CheckBox()
        CType(Me.銷售單據_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '未審核_lb
        '
        Me.未審核_lb.AutoSize = True
        Me.未審核_lb.Location = New System.Drawing.Point(151, 7)
        Me.未審核_lb.Name = "未審核_lb"
        Me.未審核_lb.Size = New System.Drawing.Size(68, 16)
        Me.未審核_lb.TabIndex = 1257
        Me.未審核_lb.Text = "業務銷售單"
        '
        '銷售單據_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.銷售單據_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.銷售單據_dgv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.銷售單據_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.銷售單據_dgv.Location = New System.Drawing.Point(4, 4)
        Me.銷售單據_dgv.Name = "銷售單據_dgv"
        Me.銷售單據_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.銷售單據_dgv.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.銷售單據_dgv.RowTemplate.Height = 24
        Me.銷售單據_dgv.Size = New System.Drawing.Size(146, 150)
        Me.銷售單據_dgv.TabIndex = 1256
        '
        '業務_cb
        '
        Me.業務_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.業務_cb.FormattingEnabled = True
        Me.業務_cb.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "B", "Y"})
        Me.業務_cb.Location = New System.Drawing.Point(219, 3)
        Me.業務_cb.Name = "業務_cb"
        Me.業務_cb.Size = New System.Drawing.Size(48, 24)
        Me.業務_cb.TabIndex = 1258
        '
        '舊單號_tb
        '
        Me.舊單號_tb.Enabled = False
        Me.舊單號_tb.Location = New System.Drawing.Point(191, 49)
        Me.舊單號_tb.Name = "舊單號_tb"
        Me.舊單號_tb.Size = New System.Drawing.Size(76, 23)
        Me.舊單號_tb.TabIndex = 1259
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(151, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 1260
        Me.Label2.Text = "舊單號"
        '
        '新單號_tb
        '
        Me.新單號_tb.Location = New System.Drawing.Point(191, 75)
        Me.新單號_tb.Name = "新單號_tb"
        Me.新單號_tb.Size = New System.Drawing.Size(76, 23)
        Me.新單號_tb.TabIndex = 1261
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(151, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 1262
        Me.Label1.Text = "新單號"
        '
        '存檔_bt
        '
        Me.存檔_bt.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.存檔_bt.ForeColor = System.Drawing.Color.Green
        Me.存檔_bt.Location = New System.Drawing.Point(151, 100)
        Me.存檔_bt.Name = "存檔_bt"
        Me.存檔_bt.Size = New System.Drawing.Size(116, 53)
        Me.存檔_bt.TabIndex = 1263
        Me.存檔_bt.Text = "存檔"
        Me.存檔_bt.UseVisualStyleBackColor = True
        '
        '已審核資料_ch
        '
        Me.已審核資料_ch.AutoSize = True
        Me.已審核資料_ch.Checked = True
        Me.已審核資料_ch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.已審核資料_ch.Location = New System.Drawing.Point(156, 29)
        Me.已審核資料_ch.Name = "已審核資料_ch"
        Me.已審核資料_ch.Size = New System.Drawing.Size(111, 20)
        Me.已審核資料_ch.TabIndex = 1333
        Me.已審核資料_ch.Text = "已審核資料顯示"
        Me.已審核資料_ch.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.已審核資料_ch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.已審核資料_ch.UseVisualStyleBackColor = True
        '
        '業務單號修改功能
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 157)
        Me.Controls.Add(Me.銷售單據_dgv)
        Me.Controls.Add(Me.存檔_bt)
        Me.Controls.Add(Me.新單號_tb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.舊單號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.未審核_lb)
        Me.Controls.Add(Me.業務_cb)
        Me.Controls.Add(Me.已審核資料_ch)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "業務單號修改功能"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "業務單號修改"
        CType(Me.銷售單據_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 未審核_lb As Label
    Friend WithEvents 銷售單據_dgv As DataGridView
    Friend WithEvents 業務_cb As ComboBox
    Friend WithEvents 舊單號_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 新單號_tb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents 存檔_bt As Button
    Friend WithEvents 已審核資料_ch As CheckBox
End Class
