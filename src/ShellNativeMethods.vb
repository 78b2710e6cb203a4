Imports System.Runtime.InteropServices

Friend Module ShellNativeMethods

    ''' <summary>
    ''' CharSet.Auto matches the structure's CharSet, so both sides use the same string width.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="SHGetFileInfo", CharSet:=CharSet.Auto)>
    Private Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As ShellFileInfo, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    End Function

    <DllImport("comctl32.dll", EntryPoint:="ImageList_GetIcon", SetLastError:=True)>
    Private Function ImageList_GetIcon(ByVal himl As IntPtr, ByVal i As Integer, ByVal flags As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' Icon handles returned by the shell or an image list belong to the caller until passed here.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="DestroyIcon", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Function DestroyIcon(ByVal hIcon As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Field order and the 260 and 80 character buffers must match the native SHFILEINFO layout, or
    ''' the returned data is misread.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Private Structure ShellFileInfo
        Dim IconHandle As IntPtr 'Handle to icon.
        Dim IconIndex As Int32 'Image list index of icon.
        Dim Attributes As Int32 'File attributes.
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Dim DisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Dim TypeName As String
    End Structure

    Private Const SHGFI_ICON As Integer = &H100
    Private Const SHGFI_LARGEICON As Integer = &H0
    Private Const SHGFI_SMALLICON As Integer = &H1

    ''' <summary>
    ''' The shell's icon for a file or folder, small (16x16) or large (32x32). The returned Icon is
    ''' a copy that owns its data, because the shell's handle is destroyed before returning.
    ''' Nothing when the shell gives no icon.
    ''' </summary>
    Public Function GetIcon(ByVal path As String, ByVal small As Boolean) As Icon
        Try
            Dim info As New ShellFileInfo
            Dim flags As Integer = SHGFI_ICON Or If(small, SHGFI_SMALLICON, SHGFI_LARGEICON)
            If SHGetFileInfo(path, 0, info, Marshal.SizeOf(info), flags) = IntPtr.Zero OrElse info.IconHandle = IntPtr.Zero Then Return Nothing
            Try
                Using shellIcon As Icon = Icon.FromHandle(info.IconHandle)
                    Return CType(shellIcon.Clone(), Icon)
                End Using
            Finally
                DestroyIcon(info.IconHandle)
            End Try
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as GetIcon; the name the recent file menu uses.
    ''' </summary>
    Public Function IconFromFilePath(ByVal path As String, ByVal small As Boolean) As Icon
        Return GetIcon(path, small)
    End Function

End Module
