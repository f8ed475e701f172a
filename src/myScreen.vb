Public Module myScreen
    Public Image As Bitmap
    Private ispick As Boolean = False
    Private bmp As Bitmap, g As Graphics

    ''' <summary>
    ''' 吸色触发
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="cur"></param>
    ''' <returns>鼠标样式</returns>
    Public Function PickColorDown(ByVal e As MouseEventArgs, ByVal cur As Cursor) As Cursor
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ispick = True
            Dim r = Screen.PrimaryScreen.Bounds
            If bmp IsNot Nothing Then bmp.Dispose()
            bmp = New Bitmap(r.Width, r.Height)
            g = Graphics.FromImage(bmp)
            ' The primary screen is captured once on press, so later moves read colours from this
            ' still image rather than the live screen.
            g.CopyFromScreen(New Point(0, 0), New Point(0, 0), New Size(r.Width, r.Height))
            g.Dispose()
            cur = Cursors.Cross
            Return cur
        End If
    End Function

    ''' <summary>
    ''' 吸色移动
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="but">需要传入相应的控件</param>
    ''' <returns>鼠标当处像素点颜色</returns>
    Public Function PickColorMove(ByVal e As MouseEventArgs, ByVal but As PictureBox) As Color
        Dim pt = New Point(e.X, e.Y)
        If ispick Then
            ' Screen coordinates index the snapshot directly because it was copied from origin
            ' (0,0), and a point off the primary screen takes its nearest edge; while not picking,
            ' the default Color is returned.
            Dim x = Math.Min(Math.Max(but.PointToScreen(pt).X, 0), bmp.Width - 1)
            Dim y = Math.Min(Math.Max(but.PointToScreen(pt).Y, 0), bmp.Height - 1)
            Return bmp.GetPixel(x, y)
        End If
    End Function

    Public Function PickColorUp(ByVal cur As Cursor) As Cursor
        ispick = False
        cur = Cursors.Default
        Return cur
    End Function

End Module
