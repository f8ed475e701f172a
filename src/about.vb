' Runs an about window whose Load handler positions the controls and fills the main label and a
' link label from decrypted strings, adding the executable's timestamp to the label. Two buttons
' show full-window picture overlays, which hide again when clicked. A third button opens a panel
' in which three app buttons are shuffled. Hovering one of the app buttons fills two link boxes,
' in an order picked when the panel opened, and the two clickable labels open whatever those boxes
' hold. Double-clicking the panel hides it and restores its starting state.
Imports System.IO

Public Class about

    Private pen As New Pen(Color.FromArgb(87, 196, 249), 3)
    Private mH As Integer '窗体高度
    Private originWidth As Integer '初始窗体宽度
    ''' <summary>
    ''' Drawn once each time the panel opens, in the range 0 to 2. With 0, each app's first address
    ''' goes into linkTXT1; with 1 or 2 the two addresses swap boxes, so the swapped order comes up
    ''' twice as often.
    ''' </summary>
    Private randomNumber As Integer '随机数

    ''' <summary>
    ''' Reads the running executable's file timestamp and returns it as a string in the current
    ''' culture's general date/long time ("G") format.
    ''' </summary>
    Private Function GetLastWriteTime()
        Dim filePath As String = Application.ExecutablePath
        Dim fileInfo As New FileInfo(filePath)
        If fileInfo.Exists Then
            ' The timestamp is shifted two seconds earlier before formatting, so a file written at
            ' 10:00:05 shows as 10:00:03.
            Dim lastWriteTime As DateTime = fileInfo.LastWriteTime.AddSeconds(-2)
            Return lastWriteTime.ToString("G")
        End If
    End Function

    Private Sub about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Size = New Size(388, 240)
        PictureBox1.Location = New Point(0, 0)
        PictureBox3.Location = New Point(0, 0)
        Panel1.Location = New Point(0, 0)

        ' Puts the close button 12 px in from the top-right corner, before the hidden strings are
        ' read: with the placeholder keys they can't be, and the rest of Load is skipped.
        closeBtn.Location = New Point(Me.Width - closeBtn.Width - 12, 12)

        Label1.BackColor = Color.Transparent
        ' The decrypted text is a prefix, and the formatted timestamp is appended directly after
        ' it with no separator.
        Label1.Text = BSAPI.DecryptDes("bmPhtzcFpx3k5OAf4XOr/Zw2gO6JMctFgmGdIYW5pGjV/jlT4FDNFlCsldPgntDlteq9rv50s1xBGB9H699Uc2Wzeyp3baFPbIIKxs2gkwiOrTFXIGEDxg==", "KEY_HERE", "IV_HERE1") & GetLastWriteTime()

        LinkLabel1.Text = BSAPI.DecryptDes("eENg3wfnCFD1kC6oF39ivAg9LN9h+qoJC+SpfB10kScdM5FNRUZSuw==", "KEY_HERE", "IV_HERE2")
        ' The first five characters stay plain text and the rest becomes the clickable part, so
        ' the decrypted text needs at least five characters for the link length to be
        ' non-negative.
        LinkLabel1.LinkArea = New LinkArea(5, LinkLabel1.Text.Length - 5)
        LinkLabel1.Location = New Point(Label1.Left + 3, Label1.Top + Label1.Height + 5)
        LinkLabel1.LinkBehavior = LinkBehavior.NeverUnderline

        ' Keeps the form height as it stands after Load, and giving the close button focus means
        ' Enter or Space closes the form.
        mH = Height
        Me.closeBtn.Select()
    End Sub


    Private Sub Panel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, Label1.MouseDown, Label3.MouseDown, PictureBox2.MouseDown, Label5.MouseDown
        ReleaseCapture()
        ' Releases the mouse capture, then sends the Win32 system-command message that starts a
        ' window move as if the caption were dragged. This lets the borderless form be dragged by
        ' its background, labels and picture.
        SendMessage(Me.Handle, &H112&, &HF012&, 0)
    End Sub


    Private Sub closeBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeBtn.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PictureBox1.BringToFront()
        PictureBox1.Visible = True
    End Sub

    Private Sub ShowThreePng2()
        If Me.Left + Me.Width + 10 + 420 < Screen.PrimaryScreen.Bounds.Width Then
            Dim haibaoHeigth As Integer = Me.Top + Me.Height
            Dim totalHeigth As Integer = Screen.PrimaryScreen.Bounds.Height
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start("http://vendor.example")
        Catch
        End Try
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PictureBox3.BringToFront()
        PictureBox3.Visible = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PictureBox1.Visible = False
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        PictureBox3.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PictureBox3.BringToFront()
        PictureBox3.Visible = True
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        nameLBL.Text = ""
        Panel1.BackColor = Color.FromArgb(250, 254, 255)
        txtBinfo.BackColor = Color.FromArgb(250, 254, 255)
        txtBinfo.Location = New Point(2, 2)
        ' Stretches the text box to the panel width minus 4, leaving 2 px on each side so it sits
        ' inside the border drawn in Panel1_Paint.
        txtBinfo.Size = New Size(Panel1.Width - 4, txtBinfo.Height)
        SortApp()
        originWidth = Me.Width
        nameLBL.BackColor = Color.FromArgb(224, 238, 249)
        Dim random As New Random(Now().Millisecond)
        ' Next(0, 3) returns 0, 1 or 2, and the sButton hover handlers read this value to order
        ' their two addresses.
        randomNumber = random.Next(0, 3)
        Panel1.BringToFront()
        Panel1.Visible = True
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PictureBox1.BringToFront()
        PictureBox1.Visible = True
    End Sub


    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        ' Toggles between the statement caption and the back caption. The text box is shown or
        ' hidden in step, and ButtonWeb is enabled only while the text is hidden.
        ButtonOpen.Text = If(ButtonOpen.Text = "声明", "返回", "声明")
        txtBinfo.Visible = Not txtBinfo.Visible
        txtBinfo.BringToFront()
        ButtonWeb.Enabled = Not txtBinfo.Visible
    End Sub


    Private Sub sButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sButton1.MouseEnter
        nameLBL.Text = "时间提醒"
        ' Centres the name label under the hovered button. For example, with Left 100, Width 60
        ' and a label 45 wide, the result is 100 + 7.5, which is rounded to 108 when it is
        ' converted to an Integer.
        nameLBL.Left = sButton1.Left + (sButton1.Width - nameLBL.Width) / 2
        If randomNumber = 0 Then
            linkTXT1.Text = "https://lestore.lenovo.com/detail/L106817"
            linkTXT2.Text = "https://www.onlinedown.net/soft/10122812.htm"
        Else
            linkTXT2.Text = "https://lestore.lenovo.com/detail/L106817"
            linkTXT1.Text = "https://www.onlinedown.net/soft/10122812.htm"
        End If
    End Sub

    Private Sub sButton2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sButton2.MouseEnter
        nameLBL.Text = "图片飘浮"
        nameLBL.Left = sButton2.Left + (sButton2.Width - nameLBL.Width) / 2
        If randomNumber = 0 Then
            linkTXT1.Text = "https://lestore.lenovo.com/detail/L105257"
            linkTXT2.Text = "https://www.onlinedown.net/soft/1228394.htm"
        Else
            linkTXT2.Text = "https://lestore.lenovo.com/detail/L105257"
            linkTXT1.Text = "https://www.onlinedown.net/soft/1228394.htm"
        End If
    End Sub

    Private Sub sButton3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sButton3.MouseEnter
        nameLBL.Text = "WMENU"
        nameLBL.Left = sButton3.Left + (sButton3.Width - nameLBL.Width) / 2
        If randomNumber = 0 Then
            linkTXT1.Text = "https://lestore.lenovo.com/detail/L107048"
            linkTXT2.Text = "https://www.onlinedown.net/soft/10122816.htm"
        Else
            linkTXT2.Text = "https://lestore.lenovo.com/detail/L107048"
            linkTXT1.Text = "https://www.onlinedown.net/soft/10122816.htm"
        End If
    End Sub


    Private Sub SortApp()
        ' Captures the buttons' current Left values, so each shuffle starts from wherever the
        ' previous one left them. Index 3 is never read.
        Dim positions() As Integer = New Integer(3) {sButton1.Left, sButton2.Left, sButton3.Left, 0}
        Dim random1 As New Random(Now().Millisecond)
        Dim randomNum As Integer = random1.Next(0, 4)
        ' The four outcomes are equally likely: 0 leaves the order unchanged, 1 swaps buttons 1
        ' and 2, 2 swaps buttons 2 and 3, and 3 swaps buttons 1 and 3.
        If randomNum = 1 Then
            sButton1.Left = positions(randomNum)   '1 
            sButton2.Left = positions(randomNum - 1) '0
        ElseIf randomNum = 2 Then
            sButton2.Left = positions(randomNum)   '2
            sButton3.Left = positions(randomNum - 1) '1
        ElseIf randomNum = 3 Then
            sButton1.Left = positions(randomNum - 1)  '2
            sButton3.Left = positions(0)
        End If
    End Sub

    Private Sub sLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sLabel1.Click
        ' After the panel is reset both boxes are empty, so a click does nothing until an app
        ' button has been hovered.
        If linkTXT1.Text.Length > 0 Then
            Process.Start(linkTXT1.Text)
        End If
    End Sub

    Private Sub sLabel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sLabel2.Click
        If linkTXT2.Text.Length > 0 Then
            Process.Start(linkTXT2.Text)
        End If
    End Sub

    Private Sub sLabel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sLabel1.MouseEnter
        sLabel1.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub sLabel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sLabel1.MouseLeave
        sLabel1.BorderStyle = BorderStyle.Fixed3D
    End Sub

    Private Sub sLabel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sLabel2.MouseEnter
        sLabel2.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub sLabel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sLabel2.MouseLeave
        sLabel2.BorderStyle = BorderStyle.Fixed3D
    End Sub


    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Draws the bottom, left, right and top edges of the panel. The bottom and right lines sit
        ' at Height-1 and Width-1 so they fall inside the client area.
        e.Graphics.DrawLine(penG, 1, Panel1.Height - 1, Panel1.Width - 1, Panel1.Height - 1)
        e.Graphics.DrawLine(penG, 0, 0, 0, Panel1.Height)
        e.Graphics.DrawLine(penG, Panel1.Width - 1, 0, Panel1.Width - 1, Panel1.Height)
        e.Graphics.DrawLine(penG, 0, 0, Panel1.Width, 0)
    End Sub


    Private Sub Panel1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.DoubleClick
        Panel1.Visible = False
        ' Clears the links, hides the text and restores the button caption and ButtonWeb, so the
        ' next opening starts the same way as the first.
        linkTXT1.Text = ""
        linkTXT2.Text = ""
        txtBinfo.Visible = False
        ButtonOpen.Text = "声明"
        ButtonWeb.Enabled = True
    End Sub


End Class
