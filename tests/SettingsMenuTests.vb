Imports Coolbarz

''' <summary>
''' Putting the class in the "Program" xUnit collection runs these tests one at a time against the
''' single main window from the shared ProgramFixture.
''' </summary>
<Collection("Program")>
Public Class SettingsMenuTests

    ''' <summary>
    ''' The fixture's one window; tests change its state and put it back in Finally blocks.
    ''' </summary>
    Private ReadOnly _main As frmMain
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this list only holds the close reasons
    ''' recorded during the current test.
    ''' </summary>
    Private ReadOnly _closings As New List(Of CloseReason)

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        ' Each test starts with the window shown and fully opaque.
        ShowAgain()
    End Sub

    ''' <summary>Brings the window back as the tray's settings item does.</summary>
    Private Sub ShowAgain()
        ' An opacity below 0.99 counts as hidden too, since a fade can leave the window visible
        ' but transparent.
        If Not _main.Visible OrElse _main.Opacity < 0.99 Then
            Run(_main, "ActivateMainWindow", _main, EventArgs.Empty)
            WaitUntil(Function() _main.Opacity >= 0.99, 20000)
        End If
    End Sub

    ''' <summary>
    ''' Lets the window's own closing handler run, then keeps the window open and notes why it was
    ''' closed, so the program goes on for the other tests.
    ''' </summary>
    Private Sub KeepOpen(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        _closings.Add(e.CloseReason)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' A fresh store on the same path shows what is on disk rather than what the live store holds
    ''' in memory.
    ''' </summary>
    Private Shared Function Reread(ByVal path As String) As SettingsStore
        Dim file As New SettingsStore(path)
        file.Load()
        Return file
    End Function

    ''' <summary>
    ''' True when the closing disposed the tray icon; the program then gets one as its load sets it.
    ''' </summary>
    Private Function Closing(ByVal action As Action) As Boolean
        ' The tray icon's image and visibility are captured before the action, so a replacement
        ' can be built from them if the closing clears the old one.
        Dim tray As NotifyIcon = _main.TrayIcon
        Dim icon As Icon = tray.Icon
        Dim visible As Boolean = tray.Visible
        AddHandler _main.FormClosing, AddressOf KeepOpen
        Try
            action()
        Finally
            ' Removing the handler in Finally keeps a failing action from leaving later closings
            ' cancelled.
            RemoveHandler _main.FormClosing, AddressOf KeepOpen
        End Try
        ' An icon that is still set means the closing left the tray alone, and nothing is rebuilt.
        If tray.Icon IsNot Nothing Then Return False
        _main.TrayIcon = New NotifyIcon With {.Icon = icon, .Text = _main.Text, .ContextMenuStrip = _main.TrayContextMenu, .Visible = visible}
        Return True
    End Function

    <Fact>
    Public Sub RestoreDefaultsAsksThenClearsEveryStoreAndReloads()
        ' Two values are moved away from their defaults so that the reset can be seen.
        _main.IntervalUpDown.Value = 300
        _main.chkBorderCoolbar1.Checked = False
        Using answerer As New DialogAnswerer(DialogResult.No)
            _main.mnuRestoreDefaults.PerformClick()
            Assert.Contains(S(-2071401521), Assert.Single(answerer.Texts))
        End Using
        ' Answering No to the single question leaves the stored value at 300.
        Assert.Equal(300, Store.GetValue(S(-2071414278)))

        Using answerer As New DialogAnswerer(DialogResult.Yes)
            _main.mnuRestoreDefaults.PerformClick()
        End Using
        ' Answering Yes resets the stored value to 100 and pushes it back into the controls.
        Assert.Equal(100, Store.GetValue(S(-2071414278)))
        ' NumericUpDown.Value is a Decimal, so the array is typed Decimal and the timer's Integer
        ' Interval widens to match.
        Assert.Equal({100D, 100D}, {_main.IntervalUpDown.Value, _main.tmrDesktopActive.Interval})
        Assert.Equal(True, _main.Coolbars(0)._settings.GetValue(S(-2071417573)))
        Assert.True(_main.chkBorderCoolbar1.Checked)
        ' The border checkbox and the bar's flow panel come back together, with FixedSingle
        ' borders.
        Assert.Equal(BorderStyle.FixedSingle, _main.Coolbars(0).GetFlowPanel().BorderStyle)
        ' The reset values were also written to disk, not only kept in memory.
        Assert.Equal(100, Reread(Store.GetFilePath()).GetValue(S(-2071414278)))
    End Sub

    <Fact>
    Public Sub CleanupRemovesTheLinkTheFilesAndTheFolderLocksTheStoresAndExits()
        ' The cleanup has to remove the folder that holds the main store's file.
        Dim folder As String = IO.Path.GetDirectoryName(Store.GetFilePath())
        Dim link As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), Coolbarz.My.MyProject.Application.Info.ProductName & S(-2071416912))
        ' Checking start-with-Windows creates the Startup-folder link, which the assertion below
        ' checks before the cleanup.
        _main.chkStartWithWindows.Checked = True
        ' With the log on, the closing lines must not bring the folder back.
        _main.chkLogInfo.Checked = True
        Assert.True(IO.File.Exists(link))
        Try
            Using answerer As New DialogAnswerer(DialogResult.Yes)
                ' Running the cleanup through Closing cancels the exit it starts, so the fixture's
                ' window survives for the later tests.
                Closing(Sub() _main.mnuCleanupProgram.PerformClick())
                Assert.Contains(S(-2071401656), Assert.Single(answerer.Texts))
            End Using
            ' ApplicationExitCall shows that the cleanup ended the program through
            ' Application.Exit, and that it did so once.
            Assert.Equal({CloseReason.ApplicationExitCall}, _closings.ToArray())
            Assert.False(IO.File.Exists(link))
            Assert.False(IO.Directory.Exists(folder))
            ' Locked, so the closing handler's save cannot bring the files back.
            Assert.False(Store.Save(String.Empty))
            Assert.False(_main.Coolbars(0)._settings.Save(String.Empty))
            Assert.False(IO.Directory.Exists(folder))
        Finally
            ' Unlocking and saving each store and each bar's layout writes the folder and its
            ' files again for the tests that follow.
            Store.SetWritable(True)
            Store.Save(String.Empty)
            For Each bar As Coolbar In _main.Coolbars
                bar._settings.SetWritable(True)
                bar._settings.Save(String.Empty)
                bar._layout.Save(String.Empty)
            Next
            _main.chkStartWithWindows.Checked = False
            _main.chkLogInfo.Checked = False
            ShowAgain()
        End Try
        ' The fourth bar's layout file existing again confirms that the restore rebuilt the files.
        Assert.True(IO.File.Exists(_main.Coolbars(3)._layout.GetFilePath()))
    End Sub

    <Fact>
    Public Sub BrowseItemsShowTheCodesMessageWithoutTheirProgram()
        Using answerer As New DialogAnswerer(DialogResult.OK)
            _main.mnuBrowseApplicationData.PerformClick()
            _main.mnuBrowseSettingsFiles.PerformClick()
            Run(_main, "ViewLogFile", _main.mnuViewLog, EventArgs.Empty)
            Run(_main, "BrowseLogFile", _main.mnuBrowseLog, EventArgs.Empty)
            ' Each of the four items shows one message instead of opening a program, and the
            ' messages come in click order.
            Assert.Equal(4, answerer.Texts.Count)
            Assert.Contains(S(-2071401407), answerer.Texts(0))
            Assert.Contains(S(-2071401407), answerer.Texts(1))
            Assert.Contains(S(-2071400702), answerer.Texts(2))
            Assert.Contains(S(-2071400649), answerer.Texts(3))
        End Using
    End Sub

    <Fact>
    Public Sub ExitAndItsTrayTwinCloseWithoutAsking()
        Using answerer As New DialogAnswerer(DialogResult.No)
            ' True means each closing cleared the tray icon; the No answerer records no dialog, so
            ' neither item asks first.
            Assert.True(Closing(Sub() _main.mnuExit.PerformClick()))
            Assert.True(Closing(Sub() _main.mnuExitTray.PerformClick()))
            Assert.Empty(answerer.Texts)
        End Using
        Assert.Equal({CloseReason.ApplicationExitCall, CloseReason.ApplicationExitCall}, _closings.ToArray())
        ShowAgain()
    End Sub

    <Fact>
    Public Sub HelpMenuOpeningRefreshesItsItems()
        Dim log As String = AppSettings.LogFilePath
        Dim hadLog As Boolean = IO.File.Exists(log)
        Try
            ' Appending nothing creates an empty log file if none exists; hadLog records whether
            ' one existed before.
            IO.File.AppendAllText(log, String.Empty)
            ' The item is turned on so the menu opening can be seen turning it off again; the tray
            ' twin follows it at once.
            _main.mnuDocumentation.Enabled = True
            Assert.True(_main.mnuDocumentationTray.Enabled)
            ' Changing a value without saving leaves the store dirty, which the settings-changed
            ' item shows in its text.
            Store.SetValue(S(-2071414740), "refresh")
            ' Showing the drop-down raises its opening, where the items are refreshed; it is
            ' hidden again straight away.
            _main.mnuHelp.ShowDropDown()
            _main.mnuHelp.HideDropDown()
            ' The companion program is missing: its item and the tray twin are off and say why.
            Assert.False(_main.mnuDocumentation.Enabled)
            Assert.False(_main.mnuDocumentationTray.Enabled)
            Assert.EndsWith(S(-2071401454), _main.mnuDocumentationTray.ToolTipText)
            Assert.True(_main.mnuViewLog.Enabled)
            Assert.True(_main.mnuBrowseLog.Enabled)
            Assert.Equal(S(-2071399718) & S(-2071401354), _main.SettingsChangedMenuItem.Text)
            ' The debug items stay hidden outside debug mode.
            Assert.False(_main.SettingsChangedMenuItem.Available)
            Assert.False(_main.mnuRefreshCoolbars.Available)
            Assert.False(_main.ToolStripSeparator1.Available)

            ' With no log file and a saved store, the next opening turns both log items off and
            ' switches the settings item's text.
            IO.File.Delete(log)
            Store.SetValue(S(-2071414740), String.Empty)
            Store.Save(String.Empty)
            _main.mnuHelp.ShowDropDown()
            _main.mnuHelp.HideDropDown()
            Assert.False(_main.mnuViewLog.Enabled)
            Assert.False(_main.mnuBrowseLog.Enabled)
            Assert.Equal(S(-2071399718) & S(-2071401467), _main.SettingsChangedMenuItem.Text)
        Finally
            ' Only a log that existed before is created again, as an empty file.
            If hadLog Then IO.File.AppendAllText(log, String.Empty)
        End Try
    End Sub

    <Fact>
    Public Sub HelpItemsDoTheirJobOrShowTheCodesMessage()
        Using answerer As New DialogAnswerer(DialogResult.Yes)
            ' Documentation: the companion program is looked for first.
            Run(_main, "OpenDocumentation", _main.mnuDocumentation, EventArgs.Empty)
            Assert.Contains(S(-2071401433), answerer.Texts.Last())
            ' Online documentation: hidden and only a message until an address is known.
            Assert.False(_main.mnuOnlineDocumentation.Available)
            _main.mnuOnlineDocumentation.PerformClick()
            Assert.Contains(S(-2071401037), answerer.Texts.Last())
            ' The address uses a reserved .invalid host, is set for one click only, and is cleared
            ' again before the check.
            frmUpdater.strOnlineDocumentationURL = "http://coolbarz.invalid/help"
            _main.mnuOnlineDocumentation.PerformClick()
            frmUpdater.strOnlineDocumentationURL = String.Empty
            Assert.Contains(S(-2071401120), answerer.Texts.Last())
            ' Feedback: no contact address, so the fallback is offered, which has no program here.
            Dim before As Integer = answerer.Texts.Count
            _main.mnuFeedback.PerformClick()
            Assert.Equal(before + 2, answerer.Texts.Count)
            Assert.Contains(S(-2071416788), answerer.Texts.Last())
        End Using

        ' About: the window, already shown, is only brought forward.
        Using modal As New ModalAnswerer(Sub(form) form.DialogResult = DialogResult.Cancel)
            _main.mnuAbout.PerformClick()
            ' DoEvents lets queued window messages run before the count is read.
            Application.DoEvents()
            Assert.Equal(0, modal.Answered)
        End Using
        Assert.True(_main.Visible)

        ' The hidden debug item lays every bar out again from the store.
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Bottom)
        ' Changing the stored style for the bottom bar and refreshing shows that the bar reads its
        ' style from the store again.
        Store.SetValue(S(-2071418325) & "Bottom", CoolbarButton.ButtonStyles.SmallIcon)
        Run(_main, "RefreshAllBars", _main.mnuRefreshCoolbars, EventArgs.Empty)
        Assert.Equal(CoolbarButton.ButtonStyles.SmallIcon, bar._buttonStyle)
        ' Setting LargeIcon back returns the bar to the default that the global-store test
        ' expects.
        Store.SetValue(S(-2071418325) & "Bottom", CoolbarButton.ButtonStyles.LargeIcon)
        Run(_main, "RefreshAllBars", _main.mnuRefreshCoolbars, EventArgs.Empty)
        Assert.Equal(CoolbarButton.ButtonStyles.LargeIcon, bar._buttonStyle)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesStartsTheCheckFromTheMenuAndTheTray()
        ' The check's worker reports back through the window thread's context, as under Application.Run.
        Dim context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        ' The current context is saved first and put back at the end of the test.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Using answerer As New DialogAnswerer(DialogResult.OK)
            For Each item As ToolStripMenuItem In {_main.mnuCheckUpdate, _main.mnuCheckUpdateTray}
                ' Waiting until the item is on makes sure any earlier check has finished, so the
                ' click starts a new one.
                Assert.True(WaitUntil(Function() _main.mnuCheckUpdate.Enabled, 60000))
                item.PerformClick()
                ' While a check runs, both items are off and share one text.
                Assert.False(_main.mnuCheckUpdate.Enabled)
                Assert.False(_main.mnuCheckUpdateTray.Enabled)
                Assert.Equal(_main.mnuCheckUpdate.Text, _main.mnuCheckUpdateTray.Text)
            Next
            Assert.True(WaitUntil(Function() _main.mnuCheckUpdate.Enabled, 60000))
            Assert.True(_main.mnuCheckUpdateTray.Enabled)
        End Using
        Threading.SynchronizationContext.SetSynchronizationContext(context)
    End Sub

    <Fact>
    Public Sub TrayIconIsSetAtStartAndALeftClickBringsTheWindowBack()
        Assert.True(_main.TrayIcon.Visible)
        Assert.Same(_main.TrayContextMenu, _main.TrayIcon.ContextMenuStrip)
        Assert.NotNull(_main.TrayIcon.Icon)
        _main.btnHide.PerformClick()
        Assert.True(WaitUntil(Function() Not _main.Visible, 20000))
        ' A right click leaves the window hidden; only a left click brings it back.
        Run(_main, "OnNotifyIconClick", _main.TrayIcon, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Assert.False(_main.Visible)
        Run(_main, "OnNotifyIconClick", _main.TrayIcon, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(_main.Visible)
        Assert.True(WaitUntil(Function() _main.Opacity >= 0.99, 20000))
    End Sub

    <Fact>
    Public Sub TrayMenuItemsDoWhatTheirTwinsDoAndOpeningRefreshesThem()
        ' Opening refreshes the documentation item as the Help menu's opening does.
        Assert.True(WaitUntil(Function() _main.mnuOnlineDocumentationTray.Enabled, 60000))
        ' The item is turned on so the menu opening below can be seen turning it off again.
        _main.mnuDocumentation.Enabled = True
        Using answerer As New DialogAnswerer(DialogResult.Yes)
            _main.mnuDocumentationTray.PerformClick()
            Assert.Contains(S(-2071401433), answerer.Texts.Last())
            _main.mnuOnlineDocumentationTray.Visible = True
            _main.mnuOnlineDocumentationTray.PerformClick()
            _main.mnuOnlineDocumentationTray.Visible = False
            Assert.Contains(S(-2071401037), answerer.Texts.Last())
            _main.mnuFeedbackTray.PerformClick()
            Assert.Contains(S(-2071416788), answerer.Texts.Last())
        End Using
        ' Showing the context menu raises its opening, which refreshes the items; it is closed at
        ' once.
        _main.TrayContextMenu.Show(Point.Empty)
        _main.TrayContextMenu.Close()
        Assert.False(_main.mnuDocumentationTray.Enabled)
        Assert.Equal(_main.mnuDocumentation.ToolTipText, _main.mnuDocumentationTray.ToolTipText)

        ' Settings brings a hidden window back; the tray-only item reads the store file again.
        _main.btnHide.PerformClick()
        Assert.True(WaitUntil(Function() Not _main.Visible, 20000))
        _main.mnuSettingsTray.PerformClick()
        Assert.True(WaitUntil(Function() _main.Visible AndAlso _main.Opacity >= 0.99, 20000))
        ' The limit is set to 5 so that reloading the store file can be seen putting it back to
        ' 1048576.
        AppSettings.MaxLogBytes = 5
        _main.mnuReloadSettingsTray.PerformClick()
        Assert.Equal(1048576, AppSettings.MaxLogBytes)

        ' About brings a hidden window back too, as its main-menu twin brings a shown one forward.
        _main.btnHide.PerformClick()
        Assert.True(WaitUntil(Function() Not _main.Visible, 20000))
        ' The modal callback only hides the form; Answered stays 0 while the hidden main window
        ' comes back.
        Using modal As New ModalAnswerer(Sub(form) form.Hide()), answerer As New DialogAnswerer(DialogResult.No)
            _main.mnuAboutTray.PerformClick()
            Assert.True(WaitUntil(Function() _main.Visible AndAlso _main.Opacity >= 0.99, 20000))
            Assert.Equal(0, modal.Answered)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksFirstThenSavesTheSettingsAndTheBarsAndFadesOut()
        Dim bar As Coolbar = _main.Coolbars(3)
        ' Both the main store and the fourth bar's settings are left dirty, so the save on closing
        ' can be seen.
        Store.SetValue(S(-2071414740), "closing")
        bar._settings.SetValue(S(-2071418312), 1)
        Try
            Using answerer As New DialogAnswerer(DialogResult.No)
                _main.Close()
                Assert.Contains(S(-2071398423), Assert.Single(answerer.Texts))
            End Using
            ' Answering No cancels the close, so the window stays shown and the store stays dirty.
            Assert.True(_main.Visible)
            Assert.True(Store.IsDirty())

            Using answerer As New DialogAnswerer(DialogResult.Yes)
                ' Closing lets the window's own handler save and fade, then keeps the window open
                ' for later tests.
                Closing(Sub() _main.Close())
            End Using
            Assert.Equal({CloseReason.UserClosing}, _closings.ToArray())
            Assert.False(Store.IsDirty())
            Assert.False(bar._settings.IsDirty())
            ' Rereading the files shows that both stores were written to disk.
            Assert.Equal("closing", Reread(Store.GetFilePath()).GetValue(S(-2071414740)))
            Assert.Equal(1, Reread(bar._settings.GetFilePath()).GetValue(S(-2071418312)))
            Assert.False(_main.Visible)
            ' An opacity of 0.0 shows that the fade-out ran to the end.
            Assert.Equal(0.0, _main.Opacity)
        Finally
            Store.SetValue(S(-2071414740), String.Empty)
            Store.Save(String.Empty)
            bar._settings.SetValue(S(-2071418312), 0)
            bar._settings.Save(String.Empty)
            ShowAgain()
        End Try
    End Sub

    <Fact>
    Public Sub MinimisingFadesTheWindowOutInstead()
        _main.chkPreviewCoolbars.Checked = True
        Store.SetValue(S(-2071414740), "minimise")
        Try
            ' This sends the window WM_SYSCOMMAND (274) with SC_MINIMIZE (61472), as a click on
            ' the minimise button does.
            Run(_main, "WndProc", Message.Create(_main.Handle, 274, New IntPtr(61472), IntPtr.Zero))
            Assert.False(_main.chkPreviewCoolbars.Checked)
            Assert.False(Store.IsDirty())
            Assert.True(_main.FadeOutTimer.Enabled)
            Assert.True(WaitUntil(Function() Not _main.Visible, 20000))
            ' The window ends hidden by the fade, while WindowState stays Normal, so it was never
            ' minimised.
            Assert.Equal(FormWindowState.Normal, _main.WindowState)
        Finally
            Store.SetValue(S(-2071414740), String.Empty)
            Store.Save(String.Empty)
            ShowAgain()
        End Try
    End Sub

    <Fact>
    Public Sub DisplayChangeResetsTheBars()
        ' Turning the preview on and then off leaves at least one bar visible, as the next
        ' assertion needs.
        _main.chkPreviewCoolbars.Checked = True
        _main.chkPreviewCoolbars.Checked = False
        Assert.Contains(_main.Coolbars, Function(bar) bar.Visible)
        ' RefreshLayout hides every bar and starts the display-change timer, which the test waits
        ' for it to stop on its own.
        Run(_main, "RefreshLayout", Nothing, EventArgs.Empty)
        Assert.DoesNotContain(_main.Coolbars, Function(bar) bar.Visible)
        Assert.True(_main.tmrDisplayChanged.Enabled)
        Assert.True(WaitUntil(Function() Not _main.tmrDisplayChanged.Enabled, 20000))
    End Sub

End Class
