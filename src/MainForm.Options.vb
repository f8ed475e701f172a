' Backs the settings pages of the main form: sound effect and voice choice, popup appearance,
' morning and evening time ranges, chime slots and the alarm list. Each page has a load routine
' that fills its combo boxes from shared fields, and a save click handler that copies control
' values back into those fields and writes a pipe-joined string under the "Data" section of
' config.ini through WriteINI. On the popup page, a pending background choice is held in pBox.Tag
' and bpic until tcBtnStart_Click commits it to backpicture. Alarm deletion keeps dsListBox1,
' SetTime and Choice in step by position.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns file names, without folders, of .wav files over one byte long found directly in the
    ''' sound-effect folder under the startup path. A missing folder gives an empty list, and an
    ''' exception returns whatever was gathered up to that point.
    ''' </summary>
    Private Function SelectWav() As List(Of String)
        Dim temp As New List(Of String)
        Try
            If Not Bool_DirExist(Path.Combine(Application.StartupPath, "Sounds\音效")) Then
                Return temp
            End If
            Dim soundFiles = My.Computer.FileSystem.GetFiles(Path.Combine(Application.StartupPath, "Sounds\音效"), FileIO.SearchOption.SearchTopLevelOnly)
            For Each fname In soundFiles
                ' Files of zero or one byte are skipped, so empty placeholders never reach the
                ' combo box.
                If My.Computer.FileSystem.GetFileInfo(fname).Length > 1 Then
                    ' The extension is lower-cased first, so ".WAV" and ".Wav" also match.
                    If Path.GetExtension(fname).ToLower = ".wav" Then
                        temp.Add(Path.GetFileName(fname))
                    End If
                End If
            Next
            Return temp
        Catch
            Return temp
        End Try
    End Function

    Private Sub YinXiaoForm_Load()
        yxStartBtn.Image = My.Resources.Resource.button_normal
        Dim tt As List(Of String) = SelectWav()
        If tt.Count > 0 Then
            yxComboBox3.Items.AddRange(tt.ToArray)
            yxComboBox3.SelectedIndex = 0
        End If

        yxComboBox4.Items.Clear()
        ' Items 0 to 9 stand for counts 1 to 10, and the appended item at index 10 is the
        ' manual-stop entry, so a count maps to SelectedIndex count - 1.
        For i As Integer = 1 To 10
            yxComboBox4.Items.Add("播放" & i & "次")
        Next
        yxComboBox4.Items.Add("手动停止")
        Try
            ' yxNum 1000 marks the manual-stop entry; otherwise yxNum 3 selects index 2. A value
            ' outside 1..10 other than 1000 throws in the setter, and the Catch then skips both
            ' name restores below.
            If yxNum = 1000 Then
                yxComboBox4.SelectedIndex = yxComboBox4.Items.Count - 1
            Else
                yxComboBox4.SelectedIndex = yxNum - 1
            End If
            ' IndexOf gives -1 when the saved name is not listed, which clears the selection; the
            ' check after the Try puts it back on the first file.
            yxComboBox3.SelectedIndex = yxComboBox3.Items.IndexOf(yxName)
            yxComboBox2.SelectedIndex = yxComboBox2.Items.IndexOf(yuyinName)
        Catch
        End Try
        If yxComboBox3.SelectedIndex = -1 AndAlso yxComboBox3.Items.Count > 0 Then
            yxComboBox3.SelectedIndex = 0
        End If

        ' 报时人 holds "Sounds\" plus a folder name, so the text after the first backslash is the
        ' name shown in yxComboBox1. Without a backslash, IndexOf gives -1, the start becomes 0,
        ' and the whole string is used.
        Dim temp As String = 报时人.Substring(报时人.IndexOf("\") + 1)
        yxComboBox1.SelectedIndex = yxComboBox1.Items.IndexOf(temp)
        If yxComboBox1.SelectedIndex = -1 Then
            yxComboBox1.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Commits the sound page. yxName is kept unchanged when no effect files were found, so an
    ''' earlier choice survives an empty folder.
    ''' </summary>
    Private Sub yxBtnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles yxStartBtn.Click
        报时人 = "Sounds\" & yxComboBox1.Text
        yuyinName = yxComboBox2.Text
        If yxComboBox3.Items.Count > 0 Then
            yxName = yxComboBox3.Text
        End If
        If yxComboBox4.Text = "手动停止" Then
            yxNum = 1000
        Else
            ' SelectedIndex 4 gives yxNum 5, matching the load mapping in reverse.
            yxNum = yxComboBox4.SelectedIndex + 1
        End If
        ' Stored as voice folder|voice item|effect file|repeat text; the fourth field is the
        ' displayed repeat text, not yxNum.
        WriteINI("Data", "Voice", yxComboBox1.Text & "|" & yuyinName & "|" & yxName & "|" & yxComboBox4.Text, "config.ini")
        ToolTip1.SetToolTip(yxStartBtn, "已保存设置")
    End Sub

    Private Sub yxPictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yxPictureBox2.Click
        If yxComboBox3.Items.Count > 0 Then
            ' Previews the chosen effect from the relative sound-effect folder, and only when at
            ' least one file was listed.
            Play_Music("Sounds\音效\" & yxComboBox3.Text, AudioPlayMode.Background)
        End If
    End Sub
    Private Sub yxPictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles yxPictureBox1.Click
        ' Previews the chosen voice item from the folder held in 报时人, which
        ' yxComboBox1_SelectedIndexChanged updates before any save.
        Play_Music(报时人 & "\" & yxComboBox2.Text, AudioPlayMode.Background)
    End Sub

    ''' <summary>
    ''' Updating 报时人 on every selection lets the preview above use the new folder right away, even
    ''' if the page is never saved.
    ''' </summary>
    Private Sub yxComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yxComboBox1.SelectedIndexChanged
        报时人 = "Sounds\" & yxComboBox1.Text
    End Sub

    ''' <summary>
    ''' Draws a penM outline around each combo box, using the box's own Left, Top, Width and Height.
    ''' </summary>
    Private Sub yxPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles yxPanel.Paint
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        e.Graphics.DrawRectangle(penM, New Rectangle(yxComboBox3.Left, yxComboBox3.Top, yxComboBox3.Width, yxComboBox3.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(yxComboBox4.Left, yxComboBox4.Top, yxComboBox4.Width, yxComboBox4.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(yxComboBox2.Left, yxComboBox2.Top, yxComboBox2.Width, yxComboBox2.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(yxComboBox1.Left, yxComboBox1.Top, yxComboBox1.Width, yxComboBox1.Height))

    End Sub

#Region "自定义弹窗"

    ''' <summary>
    ''' Color.Empty's ToString contains "Empty", so this test treats an empty result as no pick. A
    ''' real colour replaces any picture, and the Tag marker tells the save handler to drop the
    ''' stored background image.
    ''' </summary>
    Private Sub tcButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcButton1.Click
        Dim tmpClr As Color = GetDialogColor()
        If Not tmpClr.ToString.ToLower.Contains("empty") Then
            pBox.Image = Nothing
            pBox.BackColor = tmpClr
            pBox.Tag = "清除"
        End If
        ' Moves focus back to the save button after the dialog closes.
        tcStartBtn.Select()

    End Sub

    ''' <summary>
    ''' Same empty-colour test as tcButton1_Click, but only the preview text colour changes and the
    ''' picture state is left alone.
    ''' </summary>
    Private Sub tcButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcButton2.Click
        Dim tmpClr As Color = GetDialogColor()
        If Not tmpClr.ToString.ToLower.Contains("empty") Then
            tcLabel0.ForeColor = tmpClr
        End If
        tcStartBtn.Focus()
    End Sub

    Private Sub tcForm_Load()
        ' Centres each label vertically on its combo box; for example, a combo with Top 40 and
        ' Height 24 and a label of Height 12 gives a label Top of 46.
        tcLabel1.Top = tcComboBox1.Top + (tcComboBox1.Height - tcLabel1.Height) \ 2
        tcLabel2.Top = tcComboBox2.Top + (tcComboBox2.Height - tcLabel2.Height) \ 2
        tcLabel3.Top = tcComboBox3.Top + (tcComboBox3.Height - tcLabel3.Height) \ 2
        ' JGWenzhi is used directly as the list index, so it must lie within tcComboBox3's item
        ' range.
        tcComboBox3.SelectedIndex = JGWenzhi
        tcStartBtn.Image = My.Resources.Resource.button_normal
        pBox.BackColor = XXBackClr
        tcLabel0.ForeColor = XXFontClr
        ' With pBox as its parent, the label's location is measured inside pBox and it draws over
        ' the picture.
        tcLabel0.Parent = pBox
        tcLabel0.Font = ftstyle
        ' Uses floating division, then converts to Integer with banker's rounding; a 300-wide box
        ' and a 101-wide label give 99.5, which becomes 100.
        tcLabel0.Location = New Point((pBox.Width - tcLabel0.Width) / 2, (pBox.Height - tcLabel0.Height) / 2)

        '添加时间项目
        For i As Integer = 5 To 35
            ' Items run from 5 to 35 seconds, so the index equals the seconds minus 5.
            tcComboBox1.Items.Add(i & "秒")
        Next
        ' DelayTime is in milliseconds: 10000 gives "10秒", index 5. A non-whole value such as 7500
        ' gives "7.5秒", which is not found, so the fallback selects index 5, which is 10 seconds.
        tcComboBox1.SelectedIndex = tcComboBox1.Items.IndexOf(DelayTime / 1000 & "秒")
        If tcComboBox1.SelectedIndex = -1 Then
            tcComboBox1.SelectedIndex = 5
        End If

        '添加文字大小
        For i As Integer = 10 To 28
            ' Sizes 10 to 28 are listed, so the fallback index 5 is size 15.
            tcComboBox2.Items.Add(i & "号")
        Next
        tcComboBox2.SelectedIndex = tcComboBox2.Items.IndexOf(ftsize & "号")
        If tcComboBox2.SelectedIndex = -1 Then
            tcComboBox2.SelectedIndex = 5
        End If

        ' With no picture and no saved colours, the default blue and white are shown.
        If backpicture IsNot Nothing Then
            ' A loaded picture takes precedence. When the Popup key holds any value, the colours
            ' set from XXBackClr and XXFontClr earlier stay as they are.
            pBox.Image = backpicture
        ElseIf ReadStrFromINI("Data", "Popup", "config.ini") = "" Then
            pBox.BackColor = Color.FromArgb(0, 153, 255)
            tcLabel0.ForeColor = Color.White
        End If

        ToolTip3.SetToolTip(colorbtn1, "1.按下鼠标不松开，光标变成十字型" & vbCrLf & "2.不松开鼠标，拖动到屏幕任意位置" & vbCrLf & "3.松开鼠标获取颜色")
        ToolTip3.SetToolTip(colorbtn2, "1.按下鼠标不松开，光标变成十字型" & vbCrLf & "2.不松开鼠标，拖动到屏幕任意位置" & vbCrLf & "3.松开鼠标获取颜色")
        ToolTip3.SetToolTip(pBox, "双击本区域可以选择图片作为背景")
        ToolTip3.SetToolTip(tcLabel0, "双击本区域可以选择图片作为背景")

        '设置窗口按钮颜色
        tcButton1.FlatAppearance.BorderColor = Color.FromArgb(196, 196, 196)
        ' Both colour buttons get the same grey border, blue hover and orange pressed background;
        ' their text colour is switched by the MouseEnter and MouseLeave handlers.
        tcButton1.FlatAppearance.MouseOverBackColor = Color.FromArgb(0, 153, 255)
        tcButton1.FlatAppearance.MouseDownBackColor = Color.FromArgb(255, 100, 0)
        tcButton2.FlatAppearance.BorderColor = Color.FromArgb(196, 196, 196)
        tcButton2.FlatAppearance.MouseOverBackColor = Color.FromArgb(0, 153, 255)
        tcButton2.FlatAppearance.MouseDownBackColor = Color.FromArgb(255, 100, 0)

        tcStartBtn.Select()

    End Sub

    Private Sub tcBtnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcStartBtn.Click
        '设置运行时间

        JGWenzhi = tcComboBox3.SelectedIndex
        ' The item text minus its suffix becomes seconds, so "12秒" gives 12 and DelayTime becomes
        ' 12000.
        DelayTime = CInt(tcComboBox1.SelectedItem.ToString.Replace("秒", "").Trim) * 1000
        XXBackClr = pBox.BackColor
        XXFontClr = tcLabel0.ForeColor
        ' The size text minus its suffix, for example "16号" to "16", is used as the point size of
        ' the new font shared through ftstyle.
        ftsize = tcComboBox2.Text.Trim.Replace("号", "")
        FontS = New Font("微软雅黑", ftsize, System.Drawing.FontStyle.Regular, GraphicsUnit.Point)
        ftstyle = FontS

        ' The clear marker is set by either background-colour pick. It drops the picture and
        ' blanks the Backgroundimage entry. Otherwise the picture is reloaded from bpic only if
        ' that file still exists, and a failing load leaves backpicture unchanged.
        If pBox.Tag = "清除" Then
            backpicture = Nothing
            WriteINI("Data", "Backgroundimage", "", "config.ini")
        Else
            Try
                If Len(bpic) <> 0 AndAlso File.Exists(bpic) Then
                    backpicture = SafeImageFromFile(bpic)
                    WriteINI("Data", "Backgroundimage", bpic, "config.ini")
                End If
            Catch

            End Try
        End If

        Dim BackColorString As String
        ' Saved as background colour|text colour|delay text|size text|list index, in the same
        ' order the fields were copied above.
        BackColorString = ColorFromRGB(XXBackClr.R, XXBackClr.G, XXBackClr.B) & "|" & ColorFromRGB(XXFontClr.R, XXFontClr.G, XXFontClr.B) & "|" & tcComboBox1.Text.Trim & "|" & tcComboBox2.Text.Trim & "|" & tcComboBox3.SelectedIndex

        WriteINI("Data", "Popup", BackColorString, "config.ini")

        ToolTip1.SetToolTip(tcStartBtn, "已保存设置")

    End Sub

    ''' <summary>
    ''' Returns the chosen image path, or an empty string when the dialog is cancelled. The dialog
    ''' opens in curImgDir.
    ''' </summary>
    Private Function GetDialogFile() As String
        Dim FileLocation As String = String.Empty
        Using opfd As New OpenFileDialog
            With opfd
                .InitialDirectory = curImgDir
                .Filter = "图像文件|*.JPG;*.JPEG;*.BMP;*.PNG"
                .FilterIndex() = 1
                .CheckFileExists = True
                .CheckPathExists = True
                .Multiselect = False
                .Title = "选择图片作为背景"
                ' With RestoreDirectory off, the process working directory may be left at the
                ' chosen folder.
                .RestoreDirectory = False
                .ValidateNames = True
                .AutoUpgradeEnabled = True
                .AddExtension = True
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FileLocation = .FileName

                End If
            End With
        End Using
        Return FileLocation
    End Function
    ''' <summary>
    ''' Previews a picked image and remembers its folder for the next dialog. The "存在" Tag separates
    ''' this from a colour clear. On a load failure bpic is emptied, so the save handler will not
    ''' persist the bad file.
    ''' </summary>
    Private Sub 打开图像()
        bpic = GetDialogFile()
        If bpic <> String.Empty Then
            curImgDir = Path.GetDirectoryName(bpic)

            Try
                pBox.Image = SafeImageFromFile(bpic)
                ' Sets a white backdrop behind the image in the preview box.
                pBox.BackColor = Color.White
                pBox.Tag = "存在"
            Catch
                bpic = ""
                MsgBox("不是有效的图片文件！", MsgBoxStyle.Critical)
            End Try
            tcStartBtn.Select()


        End If


    End Sub

    ''' <summary>
    ''' Picking a colour by dragging works like this: MouseDown raises the shared isMousePress flag
    ''' and swaps the cursor, MouseMove samples while the flag is set, and MouseUp clears the flag
    ''' and restores the cursor. Both colour buttons share the same flag.
    ''' </summary>
    Private Sub colorbtn1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles colorbtn1.MouseDown
        isMousePress = True
        Me.Cursor = PickColorDown(e, Me.Cursor)
    End Sub

    Private Sub colorbtn1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles colorbtn1.MouseMove
        If isMousePress Then
            ' Each sample overwrites the background and sets the clear marker, so saving
            ' afterwards drops any picture.
            pBox.BackColor = PickColorMove(e, colorbtn1)
            pBox.Tag = "清除"
        End If
    End Sub

    Private Sub colorbtn1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles colorbtn1.MouseUp
        isMousePress = False
        Me.Cursor = PickColorUp(Me.Cursor)
    End Sub

    Private Sub colorbtn2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles colorbtn2.MouseDown
        isMousePress = True
        Me.Cursor = PickColorDown(e, Me.Cursor)
    End Sub

    Private Sub colorbtn2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles colorbtn2.MouseMove
        If isMousePress Then
            ' Only the text colour follows the drag; the picture Tag is left as it is.
            tcLabel0.ForeColor = PickColorMove(e, colorbtn2)
        End If
    End Sub

    Private Sub colorbtn2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles colorbtn2.MouseUp
        isMousePress = False
        Me.Cursor = PickColorUp(Me.Cursor)
    End Sub

    Private Sub tcComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcComboBox2.SelectedIndexChanged
        ' Gives a live preview of the size choice and re-centres the label. This uses integer
        ' division, unlike the load routine, so odd differences round down.
        tcLabel0.Font = New Font("微软雅黑", tcComboBox2.Text.Trim.Replace("号", ""), System.Drawing.FontStyle.Regular, GraphicsUnit.Point)
        tcLabel0.Location = New Point((pBox.Width - tcLabel0.Width) \ 2, (pBox.Height - tcLabel0.Height) \ 2)
    End Sub

    Private Sub tcPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tcPanel.Paint

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        e.Graphics.DrawRectangle(penM, New Rectangle(tcComboBox1.Left, tcComboBox1.Top, tcComboBox1.Width, tcComboBox1.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(tcComboBox2.Left, tcComboBox2.Top, tcComboBox2.Width, tcComboBox2.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(tcComboBox3.Left, tcComboBox3.Top, tcComboBox3.Width, tcComboBox3.Height))
    End Sub
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim brush As Drawing2D.LinearGradientBrush
        brush.Dispose()
    End Sub


    Private Sub RadioButton1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim rb = CType(sender, RadioButton)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

        ' Paints over a 22 by 22 area with the form colour, then draws a 16-pixel ring at (1,6).
        ' When the button is checked, the inner 10-pixel dot is filled with the member-level brush
        ' field.
        e.Graphics.FillRectangle(New SolidBrush(Me.BackColor), New Rectangle(0, 0, 22, 22))
        If rb.Checked Then
            e.Graphics.DrawEllipse(New Pen(Color.FromArgb(0, 153, 255), 1), New Rectangle(1, 6, 16, 16))
            e.Graphics.FillEllipse(brush, New Rectangle(4, 9, 10, 10))
        Else
            e.Graphics.DrawEllipse(penC, New Rectangle(1, 6, 16, 16))
        End If

    End Sub
#End Region

    Private Sub ShiDuanSaveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiDuanSaveBtn.Click
        ' Takes the first two characters as the hour, and adds ".5" when the last two are "30" or
        ' ".0" otherwise, so "07:30" gives 7.5 and "18:00" gives 18. The morning range is checked
        ' first, and a failure exits before anything is written.
        Dim 开始 As Double = SDComboBox3.Text.Substring(0, 2) & "." & If(SDComboBox3.Text.Substring(SDComboBox3.Text.Length - 2, 2) = 30, 5, 0)
        Dim 结束 As Double = SDComboBox4.Text.Substring(0, 2) & "." & If(SDComboBox4.Text.Substring(SDComboBox4.Text.Length - 2, 2) = 30, 5, 0)
        If 结束 <= 开始 Then
            ToolTip1.SetToolTip(ShiDuanSaveBtn, "结束时间不能小于开始时间")
            Exit Sub
        End If
        早上开始 = 开始
        早上结束 = 结束

        开始 = SDComboBox1.Text.Substring(0, 2) & "." & If(SDComboBox1.Text.Substring(SDComboBox1.Text.Length - 2, 2) = 30, 5, 0)
        结束 = SDComboBox2.Text.Substring(0, 2) & "." & If(SDComboBox2.Text.Substring(SDComboBox2.Text.Length - 2, 2) = 30, 5, 0)
        ' If the evening range fails here, the morning fields have already been updated in memory
        ' but nothing is written to the file.
        If 结束 <= 开始 Then
            ToolTip1.SetToolTip(ShiDuanSaveBtn, "结束时间不能小于开始时间")
            Exit Sub
        End If
        傍晚开始 = 开始
        傍晚结束 = 结束
        ' The saved line holds 早上开始, 傍晚开始 and 傍晚结束 in that order.
        WriteINI("Data", "AMEVE", 早上开始 & "|" & 傍晚开始 & "|" & 傍晚结束, "config.ini")
        ToolTip1.SetToolTip(ShiDuanSaveBtn, "已保存设置")
    End Sub

    
#Region "时段设置"
    ''' <summary>
    ''' Double-clicking either the preview box or its label opens the image picker.
    ''' </summary>
    Private Sub pBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcLabel0.DoubleClick, pBox.DoubleClick
        打开图像()
    End Sub

    Private Sub minPB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

   
    Private Sub tcButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcButton1.MouseEnter
        tcButton1.ForeColor = Color.White
    End Sub

    Private Sub tcButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcButton1.MouseLeave
        tcButton1.ForeColor = Color.Black
    End Sub

    Private Sub tcButton2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcButton2.MouseEnter
        tcButton2.ForeColor = Color.White
    End Sub

    Private Sub tcButton2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcButton2.MouseLeave
        tcButton2.ForeColor = Color.Black
    End Sub
#End Region

    Private Sub 清空列表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空列表ToolStripMenuItem.Click
        ' Clears the visible list, both alarm collections, and the lst.dat file, so the list stays
        ' empty after a restart.
        dsListBox1.Items.Clear()
        SetTime.Clear()
        Choice.Clear()
        File.WriteAllText(Path.Combine(Application.StartupPath, "lst.dat"), "")
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        '删除选中闹铃
        Dim index As Integer = dsListBox1.SelectedIndex
        If dsListBox1.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' Each list entry starts with the alarm time followed by " - ". That prefix is the key
        ' looked up in SetTime, and its position there is used to remove the matching Choice
        ' entry, so the two collections must stay parallel.
        Dim tm As String = dsListBox1.Items(dsListBox1.SelectedIndex).ToString
        tm = tm.Substring(0, tm.IndexOf(" - "))
        Dim se As Integer = SetTime.IndexOf(tm)
        '移除闹铃
        SetTime.Remove(tm)
        Choice.RemoveAt(se)
        '删除listbox中的项目
        dsListBox1.Items.RemoveAt(index)
        ' Keeps a selection after removal. For example, deleting index 2 of 3 leaves 2 items, so
        ' index 1 is selected. When the list becomes empty this sets -1, which clears the
        ' selection.
        If index = dsListBox1.Items.Count Then
            dsListBox1.SelectedIndex = index - 1
        Else
            dsListBox1.SelectedIndex = index
        End If
    End Sub

    Private Sub dsListBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dsListBox1.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key reuses the menu handler, which ignores its sender and event
            ' arguments.
            ToolStripMenuItem1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub zbSaveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zbStartBtn.Click
        ' The button toggles. While it shows the cancel text, pressing it turns off both chime
        ' flags, re-enables the panel and writes Chime with a third field of False.
        If zbStartBtn.Text = "取消" Then
            ToolTip1.SetToolTip(zbStartBtn, "")
            zbStartBtn.Text = "应用"
            EnabledControls(zbPanel)
            zhengdian = False
            bandian = False
            startZhengBan = False
            Label1.BackColor = Color.Transparent
            clrLabel1.BackColor = Color.FromArgb(255, 255, 255)
            ZBrunning = False
            WriteINI("Data", "Chime", zbCheckBox1.Checked.ToString & "|" & zbCheckBox2.Checked.ToString & "|" & "False", "config.ini")
            Exit Sub
        End If
        CheckedListBox1.ClearSelected()
        ' Rebuilds all 48 slot flags from the checked items. In the checks below, even indices
        ' count toward zbCheckBox1 and odd indices toward zbCheckBox2; for example, checked
        ' indices 0, 3 and 4 give num 2 and num2 1.
        For slot As Integer = 0 To 47
            timeList(slot) = False
        Next
        Dim tmp As New List(Of String)
        For lp As Integer = 0 To CheckedListBox1.CheckedItems.Count - 1
            Dim i As Integer = Me.CheckedListBox1.CheckedIndices(lp)
            ' Indices are stored as strings and converted back implicitly by Mod below.
            tmp.Add(i)
            timeList(i) = True
        Next

        If zbCheckBox1.Checked Then
            Dim num As Integer
            For i As Integer = 0 To tmp.Count - 1
                If tmp(i) Mod 2 = 0 Then
                    num += 1
                End If
            Next
            If num = 0 Then
                ToolTip1.SetToolTip(zbStartBtn, "请选择整点时间")
                Exit Sub
            End If
        End If

        Dim num2 As Integer
        If zbCheckBox2.Checked Then
            For i As Integer = 0 To tmp.Count - 1
                If tmp(i) Mod 2 Then
                    num2 += 1
                End If
            Next
            If num2 = 0 Then
                ToolTip1.SetToolTip(zbStartBtn, "请选择半点时间")
                Exit Sub
            End If
        End If

        ' Saved as comma-joined indices, for example "0,3,4".
        WriteINI("Data", "TimeCheckState", String.Join(",", tmp.ToArray), "config.ini")

        Dim sb As New StringBuilder
        If zbCheckBox1.Checked Then
            zhengdian = True
            sb.AppendLine("整点报时开启")
        End If
        If zbCheckBox2.Checked Then
            bandian = True
            sb.AppendLine("半点报时开启")
        End If
        ToolTip1.SetToolTip(zbStartBtn, sb.ToString)
        ' This two-field value is overwritten at the end of the handler by a three-field form that
        ' adds the running state.
        WriteINI("Data", "Chime", zhengdian.ToString & "|" & bandian.ToString, "config.ini")

        ' The button switches to cancel mode and the panel is locked only when at least one chime
        ' type is on.
        If zhengdian OrElse bandian Then
            zbStartBtn.Text = "取消"
            startZhengBan = True
            DisabledControls(zbPanel)
            clrLabel1.BackColor = Color.FromArgb(126, 186, 40)
        End If
        ' ZBrunning is set even when neither checkbox is checked.
        ZBrunning = True
        WriteINI("Data", "Chime", zbCheckBox1.Checked.ToString & "|" & zbCheckBox2.Checked.ToString & "|" & "True", "config.ini")
    End Sub

    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(CheckedListBox1.SelectedIndex)
    End Sub

    Private Sub yxComboBox_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles yxComboBox1.DropDownClosed, yxComboBox4.DropDownClosed, yxComboBox3.DropDownClosed, yxComboBox2.DropDownClosed, tcComboBox2.DropDownClosed, tcComboBox1.DropDownClosed, jgComboBox2.DropDownClosed, jgComboBox1.DropDownClosed
    End Sub

    Private Sub Button2_Click_2(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(dsListBox1.Items(dsListBox1.SelectedIndex) & "666")
    End Sub

    ''' <summary>
    ''' The two checkboxes exclude each other: checking one unchecks the other, but both may be
    ''' unchecked.
    ''' </summary>
    Private Sub jgCheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jgCheckBox1.Click
        If jgCheckBox1.Checked Then
            jgCheckBox2.Checked = False
        End If
    End Sub

    Private Sub jgCheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jgCheckBox2.Click
        If jgCheckBox2.Checked Then
            jgCheckBox1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same mutual exclusion as the jg pair, applied to the ds checkboxes.
    ''' </summary>
    Private Sub dsCheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dsCheckBox1.Click
        If dsCheckBox1.Checked Then
            dsCheckBox2.Checked = False
        End If
    End Sub

    Private Sub dsCheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dsCheckBox2.Click
        If dsCheckBox2.Checked Then
            dsCheckBox1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Outlines the four time-range combo boxes with penM, in the same way as the other page paint
    ''' handlers.
    ''' </summary>
    Private Sub 时段Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles 时段Panel.Paint
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        e.Graphics.DrawRectangle(penM, New Rectangle(SDComboBox1.Left, SDComboBox1.Top, SDComboBox1.Width, SDComboBox1.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(SDComboBox2.Left, SDComboBox2.Top, SDComboBox2.Width, SDComboBox2.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(SDComboBox3.Left, SDComboBox3.Top, SDComboBox3.Width, SDComboBox3.Height))
        e.Graphics.DrawRectangle(penM, New Rectangle(SDComboBox4.Left, SDComboBox4.Top, SDComboBox4.Width, SDComboBox4.Height))
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        ClockFrm.ZhengAndBan()
    End Sub

    ''' <summary>
    ''' Four Integer edges in left, right, top, bottom order. VB structures default to sequential
    ''' layout, so this field order is the order seen if the structure is passed to native code.
    ''' </summary>
    Public Structure MARGINS
        Public leftWidth As Integer
        Public rightWidth As Integer
        Public topHeight As Integer
        Public bottomHeight As Integer
    End Structure
End Class
