Imports System.Runtime.InteropServices

''' <summary>
''' 分层窗口：把位图连同逐像素透明度作为窗体内容（窗体须已设为 WS_EX_LAYERED）。
''' </summary>
Public Class LayeredWindow
    <StructLayout(LayoutKind.Sequential)>
    Private Structure POINTAPI
        Public x As Integer, y As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure SIZEAPI
        Public cx As Integer, cy As Integer
    End Structure

    ''' <summary>
    ''' Pack 1 keeps the four bytes contiguous, matching the native BLENDFUNCTION layout.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Private Structure BLENDFUNCTION
        Public BlendOp As Byte, BlendFlags As Byte, SourceConstantAlpha As Byte, AlphaFormat As Byte
    End Structure

    <DllImport("user32.dll")>
    Private Shared Function UpdateLayeredWindow(ByVal hwnd As IntPtr, ByVal hdcDst As IntPtr, ByRef pptDst As POINTAPI, ByRef psize As SIZEAPI, ByVal hdcSrc As IntPtr, ByRef pprSrc As POINTAPI, ByVal crKey As Integer, ByRef pblend As BLENDFUNCTION, ByVal dwFlags As Integer) As Boolean
    End Function
    <DllImport("user32.dll")>
    Private Shared Function GetDC(ByVal hWnd As IntPtr) As IntPtr
    End Function
    <DllImport("user32.dll")>
    Private Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
    End Function
    <DllImport("gdi32.dll")>
    Private Shared Function CreateCompatibleDC(ByVal hDC As IntPtr) As IntPtr
    End Function
    <DllImport("gdi32.dll")>
    Private Shared Function SelectObject(ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr
    End Function
    <DllImport("gdi32.dll")>
    Private Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
    End Function
    <DllImport("gdi32.dll")>
    Private Shared Function DeleteDC(ByVal hDC As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' The whole window image is replaced with bitmap in one call. The same call moves the window
    ''' to frm's current Left and Top and resizes it to the bitmap's size.
    ''' </summary>
    Public Sub SetBits(ByVal frm As Form, ByVal bitmap As Bitmap)
        ' The screen DC serves only as the model for the memory DC and as the destination
        ' argument.
        Dim screenDC As IntPtr = GetDC(IntPtr.Zero)
        Dim memDC As IntPtr = CreateCompatibleDC(screenDC)
        ' GetHbitmap creates a GDI bitmap handle, and the Finally block frees it with
        ' DeleteObject.
        Dim hBitmap As IntPtr = bitmap.GetHbitmap(Color.FromArgb(0))
        ' The previous bitmap is kept so that it can be selected back before deletion, since GDI
        ' will not delete a bitmap that is still selected into a DC.
        Dim oldBitmap As IntPtr = SelectObject(memDC, hBitmap)
        Try
            Dim size As New SIZEAPI With {.cx = bitmap.Width, .cy = bitmap.Height}
            Dim source As New POINTAPI
            Dim topPos As New POINTAPI With {.x = frm.Left, .y = frm.Top}
            ' AC_SRC_OVER with AC_SRC_ALPHA: the bitmap's own alpha; ULW_ALPHA = 2.
            Dim blend As New BLENDFUNCTION With {.BlendOp = 0, .BlendFlags = 0, .SourceConstantAlpha = 255, .AlphaFormat = 1}
            UpdateLayeredWindow(frm.Handle, screenDC, topPos, size, memDC, source, 0, blend, 2)
        Finally
            ' Cleanup runs in this order even if an exception occurs: release the screen DC,
            ' deselect the bitmap, delete the bitmap, then delete the memory DC.
            ReleaseDC(IntPtr.Zero, screenDC)
            SelectObject(memDC, oldBitmap)
            DeleteObject(hBitmap)
            DeleteDC(memDC)
        End Try
    End Sub
End Class
