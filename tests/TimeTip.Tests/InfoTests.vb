Imports TimeTip

''' <summary>Today's information, its window menu, the birthday form, the network time and the update check.</summary>
Public Class InfoTests
    ''' <summary>
    ''' Clicks the clock's menu item and reads Forms.infoFrm in the same UI call, so the form
    ''' returned is the default instance that click showed. Once that window is closed and disposed,
    ''' My.Forms gives out a new instance, which is why each test opens the window again.
    ''' </summary>
    Private Function OpenInfo() As infoFrm
        Dim info As infoFrm = Nothing
        Ui(Sub()
               Forms.ClockFrm.ToolStripMenuItem13.PerformClick()
               info = Forms.infoFrm
           End Sub)
        Return info
    End Function

    <Fact>
    Public Sub J04_todays_info_shows_date_weekday_lunar_date_festival_and_days_to_spring_festival()
        ' The time source says 17 February 2026, a 春节. Refusing the sync leaves the machine clock
        ' as it is, so the date the window is expected to show is the network one.
        Start("NetTimeUrl=" & TimeServer(#2/17/2026 10:00:00 AM#))
        Answer("时间错误", DialogResult.No)
        Dim text As String = OpenInfo().Label1.Text
        Assert.Contains(#2/17/2026#.ToLongDateString & "   星期二", text)
        Assert.Contains("农历：丙午马年  正月初一", text)
        Assert.Contains("✿ 春节", text)
        ' 17 February is day 31 + 17 = 48 of the year.
        Assert.Contains("今天是今年的第 48 天", text)
        ' On the festival itself the countdown line names the day instead of giving a number of
        ' days.
        Assert.Contains("今天是春节", text)
    End Sub

    <Fact>
    Public Sub J05_info_menu_applies_a_colour_preset_and_saves_colours_and_position_for_the_next_start()
        Start()
        Dim info As infoFrm = OpenInfo()
        Ui(Sub()
               ' Preset 2 changes the back colour at once, before anything is saved.
               info.ToolStripComboBox1.SelectedIndex = 2
               Assert.Equal(Color.FromArgb(29, 32, 137).ToArgb(), info.BackColor.ToArgb())
               info.保存颜色ToolStripMenuItem.PerformClick()
               ' The place is set before ToolStripMenuItem3 is clicked, and the restart below
               ' expects to find it kept. Closing disposes the window, so the one reopened later
               ' is new and reads its settings.
               info.Location = New Point(40, 50)
               info.ToolStripMenuItem3.PerformClick()
               info.关闭ToolStripMenuItem.PerformClick()
               Assert.True(info.IsDisposed)
           End Sub)
        ' InfoColor holds VB RGB values (red + 256·green + 65536·blue), not ARGB: RGB(29, 32, 137)
        ' = 29 + 8192 + 8978432 = 8986653, with the back colour first.
        Assert.Equal(RGB(29, 32, 137) & "|" & RGB(245, 244, 250) & "|" & RGB(128, 128, 128), Ini("InfoColor"))
        ' Restart keeps config.ini, so the colour and place checked below can come only from what
        ' was saved.
        Restart()
        info = OpenInfo()
        Ui(Sub()
               Assert.Equal(Color.FromArgb(29, 32, 137).ToArgb(), info.BackColor.ToArgb())
               Assert.Equal(New Point(40, 50), info.Location)
           End Sub)
    End Sub

    ''' <summary>Saves a 公历 birthday through the info window's menu and its form, then closes the window.</summary>
    Private Sub SaveBirthday(ByVal name As String, ByVal birth As Date)
        Dim info As infoFrm = OpenInfo()
        Ui(Sub()
               ' The birthday form is shown without a modal loop: the click returns and the form
               ' is visible, so its controls can be set here. With 农历Radio left unchecked, the
               ' date is stored as 公历.
               info.ToolStripMenuItem2.PerformClick()
               Dim birthday As 生日计算 = Forms.生日计算
               Assert.True(birthday.Visible)
               birthday.NameBox.Text = name
               birthday.BirthPicker.Value = birth
               birthday.SaveBtn.PerformClick()
               ' SaveBtn closes the form after writing, and closing disposes a form shown this
               ' way.
               Assert.True(birthday.IsDisposed)
               info.关闭ToolStripMenuItem.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub J06_birthday_saved_through_its_form_gives_the_countdown_in_todays_info()
        Start()
        ' Thirty years before the day ten days ahead, so this year's birthday is ten days off and
        ' the countdown reads 10.
        SaveBirthday("小明", Date.Today.AddDays(10).AddYears(-30))
        ' The stored value decrypts, with the key and IV the form uses, to "公历|name|yyyy/M/d".
        Assert.StartsWith("公历|小明|", BSAPI.DecryptDes(Ini("birthday"), "KEY_HERE", "IV__HERE"))
        Assert.Contains("小明 的公历生日还剩 10 天", OpenInfo().Label1.Text)
    End Sub

    <Fact>
    Public Sub J06_a_29_February_birthday_shows_its_line_in_a_year_without_that_day()
        ' 2027 has no 29 February; only the presence of the line is checked, not its day count.
        Start("NetTimeUrl=" & TimeServer(#6/1/2027 10:00:00 AM#))
        Answer("时间错误", DialogResult.No)
        SaveBirthday("小红", #2/29/2000#)
        Assert.Contains("小红 的公历生日", OpenInfo().Label1.Text)
    End Sub

    <Fact>
    Public Sub Lunar_dates_name_leap_months_and_find_new_years_eve_at_the_end_of_a_short_last_month()
        ' 25 July 2025 opens the leap sixth month, and its name carries 闰.
        Assert.Equal("乙巳蛇年 闰六月初一", 公历转农历日期(#7/25/2025#))
        ' 16 February 2026 is the eve even though the twelfth month ends on its 29th.
        Assert.Equal("除夕", 中国节日(#2/16/2026#))
        Assert.Equal("距离春节还有 1 天", 距离春节天数(#2/16/2026#))
        ' 七夕 of a year whose leap month comes before it.
        Assert.Equal(#8/29/2025#, GetConvertDate(True, #7/7/2025#))
    End Sub

    <Fact>
    Public Sub J17_a_network_time_a_minute_off_at_start_asks_to_sync_and_the_refused_sync_is_told()
        ' The second source answers the first fetch only, so the fetch after the answer fails.
        For Each source As String In {TimeServer(Date.Now.AddMinutes(10)), TimeServer(Date.Now.AddMinutes(10), 1)}
            ' Each pass starts the program afresh on a source ten minutes ahead, and answering Yes
            ' asks for the sync.
            Start("NetTimeUrl=" & source)
            Dim ask As Form = Answer("时间错误", DialogResult.Yes)
            Dim told As Form = Nothing
            Assert.True(WaitFor(Function()
                                    ' The failure notice is a second open form of the same type as
                                    ' the question, found by leaving out the one already answered.
                                    told = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot ask AndAlso f.GetType() Is ask.GetType())
                                    Return told IsNot Nothing
                                End Function))
            Assert.Equal("时间同步失败!", told.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(told))
            ' The box belongs to a thread of the program, so its result is set through Invoke.
            ' Waiting until it is gone keeps it out of the next pass's search.
            told.Invoke(Sub() told.DialogResult = DialogResult.OK)
            Assert.True(WaitFor(Function() Not Application.OpenForms.Cast(Of Form).Contains(told)))
        Next
    End Sub

    <Fact>
    Public Sub J18_update_check_compares_the_page_version_with_the_file_version_and_is_silent_offline()
        Start()
        Dim clock As ClockFrm = Nothing
        Ui(Sub() clock = Forms.ClockFrm)
        Dim fileVersion As String = FileVersionInfo.GetVersionInfo(GetType(ClockFrm).Assembly.Location).FileVersion
        Assert.Equal("2.3.0.0", fileVersion)
        Assert.Equal(1, CallPrivate(clock, "CompareVersion", CallPrivate(clock, "GetNumbers", "时间提醒 V2.4.1版"), fileVersion))
        Assert.Equal(-1, CallPrivate(clock, "CompareVersion", "2.2", fileVersion))
        ' With no network reachable here, CheckVer returns 404.
        Assert.Equal(404, CallPrivate(clock, "CheckVer"))
    End Sub
End Class
