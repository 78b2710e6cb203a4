''' <summary>
''' Process-wide defaults shared by every caller; nothing here loads or saves them.
''' </summary>
Friend Module AppSettings

    Friend IsStartingUp As Boolean = True
    Friend IsWindowLoading As Boolean = False
    ''' <summary>
    ''' Built once, when the module is first used, under the roaming ApplicationData folder.
    ''' </summary>
    Friend LogFilePath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName, Application.ProductName & StringTable.GetString(-2071406602))
    Friend LogInfoEntries As Boolean = False
    ''' <summary>
    ''' 1048576 bytes = 1024 × 1024, one MiB.
    ''' </summary>
    Friend MaxLogBytes As Integer = 1048576
    Friend RollLogByDate As Boolean = True
    Friend StartedMinimized As Boolean = False
    Friend UseProfileFolder As Boolean = False
    Friend UseProgramFolder As Boolean = False
    Friend IsApplyingSettings As Boolean = False
    ''' <summary>
    ''' These three have no initializer, so they start at 0.
    ''' </summary>
    Friend FadeOutAmount As Double
    Friend FadeInAmount As Double
    Friend OpacityLevel As Double
    Friend IsCompact As Boolean = False
    Friend DebugMode As Boolean = False
    Friend StartupFailed As Boolean = False
    Friend AlignImageTopLeft As Boolean = True
    Friend IsFillingScreenList As Boolean = False
    Friend IsRestoringDefaults As Boolean = False

    ''' <summary>
    ''' Information entries reach the file only when LogInfoEntries is on; errors and critical
    ''' ones always do.
    ''' </summary>
    Friend Enum LogLevel
        Information
        [Error]
        Critical
        Info = Information
        Err = [Error]
    End Enum

    Private ReadOnly _logLock As New Object

    ''' <summary>
    ''' Writes one line to the debug output and, when writeLog is set, to the log file LogFilePath.
    ''' Before a line is appended, a file past MaxLogBytes is moved to a dated name
    ''' (RollLogByDate) or cleared. Never throws, and reads no settings store, since the stores log
    ''' through here. The folder is the stores' to make, so a line after Cleanup is not written.
    ''' </summary>
    Friend Sub Log(ByVal message As String, ByVal writeLog As Boolean, ByVal level As LogLevel)
        Try
            Dim line As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & ControlChars.Tab & level.ToString() & ControlChars.Tab & message
            Debug.WriteLine(line)
            If Not writeLog OrElse (level = LogLevel.Information AndAlso Not LogInfoEntries) Then Return
            SyncLock _logLock
                Dim logFile As New IO.FileInfo(LogFilePath)
                If logFile.Exists AndAlso logFile.Length > MaxLogBytes Then
                    If RollLogByDate Then
                        logFile.MoveTo(IO.Path.Combine(logFile.DirectoryName, IO.Path.GetFileNameWithoutExtension(logFile.Name) & Now.ToString("yyyyMMddHHmmss") & logFile.Extension))
                    Else
                        IO.File.WriteAllText(LogFilePath, String.Empty, System.Text.Encoding.Default)
                    End If
                End If
                IO.File.AppendAllText(LogFilePath, line & vbCrLf, System.Text.Encoding.Default)
            End SyncLock
        Catch ex As Exception
            Debug.WriteLine(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Trims the working set after a window or bar hides.
    ''' </summary>
    Friend Sub ApplyCompact()
        Try
            GC.Collect()
            GC.WaitForPendingFinalizers()
            NativeMethods.SetProcessWorkingSetSize(Process.GetCurrentProcess().Handle, New IntPtr(-1), New IntPtr(-1))
        Catch ex As Exception
            Log(ex.ToString(), True, LogLevel.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the global store again from its file and refreshes the flags mirrored from it.
    ''' </summary>
    Friend Sub Reload()
        With My.Application.SettingsStore
            .Load()
            MaxLogBytes = CInt(.GetValue(StringTable.GetString(-2071414514)))
            LogInfoEntries = CBool(.GetValue(StringTable.GetString(-2071414413)))
            RollLogByDate = CBool(.GetValue(StringTable.GetString(-2071414512)))
            IsCompact = CBool(.GetValue(StringTable.GetString(-2071414377)))
            FadeInAmount = CDbl(.GetValue(StringTable.GetString(-2071413742)))
            FadeOutAmount = CDbl(.GetValue(StringTable.GetString(-2071413299)))
            OpacityLevel = CDbl(.GetValue(StringTable.GetString(-2071413280)))
        End With
    End Sub

    ''' <summary>
    ''' Turns start with Windows on (a shell link to this program in the Startup folder) or off.
    ''' </summary>
    Friend Sub SetStartWithWindows(ByVal startWithWindows As Boolean)
        Dim fileName As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), Application.ProductName & StringTable.GetString(-2071416912))
        Try
            If startWithWindows Then
                Dim shell As IWshRuntimeLibrary.WshShell = New IWshRuntimeLibrary.WshShellClass
                Dim link As IWshRuntimeLibrary.WshShortcut = CType(shell.CreateShortcut(fileName), IWshRuntimeLibrary.WshShortcut)
                link.TargetPath = Application.ExecutablePath
                link.WorkingDirectory = Application.StartupPath
                link.Save()
            ElseIf IO.File.Exists(fileName) Then
                IO.File.Delete(fileName)
            End If
        Catch ex As Exception
            Log(ex.ToString(), True, LogLevel.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A typed path with its alternate separators turned into the directory separator, and its
    ''' quotes trimmed; String.Empty for an empty path or on error.
    ''' </summary>
    Friend Function ReplaceSeparatorSlashes(ByVal path As String) As String
        Try
            If path.Trim() = String.Empty Then Return String.Empty
            Return path.Trim().Trim(""""c).Replace(IO.Path.AltDirectorySeparatorChar, IO.Path.DirectorySeparatorChar)
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Index of the primary display in Screen.AllScreens.
    ''' </summary>
    Friend Function PrimaryScreenIndex() As Integer
        Return Array.IndexOf(Screen.AllScreens, Screen.PrimaryScreen)
    End Function

    ''' <summary>
    ''' Number of the primary display, counted from 1.
    ''' </summary>
    Friend ReadOnly Property PrimaryDisplayNumber As Integer
        Get
            Return PrimaryScreenIndex() + 1
        End Get
    End Property

    ''' <summary>
    ''' Displays beyond the first; shown plus one as the display count.
    ''' </summary>
    Friend ReadOnly Property ExtraDisplayCount As Integer
        Get
            Return Screen.AllScreens.Length - 1
        End Get
    End Property

End Module
