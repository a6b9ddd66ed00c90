<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 物料檔案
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
        Me.供應商編碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.地區編碼_cb = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.料號_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.修改_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.圖片修改_bt = New System.Windows.Forms.Button()
        Me.圖片下載_bt = New System.Windows.Forms.Button()
        Me.物料_dgv = New System.Windows.Forms.DataGridView()
        Me.物料圖_pb = New System.Windows.Forms.PictureBox()
        CType(Me.物料_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.物料圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.查詢_tb.Location = New System.Drawing.Point(84, 12)
        Me.查詢_tb.Name = "查詢_tb"
        Me.查詢_tb.Size = New System.Drawing.Size(120, 23)
        Me.查詢_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "供應商編碼"
        '
        '供應商編碼_cb
        '
        Me.供應商編碼_cb.FormattingEnabled = True
        Me.供應商編碼_cb.Location = New System.Drawing.Point(292, 12)
        Me.供應商編碼_cb.Name = "供應商編碼_cb"
        Me.供應商編碼_cb.Size = New System.Drawing.Size(120, 24)
        Me.供應商編碼_cb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(428, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "地區編碼"
        '
        '地區編碼_cb
        '
        Me.地區編碼_cb.FormattingEnabled = True
        Me.地區編碼_cb.Location = New System.Drawing.Point(500, 12)
        Me.地區編碼_cb.Name = "地區編碼_cb"
        Me.地區編碼_cb.Size = New System.Drawing.Size(120, 24)
        Me.地區編碼_cb.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(636, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "料號"
        '
        '料號_tb
        '
        Me.料號_tb.Location = New System.Drawing.Point(708, 12)
        Me.料號_tb.Name = "料號_tb"
        Me.料號_tb.Size = New System.Drawing.Size(120, 23)
        Me.料號_tb.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "檔案名稱"
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(84, 41)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(120, 23)
        Me.檔案名稱_tb.TabIndex = 9
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 74)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 10
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(93, 74)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增_bt.TabIndex = 11
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '修改_bt
        '
        Me.修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.修改_bt.Location = New System.Drawing.Point(174, 74)
        Me.修改_bt.Name = "修改_bt"
        Me.修改_bt.Size = New System.Drawing.Size(75, 25)
        Me.修改_bt.TabIndex = 12
        Me.修改_bt.Text = "修改"
        Me.修改_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(255, 74)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 13
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '圖片修改_bt
        '
        Me.圖片修改_bt.ForeColor = System.Drawing.Color.DarkGreen
        Me.圖片修改_bt.Location = New System.Drawing.Point(336, 74)
        Me.圖片修改_bt.Name = "圖片修改_bt"
        Me.圖片修改_bt.Size = New System.Drawing.Size(75, 25)
        Me.圖片修改_bt.TabIndex = 14
        Me.圖片修改_bt.Text = "圖片修改"
        Me.圖片修改_bt.UseVisualStyleBackColor = True
        '
        '圖片下載_bt
        '
        Me.圖片下載_bt.Location = New System.Drawing.Point(417, 74)
        Me.圖片下載_bt.Name = "圖片下載_bt"
        Me.圖片下載_bt.Size = New System.Drawing.Size(75, 25)
        Me.圖片下載_bt.TabIndex = 15
        Me.圖片下載_bt.Text = "圖片下載"
        Me.圖片下載_bt.UseVisualStyleBackColor = True
        '
        '物料_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.物料_dgv.AllowUserToAddRows = False
        Me.物料_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.物料_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.物料_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.物料_dgv.Location = New System.Drawing.Point(12, 107)
        Me.物料_dgv.Name = "物料_dgv"
        Me.物料_dgv.RowHeadersWidth = 5
        Me.物料_dgv.RowTemplate.Height = 24
        Me.物料_dgv.Size = New System.Drawing.Size(700, 492)
        Me.物料_dgv.TabIndex = 16
        '
        '物料圖_pb
        '
        Me.物料圖_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.物料圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.物料圖_pb.Location = New System.Drawing.Point(722, 107)
        Me.物料圖_pb.Name = "物料圖_pb"
        Me.物料圖_pb.Size = New System.Drawing.Size(250, 250)
        Me.物料圖_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.物料圖_pb.TabIndex = 17
        Me.物料圖_pb.TabStop = False
        '
        '物料檔案
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.查詢_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.供應商編碼_cb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.地區編碼_cb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.料號_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.檔案名稱_tb)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.修改_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.圖片修改_bt)
        Me.Controls.Add(Me.圖片下載_bt)
        Me.Controls.Add(Me.物料_dgv)
        Me.Controls.Add(Me.物料圖_pb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "物料檔案"
        Me.Text = "物料檔案"
        CType(Me.物料_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.物料圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 查詢_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 供應商編碼_cb As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 地區編碼_cb As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents 料號_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 檔案名稱_tb As TextBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 修改_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 圖片修改_bt As Button
    Friend WithEvents 圖片下載_bt As Button
    Friend WithEvents 物料_dgv As DataGridView
    Friend WithEvents 物料圖_pb As PictureBox
End Class
