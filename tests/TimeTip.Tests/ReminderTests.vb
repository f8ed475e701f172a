Imports System.IO
Imports TimeTip

''' <summary>The reminders: hourly chimes, scheduled and interval reminders and the windows they bring up.</summary>
Public Class ReminderTests
    ''' <summary>Adds a time on the 定时 tab as a user does: the picker, a checked choice and 添加.</summary>
    Private Shared Sub AddTime(ByVal m As MainForm, ByVal minutesAhead As Integer, ByVal choice As CheckBox)
        ' Label2's click, raised through OnClick, brings up the 定时 tab. The picker keeps minutes
        ' only, so the entry reads HH:mm:00. A checked choice stays checked after this call, so a
        ' later AddTime with another box adds both unless the caller clears the first.
        Click(m.Label2)
        m.dsDateTimePicker1.Value = Date.Now.AddMinutes(minutesAhead)
        choice.Checked = True
        m.dsAddBtn.PerformClick()
    End Sub

    <Fact>
    Public Sub J08_hourly_chimes_save_the_checked_slots_and_run_until_cancelled()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' Slots 14 and 15 are accepted here, while 15 alone is refused in the next test, so
               ' 14 is the hour slot the chime needs.
               m.CheckedListBox1.SetItemChecked(14, True)
               m.CheckedListBox1.SetItemChecked(15, True)
               m.zbCheckBox1.Checked = True
               m.zbStartBtn.PerformClick()
               Assert.Equal("取消", m.zbStartBtn.Text)
               Assert.True(zhengdian AndAlso ZBrunning AndAlso timeList(14) AndAlso timeList(15))
               Assert.False(m.CheckedListBox1.Enabled)
               ' TimeCheckState keeps the checked indices joined by commas, e.g. "14,15". The last
               ' flag of Chime follows the running state: True while running, False once
               ' cancelled.
               Assert.Equal("14,15", Ini("TimeCheckState"))
               Assert.Equal("True|False|True", Ini("Chime"))
               m.zbStartBtn.PerformClick()
               Assert.Equal("应用", m.zbStartBtn.Text)
               Assert.False(zhengdian OrElse ZBrunning)
               Assert.Equal("True|False|False", Ini("Chime"))
           End Sub)
    End Sub

    <Fact>
    Public Sub Chimes_on_the_hour_are_refused_without_an_hour_slot()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' Only slot 15 is checked, with chimes on the hour: the start is refused with a
               ' tooltip and nothing is saved, so the unwritten key reads as "".
               m.CheckedListBox1.SetItemChecked(15, True)
               m.zbCheckBox1.Checked = True
               m.zbStartBtn.PerformClick()
               Assert.Equal("应用", m.zbStartBtn.Text)
               Assert.Equal("请选择整点时间", m.ToolTip1.GetToolTip(m.zbStartBtn))
               Assert.False(ZBrunning)
           End Sub)
        Assert.Equal("", Ini("TimeCheckState"))
    End Sub

    <Fact>
    Public Sub J09_scheduled_reminder_is_added_applied_kept_encrypted_and_comes_back_after_a_restart()
        Start()
        Dim entries As Object() = Nothing
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' The first time has only dsCheckBox3 checked and reads " - 弹窗". dsCheckBox3 is
               ' still checked when dsCheckBox1 is added, so the second entry reads " - 语音 + 弹窗".
               AddTime(m, 2, m.dsCheckBox3)
               Assert.Equal(m.dsDateTimePicker1.Value.ToString("HH:mm:00") & " - 弹窗", m.dsListBox1.Items(0))
               AddTime(m, 3, m.dsCheckBox1)
               Assert.EndsWith(" - 语音 + 弹窗", m.dsListBox1.Items(1).ToString())
               entries = m.dsListBox1.Items.Cast(Of Object).ToArray()
               m.dsStartBtn.PerformClick()
               Assert.Equal("取消", m.dsStartBtn.Text)
               Assert.True(DingS)
               ' existUsable counts both entries still to come.
               Assert.Equal(2, existUsable)
           End Sub)
        Assert.Equal("True|False|True|True", Ini("定时选项"))
        ' lst.dat is stored encrypted, so the choice words never appear in its text.
        Assert.DoesNotContain("弹窗", File.ReadAllText(Path.Combine(Dir, "lst.dat")))
        Restart()
        Ui(Sub()
               Assert.Equal(entries, Forms.MainForm.dsListBox1.Items.Cast(Of Object).ToArray())
               ' After the restart the choices come back from lst.dat as 3 for 弹窗 and 4 for 语音 +
               ' 弹窗. The run resumes, since 定时选项 was saved with its first flag True.
               Assert.Equal(New List(Of Integer) From {3, 4}, Choice)
               Assert.Equal(2, existUsable)
               Assert.Equal("取消", Forms.MainForm.dsStartBtn.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub A_list_written_under_another_key_loads_nothing_and_is_left_as_it_is()
        Start()
        ' A list encrypted with another key and IV yields nothing usable: nothing loads, SetTime
        ' stays empty, and the file is not rewritten.
        Dim other As String = BSAPI.EncryptDes("08:00:00 - 弹窗", "OTHERKEY", "IVHERE01")
        File.WriteAllText(Path.Combine(Dir, "lst.dat"), other)
        Restart()
        Ui(Sub() Assert.Equal(0, Forms.MainForm.dsListBox1.Items.Count))
        Assert.Empty(SetTime)
        Assert.Equal(other, File.ReadAllText(Path.Combine(Dir, "lst.dat")))
    End Sub

    <Fact>
    Public Sub Deleting_a_time_keeps_each_remaining_time_with_its_own_choice()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               AddTime(m, 5, m.dsCheckBox1)
               ' dsCheckBox1 is cleared before the second add, so that entry is 弹窗 alone.
               m.dsCheckBox1.Checked = False
               AddTime(m, 6, m.dsCheckBox3)
               m.dsListBox1.SelectedIndex = 0
               ' The Delete key handler is called directly. Removing entry 0 must also remove the
               ' choice and time at the same index in Choice and SetTime, leaving choice 3 and the
               ' entry's first eight characters, HH:mm:ss.
               CallPrivate(m, "dsListBox1_KeyDown", m.dsListBox1, New KeyEventArgs(Keys.Delete))
               Assert.Equal(1, m.dsListBox1.Items.Count)
               Assert.EndsWith(" - 弹窗", m.dsListBox1.Items(0).ToString())
               Assert.Equal(New List(Of Integer) From {3}, Choice)
               Assert.Equal(m.dsListBox1.Items(0).ToString().Substring(0, 8), SetTime(0))
           End Sub)
    End Sub

    <Fact>
    Public Sub J09_a_scheduled_popup_fires_at_its_time_and_the_run_ends_after_the_last_one()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               AddTime(m, 2, m.dsCheckBox3)
               m.dsStartBtn.PerformClick()
               ' The list keeps minutes; the time is moved two seconds ahead so as not to wait for one.
               SetTime(0) = Date.Now.AddSeconds(2).ToString("HH:mm:ss")
           End Sub)
        ' The popup should come within about two seconds of the moved time. After the only entry
        ' fires, the run ends by itself.
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of timeFrm).Any(), 6000))
        Ui(Sub()
               Assert.False(DingS)
               Assert.Equal("应用", Forms.MainForm.dsStartBtn.Text)
           End Sub)
        ' When the run ends, the first and last flags of 定时选项 are saved as False, against
        ' "True|False|True|True" while running in J09.
        Assert.Equal("False|False|True|False", Ini("定时选项"))
    End Sub

    <Fact>
    Public Sub J10_popup_text_per_time_is_written_removed_and_shown_by_the_popup_at_that_time()
        Start()
        Dim msgFile As String = ""
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' With popup text editing on, adding a time opens MsgPanel for that time's text.
               m.弹窗内容编辑ToolStripMenuItem.PerformClick()
               AddTime(m, 3, m.dsCheckBox3)
               Assert.True(m.MsgPanel.Visible)
               m.TextBox1.Text = "起来喝杯水"
               m.MsgSaveBtn.PerformClick()
               Assert.False(m.MsgPanel.Visible)
               ' The text goes into Msgfiles under the time as HHmm, so 07:05 gives 0705.msg.
               msgFile = Path.Combine(Dir, "Msgfiles", m.dsDateTimePicker1.Value.ToString("HHmm") & ".msg")
           End Sub)
        Assert.Equal("起来喝杯水", File.ReadAllText(msgFile))
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               m.dsListBox1.SelectedIndex = 0
               ' Selecting the entry and clicking ToolStripMenuItem1 and then 添加 reloads its text.
               ' Saving that text empty deletes the file.
               m.ToolStripMenuItem1.PerformClick()
               m.dsAddBtn.PerformClick()
               Assert.Equal("起来喝杯水", m.TextBox1.Text)
               m.TextBox1.Text = ""
               m.MsgSaveBtn.PerformClick()
           End Sub)
        Assert.False(File.Exists(msgFile))
        Ui(Sub()
               ' With DingS set, as during a scheduled run, a popup takes its text from the file
               ' named for the current minute.
               File.WriteAllText(Path.Combine(Dir, "Msgfiles", Date.Now.ToString("HHmm") & ".msg"), "起来喝杯水")
               DingS = True
               Forms.timeFrm.Show()
               Assert.Equal("起来喝杯水", Forms.timeFrm.txtlbl.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub J11_interval_reminder_is_saved_fires_each_interval_and_restarts_at_start()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' Index 1 of jgComboBox2 becomes ITT 1 and the last field of 间隔选项.
               m.jgComboBox2.SelectedIndex = 1
               m.jgCheckBox2.Checked = True
               m.jgCheckBox3.Checked = True
               m.jgStartBtn.PerformClick()
               Assert.Equal("取消", m.jgStartBtn.Text)
               Assert.True(JianGeTiXing)
               Assert.Equal(1, ITT)
               ' With no Voice setting, the effect played is the one the 声音 tab shows, and it exists.
               Assert.Equal(m.yxComboBox3.Text, yxName)
               Assert.True(File.Exists(Path.Combine(Dir, "Sounds", "音效", yxName)))
               ' Setting theTime a second in the past makes the next check fire at once. After
               ' firing, the next time lies about a minute on, allowed 50 to 61 seconds for the
               ' waits.
               theTime = Date.Now.AddSeconds(-1)
           End Sub)
        Assert.Equal("False|True|True|True|0|1", Ini("间隔选项"))
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of timeFrm).Any()))
        Ui(Sub() Assert.InRange(theTime, Date.Now.AddSeconds(50), Date.Now.AddSeconds(61)))
        Restart()
        Ui(Sub()
               ' The interval run was saved as on, so it starts again with the program.
               Assert.True(JianGeTiXing)
               Assert.Equal("取消", Forms.MainForm.jgStartBtn.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub An_interval_of_nothing_is_refused()
        Start()
        Ui(Sub()
               Dim m As MainForm = Forms.MainForm
               ' With no interval chosen, the start is refused with a tooltip and 间隔选项 is not
               ' written.
               m.jgCheckBox3.Checked = True
               m.jgStartBtn.PerformClick()
               Assert.Equal("请选择时间！", m.ToolTip1.GetToolTip(m.jgStartBtn))
               Assert.False(JianGeTiXing)
           End Sub)
        Assert.Equal("", Ini("间隔选项"))
    End Sub

    <Fact>
    Public Sub J15_popup_fades_in_holds_fades_out_and_saves_its_place()
        Start()
        Dim popup As timeFrm = Nothing
        Ui(Sub()
               ' A DelayTime of 300 lets the popup fade in, hold and close within the 8-second
               ' wait below.
               DelayTime = 300
               popup = Forms.timeFrm
               popup.Show()
               ' An opacity below 1 right after Show means the fade-in has begun.
               Assert.True(popup.Opacity < 1)
               Assert.NotEqual("", popup.txtlbl.Text)
               popup.Location = New Point(100, 120)
           End Sub)
        Assert.True(WaitFor(Function() popup.IsDisposed, 8000))
        ' The place is saved as "x|y" when the popup closes, and the next popup opens there.
        Assert.Equal("100|120", Ini("MsgXY"))
        Ui(Sub()
               popup = Forms.timeFrm
               popup.Show()
               Assert.Equal(New Point(100, 120), popup.Location)
               ' Closing from the menu also fades out, so the test waits for disposal instead of
               ' checking it at once.
               popup.关闭ToolStripMenuItem.PerformClick()
           End Sub)
        Assert.True(WaitFor(Function() popup.IsDisposed, 3000))
    End Sub

    <Fact>
    Public Sub J16_the_stop_window_of_an_endless_effect_stops_it()
        Start()
        Dim stopper As stopSound = Nothing
        Ui(Sub()
               ' With yxNum at 1000 the effect counts as endless, and isYinXiao brings up the 58
               ' by 58 stop window.
               yxNum = 1000
               CallPrivate(Forms.ClockFrm, "isYinXiao")
               stopper = Forms.stopSound
               Assert.True(stopper.Visible)
               Assert.Equal(New Size(58, 58), stopper.Size)
           End Sub)
        ' The effect's thread clears isStop as it starts; a user's click comes later.
        Threading.Thread.Sleep(500)
        Ui(Sub()
               ' A click on the stop window sets isStop and closes the window.
               Click(stopper)
               Assert.True(isStop)
               Assert.True(stopper.IsDisposed)
           End Sub)
    End Sub
End Class
