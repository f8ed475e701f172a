Imports TimeTip

''' <summary>The jobs started from the tray icon's menu.</summary>
Public Class TrayTests
    ''' <summary>
    ''' J01 starts with AMEVE and Popup already set and checks that they were read in: 7 and 21 into
    ''' 早上开始 and 傍晚结束, 20秒 into DelayTime as 20000, and 18号 shown in tcComboBox2.
    ''' </summary>
    <Fact>
    Public Sub J01_start_shows_tray_icon_and_settings_window_with_saved_settings()
        Start("AMEVE=7|17|21", "Popup=4911249|16777215|20秒|18号|1")
        Ui(Sub()
               Assert.True(Forms.ClockFrm.NotifyIcon1.Visible)
               Assert.True(Forms.MainForm.Visible)
               Assert.Equal("1", Forms.MainForm.Label1.Tag)
               Assert.Equal(0, Forms.MainForm.Controls.GetChildIndex(Forms.MainForm.zbPanel))
               Assert.Equal(7.0, 早上开始)
               Assert.Equal(21.0, 傍晚结束)
               Assert.Equal(20000, DelayTime)
               Assert.Equal("18号", Forms.MainForm.tcComboBox2.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub J02_run_at_logon_adds_and_removes_the_Run_value_and_is_read_again_at_start()
        ' The TimeTip logon entry is cleared before the start, so the menu item begins with no
        ' image whatever an earlier run left.
        BSAPI.开机启动("TimeTip", "", False)
        Start()
        Ui(Sub()
               Assert.Null(Forms.ClockFrm.开机运行ToolStripMenuItem5.Image)
               Forms.ClockFrm.开机运行ToolStripMenuItem5.PerformClick()
               Assert.True(BSAPI.开机启动状态("TimeTip"))
           End Sub)
        ' After the restart, the item's image shows that the entry was read back at start; a
        ' second click removes the entry and clears the image.
        Restart()
        Ui(Sub()
               Assert.NotNull(Forms.ClockFrm.开机运行ToolStripMenuItem5.Image)
               Forms.ClockFrm.开机运行ToolStripMenuItem5.PerformClick()
               Assert.False(BSAPI.开机启动状态("TimeTip"))
               Assert.Null(Forms.ClockFrm.开机运行ToolStripMenuItem5.Image)
           End Sub)
    End Sub

    <Fact>
    Public Sub J03_pause_stops_the_timer_and_resume_runs_it()
        Start()
        Ui(Sub()
               ' Pausing stops Timer1, disables the settings item and hides MainForm; 激活 turns the
               ' timer and the item back on and sets its own image.
               Forms.ClockFrm.暂停ToolStripMenuItem.PerformClick()
               Assert.False(Forms.ClockFrm.Timer1.Enabled)
               Assert.False(Forms.ClockFrm.设置ToolStripMenuItem1.Enabled)
               Assert.False(Forms.MainForm.Visible)
               Forms.ClockFrm.激活ToolStripMenuItem.PerformClick()
               Assert.True(Forms.ClockFrm.Timer1.Enabled)
               Assert.True(Forms.ClockFrm.设置ToolStripMenuItem1.Enabled)
               Assert.NotNull(Forms.ClockFrm.激活ToolStripMenuItem.Image)
           End Sub)
    End Sub

    <Fact>
    Public Sub J07_close_hides_the_settings_window_and_the_tray_menu_shows_it()
        Start()
        Ui(Sub()
               ' closeBtn only hides the settings window; the tray icon stays, and the 设置 item
               ' shows the window again.
               Click(Forms.MainForm.closeBtn)
               Assert.False(Forms.MainForm.Visible)
               Assert.True(Forms.ClockFrm.NotifyIcon1.Visible)
               Forms.ClockFrm.设置ToolStripMenuItem1.PerformClick()
               Assert.True(Forms.MainForm.Visible)
           End Sub)
    End Sub

    <Fact>
    Public Sub J19_about_opens_with_its_product_panel_and_statement_toggle()
        Start()
        Ui(Sub()
               Forms.ClockFrm.关于ToolStripMenuItem.PerformClick()
               Assert.True(Forms.about.Visible)
               Forms.about.Button2.PerformClick()
               Assert.True(Forms.about.Panel1.Visible)
               Forms.about.ButtonOpen.PerformClick()
               Assert.True(Forms.about.txtBinfo.Visible)
               Assert.Equal("返回", Forms.about.ButtonOpen.Text)
               Assert.False(Forms.about.ButtonWeb.Enabled)
               ' closeBtn disposes the about window, so the reference is kept in window first to
               ' check IsDisposed afterwards.
               Dim window As about = Forms.about
               Click(window.closeBtn)
               Assert.True(window.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub J20_exit_asks_first_cancel_keeps_running_and_yes_ends_the_program()
        Start()
        ' LoopEnds is read before exiting, so that a later increase shows the UI loop has ended.
        Dim ends As Integer = LoopEnds
        ' clock is captured on the UI thread, so it can still be checked after the loop has ended.
        Dim clock As ClockFrm = Nothing
        Ui(Sub() clock = Forms.ClockFrm)
        ' The click is posted with UiAsync, so the test thread goes on while the exit question is
        ' open; the test then polls for the exitFrm and answers it in a separate Ui call.
        UiAsync(Sub() clock.退出ToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() OpenForm(Of exitFrm)() IsNot Nothing))
        Ui(Sub() OpenForm(Of exitFrm)().noBtn.PerformClick())
        ' After noBtn, the test waits until the tray menu is enabled again, then checks that the
        ' timer and the icon are still running.
        Assert.True(WaitFor(Function() clock.ContextMenuStrip1.Enabled))
        Ui(Sub() Assert.True(clock.Timer1.Enabled AndAlso clock.NotifyIcon1.Visible))

        UiAsync(Sub() clock.退出ToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() OpenForm(Of exitFrm)() IsNot Nothing))
        Ui(Sub() MouseClick(OpenForm(Of exitFrm)().yesBtn))
        ' Answering yes ends the UI loop; clock is then disposed and its tray icon is no longer
        ' visible.
        Assert.True(WaitFor(Function() LoopEnds > ends))
        Assert.True(clock.IsDisposed)
        Assert.False(clock.NotifyIcon1.Visible)
    End Sub
End Class
