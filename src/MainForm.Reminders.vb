' Drives the main window's tab strip and two reminder pages. Six labels act as tabs: a click
' resets every tab through clearbackcolor, marks the clicked one with Tag "1" and brings its panel
' forward, and hover styling skips the marked tab. The fixed-time page keeps times in SetTime and
' action codes in Choice, shows them in dsListBox1, saves the list encrypted in lst.dat and the
' options in config.ini, and sets DingS on start. The interval page turns an hour and minute
' choice into ITT minutes and a due time theTime, sets JianGeTiXing, and stores its options in
' config.ini; DSForm_Load and JGForm_Load restore both pages and can restart them.
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.IO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a thin gradient frame: 1-pixel lines along the right and bottom edges, a 10-pixel
    ''' strip down the left side and a 1-pixel line across the top. The left and top brushes run the
    ''' two colours in reverse order to the right and bottom ones.
    ''' </summary>
    Private Sub MainForm_Paint1(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim rx As New Rectangle(Me.Width - 1, 0, 1, Me.Height)
        Dim ry As New Rectangle(0, Me.Height - 1, Me.Width, 1)
        Dim tx As New Rectangle(0, 0, 10, Me.Height)
        Dim ty As New Rectangle(0, 0, Me.Width, 1)
        Dim mx As New LinearGradientBrush(rx, Color.FromArgb(87, 196, 249), Color.FromArgb(53, 115, 243), LinearGradientMode.Vertical)
        Dim my As New LinearGradientBrush(ry, Color.FromArgb(87, 196, 249), Color.FromArgb(53, 115, 243), LinearGradientMode.Horizontal)
        Dim ty1 As New LinearGradientBrush(tx, Color.FromArgb(53, 115, 243), Color.FromArgb(87, 196, 249), LinearGradientMode.Vertical)
        Dim my1 As New LinearGradientBrush(ty, Color.FromArgb(53, 115, 243), Color.FromArgb(87, 196, 249), LinearGradientMode.Horizontal)

        e.Graphics.FillRectangle(mx, rx)
        e.Graphics.FillRectangle(my, ry)
        e.Graphics.FillRectangle(ty1, tx)
        e.Graphics.FillRectangle(my1, ty)
        ' Each brush is created per paint, so all four are disposed here once filling is done.
        mx.Dispose() : my.Dispose() : ty1.Dispose() : my1.Dispose()
    End Sub

    ''' <summary>
    ''' Any of the four page panels can be pressed to drag the window.
    ''' </summary>
    Private Sub MainForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dsPanel.MouseDown, jgPanel.MouseDown, yxPanel.MouseDown, tcPanel.MouseDown
        '鼠标位置移动窗口
        ReleaseCapture()
        ' Capture is released first so the system can take over the mouse; this message then
        ' starts a window move that follows the cursor until the button is released.
        SendMessage(Me.Handle, 274, 61458, 0)
    End Sub

    ''' <summary>
    ''' Hover styling only applies to tabs not marked selected, so the selected tab keeps its orange
    ''' image and bold font.
    ''' </summary>
    Private Sub Label_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.MouseEnter, Label2.MouseEnter, Label4.MouseEnter, Label5.MouseEnter, Label6.MouseEnter
        Dim labd = CType(sender, Label)
        If labd.Tag <> "1" Then
            labd.ForeColor = Color.FromArgb(0, 0, 0)
            labd.Font = New Font("微软雅黑", 18, FontStyle.Bold)
            labd.Image = My.Resources.Resource.圆角白
        End If
    End Sub

    ''' <summary>
    ''' Restores the normal white, unbolded look on leave, again skipping the selected tab.
    ''' </summary>
    Private Sub Label_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave, Label2.MouseLeave, Label4.MouseLeave, Label5.MouseLeave, Label6.MouseLeave
        Dim labd = CType(sender, Label)
        If labd.Tag <> "1" Then
            labd.ForeColor = Color.FromArgb(255, 255, 255)
            labd.Image = Nothing
            labd.Font = New Font("微软雅黑", UifontSize)
        End If
    End Sub

    ''' <summary>
    ''' Label1 has its own handler rather than going through Label_Click; it is Public so it can be
    ''' called directly. It resets the time picker to now and, while startZhengBan is on, colours
    ''' clrLabel1 as active.
    ''' </summary>
    Public Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Label1.Tag = "1" Then Exit Sub
        clearbackcolor()
        Label1.Tag = "1"
        Label1.Image = My.Resources.Resource.圆角橙
        Label1.ForeColor = Color.White
        dsDateTimePicker1.Value = DateTime.Now
        Label1.Font = New Font("微软雅黑", 18, FontStyle.Bold)
        If startZhengBan Then clrLabel1.BackColor = Color.FromArgb(126, 186, 40)
        zbPanel.BringToFront()
    End Sub

    ''' <summary>
    ''' Shared click handler for the other five tabs; the panel to show is chosen by the label's
    ''' visible text, so renaming a label's text breaks the match.
    ''' </summary>
    Private Sub Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click, Label2.Click, Label4.Click, Label5.Click, Label6.Click
        Dim labd = CType(sender, Label)
        If labd.Tag = "1" Then Exit Sub
        clearbackcolor()
        labd.Tag = "1"
        labd.Image = My.Resources.Resource.圆角橙
        labd.ForeColor = Color.White
        labd.Font = New Font("微软雅黑", 18, FontStyle.Bold)

        Select Case labd.Text
            Case "定时"
                ' While the popup message panel is open, the fixed-time tab reopens it instead of
                ' the time list.
                If MsgPanel.Visible Then
                    MsgPanel.BringToFront()
                Else
                    dsDateTimePicker1.Value = DateTime.Now
                    dsPanel.BringToFront()
                End If
            Case "间隔"
                jgPanel.BringToFront()
            Case "声音"
                yxPanel.BringToFront()
            Case "弹窗"
                tcPanel.BringToFront()
            Case "时段"
                时段Panel.BringToFront()
            Case "报时"
                zbPanel.BringToFront()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Clears the selected mark and look from all six tabs; callers then style only the clicked
    ''' tab, which keeps exactly one tab marked. Removing all tooltips also clears any warning left
    ''' by the start and add buttons.
    ''' </summary>
    Private Sub clearbackcolor()
        Label1.Tag = "0"
        Label2.Tag = "0"
        Label3.Tag = "0"
        Label4.Tag = "0"
        Label5.Tag = "0"
        Label6.Tag = "0"

        Label1.ForeColor = Color.White
        Label2.ForeColor = Color.White
        Label3.ForeColor = Color.White
        Label4.ForeColor = Color.White
        Label5.ForeColor = Color.White
        Label6.ForeColor = Color.White

        Label1.Font = New Font("微软雅黑", UifontSize)
        Label2.Font = New Font("微软雅黑", UifontSize)
        Label3.Font = New Font("微软雅黑", UifontSize)
        Label4.Font = New Font("微软雅黑", UifontSize)
        Label5.Font = New Font("微软雅黑", UifontSize)
        Label6.Font = New Font("微软雅黑", UifontSize)

        Label1.Image = Nothing
        Label2.Image = Nothing
        Label3.Image = Nothing
        Label4.Image = Nothing
        Label5.Image = Nothing
        Label6.Image = Nothing
        ToolTip1.RemoveAll()
    End Sub

    '**************定时****************

    Private Sub dsPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dsPanel.Paint
        ' Borders are drawn 2 pixels outside the list box and the time picker, so they frame the
        ' controls without being covered by them.
        e.Graphics.DrawRectangle(penM, dsListBox1.Left - 2, dsListBox1.Top - 2, dsListBox1.Width + 4, dsListBox1.Height + 4) '列表边框
        e.Graphics.DrawRectangle(penM, dsDateTimePicker1.Left - 2, dsDateTimePicker1.Top - 2, dsDateTimePicker1.Width + 4, dsDateTimePicker1.Height + 4) '时间选择框
    End Sub

    ''' <summary>
    ''' Builds a closed rounded-rectangle path with 10-pixel corner arcs, going clockwise from the
    ''' top-left corner; each straight edge joins the ends of the neighbouring arcs.
    ''' </summary>
    Private Function RoundRectangle2(ByVal rectangle As Rectangle) As GraphicsPath
        Dim EllipseDiameter As Integer = 10
        Dim path As GraphicsPath = New GraphicsPath()
        path.AddArc(rectangle.X, rectangle.Y, EllipseDiameter, EllipseDiameter, 180, 90)
        path.AddLine(rectangle.X + EllipseDiameter, rectangle.Y, rectangle.X + rectangle.Width - EllipseDiameter, rectangle.Y)
        path.AddArc(rectangle.X + rectangle.Width - EllipseDiameter, rectangle.Y, EllipseDiameter, EllipseDiameter, 270, 90)
        path.AddLine(rectangle.X + rectangle.Width, rectangle.Y + EllipseDiameter, rectangle.X + rectangle.Width, rectangle.Y + rectangle.Height - EllipseDiameter)
        path.AddArc(rectangle.X + rectangle.Width - EllipseDiameter, rectangle.Y + rectangle.Height - EllipseDiameter, EllipseDiameter, EllipseDiameter, 0, 90)
        path.AddLine(rectangle.X + rectangle.Width - EllipseDiameter, rectangle.Y + rectangle.Height, rectangle.X + EllipseDiameter, rectangle.Y + rectangle.Height)
        path.AddArc(rectangle.X, rectangle.Y + rectangle.Height - EllipseDiameter, EllipseDiameter, EllipseDiameter, 90, 90)
        path.AddLine(rectangle.X, rectangle.Y + rectangle.Height - EllipseDiameter, rectangle.X, rectangle.Y + EllipseDiameter)
        path.CloseFigure()
        Return path
    End Function

    ''' <summary>
    ''' ReadTime runs first so the list and SetTime are filled before a restored start checks for
    ''' upcoming times.
    ''' </summary>
    Private Sub DSForm_Load()
        dsAddBtn.Image = My.Resources.Resource.button_normal
        dsStartBtn.Image = My.Resources.Resource.button_normal
        ReadTime()
        dsDateTimePicker1.CustomFormat = "  HH : mm "
        dsDateTimePicker1.Value = DateTime.Now
        ' The option string holds four pipe-separated flags: the three check boxes, then whether
        ' reminders were running. A short or missing string raises an exception that the empty
        ' Catch swallows, keeping whichever flags were already applied.
        Dim dsOption = BSAPI.ReadStrFromINI("Data", "定时选项", "config.ini")
        Try
            Dim arrydsOption = dsOption.ToLower.Split("|")
            If arrydsOption(0) = "true" Then dsCheckBox1.Checked = True
            If arrydsOption(1) = "true" Then dsCheckBox2.Checked = True
            If arrydsOption(2) = "true" Then dsCheckBox3.Checked = True
            ' Starting is left to the last field so the check boxes are restored before
            ' dsStartBtn_Click saves them back.
            If arrydsOption(3) = "true" Then dsStartBtn_Click(Nothing, Nothing)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The check image doubles as the toggle state: no image means the option is off, so a click
    ''' turns it on and sets MsgTxtBVisible.
    ''' </summary>
    Private Sub 弹窗内容编辑ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弹窗内容编辑ToolStripMenuItem.Click
        If 弹窗内容编辑ToolStripMenuItem.Image Is Nothing Then
            弹窗内容编辑ToolStripMenuItem.Image = My.Resources.Resource.对钩
            MsgTxtBVisible = True
        Else
            弹窗内容编辑ToolStripMenuItem.Image = Nothing
            MsgTxtBVisible = False
        End If
    End Sub

    ''' <summary>
    ''' The button text acts as the on/off state: "取消" means reminders are running and this click
    ''' stops them, any other text starts them.
    ''' </summary>
    Public Sub dsStartBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dsStartBtn.Click
        If dsStartBtn.Text = "取消" Then
            ContextMenuStrip1.Enabled = True
            EnabledControls(dsPanel)
            dsStartBtn.Text = "应用"
            clrLabel2.BackColor = Color.FromArgb(255, 255, 255)
            DingS = False
            ' Stopping writes the current check boxes with a False running flag, so the next load
            ' does not restart.
            BSAPI.WriteINI("Data", "定时选项", dsCheckBox1.Checked.ToString & "|" & dsCheckBox2.Checked.ToString & "|" & dsCheckBox3.Checked.ToString & "|" & "False", "config.ini")
            Exit Sub
        End If

        ' With an empty list nothing starts; only a tooltip asks for times.
        If dsListBox1.Items.Count = 0 Then
            DingS = False
            ToolTip1.SetToolTip(dsStartBtn, "请添加时间")

        Else
            ' Counts times still ahead today; each entry is joined to today's date, so 09:00:00 is
            ' past and 15:30:00 is ahead when it is 14:00.
            existUsable = 0
            For Each s As String In SetTime
                If CDate(Date.Now.Date.ToShortDateString & " " & s) > Date.Now Then
                    existUsable += 1
                End If
            Next
            ' The list is saved whether or not any time is still ahead.
            dsBtnSaveClick()
            If existUsable = 0 Then
                ToolTip1.SetToolTip(dsStartBtn, "当前时间列表时间已经失效" & vbCrLf & "已重新保存时间列表")
            Else
                ToolTip1.SetToolTip(dsStartBtn, "当前有" & existUsable & "条待执行的时间")
                ContextMenuStrip1.Enabled = False
                DisabledControls(dsPanel)
                dsStartBtn.Text = "取消"
                DingS = True
                clrLabel2.BackColor = Color.FromArgb(126, 186, 40)
                dsListBox1.ClearSelected()
                ' Waits three seconds while still pumping messages, so the count tooltip stays
                ' visible before it is cleared.
                Sleep(3000)
                countDS = 0
                ToolTip1.SetToolTip(dsStartBtn, "")
                BSAPI.WriteINI("Data", "定时选项", dsCheckBox1.Checked.ToString & "|" & dsCheckBox2.Checked.ToString & "|" & dsCheckBox3.Checked.ToString & "|" & "True", "config.ini")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Waits by polling the clock and calling DoEvents so the window keeps responding. The interval
    ''' is in milliseconds; a tick is 100 nanoseconds, so 3000 becomes 30,000,000 ticks.
    ''' </summary>
    Public Sub Sleep(ByVal Interval As Object)
        Dim starttime As DateTime = DateTime.Now
        Dim lInterval As Long = Interval * 10000
        While ((DateTime.Now.Ticks - starttime.Ticks) < lInterval)
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' These three handlers swap the normal, hover and pressed images on five buttons across the
    ''' pages.
    ''' </summary>
    Private Sub dsBtnStart_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dsAddBtn.MouseEnter, dsStartBtn.MouseEnter, jgStartBtn.MouseEnter, yxStartBtn.MouseEnter, tcStartBtn.MouseEnter
        Dim ssbtn = CType(sender, Button)
        ssbtn.Image = My.Resources.Resource.button_hover
    End Sub

    Private Sub dsBtnStart_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dsAddBtn.MouseLeave, dsStartBtn.MouseLeave, jgStartBtn.MouseLeave, yxStartBtn.MouseLeave, tcStartBtn.MouseLeave
        Dim ssbtn = CType(sender, Button)
        ssbtn.Image = My.Resources.Resource.button_normal
    End Sub

    Private Sub dsBtnStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dsAddBtn.MouseDown, dsStartBtn.MouseDown, jgStartBtn.MouseDown, yxStartBtn.MouseDown, tcStartBtn.MouseDown
        Dim ssbtn = CType(sender, Button)
        ssbtn.Image = My.Resources.Resource.button_press
    End Sub

    ''' <summary>
    ''' Adds the picker's time to the list after checking that an action is chosen, the time lies
    ''' ahead and it is not listed already.
    ''' </summary>
    Private Sub dsBtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dsAddBtn.Click
        If dsCheckBox1.Checked = False AndAlso dsCheckBox2.Checked = False AndAlso dsCheckBox3.Checked = False Then
            ToolTip1.SetToolTip(dsAddBtn, "请选择要执行的命令！")
            Exit Sub
        End If
        Dim tmpstr, tmpstr2 As String
        tmpstr2 = ""
        ' Seconds are forced to 00, so the duplicate check compares times to the minute.
        tmpstr = dsDateTimePicker1.Value.ToString("HH:mm:00")
        If dsDateTimePicker1.Value < DateTime.Now Then
            ToolTip1.SetToolTip(dsAddBtn, "请选择将来的时间！")
            Exit Sub
        End If
        If SetTime.Contains(tmpstr) Then
            ToolTip1.SetToolTip(dsAddBtn, "列表中已存在该时间！")
            Exit Sub
        End If
        ' Action codes: 1 voice, 2 sound, 3 popup only, 4 voice plus popup, 5 sound plus popup;
        ' the matching label text is saved beside the time and read back by ReadTime.
        If dsCheckBox1.Checked = True AndAlso dsCheckBox3.Checked = False Then tmpstr2 = "语音" : Choice.Add(1)
        If dsCheckBox2.Checked = True AndAlso dsCheckBox3.Checked = False Then tmpstr2 = "音效" : Choice.Add(2)
        If dsCheckBox1.Checked = True AndAlso dsCheckBox3.Checked = True Then tmpstr2 = "语音 + 弹窗" : Choice.Add(4)
        If dsCheckBox2.Checked = True AndAlso dsCheckBox3.Checked = True Then tmpstr2 = "音效 + 弹窗" : Choice.Add(5)
        If dsCheckBox1.Checked = False AndAlso dsCheckBox2.Checked = False AndAlso dsCheckBox3.Checked = True Then tmpstr2 = "弹窗" : Choice.Add(3)
        ' With popup editing switched on, adding a popup time opens the message panel filled by
        ' GetMsgStr.
        If dsCheckBox3.Checked = True AndAlso MsgTxtBVisible = True Then
            TextBox1.Text = "" : TextBox1.Text = GetMsgStr()
            MsgPanel.BringToFront() : MsgPanel.Visible = True
        End If
        ToolTip1.SetToolTip(dsStartBtn, "")
        SetTime.Add(tmpstr)
        dsListBox1.Items.Add(tmpstr & " - " & tmpstr2)
        ' Scrolls so the newly added entry is visible.
        dsListBox1.TopIndex = dsListBox1.Items.Count - 1
        dsListBox1.ClearSelected()
    End Sub

    ''' <summary>
    ''' A right click on the panel or list opens ContextMenuStrip1 at the cursor's screen position;
    ''' the menu is disabled while reminders run.
    ''' </summary>
    Private Sub dsPanel_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dsPanel.MouseUp, dsListBox1.MouseUp
        If e.Button = MouseButtons.Right Then
            ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    ''' <summary>
    ''' Writes the list to lst.dat beside the executable, one "time - option" entry per line,
    ''' encrypted with BSAPI.EncryptDes. An empty list writes an empty file, which ReadTime then
    ''' skips.
    ''' </summary>
    Private Sub dsBtnSaveClick()
        If dsListBox1.Items.Count = 0 Then
            System.IO.File.WriteAllText(Path.Combine(Application.StartupPath, "lst.dat"), "")
            Exit Sub
        End If
        Dim strFil As New StringBuilder
        With dsListBox1.Items
            For i = 0 To dsListBox1.Items.Count - 1
                strFil.Append(.Item(i).ToString() & vbCrLf)
            Next
        End With
        ' The trailing CR LF after the last entry is removed so reading back does not produce an
        ' empty final line.
        Dim strToEncode As String = strFil.ToString.TrimEnd(vbLf).TrimEnd(vbCr)
        Dim Str2 As String = BSAPI.EncryptDes(strToEncode, "KEYHERE1", "IVHERE01")
        System.IO.File.WriteAllText(Path.Combine(Application.StartupPath, "lst.dat"), Str2)
    End Sub

    ''' <summary>
    ''' Loads lst.dat into SetTime, Choice and the list box. If reading fails, for example when the
    ''' file does not exist, the file is recreated empty; a failed decryption instead leaves the
    ''' file untouched and loads nothing.
    ''' </summary>
    Private Sub ReadTime()
        Try
            Dim stime As String
            Dim fileContent As String = System.IO.File.ReadAllText(Path.Combine(Application.StartupPath, "lst.dat"))
            If fileContent.Length > 0 Then
                Try
                    stime = BSAPI.DecryptDes(fileContent, "KEYHERE1", "IVHERE01")
                Catch
                    Exit Sub
                End Try
                ' Lines are split on CR and any remaining LF is stripped, matching the CR LF joins
                ' written by dsBtnSaveClick.
                Dim lines As List(Of String) = stime.Split(vbCr).ToList()
                For i As Integer = 0 To lines.Count - 1
                    Dim stxt As String = lines(i).Replace(vbLf, "").Replace(vbCr, "") '↦取每一行的内容
                    ' IndexOf is zero-based while Mid is one-based: for "09:30:00 - 语音", " - " is
                    ' at 8, so Mid takes 8 characters, "09:30:00".
                    Dim sTimeStr = Mid(stxt, 1, stxt.IndexOf(" - ")) '↦取行里的时间内容
                    ' The dash is at index 9, so Mid starts at position 12, the first character
                    ' after "- ", giving "语音".
                    Dim sOption = Mid(stxt, stxt.IndexOf("-") + 3) '↦取行里的选项内容
                    SetTime.Add(sTimeStr)
                    dsListBox1.Items.Add(sTimeStr & " - " & sOption)
                    If sOption = "音效" Then Choice.Add(2)
                    If sOption = "语音" Then Choice.Add(1)
                    If sOption = "弹窗" Then Choice.Add(3)
                    If sOption = "语音 + 弹窗" Then Choice.Add(4)
                    If sOption = "音效 + 弹窗" Then Choice.Add(5)
                Next
            End If
        Catch
            System.IO.File.WriteAllText(Path.Combine(Application.StartupPath, "lst.dat"), "")
        End Try
    End Sub
    '****************结束定时****************

    '****************间隔提醒****************
    Private Sub SSCheckBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dsCheckBox3.Paint, dsCheckBox2.Paint, dsCheckBox1.Paint
        ' Custom-draws the check boxes: a check image or an empty square at 16 by 16 pixels, with
        ' the text 22 pixels to the right, grey when disabled.
        Dim cb = CType(sender, CheckBox)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim back As New SolidBrush(BackColor), textFont As New Font("微软雅黑", 12)
        ' Fills a fixed 200 by 26 area with the form colour before drawing so an earlier check
        ' mark does not show through.
        e.Graphics.FillRectangle(back, New Rectangle(0, 0, 200, 26)) '解决打勾有痕迹
        If cb.Enabled Then
            If cb.Checked Then
                e.Graphics.DrawImage(My.Resources.Resource.GridiconsCheckmark2, 0, 4, 16, 16)
            Else
                e.Graphics.DrawRectangle(penM, New Rectangle(0, 4, 16, 16))
            End If
            e.Graphics.DrawString(cb.Text, textFont, Brushes.Black, New Point(22, 1))
        Else
            If cb.Checked Then
                e.Graphics.DrawImage(My.Resources.Resource.disableGridiconsCheckmark2, 0, 4, 16, 16)
            Else
                e.Graphics.DrawRectangle(penM, New Rectangle(0, 4, 16, 16))
            End If
            e.Graphics.DrawString(cb.Text, textFont, Brushes.Gray, New Point(22, 1))
        End If
        back.Dispose() : textFont.Dispose()
    End Sub


    ''' <summary>
    ''' The hour list holds 00 to 23 and the minute list 00 to 59, so each SelectedIndex equals the
    ''' value it shows; restoring relies on this.
    ''' </summary>
    Private Sub JGForm_Load()
        Dim Itms As New List(Of String)
        jgComboBox1.Items.Clear()
        jgComboBox2.Items.Clear()
        '添加框内容
        For i As Integer = 0 To 23
            Itms.Add(i.ToString("00"))
        Next
        jgComboBox1.Items.AddRange(Itms.ToArray)
        jgComboBox1.SelectedIndex = 0
        jgComboBox1.Refresh()
        '添加框内容
        Itms.Clear()
        For i As Integer = 0 To 59
            Itms.Add(i.ToString("00"))
        Next
        jgComboBox2.Items.AddRange(Itms.ToArray)
        jgComboBox2.SelectedIndex = 0
        jgComboBox2.Refresh()

        jgStartBtn.Image = My.Resources.Resource.button_normal
        ' Six pipe-separated fields: three check boxes, the running flag, the hour index and the
        ' minute index. Indexes outside the lists are ignored, and a missing or non-numeric field
        ' ends the restore through the empty Catch.
        Dim jgOption = BSAPI.ReadStrFromINI("Data", "间隔选项", "config.ini")
        Try
            Dim arrjgOption = jgOption.ToLower.Split("|")
            If arrjgOption(0) = "true" Then jgCheckBox1.Checked = True
            If arrjgOption(1) = "true" Then jgCheckBox2.Checked = True
            If arrjgOption(2) = "true" Then jgCheckBox3.Checked = True
            Dim jgHour = CInt(arrjgOption(4))
            If jgHour >= 0 AndAlso jgHour <= 23 Then jgComboBox1.SelectedIndex = jgHour
            Dim jgMin = CInt(arrjgOption(5))
            If jgMin >= 0 AndAlso jgMin <= 59 Then jgComboBox2.SelectedIndex = jgMin
            ' Starting is checked last, after the hour and minute are restored, because SetClock
            ' reads them.
            If arrjgOption(3) = "true" Then jgStartBtn_Click(Nothing, Nothing)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws the items of twelve combo boxes with centred text: white on blue for the
    ''' selected item, black on white otherwise. An index below zero means there is no item to draw.
    ''' </summary>
    Private Sub ComboBox_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles yxComboBox1.DrawItem, yxComboBox4.DrawItem, yxComboBox3.DrawItem, yxComboBox2.DrawItem, tcComboBox2.DrawItem, tcComboBox1.DrawItem, jgComboBox2.DrawItem, jgComboBox1.DrawItem, SDComboBox2.DrawItem, SDComboBox1.DrawItem, SDComboBox4.DrawItem, SDComboBox3.DrawItem
        If e.Index >= 0 Then
            Dim selectColor As Color = Color.FromArgb(0, 153, 255)
            Dim cbox = CType(sender, ComboBox)
            Dim BackBrush As SolidBrush
            Dim TxtBrush As SolidBrush
            If (e.State And DrawItemState.Selected) <> 0 Then
                BackBrush = New SolidBrush(selectColor)
                TxtBrush = Brushes.White
            Else
                BackBrush = Brushes.White
                TxtBrush = Brushes.Black
            End If

            Dim strFormat As New StringFormat
            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center
            e.Graphics.FillRectangle(BackBrush, e.Bounds)
            e.Graphics.DrawString(cbox.Items(e.Index).ToString, e.Font, TxtBrush, e.Bounds, strFormat)
            strFormat.Dispose()
            ' Only the selection brush is made here; Brushes.White is shared.
            If (e.State And DrawItemState.Selected) <> 0 Then BackBrush.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' As on the fixed-time page, the button text holds the running state.
    ''' </summary>
    Private Sub jgStartBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jgStartBtn.Click
        If jgStartBtn.Text = "取消" Then
            ' Stopping also sets isStop and halts any sound that is still playing.
            isStop = True
            My.Computer.Audio.Stop()
            EnabledControls(jgPanel)
            clrLabel3.BackColor = Color.FromArgb(255, 255, 255)
            jgStartBtn.Text = "应用"
            JianGeTiXing = False
            JGXuanZhe = Nothing
            ' Saves the current choices with a False running flag so the next load does not
            ' restart.
            BSAPI.WriteINI("Data", "间隔选项", jgCheckBox1.Checked.ToString & "|" & jgCheckBox2.Checked.ToString & "|" & jgCheckBox3.Checked.ToString & "|" & "False" & "|" & jgComboBox1.SelectedIndex & "|" & jgComboBox2.SelectedIndex, "config.ini")
        Else
            SetClock()
        End If
    End Sub

    Private Sub SetClock()
        ' A 00:00 interval is refused since it would give no delay.
        If jgComboBox1.Text.Trim = "00" AndAlso jgComboBox2.Text.Trim = "00" Then
            ToolTip1.SetToolTip(jgStartBtn, "请选择时间！")
            Exit Sub
        End If
        If jgCheckBox1.Checked = False AndAlso jgCheckBox2.Checked = False AndAlso jgCheckBox3.Checked = False Then
            ToolTip1.SetToolTip(jgStartBtn, "请选择要执行的命令！")
            Exit Sub
        End If
        If jgCheckBox1.Checked = True Then JGXuanZhe = 1
        ' If both sound check boxes are ticked, this later assignment wins and JGXuanZhe ends as
        ' 2.
        If jgCheckBox2.Checked = True Then JGXuanZhe = 2
        jgMsgtip = If(jgCheckBox3.Checked = True, True, False)
        ToolTip1.SetToolTip(jgStartBtn, "")
        ' Interval in minutes: 01 hours and 30 minutes gives 60 + 30 = 90, and theTime becomes now
        ' plus 90 minutes.
        ITT = (CInt(jgComboBox1.Text.Trim) * 60) + CInt(jgComboBox2.Text.Trim)
        theTime = DateTime.Now.AddMinutes(ITT) '记录所选时间
        DisabledControls(jgPanel)
        jgStartBtn.Text = "取消"
        JianGeTiXing = True
        clrLabel3.BackColor = Color.FromArgb(126, 186, 40)
        BSAPI.WriteINI("Data", "间隔选项", jgCheckBox1.Checked.ToString() & "|" & jgCheckBox2.Checked.ToString() & "|" & jgCheckBox3.Checked.ToString() & "|" & "True" & "|" & jgComboBox1.SelectedIndex & "|" & jgComboBox2.SelectedIndex, "config.ini")
    End Sub

    ''' <summary>
    ''' Draws borders exactly on the two combo boxes' bounds, with high-quality smoothing and pixel
    ''' offset.
    ''' </summary>
    Private Sub jgPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles jgPanel.Paint
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        e.Graphics.PixelOffsetMode = PixelOffsetMode.HighQuality
        e.Graphics.DrawRectangle(penM, New Rectangle(jgComboBox1.Left, jgComboBox1.Top, jgComboBox1.Width, jgComboBox1.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(jgComboBox2.Left, jgComboBox2.Top, jgComboBox2.Width, jgComboBox2.Height))
    End Sub

    '****************结束间隔提醒****************
End Class
