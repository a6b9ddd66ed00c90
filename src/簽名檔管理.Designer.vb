<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 簽名檔管理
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
        Me.圖檔編號_tb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.簽名檔持有人_cb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.檔案名稱_tb = New System.Windows.Forms.TextBox()
        Me.選擇檔案_bt = New System.Windows.Forms.Button()
        Me.新增_bt = New System.Windows.Forms.Button()
        Me.刪除_bt = New System.Windows.Forms.Button()
        Me.簽名檔_dgv = New System.Windows.Forms.DataGridView()
        Me.簽名檔_pb = New System.Windows.Forms.PictureBox()
        CType(Me.簽名檔_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.簽名檔_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "圖檔編號"
        '
        '圖檔編號_tb
        '
        Me.圖檔編號_tb.Location = New System.Drawing.Point(96, 12)
        Me.圖檔編號_tb.Name = "圖檔編號_tb"
        Me.圖檔編號_tb.Size = New System.Drawing.Size(120, 23)
        Me.圖檔編號_tb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(232, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "簽名檔持有人"
        '
        '簽名檔持有人_cb
        '
        Me.簽名檔持有人_cb.FormattingEnabled = True
        Me.簽名檔持有人_cb.Location = New System.Drawing.Point(316, 12)
        Me.簽名檔持有人_cb.Name = "簽名檔持有人_cb"
        Me.簽名檔持有人_cb.Size = New System.Drawing.Size(120, 24)
        Me.簽名檔持有人_cb.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(452, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "檔案名稱"
        '
        '檔案名稱_tb
        '
        Me.檔案名稱_tb.Location = New System.Drawing.Point(536, 12)
        Me.檔案名稱_tb.Name = "檔案名稱_tb"
        Me.檔案名稱_tb.Size = New System.Drawing.Size(120, 23)
        Me.檔案名稱_tb.TabIndex = 5
        '
        '選擇檔案_bt
        '
        Me.選擇檔案_bt.Location = New System.Drawing.Point(12, 45)
        Me.選擇檔案_bt.Name = "選擇檔案_bt"
        Me.選擇檔案_bt.Size = New System.Drawing.Size(75, 25)
        Me.選擇檔案_bt.TabIndex = 6
        Me.選擇檔案_bt.Text = "選擇檔案"
        Me.選擇檔案_bt.UseVisualStyleBackColor = True
        '
        '新增_bt
        '
        Me.新增_bt.ForeColor = System.Drawing.Color.Blue
        Me.新增_bt.Location = New System.Drawing.Point(93, 45)
        Me.新增_bt.Name = "新增_bt"
        Me.新增_bt.Size = New System.Drawing.Size(75, 25)
        Me.新增_bt.TabIndex = 7
        Me.新增_bt.Text = "新增"
        Me.新增_bt.UseVisualStyleBackColor = True
        '
        '刪除_bt
        '
        Me.刪除_bt.ForeColor = System.Drawing.Color.Red
        Me.刪除_bt.Location = New System.Drawing.Point(174, 45)
        Me.刪除_bt.Name = "刪除_bt"
        Me.刪除_bt.Size = New System.Drawing.Size(75, 25)
        Me.刪除_bt.TabIndex = 8
        Me.刪除_bt.Text = "刪除"
        Me.刪除_bt.UseVisualStyleBackColor = True
        '
        '簽名檔_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.簽名檔_dgv.AllowUserToAddRows = False
        Me.簽名檔_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.簽名檔_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.簽名檔_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.簽名檔_dgv.Location = New System.Drawing.Point(12, 78)
        Me.簽名檔_dgv.Name = "簽名檔_dgv"
        Me.簽名檔_dgv.ReadOnly = True
        Me.簽名檔_dgv.RowHeadersWidth = 5
        Me.簽名檔_dgv.RowTemplate.Height = 24
        Me.簽名檔_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.簽名檔_dgv.Size = New System.Drawing.Size(600, 521)
        Me.簽名檔_dgv.TabIndex = 9
        '
        '簽名檔_pb
        '
        Me.簽名檔_pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.簽名檔_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.簽名檔_pb.Location = New System.Drawing.Point(622, 78)
        Me.簽名檔_pb.Name = "簽名檔_pb"
        Me.簽名檔_pb.Size = New System.Drawing.Size(350, 200)
        Me.簽名檔_pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.簽名檔_pb.TabIndex = 10
        Me.簽名檔_pb.TabStop = False
        '
        '簽名檔管理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.圖檔編號_tb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.簽名檔持有人_cb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.檔案名稱_tb)
        Me.Controls.Add(Me.選擇檔案_bt)
        Me.Controls.Add(Me.新增_bt)
        Me.Controls.Add(Me.刪除_bt)
        Me.Controls.Add(Me.簽名檔_dgv)
        Me.Controls.Add(Me.簽名檔_pb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "簽名檔管理"
        Me.Text = "簽名檔管理"
        CType(Me.簽名檔_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.簽名檔_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 圖檔編號_tb As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents 簽名檔持有人_cb As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents 檔案名稱_tb As TextBox
    Friend WithEvents 選擇檔案_bt As Button
    Friend WithEvents 新增_bt As Button
    Friend WithEvents 刪除_bt As Button
    Friend WithEvents 簽名檔_dgv As DataGridView
    Friend WithEvents 簽名檔_pb As PictureBox
End Class
