' Menu and tray-icon handlers for the main form swap coolbar dock positions, reset or remove the
' program's settings files, open the log, documentation and feedback mail, and bring the window
' back. Handlers that do lengthy work show a wait cursor inside Try and reset it in Finally, and
' report failures in a message box; the larger ones also write the message and full exception to
' the log through AppSettings.Log. Settings live in My.Application.SettingsStore and in each
' Coolbar's _settings store, which the restore and uninstall handlers clear, save, delete or make
' non-writable in a fixed order. Tray items either share a handler with their main-menu twin or
' copy its Enabled and Text state when that state changes.
Imports System.IO
Imports System.Text

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Changes the position of a coolbar
    ''' </summary>
    ''' <param name="bar">The coolbar to move</param>
    ''' <param name="position">The new position of the coolbar</param>
    ''' <remarks>Changes includes other bars</remarks>
    Friend Sub ApplyDockPosition(ByRef bar As Coolbar, ByVal position As Coolbar.DockPosition)
        ' Positions are swapped rather than stacked. The bar already holding the target takes the
        ' moving bar's old position. For example, if bar A at Top moves to Left while bar B sits
        ' at Left, A ends at Left and B at Top.
        Try
            Me.Cursor = Cursors.WaitCursor
            '*** Get old dock position of bar
            Dim oldPosition As Coolbar.DockPosition = bar._dockPosition

            ' Stays Nothing when no bar holds the target position, and then only the moved bar
            ' changes.
            Dim currentBar As Coolbar = Nothing
            'Locate toolbar currently in [position] and move it to [oldPosition]
            For n As Integer = 0 To Coolbars.Length - 1
                ' There is no Exit For, so if several bars report the target position, the last
                ' one in the array is the one moved back. If the moved bar is already at the
                ' target, it matches itself and is re-applied to oldPosition, which equals
                ' position.
                If Coolbars(n)._dockPosition = position Then currentBar = Coolbars(n)
            Next

            'Move bar to [position]
            bar.ApplyDockPosition(position)


            'if toolbar was located needing to be moved, move it to [oldPosition]
            If Not IsNothing(currentBar) Then currentBar.ApplyDockPosition(oldPosition)
        Catch ex As Exception
            ' The same message is shown to the user and logged together with the full exception
            ' text.
            Dim msg As String = StringTable.GetString(-2071401939) & ex.Message
            AppSettings.Log(msg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(msg, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub RestoreDefaults(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRestoreDefaults.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The default button is No, so pressing Enter cancels. Any answer other than Yes
            ' counts as canceled.
            Dim canceled As Boolean = MsgBox(StringTable.GetString(-2071401521), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes
            ' Exit Sub inside Try still runs Finally, so the cursor and IsRestoringDefaults are reset
            ' on cancel too.
            If canceled = True Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            ' The flag is held for the whole reset and lowered in Finally, also when a step
            ' throws.
            AppSettings.IsRestoringDefaults = True

            ' The order matters: the application store is emptied, refilled by AddDefaultSettings
            ' and saved before any bar store is touched.
            My.Application.SettingsStore.GetSettings(True).Clear()
            My.Application.AddDefaultSettings()
            My.Application.SettingsStore.Save(String.Empty)

            ' Each bar store is emptied and saved with no defaults added here.
            For Each bar As Coolbar In Coolbars
                bar._settings.GetSettings(True).Clear()
                bar._settings.Save(String.Empty)
            Next

            ' Bars are rebuilt first, then settings are read back and applied, so the form
            ' reflects the stores just written.
            LoadBars()
            LoadSettings()
            ApplySettings()
        Catch ex As Exception
            Dim msg As String = StringTable.GetString(-2071401567) & ex.Message
            AppSettings.Log(msg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(msg, MsgBoxStyle.Critical)
        Finally
            AppSettings.IsRestoringDefaults = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub UninstallApplication(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCleanupProgram.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Exclamation style with No as the default. Any answer but Yes leaves through Finally
            ' without deleting anything.
            If MsgBox(StringTable.GetString(-2071401656) & Application.ProductName & StringTable.GetString(-2071401701), MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            ' Each removal step has its own Try, so a failure is logged and shown while the later
            ' steps and the exit still run.
            Try
                ' The file sits in the user's Startup folder, named from the product name plus a
                ' string-table suffix.
                Dim fileName As String = IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Startup), Application.ProductName & StringTable.GetString(-2071416912))
                If System.IO.File.Exists(fileName) Then System.IO.File.Delete(fileName)
            Catch ex As Exception
                Dim msg As String = StringTable.GetString(-2071401686) & ex.Message
                AppSettings.Log(msg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(msg, MsgBoxStyle.Critical)
            End Try

            '*** Delete mystuff files ***'
            Try
                ' The application settings file goes first; its path is asked for twice, once for
                ' the check and once for the delete.
                If System.IO.File.Exists(My.Application.SettingsStore.GetFilePath()) Then System.IO.File.Delete(My.Application.SettingsStore.GetFilePath())

                For Each bar As Coolbar In Coolbars
                    ' Each bar store is set non-writable before its settings file and its layout
                    ' file are both deleted.
                    bar._settings.SetWritable(False)
                    If System.IO.File.Exists(bar._settings.GetFilePath()) Then System.IO.File.Delete(bar._settings.GetFilePath())
                    If System.IO.File.Exists(bar._layout.GetFilePath()) Then System.IO.File.Delete(bar._layout.GetFilePath())
                Next
            Catch ex As Exception
                Dim msg As String = StringTable.GetString(-2071401262) & ex.Message
                AppSettings.Log(msg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(msg, MsgBoxStyle.Critical)
            End Try

            Try
                ' ApplicationData, company name and product name; the recursive delete removes
                ' everything below it.
                Dim dataFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName)
                If System.IO.Directory.Exists(dataFolder) = True Then
                    System.IO.Directory.Delete(dataFolder, True)
                End If
            Catch ex As Exception
                Dim msg As String = StringTable.GetString(-2071401220) & ex.Message
                AppSettings.Log(msg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(msg, MsgBoxStyle.Critical)
            End Try

            ' Runs even when deletions failed. The application store and every bar store are set
            ' non-writable just before Application.Exit, after their files were removed.
            My.Application.SettingsStore.SetWritable(False)
            For Each bar As Coolbar In Coolbars
                bar._settings.SetWritable(False)
            Next
            ' Finally still runs after Exit and resets the cursor.
            Application.Exit()
        Catch ex As Exception
            Dim msg As String = StringTable.GetString(-2071401299) & ex.Message
            AppSettings.Log(msg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(msg, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BrowseSettingsFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBrowseSettingsFiles.Click
        Try
            ' The settings file path, wrapped in string-table entries, is passed as the argument
            ' to a process named by another entry. Failures are shown but not logged.
            Process.Start(StringTable.GetString(-2071416180), StringTable.GetString(-2071416246) & My.Application.SettingsStore.GetFilePath() & StringTable.GetString(-2071416167))
        Catch ex As Exception
            MsgBox(StringTable.GetString(-2071401407) & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub OpenApplicationDataFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBrowseApplicationData.Click
        Try
            ' Builds the same ApplicationData, company and product folder that
            ' UninstallApplication deletes, but by concatenating with a string-table entry between
            ' the parts instead of Path.Combine.
            Process.Start(StringTable.GetString(-2071416180), StringTable.GetString(-2071416167) & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & StringTable.GetString(-2071414690) & Application.CompanyName & StringTable.GetString(-2071414690) & Application.ProductName & StringTable.GetString(-2071416167))
        Catch ex As Exception
            MsgBox(StringTable.GetString(-2071401407) & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ExitApplication(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click, mnuExitTray.Click
        ' Shared by the main menu and the tray menu.
        Application.Exit()
    End Sub

    Private Sub UpdateSettingsChangedMenuText(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.DropDownOpening
        ' The text is rebuilt from a base entry on every opening, then one of two suffixes is
        ' appended depending on IsDirty, so text never accumulates across openings.
        SettingsChangedMenuItem().Text = StringTable.GetString(-2071399718)
        If My.Application.SettingsStore.IsDirty() = True Then
            SettingsChangedMenuItem().Text &= StringTable.GetString(-2071401354)
        Else
            SettingsChangedMenuItem().Text &= StringTable.GetString(-2071401467)
        End If
    End Sub

    ''' <summary>
    ''' Also called from the tray menu's Opening event, so both menus are refreshed the same way.
    ''' </summary>
    Private Sub UpdateHelpMenuItemStates(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.DropDownOpening

        'Disable the process if the file does not exist
        If Not System.IO.File.Exists(Application.StartupPath & StringTable.GetString(-2071414690) & Application.ProductName & StringTable.GetString(-2071401454)) Then
            ' Changing Enabled raises EnabledChanged, which SyncDocumentationTrayEnabled uses to
            ' copy the state to the tray item; only the tooltip is copied here.
            mnuDocumentation().Enabled = False
            mnuDocumentation().ToolTipText = StringTable.GetString(-2071401433) & Application.ProductName & StringTable.GetString(-2071401454)

            '*** Per Item ***
            mnuDocumentationTray().ToolTipText = mnuDocumentation().ToolTipText
        Else
            mnuDocumentation().Enabled = True
            mnuDocumentation().ToolTipText = StringTable.GetString(-2071396555)

            '*** Per Item ***
            mnuDocumentationTray().ToolTipText = mnuDocumentation().ToolTipText
        End If


        ' Both log items are enabled only while the log file exists, each with its own tooltip
        ' when it does.
        If Not System.IO.File.Exists(AppSettings.LogFilePath) Then
            mnuViewLog().Enabled = False
            mnuBrowseLog().Enabled = False

            mnuViewLog().ToolTipText = StringTable.GetString(-2071401424)
            mnuBrowseLog().ToolTipText = mnuViewLog().ToolTipText
        Else
            mnuViewLog().Enabled = True
            mnuBrowseLog().Enabled = True

            mnuViewLog().ToolTipText = StringTable.GetString(-2071400991)
            mnuBrowseLog().ToolTipText = StringTable.GetString(-2071400163)
        End If

    End Sub

    Private Sub OpenDocumentation(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDocumentation.Click, mnuDocumentationTray.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Checked again at click time, because the file can be removed after the menu was
            ' opened.
            If Not System.IO.File.Exists(Application.StartupPath & StringTable.GetString(-2071414690) & Application.ProductName & StringTable.GetString(-2071401454)) Then
                MsgBox(StringTable.GetString(-2071401433) & Application.ProductName & StringTable.GetString(-2071401454), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Process.Start may return Nothing when no new process is created, which Using
            ' tolerates. Disposing only releases the handle; the started program keeps running.
            Using p As Process = Process.Start(Application.StartupPath & StringTable.GetString(-2071414690) & Application.ProductName & StringTable.GetString(-2071401454))
            End Using
        Catch ex As Exception
            MsgBox(StringTable.GetString(-2071401076) & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SyncDocumentationTrayEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDocumentation.EnabledChanged
        mnuDocumentationTray().Enabled = mnuDocumentation().Enabled
    End Sub

    Private Sub OpenOnlineDocumentation(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineDocumentation.Click, mnuOnlineDocumentationTray.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' A blank or whitespace-only URL shows an information message instead of starting
            ' anything.
            If frmUpdater.strOnlineDocumentationURL.Trim = String.Empty Then
                MsgBox(StringTable.GetString(-2071401037), MsgBoxStyle.Information)
            Else
                Using p As Process = Process.Start(frmUpdater.strOnlineDocumentationURL.Trim)
                End Using
            End If
        Catch ex As Exception
            MsgBox(StringTable.GetString(-2071401120) & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CheckForUpdates(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheckUpdate.Click, mnuCheckUpdateTray.Click
        ' Both menus start the same check on the updater form.
        My.Forms.frmUpdater.CheckUpdates(True, False)
    End Sub

    Private Sub SyncCheckUpdateTrayEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheckUpdate.EnabledChanged
        ' Fires only when mnuCheckUpdate's Enabled actually changes, copying it to the tray twin.
        mnuCheckUpdateTray().Enabled = mnuCheckUpdate().Enabled
    End Sub

    Private Sub SyncCheckUpdateTrayText(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheckUpdate.TextChanged
        ' Keeps the tray item's caption identical to the main item's.
        mnuCheckUpdateTray().Text = mnuCheckUpdate().Text
    End Sub

    Private Sub SendBugReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFeedback.Click, mnuFeedbackTray.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The whole log is placed on the clipboard, read with the system default encoding,
            ' before any mail is composed.
            If IO.File.Exists(AppSettings.LogFilePath) Then
                My.Computer.Clipboard.SetText(IO.File.ReadAllText(AppSettings.LogFilePath, System.Text.Encoding.Default))
            End If
            ' The address counts as usable only if strContactEmail contains a given string-table
            ' entry. Otherwise the user is offered a fallback target instead.
            Dim hasContactAddress As Boolean = frmUpdater.strContactEmail.Contains(StringTable.GetString(-2071413205))
            If hasContactAddress = True Then

                Dim body As String = String.Empty

                ' The body holds the OS name and version and the runtime version, each framed by
                ' string-table entries, then further fixed entries.
                body &= StringTable.GetString(-2071413197) & My.Computer.Info.OSFullName & StringTable.GetString(-2071412790) & My.Computer.Info.OSVersion & StringTable.GetString(-2071412783)
                body &= StringTable.GetString(-2071412762) & Environment.Version.ToString & StringTable.GetString(-2071412864)
                body &= StringTable.GetString(-2071412864)
                body &= StringTable.GetString(-2071401195)

                ' Eight pieces are concatenated in this order: fixed entry, contact address, fixed
                ' entry, product name, fixed entry, version, fixed entry, body. The result is the
                ' single string given to Process.Start.
                Dim mailtoParts(7) As String
                mailtoParts(0) = StringTable.GetString(-2071412919)
                mailtoParts(1) = frmUpdater.strContactEmail
                mailtoParts(2) = StringTable.GetString(-2071412901)
                mailtoParts(3) = Application.ProductName
                mailtoParts(4) = StringTable.GetString(-2071412885)
                mailtoParts(5) = Application.ProductVersion.ToString()
                mailtoParts(6) = StringTable.GetString(-2071401170)
                mailtoParts(7) = body

                Using p As Process = Process.Start(String.Concat(mailtoParts))
                End Using
            Else
                ' Only Yes opens the fallback target; its failure gets its own message.
                Dim answer As MsgBoxResult = MsgBox(StringTable.GetString(-2071401160), MsgBoxStyle.Information + MsgBoxStyle.YesNo, StringTable.GetString(-2071416716))
                If answer = MsgBoxResult.Yes Then
                    Try
                        Using p As Process = Process.Start(StringTable.GetString(-2071416827))
                        End Using
                    Catch ex As Exception
                        MsgBox(StringTable.GetString(-2071416788) & ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Any error while composing or launching offers the same fallback. The nested Try
            ' keeps a second failure from escaping the handler.
            Dim answer As MsgBoxResult = MsgBox(ex.Message & StringTable.GetString(-2071400921), MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question)
            If answer = MsgBoxResult.Yes Then
                Try
                    Using p As Process = Process.Start(StringTable.GetString(-2071416827))
                    End Using
                Catch ex2 As Exception
                    MsgBox(StringTable.GetString(-2071416788) & ex2.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ReloadSettings(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReloadSettingsTray.Click
        Me.Cursor = Cursors.WaitCursor
        ' The cursor is reset only after Reload returns normally.
        AppSettings.Reload()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Friend so other code can open the log. The path is started directly and opens in the program
    ''' associated with its file type.
    ''' </summary>
    Friend Sub ViewLogFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewLog.Click
        Try
            Process.Start(AppSettings.LogFilePath)
        Catch ex As Exception
            MsgBox(StringTable.GetString(-2071400702) & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub BrowseLogFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBrowseLog.Click
        Try
            ' Same pattern as BrowseSettingsFile, with the log path as the argument.
            Process.Start(StringTable.GetString(-2071416180), StringTable.GetString(-2071416246) & AppSettings.LogFilePath & StringTable.GetString(-2071416167))
        Catch ex As Exception
            MsgBox(StringTable.GetString(-2071400649) & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ShowAbout(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click, mnuAboutTray.Click
        ' ShowDialog on a form that is already visible throws, so a shown dialog is only
        ' activated. A hidden window, faded out to no opacity, is brought back as the tray's
        ' settings item does.
        If My.Forms.frmMain.Visible = True Then
            My.Forms.frmMain.Activate()
        Else
            ActivateMainWindow(sender, e)
        End If
    End Sub

    Private Sub OnNotifyIconClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseClick
        ' Only a left click shows the window; other buttons do nothing here.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ActivateMainWindow(Me, Nothing)
        End If
    End Sub

    Private Sub UpdateTrayMenuItemStates(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrayContextMenu.Opening
        ' Reuses the Help menu check, so the tray's documentation item picks up its tooltip, and
        ' through EnabledChanged its Enabled state, before the menu shows.
        UpdateHelpMenuItemStates(Me, Nothing)
    End Sub

    Private Sub ActivateMainWindow(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSettingsTray.Click
        If Me.Visible = True Then
            Me.BringToFront()
            Activate()
        Else
            ' A hidden window is faded in first, then raised and activated like a visible one.
            FadeIn()
            Me.BringToFront()
            Activate()
        End If
        ' A minimized or maximized window is set back to Normal, then repainted.
        If WindowState <> FormWindowState.Normal Then WindowState = FormWindowState.Normal
        Me.Refresh()
    End Sub
End Class
