<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.closeBtn = New System.Windows.Forms.PictureBox()
        Me.icoLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.clrLabel1 = New System.Windows.Forms.Label()
        Me.clrLabel2 = New System.Windows.Forms.Label()
        Me.clrLabel3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.弹窗内容编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.清空列表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.zbPanel = New System.Windows.Forms.Panel()
        Me.zbCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.zbCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.zbStartBtn = New System.Windows.Forms.Button()
        Me.dsPanel = New System.Windows.Forms.Panel()
        Me.lbl左 = New System.Windows.Forms.Label()
        Me.lbl右 = New System.Windows.Forms.Label()
        Me.lbl上 = New System.Windows.Forms.Label()
        Me.lbl下 = New System.Windows.Forms.Label()
        Me.dsDateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.dsAddBtn = New System.Windows.Forms.Button()
        Me.dsCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.dsCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.dsCheckBox3 = New System.Windows.Forms.CheckBox()
        Me.dsListBox1 = New System.Windows.Forms.ListBox()
        Me.dsStartBtn = New System.Windows.Forms.Button()
        Me.jgPanel = New System.Windows.Forms.Panel()
        Me.jgComboBox1 = New System.Windows.Forms.ComboBox()
        Me.jgComboBox2 = New System.Windows.Forms.ComboBox()
        Me.jgCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.jgCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.jgCheckBox3 = New System.Windows.Forms.CheckBox()
        Me.jgStartBtn = New System.Windows.Forms.Button()
        Me.yxPanel = New System.Windows.Forms.Panel()
        Me.yxComboBox1 = New System.Windows.Forms.ComboBox()
        Me.yxComboBox2 = New System.Windows.Forms.ComboBox()
        Me.yxPictureBox1 = New System.Windows.Forms.PictureBox()
        Me.yxComboBox3 = New System.Windows.Forms.ComboBox()
        Me.yxPictureBox2 = New System.Windows.Forms.PictureBox()
        Me.yxComboBox4 = New System.Windows.Forms.ComboBox()
        Me.yxStartBtn = New System.Windows.Forms.Button()
        Me.tcPanel = New System.Windows.Forms.Panel()
        Me.tcLabel0 = New System.Windows.Forms.Label()
        Me.pBox = New System.Windows.Forms.PictureBox()
        Me.tcButton1 = New System.Windows.Forms.Button()
        Me.colorbtn1 = New System.Windows.Forms.PictureBox()
        Me.tcButton2 = New System.Windows.Forms.Button()
        Me.colorbtn2 = New System.Windows.Forms.PictureBox()
        Me.tcLabel1 = New System.Windows.Forms.Label()
        Me.tcComboBox1 = New System.Windows.Forms.ComboBox()
        Me.tcLabel2 = New System.Windows.Forms.Label()
        Me.tcComboBox2 = New System.Windows.Forms.ComboBox()
        Me.tcLabel3 = New System.Windows.Forms.Label()
        Me.tcComboBox3 = New System.Windows.Forms.ComboBox()
        Me.tcStartBtn = New System.Windows.Forms.Button()
        Me.时段Panel = New System.Windows.Forms.Panel()
        Me.SDLabel = New System.Windows.Forms.Label()
        Me.SDLabel1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SDComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SDComboBox4 = New System.Windows.Forms.ComboBox()
        Me.SDLabel7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SDComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SDComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ShiDuanSaveBtn = New System.Windows.Forms.Button()
        Me.MsgPanel = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MsgSaveBtn = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.zbPanel.SuspendLayout()
        Me.dsPanel.SuspendLayout()
        Me.jgPanel.SuspendLayout()
        Me.yxPanel.SuspendLayout()
        Me.tcPanel.SuspendLayout()
        Me.时段Panel.SuspendLayout()
        Me.MsgPanel.SuspendLayout()
        CType(Me.closeBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.yxPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.yxPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorbtn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorbtn2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'closeBtn
        '
        Me.closeBtn.BackColor = System.Drawing.Color.Transparent
        Me.closeBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.closeBtn.Image = My.Resources.Resource.关闭_白1
        Me.closeBtn.Location = New System.Drawing.Point(329, 12)
        Me.closeBtn.Name = "closeBtn"
        Me.closeBtn.Size = New System.Drawing.Size(24, 24)
        Me.closeBtn.TabIndex = 0
        Me.closeBtn.TabStop = False
        Me.closeBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'icoLabel
        '
        Me.icoLabel.Image = My.Resources.Resource._32x32.ToBitmap()
        Me.icoLabel.Location = New System.Drawing.Point(25, 10)
        Me.icoLabel.Name = "icoLabel"
        Me.icoLabel.Size = New System.Drawing.Size(32, 32)
        Me.icoLabel.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 40)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "报时"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 40)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "定时"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 40)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "间隔"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 40)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "声音"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 40)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "弹窗"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(1, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 40)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "时段"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clrLabel1
        '
        Me.clrLabel1.Location = New System.Drawing.Point(83, 55)
        Me.clrLabel1.Name = "clrLabel1"
        Me.clrLabel1.Size = New System.Drawing.Size(5, 20)
        Me.clrLabel1.TabIndex = 8
        '
        'clrLabel2
        '
        Me.clrLabel2.Location = New System.Drawing.Point(83, 95)
        Me.clrLabel2.Name = "clrLabel2"
        Me.clrLabel2.Size = New System.Drawing.Size(5, 20)
        Me.clrLabel2.TabIndex = 9
        '
        'clrLabel3
        '
        Me.clrLabel3.Location = New System.Drawing.Point(83, 135)
        Me.clrLabel3.Name = "clrLabel3"
        Me.clrLabel3.Size = New System.Drawing.Size(5, 20)
        Me.clrLabel3.TabIndex = 10
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 100
        '
        'ToolTip3
        '
        Me.ToolTip3.AutomaticDelay = 100
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.DropShadowEnabled = False
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("微软雅黑", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.弹窗内容编辑ToolStripMenuItem, Me.ToolStripMenuItem1, Me.清空列表ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 70)
        '
        '弹窗内容编辑ToolStripMenuItem
        '
        Me.弹窗内容编辑ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.弹窗内容编辑ToolStripMenuItem.Name = "弹窗内容编辑ToolStripMenuItem"
        Me.弹窗内容编辑ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.弹窗内容编辑ToolStripMenuItem.Text = "弹窗内容编辑"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem1.Text = "删除"
        '
        '清空列表ToolStripMenuItem
        '
        Me.清空列表ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.清空列表ToolStripMenuItem.Name = "清空列表ToolStripMenuItem"
        Me.清空列表ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.清空列表ToolStripMenuItem.Text = "清空列表"
        '
        'zbPanel
        '
        Me.zbPanel.Controls.Add(Me.zbCheckBox1)
        Me.zbPanel.Controls.Add(Me.zbCheckBox2)
        Me.zbPanel.Controls.Add(Me.CheckedListBox1)
        Me.zbPanel.Controls.Add(Me.zbStartBtn)
        Me.zbPanel.Location = New System.Drawing.Point(92, 38)
        Me.zbPanel.Name = "zbPanel"
        Me.zbPanel.Size = New System.Drawing.Size(269, 321)
        Me.zbPanel.TabIndex = 11
        '
        'zbCheckBox1
        '
        Me.zbCheckBox1.AutoSize = True
        Me.zbCheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.zbCheckBox1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.zbCheckBox1.Location = New System.Drawing.Point(15, 12)
        Me.zbCheckBox1.Name = "zbCheckBox1"
        Me.zbCheckBox1.Size = New System.Drawing.Size(61, 25)
        Me.zbCheckBox1.TabIndex = 0
        Me.zbCheckBox1.Text = "整点"
        Me.zbCheckBox1.UseVisualStyleBackColor = True
        '
        'zbCheckBox2
        '
        Me.zbCheckBox2.AutoSize = True
        Me.zbCheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.zbCheckBox2.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.zbCheckBox2.Location = New System.Drawing.Point(100, 12)
        Me.zbCheckBox2.Name = "zbCheckBox2"
        Me.zbCheckBox2.Size = New System.Drawing.Size(61, 25)
        Me.zbCheckBox2.TabIndex = 1
        Me.zbCheckBox2.Text = "半点"
        Me.zbCheckBox2.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.IntegralHeight = False
        Me.CheckedListBox1.Location = New System.Drawing.Point(15, 48)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(150, 260)
        Me.CheckedListBox1.TabIndex = 2
        '
        'zbStartBtn
        '
        Me.zbStartBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.zbStartBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.zbStartBtn.FlatAppearance.BorderSize = 0
        Me.zbStartBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.zbStartBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.zbStartBtn.ForeColor = System.Drawing.Color.White
        Me.zbStartBtn.Location = New System.Drawing.Point(181, 282)
        Me.zbStartBtn.Name = "zbStartBtn"
        Me.zbStartBtn.Size = New System.Drawing.Size(75, 30)
        Me.zbStartBtn.TabIndex = 3
        Me.zbStartBtn.Tag = "001"
        Me.zbStartBtn.Text = "应用"
        Me.zbStartBtn.UseVisualStyleBackColor = False
        '
        'dsPanel
        '
        Me.dsPanel.Controls.Add(Me.lbl左)
        Me.dsPanel.Controls.Add(Me.lbl右)
        Me.dsPanel.Controls.Add(Me.lbl上)
        Me.dsPanel.Controls.Add(Me.lbl下)
        Me.dsPanel.Controls.Add(Me.dsDateTimePicker1)
        Me.dsPanel.Controls.Add(Me.dsAddBtn)
        Me.dsPanel.Controls.Add(Me.dsCheckBox1)
        Me.dsPanel.Controls.Add(Me.dsCheckBox2)
        Me.dsPanel.Controls.Add(Me.dsCheckBox3)
        Me.dsPanel.Controls.Add(Me.dsListBox1)
        Me.dsPanel.Controls.Add(Me.dsStartBtn)
        Me.dsPanel.Location = New System.Drawing.Point(92, 38)
        Me.dsPanel.Name = "dsPanel"
        Me.dsPanel.Size = New System.Drawing.Size(269, 321)
        Me.dsPanel.TabIndex = 12
        '
        'lbl左
        '
        Me.lbl左.Location = New System.Drawing.Point(15, 12)
        Me.lbl左.Name = "lbl左"
        Me.lbl左.Size = New System.Drawing.Size(2, 2)
        Me.lbl左.TabIndex = 7
        '
        'lbl右
        '
        Me.lbl右.Location = New System.Drawing.Point(15, 12)
        Me.lbl右.Name = "lbl右"
        Me.lbl右.Size = New System.Drawing.Size(2, 2)
        Me.lbl右.TabIndex = 8
        '
        'lbl上
        '
        Me.lbl上.Location = New System.Drawing.Point(15, 12)
        Me.lbl上.Name = "lbl上"
        Me.lbl上.Size = New System.Drawing.Size(2, 2)
        Me.lbl上.TabIndex = 9
        '
        'lbl下
        '
        Me.lbl下.Location = New System.Drawing.Point(15, 12)
        Me.lbl下.Name = "lbl下"
        Me.lbl下.Size = New System.Drawing.Size(2, 2)
        Me.lbl下.TabIndex = 10
        '
        'dsDateTimePicker1
        '
        Me.dsDateTimePicker1.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsDateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dsDateTimePicker1.Location = New System.Drawing.Point(15, 12)
        Me.dsDateTimePicker1.Name = "dsDateTimePicker1"
        Me.dsDateTimePicker1.ShowUpDown = True
        Me.dsDateTimePicker1.Size = New System.Drawing.Size(140, 32)
        Me.dsDateTimePicker1.TabIndex = 0
        '
        'dsAddBtn
        '
        Me.dsAddBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dsAddBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dsAddBtn.FlatAppearance.BorderSize = 0
        Me.dsAddBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dsAddBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsAddBtn.ForeColor = System.Drawing.Color.White
        Me.dsAddBtn.Location = New System.Drawing.Point(181, 13)
        Me.dsAddBtn.Name = "dsAddBtn"
        Me.dsAddBtn.Size = New System.Drawing.Size(75, 30)
        Me.dsAddBtn.TabIndex = 1
        Me.dsAddBtn.Text = "添加"
        Me.dsAddBtn.UseVisualStyleBackColor = False
        '
        'dsCheckBox1
        '
        Me.dsCheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dsCheckBox1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsCheckBox1.Location = New System.Drawing.Point(15, 56)
        Me.dsCheckBox1.Name = "dsCheckBox1"
        Me.dsCheckBox1.Size = New System.Drawing.Size(80, 26)
        Me.dsCheckBox1.TabIndex = 2
        Me.dsCheckBox1.Text = "语音"
        Me.dsCheckBox1.UseVisualStyleBackColor = True
        '
        'dsCheckBox2
        '
        Me.dsCheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dsCheckBox2.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsCheckBox2.Location = New System.Drawing.Point(95, 56)
        Me.dsCheckBox2.Name = "dsCheckBox2"
        Me.dsCheckBox2.Size = New System.Drawing.Size(80, 26)
        Me.dsCheckBox2.TabIndex = 3
        Me.dsCheckBox2.Text = "音效"
        Me.dsCheckBox2.UseVisualStyleBackColor = True
        '
        'dsCheckBox3
        '
        Me.dsCheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dsCheckBox3.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsCheckBox3.Location = New System.Drawing.Point(175, 56)
        Me.dsCheckBox3.Name = "dsCheckBox3"
        Me.dsCheckBox3.Size = New System.Drawing.Size(80, 26)
        Me.dsCheckBox3.TabIndex = 4
        Me.dsCheckBox3.Text = "弹窗"
        Me.dsCheckBox3.UseVisualStyleBackColor = True
        '
        'dsListBox1
        '
        Me.dsListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dsListBox1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsListBox1.FormattingEnabled = True
        Me.dsListBox1.IntegralHeight = False
        Me.dsListBox1.ItemHeight = 20
        Me.dsListBox1.Location = New System.Drawing.Point(15, 92)
        Me.dsListBox1.Name = "dsListBox1"
        Me.dsListBox1.Size = New System.Drawing.Size(239, 180)
        Me.dsListBox1.TabIndex = 5
        '
        'dsStartBtn
        '
        Me.dsStartBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dsStartBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dsStartBtn.FlatAppearance.BorderSize = 0
        Me.dsStartBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dsStartBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dsStartBtn.ForeColor = System.Drawing.Color.White
        Me.dsStartBtn.Location = New System.Drawing.Point(181, 282)
        Me.dsStartBtn.Name = "dsStartBtn"
        Me.dsStartBtn.Size = New System.Drawing.Size(75, 30)
        Me.dsStartBtn.TabIndex = 6
        Me.dsStartBtn.Tag = "001"
        Me.dsStartBtn.Text = "应用"
        Me.dsStartBtn.UseVisualStyleBackColor = False
        '
        'jgPanel
        '
        Me.jgPanel.Controls.Add(Me.jgComboBox1)
        Me.jgPanel.Controls.Add(Me.jgComboBox2)
        Me.jgPanel.Controls.Add(Me.jgCheckBox1)
        Me.jgPanel.Controls.Add(Me.jgCheckBox2)
        Me.jgPanel.Controls.Add(Me.jgCheckBox3)
        Me.jgPanel.Controls.Add(Me.jgStartBtn)
        Me.jgPanel.Location = New System.Drawing.Point(92, 38)
        Me.jgPanel.Name = "jgPanel"
        Me.jgPanel.Size = New System.Drawing.Size(269, 321)
        Me.jgPanel.TabIndex = 13
        '
        'jgComboBox1
        '
        Me.jgComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.jgComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jgComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.jgComboBox1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.jgComboBox1.FormattingEnabled = True
        Me.jgComboBox1.ItemHeight = 24
        Me.jgComboBox1.Location = New System.Drawing.Point(15, 15)
        Me.jgComboBox1.Name = "jgComboBox1"
        Me.jgComboBox1.Size = New System.Drawing.Size(100, 30)
        Me.jgComboBox1.TabIndex = 0
        Me.jgComboBox1.MaxDropDownItems = 10
        '
        'jgComboBox2
        '
        Me.jgComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.jgComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jgComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.jgComboBox2.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.jgComboBox2.FormattingEnabled = True
        Me.jgComboBox2.ItemHeight = 24
        Me.jgComboBox2.Location = New System.Drawing.Point(140, 15)
        Me.jgComboBox2.Name = "jgComboBox2"
        Me.jgComboBox2.Size = New System.Drawing.Size(100, 30)
        Me.jgComboBox2.TabIndex = 1
        Me.jgComboBox2.MaxDropDownItems = 10
        '
        'jgCheckBox1
        '
        Me.jgCheckBox1.AutoSize = True
        Me.jgCheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.jgCheckBox1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.jgCheckBox1.Location = New System.Drawing.Point(15, 62)
        Me.jgCheckBox1.Name = "jgCheckBox1"
        Me.jgCheckBox1.Size = New System.Drawing.Size(61, 25)
        Me.jgCheckBox1.TabIndex = 2
        Me.jgCheckBox1.Text = "语音"
        Me.jgCheckBox1.UseVisualStyleBackColor = True
        '
        'jgCheckBox2
        '
        Me.jgCheckBox2.AutoSize = True
        Me.jgCheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.jgCheckBox2.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.jgCheckBox2.Location = New System.Drawing.Point(95, 62)
        Me.jgCheckBox2.Name = "jgCheckBox2"
        Me.jgCheckBox2.Size = New System.Drawing.Size(61, 25)
        Me.jgCheckBox2.TabIndex = 3
        Me.jgCheckBox2.Text = "音效"
        Me.jgCheckBox2.UseVisualStyleBackColor = True
        '
        'jgCheckBox3
        '
        Me.jgCheckBox3.AutoSize = True
        Me.jgCheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.jgCheckBox3.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.jgCheckBox3.Location = New System.Drawing.Point(175, 62)
        Me.jgCheckBox3.Name = "jgCheckBox3"
        Me.jgCheckBox3.Size = New System.Drawing.Size(61, 25)
        Me.jgCheckBox3.TabIndex = 4
        Me.jgCheckBox3.Text = "弹窗"
        Me.jgCheckBox3.UseVisualStyleBackColor = True
        '
        'jgStartBtn
        '
        Me.jgStartBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.jgStartBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.jgStartBtn.FlatAppearance.BorderSize = 0
        Me.jgStartBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.jgStartBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.jgStartBtn.ForeColor = System.Drawing.Color.White
        Me.jgStartBtn.Location = New System.Drawing.Point(181, 282)
        Me.jgStartBtn.Name = "jgStartBtn"
        Me.jgStartBtn.Size = New System.Drawing.Size(75, 30)
        Me.jgStartBtn.TabIndex = 5
        Me.jgStartBtn.Tag = "001"
        Me.jgStartBtn.Text = "应用"
        Me.jgStartBtn.UseVisualStyleBackColor = False
        '
        'yxPanel
        '
        Me.yxPanel.Controls.Add(Me.yxComboBox1)
        Me.yxPanel.Controls.Add(Me.yxComboBox2)
        Me.yxPanel.Controls.Add(Me.yxPictureBox1)
        Me.yxPanel.Controls.Add(Me.yxComboBox3)
        Me.yxPanel.Controls.Add(Me.yxPictureBox2)
        Me.yxPanel.Controls.Add(Me.yxComboBox4)
        Me.yxPanel.Controls.Add(Me.yxStartBtn)
        Me.yxPanel.Location = New System.Drawing.Point(92, 38)
        Me.yxPanel.Name = "yxPanel"
        Me.yxPanel.Size = New System.Drawing.Size(269, 321)
        Me.yxPanel.TabIndex = 14
        '
        'yxComboBox1
        '
        Me.yxComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.yxComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.yxComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yxComboBox1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yxComboBox1.FormattingEnabled = True
        Me.yxComboBox1.ItemHeight = 24
        Me.yxComboBox1.Items.AddRange(New Object() {"亲和温柔~艾夏"})
        Me.yxComboBox1.Location = New System.Drawing.Point(15, 15)
        Me.yxComboBox1.Name = "yxComboBox1"
        Me.yxComboBox1.Size = New System.Drawing.Size(200, 30)
        Me.yxComboBox1.TabIndex = 0
        '
        'yxComboBox2
        '
        Me.yxComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.yxComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.yxComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yxComboBox2.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yxComboBox2.FormattingEnabled = True
        Me.yxComboBox2.ItemHeight = 24
        Me.yxComboBox2.Items.AddRange(New Object() {"时间到了.wav"})
        Me.yxComboBox2.Location = New System.Drawing.Point(15, 60)
        Me.yxComboBox2.Name = "yxComboBox2"
        Me.yxComboBox2.Size = New System.Drawing.Size(200, 30)
        Me.yxComboBox2.TabIndex = 1
        '
        'yxPictureBox1
        '
        Me.yxPictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.yxPictureBox1.Image = My.Resources.Resource.PhDotOutlineFill
        Me.yxPictureBox1.Location = New System.Drawing.Point(225, 63)
        Me.yxPictureBox1.Name = "yxPictureBox1"
        Me.yxPictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.yxPictureBox1.TabIndex = 2
        Me.yxPictureBox1.TabStop = False
        Me.yxPictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'yxComboBox3
        '
        Me.yxComboBox3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.yxComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.yxComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yxComboBox3.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yxComboBox3.FormattingEnabled = True
        Me.yxComboBox3.ItemHeight = 24
        Me.yxComboBox3.Location = New System.Drawing.Point(15, 105)
        Me.yxComboBox3.Name = "yxComboBox3"
        Me.yxComboBox3.Size = New System.Drawing.Size(200, 30)
        Me.yxComboBox3.TabIndex = 3
        '
        'yxPictureBox2
        '
        Me.yxPictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.yxPictureBox2.Image = My.Resources.Resource.PhDotOutlineFill
        Me.yxPictureBox2.Location = New System.Drawing.Point(225, 108)
        Me.yxPictureBox2.Name = "yxPictureBox2"
        Me.yxPictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.yxPictureBox2.TabIndex = 4
        Me.yxPictureBox2.TabStop = False
        Me.yxPictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'yxComboBox4
        '
        Me.yxComboBox4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.yxComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.yxComboBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yxComboBox4.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yxComboBox4.FormattingEnabled = True
        Me.yxComboBox4.ItemHeight = 24
        Me.yxComboBox4.Location = New System.Drawing.Point(15, 150)
        Me.yxComboBox4.Name = "yxComboBox4"
        Me.yxComboBox4.Size = New System.Drawing.Size(200, 30)
        Me.yxComboBox4.TabIndex = 5
        '
        'yxStartBtn
        '
        Me.yxStartBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.yxStartBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.yxStartBtn.FlatAppearance.BorderSize = 0
        Me.yxStartBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yxStartBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.yxStartBtn.ForeColor = System.Drawing.Color.White
        Me.yxStartBtn.Location = New System.Drawing.Point(181, 282)
        Me.yxStartBtn.Name = "yxStartBtn"
        Me.yxStartBtn.Size = New System.Drawing.Size(75, 30)
        Me.yxStartBtn.TabIndex = 6
        Me.yxStartBtn.Text = "应用"
        Me.yxStartBtn.UseVisualStyleBackColor = False
        '
        'tcPanel
        '
        Me.tcPanel.Controls.Add(Me.tcLabel0)
        Me.tcPanel.Controls.Add(Me.pBox)
        Me.tcPanel.Controls.Add(Me.tcButton1)
        Me.tcPanel.Controls.Add(Me.colorbtn1)
        Me.tcPanel.Controls.Add(Me.tcButton2)
        Me.tcPanel.Controls.Add(Me.colorbtn2)
        Me.tcPanel.Controls.Add(Me.tcLabel1)
        Me.tcPanel.Controls.Add(Me.tcComboBox1)
        Me.tcPanel.Controls.Add(Me.tcLabel2)
        Me.tcPanel.Controls.Add(Me.tcComboBox2)
        Me.tcPanel.Controls.Add(Me.tcLabel3)
        Me.tcPanel.Controls.Add(Me.tcComboBox3)
        Me.tcPanel.Controls.Add(Me.tcStartBtn)
        Me.tcPanel.Location = New System.Drawing.Point(92, 38)
        Me.tcPanel.Name = "tcPanel"
        Me.tcPanel.Size = New System.Drawing.Size(269, 321)
        Me.tcPanel.TabIndex = 15
        '
        'tcLabel0
        '
        Me.tcLabel0.AutoSize = True
        Me.tcLabel0.BackColor = System.Drawing.Color.Transparent
        Me.tcLabel0.Font = New System.Drawing.Font("微软雅黑", 15!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcLabel0.Location = New System.Drawing.Point(90, 45)
        Me.tcLabel0.Name = "tcLabel0"
        Me.tcLabel0.TabIndex = 0
        Me.tcLabel0.Text = "示例文字"
        '
        'pBox
        '
        Me.pBox.Location = New System.Drawing.Point(15, 12)
        Me.pBox.Name = "pBox"
        Me.pBox.Size = New System.Drawing.Size(239, 90)
        Me.pBox.TabIndex = 1
        Me.pBox.TabStop = False
        Me.pBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tcButton1
        '
        Me.tcButton1.BackColor = System.Drawing.Color.White
        Me.tcButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tcButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tcButton1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcButton1.ForeColor = System.Drawing.Color.Black
        Me.tcButton1.Location = New System.Drawing.Point(15, 114)
        Me.tcButton1.Name = "tcButton1"
        Me.tcButton1.Size = New System.Drawing.Size(80, 28)
        Me.tcButton1.TabIndex = 2
        Me.tcButton1.Text = "背景色"
        Me.tcButton1.UseVisualStyleBackColor = False
        '
        'colorbtn1
        '
        Me.colorbtn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorbtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.colorbtn1.Location = New System.Drawing.Point(100, 116)
        Me.colorbtn1.Name = "colorbtn1"
        Me.colorbtn1.Size = New System.Drawing.Size(24, 24)
        Me.colorbtn1.TabIndex = 3
        Me.colorbtn1.TabStop = False
        '
        'tcButton2
        '
        Me.tcButton2.BackColor = System.Drawing.Color.White
        Me.tcButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tcButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tcButton2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcButton2.ForeColor = System.Drawing.Color.Black
        Me.tcButton2.Location = New System.Drawing.Point(135, 114)
        Me.tcButton2.Name = "tcButton2"
        Me.tcButton2.Size = New System.Drawing.Size(80, 28)
        Me.tcButton2.TabIndex = 4
        Me.tcButton2.Text = "文字色"
        Me.tcButton2.UseVisualStyleBackColor = False
        '
        'colorbtn2
        '
        Me.colorbtn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorbtn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.colorbtn2.Location = New System.Drawing.Point(220, 116)
        Me.colorbtn2.Name = "colorbtn2"
        Me.colorbtn2.Size = New System.Drawing.Size(24, 24)
        Me.colorbtn2.TabIndex = 5
        Me.colorbtn2.TabStop = False
        '
        'tcLabel1
        '
        Me.tcLabel1.AutoSize = True
        Me.tcLabel1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcLabel1.Location = New System.Drawing.Point(15, 158)
        Me.tcLabel1.Name = "tcLabel1"
        Me.tcLabel1.TabIndex = 6
        Me.tcLabel1.Text = "显示时长"
        '
        'tcComboBox1
        '
        Me.tcComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.tcComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tcComboBox1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcComboBox1.FormattingEnabled = True
        Me.tcComboBox1.ItemHeight = 20
        Me.tcComboBox1.Location = New System.Drawing.Point(95, 155)
        Me.tcComboBox1.Name = "tcComboBox1"
        Me.tcComboBox1.Size = New System.Drawing.Size(120, 26)
        Me.tcComboBox1.TabIndex = 7
        '
        'tcLabel2
        '
        Me.tcLabel2.AutoSize = True
        Me.tcLabel2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcLabel2.Location = New System.Drawing.Point(15, 196)
        Me.tcLabel2.Name = "tcLabel2"
        Me.tcLabel2.TabIndex = 8
        Me.tcLabel2.Text = "文字大小"
        '
        'tcComboBox2
        '
        Me.tcComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.tcComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tcComboBox2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcComboBox2.FormattingEnabled = True
        Me.tcComboBox2.ItemHeight = 20
        Me.tcComboBox2.Location = New System.Drawing.Point(95, 193)
        Me.tcComboBox2.Name = "tcComboBox2"
        Me.tcComboBox2.Size = New System.Drawing.Size(120, 26)
        Me.tcComboBox2.TabIndex = 9
        '
        'tcLabel3
        '
        Me.tcLabel3.AutoSize = True
        Me.tcLabel3.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcLabel3.Location = New System.Drawing.Point(15, 234)
        Me.tcLabel3.Name = "tcLabel3"
        Me.tcLabel3.TabIndex = 10
        Me.tcLabel3.Text = "文字内容"
        '
        'tcComboBox3
        '
        Me.tcComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tcComboBox3.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcComboBox3.FormattingEnabled = True
        Me.tcComboBox3.Items.AddRange(New Object() {"健康提示", "名言警句", "两者都有"})
        Me.tcComboBox3.Location = New System.Drawing.Point(95, 231)
        Me.tcComboBox3.Name = "tcComboBox3"
        Me.tcComboBox3.Size = New System.Drawing.Size(120, 26)
        Me.tcComboBox3.TabIndex = 11
        '
        'tcStartBtn
        '
        Me.tcStartBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tcStartBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tcStartBtn.FlatAppearance.BorderSize = 0
        Me.tcStartBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tcStartBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tcStartBtn.ForeColor = System.Drawing.Color.White
        Me.tcStartBtn.Location = New System.Drawing.Point(181, 282)
        Me.tcStartBtn.Name = "tcStartBtn"
        Me.tcStartBtn.Size = New System.Drawing.Size(75, 30)
        Me.tcStartBtn.TabIndex = 12
        Me.tcStartBtn.Text = "应用"
        Me.tcStartBtn.UseVisualStyleBackColor = False
        '
        '时段Panel
        '
        Me.时段Panel.Controls.Add(Me.SDLabel)
        Me.时段Panel.Controls.Add(Me.SDLabel1)
        Me.时段Panel.Controls.Add(Me.Label7)
        Me.时段Panel.Controls.Add(Me.SDComboBox3)
        Me.时段Panel.Controls.Add(Me.Label8)
        Me.时段Panel.Controls.Add(Me.SDComboBox4)
        Me.时段Panel.Controls.Add(Me.SDLabel7)
        Me.时段Panel.Controls.Add(Me.Label9)
        Me.时段Panel.Controls.Add(Me.SDComboBox1)
        Me.时段Panel.Controls.Add(Me.Label10)
        Me.时段Panel.Controls.Add(Me.SDComboBox2)
        Me.时段Panel.Controls.Add(Me.ShiDuanSaveBtn)
        Me.时段Panel.Location = New System.Drawing.Point(92, 38)
        Me.时段Panel.Name = "时段Panel"
        Me.时段Panel.Size = New System.Drawing.Size(269, 321)
        Me.时段Panel.TabIndex = 16
        '
        'SDLabel
        '
        Me.SDLabel.AutoSize = True
        Me.SDLabel.ForeColor = System.Drawing.Color.Gray
        Me.SDLabel.Font = New System.Drawing.Font("微软雅黑", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDLabel.Location = New System.Drawing.Point(15, 8)
        Me.SDLabel.Name = "SDLabel"
        Me.SDLabel.TabIndex = 0
        Me.SDLabel.Text = "报时问候语的早上和傍晚时段"
        '
        'SDLabel1
        '
        Me.SDLabel1.ForeColor = System.Drawing.Color.White
        Me.SDLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SDLabel1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDLabel1.Location = New System.Drawing.Point(15, 32)
        Me.SDLabel1.Name = "SDLabel1"
        Me.SDLabel1.Size = New System.Drawing.Size(239, 26)
        Me.SDLabel1.TabIndex = 1
        Me.SDLabel1.Text = "早上"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(30, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "开始"
        '
        'SDComboBox3
        '
        Me.SDComboBox3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.SDComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SDComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SDComboBox3.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDComboBox3.FormattingEnabled = True
        Me.SDComboBox3.ItemHeight = 20
        Me.SDComboBox3.Location = New System.Drawing.Point(80, 66)
        Me.SDComboBox3.Name = "SDComboBox3"
        Me.SDComboBox3.Size = New System.Drawing.Size(120, 26)
        Me.SDComboBox3.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(30, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "结束"
        '
        'SDComboBox4
        '
        Me.SDComboBox4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.SDComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SDComboBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SDComboBox4.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDComboBox4.FormattingEnabled = True
        Me.SDComboBox4.ItemHeight = 20
        Me.SDComboBox4.Location = New System.Drawing.Point(80, 100)
        Me.SDComboBox4.Name = "SDComboBox4"
        Me.SDComboBox4.Size = New System.Drawing.Size(120, 26)
        Me.SDComboBox4.TabIndex = 5
        '
        'SDLabel7
        '
        Me.SDLabel7.ForeColor = System.Drawing.Color.White
        Me.SDLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SDLabel7.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDLabel7.Location = New System.Drawing.Point(15, 140)
        Me.SDLabel7.Name = "SDLabel7"
        Me.SDLabel7.Size = New System.Drawing.Size(239, 26)
        Me.SDLabel7.TabIndex = 6
        Me.SDLabel7.Text = "傍晚"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(30, 177)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "开始"
        '
        'SDComboBox1
        '
        Me.SDComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.SDComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SDComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SDComboBox1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDComboBox1.FormattingEnabled = True
        Me.SDComboBox1.ItemHeight = 20
        Me.SDComboBox1.Location = New System.Drawing.Point(80, 174)
        Me.SDComboBox1.Name = "SDComboBox1"
        Me.SDComboBox1.Size = New System.Drawing.Size(120, 26)
        Me.SDComboBox1.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(30, 211)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "结束"
        '
        'SDComboBox2
        '
        Me.SDComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.SDComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SDComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SDComboBox2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SDComboBox2.FormattingEnabled = True
        Me.SDComboBox2.ItemHeight = 20
        Me.SDComboBox2.Location = New System.Drawing.Point(80, 208)
        Me.SDComboBox2.Name = "SDComboBox2"
        Me.SDComboBox2.Size = New System.Drawing.Size(120, 26)
        Me.SDComboBox2.TabIndex = 10
        '
        'ShiDuanSaveBtn
        '
        Me.ShiDuanSaveBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ShiDuanSaveBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShiDuanSaveBtn.FlatAppearance.BorderSize = 0
        Me.ShiDuanSaveBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShiDuanSaveBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ShiDuanSaveBtn.ForeColor = System.Drawing.Color.White
        Me.ShiDuanSaveBtn.Image = My.Resources.Resource.button_normal
        Me.ShiDuanSaveBtn.Location = New System.Drawing.Point(181, 282)
        Me.ShiDuanSaveBtn.Name = "ShiDuanSaveBtn"
        Me.ShiDuanSaveBtn.Size = New System.Drawing.Size(75, 30)
        Me.ShiDuanSaveBtn.TabIndex = 11
        Me.ShiDuanSaveBtn.Text = "保存"
        Me.ShiDuanSaveBtn.UseVisualStyleBackColor = False
        '
        'MsgPanel
        '
        Me.MsgPanel.Controls.Add(Me.TextBox1)
        Me.MsgPanel.Controls.Add(Me.MsgSaveBtn)
        Me.MsgPanel.Location = New System.Drawing.Point(92, 38)
        Me.MsgPanel.Name = "MsgPanel"
        Me.MsgPanel.Size = New System.Drawing.Size(269, 321)
        Me.MsgPanel.TabIndex = 17
        Me.MsgPanel.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(1, 1)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(267, 231)
        Me.TextBox1.TabIndex = 0
        '
        'MsgSaveBtn
        '
        Me.MsgSaveBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MsgSaveBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MsgSaveBtn.FlatAppearance.BorderSize = 0
        Me.MsgSaveBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MsgSaveBtn.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MsgSaveBtn.ForeColor = System.Drawing.Color.White
        Me.MsgSaveBtn.Image = My.Resources.Resource.button_normal
        Me.MsgSaveBtn.Location = New System.Drawing.Point(181, 282)
        Me.MsgSaveBtn.Name = "MsgSaveBtn"
        Me.MsgSaveBtn.Size = New System.Drawing.Size(75, 30)
        Me.MsgSaveBtn.TabIndex = 1
        Me.MsgSaveBtn.Text = "保存"
        Me.MsgSaveBtn.UseVisualStyleBackColor = False
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(365, 365)
        Me.Controls.Add(Me.MsgPanel)
        Me.Controls.Add(Me.zbPanel)
        Me.Controls.Add(Me.dsPanel)
        Me.Controls.Add(Me.jgPanel)
        Me.Controls.Add(Me.yxPanel)
        Me.Controls.Add(Me.tcPanel)
        Me.Controls.Add(Me.时段Panel)
        Me.Controls.Add(Me.closeBtn)
        Me.Controls.Add(Me.icoLabel)
        Me.Controls.Add(Me.clrLabel1)
        Me.Controls.Add(Me.clrLabel2)
        Me.Controls.Add(Me.clrLabel3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = My.Resources.Resource._32x32
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "时间提醒"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.zbPanel.ResumeLayout(False)
        Me.zbPanel.PerformLayout()
        Me.dsPanel.ResumeLayout(False)
        Me.dsPanel.PerformLayout()
        Me.jgPanel.ResumeLayout(False)
        Me.jgPanel.PerformLayout()
        Me.yxPanel.ResumeLayout(False)
        Me.yxPanel.PerformLayout()
        Me.tcPanel.ResumeLayout(False)
        Me.tcPanel.PerformLayout()
        Me.时段Panel.ResumeLayout(False)
        Me.时段Panel.PerformLayout()
        Me.MsgPanel.ResumeLayout(False)
        Me.MsgPanel.PerformLayout()
        CType(Me.closeBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yxPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yxPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorbtn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorbtn2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dsPanel As System.Windows.Forms.Panel
    Friend WithEvents dsAddBtn As System.Windows.Forms.Button
    Friend WithEvents dsListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents dsDateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dsStartBtn As System.Windows.Forms.Button
    Friend WithEvents jgPanel As System.Windows.Forms.Panel
    Friend WithEvents jgStartBtn As System.Windows.Forms.Button
    Friend WithEvents yxPanel As System.Windows.Forms.Panel
    Friend WithEvents yxComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents yxPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents yxPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents yxComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents yxComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents yxComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents yxStartBtn As System.Windows.Forms.Button
    Friend WithEvents tcPanel As System.Windows.Forms.Panel
    Friend WithEvents tcLabel2 As System.Windows.Forms.Label
    Friend WithEvents tcComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents colorbtn2 As System.Windows.Forms.PictureBox
    Friend WithEvents colorbtn1 As System.Windows.Forms.PictureBox
    Friend WithEvents tcComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents tcStartBtn As System.Windows.Forms.Button
    Friend WithEvents tcButton2 As System.Windows.Forms.Button
    Friend WithEvents tcButton1 As System.Windows.Forms.Button
    Friend WithEvents tcLabel1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents closeBtn As System.Windows.Forms.PictureBox
    Friend WithEvents tcLabel0 As System.Windows.Forms.Label
    Friend WithEvents pBox As System.Windows.Forms.PictureBox
    Friend WithEvents jgComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents jgComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents icoLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 弹窗内容编辑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空列表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zbPanel As System.Windows.Forms.Panel
    Friend WithEvents zbCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents zbCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents zbStartBtn As System.Windows.Forms.Button
    Friend WithEvents lbl左 As System.Windows.Forms.Label
    Friend WithEvents lbl右 As System.Windows.Forms.Label
    Friend WithEvents lbl上 As System.Windows.Forms.Label
    Friend WithEvents lbl下 As System.Windows.Forms.Label
    Friend WithEvents jgCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents jgCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents jgCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents tcLabel3 As System.Windows.Forms.Label
    Friend WithEvents tcComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents 时段Panel As System.Windows.Forms.Panel
    Friend WithEvents ShiDuanSaveBtn As System.Windows.Forms.Button
    Friend WithEvents MsgPanel As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MsgSaveBtn As System.Windows.Forms.Button

End Class
