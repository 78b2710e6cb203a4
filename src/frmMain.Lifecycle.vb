' Runs the main window's startup and shutdown. On Load it loads settings, sets up the title, tray
' icon and fade timers, loads and resets the bars, and applies settings. If loading or applying
' settings fails, it can delete the configuration file and exit. The StartupFailed flag set here
' is read by the FormClosing handler to decide whether anything is saved. The first Shown event
' hides a window that started minimized or hidden, and WndProc turns minimize requests into a
' fade-out through HideSettingsWindow.
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits Form

    'Startup and shutdown of the main window
    '------------------------------------------------------------------------------

    Private Sub InitializeWindow(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Everything runs inside one Try, so an unexpected exception reaches the outer Catch,
        ' which logs it, shows a message, sets StartupFailed and exits. The Finally clears both
        ' loading flags on every path, including the early Returns.
        Try
            IsWindowLoading = True
            Dim startMessage As String = GetString(-2071399626)
            Dim writeLog As Boolean = True
            Log(startMessage, writeLog, LogLevel.Info)
            ' On a failed LoadSettings the user is asked whether to delete the configuration file.
            ' Yes deletes it if present and exits; No falls through and startup continues.
            If Not LoadSettings() Then
                Dim questionParts(4) As String
                questionParts(0) = GetString(-2071399223)
                questionParts(1) = Application.ProductName
                questionParts(2) = GetString(-2071399261)
                questionParts(3) = Application.ProductName
                questionParts(4) = GetString(-2071416948)
                Dim resetConfirmed As Boolean
                ' The question joins five fragments with the product name inserted twice. The
                ' comparison makes resetConfirmed True only for the Yes button.
                resetConfirmed = (MsgBox(String.Concat(questionParts), MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes)
                If resetConfirmed Then
                    Try
                        'Delete configuration file
                        If IO.File.Exists(My.Application.SettingsStore.GetFilePath()) Then
                            IO.File.Delete(My.Application.SettingsStore.GetFilePath())
                            'Ensure deletion
                            resetConfirmed = IO.File.Exists(My.Application.SettingsStore.GetFilePath())
                            If resetConfirmed = False Then
                                Dim infoParts(4) As String
                                infoParts(0) = GetString(-2071399320)
                                infoParts(1) = Application.ProductName
                                infoParts(2) = GetString(-2071399371)
                                infoParts(3) = Application.ProductName
                                infoParts(4) = GetString(-2071399365)
                                MsgBox(String.Concat(infoParts), MsgBoxStyle.Information, Nothing)
                            End If
                        End If
                    Catch deleteError As Exception
                        ' The user sees only the exception message, while the log entry also
                        ' appends the full exception text from ToString.
                        Dim errorMessage As String = GetString(-2071398923) + Application.ProductName + GetString(-2071399017) + _
                                                deleteError.Message
                        Log(errorMessage + GetString(-2071413321) + deleteError.ToString, True, LogLevel.Err)
                        MsgBox(errorMessage, MsgBoxStyle.Critical, Nothing)
                    End Try
                    ' Every exit path during startup sets StartupFailed first, so ConfirmClose
                    ' skips saving the settings and the bars. Application.Exit closes with a
                    ' reason other than UserClosing, so no confirmation is asked.
                    StartupFailed = True
                    Application.Exit()
                    Return
                End If
            End If
            ' The title is the product name, a fragment and the version. Debug mode may append a
            ' suffix below, and the tray icon's text is built from this title.
            Text = Application.ProductName + GetString(-2071412885) + Application.ProductVersion
            Icon = AppResources.WindowIcon()
            Cursor = Cursors.WaitCursor
            ' Outside debug mode the debug tab is taken out of MainTabs; the Contains check means
            ' removal is only tried when the tab is present.
            If DebugMode Then
                Log(GetString(-2071399008), True, LogLevel.Info)
            Else
                If MainTabs.TabPages.Contains(tabDebug) Then
                    MainTabs.TabPages.Remove(tabDebug)
                End If
            End If
            If DebugMode Then
                Text = Text + GetString(-2071399098)
            End If
            ' These three controls start hidden in every mode; debug mode does not show them.
            txtDebug.Visible = False
            ToolStripSeparator1.Visible = False
            SettingsChangedMenuItem.Visible = False
            Try
                ' Each fade interval comes from the settings store. If the stored value can't be
                ' converted by CInt, the timer falls back to 10 ms. For example, a stored 25 gives
                ' a 25 ms tick, while a non-numeric value throws and gives 10.
                FadeInTimer.Interval = CInt(My.Application.SettingsStore.GetValue(GetString(-2071413638)))
            Catch fadeInError As Exception
                Dim fadeInMessage As String = GetString(-2071399081) + fadeInError.Message
                FadeInTimer.Interval = 10
            End Try
            Try
                FadeOutTimer.Interval = CInt(My.Application.SettingsStore.GetValue(GetString(-2071413706)))
            Catch fadeOutError As Exception
                Dim fadeOutMessage As String = GetString(-2071399168) + fadeOutError.Message
                FadeOutTimer.Interval = 10
            End Try
            ' A window that starts minimized sets StartedMinimized. That skips the fade-in and keeps
            ' the window minimized.
            If WindowState = FormWindowState.Minimized Then
                StartedMinimized = True
            End If
            ' The fade-in runs only when the window didn't start minimized and the start-hidden
            ' setting is off. The window is disabled and its tabs hidden during the fade, and it
            ' is put back to Normal so the fade is visible.
            If StartedMinimized = False AndAlso My.Application.SettingsStore.GetValue(GetString(-2071414780)) = False Then
                Enabled = False
                MainTabs.Visible = False
                If WindowState <> FormWindowState.Normal Then
                    WindowState = FormWindowState.Normal
                End If
                FadeIn()
                ' Load blocks here until the fade timer disables itself. DoEvents keeps pumping
                ' messages so the timer's ticks still run; without the loop, startup would
                ' continue while the window is still fading.
                Do While FadeInTimer.Enabled
                    Application.DoEvents()
                Loop
                Application.DoEvents()
            End If
            TrayIcon.Icon = Icon.FromHandle(AppResources.TrayImage.GetHicon)
            TrayIcon.Text = Text + GetString(-2071399112)
            ' Visibility of the tray icon follows a boolean setting; its context menu is only
            ' attached once startup has finished.
            TrayIcon.Visible = CBool(My.Application.SettingsStore.GetValue(GetString(-2071414335)))
            Application.DoEvents()
            Log(GetString(-2071398698), True, LogLevel.Info)
            ' A failed LoadBars ends startup without a message from here. It uses the same
            ' StartupFailed path, so nothing is saved on close.
            If LoadBars() = False Then
                StartupFailed = True
                Application.Exit()
                Return
            End If
            Log(GetString(-2071398674), False, LogLevel.Info)
            ' The bars are reset right after loading, so each one has a fresh screen list before
            ' ApplySettings runs.
            ResetCoolbars()
            Log(GetString(-2071398771), True, LogLevel.Info)
            ' This is the same reset offer as for a failed LoadSettings, with a different first
            ' fragment. Answering No keeps going with the bars already loaded.
            If ApplySettings() = False Then
                Dim applyParts(4) As String
                applyParts(0) = GetString(-2071398748)
                applyParts(1) = Application.ProductName
                applyParts(2) = GetString(-2071399261)
                applyParts(3) = Application.ProductName
                applyParts(4) = GetString(-2071416948)
                Dim applyResetConfirmed As Boolean
                applyResetConfirmed = (MsgBox(String.Concat(applyParts), MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes)
                If applyResetConfirmed Then
                    Try
                        'Delete configuration file
                        If IO.File.Exists(My.Application.SettingsStore.GetFilePath()) Then
                            IO.File.Delete(My.Application.SettingsStore.GetFilePath())
                            'Ensure deletion
                            applyResetConfirmed = IO.File.Exists(My.Application.SettingsStore.GetFilePath())
                            If applyResetConfirmed = False Then
                                Dim deletedParts(4) As String
                                deletedParts(0) = GetString(-2071399320)
                                deletedParts(1) = Application.ProductName
                                deletedParts(2) = GetString(-2071399371)
                                deletedParts(3) = Application.ProductName
                                deletedParts(4) = GetString(-2071399365)
                                MsgBox(String.Concat(deletedParts), MsgBoxStyle.Information, Nothing)
                            End If
                        End If
                    Catch applyError As Exception
                        Dim applyMessage As String = GetString(-2071398923) + Application.ProductName + GetString(-2071399017) + _
                                                applyError.Message
                        Log(applyMessage + GetString(-2071413321) + applyError.ToString, True, LogLevel.Err)
                        MsgBox(applyMessage, MsgBoxStyle.Critical, Nothing)
                    End Try
                    StartupFailed = True
                    Application.Exit()
                    Return
                End If
            End If
            ' tmrDesktopActive only starts once settings have been applied.
            tmrDesktopActive.Enabled = True
            ' This mirrors the fade-in condition. A window that faded in is re-enabled and its
            ' tabs shown; otherwise it is minimized, and the first Shown event then hides it.
            If StartedMinimized = False AndAlso My.Application.SettingsStore.GetValue(GetString(-2071414780)) = False Then
                lblLoading.Visible = False
                Enabled = True
                MainTabs.Visible = True
            Else
                WindowState = FormWindowState.Minimized
            End If
            TrayIcon.Text = Text
            TrayIcon.ContextMenuStrip = TrayContextMenu
            Cursor = Cursors.Default
            ' The second argument is the negation of a boolean setting.
            My.Forms.frmUpdater.CheckUpdates(False, CBool(Not My.Application.SettingsStore.GetValue(GetString(-2071414766))))
            If IsCompact Then ApplyCompact()
            Log(GetString(-2071398794), True, LogLevel.Info)
            ' Recording the end time here lets StartupDuration be read just below.
            My.Application._startupEndTime = Now
            If DebugMode Then
                ' Only the minute, second and millisecond parts are shown. For example, 1.234 s
                ' gives 0, 1 and 234, each passed through its format string.
                Dim elapsed As TimeSpan = My.Application.StartupDuration
                Dim timeParts(6) As String
                timeParts(0) = GetString(-2071398898)
                timeParts(1) = Format(elapsed.Minutes, GetString(-2071398887))
                timeParts(2) = GetString(-2071398880)
                timeParts(3) = Format(elapsed.Seconds, GetString(-2071398887))
                timeParts(4) = GetString(-2071398872)
                timeParts(5) = Format(elapsed.Milliseconds, GetString(-2071398864))
                timeParts(6) = GetString(-2071398458)
                lblStartupTime.Text = String.Concat(timeParts)
                Dim arguments As String = String.Empty
                ' Each argument is followed by a separator fragment, and TrimEnd drops trailing
                ' whitespace from the joined list.
                For Each argument As String In My.Application.CommandLineArgs
                    arguments = arguments + argument + GetString(-2071398442)
                Next
                txtExecutablePath.Text = Application.ExecutablePath + GetString(-2071398442) + arguments.TrimEnd
                tmrGetCursorPos.Enabled = True
                UpdateDisplayInfoLabels()
                gbLog.Visible = True
                mnuRefreshCoolbars.Visible = True
            End If
        Catch startupError As Exception
            Dim startupMessage As String = GetString(-2071398434) + Application.ProductName + GetString(-2071413344) + startupError.Message
            Log(startupMessage + GetString(-2071413321) + startupError.ToString, True, LogLevel.Err)
            MsgBox(startupMessage, MsgBoxStyle.Critical, Nothing)
            StartupFailed = True
            Application.Exit()
        Finally
            IsStartingUp = False
            IsWindowLoading = False
        End Try
    End Sub

    Private Sub ConfirmClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
            Handles Me.FormClosing
        ' Only a user-started close asks for confirmation, and No cancels it with nothing saved.
        ' Closes from Application.Exit or a Windows shutdown skip the question.
        If e.CloseReason = CloseReason.UserClosing Then
            If MsgBox(GetString(-2071398423) + Application.ProductName + GetString(-2071416948), _
                      MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.No Then
                e.Cancel = True
                Return
            End If
        End If
        If StartupFailed Then
            Log(GetString(-2071398508) + Application.ProductName + GetString(-2071398491), True, LogLevel.Info)
        Else
            ' The main settings are written only when the store reports changes.
            If My.Application.SettingsStore.IsDirty() Then
                Log(GetString(-2071398480), True, LogLevel.Info)
                My.Application.SettingsStore.Save(String.Empty)
            End If
            ' Each bar saves its settings only when its store is dirty. Its shortcuts are saved
            ' only when _shortcutsDirty is set.
            For barIndex As Integer = 0 To Coolbars.Length - 1
                If Coolbars(barIndex)._settings.IsDirty() Then
                    Log(GetString(-2071417423) + Coolbars(barIndex).Name + GetString(-2071412790) + _
                            Coolbars(barIndex)._dockPosition.ToString + GetString(-2071398563), True, LogLevel.Info)
                    Coolbars(barIndex)._settings.Save(String.Empty)
                End If
                If Coolbars(barIndex)._shortcutsDirty Then
                    Coolbars(barIndex).SaveShortcuts()
                End If
            Next
            Log(GetString(-2071398508) + Application.ProductName + GetString(-2071398872), True, LogLevel.Info)
            ' SystemEvents events are static, so a handler left attached would keep this form
            ' referenced after it closes.
            RemoveHandler SystemEvents.DisplaySettingsChanged, AddressOf RefreshLayout
            ' A tray icon left to its finalizer stops the process from ending under a tray host.
            TrayIcon.Dispose()
            ' As with the fade-in, FormClosing blocks while DoEvents pumps messages, so the window
            ' stays on screen until the fade-out timer stops itself.
            FadeOut()
            Do While FadeOutTimer.Enabled
                Application.DoEvents()
            Loop
        End If
    End Sub

    Private Sub HideIfStartingHidden(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' A Static local keeps its value between calls, so this block runs only on the first Shown
        ' event.
        Static firstShow As Boolean = True
        If firstShow Then
            ' This is true when StartedMinimized is set or the start-hidden setting is on. It is the
            ' same case in which startup skipped the fade-in and minimized the window.
            If Not (Not StartedMinimized AndAlso Not CBool(My.Application.SettingsStore.GetValue(GetString(-2071414780)))) Then
                Hide()
            End If
            firstShow = False
            ' ApplyCompact also runs at the end of Load, and it runs once more here after the
            ' first show.
            If IsCompact Then
                Call ApplyCompact()
            End If
        End If
    End Sub

    'Handle WM_SYSCOMMAND to detect minimizes
    '------------------------------------------------------------------------------

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' 274 and 61472 are the Win32 values of WM_SYSCOMMAND and SC_MINIMIZE. Every other message
        ' goes to the base handler unchanged.
        Dim msg As Integer = m.Msg
        Const WM_SYSCOMMAND As Integer = 274
        If msg = WM_SYSCOMMAND Then
            Const SC_MINIMIZE As Integer = 61472
            ' A minimize request is handled here and never reaches MyBase.WndProc, so the window
            ' fades out through HideSettingsWindow instead of being minimized by Windows.
            If m.WParam = New IntPtr(SC_MINIMIZE) Then
                ' HideSettingsWindow is called like an event handler, with this form as sender and
                ' no event arguments.
                HideSettingsWindow(Me, Nothing)
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Friend Sub ResetCoolbars()
        ' The loop walks every bar in Coolbars in index order.
        Dim bars() As Coolbar = Coolbars
        For barIndex As Integer = 0 To bars.Length - 1
            With bars(barIndex)
                .PopulateScreenList()
                ' ResetCoolbars first refreshes each bar's screen list, while HideCoolbars only
                ' calls HideAndRefit(False).
                .HideAndRefit(False)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Unlike ResetCoolbars, this keeps each bar's existing screen list.
    ''' </summary>
    Friend Sub HideCoolbars()
        Dim bars() As Coolbar = Coolbars
        For barIndex As Integer = 0 To bars.Length - 1
            With bars(barIndex)
                .HideAndRefit(False)
            End With
        Next
    End Sub

End Class
