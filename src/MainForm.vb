' Builds and runs a borderless settings window with a left column of blue labels and a set of
' panels that all share one bounds rectangle, so only the panel brought to the front shows. When
' the window handle is created, CreateParams checks DWM composition and stores the result in
' m_aeroEnabled; WndProc reads that flag to choose between a DWM-extended frame and the
' CS_DROPSHADOW class style. MainForm_Load sizes and places every control first, then calls each
' panel's loader, which depends on those bounds. The loaders fill their controls from INI values
' and shared settings. The message panel saves and reads one .msg file per HHmm time taken from
' dsDateTimePicker1.
Imports System.IO
Imports System.Drawing.Drawing2D

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents dsCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents dsCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents dsCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents SDComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents SDComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SDLabel7 As System.Windows.Forms.Label
    Friend WithEvents SDLabel As System.Windows.Forms.Label
    Friend WithEvents clrLabel1 As System.Windows.Forms.Label
    Friend WithEvents clrLabel2 As System.Windows.Forms.Label
    Friend WithEvents clrLabel3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SDComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents SDComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents SDLabel1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Set each time CreateParams is read and then used by WndProc, so the shadow style and the
    ''' frame extension agree on whether composition is on.
    ''' </summary>
    Private m_aeroEnabled As Boolean
    Private Const CS_DROPSHADOW As Integer = &H20000
    Private Const WM_NCPAINT As Integer = &H85
    Private Const WM_NCHITTEST As Integer = &H84

    ''' <summary>
    ''' DWM entry points; the ByRef parameters let the native side write results or read structures
    ''' in place.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Private Shared Function DwmIsCompositionEnabled(ByRef enabled As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Private Shared Function DwmSetWindowAttribute(ByVal hwnd As IntPtr, ByVal attr As Integer, ByRef attrValue As Integer, ByVal attrSize As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Private Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarInset As MARGINS) As Integer
    End Function

    ''' <summary>
    ''' Read while the window handle is being created, which is before WndProc sees any WM_NCPAINT
    ''' for this window, so m_aeroEnabled is filled in time. The class-style shadow is added only
    ''' when composition is off, because the DWM frame set up in WndProc takes its place.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            m_aeroEnabled = CheckAeroEnabled()
            Dim cp As CreateParams = MyBase.CreateParams
            If Not m_aeroEnabled Then
                cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            End If
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' The dwmapi call happens only when the OS major version is 6 or higher; older systems report
    ''' no composition. Any value other than 1 in the output counts as disabled, including 0 when
    ''' the call fails and leaves the value unchanged.
    ''' </summary>
    Private Function CheckAeroEnabled() As Boolean
        If Environment.OSVersion.Version.Major >= 6 Then
            Dim enabled As Integer = 0
            DwmIsCompositionEnabled(enabled)
            Return (enabled = 1)
        Else
            Return False
        End If
    End Function

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' On every non-client paint with composition on, the attribute is set again and the frame
        ' is extended by 1 pixel on the left, right and bottom and by 0 on top, before the base
        ' handler runs.
        Select Case m.Msg
            Case WM_NCPAINT
                If m_aeroEnabled Then
                    Dim v As Integer = 2
                    DwmSetWindowAttribute(Me.Handle, 2, v, 4)
                    Dim marg = New MARGINS() With { _
                        .bottomHeight = 1, _
                    .leftWidth = 1, _
                    .rightWidth = 1, _
                    .topHeight = 0 _
                    }
                    DwmExtendFrameIntoClientArea(Me.Handle, marg)
                End If
        End Select

        MyBase.WndProc(m)

        If m.Msg = WM_NCHITTEST AndAlso CInt(m.Result) = 1 Then
            m.Result = CType(1, System.IntPtr)
        End If
    End Sub

    ''' <summary>
    ''' Hides the window instead of closing it, so its state stays in memory, and shows a 5000 ms
    ''' tray balloon through ClockFrm's NotifyIcon1.
    ''' </summary>
    Private Sub closeBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closeBtn.Click
        Me.Visible = False
        ClockFrm.NotifyIcon1.ShowBalloonTip(5000, "时间提醒", "时间提醒已经最小化到托盘", ToolTipIcon.Info)
    End Sub

    Public Sub EnableDoubleBuffering()
        ' Set the value of the double-buffering style bits to true.
        Me.SetStyle(ControlStyles.UserPaint Or _
           ControlStyles.AllPaintingInWmPaint Or _
           ControlStyles.OptimizedDoubleBuffer, True)
        ' SetStyle only changes the style bits, and UpdateStyles applies them to the existing
        ' window.
        Me.UpdateStyles()
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '设置UI字体大小
        Try
            ' A missing, unreadable or out-of-range font size falls back to 12; for example, a
            ' stored 20 becomes 12 and 16 is kept.
            UifontSize = BSAPI.ReadIntFromINI("Data", "UI_FontSize", 12, "config.ini")
            If UifontSize < 12 OrElse UifontSize > 18 Then
                UifontSize = 12
            End If
        Catch
            UifontSize = 12
        End Try
        ' pW is the width of the left column and pwL is the height of each row. The six labels
        ' stack from y=45 in 40-pixel steps, so Label1 sits at 45 and Label6 at 245.
        Dim pW As Integer = 80, pwL As Integer = 40, CapacityH As Integer
        Me.Label1.Size = New Size(pW, pwL)
        Me.Label2.Size = New Size(pW, pwL)
        Me.Label3.Size = New Size(pW, pwL)
        Me.Label4.Size = New Size(pW, pwL)
        Me.Label5.Size = New Size(pW, pwL)
        Me.Label6.Size = New Size(pW, pwL) '设置大小保持一致

        CapacityH = 92
        Me.Height = 365
        ' The color markers are half a row tall (20) and are centered in their row: (40-20)\2 =
        ' 10, so clrLabel1 sits at (83, 55).
        clrLabel1.Height = pwL \ 2
        clrLabel2.Height = pwL \ 2
        clrLabel3.Height = pwL \ 2
        Me.Width = 365
        ' This MsgPanel bounds setting is overwritten by the shared panel bounds below.
        Me.MsgPanel.SetBounds(pW + 1, 35, Me.Width - pW - 10, Me.MsgPanel.Height)
        Me.icoLabel.Location = New Point((pW - icoLabel.Width) \ 2 + 1, 10)
        Me.Label1.Location = New Point(1, 45)
        Me.Label2.Location = New Point(1, Me.Label1.Top + Me.Label1.Height)
        Me.Label3.Location = New Point(1, Me.Label2.Top + Me.Label2.Height)
        Me.Label4.Location = New Point(1, Me.Label3.Top + Me.Label3.Height)
        Me.Label5.Location = New Point(1, Me.Label4.Top + Me.Label4.Height)
        Me.Label6.Location = New Point(1, Me.Label5.Top + Me.Label5.Height)
        Me.clrLabel1.Location = New Point(pW + 3, 45 + ((Me.Label1.Height - clrLabel1.Height) \ 2))
        Me.clrLabel2.Location = New Point(pW + 3, Me.Label2.Top + ((Me.Label1.Height - clrLabel1.Height) \ 2))
        Me.clrLabel3.Location = New Point(pW + 3, Me.Label3.Top + ((Me.Label1.Height - clrLabel1.Height) \ 2))
        Me.clrLabel1.BackColor = Color.FromArgb(255, 255, 255)
        Me.clrLabel2.BackColor = Color.FromArgb(255, 255, 255)
        Me.clrLabel3.BackColor = Color.FromArgb(255, 255, 255)
        Me.Label1.BackColor = Color.FromArgb(0, 153, 255)
        Me.Label2.BackColor = Color.FromArgb(0, 153, 255)
        Me.Label3.BackColor = Color.FromArgb(0, 153, 255)
        Me.Label4.BackColor = Color.FromArgb(0, 153, 255)
        Me.Label5.BackColor = Color.FromArgb(0, 153, 255)
        Me.Label6.BackColor = Color.FromArgb(0, 153, 255)
        Me.icoLabel.BackColor = Color.FromArgb(0, 153, 255)
        ' closeBtn is placed first because dTop and the panel height below are computed from its
        ' final Top and Height.
        Me.closeBtn.Location = New Point(Me.Width - closeBtn.Width - 12, 12)
        Dim dTop As Integer = closeBtn.Top + closeBtn.Height + 2

        ' All seven panels get the same rectangle starting at x=92 with width 365-92-4 = 269, and
        ' their heights hang off closeBtn. Switching views is therefore done only with
        ' BringToFront and Visible.
        Me.dsPanel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        Me.jgPanel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        Me.yxPanel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        Me.tcPanel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        Me.zbPanel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        Me.时段Panel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        Me.MsgPanel.SetBounds(CapacityH, dTop, Me.Width - CapacityH - 4, Me.Height - closeBtn.Top - closeBtn.Height - 8)
        '设置开始按钮
        Me.tcStartBtn.Top = tcPanel.Height - tcStartBtn.Height - 9
        Me.tcStartBtn.Left = tcPanel.Width - tcStartBtn.Width - 13
        Me.dsPanel.BringToFront()
        Me.yxStartBtn.Location = New Point(tcStartBtn.Left, tcStartBtn.Top)
        Me.jgStartBtn.Location = New Point(tcStartBtn.Left, tcStartBtn.Top)
        Me.dsStartBtn.Location = New Point(tcStartBtn.Left, tcStartBtn.Top)
        Me.MsgSaveBtn.Location = New Point(tcStartBtn.Left, tcStartBtn.Top)
        Me.zbStartBtn.Location = New Point(tcStartBtn.Left, tcStartBtn.Top)
        Me.ShiDuanSaveBtn.Location = New Point(tcStartBtn.Left, tcStartBtn.Top)

        ' Four 2-pixel white labels trace a frame around dsDateTimePicker1's current rectangle;
        ' they do not follow it if the picker later moves.
        Me.lbl左.SetBounds(dsDateTimePicker1.Left, dsDateTimePicker1.Top, 2, dsDateTimePicker1.Height)
        Me.lbl右.SetBounds(dsDateTimePicker1.Left + dsDateTimePicker1.Width - 1, dsDateTimePicker1.Top, 2, dsDateTimePicker1.Height)
        Me.lbl上.SetBounds(dsDateTimePicker1.Left, dsDateTimePicker1.Top, dsDateTimePicker1.Width, 2)
        Me.lbl下.SetBounds(dsDateTimePicker1.Left, dsDateTimePicker1.Top + dsDateTimePicker1.Height - 1, dsDateTimePicker1.Width, 2)
        Me.lbl左.Visible = True
        Me.lbl右.Visible = True
        Me.lbl上.Visible = True
        Me.lbl下.Visible = True
        Me.lbl左.BackColor = Color.White
        Me.lbl右.BackColor = Color.White
        Me.lbl上.BackColor = Color.White
        Me.lbl下.BackColor = Color.White

        '初始化时段窗体
        时段Panel_Load()
        ' These loaders run after layout because some of them size controls from panel dimensions,
        ' for example MsgPanel_load.
        DSForm_Load()
        JGForm_Load()
        '初始化音效窗体信息
        YinXiaoForm_Load()

        tcForm_Load()
        zbPanel_Load()
        MsgPanel_load()
        '定位窗体屏幕中央
        Me.Location = New Point((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) \ 2, (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) \ 2)
        '设置窗体圆角边

        Label1_Click(Nothing, Nothing)
        ' The region is built from ClientRectangle only after Width and Height are final; it clips
        ' the window to that path, so a later resize needs a new region.
        mainpath = RoundRectangle(Me.ClientRectangle)
        Me.Region = New Region(mainpath)
        ' Context menu drawing is handed to the Render class.
        ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        ContextMenuStrip1.Renderer = New Render()
    End Sub

    ''' <summary>
    ''' Builds a chamfered outline: straight diagonal cuts at the top-left and bottom-left corners,
    ''' with square right corners. The cut points use radius as an absolute coordinate, so the shape
    ''' assumes rect starts at 0,0. For a 365x365 rect with radius 3, the path runs (0,3) → (3,0) →
    ''' (365,0) → (365,365) → (3,365) → (0,362) → back to (0,3).
    ''' </summary>
    Private Function GetRoundedRectPath3(ByVal rect As Rectangle, Optional ByVal radius As Integer = 3) As Drawing2D.GraphicsPath
        Dim rectPath As New Drawing2D.GraphicsPath
        rectPath.AddLine(rect.X, radius, radius, rect.Y) '左上角
        rectPath.AddLine(radius, rect.Y, rect.Right, rect.Y) '上边
        rectPath.AddLine(rect.Right, rect.Y, rect.Right, rect.Bottom) '右边
        rectPath.AddLine(rect.Right, rect.Bottom, radius, rect.Bottom) '下边
        rectPath.AddLine(radius, rect.Bottom, rect.X, rect.Bottom - radius) '左下角
        rectPath.AddLine(rect.X, rect.Bottom - radius, rect.X, radius) '左边
        rectPath.CloseFigure()

        Return rectPath
    End Function

    ''' <summary>
    ''' Walks the panel recursively and disables every control whose Tag is not "001"; a tagged
    ''' control is skipped along with all of its children. A child that has children is cast to
    ''' Panel before recursing.
    ''' </summary>
    Private Sub DisabledControls(ByVal panel As Panel)
        For Each ctrl As Control In panel.Controls
            Console.WriteLine(ctrl.Name)
            If ctrl.Tag <> "001" Then
                ctrl.Enabled = False
                If (ctrl.HasChildren) Then
                    DisabledControls(CType(ctrl, Panel))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of DisabledControls: it re-enables the same set and leaves "001"-tagged subtrees
    ''' untouched.
    ''' </summary>
    Private Sub EnabledControls(ByVal panel As Panel)
        For Each ctrl As Control In panel.Controls
            If ctrl.Tag <> "001" Then
                ctrl.Enabled = True
                If (ctrl.HasChildren) Then
                    EnabledControls(CType(ctrl, Panel))
                End If
            End If
        Next
    End Sub

    Private Sub MsgPanel_load()
        ' Depends on MsgPanel's bounds being set in MainForm_Load; 90 pixels at the bottom are
        ' left for the save button area.
        TextBox1.Size = New Size(MsgPanel.Width - 2, MsgPanel.Height - 90)
        ToolTip2.SetToolTip(TextBox1, "不添加文字，将会使用预置内容显示！" + vbCrLf + "不想添加文字并且禁止输入框显示" + vbCrLf + "在定时界面空白处试试鼠标右键")
    End Sub

    ''' <summary>
    ''' Saves the message for the time shown in dsDateTimePicker1; for example, 07:45 maps to
    ''' Msgfiles\0745.msg under the startup folder. Non-empty trimmed text overwrites the file.
    ''' Empty text removes any existing file, and errors during removal are ignored.
    ''' </summary>
    Private Sub MsgSaveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsgSaveBtn.Click
        If Not Directory.Exists(Path.Combine(Application.StartupPath, "Msgfiles")) Then
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Msgfiles"))
        End If

        Dim MsgFilePath As String = Path.Combine(Application.StartupPath, "Msgfiles\" + dsDateTimePicker1.Value.ToString("HHmm") + ".msg")
        Dim Msgtext = TextBox1.Text.Trim
        If Msgtext.Length > 0 Then
            File.WriteAllText(MsgFilePath, Msgtext)
        Else
            Try
                If File.Exists(MsgFilePath) Then
                    File.WriteAllText(MsgFilePath, "")
                    File.Delete(MsgFilePath)
                End If

            Catch
            End Try
        End If
        ' The message panel closes after saving and the timer panel shows again.
        MsgPanel.Visible = False
        dsPanel.BringToFront()

    End Sub

    ''' <summary>
    ''' Uses the same HHmm file name as MsgSaveBtn_Click. It returns the untrimmed file text, or an
    ''' empty string when the file is missing, unreadable or empty.
    ''' </summary>
    Private Function GetMsgStr() As String
        Dim TxtStr As String
        Dim MsgFilePath As String, retStr As String = ""
        MsgFilePath = Path.Combine(Application.StartupPath, "Msgfiles\" + dsDateTimePicker1.Value.ToString("HHmm") + ".msg")
        Try
            TxtStr = File.ReadAllText(MsgFilePath)
            If TxtStr.Length > 0 Then
                retStr = TxtStr
            End If
        Catch
        End Try

        Return retStr
    End Function

    Private Sub TextBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.DoubleClick
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Clears the whole box with its back color and draws only the caption at (8,0) in black, so no
    ''' group border appears.
    ''' </summary>
    Private Sub GroupBox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim gb As System.Windows.Forms.GroupBox = sender
        e.Graphics.Clear(gb.BackColor)
        e.Graphics.DrawString(gb.Text, gb.Font, Brushes.Black, 8, 0)
    End Sub

    '''''''时段设置功能
    Private Sub 时段Panel_Load()
        '初始化时段设置内容
        SDLabel1.BackColor = System.Drawing.Color.FromArgb(0, 153, 255)
        SDLabel7.BackColor = System.Drawing.Color.FromArgb(0, 153, 255)

        ' Only boxes 1 and 2 are cleared before filling; boxes 3 and 4 are only appended to.
        SDComboBox1.Items.Clear()
        SDComboBox2.Items.Clear()


        SDComboBox3.Items.Add("06 : 00")
        SDComboBox3.Items.Add("06 : 30")
        SDComboBox3.Items.Add("07 : 00")
        SDComboBox3.Items.Add("07 : 30")
        SDComboBox3.SelectedIndex = 0

        SDComboBox4.Items.Add("09 : 00")
        SDComboBox4.SelectedIndex = 0

        SDComboBox1.Items.Add("16 : 00")
        SDComboBox1.Items.Add("16 : 30")
        SDComboBox1.Items.Add("17 : 00")
        SDComboBox1.Items.Add("17 : 30")
        SDComboBox1.Items.Add("18 : 00")
        SDComboBox1.Items.Add("18 : 30")
        SDComboBox1.Items.Add("19 : 00")
        SDComboBox1.Items.Add("19 : 30")
        SDComboBox1.Items.Add("20 : 00")


        SDComboBox2.Items.Add("17 : 00")
        SDComboBox2.Items.Add("17 : 30")
        SDComboBox2.Items.Add("18 : 00")
        SDComboBox2.Items.Add("18 : 30")
        SDComboBox2.Items.Add("19 : 00")
        SDComboBox2.Items.Add("19 : 30")
        SDComboBox2.Items.Add("20 : 00")
        SDComboBox2.Items.Add("20 : 30")
        SDComboBox2.Items.Add("21 : 00")
        SDComboBox2.Items.Add("21 : 30")
        SDComboBox2.Items.Add("22 : 00")

        '设置保存状态
        If Math.Floor(早上开始) = Math.Ceiling(早上开始) Then
            SDComboBox3.SelectedIndex = SDComboBox3.Items.IndexOf("0" & 早上开始 & " : 00")
        Else
            SDComboBox3.SelectedIndex = SDComboBox3.Items.IndexOf("0" + 早上开始.ToString.Substring(0, 1) + " : 30")
        End If

        If Math.Floor(傍晚开始) = Math.Ceiling(傍晚开始) Then
            SDComboBox1.SelectedIndex = SDComboBox1.Items.IndexOf(傍晚开始 & " : 00")
        Else
            ' The evening values are two-digit hours, so two characters are taken: 17.5 gives "17
            ' : 30".
            SDComboBox1.SelectedIndex = SDComboBox1.Items.IndexOf(傍晚开始.ToString.Substring(0, 2) + " : 30")
        End If

        If Math.Floor(傍晚结束) = Math.Ceiling(傍晚结束) Then
            SDComboBox2.SelectedIndex = SDComboBox2.Items.IndexOf(傍晚结束 & " : 00")
        Else
            SDComboBox2.SelectedIndex = SDComboBox2.Items.IndexOf(傍晚结束.ToString.Substring(0, 2) + " : 30")
        End If
    End Sub

    Private Sub zbPanel_Load()
        zbCheckBox1.Checked = zhengdian
        zbCheckBox2.Checked = bandian
        '设置保存状态
        zbStartBtn.Image = My.Resources.Resource.button_normal

        ' Builds 48 half-hour labels in order, so index = hour*2, +1 for :30. PadLeft turns "9:30"
        ' into "09:30", which is index 19.
        Dim alList As New List(Of String)
        For i As Integer = 0 To 23
            alList.Add((i & ":00").PadLeft(5, "0"c))
            alList.Add((i & ":30").PadLeft(5, "0"c))
        Next
        CheckedListBox1.Items.AddRange(alList.ToArray())

        ' timeList gets 48 new entries that line up with the checklist indexes. The stored flags
        ' below write into these positions.
        For i As Integer = 0 To 47
            timeList.Add(False)
        Next

        Try
            ' TimeCheckState holds comma-separated slot indexes, for example "0,19,47".
            ' Non-numeric parts and numbers outside 0 to 47 are skipped, and any exception leaves
            ' the slots restored so far.
            Dim timeCheckState As String = BSAPI.ReadStrFromINI("Data", "TimeCheckState", "config.ini")
            Dim strArr As String() = timeCheckState.Split(","c)
            Dim timeIndex As Integer
            For i As Integer = 0 To strArr.Count() - 1
                If IsNumeric(strArr(i)) Then
                    timeIndex = CInt(strArr(i))
                    If timeIndex >= 0 AndAlso timeIndex <= 47 Then
                        CheckedListBox1.SetItemChecked(timeIndex, True)
                        timeList(timeIndex) = True
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        ' The save handler runs only after the checklist and timeList have been restored, so it
        ' sees the loaded state.
        If ZBrunning Then
            zbSaveBtn_Click(Nothing, Nothing)
        End If
    End Sub
    '关闭按钮换图片
    Private Sub closeBtn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles closeBtn.MouseEnter
        ' The close button swaps images on hover and restores the white image when the pointer
        ' leaves.
        closeBtn.Image = My.Resources.Resource.关闭_鼠标进入
    End Sub

    Private Sub closeBtn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles closeBtn.MouseLeave
        closeBtn.Image = My.Resources.Resource.关闭_白1
    End Sub

    Private Sub MainForm_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        '设置窗体边框
        e.Graphics.DrawLine(penfrmBorder, 0, 3, 0, Me.Height - 3)
        e.Graphics.DrawLine(penfrmBorder, 2, 0, 0, 2)
        e.Graphics.DrawLine(penfrmBorder, 3, 0, Me.Width - 4, 0)
        e.Graphics.DrawLine(penfrmBorder, Me.Width - 1, 3, Me.Width - 1, Me.Height - 3)
        e.Graphics.DrawLine(penfrmBorder, Me.Width - 3, Me.Height - 1, 3, Me.Height - 1)
        e.Graphics.DrawLine(penfrmBorder, 3, Me.Height - 1, 0, Me.Height - 3)
        e.Graphics.DrawArc(penfrmBorder, Me.Width - 14, 0, 13, 13, 270, 90) 'x,y,宽，高，起始位置， 角度
        e.Graphics.DrawArc(penfrmBorder, CSng(Me.Width - 14), CSng(Me.Height - 13), 13.0F, 13.0F, 0.0F, 90.0F)

        ' Fills the strip behind the 80-pixel label column, one pixel in from the top and left,
        ' using the shared brush.
        e.Graphics.FillRectangle(brush, New Rectangle(1, 1, 80, 363))
    End Sub

End Class
