<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 網段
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.總部_bt = New System.Windows.Forms.Button()
        Me.設計_bt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "請選擇登入的網段 :"
        '
        '總部_bt
        '
        Me.總部_bt.Location = New System.Drawing.Point(14, 40)
        Me.總部_bt.Name = "總部_bt"
        Me.總部_bt.Size = New System.Drawing.Size(100, 30)
        Me.總部_bt.TabIndex = 1
        Me.總部_bt.Text = "總部"
        Me.總部_bt.UseVisualStyleBackColor = True
        '
        '設計_bt
        '
        Me.設計_bt.Location = New System.Drawing.Point(130, 40)
        Me.設計_bt.Name = "設計_bt"
        Me.設計_bt.Size = New System.Drawing.Size(100, 30)
        Me.設計_bt.TabIndex = 2
        Me.設計_bt.Text = "設計"
        Me.設計_bt.UseVisualStyleBackColor = True
        '
        '網段
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(246, 86)
        Me.Controls.Add(Me.設計_bt)
        Me.Controls.Add(Me.總部_bt)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "網段"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "網段"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 總部_bt As System.Windows.Forms.Button
    Friend WithEvents 設計_bt As System.Windows.Forms.Button
End Class
