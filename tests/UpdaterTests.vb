''' <summary>
''' The update check as the program starts it (frmUpdater.CheckUpdates, its background worker and its
''' completion). For the test only, the first entry of frmUpdater's own list of update locations is a
''' file location on this machine that holds an update-information file; nothing leaves the machine.
''' </summary>
<Collection("Program")>
Public Class UpdaterTests

    Private ReadOnly _main As frmMain
    Private ReadOnly _updater As frmUpdater = Coolbarz.My.MyProject.Forms.frmUpdater
    Private ReadOnly _info As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo = Coolbarz.My.MyProject.Application.Info
    Private ReadOnly _newer As Version

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        _newer = New Version(_info.Version.Major, _info.Version.Minor + 1, 0, 0)
    End Sub

    <Fact>
    Public Sub CheckFindsNewerVersionSkipsIgnoredOneAndReportsCurrent()
        Dim ignoredKey As String = StringTable.GetString(-2071414740)
        Dim ignoredBefore As Object = Coolbarz.My.MyProject.Application.SettingsStore.GetValue(ignoredKey)
        Using folder As New TempFolder, user As New UpdateUser(_updater)
            Try
                WriteUpdateFile(folder, _newer)
                ' At start-up the dialog offers to ignore the version; the box is ticked and the dialog closed.
                user.Ignore = True
                Check(folder, False)
                Assert.Equal(1, user.Shown)
                Assert.Equal(_newer.ToString(), user.NewVersion)
                Assert.True(user.IgnoreOffered)
                Assert.Contains("Notes for " & _newer.ToString(), user.Notes)
                Assert.DoesNotContain("Notes for this version", user.Notes)
                Assert.Contains(_newer.ToString(), Coolbarz.My.MyProject.Application.SettingsStore.GetValue(ignoredKey).ToString())
                Assert.True(_main.mnuOnlineDocumentation.Available AndAlso _main.mnuOnlineDocumentationTray.Available)
                ' The next start-up check skips the ignored version silently.
                Check(folder, False)
                Assert.Equal(1, user.Shown)
                Assert.Empty(user.Messages)

                ' Asked from the menu: the current version is reported as current, then a missing file as nothing found.
                WriteUpdateFile(folder, _info.Version)
                Check(folder, True)
                File.Delete(folder.File(UpdateFileName()))
                Check(folder, True)
                Assert.Equal(2, user.Messages.Count)
                Assert.StartsWith("You are already running the latest version of ", user.Messages(0))
                Assert.Equal("No update information could be found.", user.Messages(1))
            Finally
                Coolbarz.My.MyProject.Application.SettingsStore.SetValue(ignoredKey, ignoredBefore)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DownloadIsKeptOnlyWithTheRightHash()
        Using folder As New TempFolder, user As New UpdateUser(_updater)
            File.WriteAllText(folder.File("download.bin"), "the new version")
            WriteUpdateFile(folder, _newer, _updater.MD5CalcFile(folder.File("download.bin")).ToUpper())
            user.SaveAs = folder.File("saved.exe")
            Check(folder, True)
            Assert.False(user.IgnoreOffered)
            Assert.Equal("the new version", File.ReadAllText(folder.File("saved.exe")))
            Assert.EndsWith(_newer.ToString() & " downloaded OK." & vbCrLf & "Install now?", Assert.Single(user.Messages))

            WriteUpdateFile(folder, _newer, New String("0"c, 32))
            user.SaveAs = folder.File("other.exe")
            Check(folder, True)
            Assert.Equal(2, user.Shown)
            Assert.StartsWith("Error: Server hash is different", user.Messages(1))

            ' With an installer listed and the offer to run it taken, the installer is fetched to the
            ' updater file in the application data folder; its listed hash does not match, so it is not run.
            Dim updaterFile As String = GetType(frmUpdater).GetField("strInstallerPath", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static).GetValue(Nothing)
            File.WriteAllText(folder.File("installer.bin"), "the installer")
            WriteUpdateFile(folder, _newer, _updater.MD5CalcFile(folder.File("download.bin")), New Uri(folder.File("installer.bin")).AbsoluteUri)
            user.SaveAs = folder.File("third.exe")
            user.Reply = DialogResult.Yes
            Check(folder, True)
            Assert.EndsWith("Run the installer now?", user.Messages(2))
            Assert.Equal("the installer", File.ReadAllText(updaterFile))
            Assert.StartsWith("I can't execute the patch.", user.Messages(3))
        End Using
    End Sub

    Private Function UpdateFileName() As String
        Return _info.Title.Replace(" ", "_") & ".txt"
    End Function

    ''' <summary>
    ''' The update-information file (title, download, newest version, a dev section, release notes
    ''' newest first), with CRLF line ends. The installer's listed hash never matches.
    ''' </summary>
    Private Sub WriteUpdateFile(ByVal folder As TempFolder, ByVal newest As Version, Optional ByVal md5 As String = "", Optional ByVal installer As String = "")
        File.WriteAllText(folder.File(UpdateFileName()), String.Join(vbCrLf, {_info.Title, New Uri(folder.File("download.bin")).AbsoluteUri, newest.ToString(),
            "<dev>", "md5=" & md5, "installer=" & installer, "installer-md5=" & New String("0"c, 32), "help=" & New Uri(folder.Path).AbsoluteUri, "*",
            "<stable>", "version=" & newest.ToString(), "Notes for " & newest.ToString(), "version=" & _info.Version.ToString(), "Notes for this version", "*"}) & vbCrLf)
    End Sub

    ''' <summary>
    ''' Runs one check with the folder as the first update location, started from this thread under a
    ''' WindowsFormsSynchronizationContext as the program starts it (from the Help menu, or at start-up
    ''' with the update notice on), and pumps messages until its completion has run here.
    ''' </summary>
    Private Sub Check(ByVal folder As TempFolder, ByVal userAction As Boolean)
        Dim locations As String() = GetType(frmUpdater).GetField("arrUpdateLocations", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim previousLocation As String = locations(0)
        Dim previousContext As System.Threading.SynchronizationContext = System.Threading.SynchronizationContext.Current
        Dim completedOn As Integer = -1
        Dim completed As System.ComponentModel.RunWorkerCompletedEventHandler = Sub(sender, e) completedOn = System.Threading.Thread.CurrentThread.ManagedThreadId
        ' The start-up check of the program's own load may still run.
        Pump(Function() Not _updater.bwUpdater.IsBusy)
        Try
            locations(0) = New Uri(folder.Path & "/").AbsoluteUri
            System.Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            AddHandler _updater.bwUpdater.RunWorkerCompleted, completed
            If userAction Then _main.mnuCheckUpdate.PerformClick() Else _updater.CheckUpdates(False, False)
            Assert.False(_main.mnuCheckUpdateTray.Enabled)
            Pump(Function() completedOn <> -1)
        Finally
            RemoveHandler _updater.bwUpdater.RunWorkerCompleted, completed
            System.Threading.SynchronizationContext.SetSynchronizationContext(previousContext)
            locations(0) = previousLocation
        End Try
        Assert.Equal(System.Threading.Thread.CurrentThread.ManagedThreadId, completedOn)
        Assert.True(_main.mnuCheckUpdateTray.Enabled)
    End Sub

    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(30)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Plays the user: when the update dialog opens, keeps what it shows, sets its ignore box and closes
    ''' it with Cancel, or with Download and the given file in the save dialog; keeps each message box's
    ''' text (Mono draws it, so it is read from the box) and answers it with Reply.
    ''' </summary>
    Private NotInheritable Class UpdateUser
        Implements IDisposable

        Private WithEvents _timer As New Timer With {.Interval = 50}
        Private ReadOnly _updater As frmUpdater
        Private _answered As Boolean
        Public Ignore As Boolean
        Public SaveAs As String
        Public Reply As DialogResult = DialogResult.No
        Public Shown As Integer
        Public NewVersion, Notes As String
        Public IgnoreOffered As Boolean
        Public ReadOnly Messages As New List(Of String)

        Public Sub New(ByVal updater As frmUpdater)
            _updater = updater
            _timer.Start()
        End Sub

        Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
            If Not (_updater.Visible AndAlso _updater.Modal) Then
                _answered = False
            ElseIf Not _answered Then
                _answered = True
                Shown += 1
                NewVersion = _updater.lblNewVersion.Text
                Notes = _updater.txtInfo.Text
                IgnoreOffered = _updater.chkIgnoreVersion.Visible
                _updater.chkIgnoreVersion.Checked = Ignore
                ' Clicked after this tick, so that the save dialog's own loop gets this timer's ticks.
                _updater.BeginInvoke(New Action(Sub() If SaveAs Is Nothing Then _updater.btnCancel.PerformClick() Else _updater.btnDownload.PerformClick()))
            End If
            For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                If form.Modal AndAlso form.GetType().Name.Contains("MessageBox") Then
                    Messages.Add(CStr(form.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).GetValue(form)))
                    form.DialogResult = Reply
                ElseIf form.Modal AndAlso form.Text = _updater.dlgSave.Title AndAlso form.AcceptButton IsNot Nothing Then
                    Descendants(form).OfType(Of ComboBox)().First(Function(box) box.Text = _updater.dlgSave.FileName).Text = SaveAs
                    form.AcceptButton.PerformClick()
                End If
            Next
        End Sub

        Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
            Return parent.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(Descendants(child)))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _timer.Dispose()
        End Sub

    End Class

End Class
