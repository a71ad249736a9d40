' Stand-in for the two user32.dll functions the Calculator button calls, FindWindow and
' SetWindowPos, which can't be had here. It works on the X display through libX11: FindWindow
' looks for a top-level window by its title (WM_NAME), two levels down for window managers that
' reparent, and gives its X window id (0 when none); SetWindowPos raises that window.
Public Module User32

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal display As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr, ByRef name As IntPtr) As Integer
    Private Declare Function XMapRaised Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal display As IntPtr) As Integer
    Private Declare Function XFree Lib "libX11.so.6" (ByVal data As IntPtr) As Integer

    Private ReadOnly Display As IntPtr = XOpenDisplay(IntPtr.Zero)

    ' lpClassName is not used: the code passes vbNullString.
    Public Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
        Return CInt(FindByName(XDefaultRootWindow(Display), lpWindowName, 3))
    End Function

    ' hWndInsertAfter -1 (HWND_TOPMOST) and the flags 3 (no move, no size) come down to a raise.
    Public Function SetWindowPos(ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
        XMapRaised(Display, New IntPtr(hWnd))
        XFlush(Display)
        Return 1
    End Function

    Private Function FindByName(ByVal parent As IntPtr, ByVal title As String, ByVal depth As Integer) As Long
        Dim root, up, list As IntPtr
        Dim count As Integer
        Dim found As Long = 0

        If XQueryTree(Display, parent, root, up, list, count) = 0 Then Return 0
        For i As Integer = 0 To count - 1
            Dim w As IntPtr = Marshal.ReadIntPtr(list, i * IntPtr.Size)
            Dim name As IntPtr
            If XFetchName(Display, w, name) <> 0 Then
                If Marshal.PtrToStringAnsi(name) = title Then found = w.ToInt64()
                XFree(name)
            End If
            If found = 0 AndAlso depth > 1 Then found = FindByName(w, title, depth - 1)
            If found <> 0 Then Exit For
        Next
        If list <> IntPtr.Zero Then XFree(list)
        Return found
    End Function

End Module
