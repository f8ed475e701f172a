<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class about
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(about))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.closeBtn = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sButton1 = New System.Windows.Forms.Button()
        Me.sLabel2 = New System.Windows.Forms.Label()
        Me.sLabel1 = New System.Windows.Forms.Label()
        Me.txtBoxCopy = New System.Windows.Forms.TextBox()
        Me.linkTXT2 = New System.Windows.Forms.TextBox()
        Me.linkTXT1 = New System.Windows.Forms.TextBox()
        Me.nameLBL = New System.Windows.Forms.Label()
        Me.sButton3 = New System.Windows.Forms.Button()
        Me.sButton2 = New System.Windows.Forms.Button()
        Me.ButtonWeb = New System.Windows.Forms.Button()
        Me.ButtonOpen = New System.Windows.Forms.Button()
        Me.txtBinfo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.closeBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 10.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label1.Location = New System.Drawing.Point(20, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'closeBtn
        '
        Me.closeBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.closeBtn.BackColor = System.Drawing.Color.Transparent
        Me.closeBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.closeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.closeBtn.Image = My.Resources.Resource.关闭_白
        Me.closeBtn.InitialImage = Nothing
        Me.closeBtn.Location = New System.Drawing.Point(153, -129)
        Me.closeBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.closeBtn.Name = "closeBtn"
        Me.closeBtn.Size = New System.Drawing.Size(24, 24)
        Me.closeBtn.TabIndex = 16
        Me.closeBtn.TabStop = False
        '
        'Timer1
        '
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Gold
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.White
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Cyan
        Me.LinkLabel1.Location = New System.Drawing.Point(21, 187)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 17)
        Me.LinkLabel1.TabIndex = 48
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.White
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 4000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 10
        Me.ToolTip1.ShowAlways = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sButton1)
        Me.Panel1.Controls.Add(Me.sLabel2)
        Me.Panel1.Controls.Add(Me.sLabel1)
        Me.Panel1.Controls.Add(Me.txtBoxCopy)
        Me.Panel1.Controls.Add(Me.linkTXT2)
        Me.Panel1.Controls.Add(Me.linkTXT1)
        Me.Panel1.Controls.Add(Me.nameLBL)
        Me.Panel1.Controls.Add(Me.sButton3)
        Me.Panel1.Controls.Add(Me.sButton2)
        Me.Panel1.Controls.Add(Me.ButtonWeb)
        Me.Panel1.Controls.Add(Me.ButtonOpen)
        Me.Panel1.Controls.Add(Me.txtBinfo)
        Me.Panel1.Location = New System.Drawing.Point(24, 281)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(388, 240)
        Me.Panel1.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.Panel1, "双击空白区域可返回")
        Me.Panel1.Visible = False
        '
        'sButton1
        '
        Me.sButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.sButton1.Image = CType(resources.GetObject("sButton1.Image"), System.Drawing.Image)
        Me.sButton1.Location = New System.Drawing.Point(40, 18)
        Me.sButton1.Name = "sButton1"
        Me.sButton1.Size = New System.Drawing.Size(77, 77)
        Me.sButton1.TabIndex = 37
        Me.sButton1.UseVisualStyleBackColor = True
        '
        'sLabel2
        '
        Me.sLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sLabel2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.sLabel2.Location = New System.Drawing.Point(321, 171)
        Me.sLabel2.Name = "sLabel2"
        Me.sLabel2.Size = New System.Drawing.Size(36, 21)
        Me.sLabel2.TabIndex = 44
        Me.sLabel2.Text = "打开"
        Me.sLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sLabel1
        '
        Me.sLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.sLabel1.Location = New System.Drawing.Point(321, 146)
        Me.sLabel1.Name = "sLabel1"
        Me.sLabel1.Size = New System.Drawing.Size(36, 21)
        Me.sLabel1.TabIndex = 43
        Me.sLabel1.Text = "打开"
        Me.sLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBoxCopy
        '
        Me.txtBoxCopy.BackColor = System.Drawing.Color.Gold
        Me.txtBoxCopy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBoxCopy.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBoxCopy.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoxCopy.Location = New System.Drawing.Point(67, 203)
        Me.txtBoxCopy.Name = "txtBoxCopy"
        Me.txtBoxCopy.ReadOnly = True
        Me.txtBoxCopy.ShortcutsEnabled = False
        Me.txtBoxCopy.Size = New System.Drawing.Size(86, 27)
        Me.txtBoxCopy.TabIndex = 35
        Me.txtBoxCopy.Text = "已复制"
        Me.txtBoxCopy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBoxCopy.Visible = False
        '
        'linkTXT2
        '
        Me.linkTXT2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.linkTXT2.Location = New System.Drawing.Point(32, 171)
        Me.linkTXT2.Name = "linkTXT2"
        Me.linkTXT2.ReadOnly = True
        Me.linkTXT2.Size = New System.Drawing.Size(283, 21)
        Me.linkTXT2.TabIndex = 42
        '
        'linkTXT1
        '
        Me.linkTXT1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.linkTXT1.Location = New System.Drawing.Point(32, 146)
        Me.linkTXT1.Name = "linkTXT1"
        Me.linkTXT1.ReadOnly = True
        Me.linkTXT1.Size = New System.Drawing.Size(283, 21)
        Me.linkTXT1.TabIndex = 41
        '
        'nameLBL
        '
        Me.nameLBL.AutoSize = True
        Me.nameLBL.BackColor = System.Drawing.Color.Gainsboro
        Me.nameLBL.Font = New System.Drawing.Font("微软雅黑", 13.0!, System.Drawing.FontStyle.Bold)
        Me.nameLBL.ForeColor = System.Drawing.Color.DimGray
        Me.nameLBL.Location = New System.Drawing.Point(62, 102)
        Me.nameLBL.Name = "nameLBL"
        Me.nameLBL.Size = New System.Drawing.Size(265, 25)
        Me.nameLBL.TabIndex = 40
        Me.nameLBL.Text = "66666666666666666666666"
        '
        'sButton3
        '
        Me.sButton3.Image = CType(resources.GetObject("sButton3.Image"), System.Drawing.Image)
        Me.sButton3.Location = New System.Drawing.Point(272, 18)
        Me.sButton3.Name = "sButton3"
        Me.sButton3.Size = New System.Drawing.Size(77, 77)
        Me.sButton3.TabIndex = 39
        Me.sButton3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.sButton3.UseVisualStyleBackColor = True
        '
        'sButton2
        '
        Me.sButton2.Image = CType(resources.GetObject("sButton2.Image"), System.Drawing.Image)
        Me.sButton2.Location = New System.Drawing.Point(156, 18)
        Me.sButton2.Name = "sButton2"
        Me.sButton2.Size = New System.Drawing.Size(77, 77)
        Me.sButton2.TabIndex = 38
        Me.sButton2.UseVisualStyleBackColor = True
        '
        'ButtonWeb
        '
        Me.ButtonWeb.Location = New System.Drawing.Point(47, 211)
        Me.ButtonWeb.Name = "ButtonWeb"
        Me.ButtonWeb.Size = New System.Drawing.Size(120, 23)
        Me.ButtonWeb.TabIndex = 36
        Me.ButtonWeb.Text = "用浏览器打开地址"
        Me.ButtonWeb.UseVisualStyleBackColor = True
        Me.ButtonWeb.Visible = False
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Location = New System.Drawing.Point(292, 203)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(75, 31)
        Me.ButtonOpen.TabIndex = 34
        Me.ButtonOpen.Text = "声明"
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'txtBinfo
        '
        Me.txtBinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBinfo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtBinfo.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBinfo.Location = New System.Drawing.Point(3, 3)
        Me.txtBinfo.Multiline = True
        Me.txtBinfo.Name = "txtBinfo"
        Me.txtBinfo.ReadOnly = True
        Me.txtBinfo.Size = New System.Drawing.Size(382, 190)
        Me.txtBinfo.TabIndex = 33
        Me.txtBinfo.Text = resources.GetString("txtBinfo.Text")
        Me.txtBinfo.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label5.Location = New System.Drawing.Point(20, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 27)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "版本：2.3"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(329, 241)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(388, 240)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 54
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(375, 221)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(388, 240)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 55
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(173, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(88, 88)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 50
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Location = New System.Drawing.Point(17, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 46)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "时间提醒"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(267, 114)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 40)
        Me.Button1.TabIndex = 56
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(329, 64)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 40)
        Me.Button2.TabIndex = 57
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(329, 160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 40)
        Me.Button3.TabIndex = 58
        Me.Button3.UseVisualStyleBackColor = True
        '
        'about
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(388, 240)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.closeBtn)
        Me.Controls.Add(Me.LinkLabel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "about"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "时间提醒"
        Me.TopMost = True
        CType(Me.closeBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents closeBtn As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sButton1 As System.Windows.Forms.Button
    Friend WithEvents sLabel2 As System.Windows.Forms.Label
    Friend WithEvents sLabel1 As System.Windows.Forms.Label
    Friend WithEvents txtBoxCopy As System.Windows.Forms.TextBox
    Friend WithEvents linkTXT2 As System.Windows.Forms.TextBox
    Friend WithEvents linkTXT1 As System.Windows.Forms.TextBox
    Friend WithEvents nameLBL As System.Windows.Forms.Label
    Friend WithEvents sButton3 As System.Windows.Forms.Button
    Friend WithEvents sButton2 As System.Windows.Forms.Button
    Friend WithEvents ButtonWeb As System.Windows.Forms.Button
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents txtBinfo As System.Windows.Forms.TextBox
End Class
