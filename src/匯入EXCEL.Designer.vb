<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 匯入EXCEL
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
        Me.薪資匯入EXCEL_dgv = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.選擇_TreeView = New System.Windows.Forms.TreeView()
        Me.紀錄Sheet年月_LBox = New System.Windows.Forms.ListBox()
        Me.匯入EXCEL_bt = New System.Windows.Forms.Button()
        Me.紀錄選擇月份_LBox = New System.Windows.Forms.ListBox()
        Me.流水號_tb = New System.Windows.Forms.TextBox()
        Me.人事流水號_tb = New System.Windows.Forms.TextBox()
        Me.身分證_tb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.薪資帳號_tb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.全選_bt = New System.Windows.Forms.Button()
        Me.取消全選_bt = New System.Windows.Forms.Button()
        Me.匯入Excel_PBar = New System.Windows.Forms.ProgressBar()
        Me.匯入進度_Label = New System.Windows.Forms.Label()
        CType(Me.薪資匯入EXCEL_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '薪資匯入EXCEL_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.薪資匯入EXCEL_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.薪資匯入EXCEL_dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.薪資匯入EXCEL_dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.薪資匯入EXCEL_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.薪資匯入EXCEL_dgv.DefaultCellStyle = DataGridViewCellStyle3
        Me.薪資匯入EXCEL_dgv.Location = New System.Drawing.Point(130, 12)
        Me.薪資匯入EXCEL_dgv.Margin = New System.Windows.Forms.Padding(2)
        Me.薪資匯入EXCEL_dgv.Name = "薪資匯入EXCEL_dgv"
        Me.薪資匯入EXCEL_dgv.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.薪資匯入EXCEL_dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.薪資匯入EXCEL_dgv.RowHeadersWidth = 5
        DataGridViewCellStyle5.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.薪資匯入EXCEL_dgv.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.薪資匯入EXCEL_dgv.RowTemplate.Height = 27
        Me.薪資匯入EXCEL_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.薪資匯入EXCEL_dgv.Size = New System.Drawing.Size(1229, 656)
        Me.薪資匯入EXCEL_dgv.TabIndex = 15
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        '選擇_TreeView
        '
        Me.選擇_TreeView.CheckBoxes = True
        Me.選擇_TreeView.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.選擇_TreeView.Indent = 22
        Me.選擇_TreeView.ItemHeight = 18
        Me.選擇_TreeView.Location = New System.Drawing.Point(12, 12)
        Me.選擇_TreeView.Name = "選擇_TreeView"
        Me.選擇_TreeView.Size = New System.Drawing.Size(110, 377)
        Me.選擇_TreeView.TabIndex = 17
        '
        '紀錄Sheet年月_LBox
        '
        Me.紀錄Sheet年月_LBox.FormattingEnabled = True
        Me.紀錄Sheet年月_LBox.ItemHeight = 12
        Me.紀錄Sheet年月_LBox.Location = New System.Drawing.Point(138, 615)
        Me.紀錄Sheet年月_LBox.Name = "紀錄Sheet年月_LBox"
        Me.紀錄Sheet年月_LBox.Size = New System.Drawing.Size(100, 52)
        Me.紀錄Sheet年月_LBox.TabIndex = 19
        Me.紀錄Sheet年月_LBox.Visible = False
        '
        '匯入EXCEL_bt
        '
        Me.匯入EXCEL_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.匯入EXCEL_bt.Location = New System.Drawing.Point(11, 488)
        Me.匯入EXCEL_bt.Margin = New System.Windows.Forms.Padding(2)
        Me.匯入EXCEL_bt.Name = "匯入EXCEL_bt"
        Me.匯入EXCEL_bt.Size = New System.Drawing.Size(110, 180)
        Me.匯入EXCEL_bt.TabIndex = 14
        Me.匯入EXCEL_bt.Text = "匯入EXCEL"
        Me.匯入EXCEL_bt.UseVisualStyleBackColor = True
        '
        '紀錄選擇月份_LBox
        '
        Me.紀錄選擇月份_LBox.FormattingEnabled = True
        Me.紀錄選擇月份_LBox.ItemHeight = 12
        Me.紀錄選擇月份_LBox.Location = New System.Drawing.Point(244, 615)
        Me.紀錄選擇月份_LBox.Name = "紀錄選擇月份_LBox"
        Me.紀錄選擇月份_LBox.Size = New System.Drawing.Size(100, 52)
        Me.紀錄選擇月份_LBox.TabIndex = 21
        Me.紀錄選擇月份_LBox.Visible = False
        '
        '流水號_tb
        '
        Me.流水號_tb.Location = New System.Drawing.Point(138, 586)
        Me.流水號_tb.Name = "流水號_tb"
        Me.流水號_tb.Size = New System.Drawing.Size(100, 22)
        Me.流水號_tb.TabIndex = 1045
        Me.流水號_tb.Visible = False
        '
        '人事流水號_tb
        '
        Me.人事流水號_tb.Location = New System.Drawing.Point(423, 583)
        Me.人事流水號_tb.Name = "人事流水號_tb"
        Me.人事流水號_tb.ReadOnly = True
        Me.人事流水號_tb.Size = New System.Drawing.Size(100, 22)
        Me.人事流水號_tb.TabIndex = 1422
        Me.人事流水號_tb.Visible = False
        '
        '身分證_tb
        '
        Me.身分證_tb.Location = New System.Drawing.Point(423, 639)
        Me.身分證_tb.Name = "身分證_tb"
        Me.身分證_tb.ReadOnly = True
        Me.身分證_tb.Size = New System.Drawing.Size(100, 22)
        Me.身分證_tb.TabIndex = 1424
        Me.身分證_tb.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(364, 643)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 1423
        Me.Label5.Text = "身分證號"
        Me.Label5.Visible = False
        '
        '薪資帳號_tb
        '
        Me.薪資帳號_tb.Location = New System.Drawing.Point(423, 611)
        Me.薪資帳號_tb.Name = "薪資帳號_tb"
        Me.薪資帳號_tb.ReadOnly = True
        Me.薪資帳號_tb.Size = New System.Drawing.Size(100, 22)
        Me.薪資帳號_tb.TabIndex = 1426
        Me.薪資帳號_tb.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(392, 615)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 1425
        Me.Label6.Text = "帳號"
        Me.Label6.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(356, 589)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 1427
        Me.Label11.Text = "人事流水號"
        Me.Label11.Visible = False
        '
        '全選_bt
        '
        Me.全選_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.全選_bt.Location = New System.Drawing.Point(11, 394)
        Me.全選_bt.Margin = New System.Windows.Forms.Padding(2)
        Me.全選_bt.Name = "全選_bt"
        Me.全選_bt.Size = New System.Drawing.Size(110, 43)
        Me.全選_bt.TabIndex = 1428
        Me.全選_bt.Text = "全選"
        Me.全選_bt.UseVisualStyleBackColor = True
        '
        '取消全選_bt
        '
        Me.取消全選_bt.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.取消全選_bt.Location = New System.Drawing.Point(11, 441)
        Me.取消全選_bt.Margin = New System.Windows.Forms.Padding(2)
        Me.取消全選_bt.Name = "取消全選_bt"
        Me.取消全選_bt.Size = New System.Drawing.Size(110, 43)
        Me.取消全選_bt.TabIndex = 1429
        Me.取消全選_bt.Text = "取消全選"
        Me.取消全選_bt.UseVisualStyleBackColor = True
        '
        '匯入Excel_PBar
        '
        Me.匯入Excel_PBar.Location = New System.Drawing.Point(130, 673)
        Me.匯入Excel_PBar.Name = "匯入Excel_PBar"
        Me.匯入Excel_PBar.Size = New System.Drawing.Size(1229, 23)
        Me.匯入Excel_PBar.Step = 1
        Me.匯入Excel_PBar.TabIndex = 1430
        '
        '匯入進度_Label
        '
        Me.匯入進度_Label.AutoSize = True
        Me.匯入進度_Label.Font = New System.Drawing.Font("微軟正黑體", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.匯入進度_Label.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.匯入進度_Label.Location = New System.Drawing.Point(12, 676)
        Me.匯入進度_Label.Name = "匯入進度_Label"
        Me.匯入進度_Label.Size = New System.Drawing.Size(108, 17)
        Me.匯入進度_Label.TabIndex = 1431
        Me.匯入進度_Label.Text = "EXCEL 匯入進度 :"
        '
        '匯入EXCEL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1377, 704)
        Me.Controls.Add(Me.匯入進度_Label)
        Me.Controls.Add(Me.匯入Excel_PBar)
        Me.Controls.Add(Me.紀錄選擇月份_LBox)
        Me.Controls.Add(Me.紀錄Sheet年月_LBox)
        Me.Controls.Add(Me.取消全選_bt)
        Me.Controls.Add(Me.全選_bt)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.薪資帳號_tb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.身分證_tb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.人事流水號_tb)
        Me.Controls.Add(Me.流水號_tb)
        Me.Controls.Add(Me.選擇_TreeView)
        Me.Controls.Add(Me.匯入EXCEL_bt)
        Me.Controls.Add(Me.薪資匯入EXCEL_dgv)
        Me.Name = "匯入EXCEL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "匯入EXCEL"
        CType(Me.薪資匯入EXCEL_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 薪資匯入EXCEL_dgv As DataGridView
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents 選擇_TreeView As TreeView
    Friend WithEvents 紀錄Sheet年月_LBox As ListBox
    Friend WithEvents 匯入EXCEL_bt As Button
    Friend WithEvents 紀錄選擇月份_LBox As ListBox
    Friend WithEvents 流水號_tb As TextBox
    Friend WithEvents 人事流水號_tb As TextBox
    Friend WithEvents 身分證_tb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents 薪資帳號_tb As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents 全選_bt As Button
    Friend WithEvents 取消全選_bt As Button
    Friend WithEvents 匯入Excel_PBar As ProgressBar
    Friend WithEvents 匯入進度_Label As Label
End Class
