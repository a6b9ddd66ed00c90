<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 採購訂製大圖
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.復原_bt = New System.Windows.Forms.Button()
        Me.放大_bt = New System.Windows.Forms.Button()
        Me.垂直翻轉_bt = New System.Windows.Forms.Button()
        Me.水平翻轉_bt = New System.Windows.Forms.Button()
        Me.逆時鐘90_bt = New System.Windows.Forms.Button()
        Me.順時鐘90_bt = New System.Windows.Forms.Button()
        Me.訂製圖_pb = New System.Windows.Forms.PictureBox()
        CType(Me.訂製圖_pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(578, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 16)
        Me.Label1.TabIndex = 516
        Me.Label1.Text = "圖片可以用滑鼠拖動圖片!!"
        '
        '復原_bt
        '
        Me.復原_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.復原_bt.Location = New System.Drawing.Point(492, 3)
        Me.復原_bt.Name = "復原_bt"
        Me.復原_bt.Size = New System.Drawing.Size(80, 23)
        Me.復原_bt.TabIndex = 515
        Me.復原_bt.Text = "復原"
        Me.復原_bt.UseVisualStyleBackColor = True
        '
        '放大_bt
        '
        Me.放大_bt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.放大_bt.Location = New System.Drawing.Point(406, 3)
        Me.放大_bt.Name = "放大_bt"
        Me.放大_bt.Size = New System.Drawing.Size(80, 23)
        Me.放大_bt.TabIndex = 514
        Me.放大_bt.Text = "放大"
        Me.放大_bt.UseVisualStyleBackColor = True
        '
        '垂直翻轉_bt
        '
        Me.垂直翻轉_bt.ForeColor = System.Drawing.Color.Blue
        Me.垂直翻轉_bt.Location = New System.Drawing.Point(320, 3)
        Me.垂直翻轉_bt.Name = "垂直翻轉_bt"
        Me.垂直翻轉_bt.Size = New System.Drawing.Size(80, 23)
        Me.垂直翻轉_bt.TabIndex = 513
        Me.垂直翻轉_bt.Text = "垂直翻轉"
        Me.垂直翻轉_bt.UseVisualStyleBackColor = True
        '
        '水平翻轉_bt
        '
        Me.水平翻轉_bt.ForeColor = System.Drawing.Color.Blue
        Me.水平翻轉_bt.Location = New System.Drawing.Point(234, 3)
        Me.水平翻轉_bt.Name = "水平翻轉_bt"
        Me.水平翻轉_bt.Size = New System.Drawing.Size(80, 23)
        Me.水平翻轉_bt.TabIndex = 512
        Me.水平翻轉_bt.Text = "水平翻轉"
        Me.水平翻轉_bt.UseVisualStyleBackColor = True
        '
        '逆時鐘90_bt
        '
        Me.逆時鐘90_bt.ForeColor = System.Drawing.Color.Blue
        Me.逆時鐘90_bt.Location = New System.Drawing.Point(123, 3)
        Me.逆時鐘90_bt.Name = "逆時鐘90_bt"
        Me.逆時鐘90_bt.Size = New System.Drawing.Size(105, 23)
        Me.逆時鐘90_bt.TabIndex = 511
        Me.逆時鐘90_bt.Text = "逆時鐘90度旋轉"
        Me.逆時鐘90_bt.UseVisualStyleBackColor = True
        '
        '順時鐘90_bt
        '
        Me.順時鐘90_bt.ForeColor = System.Drawing.Color.Blue
        Me.順時鐘90_bt.Location = New System.Drawing.Point(12, 3)
        Me.順時鐘90_bt.Name = "順時鐘90_bt"
        Me.順時鐘90_bt.Size = New System.Drawing.Size(105, 23)
        Me.順時鐘90_bt.TabIndex = 510
        Me.順時鐘90_bt.Text = "順時鐘90度旋轉"
        Me.順時鐘90_bt.UseVisualStyleBackColor = True
        '
        '訂製圖_pb
        '
        Me.訂製圖_pb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.訂製圖_pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.訂製圖_pb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.訂製圖_pb.Location = New System.Drawing.Point(10, 28)
        Me.訂製圖_pb.Name = "訂製圖_pb"
        Me.訂製圖_pb.Size = New System.Drawing.Size(1222, 550)
        Me.訂製圖_pb.TabIndex = 509
        Me.訂製圖_pb.TabStop = False
        '
        '採購訂製大圖
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 581)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.復原_bt)
        Me.Controls.Add(Me.放大_bt)
        Me.Controls.Add(Me.垂直翻轉_bt)
        Me.Controls.Add(Me.水平翻轉_bt)
        Me.Controls.Add(Me.逆時鐘90_bt)
        Me.Controls.Add(Me.順時鐘90_bt)
        Me.Controls.Add(Me.訂製圖_pb)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "採購訂製大圖"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "採購訂製大圖"
        CType(Me.訂製圖_pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 復原_bt As System.Windows.Forms.Button
    Friend WithEvents 放大_bt As System.Windows.Forms.Button
    Friend WithEvents 垂直翻轉_bt As System.Windows.Forms.Button
    Friend WithEvents 水平翻轉_bt As System.Windows.Forms.Button
    Friend WithEvents 逆時鐘90_bt As System.Windows.Forms.Button
    Friend WithEvents 順時鐘90_bt As System.Windows.Forms.Button
    Friend WithEvents 訂製圖_pb As System.Windows.Forms.PictureBox
End Class
