' Repositions a color dialog when its window is shown so that its bottom-right corner aligns with
' infoFrm's, clamped to the primary screen, then lets the base hook handle every message.
Imports System.Runtime.InteropServices

Public Class ColorDialog2
    Inherits ColorDialog
    Private Const WM_SIZE As Integer = &H5
    Private Const WM_ACTIVATE As Integer = &H6
    Private Const WM_SHOWWINDOW As Integer = &H18
    Private iRect As RECT

    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    Private Shared Function GetWindowRect(ByVal hWnd As IntPtr, ByVal lpRect As RECT) As Integer
    End Function

    <DllImport("user32.dll")> _
   Private Shared Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndlnsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal Flags As Integer) As Boolean
    End Function


    Protected Overrides Function HookProc(ByVal hWnd As System.IntPtr, ByVal msg As Integer, ByVal wparam As System.IntPtr, ByVal lparam As System.IntPtr) As System.IntPtr

        If msg = WM_SHOWWINDOW Then

            '调整窗体位置使整个窗体可以完全显示

            Dim Left As Integer = infoFrm.Left + infoFrm.Width - 524

            Dim Top As Integer = infoFrm.Top + infoFrm.Height - 418

            If infoFrm.Left <= 0 Then Left = 0

            If infoFrm.Top <= 0 Then Top = 0

            ' This check and the next run after the zero clamps, so a form overhanging the screen
            ' edge overrides them.
            If infoFrm.Left + infoFrm.Width > Screen.PrimaryScreen.Bounds.Width Then Left = Screen.PrimaryScreen.Bounds.Width - 524

            If infoFrm.Top + infoFrm.Height > Screen.PrimaryScreen.Bounds.Height Then Top = Screen.PrimaryScreen.Bounds.Height - 418

            ' Flag 1 is SWP_NOSIZE, so the zero size is ignored and only the position changes.
            SetWindowPos(hWnd, IntPtr.Zero, Left, Top, 0, 0, 1)

        End If

        ' Forwarding every message keeps the base dialog's own handling.
        Return MyBase.HookProc(hWnd, msg, wparam, lparam)

    End Function

End Class
