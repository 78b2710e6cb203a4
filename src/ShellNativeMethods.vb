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

End Module
