' Shows a small draggable, borderless-styled info window whose text is Label1, with a context menu
' for colour presets, custom colours, copying the text and saving position and colours to
' config.ini. Load restores the saved position and runs TaskbarDetection, which records which
' screen edge the taskbar occupies and how thick it is. MouseDown, MouseMove and MouseUp share
' bFormDragging and oPointClicked to move the window. On release, MouseUp uses taskbarFX and
' taskbarSize to pull the window back so it neither overlaps the taskbar nor leaves the primary
' screen. Colours live in shared values (infoBackC, infofontC, infoFourLineC) that Paint and the
' save item read.
Imports System.Runtime.InteropServices

Public Class infoFrm
    Inherits System.Windows.Forms.Form

    Private Declare Function SetWindowPos Lib "user32.dll" (
        ByVal hWnd As IntPtr,
        ByVal hWndlnsertAfter As IntPtr,
        ByVal X As Integer,
        ByVal Y As Integer,
        ByVal cx As Integer,
        ByVal cy As Integer,
        ByVal Flags As Integer) As Boolean

    Private oOriginalRegion As Region = Nothing
    ''' <summary>
    ''' True only between a mouse press and release; MouseMove ignores movement while it is False.
    ''' </summary>
    Private bFormDragging As Boolean = False
    ''' <summary>
    ''' Press position in the pressing control's client coordinates, subtracted in MouseMove so the
    ''' grabbed point stays under the cursor.
    ''' </summary>
    Private oPointClicked As Point
    ''' <summary>
    ''' Taskbar edge code set by TaskbarDetection: 1 top, 2 bottom, 3 left (also the fallback), 4
    ''' right.
    ''' </summary>
    Private taskbarFX As Integer
    ''' <summary>
    ''' Taskbar thickness in pixels along that edge; 0 when the working area equals the screen
    ''' bounds.
    ''' </summary>
    Private taskbarSize As Integer
    Public mH As Integer

    ''' <summary>
    ''' Draws a one-pixel border in infoFourLineC; the right and bottom lines use Width-1 and
    ''' Height-1 because the last visible pixel column and row sit there.
    ''' </summary>
    Private Sub infoFrm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        Dim wP As New Pen(infoFourLineC, 1)

        e.Graphics.DrawLine(wP, 0, 0, Me.Width, 0)
        e.Graphics.DrawLine(wP, 0, Me.Height - 1, Me.Width, Me.Height - 1)

        e.Graphics.DrawLine(wP, 0, 0, 0, Me.Height)
        e.Graphics.DrawLine(wP, Me.Width - 1, 0, Me.Width - 1, Me.Height)
        wP.Dispose()
    End Sub

    Private Sub infoFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStripComboBox1.Items.AddRange(New String() {"黄底黑字", "黑底黄字", "蓝底白字", "绿底白字", "白底黑字"})
        ' Setting the index raises SelectedIndexChanged and applies the first preset, but the two
        ' lines below then overwrite both colours with the saved ones, so saved colours win.
        ToolStripComboBox1.SelectedIndex = 0
        Me.BackColor = infoBackC
        Label1.ForeColor = infofontC
        Me.ContextMenuStrip1.RenderMode = ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Renderer = New Render
        ' Turns off the drop shadow on the submenus at context menu positions 2 and 3; this
        ' depends on that item order.
        DirectCast(ContextMenuStrip1.Items(2), ToolStripMenuItem).DropDown.DropShadowEnabled = False
        DirectCast(ContextMenuStrip1.Items(3), ToolStripMenuItem).DropDown.DropShadowEnabled = False

        Dim Read As String = BSAPI.ReadStrFromINI("Data", "InfoWindow", "config.ini")
        ' A saved "x,y" needs at least three characters; shorter or empty values keep the default
        ' location, and an unparsable value is swallowed by the empty Catch.
        If Read.Length >= 3 Then
            Try
                Dim split As String() = Read.Split(","c)
                Me.Location = New Point(CInt(split(0)), CInt(split(1)))
            Catch
            End Try
        End If

        TaskbarDetection()
    End Sub

    ''' <summary>
    ''' Right button opens the context menu at the cursor; left button ends a drag and clamps the
    ''' window according to the taskbar edge.
    ''' </summary>
    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp, Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then '点击右键
            ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            bFormDragging = False

            ' Left taskbar: for example, with taskbarSize 40 and Left at 10, Left becomes 40; the
            ' other sides are kept inside the full screen bounds.
            If taskbarFX = 3 Then
                If Me.Left < taskbarSize Then Me.Left = taskbarSize
                If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width Then Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width
                If Me.Top < 0 Then Me.Top = 0
                If Me.Top > Screen.PrimaryScreen.Bounds.Height - Me.Height Then Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height
            ElseIf taskbarFX = 4 Then
                If Me.Left + Me.Width > Screen.PrimaryScreen.WorkingArea.Width Then Me.Left = Screen.PrimaryScreen.WorkingArea.Right - Me.Width
                If Me.Left < 0 Then Me.Left = 0
                If Me.Top < 0 Then Me.Top = 0
                If Me.Top > Screen.PrimaryScreen.Bounds.Height - Me.Height Then Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height
            ElseIf taskbarFX = 1 Then
                If Me.Top < taskbarSize Then Me.Top = taskbarSize
                If Me.Left < 0 Then Me.Left = 0
                If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width Then Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width
                If Me.Top + Me.Height > Screen.PrimaryScreen.Bounds.Height Then Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height
            ElseIf taskbarFX = 2 Then
                If Me.Top + Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then Me.Top = Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height
                If Me.Top < 0 Then Me.Top = 0
                If Me.Left < 0 Then Me.Left = 0
                If Me.Left > Screen.PrimaryScreen.Bounds.Width - Me.Width Then Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width
            End If
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove, Me.MouseMove
        ' New location is the cursor's screen point minus the press offset; for example, a press
        ' at (10,5) and a cursor at screen (130,105) put the window at (120,100).
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso bFormDragging Then
            Dim pointMoveTo As Point
            pointMoveTo = Me.PointToScreen(New Point(e.X, e.Y))
            pointMoveTo.Offset(-1 * oPointClicked.X, -1 * oPointClicked.Y)
            Me.Location = pointMoveTo
        End If
    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown, Me.MouseDown
        bFormDragging = True
        oPointClicked = New Point(e.X, e.Y)
    End Sub

    <StructLayout(LayoutKind.Sequential)>
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    Private Shared Function GetWindowRect(ByVal hWnd As IntPtr, ByVal lpRect As RECT) As Integer
    End Function

    Dim ihwnd As IntPtr = IntPtr.Zero

    ''' <summary>
    ''' Changes only the current background; nothing is persisted until the save-colours item is
    ''' used.
    ''' </summary>
    Private Sub 背景色ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 背景色ToolStripMenuItem.Click
        Dim a As New ColorDialog2
        a.AllowFullOpen = True
        a.FullOpen = True

        If a.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.BackColor = a.Color
        End If
    End Sub

    Private Sub 字体色ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 字体色ToolStripMenuItem.Click
        Dim a As New ColorDialog2
        a.AllowFullOpen = True
        a.FullOpen = True

        If a.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Label1.ForeColor = a.Color
        End If
    End Sub

    ''' <summary>
    ''' Copies the current colours into the shared values and writes background, font and border
    ''' colours to InfoColor in that order, joined by "|".
    ''' </summary>
    Private Sub 保存颜色ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存颜色ToolStripMenuItem.Click
        infoBackC = Me.BackColor
        infofontC = Label1.ForeColor

        BSAPI.WriteINI("Data", "InfoColor", ColorFromRGB(infoBackC.R, infoBackC.G, infoBackC.B) & "|" &
                 ColorFromRGB(infofontC.R, infofontC.G, infofontC.B) & "|" & ColorFromRGB(infoFourLineC.R, infoFourLineC.G, infoFourLineC.B), "config.ini")
    End Sub

    Private Sub 关闭ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 关闭ToolStripMenuItem.Click
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem1.Click
        Clipboard.SetText(Label1.Text)
    End Sub

    ''' <summary>
    ''' Matches the selected text against the preset names and sets background and text colours;
    ''' text matching no branch leaves the colours unchanged.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Dim t As String = ToolStripComboBox1.Text

        If t = "黄底黑字" Then
            Me.BackColor = Color.FromArgb(246, 196, 3)
            Label1.ForeColor = Color.FromArgb(35, 24, 22)
        ElseIf t = "黑底黄字" Then
            Me.BackColor = Color.FromArgb(5, 8, 7)
            Label1.ForeColor = Color.FromArgb(250, 249, 13)
        ElseIf t = "蓝底白字" Then
            Me.BackColor = Color.FromArgb(29, 32, 137)
            Label1.ForeColor = Color.FromArgb(245, 244, 250)
        ElseIf t = "绿底白字" Then
            Me.BackColor = Color.FromArgb(0, 154, 68)
            Label1.ForeColor = Color.FromArgb(255, 255, 255)
        ElseIf t = "0" Then
            Me.BackColor = Color.FromArgb(1, 30, 59)
            Label1.ForeColor = Color.FromArgb(16, 228, 247)
        ElseIf t = "1" Then
            Me.BackColor = Color.FromArgb(30, 55, 73)
            Label1.ForeColor = Color.FromArgb(252, 252, 252)
        ElseIf t = "2" Then
            Me.BackColor = Color.FromArgb(53, 115, 243)
            Label1.ForeColor = Color.FromArgb(255, 255, 255)
        ElseIf t = "3" Then
            Me.BackColor = Color.FromArgb(87, 196, 249)
            Label1.ForeColor = Color.FromArgb(0, 0, 0)
        ElseIf t = "4" Then
            Me.BackColor = Color.FromArgb(38, 44, 52)
            Label1.ForeColor = Color.FromArgb(255, 255, 255)
        ElseIf t = "5" Then
            Me.BackColor = Color.FromArgb(0, 153, 255)
            Label1.ForeColor = Color.FromArgb(255, 255, 255)
        ElseIf t = "白底黑字" Then
            Me.BackColor = Color.FromArgb(255, 255, 255)
            Label1.ForeColor = Color.FromArgb(0, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Centres the other form over this window before showing it with this window as owner.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        生日计算.Location = New Point((Me.Left + (Me.Width - 生日计算.Width) \ 2), (Me.Top + (Me.Height - 生日计算.Height) \ 2))
        生日计算.Show(Me)
    End Sub

    ''' <summary>
    ''' Finds the taskbar edge by comparing the primary screen's working area with its bounds,
    ''' checking bottom, then right, then top; for example, a 1080-pixel-high screen with working
    ''' area bottom 1040 gives code 2 and size 40.
    ''' </summary>
    Public Sub TaskbarDetection()
        Dim mainScreen As Screen = Screen.PrimaryScreen '获取主屏
        Dim r As Rectangle = mainScreen.WorkingArea '获取工作区域
        Dim x As Integer

        If r.Bottom <> mainScreen.Bounds.Bottom Then
            x = 2
            taskbarSize = Math.Abs(mainScreen.Bounds.Bottom - r.Bottom)
        ElseIf r.Right <> mainScreen.Bounds.Right Then
            x = 4
            taskbarSize = Math.Abs(mainScreen.Bounds.Right - r.Right)
        ElseIf r.Top <> mainScreen.Bounds.Top Then
            x = 1
            taskbarSize = Math.Abs(mainScreen.Bounds.Top - r.Top)
        Else
            ' Reached for a left taskbar or when no edge differs, in which case the size is 0 and
            ' the left clamp reduces to Left >= 0.
            x = 3
            taskbarSize = Math.Abs(mainScreen.Bounds.Left - r.Left)
        End If

        taskbarFX = x
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' Stores the position as "Left,Top", the format Load splits on the comma.
        BSAPI.WriteINI("Data", "InfoWindow", Me.Left & "," & Me.Top, "config.ini")
    End Sub

    Private Sub 界面边框ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 界面边框ToolStripMenuItem.Click
        Dim a As New ColorDialog2
        a.AllowFullOpen = True
        a.FullOpen = True

        If a.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Unlike the other colour items, this writes the shared border colour straight away,
            ' and Refresh repaints so the border updates at once.
            infoFourLineC = a.Color
            Me.Refresh()
        End If
    End Sub
End Class
