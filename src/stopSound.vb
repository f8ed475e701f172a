''' <summary>
''' Draws the stop image onto the form through LayeredWindow and places it near the right edge of
''' the primary screen; a click sets the stop flags, stops My.Computer.Audio playback and closes the
''' form.
''' </summary>
Public Class stopSound
    Dim exitS As Boolean

    ''' <summary>
    ''' 窗体加载
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub stopSound_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim img As Bitmap = My.Resources.Resource._Stop
        Me.Size = New Size(img.Width, img.Height)
        Dim imgP As Bitmap = New Bitmap(img)
        SetWindowLong(CInt(Me.Handle), (-20), 524288)
        Dim layered As New LayeredWindow()
        layered.SetBits(Me, imgP)
        ' For a 1920x1080 screen and a 200x100 form: X = 1920-200-100 = 1620 and Y = 540-50 = 490,
        ' so the form sits 100 pixels from the right edge, centred vertically.
        Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width - Me.Width - 100), CInt(Screen.PrimaryScreen.Bounds.Height / 2 - Me.Height / 2))
    End Sub

    ''' <summary>
    ''' 关闭提示声音
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub stopSound_Click(sender As Object, e As EventArgs) Handles Me.Click
        exitS = True
        isStop = True
        My.Computer.Audio.Stop()
        Me.Close()
    End Sub

End Class
