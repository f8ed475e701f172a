Imports TimeTip

''' <summary>The settings window's 声音, 弹窗 and 时段 tabs.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' J12 picks the last entry of yxComboBox4, saves with yxStartBtn, checks the Voice key in
    ''' config.ini, then restarts and expects that last entry ("手动停止") to be shown again.
    ''' </summary>
    <Fact>
    Public Sub J12_sounds_are_saved_and_read_again_at_start()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               Click(m.Label4)
               ' Index 0 in Controls is the front of the z-order, so clicking Label4 must bring
               ' yxPanel to the top.
               Assert.Equal(0, m.Controls.GetChildIndex(m.yxPanel))
               Assert.Equal("叮咚.wav", m.yxComboBox3.Text)
               m.yxComboBox4.SelectedIndex = m.yxComboBox4.Items.Count - 1
               Click(m.yxPictureBox1)
               Click(m.yxPictureBox2)
               m.yxStartBtn.PerformClick()
               ' After the save, yxNum holds 1000 and 报时人 holds the speaker folder with its
               ' "Sounds\" prefix.
               Assert.Equal(1000, yxNum)
               Assert.Equal("Sounds\亲和温柔~艾夏", 报时人)
           End Sub)
        ' Ini is read after the Ui block returns; the saved value is the speaker name without
        ' "Sounds\", the two wav names and the last box text, joined by "|".
        Assert.Equal("亲和温柔~艾夏|时间到了.wav|叮咚.wav|手动停止", Ini("Voice"))
        Restart()
        Ui(Sub() Assert.Equal("手动停止", Forms.MainForm.yxComboBox4.Text))
    End Sub

    <Fact>
    Public Sub J13_popup_style_is_saved_and_the_next_popup_uses_it()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               Click(m.Label5)
               Assert.Equal(0, m.Controls.GetChildIndex(m.tcPanel))
               m.tcComboBox1.SelectedItem = "12秒"
               m.tcComboBox2.SelectedItem = "20号"
               m.tcComboBox3.SelectedIndex = 1
               m.tcStartBtn.PerformClick()
               ' "12秒" is stored in DelayTime as 12000, so the delay is held in milliseconds.
               Assert.Equal(12000, DelayTime)
               Forms.timeFrm.Show()
               Assert.Equal(20.0F, Forms.timeFrm.txtlbl.Font.Size)
               Assert.True(Forms.timeFrm.Label1.Visible)
               Assert.StartsWith("━━", Forms.timeFrm.Label1.Text)
           End Sub)
        ' With VB's RGB, the default background is 0 + 153×256 + 255×65536 = 16750848 and white is
        ' 16777215; the tail holds the chosen 12秒, 20号 and index 1.
        Assert.Equal(RGB(0, 153, 255) & "|" & RGB(255, 255, 255) & "|12秒|20号|1", Ini("Popup"))

        ' Saved colours are shown again with no picture.
        Start("Popup=" & RGB(200, 10, 10) & "|" & RGB(1, 2, 3) & "|10秒|15号|0")
        Ui(Sub() Assert.Equal(Color.FromArgb(200, 10, 10).ToArgb(), Forms.MainForm.pBox.BackColor.ToArgb()))
        ' A text colour picked with the mouse, dragged off the screen, keeps the background picture.
        Dim picture As String = IO.Path.Combine(Dir, "back.png")
        Using b As New Bitmap(8, 8)
            b.Save(picture)
        End Using
        Start("Backgroundimage=" & picture)
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' The mouse handlers are driven through CallPrivate: a press at (5,5), a drag to
               ' (5000,-5000), which is off any screen, and a release there.
               CallPrivate(m.colorbtn2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
               CallPrivate(m.colorbtn2, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5000, -5000, 0))
               CallPrivate(m.colorbtn2, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5000, -5000, 0))
               m.tcStartBtn.PerformClick()
               Assert.NotNull(backpicture)
           End Sub)
        ' Even after that drag, the save keeps the picture path under Backgroundimage.
        Assert.Equal(picture, Ini("Backgroundimage"))
    End Sub

    <Fact>
    Public Sub J14_day_periods_are_saved_and_an_end_before_the_start_is_refused()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               Click(m.Label6)
               Assert.Equal(0, m.Controls.GetChildIndex(m.时段Panel))
               ' "06 : 30" becomes 6.5 and "17 : 30" becomes 17.5, so minutes are kept as
               ' fractions of an hour.
               m.SDComboBox3.SelectedItem = "06 : 30"
               m.SDComboBox1.SelectedItem = "17 : 30"
               m.SDComboBox2.SelectedItem = "21 : 00"
               m.ShiDuanSaveBtn.PerformClick()
               Assert.Equal(6.5, 早上开始)
               Assert.Equal(17.5, 傍晚开始)
               ' This second save puts the end (17 : 00) before the start (20 : 00). It is refused
               ' with a tooltip on the save button, and 傍晚开始 keeps 17.5.
               m.SDComboBox1.SelectedItem = "20 : 00"
               m.SDComboBox2.SelectedItem = "17 : 00"
               m.ShiDuanSaveBtn.PerformClick()
               Assert.Equal("结束时间不能小于开始时间", m.ToolTip1.GetToolTip(m.ShiDuanSaveBtn))
               Assert.Equal(17.5, 傍晚开始)
           End Sub)
        ' The ini keeps only the first, accepted save, and writes the whole-hour end as "21" with
        ' no decimals.
        Assert.Equal("6.5|17.5|21", Ini("AMEVE"))
    End Sub
End Class
