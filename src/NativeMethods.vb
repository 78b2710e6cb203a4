''' <summary>
''' Windows API calls used by the bars (foreground window tests, input attachment) and the settings
''' window (window information, working set trimming).
''' </summary>
Friend Module NativeMethods

#Region " Structures "

    ''' <summary>
    ''' Screen point in pixels, laid out as the native POINT structure (two 32-bit fields, X first).
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)>
    Public Structure NativePoint
        Public X As Integer
        Public Y As Integer
    End Structure

#End Region

#Region " user32 "

    ''' <summary>
    ''' Returns IntPtr.Zero when no window is in the foreground, for instance while activation is
    ''' changing.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="GetForegroundWindow")>
    Friend Function GetForegroundWindow() As IntPtr
    End Function

    ''' <summary>
    ''' The point is passed by value, as the native function takes it.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="WindowFromPoint")>
    Friend Function WindowFromPoint(ByVal point As NativePoint) As IntPtr
    End Function

    ''' <summary>
    ''' Every attach (fAttach True) must be followed by a detach (fAttach False) with the same
    ''' thread ids.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="AttachThreadInput", SetLastError:=True)>
    Friend Function AttachThreadInput(ByVal idAttach As Integer, ByVal idAttachTo As Integer, ByVal fAttach As Boolean) As Boolean
    End Function

    ''' <summary>
    ''' Returns the id of the thread that created the window and writes its process id to
    ''' lpdwProcessId.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="GetWindowThreadProcessId", SetLastError:=True)>
    Friend Function GetWindowThreadProcessId(ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    End Function

    ''' <summary>
    ''' The wide form fills the buffer with at most nMaxCount characters, including the final
    ''' null, and returns the number of characters copied (0 on failure).
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="GetClassNameW", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, SetLastError:=True)>
    Private Function GetClassName(ByVal hWnd As IntPtr, ByVal lpClassName As System.Text.StringBuilder, ByVal nMaxCount As Integer) As Integer
    End Function

#End Region

#Region " kernel32 "

    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="GetCurrentThreadId")>
    Friend Function GetCurrentThreadId() As Integer
    End Function

    ''' <summary>
    ''' Passing -1 for both sizes removes as many pages as possible from the process's working set.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="SetProcessWorkingSetSize", SetLastError:=True)>
    Friend Function SetProcessWorkingSetSize(ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As IntPtr, ByVal dwMaximumWorkingSetSize As IntPtr) As Boolean
    End Function

#End Region

#Region " Shell Window Tests "

    ''' <summary>
    ''' True when the desktop (the program manager window, or the worker window that holds the
    ''' desktop icons while the wallpaper changes) is in the foreground.
    ''' </summary>
    Friend Function IsDesktopActive() As Boolean
        Return IsForegroundClass("Progman", "WorkerW")
    End Function

    ''' <summary>
    ''' True when the taskbar, on the primary or on a secondary screen, is in the foreground.
    ''' </summary>
    Friend Function IsTaskbarActive() As Boolean
        Return IsForegroundClass("Shell_TrayWnd", "Shell_SecondaryTrayWnd")
    End Function

    ''' <summary>
    ''' True when the start menu's host window (XP, Vista and 7) is in the foreground.
    ''' </summary>
    Friend Function IsStartMenuActive() As Boolean
        Return IsForegroundClass("DV2ControlHost")
    End Function

    ''' <summary>
    ''' True when the notification area's overflow window (7 and later) is in the foreground. A
    ''' click on the tray itself makes the taskbar the foreground window (see IsTaskbarActive).
    ''' </summary>
    Friend Function IsTrayActive() As Boolean
        Return IsForegroundClass("NotifyIconOverflowWindow")
    End Function

    ''' <summary>
    ''' Compares the foreground window's class name, ignoring case, with each of the given names.
    ''' No foreground window, or a class name that cannot be read, gives False.
    ''' </summary>
    Private Function IsForegroundClass(ByVal ParamArray classNames() As String) As Boolean
        Try
            Dim hWnd As IntPtr = GetForegroundWindow()
            If hWnd = IntPtr.Zero Then Return False
            Dim className As New System.Text.StringBuilder(256)
            If GetClassName(hWnd, className, className.Capacity) = 0 Then Return False
            For Each name As String In classNames
                If String.Equals(className.ToString(), name, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function

#End Region

End Module
