<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 營運報表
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.年份_cb = New System.Windows.Forms.ComboBox()
        Me.查詢_bt = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.清單_dgv = New System.Windows.Forms.DataGridView()
        Me.一月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.二月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.三月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.四月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.五月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.六月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.七月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.八月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.九月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.十月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.十一月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.十二月份清單_dgv = New System.Windows.Forms.DataGridView()
        Me.會計科目_dgv = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.一月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.二月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.三月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.四月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.五月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.六月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.七月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.八月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.九月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.十月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.十一月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.十二月份清單_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.會計科目_dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "年份"
        '
        '年份_cb
        '
        Me.年份_cb.FormattingEnabled = True
        Me.年份_cb.Location = New System.Drawing.Point(48, 12)
        Me.年份_cb.Name = "年份_cb"
        Me.年份_cb.Size = New System.Drawing.Size(120, 24)
        Me.年份_cb.TabIndex = 1
        '
        '查詢_bt
        '
        Me.查詢_bt.Location = New System.Drawing.Point(12, 45)
        Me.查詢_bt.Name = "查詢_bt"
        Me.查詢_bt.Size = New System.Drawing.Size(75, 25)
        Me.查詢_bt.TabIndex = 2
        Me.查詢_bt.Text = "查詢"
        Me.查詢_bt.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Location = New System.Drawing.Point(12, 78)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(960, 521)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.清單_dgv)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(952, 492)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "清單"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        '清單_dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.清單_dgv.AllowUserToAddRows = False
        Me.清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.清單_dgv.Name = "清單_dgv"
        Me.清單_dgv.ReadOnly = True
        Me.清單_dgv.RowHeadersWidth = 5
        Me.清單_dgv.RowTemplate.Height = 24
        Me.清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.清單_dgv.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.一月份清單_dgv)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(952, 492)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "一月份清單"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        '一月份清單_dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.一月份清單_dgv.AllowUserToAddRows = False
        Me.一月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.一月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.一月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.一月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.一月份清單_dgv.Name = "一月份清單_dgv"
        Me.一月份清單_dgv.ReadOnly = True
        Me.一月份清單_dgv.RowHeadersWidth = 5
        Me.一月份清單_dgv.RowTemplate.Height = 24
        Me.一月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.一月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.一月份清單_dgv.TabIndex = 5
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.二月份清單_dgv)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(952, 492)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "二月份清單"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        '二月份清單_dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.二月份清單_dgv.AllowUserToAddRows = False
        Me.二月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.二月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.二月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.二月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.二月份清單_dgv.Name = "二月份清單_dgv"
        Me.二月份清單_dgv.ReadOnly = True
        Me.二月份清單_dgv.RowHeadersWidth = 5
        Me.二月份清單_dgv.RowTemplate.Height = 24
        Me.二月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.二月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.二月份清單_dgv.TabIndex = 6
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.三月份清單_dgv)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(952, 492)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "三月份清單"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        '三月份清單_dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.三月份清單_dgv.AllowUserToAddRows = False
        Me.三月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.三月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.三月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.三月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.三月份清單_dgv.Name = "三月份清單_dgv"
        Me.三月份清單_dgv.ReadOnly = True
        Me.三月份清單_dgv.RowHeadersWidth = 5
        Me.三月份清單_dgv.RowTemplate.Height = 24
        Me.三月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.三月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.三月份清單_dgv.TabIndex = 7
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.四月份清單_dgv)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(952, 492)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "四月份清單"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        '四月份清單_dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.四月份清單_dgv.AllowUserToAddRows = False
        Me.四月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.四月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.四月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.四月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.四月份清單_dgv.Name = "四月份清單_dgv"
        Me.四月份清單_dgv.ReadOnly = True
        Me.四月份清單_dgv.RowHeadersWidth = 5
        Me.四月份清單_dgv.RowTemplate.Height = 24
        Me.四月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.四月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.四月份清單_dgv.TabIndex = 8
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.五月份清單_dgv)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(952, 492)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "五月份清單"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        '五月份清單_dgv
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.五月份清單_dgv.AllowUserToAddRows = False
        Me.五月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.五月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.五月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.五月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.五月份清單_dgv.Name = "五月份清單_dgv"
        Me.五月份清單_dgv.ReadOnly = True
        Me.五月份清單_dgv.RowHeadersWidth = 5
        Me.五月份清單_dgv.RowTemplate.Height = 24
        Me.五月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.五月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.五月份清單_dgv.TabIndex = 9
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.六月份清單_dgv)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(952, 492)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "六月份清單"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        '六月份清單_dgv
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.六月份清單_dgv.AllowUserToAddRows = False
        Me.六月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.六月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.六月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.六月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.六月份清單_dgv.Name = "六月份清單_dgv"
        Me.六月份清單_dgv.ReadOnly = True
        Me.六月份清單_dgv.RowHeadersWidth = 5
        Me.六月份清單_dgv.RowTemplate.Height = 24
        Me.六月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.六月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.六月份清單_dgv.TabIndex = 10
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.七月份清單_dgv)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(952, 492)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "七月份清單"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        '七月份清單_dgv
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.七月份清單_dgv.AllowUserToAddRows = False
        Me.七月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.七月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.七月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.七月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.七月份清單_dgv.Name = "七月份清單_dgv"
        Me.七月份清單_dgv.ReadOnly = True
        Me.七月份清單_dgv.RowHeadersWidth = 5
        Me.七月份清單_dgv.RowTemplate.Height = 24
        Me.七月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.七月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.七月份清單_dgv.TabIndex = 11
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.八月份清單_dgv)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(952, 492)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "八月份清單"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        '八月份清單_dgv
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.八月份清單_dgv.AllowUserToAddRows = False
        Me.八月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.八月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.八月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.八月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.八月份清單_dgv.Name = "八月份清單_dgv"
        Me.八月份清單_dgv.ReadOnly = True
        Me.八月份清單_dgv.RowHeadersWidth = 5
        Me.八月份清單_dgv.RowTemplate.Height = 24
        Me.八月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.八月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.八月份清單_dgv.TabIndex = 12
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.九月份清單_dgv)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(952, 492)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "九月份清單"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        '九月份清單_dgv
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.九月份清單_dgv.AllowUserToAddRows = False
        Me.九月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.九月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.九月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.九月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.九月份清單_dgv.Name = "九月份清單_dgv"
        Me.九月份清單_dgv.ReadOnly = True
        Me.九月份清單_dgv.RowHeadersWidth = 5
        Me.九月份清單_dgv.RowTemplate.Height = 24
        Me.九月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.九月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.九月份清單_dgv.TabIndex = 13
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.十月份清單_dgv)
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(952, 492)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "十月份清單"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        '十月份清單_dgv
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.十月份清單_dgv.AllowUserToAddRows = False
        Me.十月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.十月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.十月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.十月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.十月份清單_dgv.Name = "十月份清單_dgv"
        Me.十月份清單_dgv.ReadOnly = True
        Me.十月份清單_dgv.RowHeadersWidth = 5
        Me.十月份清單_dgv.RowTemplate.Height = 24
        Me.十月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.十月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.十月份清單_dgv.TabIndex = 14
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.十一月份清單_dgv)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(952, 492)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "十一月份清單"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        '十一月份清單_dgv
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.十一月份清單_dgv.AllowUserToAddRows = False
        Me.十一月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.十一月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.十一月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.十一月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.十一月份清單_dgv.Name = "十一月份清單_dgv"
        Me.十一月份清單_dgv.ReadOnly = True
        Me.十一月份清單_dgv.RowHeadersWidth = 5
        Me.十一月份清單_dgv.RowTemplate.Height = 24
        Me.十一月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.十一月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.十一月份清單_dgv.TabIndex = 15
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.十二月份清單_dgv)
        Me.TabPage13.Location = New System.Drawing.Point(4, 25)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(952, 492)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "十二月份清單"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        '十二月份清單_dgv
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.十二月份清單_dgv.AllowUserToAddRows = False
        Me.十二月份清單_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.十二月份清單_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.十二月份清單_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.十二月份清單_dgv.Location = New System.Drawing.Point(3, 3)
        Me.十二月份清單_dgv.Name = "十二月份清單_dgv"
        Me.十二月份清單_dgv.ReadOnly = True
        Me.十二月份清單_dgv.RowHeadersWidth = 5
        Me.十二月份清單_dgv.RowTemplate.Height = 24
        Me.十二月份清單_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.十二月份清單_dgv.Size = New System.Drawing.Size(946, 486)
        Me.十二月份清單_dgv.TabIndex = 16
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.會計科目_dgv)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(952, 492)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "會計科目"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        '會計科目_dgv
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.會計科目_dgv.AllowUserToAddRows = False
        Me.會計科目_dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.會計科目_dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.會計科目_dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.會計科目_dgv.Location = New System.Drawing.Point(3, 3)
        Me.會計科目_dgv.Name = "會計科目_dgv"
        Me.會計科目_dgv.ReadOnly = True
        Me.會計科目_dgv.RowHeadersWidth = 5
        Me.會計科目_dgv.RowTemplate.Height = 24
        Me.會計科目_dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.會計科目_dgv.Size = New System.Drawing.Size(946, 486)
        Me.會計科目_dgv.TabIndex = 17
        '
        '營運報表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.年份_cb)
        Me.Controls.Add(Me.查詢_bt)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "營運報表"
        Me.Text = "營運報表"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        CType(Me.清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.一月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.二月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.三月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.四月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.五月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.六月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.七月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.八月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.九月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.十月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.十一月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.十二月份清單_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.會計科目_dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents 年份_cb As ComboBox
    Friend WithEvents 查詢_bt As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents TabPage11 As TabPage
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents TabPage13 As TabPage
    Friend WithEvents TabPage14 As TabPage
    Friend WithEvents 清單_dgv As DataGridView
    Friend WithEvents 一月份清單_dgv As DataGridView
    Friend WithEvents 二月份清單_dgv As DataGridView
    Friend WithEvents 三月份清單_dgv As DataGridView
    Friend WithEvents 四月份清單_dgv As DataGridView
    Friend WithEvents 五月份清單_dgv As DataGridView
    Friend WithEvents 六月份清單_dgv As DataGridView
    Friend WithEvents 七月份清單_dgv As DataGridView
    Friend WithEvents 八月份清單_dgv As DataGridView
    Friend WithEvents 九月份清單_dgv As DataGridView
    Friend WithEvents 十月份清單_dgv As DataGridView
    Friend WithEvents 十一月份清單_dgv As DataGridView
    Friend WithEvents 十二月份清單_dgv As DataGridView
    Friend WithEvents 會計科目_dgv As DataGridView
End Class
