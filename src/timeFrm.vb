' Shows a timed reminder popup with a health tip or a quote, fades it in, holds it, fades it out
' and closes it, remembering where it was. On load, CreateFrm builds the text through ShowStr and
' sizes the form around the labels. SetFrmPosition then restores the saved position and InScreen
' keeps it clear of the taskbar. fadeTimer raises Opacity to full and hands over to ExitTimer,
' which waits DelayTime, lowers Opacity to zero, saves Left|Top to config.ini and closes the form.
' LoadMe and the context menu's Enabled flag mark these phases, and the menu is enabled only
' between the two fades.
Imports System.IO

Public Class timeFrm
#Region "应用API声明、全局变量等"
    '动画时钟
    Private WithEvents ExitTimer As New Timer
    ''' <summary>
    ''' At 50 ms per tick and 0.05 per step, the fade-in takes about 20 ticks, roughly one second;
    ''' ExitTimer reuses the same step when fading out.
    ''' </summary>
    Private WithEvents fadeTimer As New Timer With {.Interval = 50} '动画时钟
    Private fadeIncrement As Single = 0.05 '每次淡入增加的数量
    ''' <summary>
    ''' Both timers share this value, so the fade-out subtracts from wherever the fade-in stopped,
    ''' and Opacity follows it.
    ''' </summary>
    Private fadeValue As Single = 0.0   '默认透明度
    Dim N As Single = 0.0
    ''' <summary>
    ''' True from CreateFrm until the fade-in ends. It is set True again on the first ExitTimer tick
    ''' so that tick's setup runs only once.
    ''' </summary>
    Private LoadMe As Boolean '时间提醒窗体是否正在加载
    Private mH As Integer '窗体高度
    Private GD As Integer '任务栏高度
    ''' <summary>
    ''' Stays 0 when the taskbar direction is not one of the four cases, and InScreen then leaves
    ''' the position as it is.
    ''' </summary>
    Private FX As Integer '任务栏位置，1=上，2=下，3=左，4=右
    Private invertColor As Color '字体反色用
    Private mingY As Boolean '是否名言
    Private showCount As Integer '显示文本分行计数
    Private oOriginalRegion As Region = Nothing '圆角窗体区域，无角时为Nothing
    Private bFormDragging As Boolean = False '拖动窗体用
    Private oPointClicked As Point '拖动窗体用
#End Region
    ''' <summary>
    ''' 窗体下降动画
    ''' </summary>
    Private Sub timeFrm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' CreateFrm must run first because it sizes the form from the text. FX is still 0 here, so
        ' its InScreen call does nothing; the one at the end of SetFrmPosition applies.
        CreateFrm()
        SetFrmPosition()  '设定窗体位置
        fadeTimer.Start() '窗体显示动画开始
        Me.MinimumSize = New Size(Me.Width, Me.Height)
        ContextMenuStrip1.RenderMode = ToolStripRenderMode.Professional
        ContextMenuStrip1.Renderer = New Render
        ContextMenuStrip1.Enabled = False
    End Sub

    Private Sub fadeTimer_Tick(sender As System.Object, e As System.EventArgs) Handles fadeTimer.Tick
        ' The test is on Opacity, not fadeValue, so small Single rounding in fadeValue at most
        ' adds one extra tick before the hand-over.
        If (Me.Opacity < 1) Then
            fadeValue += fadeIncrement
            Me.Opacity = fadeValue
        Else
            fadeTimer.Stop()
            LoadMe = False
            ContextMenuStrip1.Enabled = True
            ' The first ExitTimer tick comes only after the hold time; ExitTimer_Tick then
            ' shortens the interval for the fade steps.
            ExitTimer.Interval = DelayTime '，即保留几秒退出
            ExitTimer.Start() '退出计时器开始
        End If
    End Sub

    '动画淡出
    Private Sub ExitTimer_Tick(sender As System.Object, e As System.EventArgs) Handles ExitTimer.Tick
        ' LoadMe False means this is the first tick after the hold. Closing from the menu sets
        ' LoadMe True and the 50 ms interval beforehand, so this setup is skipped and fading
        ' starts at once.
        If LoadMe = False Then
            ContextMenuStrip1.Enabled = False
            ExitTimer.Interval = 50
            LoadMe = True
        End If
        If (Me.Opacity > 0) Then
            fadeValue -= fadeIncrement
            Me.Opacity = fadeValue
        Else
            ExitTimer.Stop()
            ' Saved as "Left|Top" so SetFrmPosition can restore it next time.
            BSAPI.WriteINI("Data", "MsgXY", Me.Left & "|" & Me.Top, "config.ini")
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fits the height to txtlbl alone and replaces the region with a plain rectangle of the new
    ''' size, keeping mH in step.
    ''' </summary>
    Private Sub ChangeFrm()
        txtlbl.Refresh()
        Me.Height = txtlbl.Top + txtlbl.Height + 10
        Me.Refresh()

        Using oPath As New System.Drawing.Drawing2D.GraphicsPath()
            oPath.AddRectangle(New RectangleF(0, 0, Me.Width, Me.Height))
            Me.Region = New Region(oPath)
        End Using
        mH = Me.Height
    End Sub

#Region "生成窗体及属性"
    ''' <summary>
    ''' ShowStr must run before the layout below, because it fills txtlbl, Label1 and mingY. Every
    ''' size is then derived from the labels: txtlbl at (10,10) with width 300 gives a form width of
    ''' 320.
    ''' </summary>
    Sub CreateFrm()
        LoadMe = True
        Me.Opacity = 0
        If Not backpicture Is Nothing Then
            Me.BackgroundImage = backpicture
        Else
            Me.BackColor = XXBackClr
        End If
        txtlbl.Font = ftstyle
        Label1.Text = ""
        txtlbl.Text = ShowStr()

        Label1.ForeColor = XXFontClr
        txtlbl.ForeColor = XXFontClr

        txtlbl.BackColor = Color.Transparent
        txtlbl.Location = New Point(10, 10)
        ' Label1 sits directly under txtlbl. In quote mode its right edge ends 10 px inside
        ' txtlbl's right edge.
        Label1.Top = txtlbl.Top + txtlbl.Height
        Label1.Font = ftstyle
        If mingY Then
            Label1.Visible = True
            Label1.Left = txtlbl.Left + txtlbl.Width - Label1.Width - 10
            Me.Height = Label1.Top + Label1.Height + 10
            Me.Width = txtlbl.Left + txtlbl.Width + 10
        Else
            Label1.Visible = False
            Me.Height = txtlbl.Top + txtlbl.Height + 10
            Me.Width = txtlbl.Left + txtlbl.Width + 10
        End If

        Call SetRoundFrm(Me)

        mH = Me.Height
        InScreen()
        Me.Text = "时间提醒"
    End Sub
#End Region

#Region "设定窗体位置"
    Sub SetFrmPosition()
        ' The returned direction is mapped to FX 1–4 for InScreen. GD is used there as the
        ' taskbar's thickness.
        Select Case BSAPI.任务栏方向和高度(GD)
            Case "上"
                FX = 1
            Case "下"
                FX = 2
            Case "左"
                FX = 3
            Case "右"
                FX = 4
            Case Else
        End Select

        Dim xx As Integer = 0
        Dim yy As Integer = 0
        Dim strList As String
        Try
            strList = BSAPI.ReadStrFromINI("Data", "MsgXY", "config.ini")
            ' "x|y" needs at least three characters, and a shorter value keeps (0,0). A
            ' non-numeric part, or a value such as "1|" whose second part cannot convert, throws
            ' and reaches the Catch.
            If strList.Length >= 3 Then
                Dim arr As String() = strList.Split("|"c)
                xx = arr(0)
                yy = arr(1)
            End If
            Me.Location = New Point(xx, yy)
        Catch
            ' Fallback centres the form horizontally, 10 px from the top: a 1920 px screen and a
            ' 320 px form give x = 800.
            Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2, 10)
        End Try
        InScreen() '如果退出时任务栏位置不一样咋办
    End Sub
    ''' <summary>
    ''' Busy-waits while pumping messages. Interval is in milliseconds because a tick is 100 ns, so
    ''' Sleep(500) waits 5,000,000 ticks.
    ''' </summary>
    Public Shared Sub Sleep(ByVal Interval)
        Dim t As DateTime = Date.Now
        Dim waitTicks As Long = Interval * 10000
        While Date.Now.Ticks - t.Ticks < waitTicks
            Application.DoEvents()
        End While
    End Sub
#End Region

#Region "随机显示文本"
    '用随机数显示名言、随机文字
    Private Function ShowStr() As String
        Dim SStr As String = ""
        ' Seeded from the current millisecond, so the seed is one of 1000 values.
        Dim rd As New Random(Now.Millisecond)
        Dim tipIndex As Integer
        ' Next's upper bound is exclusive. 0 picks only tips 0–17, 1 always picks the quote (18),
        ' and any other value picks from 0–18.
        Select Case JGWenzhi
            Case 0
                tipIndex = rd.Next(0, 18)
            Case 1
                tipIndex = 18
            Case Else
                tipIndex = rd.Next(0, 19)
        End Select

        ' The file is named by hour and minute, so 14:05 reads Msgfiles\1405.msg. A non-empty file
        ' wins, and tipIndex=100 matches no case so SStr is kept. A missing or empty file picks 0–18
        ' regardless of JGWenzhi.
        If DingS Then
            Dim tmpText As String = ""
            Try
                tmpText = File.ReadAllText(Path.Combine(Application.StartupPath, "Msgfiles\" & DateTime.Now.ToString("HHmm") & ".msg"))
                If tmpText.Length > 0 Then
                    SStr = tmpText
                    tipIndex = 100
                Else
                    tipIndex = rd.Next(0, 19)
                End If
            Catch
                tipIndex = rd.Next(0, 19)
            End Try
        End If

        ' Only case 18 sets mingY, so CreateFrm shows Label1 just for quotes.
        mingY = False
        Select Case tipIndex
            Case 0
                SStr = "长时间坐着，恐造成腹部肥胖，消化不良甚至便秘。走动一下吧，其燃烧的卡路里是坐着的两倍！"
            Case 1
                SStr = "一旦我们坐了很长一段时间，体内新陈代谢的功能会下降，变得不活跃。"
            Case 2
                SStr = "女性电脑使用者，往往是多线程工作的高手，因此其脑部会比男性消耗更多能量和精神。如果你是女性，更要注意休息。"
            Case 3
                SStr = "电脑屏幕含有过量蓝光，易色散，易眩光，会对眼睛造成持续刺激，加剧眼干眼酸、眼疲劳。"
            Case 4
                SStr = "弱光，黑暗中使用电脑，会造成睫状肌过度收缩，引发眼疲劳和假性近视。"
            Case 5
                SStr = "近视眼就不会得老花？过度使用电脑，可致眼睛提早""老化""——晶状体弹性变差，睫状肌持续用力对焦，失去活力。最后近视加老花，看远看近都模糊！"
            Case 6
                SStr = "长时间地使用鼠标键盘，造成腕部神经压迫，导致腕部肌肉或关节麻痹疼痛。这就是""鼠标手""的典型症状！下次提醒你休息时，请尝试活动手腕。"
            Case 7
                SStr = "受干眼症状困扰的你，可补充蕃茄、红萝卜、木瓜、南瓜、等橘红色、富含维生素A的蔬果，或者新鲜的鱼类，都有助于增加眼部水润哦。"
            Case 8
                SStr = "坐着超过1小时，就应该起身来回走动10分钟。喝水、上厕所、深呼吸、伸伸懒腰都行，可以让血液循环畅通，避免肌肉酸胀和麻痹。"
            Case 9
                SStr = "电脑屏幕光一定要适应身边的环境光。太亮的屏幕除了会导致近视，更会使黄斑病变、白内障提早报到！"
            Case 10
                SStr = "用温毛巾热敷双眼，可促进眼睛周围的血液循环，减轻眼睛疲劳。同时增加眼睛的温度，促进泪液产生，对缓解眼干眼涩很有帮助哦。"
            Case 11
                SStr = "人类易受蓝光紫外光的氧化伤害，眼球内有""黄斑部""专门负责防晒。然而它却会随年龄增长而失去作用，因此室外要戴太阳眼镜。"
            Case 12
                SStr = "办公电脑的蓝光危害：大多数LCD显示器为了显色清晰，色温校准到6500K， 它含有的蓝光比例甚至比正午阳光（5500K）还要高得多。"
            Case 13
                SStr = "根据世卫组织的统计，每年约有320万人死亡是因为他们动得不够积极，而身体缺乏活动是世界第四大致死危险因素。"
            Case 14
                SStr = "美国眼科专家的20秒护眼法则：每20分钟将视线离开屏幕，远眺20英尺6米的物品，并持续20秒钟。"
            Case 15
                SStr = "电脑族容易出现""乌龟颈""，用电脑时整个头部往前伸，这时颈椎相当于承受50斤重压！请试着将眼睛与屏幕保持平视，上身避免前倾，使颈椎承压降到最低。"
            Case 16
                SStr = "中医讲""卧则血归于肝，肝受血而能视""，睡眠对睛力的恢复相当重要，熬夜之后人都会干干的，有股虚火，这是白领眼睛易干涩的原因之一。"
            Case 17
                SStr = "总感觉眼球发干发涩？日常生活中，人每分钟眨15次眼，而用电脑时注意力高度集中在屏幕上，眨眼可降到5次！工作时候请放松心情，有意识地多眨眼。"
            Case 18
                SStr = MingYan()
                mingY = True
        End Select

        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim i As Integer = 16
        Dim s3 As String = ""
        Dim s As String = ""
        If mingY = True Then
            ' A quote is split at the first "━". The trimmed text before it is wrapped, and
            ' everything from the "━" onward goes to Label1.
            s = Microsoft.VisualBasic.Left(SStr, InStr(SStr, "━") - 1).Trim
            Label1.Text = Microsoft.VisualBasic.Mid(SStr, InStr(SStr, "━"))
        Else
            s = SStr
        End If
' Wraps at i characters per line, starting at 16. Text shorter than 16 is returned unwrapped
' through chu.
Grp:
        Dim lineNum As Integer = s.Length \ i
        Dim m As Integer = s.Length Mod i
        ' Exactly one full line: a remainder under 6 stays on the same line (length 20 gives one
        ' line), otherwise it breaks once (length 25 gives 16 + 9).
        If lineNum = 1 Then
            If m < 6 Then
                s3 = s
            Else
                s3 = s.Substring(0, i) & vbCrLf & s.Substring(i)
            End If
            ShowStr = s3
            Exit Function
        ElseIf lineNum <= 1 Then
            GoTo chu
        Else
            ' A short last line (1 to i\3−1 characters) widens the line by one and recomputes.
            ' Length 50: at 16 the remainder is 2, so i becomes 17, giving 17, 17 and 16.
            If m > 0 AndAlso m < i \ 3 Then
                i = i + 1
                GoTo Grp
            End If
        End If
        s1 = s
        ' A remainder equal to i stays in s1, so the last piece is appended without a trailing
        ' line break.
        While Len(s1) > i
            s2 = s2 & s1.Substring(0, i) & vbCrLf
            s1 = s1.Substring(i)
        End While

        If s1.Trim.Length > 0 Then
            s2 = s2 & s1
        End If
        s3 = s2
        GoTo fin
chu:
        s3 = s
fin:
        ShowStr = s3
    End Function

#End Region

    ''' <summary>
    ''' Pulls the form back into the work area after it has been dragged out.
    ''' </summary>
    Private Sub txtlbl_MouseLeave(sender As Object, e As System.EventArgs) Handles txtlbl.MouseLeave
        InScreen()   '工作区范围内
    End Sub
    '工作区范围内
    Private Sub InScreen()
        If FX = 1 Then             '上任务栏窗体位置
            If Me.Left < 0 Then
                Me.Left = 5
            End If
            If Me.Top < GD Then
                Me.Top = GD + 5
            End If
            If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width Then
                Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 5
            End If
            If Me.Top > Screen.PrimaryScreen.Bounds.Height - Me.Height Then
                Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 5
            End If
        ElseIf FX = 2 Then             '下任务栏窗体位置
            If Me.Left < 0 Then
                Me.Left = 5
            End If
            If Me.Top < 0 Then
                Me.Top = 5
            End If
            If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width Then
                Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 5
            End If
            If Me.Top > Screen.PrimaryScreen.Bounds.Height - Me.Height - GD Then
                Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - GD - 5
            End If
        ElseIf FX = 3 Then             '左任务栏窗体位置
            If Me.Left < GD Then
                Me.Left = GD + 5
            End If
            If Me.Top < 0 Then
                Me.Top = 5
            End If
            If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width Then
                Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - 5
            End If
            If Me.Top > Screen.PrimaryScreen.Bounds.Height - Me.Height Then
                Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 5
            End If
        ElseIf FX = 4 Then             '右任务栏窗体位置
            If Me.Left < 0 Then
                Me.Left = 5
            End If
            If Me.Top < 0 Then
                Me.Top = 5
            End If
            If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width - GD Then
                Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width - GD - 5
            End If
            If Me.Top > Screen.PrimaryScreen.Bounds.Height - Me.Height Then
                Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 5
            End If
        End If
    End Sub

#Region "窗体的鼠标拖动事件"
    Private Sub Frm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        txtlbl.MouseDown, MyBase.MouseDown, Label1.MouseDown

        bFormDragging = True '窗体拖动，标识鼠标按下
        ' The press point is in the sender's own coordinates. Frm_MouseMove uses the same
        ' coordinates, so the offset works alike for the form and both labels.
        oPointClicked = New Point(e.X, e.Y)
    End Sub

    Private Sub Frm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        txtlbl.MouseUp, MyBase.MouseUp, Label1.MouseUp

        bFormDragging = False '关闭窗体拖动
        If (e.Button = MouseButtons.Right) Then
            ' Right-button release opens the menu at the pointer, positioned relative to whichever
            ' control was clicked.
            Me.ContextMenuStrip1.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    Private Sub Frm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    txtlbl.MouseMove, MyBase.MouseMove, Label1.MouseMove

        If bFormDragging Then
            If e.Button = MouseButtons.Left Then
                Dim oPointMoveTo As Point = Me.PointToScreen(New Point(e.X, e.Y))
                ' Subtracting the press point keeps the spot that was grabbed under the pointer
                ' while dragging.
                oPointMoveTo.Offset(oPointClicked.X * -1, oPointClicked.Y * -1)
                Me.Location = oPointMoveTo
            End If
        End If
    End Sub
#End Region

#Region "鼠标右键菜单事件"
    Private Sub 复制到剪贴板ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制到剪贴板ToolStripMenuItem.Click
        ' Label1 is cleared in CreateFrm and filled only for quotes, so the attribution is added,
        ' after two spaces, only then.
        If Label1.Text <> "" Then
            Clipboard.SetText(txtlbl.Text & "  " & Label1.Text)
        Else
            Clipboard.SetText(txtlbl.Text)
        End If
    End Sub

    Private Sub 关闭ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关闭ToolStripMenuItem.Click
        ' Skips the hold: ExitTimer starts at 50 ms with LoadMe already True, so fading out begins
        ' on the next tick and the position is still saved before closing.
        LoadMe = True '禁止鼠标右键事件
        ContextMenuStrip1.Enabled = False
        ExitTimer.Interval = 50
        ExitTimer.Start()
    End Sub
#End Region
End Class
