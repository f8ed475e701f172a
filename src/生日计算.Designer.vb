<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 生日计算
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
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.公历Radio = New System.Windows.Forms.RadioButton()
        Me.农历Radio = New System.Windows.Forms.RadioButton()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.BirthPicker = New System.Windows.Forms.DateTimePicker()
        Me.SaveBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(15, 19)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(41, 12)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "姓名："
        '
        'NameBox
        '
        Me.NameBox.Location = New System.Drawing.Point(70, 15)
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(170, 21)
        Me.NameBox.TabIndex = 1
        '
        '公历Radio
        '
        Me.公历Radio.AutoSize = True
        Me.公历Radio.Checked = True
        Me.公历Radio.Location = New System.Drawing.Point(70, 47)
        Me.公历Radio.Name = "公历Radio"
        Me.公历Radio.Size = New System.Drawing.Size(47, 16)
        Me.公历Radio.TabIndex = 2
        Me.公历Radio.TabStop = True
        Me.公历Radio.Text = "公历"
        Me.公历Radio.UseVisualStyleBackColor = True
        '
        '农历Radio
        '
        Me.农历Radio.AutoSize = True
        Me.农历Radio.Location = New System.Drawing.Point(140, 47)
        Me.农历Radio.Name = "农历Radio"
        Me.农历Radio.Size = New System.Drawing.Size(47, 16)
        Me.农历Radio.TabIndex = 3
        Me.农历Radio.Text = "农历"
        Me.农历Radio.UseVisualStyleBackColor = True
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Location = New System.Drawing.Point(15, 81)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(41, 12)
        Me.DateLabel.TabIndex = 4
        Me.DateLabel.Text = "生日："
        '
        'BirthPicker
        '
        Me.BirthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.BirthPicker.Location = New System.Drawing.Point(70, 77)
        Me.BirthPicker.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.BirthPicker.MinDate = New Date(1901, 3, 1, 0, 0, 0, 0)
        Me.BirthPicker.Name = "BirthPicker"
        Me.BirthPicker.Size = New System.Drawing.Size(170, 21)
        Me.BirthPicker.TabIndex = 5
        '
        'SaveBtn
        '
        Me.SaveBtn.Location = New System.Drawing.Point(165, 115)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(75, 25)
        Me.SaveBtn.TabIndex = 6
        Me.SaveBtn.Text = "保存"
        Me.SaveBtn.UseVisualStyleBackColor = True
        '
        '生日计算
        '
        Me.AcceptButton = Me.SaveBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 155)
        Me.Controls.Add(Me.SaveBtn)
        Me.Controls.Add(Me.BirthPicker)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.农历Radio)
        Me.Controls.Add(Me.公历Radio)
        Me.Controls.Add(Me.NameBox)
        Me.Controls.Add(Me.NameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "生日计算"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "生日信息"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents 公历Radio As System.Windows.Forms.RadioButton
    Friend WithEvents 农历Radio As System.Windows.Forms.RadioButton
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents BirthPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SaveBtn As System.Windows.Forms.Button
End Class
