' Runs a tray clock that speaks the time on the hour and half hour, fires alarms and repeating
' interval reminders, and shows a date and lunar-calendar popup. ClockFrm_Load reads config.ini
' into shared settings, starts background threads for a version check and a network time check,
' shows MainForm and starts Timer1. The form hides itself once shown and cancels every close, so
' it lives as the host of the tray icon, context menu and timer. Each Timer1 tick compares the
' clock with the chime table, the alarm list and the next interval time, and hands playback to
' background threads through BoBaoZhengBan, isYuYin and isYinXiao. Every alert first sets isStop
' and stops audio, so a running sound-effect loop ends before the new alert starts, and EXITAPP
' removes the close-cancelling handler before it exits.
Imports System.ComponentModel
Imports System.IO
Imports System.Media
Imports System.Threading
Imports microsoft.VisualBasic

Public Class ClockFrm
    Dim cursorX As Integer '鼠标点击的时候横坐标记录，用于处理信息栏弹出位置
#Region "字体"
    Public Sub Setfont()
        Dim currentPath As String = Application.StartupPath
        Try
            Dim ft13 = New Font("黑体", 13, FontStyle.Regular, GraphicsUnit.Point)
            Dim ft11 = New Font("黑体", 11, FontStyle.Regular, GraphicsUnit.Point)
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "报整半点"
    ''' <summary>
    ''' Each chime runs on its own background thread, so Tick returns at once while the two clips
    ''' play one after the other, and exiting the application does not wait for it.
    ''' </summary>
    Private Sub BoBaoZhengBan()
        Dim 报整半点任务线程 = New Thread(AddressOf ZhengAndBan) With {
            .IsBackground = True,
            .Priority = ThreadPriority.Normal
        }
        报整半点任务线程.Start()
    End Sub
    ''' <summary>
    ''' Plays a part-of-day clip and then the time clip from the 报时人 folder. The hour is spoken on a
    ''' 12-hour face: 13 to 23 become 1 to 11, and 0 to 12 keep their value, so 15:30 plays
    ''' "3点30分.wav".
    ''' </summary>
    Public Sub ZhengAndBan()
        Dim msg As String = ""
        Dim 分钟 As Integer = Date.Now.Minute
        Dim 小时 As Integer
        Dim 整点 As Double = Date.Now.Hour
        If 整点 > 12 Then
            小时 = CInt(整点 - 12)
        Else
            小时 = CInt(整点)
        End If

        整点 = Date.Now.Hour + If(Date.Now.Minute = 30, 5, 0) / 10
        If 整点 >= 23 Then
            msg = 报时人 & "\现在是午夜.wav"
        ElseIf 整点 >= 0 AndAlso 整点 < 早上开始 - 0.1 Then
            msg = 报时人 & "\现在是凌晨.wav"
        ElseIf 整点 >= 早上开始 AndAlso 整点 < 早上结束 Then
            msg = 报时人 & "\现在是早上.wav"
        ElseIf 整点 >= 早上结束 AndAlso 整点 < 11 Then
            msg = 报时人 & "\现在是上午.wav"
        ElseIf 整点 >= 11 AndAlso 整点 < 14 Then
            msg = 报时人 & "\现在是中午.wav"
        ElseIf 整点 >= 14 AndAlso 整点 < 傍晚开始 Then
            msg = 报时人 & "\现在是下午.wav"
        ElseIf 整点 >= 傍晚开始 AndAlso 整点 < 傍晚结束 - 0.1 Then
            msg = 报时人 & "\现在是傍晚.wav"
        ElseIf 整点 >= 傍晚结束 AndAlso 整点 < 23 Then
            msg = 报时人 & "\现在是晚上.wav"
        End If
        ' Any 整点 that no branch matches plays the afternoon clip, so a part-of-day clip always
        ' comes before the time.
        If msg = "" Then
            msg = 报时人 & "\现在是下午.wav"
        End If
        Play_Music(msg, AudioPlayMode.WaitToComplete)
        ' Only minutes 0 and 30 name a time clip; at any other minute only the part-of-day clip
        ' plays.
        If 分钟 = 0 Then
            Play_Music(报时人 & "\" & 小时 & "点整.wav", AudioPlayMode.WaitToComplete)
        ElseIf 分钟 = 30 Then
            Play_Music(报时人 & "\" & 小时 & "点" & 分钟 & "分.wav", AudioPlayMode.WaitToComplete)
        End If
    End Sub
#End Region
#Region "提示信息"
    ''' <summary>
    ''' Builds the multi-line text of the info popup. isNet tells the caller whether the date came
    ''' from the network; "0" from GetNetDateTime means the fetch failed, and the local clock is
    ''' used instead.
    ''' </summary>
    Private Function GetInfo(ByRef isNet As Boolean) As String
        Dim builder As New System.Text.StringBuilder()
        Dim todayDate As Date
        Dim netTimeStr As String = GetNetDateTime()
        If netTimeStr <> "0" Then
            todayDate = CDate(netTimeStr)
            isNet = True
        Else
            todayDate = Date.Now
            isNet = False
        End If
        ' The lunar date string is split on spaces, and its first two parts share one line.
        Dim n As String() = 公历转农历日期(todayDate).Split(" ")
        builder.AppendLine("◉ " & todayDate.ToLongDateString & "   " & 星期几(todayDate))
        builder.AppendLine("◉ 农历：" & n(0) & "  " & n(1))
        Dim dstr As String = GetBirth(todayDate)
        ' GetBirth returns Nothing when no birthday is set or it cannot be decrypted, so both
        ' Nothing and empty are skipped. Trailing line breaks are trimmed so that AppendLine adds
        ' exactly one.
        If dstr IsNot Nothing AndAlso dstr.Length > 0 Then
            builder.AppendLine(dstr.TrimEnd(vbLf).TrimEnd(vbCr))
        End If
        Dim festivalStr = 中国节日(todayDate)
        If festivalStr <> "" Then
            builder.AppendLine("✿ " & festivalStr)
        End If
        builder.AppendLine("✿ " & 今天描述(todayDate))
        builder.AppendLine("✿ " & 距离春节天数(todayDate))
        If 电脑运行时间() <> "" Then
            builder.AppendLine("✪ Windows已运行：" & 电脑运行时间())
        End If
        Return builder.ToString
    End Function
#End Region
#Region "时间同步"
    ''' <summary>
    ''' Runs on a background thread started by Load. A sync is offered only when network time was
    ''' fetched and differs from the local clock by one whole minute or more, in either direction.
    ''' </summary>
    Private Sub CheckTime()
        Dim netTimeStr As String = GetNetDateTime()
        Dim netTime As Date
        If netTimeStr <> "0" Then
            netTime = CDate(netTimeStr)
            If Math.Abs(DateDiff(DateInterval.Minute, netTime, Now)) >= 1 Then
                If DialogResult.Yes = MessageBox.Show("系统时间与北京时间不一致，是否同步北京时间？", "时间错误", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification) Then
                    ' The time is fetched again after the user answers, so the sync does not use a
                    ' value that went stale while the dialog was open. A failed fetch ("0") is a
                    ' failed sync.
                    netTimeStr = GetNetDateTime()
                    Dim bl As Boolean = netTimeStr <> "0" AndAlso SyncTime(CDate(netTimeStr))
                    If bl Then
                        MsgBox("时间同步成功!", MsgBoxStyle.Information + MsgBoxStyle.SystemModal, "")
                    Else
                        MsgBox("时间同步失败!", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "")
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "检查更新"
    Dim LocalVersion As String
    Dim WebVer As String
    ''' <summary>
    ''' Runs on a background thread started by Load. CheckVer returns 1 when the online version is
    ''' newer, 0 or -1 otherwise, and 404 on failure; only 1 leads to a message.
    ''' </summary>
    Private Sub checkVersion()
        Dim doUpdate As Integer = 100
        doUpdate = CheckVer()
        While doUpdate = 100
            Application.DoEvents()
        End While
        If doUpdate = 1 Then
            MsgBox("时间提醒" & VbCrLf & "当前版本：" & LocalVersion & VbCrLf & "有新版本：" & WebVer & "      可供升级,欢迎使用！" & VbCrLf & VbCrLf & "请到华军软件园或者联想应用商店下载新版本吧!", MsgBoxStyle.Information + MsgBoxStyle.SystemModal, "有新版本")
        End If
    End Sub
    ''' <summary>
    ''' The version is read from a download page: the text after the "cname" heading tag, cut at
    ''' "&lt;/h1&gt;" within the next 80 characters. Any exception returns 404, such as a failed
    ''' download or text that Version cannot parse. A page without the heading also returns 404.
    ''' </summary>
    Private Function CheckVer() As Integer
        Dim code As Integer
        Try
            Dim html As String = GetWebPageSource("https://www.onlinedown.net/soft/10122812.htm")
            Dim idx As Integer = html.IndexOf("<h1 class=""cname"">")
            If idx = -1 Then
                code = 404
                Return code
            End If
            Dim part2 As String = Mid(html, idx + (Len("<h1 class="" cname"">")) + 1, 80)
            Dim index As Integer = part2.IndexOf("</h1>")
            Dim part3 As String = Mid(part2, 1, index)
            ' The version is taken as the text after the last "&nbsp;".
            Dim part4 As String = Mid(part3, part3.LastIndexOf("&nbsp;") + (Len("&nbsp;")) + 1)
            ' GetNumbers keeps digits and punctuation, so "V2.3.1" becomes "2.3.1" for the Version
            ' parser.
            WebVer = GetNumbers(part4)
            ' The local version comes from the file version resource of the running executable.
            Dim myFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
            LocalVersion = myFileVersionInfo.FileVersion
            code = CompareVersion(WebVer, LocalVersion)
        Catch
            code = 404
        End Try
        Return code
    End Function
    ''' <summary>
    ''' Maps Version.CompareTo to -1, 0 or 1. Components are compared in order, so 2.10 is newer
    ''' than 2.9. A missing component counts as lower, so 2.3 compares below 2.3.0.0. Text that
    ''' cannot be parsed throws, and CheckVer turns that into 404.
    ''' </summary>
    Private Function CompareVersion(ByVal findVer As String, ByVal localVer As String) As Integer
        Dim finded As New Version(findVer)
        Dim current As New Version(localVer)
        Dim result As Integer = finded.CompareTo(current)
        If result < 0 Then
            Return -1 '本机版本高于搜索到的版本
        ElseIf result > 0 Then
            Return 1 '搜索到的版本高于本机版本
        Else
            Return 0 '版本一致
        End If
    End Function
    ''' <summary>
    ''' 获取字符串中所有数字字符
    ''' </summary>
    ''' <param name="strp"></param>
    ''' <returns></returns>
    Private Function GetNumbers(ByVal strp As String) As String
        Dim str As String = String.Empty
        If strp Is Nothing OrElse strp.Trim = "" Then
            str = ""
        End If
        ' The dot is punctuation, so version separators are kept along with the digits.
        For Each c As Char In strp
            If Char.IsNumber(c) OrElse Char.IsPunctuation(c) Then
                str += c.ToString
            End If
        Next
        Return str
    End Function
#End Region
#Region "提醒逻辑"
    ''' <summary>
    ''' Each config.ini section is read in its own Try. A bad or short section leaves the defaults
    ''' set above, plus any fields read before the failure, and does not stop the rest of start-up.
    ''' </summary>
    Private Sub ClockFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        早上时间 = 6 : 早上开始 = 6 : 早上结束 = 9
        傍晚开始 = 18 : 傍晚结束 = 19
        '参数区 开始
        Try
            ' AMEVE holds "morning start|dusk start|dusk end" as decimal hours. Values outside
            ' 6–7.5, 16–20 and 17–22 keep the defaults. The dusk end must also be later than the
            ' dusk start, so "6.5|18|17" keeps 19 as the end.
            Dim ameveStr As String = ReadStrFromINI("Data", "AMEVE", "config.ini")
            Dim ameveArr As String() = ameveStr.Split("|")
            If IsNumeric(ameveArr(0)) Then
                If CDbl(ameveArr(0)) >= 6 AndAlso CDbl(ameveArr(0)) <= 7.5R Then
                    早上开始 = CDbl(ameveArr(0))
                End If
            End If
            If IsNumeric(ameveArr(1)) Then
                If CDbl(ameveArr(1)) >= 16 AndAlso CDbl(ameveArr(1)) <= 20 Then
                    傍晚开始 = CDbl(ameveArr(1))
                End If
            Else
                傍晚开始 = 18
            End If
            ' A non-numeric dusk end is set to one hour after the dusk start.
            If IsNumeric(ameveArr(2)) Then
                If CDbl(ameveArr(2)) >= 17 AndAlso CDbl(ameveArr(2)) <= 22 AndAlso CDbl(ameveArr(2)) > CDbl(ameveArr(1)) Then
                    傍晚结束 = CDbl(ameveArr(2))
                End If
            Else
                傍晚结束 = 傍晚开始 + 1
            End If
        Catch ex As Exception
        End Try
        Dim r As Integer, g As Integer, b As Integer, colorArry As String(),
            infoC As String, ini As String, TempVar As Integer
        Try
            ' Popup holds "background|text colour|seconds|font size|layout". Colours are numbers
            ' that GetR, GetG and GetB split into RGB, and a background of 0 is replaced by a
            ' fixed default.
            Dim conILP As String = ReadStrFromINI("Data", "Popup", "config.ini")
            Dim ilParr As String() = conILP.Split("|")
            TempVar = ilParr(0) : If TempVar = 0 Then TempVar = 4911249
            r = GetR(TempVar.ToString)
            g = GetG(TempVar.ToString)
            b = GetB(TempVar.ToString)
            XXBackClr = Color.FromArgb(r, g, b)
            TempVar = ilParr(1)
            r = GetR(TempVar.ToString)
            g = GetG(TempVar.ToString)
            b = GetB(TempVar.ToString)
            XXFontClr = Color.FromArgb(r, g, b)
            ' The display time is read as "N秒" and stored in milliseconds: "20秒" gives 20000, and
            ' anything below 5000 or above 35000 becomes 10000.
            Dim XXTimeTemp = CInt(ilParr(2).Replace("秒", "")) * 1000
            If XXTimeTemp < 5000 OrElse XXTimeTemp > 35000 Then XXTimeTemp = 10000
            DelayTime = XXTimeTemp
            ftsize = CSng(ilParr(3).Replace("号", "")) : ftstyle = New Font("微软雅黑", ftsize, FontStyle.Regular,
                                                                        GraphicsUnit.Point)
            ' Only layout values 0, 1 and 2 are kept; any other value becomes 0.
            JGWenzhi = CInt(ilParr(4)) : If JGWenzhi < 0 OrElse JGWenzhi > 2 Then JGWenzhi = 0
        Catch ex As Exception
        End Try
        ' InfoColor holds the info popup's three colours. If any of them is missing or invalid,
        ' all three fall back to fixed defaults together.
        infoC = ReadStrFromINI("Data", "InfoColor", "config.ini")
        Try
            colorArry = infoC.Split("|")
            infoBackC = Color.FromArgb(GetR(colorArry(0)), GetG(colorArry(0)), GetB(colorArry(0)))
            '窗体底色
            infofontC = Color.FromArgb(GetR(colorArry(1)), GetG(colorArry(1)), GetB(colorArry(1)))
            '底色文字
            infoFourLineC = Color.FromArgb(GetR(colorArry(2)), GetG(colorArry(2)), GetB(colorArry(2)))
            '四周线框
        Catch ex As Exception
            infoBackC = Color.FromArgb(GetR("3874305"), GetG("3874305"), GetB("3874305"))
            '窗体底色
            infofontC = Color.FromArgb(GetR("16574474"), GetG("16574474"), GetB("16574474"))
            '底色文字
            infoFourLineC = Color.Gray '四周线框
        End Try
        Try
            '语音
            ini = ReadStrFromINI("Data", "Voice", "config.ini")
            Dim iniP As String() = ini.Split("|")
            报时人 = "Sounds\" & iniP(0)
            yuyinName = iniP(1)
            '音效
            yxName = iniP(2)
            Dim yxNumTemp As String = iniP(3).Trim
            If yxNumTemp <> "手动停止" Then
                yxNumTemp = yxNumTemp.Replace("播放", "").Replace("次", "")
                If IsNumeric(yxNumTemp) Then
                    If Int(yxNumTemp) >= 1 AndAlso Int(yxNumTemp) <= 10 Then
                        yxNum = Int(yxNumTemp)
                    Else
                        yxNum = 3
                    End If
                Else
                    yxNum = 3
                End If
            Else
                yxNum = 1000
            End If
        Catch ex As Exception
            ' Any failure in this section resets all voice settings to their defaults in one step.
            YuYin = True : YinXiao = False : yuyinName = "时间到了.wav" : 报时人 = "Sounds\亲和温柔~艾夏" : yxNum = 3
        End Try
        Dim bgi As String
        bgi = ReadStrFromINI("Data", "Backgroundimage", "config.ini")
        ' The image path is taken relative to the startup folder. curImgDir follows the image's
        ' folder when the image loads, and is the "image" folder otherwise.
        Dim imgPath As String = IO.Path.Combine(Application.StartupPath, bgi)
        If Bool_FileExist(imgPath) Then
            Try
                backpicture = SafeImageFromFile(imgPath)
                curImgDir = IO.Path.GetDirectoryName(imgPath)
            Catch ex As Exception
                curImgDir = Application.StartupPath & "\image"
            End Try
        Else
            curImgDir = Application.StartupPath & "\image"
        End If
        Dim zbBand As String, pArr As String()
        ' Chime holds three case-insensitive "true" flags: on the hour, on the half hour, and the
        ' chime master switch that Tick checks first. Only True is ever assigned here.
        zbBand = ReadStrFromINI("Data", "Chime", "config.ini")
        Try
            pArr = zbBand.ToLower.Split("|")
            If pArr(0) = "true" Then zhengdian = True
            If pArr(1) = "true" Then bandian = True
            If pArr(2) = "true" Then ZBrunning = True
        Catch ex As Exception
        End Try
        '参数区 结束
        ContextMenuStrip1.RenderMode = ToolStripRenderMode.Professional
        ContextMenuStrip1.Renderer = New Render
        ' The item is picked by index, so reordering the menu changes which dropdown loses its
        ' shadow.
        CType(ContextMenuStrip1.Items(2), ToolStripMenuItem).DropDown.DropShadowEnabled = False
        ' The tick image doubles as the menu state: the 开机运行 click handler reads Image Is Nothing
        ' to decide whether to turn start-up on or off.
        If 开机启动状态("TimeTip") Then
            开机运行ToolStripMenuItem5.Image = My.Resources.Resource.对钩 '设置菜单状态
        Else
            开机运行ToolStripMenuItem5.Image = Nothing '设置菜单状态
        End If
        公历转农历日期(Date.Now).Split(" ")
        ADDlistStr()
        ' The version check and time check run on background threads, so the form loads without
        ' waiting for the network.
        Dim checkVersionTask As New Thread(AddressOf checkVersion) With {
                .IsBackground = True,
                .Priority = ThreadPriority.Normal
                }
        checkVersionTask.Start()
        Dim 检查时间 = New Thread(AddressOf CheckTime) With {
           .IsBackground = True,
            .Priority = ThreadPriority.Normal
        }
        检查时间.Start()
        MainForm.Show()
        NotifyIcon1.Visible = True
        ' The checks in Tick match on second 0 exactly, so they rely on a tick in every second;
        ' Tick sets each next tick just after a whole second, so the ticks do not drift past one.
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Worked example: a tick at 12:00:05.300 sets 710 ms, so the next tick lands near
        ' 12:00:06.010.
        Timer1.Interval = 1010 - Date.Now.Millisecond
        If ZBrunning Then
            If zhengdian Then
                ' timeList holds two slots per hour: index hour*2 for :00 and hour*2+1 for :30, so
                ' 14:30 checks index 29.
                If Date.Now.Minute = 0 AndAlso Date.Now.Second = 0 AndAlso timeList(Date.Now.Hour * 2) Then
                    ' Each alert stops the timer, sets isStop and stops audio, so a running effect
                    ' loop ends before the new alert starts. Re-enabling the timer restarts its
                    ' interval.
                    Timer1.Enabled = False
                    isStop = True
                    My.Computer.Audio.Stop()
                    BoBaoZhengBan()
                    Timer1.Enabled = True
                End If
            End If
            If bandian Then
                If Date.Now.Minute = 30 AndAlso Date.Now.Second = 0 AndAlso timeList(Date.Now.Hour * 2 + 1) Then
                    Timer1.Enabled = False
                    isStop = True
                    My.Computer.Audio.Stop()
                    BoBaoZhengBan()
                    Timer1.Enabled = True
                End If
            End If
        End If
        If DingS Then
            For i As Integer = 0 To SetTime.Count - 1 Step 1
                ' An alarm fires when today's date joined with SetTime(i) equals the current time
                ' to the second. It is compared only in the tick that falls within that second.
                If DateTime.Compare(CDate(Date.Now.ToShortDateString & " " & SetTime(i)), CDate(Date.Now.ToString("yyyy/MM/dd HH:mm:ss"))) = 0 Then
                    Timer1.Enabled = False
                    isStop = True
                    My.Computer.Audio.Stop()
                    ' Choice selects the alert type: 1 voice, 2 effect, 3 popup, 4 popup and
                    ' voice, 5 popup and effect. Any other value alerts nothing but is still
                    ' counted.
                    If Choice(i) = 1 Then
                        isYuYin() '语音提醒
                    ElseIf Choice(i) = 2 Then
                        isYinXiao() '音效提醒
                    ElseIf Choice(i) = 3 Then
                        timeFrm.Show() : ShowWindow(timeFrm.Handle, 4) : SetTopMostWindow(timeFrm.Handle, True)  '信息提醒
                    ElseIf Choice(i) = 4 Then
                        timeFrm.Show() : ShowWindow(timeFrm.Handle, 4) : SetTopMostWindow(timeFrm.Handle, True)  '信息和语音
                        isYuYin() '语音提醒
                    ElseIf Choice(i) = 5 Then
                        timeFrm.Show() : ShowWindow(timeFrm.Handle, 4) : SetTopMostWindow(timeFrm.Handle, True)  '信息和音效
                        isYinXiao() '音效提醒
                    End If
                    ' countDS counts fired alarms. When it reaches existUsable, alarms switch off,
                    ' MainForm's start-button handler is called, and the loop stops.
                    countDS += 1
                    If countDS = existUsable Then
                        DingS = False
                        MainForm.dsStartBtn_Click(Nothing, Nothing)
                        Timer1.Enabled = True
                        Exit For
                    Else
                        Timer1.Enabled = True
                    End If
                End If
            Next
        End If

        If JianGeTiXing Then
            ' A negative number of seconds to theTime means it has passed. The next time is set
            ' from now before the alert plays, so ITT = 30 at 10:00:01 gives 10:30:01.
            If DateDiff(DateInterval.Second, Date.Now, theTime) < 0 Then
                Timer1.Enabled = False
                isStop = True
                My.Computer.Audio.Stop()
                theTime = Date.Now.AddMinutes(ITT)
                If JGXuanZhe = 1 Then
                    isYuYin() '语音提醒
                ElseIf JGXuanZhe = 2 Then
                    isYinXiao() '音效提醒
                End If
                If jgMsgtip Then '信息提醒
                    timeFrm.Show()
                    ShowWindow(timeFrm.Handle, 4)
                    SetTopMostWindow(timeFrm.Handle, True)
                End If
                Timer1.Enabled = True
            End If '提醒时刻
        End If
    End Sub
#End Region
#Region "进行语音和音效提醒"
    ''' <summary>
    ''' The voice clip plays on a background thread, so Tick is not blocked while WaitToComplete
    ''' plays.
    ''' </summary>
    Private Sub isYuYin() '语音提醒
        Dim musicTask = New Thread(AddressOf personSound) With {.IsBackground = True, .Priority = ThreadPriority.Normal}
        musicTask.Start()
    End Sub
    Private Sub isYinXiao() '音效提醒
        ' An endless repeat needs the stop window, because only isStop ends the repeating.
        If yxNum = 1000 Then stopSound.Show() '关闭
        Dim yinxiaoTask = New Thread(AddressOf PlayYinXiao) With {.IsBackground = True, .Priority = ThreadPriority.Normal}
        yinxiaoTask.Start()
    End Sub
    Public Sub personSound()
        Play_Music(报时人 & "\" & yuyinName, AudioPlayMode.WaitToComplete)
    End Sub
    Private yinxiaoRun As Integer
    ''' <summary>
    ''' Each repetition is followed by a 500 ms pause. A finite count N plays at most N times, and
    ''' fewer if it is stopped.
    ''' </summary>
    Private Sub PlayYinXiao()
        ' The flag is reset at start. Any later alert sets it to True, and a later effect starts a
        ' new run before it resets the flag; either ends this loop.
        Dim run As Integer = Interlocked.Increment(yinxiaoRun)
        isStop = False
        If yxNum = 1000 Then
            Do Until isStop OrElse run <> yinxiaoRun
                Play_Music("Sounds\音效\" & yxName, AudioPlayMode.WaitToComplete)
                Thread.Sleep(500)
            Loop
        Else
            Dim i As Integer
            For i = 1 To yxNum Step 1
                If isStop OrElse run <> yinxiaoRun Then Exit For
                Play_Music("Sounds\音效\" & yxName, AudioPlayMode.WaitToComplete)
                Thread.Sleep(500)
            Next
        End If
    End Sub
#End Region
#Region "主程序退出"
    ''' <summary>
    ''' The menu is disabled while the modal exit dialog is open, so a second dialog cannot be
    ''' opened from the tray.
    ''' </summary>
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        ContextMenuStrip1.Enabled = False
        Dim exit1 = New exitFrm
        exit1.ShowDialog()
        ContextMenuStrip1.Enabled = True
    End Sub
    ''' <summary>
    ''' Shuts down in order: close MainForm, stop the timer so no alert fires during shutdown,
    ''' remove the tray icon, close timeFrm, then let DoEvents process pending messages before
    ''' exiting.
    ''' </summary>
    Public Sub EXITAPP()
        MainForm.Close()
        Timer1.Enabled = False
        NotifyIcon1.Visible = False
        timeFrm.Close()
        Application.DoEvents()
        ' Mono's Application.Exit also raises Closing, which ClockFrm_Closing would cancel.
        RemoveHandler MyBase.Closing, AddressOf ClockFrm_Closing
        Application.Exit()
    End Sub
    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        about.Show()
    End Sub

    ''' <summary>
    ''' Image Is Nothing means start-up is off, so this click turns it on. allowed开机 reports whether
    ''' registering start-up succeeded.
    ''' </summary>
    Private Sub 开机运行ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 开机运行ToolStripMenuItem5.Click
        If 开机运行ToolStripMenuItem5.Image Is Nothing Then
            开机启动("TimeTip", Application.ExecutablePath, True)
            If allowed开机 Then
                开机运行ToolStripMenuItem5.Image = My.Resources.Resource.对钩 '设置菜单状态
            Else
                开机运行ToolStripMenuItem5.Enabled = False
                MsgBox("开机启动设置失败！" + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "若有安全软件阻止请允许执行或者先退出安全软件再次执行即可！", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal + MsgBoxStyle.MsgBoxSetForeground, "异常")
                开机运行ToolStripMenuItem5.Enabled = True
            End If
        Else
            开机启动("TimeTip", "", False)
            开机运行ToolStripMenuItem5.Image = Nothing '设置菜单状态
        End If
    End Sub

    ''' <summary>
    ''' The info popup opens only when no form of that name is already open.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        If Application.OpenForms("infoFrm") Is Nothing Then
            Dim info As String = ""
            Dim netStatus As Boolean
            info = GetInfo(netStatus)
            If info <> "" Then
                infoFrm.Label1.Text = info
                With infoFrm
                    .BackColor = infoBackC
                    .Label1.ForeColor = infofontC
                    ' The popup is sized to the label plus an equal margin on the far side: a
                    ' label 200 wide at Left 12 gives a width of 224.
                    .Width = .Label1.Width + .Label1.Left * 2
                    .Height = .Label1.Height + .Label1.Top * 2
                    .mH = .Height
                End With
                ' Without network time, a tooltip asks the user to check the clock, and the
                ' network marker is hidden.
                If Not netStatus Then
                    With infoFrm
                        .ToolTip1.SetToolTip(.Label1, "请确定系统时间准确")
                        .NetpBOX.Visible = False
                    End With
                End If
                窗体位置(infoFrm, 10, 方向.右下)
                ' The form is centred on the X of the tray click, then kept on the screen.
                infoFrm.Left = cursorX - infoFrm.Width \ 2
                ' Example: on a 1920-wide screen, a 300-wide form and a click at 1850 give a Left
                ' of 1700. Its right edge at 2000 is off-screen, so Left becomes 1610.
                If infoFrm.Left < 0 Then infoFrm.Left = 10
                If infoFrm.Left + infoFrm.Width > Screen.PrimaryScreen.Bounds.Width Then infoFrm.Left = Screen.PrimaryScreen.Bounds.Width - infoFrm.Width - 10
                If infoFrm.Top < 0 Then infoFrm.Top = 10
                If infoFrm.Top + infoFrm.Height > Screen.PrimaryScreen.Bounds.Height Then infoFrm.Top = Screen.PrimaryScreen.Bounds.Height - infoFrm.Height - 10
                infoFrm.MinimumSize = infoFrm.MaximumSize
                infoFrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads an encrypted birthday stored as "公历|name|date" or "农历|name|date". It returns Nothing
    ''' when the entry is empty, cannot be decrypted, or does not split into exactly three fields.
    ''' </summary>
    Private Function GetBirth(ByVal todayDate As Date) As String
        Dim r As String = ReadStrFromINI("Data", "birthday", "config.ini")
        If r.Length > 0 Then
            Dim settStr As String
            Try
                settStr = DecryptDes(r, "KEY_HERE", "IV__HERE")
            Catch
                Exit Function
            End Try

            If settStr.Contains("历") AndAlso settStr.Contains("|") Then
                Dim box() As String = settStr.Split("|")
                If box.Count = 3 Then
                    Dim xinxi As String
                    If box(0).Equals("公历") Then
                        ' Solar birthday: the stored month and day are placed in the current year.
                        xinxi = 生日提示(DateSerial(todayDate.Year, CDate(box(2)).Month, CDate(box(2)).Day), box(1), box(0))
                    Else
                        ' Lunar birthday: the stored month and day with the current year are
                        ' passed through GetConvertDate(True, ...), and that date is used.
                        Dim gl As Date = GetConvertDate(True, CDate(CStr(todayDate.Year) & "/" & CDate(box(2)).Month & "/" & CDate(box(2)).Day))
                        xinxi = 生日提示(gl, box(1), box(0))
                    End If
                    If xinxi.Contains("还剩") Then
                        Return xinxi
                    Else
                        ' If this year's birthday has passed, it is recomputed for next year. "今"
                        ' is replaced with "明" so the text reads "距明年", because a lunar birthday
                        ' always gets "今年" from 生日提示.
                        If xinxi.Contains("已过去") Then
                            Dim amount = xinxi.Substring(xinxi.IndexOf("已过去")).Replace("已过去 ", "").Replace(" 天", "")
                            If xinxi.Contains("已过去") Then

                                Dim gl As Date
                                If box(0) = "农历" Then
                                    gl = GetConvertDate(True, CDate(CStr(todayDate.Year + 1) & "/" & CDate(box(2)).Month & "/" & CDate(box(2)).Day))
                                Else
                                    gl = DateSerial(todayDate.Year + 1, CDate(box(2)).Month, CDate(box(2)).Day)
                                End If
                                Dim newinfo = 生日提示(gl, box(1), box(0))
                                Return newinfo.Replace("今", "明")
                            End If
                        Else
                            Return xinxi
                        End If
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Counts days from today to the date, comparing dates only: 0 means today, 1 tomorrow, 2 or
    ''' more a remaining count, and negative a passed count. For example, today Mar 1 and a date of
    ''' Mar 5 give "还剩 4 天". For solar dates the year decides 今年 or 明年.
    ''' </summary>
    Private Function 生日提示(今年公历 As Date, yname As String, GLNL As String) As String
        Dim Idayspan As Long = DateDiff("d", Date.Now.ToShortDateString, 今年公历.ToShortDateString)
        If Idayspan = 0 Then
            Return ("★ 今天是 " & yname & " 的" & GLNL & "生日")
        ElseIf Idayspan = 1 Then
            Return ("★ 明天是 " & yname & " 的" & GLNL & "生日")
        ElseIf Idayspan >= 2 Then
            Dim whichYear As String
            If GLNL = "公历" Then
                If 今年公历.Year = Now.Year Then
                    whichYear = "今年"
                Else
                    whichYear = "明年"
                End If
            Else
                whichYear = "今年"
            End If
            Return ("★ 距" & whichYear & " " & yname & " 的" & GLNL & "生日还剩 " & Math.Abs(Idayspan) & " 天")
        ElseIf Idayspan < 0 Then
            Return ("★ 距今年 " & yname & " 的" & GLNL & "生日已过去 " & Math.Abs(Idayspan) & " 天")
        End If
        Return ""
    End Function
#End Region
#Region "主动开窗口"

    ''' <summary>
    ''' Every close request is cancelled, so the form stays alive as the host of the tray icon, menu
    ''' and timer. EXITAPP removes this handler first.
    ''' </summary>
    Private Sub ClockFrm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = True
    End Sub

    Private Sub 设置ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 设置ToolStripMenuItem1.Click
        MainForm.Show()
        MainForm.Activate()
    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        ' The X position of the press is saved so the info popup can be centred on it.
        cursorX = Cursor.Position.X
    End Sub

    Private Sub 激活ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 激活ToolStripMenuItem.Click
        ' The dot image on 激活 and 暂停 marks the current state, so clicking the state that is
        ' already active does nothing.
        If 激活ToolStripMenuItem.Image Is Nothing Then
            暂停ToolStripMenuItem.Image = Nothing
            激活ToolStripMenuItem.Image = My.Resources.Resource.PhDotOutlineFill
            NotifyIcon1.Icon = My.Resources.Resource._32x32
            设置ToolStripMenuItem1.Enabled = True
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub 暂停ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 暂停ToolStripMenuItem.Click
        If 暂停ToolStripMenuItem.Image Is Nothing Then
            激活ToolStripMenuItem.Image = Nothing
            暂停ToolStripMenuItem.Image = My.Resources.Resource.PhDotOutlineFill
            ' Pausing switches the icon, disables settings, and stops the timer so no chime, alarm
            ' or interval reminder fires. It also hides MainForm. Resuming re-enables the timer.
            NotifyIcon1.Icon = My.Resources.Resource._32
            设置ToolStripMenuItem1.Enabled = False
            Timer1.Enabled = False
            MainForm.Visible = False
        End If
    End Sub
#End Region
    Private Sub ClockFrm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form is hidden as soon as it is shown, so only the tray icon stays visible.
        Me.Hide()
    End Sub
End Class
