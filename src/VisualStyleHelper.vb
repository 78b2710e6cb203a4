' Two checks that visual styles are in use. Both need Windows NT 5.1 or later, an active theme
' applied to this application and a comctl32 version above 5. The supported check first loads a
' library and looks up an export, and it frees the library on both outcomes.
Imports System.Environment

Friend Module VisualStyleHelper

    Private Structure DllVersionInfo
        Dim Size, MajorVersion, MinorVersion, BuildNumber, PlatformId As Int32
    End Structure

    Friend Function IsVisualStyleSupported() As Boolean 'Supports XP styles/themes.
        Dim dvi As DllVersionInfo
        Dim os As OperatingSystem = OSVersion
        ' And binds tighter than Or here, so 5.0 fails while 5.1 and 6.0 pass.
        If os.Platform = PlatformID.Win32NT AndAlso (os.Version.Major = 5 And os.Version.Minor >= 1 Or os.Version.Major > 5) Then
            Dim strDLLPath = StringTable.GetString(-2071410261)
            Dim hModule = LoadLibrary(strDLLPath)
            If Not hModule.Equals(System.IntPtr.Zero) Then
                ' A missing export skips the theme checks, and the function returns False.
                If GetProcAddress(hModule, StringTable.GetString(-2071410247)).Equals(System.IntPtr.Zero) Then
                Else
                    If IsThemeActive() = True AndAlso IsAppThemed() = True Then
                        ' DllGetVersion needs the structure size set first; five Int32 fields give
                        ' 20 bytes, and a zero return means success.
                        dvi.Size = Len(dvi)
                        If DllGetVersion(dvi) = 0 Then
                            If dvi.MajorVersion > 5 Then
                                FreeLibrary(hModule)
                                IsVisualStyleSupported = True
                                Exit Function
                            End If
                        End If
                    End If
                End If
            Else
            End If
            FreeLibrary(hModule)
        End If

        IsVisualStyleSupported = False
    End Function

    Private Declare Function DllGetVersion Lib "comctl32.dll" (ByRef pdvi As DllVersionInfo) As Int32
    ''' <summary>
    ''' The ANSI entry point, so the library name is passed as an ANSI string.
    ''' </summary>
    Private Declare Function LoadLibrary Lib "kernel32.dll" Alias "LoadLibraryA" (ByVal lpLibFileName As String) As IntPtr
    Private Declare Function GetProcAddress Lib "kernel32.dll" (ByVal hModule As IntPtr, ByVal lpProcName As String) As IntPtr
    Private Declare Function FreeLibrary Lib "kernel32.dll" (ByVal hLibModule As IntPtr) As Boolean
    Private Declare Function IsThemeActive Lib "uxtheme.dll" () As Boolean
    Private Declare Function IsAppThemed Lib "uxtheme.dll" () As Boolean

    Friend Function IsVisualStyleEnabled() As Boolean
        Dim dvi As DllVersionInfo
        Dim os As OperatingSystem = OSVersion
        ' Same version, theme and comctl32 checks as IsVisualStyleSupported, without loading any
        ' library.
        If os.Platform = PlatformID.Win32NT AndAlso (os.Version.Major = 5 And os.Version.Minor >= 1 Or os.Version.Major > 5) Then
            dvi.Size = Len(dvi)
            If DllGetVersion(dvi) = 0 Then
                If dvi.MajorVersion > 5 AndAlso IsThemeActive() = True AndAlso IsAppThemed() = True Then
                    IsVisualStyleEnabled = True
                    Exit Function
                End If
            End If
        End If

        IsVisualStyleEnabled = False
    End Function

End Module
