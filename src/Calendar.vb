''' <summary>
''' 农历、节日、今日信息与名言。农历换算全部使用 ChineseLunisolarCalendar（1901-02-19 至 2101-01-28）。
''' </summary>
Public Module Calendar
    ''' <summary>
    ''' Every lunar conversion goes through this calendar, and its methods throw for dates outside
    ''' its supported range.
    ''' </summary>
    Private ReadOnly 农历 As New System.Globalization.ChineseLunisolarCalendar()
    Private Const 数字 As String = "一二三四五六七八九十"
    ''' <summary>
    ''' This array is indexed by lunar month minus 1, so months 11 and 12 use the names 冬 and 腊.
    ''' </summary>
    Private ReadOnly 月名 As String() = {"正", "二", "三", "四", "五", "六", "七", "八", "九", "十", "冬", "腊"}
    ''' <summary>
    ''' This string is indexed by earthly branch minus 1, in the same order as the branch string
    ''' used for the year name.
    ''' </summary>
    Private Const 生肖 As String = "鼠牛虎兔龙蛇马羊猴鸡狗猪"
    Private ReadOnly 名言 As New List(Of String)
    Private ReadOnly 随机 As New Random()

    ''' <summary>
    ''' 农历年、月（1-12，闰月与其前一月同号）、是否闰月、日。
    ''' </summary>
    Private Sub 取农历(d As Date, ByRef y As Integer, ByRef m As Integer, ByRef 闰 As Boolean, ByRef day As Integer)
        y = 农历.GetYear(d)
        m = 农历.GetMonth(d)
        day = 农历.GetDayOfMonth(d)
        ' GetLeapMonth 给出闰月的序号 L，即第 L-1 月重复；序号 L 及以后的月份都比月名多 1。
        Dim L As Integer = 农历.GetLeapMonth(y)
        闰 = (L > 0 AndAlso m = L)
        ' With a leap month at index 5, raw month 5 is the leap fourth month and becomes 4 with 闰
        ' set. Raw month 13 becomes 12.
        If L > 0 AndAlso m >= L Then m -= 1
    End Sub

    Private Function 日名(day As Integer) As String
        If day <= 10 Then Return "初" & 数字(day - 1)
        ' Days 11 to 19 take 十 plus the digit at day - 11, so day 15 gives 十五.
        If day < 20 Then Return "十" & 数字(day - 11)
        If day = 20 Then Return "二十"
        If day < 30 Then Return "廿" & 数字(day - 21)
        Return "三十"
    End Function

    ''' <summary>
    ''' 例如 2026-02-17 得 "丙午马年 正月初一"：只有一个空格，GetInfo 按它拆成两段。
    ''' </summary>
    Public Function 公历转农历日期(d As Date) As String
        Dim y, m, day As Integer, 闰 As Boolean
        取农历(d, y, m, 闰, day)
        Dim n As Integer = 农历.GetSexagenaryYear(d)
        ' Stems and branches are numbered from 1, hence the - 1. Sexagenary year 43 has stem 3 (丙)
        ' and branch 7 (午), and 生肖 at the same branch index gives 马.
        Dim gz As String = "甲乙丙丁戊己庚辛壬癸"(农历.GetCelestialStem(n) - 1) & "子丑寅卯辰巳午未申酉戌亥"(农历.GetTerrestrialBranch(n) - 1)
        Return gz & 生肖(农历.GetTerrestrialBranch(n) - 1) & "年 " & If(闰, "闰", "") & 月名(m - 1) & "月" & 日名(day)
    End Function

    Public Function 星期几(d As Date) As String
        ' DayOfWeek counts Sunday as 0, which is why the character list starts with 日.
        Return "星期" & "日一二三四五六"(d.DayOfWeek)
    End Function

    ''' <summary>
    ''' 当天的公历和农历节日，多个用空格隔开；没有则为 ""。闰月不算节日。
    ''' </summary>
    Public Function 中国节日(d As Date) As String
        Dim 节日 As New List(Of String)
        ' The key has no leading zeros, as in "3/8", so at most one solar festival matches.
        Select Case d.Month & "/" & d.Day
            Case "1/1" : 节日.Add("元旦")
            Case "2/14" : 节日.Add("情人节")
            Case "3/8" : 节日.Add("妇女节")
            Case "3/12" : 节日.Add("植树节")
            Case "4/1" : 节日.Add("愚人节")
            Case "5/1" : 节日.Add("劳动节")
            Case "5/4" : 节日.Add("青年节")
            Case "6/1" : 节日.Add("儿童节")
            Case "7/1" : 节日.Add("建党节")
            Case "8/1" : 节日.Add("建军节")
            Case "9/10" : 节日.Add("教师节")
            Case "10/1" : 节日.Add("国庆节")
            Case "12/25" : 节日.Add("圣诞节")
        End Select
        Dim y, m, day As Integer, 闰 As Boolean
        取农历(d, y, m, 闰, day)
        If Not 闰 Then
            Select Case m & "/" & day
                Case "1/1" : 节日.Add("春节")
                Case "1/15" : 节日.Add("元宵节")
                Case "5/5" : 节日.Add("端午节")
                Case "7/7" : 节日.Add("七夕节")
                Case "7/15" : 节日.Add("中元节")
                Case "8/15" : 节日.Add("中秋节")
                Case "9/9" : 节日.Add("重阳节")
                Case "12/8" : 节日.Add("腊八节")
            End Select
        End If
        ' 除夕是春节的前一天。
        Dim y2, m2, day2 As Integer, 闰2 As Boolean
        取农历(d.AddDays(1), y2, m2, 闰2, day2)
        ' Checking tomorrow's date, rather than today's day number, works whether the twelfth
        ' month has 29 or 30 days.
        If m2 = 1 AndAlso day2 = 1 AndAlso Not 闰2 Then 节日.Add("除夕")
        Return String.Join(" ", 节日)
    End Function

    ''' <summary>
    ''' 例如 "今天是今年的第 48 天，今年还剩 317 天"。
    ''' </summary>
    Public Function 今天描述(d As Date) As String
        Dim 全年 As Integer = If(Date.IsLeapYear(d.Year), 366, 365)
        Return "今天是今年的第 " & d.DayOfYear & " 天，今年还剩 " & (全年 - d.DayOfYear) & " 天"
    End Function

    ''' <summary>
    ''' 例如 "距离春节还有 20 天"；春节当天为 "今天是春节"。
    ''' </summary>
    Public Function 距离春节天数(d As Date) As String
        Dim y As Integer = 农历.GetYear(d)
        ' GetYear gives the lunar year, which before the new year is still the previous one, so y
        ' + 1 is always the next new year. For example, 2026-01-28 falls in lunar 2025 and gives
        ' 20 days to 2026-02-17.
        If 农历.ToDateTime(y, 1, 1, 0, 0, 0, 0) = d.Date Then Return "今天是春节"
        Dim 下个春节 As Date = 农历.ToDateTime(y + 1, 1, 1, 0, 0, 0, 0)
        Return "距离春节还有 " & (下个春节 - d.Date).Days & " 天"
    End Function

    ''' <summary>
    ''' 例如 "2天3小时15分钟"。Stopwatch 的计时在 Windows 和 Mono/Linux 上都从开机算起。
    ''' </summary>
    Public Function 电脑运行时间() As String
        Try
            ' Timestamp ticks divided by ticks per second give seconds. The parts shown drop the
            ' seconds, so 90 seconds shows as 0天0小时1分钟.
            Dim t As TimeSpan = TimeSpan.FromSeconds(System.Diagnostics.Stopwatch.GetTimestamp() / System.Diagnostics.Stopwatch.Frequency)
            Return t.Days & "天" & t.Hours & "小时" & t.Minutes & "分钟"
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' isLunar 为 True：把 d 的年、月、日当作农历（非闰月）换成公历，日超出该月则取该月最后一天。
    ''' 为 False：把公历 d 换成农历年、月、日组成的 Date；二月的 29、30 日记作 28 日，好让任何年份都能构成日期。
    ''' </summary>
    Public Function GetConvertDate(isLunar As Boolean, d As Date) As Date
        If isLunar Then
            Dim L As Integer = 农历.GetLeapMonth(d.Year)
            Dim idx As Integer = d.Month
            ' This reverses the leap shift of 取农历. With a leap month at index 5, lunar month 5 is
            ' looked up at index 6.
            If L > 0 AndAlso d.Month >= L Then idx += 1
            ' Math.Min clamps the day, so day 30 in a 29-day month becomes 29.
            Return 农历.ToDateTime(d.Year, idx, Math.Min(d.Day, 农历.GetDaysInMonth(d.Year, idx)), 0, 0, 0, 0)
        End If
        Dim y, m, day As Integer, 闰 As Boolean
        取农历(d, y, m, 闰, day)
        If m = 2 AndAlso day > 28 Then day = 28
        Return New Date(y, m, day)
    End Function

    ''' <summary>
    ''' 随机一条名言，形如 "正文━━出处"。
    ''' </summary>
    Public Function MingYan() As String
        If 名言.Count = 0 Then ADDlistStr()
        ' The list is filled on first use.
        Return 名言(随机.Next(名言.Count))
    End Function

    ''' <summary>
    ''' Clearing first lets the list be rebuilt without duplicates.
    ''' </summary>
    Public Sub ADDlistStr()
        名言.Clear()
        名言.AddRange({
            "学而不思则罔，思而不学则殆━━《论语》",
            "敏而好学，不耻下问━━《论语》",
            "工欲善其事，必先利其器━━《论语》",
            "知之者不如好之者，好之者不如乐之者━━《论语》",
            "千里之行，始于足下━━《老子》",
            "不积跬步，无以至千里；不积小流，无以成江海━━《荀子》",
            "锲而舍之，朽木不折；锲而不舍，金石可镂━━《荀子》",
            "天行健，君子以自强不息━━《周易》",
            "博学之，审问之，慎思之，明辨之，笃行之━━《礼记》",
            "业精于勤，荒于嬉；行成于思，毁于随━━韩愈《进学解》",
            "路漫漫其修远兮，吾将上下而求索━━屈原《离骚》",
            "少壮不努力，老大徒伤悲━━《长歌行》",
            "盛年不重来，一日难再晨。及时当勉励，岁月不待人━━陶渊明《杂诗》"})
    End Sub
End Module
