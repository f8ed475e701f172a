Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

''' <summary>
''' 公用函数：配置文件、加密、颜色、声音、开机启动、网络时间和窗口 API。
''' </summary>
Public Module BSAPI
#Region "Windows API"
    <DllImport("user32.dll")>
    Public Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As IntPtr
    End Function
    <DllImport("user32.dll")>
    Public Function ReleaseCapture() As Boolean
    End Function
    <DllImport("user32.dll")>
    Public Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function
    <DllImport("user32.dll")>
    Public Function SetWindowLong(ByVal hWnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    End Function
    <DllImport("user32.dll")>
    Private Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
    End Function
    <DllImport("kernel32.dll")>
    Private Function SetLocalTime(ByRef lpSystemTime As SYSTEMTIME) As Boolean
    End Function

    ''' <summary>
    ''' Field order and 16-bit width mirror the Win32 SYSTEMTIME structure that SetLocalTime reads,
    ''' so the fields must not be reordered or widened.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure SYSTEMTIME
        Public wYear As Short, wMonth As Short, wDayOfWeek As Short, wDay As Short
        Public wHour As Short, wMinute As Short, wSecond As Short, wMilliseconds As Short
    End Structure

    ''' <summary>置顶或取消置顶，不移动、不改变大小、不激活。</summary>
    Public Sub SetTopMostWindow(ByVal handle As IntPtr, ByVal onTop As Boolean)
        ' -1 and -2 are HWND_TOPMOST and HWND_NOTOPMOST. Flags 1, 2 and &H10 are SWP_NOSIZE,
        ' SWP_NOMOVE and SWP_NOACTIVATE, which is why the position and size arguments can all be
        ' zero.
        SetWindowPos(handle, New IntPtr(If(onTop, -1, -2)), 0, 0, 0, 0, &H1 Or &H2 Or &H10)
    End Sub

    ''' <summary>设置本机时间，被拒绝时返回 False。</summary>
    Public Function SyncTime(ByVal time As Date) As Boolean
        Dim st As New SYSTEMTIME With {.wYear = time.Year, .wMonth = time.Month, .wDay = time.Day, .wDayOfWeek = time.DayOfWeek,
            .wHour = time.Hour, .wMinute = time.Minute, .wSecond = time.Second, .wMilliseconds = time.Millisecond}
        ' SetLocalTime reads the fields as local time, and it returns False when the process may
        ' not change the clock.
        Return SetLocalTime(st)
    End Function
#End Region

#Region "配置文件"
    Private Function IniPath(ByVal file As String) As String
        ' INI names are resolved against the program folder, not the current directory.
        Return Path.Combine(Application.StartupPath, file)
    End Function

    ''' <summary>读取 [section] 下 key 的值，没有时返回 ""。</summary>
    Public Function ReadStrFromINI(ByVal section As String, ByVal key As String, ByVal file As String) As String
        If Not IO.File.Exists(IniPath(file)) Then Return ""
        Dim inSection As Boolean = False
        For Each line As String In IO.File.ReadAllLines(IniPath(file), Encoding.UTF8)
            Dim t As String = line.Trim
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                ' Each header turns inSection on or off, so keys match only between the wanted
                ' header and the next one. Names are trimmed and compared case-sensitively.
                inSection = (t.Substring(1, t.Length - 2).Trim = section)
            ElseIf inSection AndAlso t.Contains("=") AndAlso t.Substring(0, t.IndexOf("=")).Trim = key Then
                Return t.Substring(t.IndexOf("=") + 1).Trim
            End If
        Next
        Return ""
    End Function

    Public Function ReadIntFromINI(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer, ByVal file As String) As Integer
        Dim value As String = ReadStrFromINI(section, key, file)
        ' IsNumeric also accepts decimal text, which CInt rounds, so "3.7" gives 4. Empty or
        ' non-numeric text gives defaultValue, and numeric text beyond the Integer range makes
        ' CInt throw.
        Return If(IsNumeric(value), CInt(value), defaultValue)
    End Function

    ''' <summary>写入 [section] 下的 key=value，没有该节或该键时添加。</summary>
    Public Sub WriteINI(ByVal section As String, ByVal key As String, ByVal value As String, ByVal file As String)
        Dim lines As New List(Of String)
        If IO.File.Exists(IniPath(file)) Then lines.AddRange(IO.File.ReadAllLines(IniPath(file), Encoding.UTF8))
        Dim sectionAt As Integer = lines.FindIndex(Function(l) l.Trim = "[" & section & "]")
        If sectionAt = -1 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            Dim i As Integer = sectionAt + 1
            ' The scan ends at the next header. A matching key is overwritten in place, and Exit
            ' Do leaves i on that line.
            Do While i < lines.Count AndAlso Not lines(i).Trim.StartsWith("[")
                If lines(i).Contains("=") AndAlso lines(i).Substring(0, lines(i).IndexOf("=")).Trim = key Then
                    lines(i) = key & "=" & value
                    Exit Do
                End If
                i += 1
            Loop
            ' When no key was replaced, i sits on the next header or at the end, and the new pair
            ' is inserted there. For example, adding b=2 to "[Data]", "a=1", "[Other]" puts it at
            ' index 2, ahead of "[Other]".
            If i = lines.Count OrElse lines(i).Trim.StartsWith("[") Then lines.Insert(i, key & "=" & value)
        End If
        ' The file is rewritten whole, as UTF-8 without a byte order mark.
        IO.File.WriteAllLines(IniPath(file), lines, New UTF8Encoding(False))
    End Sub
#End Region

#Region "DES 加密"
    Private Function NewDes(ByVal key As String, ByVal iv As String) As DESCryptoServiceProvider
        ' DES needs an 8-byte key and IV, so key and iv must each encode to exactly 8 UTF-8 bytes
        ' or setting them throws. Mode and padding stay at the CBC and PKCS7 defaults.
        Return New DESCryptoServiceProvider With {.Key = Encoding.UTF8.GetBytes(key), .IV = Encoding.UTF8.GetBytes(iv)}
    End Function

    ''' <summary>DES-CBC、PKCS7，UTF-8 文本，输出 Base64。</summary>
    Public Function EncryptDes(ByVal text As String, ByVal key As String, ByVal iv As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(text)
        Using des = NewDes(key, iv)
            ' PKCS7 always adds 1 to 8 bytes of padding, so 5 bytes of UTF-8 text encrypt to 8
            ' bytes and 8 bytes encrypt to 16, before Base64 encoding.
            Return Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    ''' <summary>密钥不对或密文损坏时抛出异常。</summary>
    Public Function DecryptDes(ByVal text As String, ByVal key As String, ByVal iv As String) As String
        Dim data As Byte() = Convert.FromBase64String(text)
        Using des = NewDes(key, iv)
            Return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function
#End Region

#Region "颜色"
    ''' <summary>VB 的 RGB 整数：红在低字节，如 3874305 为 1,30,59。</summary>
    Public Function GetR(ByVal rgbText As String) As Integer
        Return CInt(rgbText) And &HFF
    End Function

    Public Function GetG(ByVal rgbText As String) As Integer
        ' Shifting right 8 bits turns 3874305 into 15134, and masking that leaves 30.
        Return (CInt(rgbText) >> 8) And &HFF
    End Function

    Public Function GetB(ByVal rgbText As String) As Integer
        Return (CInt(rgbText) >> 16) And &HFF
    End Function

    Public Function ColorFromRGB(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As Integer
        ' RGB packs r + g*256 + b*65536, the inverse of GetR, GetG and GetB, so RGB(1, 30, 59) is
        ' 3874305.
        Return RGB(r, g, b)
    End Function

    ''' <summary>颜色对话框：确定时返回所选颜色，取消时返回 Color.Empty。</summary>
    Public Function GetDialogColor() As Color
        Using dlg As New ColorDialog2 With {.AllowFullOpen = True, .FullOpen = True}
            Return If(dlg.ShowDialog() = DialogResult.OK, dlg.Color, Color.Empty)
        End Using
    End Function
#End Region

#Region "文件和声音"
    ''' <summary>读入图片后不占用文件。</summary>
    Public Function SafeImageFromFile(ByVal path As String) As Image
        ' The bytes are read into memory and copied into a new Bitmap, so the file is not held
        ' open and the returned image does not depend on the disposed source. The caller owns the
        ' returned image.
        Using img As Image = System.Drawing.Image.FromStream(New MemoryStream(IO.File.ReadAllBytes(path)))
            Return New Bitmap(img)
        End Using
    End Function

    Public Function Bool_FileExist(ByVal path As String) As Boolean
        Return IO.File.Exists(path)
    End Function

    Public Function Bool_DirExist(ByVal path As String) As Boolean
        Return Directory.Exists(path)
    End Function

    ''' <summary>播放程序目录下的 WAV 文件（语音和音效共用）。</summary>
    Public Sub Play_Music(ByVal path As String, ByVal mode As AudioPlayMode)
        Dim full As String = IO.Path.Combine(Application.StartupPath, path)
        If IO.File.Exists(full) Then My.Computer.Audio.Play(full, mode)
    End Sub
#End Region

#Region "开机启动"
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    Public Sub 开机启动(ByVal name As String, ByVal path As String, ByVal enable As Boolean)
        Try
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKey)
                If enable Then
                    ' The path is stored in quotes so that a path with spaces is read as one
                    ' command.
                    key.SetValue(name, """" & path & """")
                Else
                    key.DeleteValue(name, False)
                End If
            End Using
            ' allowed開机 records whether the registry change succeeded. Any exception, such as
            ' denied access, clears it.
            allowed开机 = True
        Catch
            allowed开机 = False
        End Try
    End Sub

    Public Function 开机启动状态(ByVal name As String) As Boolean
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey)
            ' OpenSubKey gives Nothing when the key is absent, and this check turns that into
            ' False.
            Return key IsNot Nothing AndAlso key.GetValue(name) IsNot Nothing
        End Using
    End Function
#End Region

#Region "网络"
    ''' <summary>
    ''' 网络时间：config.ini 中 [Data] NetTimeUrl 所指网址应答的 Date 头，取不到时返回 "0"。
    ''' </summary>
    Public Function GetNetDateTime() As String
        Dim url As String = ReadStrFromINI("Data", "NetTimeUrl", "config.ini")
        If url = "" Then url = "http://www.baidu.com"
        Try
            Dim request = CType(WebRequest.Create(url), HttpWebRequest)
            request.Method = "HEAD"
            request.Timeout = 3000
            Using response = request.GetResponse()
                ' The Date header is in GMT. Date.Parse converts it to local time, and ToString
                ' formats it with the current culture.
                Return Date.Parse(response.Headers("Date"), Globalization.CultureInfo.InvariantCulture).ToString()
            End Using
        Catch
            ' Any failure, including an error status, a timeout or a missing Date header, returns
            ' "0", so callers must check for it before parsing.
            Return "0"
        End Try
    End Function

    ''' <summary>网页源码；失败时抛出异常。</summary>
    Public Function GetWebPageSource(ByVal url As String) As String
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            Return client.DownloadString(url)
        End Using
    End Function
#End Region

#Region "窗体位置和外形"
    Public Enum 方向
        右下
    End Enum

    ''' <summary>任务栏所在边（"上"、"下"、"左"、"右"）和它的厚度。</summary>
    Public Function 任务栏方向和高度(ByRef height As Integer) As String
        Dim work As Rectangle = Screen.PrimaryScreen.WorkingArea, bounds As Rectangle = Screen.PrimaryScreen.Bounds
        ' Edges are tested top, left, right, then bottom. Bottom is also the answer when the
        ' working area fills the screen, with height 0.
        If work.Top > bounds.Top Then
            height = work.Top - bounds.Top : Return "上"
        ElseIf work.Left > bounds.Left Then
            height = work.Left - bounds.Left : Return "左"
        ElseIf work.Right < bounds.Right Then
            height = bounds.Right - work.Right : Return "右"
        End If
        height = bounds.Bottom - work.Bottom
        Return "下"
    End Function

    ''' <summary>把窗体放到工作区的一角，离边缘 margin 像素。</summary>
    Public Sub 窗体位置(ByVal frm As Form, ByVal margin As Integer, ByVal where As 方向)
        Dim work As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' The form goes to the bottom-right corner. For example, a work area with right 1920 and
        ' bottom 1040, a 300×200 form and margin 10 give (1610, 830).
        frm.Location = New Point(work.Right - frm.Width - margin, work.Bottom - frm.Height - margin)
    End Sub

    ''' <summary>四角为半径 6 的圆弧的路径。</summary>
    Public Function RoundRectangle(ByVal rect As Rectangle) As GraphicsPath
        ' d is the arc diameter, which gives a corner radius of 6. A rectangle under 12 pixels on
        ' a side makes the arcs overlap.
        Dim d As Integer = 12
        Dim path As New GraphicsPath()
        path.AddArc(rect.X, rect.Y, d, d, 180, 90)
        path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
        path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
        path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    Public Sub SetRoundFrm(ByVal frm As Form)
        ' The region is built from the current size, so it must be set again after the form is
        ' resized.
        frm.Region = New Region(RoundRectangle(New Rectangle(0, 0, frm.Width, frm.Height)))
    End Sub
#End Region
End Module
