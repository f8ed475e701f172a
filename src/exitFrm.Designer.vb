<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class exitFrm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.msgLabel = New System.Windows.Forms.Label()
        Me.yesBtn = New System.Windows.Forms.Button()
        Me.noBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'msgLabel
        '
        Me.msgLabel.AutoSize = True
        Me.msgLabel.Font = New System.Drawing.Font("微软雅黑", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.msgLabel.Location = New System.Drawing.Point(30, 25)
        Me.msgLabel.Name = "msgLabel"
        Me.msgLabel.Size = New System.Drawing.Size(180, 20)
        Me.msgLabel.TabIndex = 0
        Me.msgLabel.Text = "确定要退出时间提醒吗？"
        '
        'yesBtn
        '
        Me.yesBtn.Location = New System.Drawing.Point(45, 70)
        Me.yesBtn.Name = "yesBtn"
        Me.yesBtn.Size = New System.Drawing.Size(75, 28)
        Me.yesBtn.TabIndex = 1
        Me.yesBtn.Text = "退出"
        Me.yesBtn.UseVisualStyleBackColor = True
        '
        'noBtn
        '
        Me.noBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.noBtn.Location = New System.Drawing.Point(140, 70)
        Me.noBtn.Name = "noBtn"
        Me.noBtn.Size = New System.Drawing.Size(75, 28)
        Me.noBtn.TabIndex = 2
        Me.noBtn.Text = "取消"
        Me.noBtn.UseVisualStyleBackColor = True
        '
        'exitFrm
        '
        Me.AcceptButton = Me.noBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.noBtn
        Me.ClientSize = New System.Drawing.Size(260, 120)
        Me.Controls.Add(Me.noBtn)
        Me.Controls.Add(Me.yesBtn)
        Me.Controls.Add(Me.msgLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "exitFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "时间提醒"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msgLabel As System.Windows.Forms.Label
    Friend WithEvents yesBtn As System.Windows.Forms.Button
    Friend WithEvents noBtn As System.Windows.Forms.Button
End Class
