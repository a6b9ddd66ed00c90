<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YD_ERP_SYS
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.選單_ms = New System.Windows.Forms.MenuStrip()
        Me.銷售_tsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉儲_tsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.採購_tsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.財務_tsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.人事_tsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統_tsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.合計_TSSL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.選單_ms.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        '選單_ms
        '
        Me.選單_ms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.銷售_tsmi, Me.倉儲_tsmi, Me.採購_tsmi, Me.財務_tsmi, Me.人事_tsmi, Me.系統_tsmi})
        Me.選單_ms.Location = New System.Drawing.Point(0, 0)
        Me.選單_ms.Name = "選單_ms"
        Me.選單_ms.Size = New System.Drawing.Size(1024, 24)
        Me.選單_ms.TabIndex = 0
        '
        '銷售_tsmi
        '
        Me.銷售_tsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("銷售單申請"), New System.Windows.Forms.ToolStripMenuItem("銷售單審核"), New System.Windows.Forms.ToolStripMenuItem("單據狀態查詢"), New System.Windows.Forms.ToolStripMenuItem("業務單號修改功能"), New System.Windows.Forms.ToolStripMenuItem("業績單據完單設定"), New System.Windows.Forms.ToolStripMenuItem("業務獎金計算基礎"), New System.Windows.Forms.ToolStripMenuItem("業績獎金彙總表"), New System.Windows.Forms.ToolStripMenuItem("銷售分析表"), New System.Windows.Forms.ToolStripMenuItem("貨款試算表"), New System.Windows.Forms.ToolStripMenuItem("業績運費明細表")})
        Me.銷售_tsmi.Name = "銷售_tsmi"
        Me.銷售_tsmi.Text = "銷售"
        '
        '倉儲_tsmi
        '
        Me.倉儲_tsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("倉儲出庫"), New System.Windows.Forms.ToolStripMenuItem("盤盈盤損控制表"), New System.Windows.Forms.ToolStripMenuItem("倉儲控制表"), New System.Windows.Forms.ToolStripMenuItem("倉儲分區控制表"), New System.Windows.Forms.ToolStripMenuItem("物料檔案")})
        Me.倉儲_tsmi.Name = "倉儲_tsmi"
        Me.倉儲_tsmi.Text = "倉儲"
        '
        '採購_tsmi
        '
        Me.採購_tsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("一般申請_採購單"), New System.Windows.Forms.ToolStripMenuItem("採購應付帳款"), New System.Windows.Forms.ToolStripMenuItem("供應商資料表"), New System.Windows.Forms.ToolStripMenuItem("匯率管理")})
        Me.採購_tsmi.Name = "採購_tsmi"
        Me.採購_tsmi.Text = "採購"
        '
        '財務_tsmi
        '
        Me.財務_tsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("財務_收支單一覽表"), New System.Windows.Forms.ToolStripMenuItem("營運成本收支單申請"), New System.Windows.Forms.ToolStripMenuItem("營運成本收支單審核"), New System.Windows.Forms.ToolStripMenuItem("會計科目管理"), New System.Windows.Forms.ToolStripMenuItem("營運報表")})
        Me.財務_tsmi.Name = "財務_tsmi"
        Me.財務_tsmi.Text = "財務"
        '
        '人事_tsmi
        '
        Me.人事_tsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("人事資料表"), New System.Windows.Forms.ToolStripMenuItem("人員ID卡系統配置設定"), New System.Windows.Forms.ToolStripMenuItem("匯入EXCEL"), New System.Windows.Forms.ToolStripMenuItem("匯出EXCEL")})
        Me.人事_tsmi.Name = "人事_tsmi"
        Me.人事_tsmi.Text = "人事"
        '
        '系統_tsmi
        '
        Me.系統_tsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripMenuItem("系統使用者管理"), New System.Windows.Forms.ToolStripMenuItem("個人帳號管理"), New System.Windows.Forms.ToolStripMenuItem("簽名檔管理"), New System.Windows.Forms.ToolStripMenuItem("系統編碼規則"), New System.Windows.Forms.ToolStripMenuItem("FTP資料夾管理"), New System.Windows.Forms.ToolStripMenuItem("系統執行檔版本管理")})
        Me.系統_tsmi.Name = "系統_tsmi"
        Me.系統_tsmi.Text = "系統"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.合計_TSSL})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 706)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Maximum = 10000
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        '合計_TSSL
        '
        Me.合計_TSSL.Name = "合計_TSSL"
        Me.合計_TSSL.Size = New System.Drawing.Size(53, 17)
        Me.合計_TSSL.Text = "合計 : 0"
        '
        'YD_ERP_SYS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 728)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.選單_ms)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.選單_ms
        Me.Name = "YD_ERP_SYS"
        Me.Text = "YD_ERP_SYS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.選單_ms.ResumeLayout(False)
        Me.選單_ms.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 選單_ms As System.Windows.Forms.MenuStrip
    Friend WithEvents 銷售_tsmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉儲_tsmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 採購_tsmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 財務_tsmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 人事_tsmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統_tsmi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents 合計_TSSL As System.Windows.Forms.ToolStripStatusLabel
End Class
