Imports System.Net
Imports System.IO
Imports System.Security.Cryptography

Public Class frmUpdater

    'Locations that are checked for the update file
    Private Shared arrDontAllowDownload() As String = New String(0) {"test places"}
    'The update file is location & title & UpdaterSuffix, with each AppState in the title made "_".
    'Past its first three lines it is split on CRLF, "&&" and "||". Its <dev> section holds lines
    'that start with the lower-case markers below, its <stable> section VerMarker lines, newest
    'first, each followed by its release notes. A StarComment line ends either section.
    Private Const AppState As String = " "
    Private Const UpdaterSuffix As String = ".txt"
    Private Const StarComment As String = "*"
    Private Const ContactMarker As String = "contact="
    Private Const ExecutableMarker As String = "notify="
    Private Const ExecutableMD5 As String = "md5="
    Private Const PatchFileMarker As String = "installer="
    Private Const PatchFileMD5 As String = "installer-md5="
    Private Const OnlineHelpMarker As String = "help="
    Private Const VerMarker As String = "version="
    Public Shared strContactEmail As String = String.Empty
    Public Shared strOnlineDocumentationURL As String = String.Empty
    ''
    'The update file starts with:
    '   First Line = Assembly Title
    '   Second Line = URL of the file to download
    '   Third Line = The current version on the webserver
    Private Shared strAssemblyTitle As String
    Private Shared strURL As String
    Private Shared strActualDownload As String
    Private Shared strCurrentVersion As String
    'The file the user chose to save the download to
    Private Shared strInstallerFile As String
    'Release notes of the new version
    Private Shared strLocalVersion As String
    'URL of the installer
    Private Shared strActualDownload2 As String
    'MD5 hash of the download
    Private Shared strActualDownloadMD5 As String
    'MD5 hash of the installer
    Private Shared strActualDownloadMD5_2 As String
    Private Shared strLocalUserAppDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName & " Updater.exe")
    Private Shared bGotNewVersion As Boolean
    Private Shared bIgnore As Boolean
    Private Shared bVersionOK As Boolean

    Private formOriginalSize As Size
    Private bIsWithinSnapCentrePoint As Boolean

    Public Sub CheckUpdates(Optional ByVal bUserAction As Boolean = False, Optional ByVal bOnlyInfo As Boolean = False)
        bIgnore = bUserAction
        bVersionOK = bOnlyInfo

        'Checks the server for a new version
        If bwUpdater.IsBusy = False Then
            'Running a check, so disable the 'Update' menu item
            My.Forms.frmMain.mnuCheckUpdate.Enabled = False
            My.Forms.frmMain.mnuCheckUpdate.Text = "C&hecking for updates..."
            My.Forms.frmMain.mnuOnlineDocumentation.Enabled = False
            My.Forms.frmMain.mnuOnlineDocumentation.Text = "Downloading Online Help..."
            My.Forms.frmMain.mnuOnlineDocumentationTray.Enabled = False
            My.Forms.frmMain.mnuOnlineDocumentationTray.Text = My.Forms.frmMain.mnuOnlineDocumentation.Text
            'Go check the server, at start-up after a delay in ms
            bwUpdater.RunWorkerAsync(If(bUserAction, 0, 5000))
        Else
            If bUserAction Then MsgBox("I am still checking...please wait", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub frmUpdater_ResizeBegin(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ResizeBegin
        'Store the original size of the form
        formOriginalSize = Me.Size
        bIsWithinSnapCentrePoint = False
        If Me.Left >= ((My.Computer.Screen.WorkingArea.Width - Me.Width) * 0.5) - 50 And Me.Left <= ((My.Computer.Screen.WorkingArea.Width - Me.Width) * 0.5) + 50 And Me.Top >= ((My.Computer.Screen.WorkingArea.Height - Me.Height) * 0.5) - 23 And Me.Top <= ((My.Computer.Screen.WorkingArea.Height - Me.Height) * 0.5) + 33 Then
            'We're snapped to the centre
            bIsWithinSnapCentrePoint = True
        End If
    End Sub

    Private Sub frmUpdater_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ResizeEnd
        If formOriginalSize <> Me.Size Then
            If bIsWithinSnapCentrePoint Then
                If Not Me.Left = 0 And Not Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width Then CenterToScreen()
            End If
        End If
        fixMyLocation()
    End Sub

    Private Sub fixMyLocation()
        'Make sure that the form isn't moved off the screen
        If Me.Left + Me.Width > My.Computer.Screen.WorkingArea.Width Then Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
        If (Me.Top + Me.Height()) > My.Computer.Screen.WorkingArea.Height Then Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height()
        If Me.Left < My.Computer.Screen.WorkingArea.Left Then Me.Left = My.Computer.Screen.WorkingArea.Left
        If Me.Top < My.Computer.Screen.WorkingArea.Top Then Me.Top = My.Computer.Screen.WorkingArea.Top
    End Sub

    Private Sub frmUpdater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the application's title ...
        Me.Text = Application.ProductName & " Update"
        ' Set the version information ...
        lblThisVersion.Text = My.Application.Info.Version.ToString(4)
        lblNewVersion.Text = strCurrentVersion
        'Set the message text ...
        txtInfo.Text = strLocalVersion
        'Selecting nothing in the message area ...
        txtInfo.SelectionStart = 0
        txtInfo.SelectionLength = 0
        'Do not ignore this version by default ...
        chkIgnoreVersion.Checked = False
        chkIgnoreVersion.Visible = Not bIgnore
    End Sub

    Private Sub frmUpdater_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' If the checkmark box is checked, add the new version number to the list ...
        If chkIgnoreVersion.Checked = True Then
            If My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)).ToString.Contains(strCurrentVersion) = False Then
                If My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)) = String.Empty Then
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414740), strCurrentVersion)
                Else 'add the new value with a delimeter
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414740), My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)) & "&&" & strCurrentVersion)
                End If
            End If
        End If
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Try
            'Configures a popup dialog to show to the user 
            dlgSave.Title = "Save file for " & My.Application.Info.Title & " " & strCurrentVersion
            dlgSave.FileName = System.Windows.Forms.Application.ProductName & " " & strCurrentVersion & ".exe"
            dlgSave.Filter = "Executable Files (*.exe)|*.exe|All files (*.*)|*.*"
            If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                strInstallerFile = dlgSave.FileName
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Dim ErrMessage As String = "Error: " & ex.Message
            AppSettings.Log(ErrMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(ErrMessage, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Close the form ...
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bwUpdater_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwUpdater.DoWork
        If e.Argument > 0 Then
            System.Threading.Thread.Sleep(e.Argument)
        End If
        'No location has reported the version as current yet
        bGotNewVersion = False
        For Each URL As String In arrDontAllowDownload
            Try
                'Convert the URL so we can change spaces to underscores ...
                Dim strOldURL As String = URL & My.Application.Info.Title.Replace(AppState, "_") & UpdaterSuffix
                Dim strNewURL As String = strOldURL
                Dim objRequest = WebRequest.Create(strNewURL)
                Dim objResponse = objRequest.GetResponse
                Dim objDataStream = objResponse.GetResponseStream
                Dim strmReader As StreamReader = New StreamReader(objDataStream)
                strAssemblyTitle = strmReader.ReadLine().Trim()
                strURL = strmReader.ReadLine().Trim()
                strCurrentVersion = strmReader.ReadLine().Trim()
                'Reset available info to empty whilst we look for new stuff
                strLocalVersion = String.Empty
                strActualDownload = String.Empty
                strActualDownload2 = String.Empty
                strOnlineDocumentationURL = String.Empty
                Try
                    'Version numbers
                    Dim sFullFile As String = strmReader.ReadToEnd()
                    Dim stringSeparators() As String = {vbCrLf, "&&", "||"}
                    Dim sVersionArray() As String = sFullFile.Split(stringSeparators, StringSplitOptions.None)
                    For I As Integer = 0 To sVersionArray.Length - 1
                        Static bListAlreadyExitedOK As Boolean = False
                        bListAlreadyExitedOK = False
                        Select Case sVersionArray(I).ToLower
                            Case "<dev>"
                                'Development URL/version information
                                'Get the next value
                                I = I + 1
                                If I >= sVersionArray.Length Then Exit For
                                Do While Not sVersionArray(I).StartsWith(StarComment) And Not sVersionArray(I).EndsWith(StarComment)
                                    If sVersionArray(I).ToLower.StartsWith(ContactMarker) Then
                                        strContactEmail = Replace(sVersionArray(I), ContactMarker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sVersionArray(I).ToLower.StartsWith(ExecutableMarker) Then
                                        strActualDownload = Replace(sVersionArray(I), ExecutableMarker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sVersionArray(I).ToLower.StartsWith(ExecutableMD5) Then
                                        strActualDownloadMD5 = Replace(sVersionArray(I), ExecutableMD5, String.Empty, , , CompareMethod.Text)
                                    ElseIf sVersionArray(I).ToLower.StartsWith(PatchFileMarker) Then
                                        strActualDownload2 = Replace(sVersionArray(I), PatchFileMarker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sVersionArray(I).ToLower.StartsWith(PatchFileMD5) Then
                                        strActualDownloadMD5_2 = Replace(sVersionArray(I), PatchFileMD5, String.Empty, , , CompareMethod.Text)
                                    ElseIf sVersionArray(I).ToLower.StartsWith(OnlineHelpMarker) Then
                                        strOnlineDocumentationURL = Replace(sVersionArray(I), OnlineHelpMarker, String.Empty, , , CompareMethod.Text)
                                    End If
                                    I = I + 1
                                    If bListAlreadyExitedOK = False Then bListAlreadyExitedOK = True
                                    If I >= sVersionArray.Length Then Exit Do
                                Loop
                                'Step back so the next section is read by the loop
                                If bListAlreadyExitedOK Then I = I - 1
                            Case "<stable>"
                                'Stable URL/version information
                                'Get the next value
                                I = I + 1
                                If I >= sVersionArray.Length Then Exit For
                                Do While Not sVersionArray(I).StartsWith(StarComment) And Not sVersionArray(I).EndsWith(StarComment)
                                    If sVersionArray(I).StartsWith(VerMarker) Then
                                        Try
                                            If New Version(sVersionArray(I).Replace(VerMarker, String.Empty)) <= My.Application.Info.Version Then
                                                'The server version is older or the same as the local version
                                                bListAlreadyExitedOK = False
                                                Exit Do
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    strLocalVersion = strLocalVersion & sVersionArray(I) & vbCrLf
                                    I = I + 1
                                    If bListAlreadyExitedOK = False Then bListAlreadyExitedOK = True
                                    If I >= sVersionArray.Length Then Exit Do
                                Loop
                                'Step back so the next section is read by the loop
                                If bListAlreadyExitedOK Then I = I - 1
                        End Select
                    Next
                Catch ex As Exception
                    Dim ErrMessage As String = "Error: " & ex.Message
                    AppSettings.Log(ErrMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                    MsgBox(ErrMessage, MsgBoxStyle.Critical)
                Finally
                    Try
                        'Close all the objects associated with the web server return data
                        strmReader.Close()
                    Catch
                    End Try
                    Try
                        objDataStream.Close()
                    Catch
                    End Try
                    Try
                        objResponse.Close()
                    Catch
                    End Try
                End Try

                If My.Application.Info.Title = strAssemblyTitle Then
                    'Same Title
                    If My.Application.Info.Version >= New System.Version(strCurrentVersion) Then
                        'Same version, or higher
                        'Everything is up to date
                        bGotNewVersion = True
                        Exit For
                    End If
                    'Our application is out of date
                    e.Result = True
                    Exit For
                End If
            Catch ex As Exception
                'Try the next location
            End Try
        Next
    End Sub

    Private Sub bwUpdater_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwUpdater.RunWorkerCompleted
        Try
            If Not CBool(e.Result) Then
                'No new version, tell the user only when the user asked
                If bIgnore Then
                    If bGotNewVersion Then
                        MsgBox("You are already running the latest version of " & Application.ProductName & ".", MsgBoxStyle.Information)
                    Else
                        MsgBox("No update information could be found.", MsgBoxStyle.Information)
                    End If
                End If
                Exit Sub
            End If
            'The user chose to ignore this version earlier
            If bIgnore = False AndAlso My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)).ToString.Contains(strCurrentVersion) = True Then Exit Sub
            'We're only checking if the version has changed
            If bVersionOK Then Exit Sub
            Beep()
            If strLocalVersion.Trim = String.Empty Then strLocalVersion = "Your internet connection is probably down."

            ' View the updater form ...
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            gbDetails.Visible = True
            Me.Size = MinimumSize
            If Not (Me.ShowDialog = Windows.Forms.DialogResult.OK) Then Exit Sub
            Dim cFileMD5Result As String = MD5CalcFile(strInstallerFile)
            If (File.Exists(strInstallerFile)) AndAlso (String.Compare(strActualDownloadMD5, cFileMD5Result, True) = 0) Then
                'The file has already been downloaded
                If strActualDownload2 = String.Empty Then
                    MsgBox("You've already downloaded " & strAssemblyTitle & ".", MsgBoxStyle.Information)
                Else
                    If MsgBox("You've already downloaded " & strAssemblyTitle & ", do you want to run the installer for the program?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        GoTo RunInstaller
                    End If
                End If
                Exit Sub
            End If

            Try
                'No progress window (showUI False): Mono's download progress dialog fails to build
                My.Computer.Network.DownloadFile(strURL, strInstallerFile, String.Empty, String.Empty, False, 30000, True)
            Catch ex As Exception
                Try
                    File.Delete(strInstallerFile)
                Catch dex As Exception
                End Try
                If ex.Message = "Unable to connect to the remote server" Then
                    MsgBox("Web server is offline." & vbCrLf & "Try again soon.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                Dim sExceptionMessage As String = "Unexpected error downloading OK." & vbCrLf & ex.Message
                AppSettings.Log(sExceptionMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(sExceptionMessage, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            'Check to see if the download went smoothly
            Try
                'check the MD5 hash
                cFileMD5Result = MD5CalcFile(strInstallerFile)
                If String.Compare(strActualDownloadMD5, cFileMD5Result, True) <> 0 Then
                    Throw New Exception("Server hash is different to the local hash..." & vbCrLf & cFileMD5Result & " != expected")
                End If
            Catch ex As Exception
                Dim ErrMessage As String = "Error: " & ex.Message
                AppSettings.Log(ErrMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(ErrMessage, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            If Not strActualDownload = String.Empty Then
                Try
                    Dim sPingWebRequest = WebRequest.Create(strActualDownload)
                    Dim sPingWebResponse = sPingWebRequest.GetResponse
                    sPingWebResponse.Close()
                Catch

                End Try
            End If
            If strActualDownload2 = String.Empty Then
                If MsgBox(strAssemblyTitle & " " & strCurrentVersion & " downloaded OK." & vbCrLf & "Install now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    LaunchExecutable()
                End If
            Else
                'The order of business: 1)Download File; 2)Download Installer; 3)Launch Installer
                If MsgBox(strAssemblyTitle & " " & strCurrentVersion & " downloaded OK." & vbCrLf & "Run the installer now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
RunInstaller:
                Dim sManualDownloadHint As String = "Please download the installer manually."
                If Not File.Exists(strLocalUserAppDataPath) OrElse String.Compare(strActualDownloadMD5_2, MD5CalcFile(strLocalUserAppDataPath), True) <> 0 Then
                    Try
                        If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(strLocalUserAppDataPath)) Then System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(strLocalUserAppDataPath))
                        My.Computer.Network.DownloadFile(strActualDownload2, strLocalUserAppDataPath, String.Empty, String.Empty, False, 30000, True)
                    Catch ex As Exception
                        Try
                            File.Delete(strLocalUserAppDataPath)
                        Catch dex As Exception
                        End Try
                        If ex.Message = "Unable to connect to the remote server" Then
                            MsgBox("Web server is offline. Try again soon." & vbCrLf & sManualDownloadHint, MsgBoxStyle.Exclamation)
                        Else
                            Dim sExceptionMessage As String = "Unexpected error downloading OK." & vbCrLf & ex.Message
                            AppSettings.Log(sExceptionMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                            MsgBox(sExceptionMessage, MsgBoxStyle.Critical)
                        End If
                        LaunchExecutable()
                        Exit Sub
                    End Try
                End If

                Try
                    'check the MD5 hash
                    cFileMD5Result = MD5CalcFile(strLocalUserAppDataPath)
                    If String.Compare(strActualDownloadMD5_2, cFileMD5Result, True) <> 0 Then
                        Throw New Exception("Server hash is different to the local hash..." & vbCrLf & cFileMD5Result & " != expected")
                    End If
                    Dim sCmdLineArgs As String = String.Empty
                    Dim sArgument As String
                    For Each sArgument In My.Application.CommandLineArgs
                        If sArgument.Contains(AppState) Then
                            sCmdLineArgs &= """" & sArgument & """ "
                        Else
                            sCmdLineArgs &= sArgument & AppState
                        End If
                    Next
                    Using proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(strLocalUserAppDataPath, "--UpdateMode """ & Application.ProductName & AppState & strCurrentVersion & AppState & Application.StartupPath & AppState & strInstallerFile & AppState & Application.ExecutablePath & AppState & sCmdLineArgs.Trim & AppState & Process.GetCurrentProcess().Id)
                    End Using
                    ' Quit the application ...
                    Application.Exit()
                Catch ex As Exception
                    Dim sExceptionMessage As String = "I can't execute the patch." & vbCrLf & ex.Message & vbCrLf & sManualDownloadHint
                    AppSettings.Log(sExceptionMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                    MsgBox(sExceptionMessage, MsgBoxStyle.Critical)
                    'Show the downloaded file instead ...
                    LaunchExecutable()
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
            Dim ErrMessage As String = "Error: " & ex.Message
            AppSettings.Log(ErrMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(ErrMessage, MsgBoxStyle.Critical)
        Finally
            My.Forms.frmMain.mnuOnlineDocumentation.Visible = Not strOnlineDocumentationURL = String.Empty
            My.Forms.frmMain.mnuOnlineDocumentationTray.Visible = Not strOnlineDocumentationURL = String.Empty
            My.Forms.frmMain.mnuCheckUpdate.Enabled = True
            My.Forms.frmMain.mnuCheckUpdate.Text = "Check for &Updates"
            My.Forms.frmMain.mnuOnlineDocumentation.Enabled = True
            My.Forms.frmMain.mnuOnlineDocumentation.Text = "&Online Help"
            My.Forms.frmMain.mnuOnlineDocumentationTray.Enabled = True
            My.Forms.frmMain.mnuOnlineDocumentationTray.Text = My.Forms.frmMain.mnuOnlineDocumentation.Text
        End Try
    End Sub

    Private Sub LaunchExecutable()
        Try
            ' Show the downloaded file in the explorer ...
            If System.IO.File.Exists(strInstallerFile) Then
                Dim Proc As System.Diagnostics.Process = System.Diagnostics.Process.Start("explorer.exe", "/select,""" & strInstallerFile & """")
            Else
                ' To alert people that the downloaded file doesn't exist ...
                Dim sDontHaveTheUpdater As MsgBoxResult = MsgBox("Application's new updater not found." & vbCrLf & strInstallerFile, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            Dim sExceptionMessage As String = "I couldn't launch the executable...sorry." & vbCrLf & ex.Message
            AppSettings.Log(sExceptionMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(sExceptionMessage, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dlgSave_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dlgSave.FileOk
        Try
            If File.Exists(dlgSave.FileName) Then
                Dim objInfo As FileInfo = New FileInfo(dlgSave.FileName)
                If objInfo.IsReadOnly Then
                    'The file we wanted to write is readonly
                    MsgBox("Can't overwrite file." & vbCrLf & "File is read-only.", MsgBoxStyle.Exclamation, "File error")
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            MsgBox("An error occurred during the download process: " & ex.Message, MsgBoxStyle.Critical, "File error")
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Given a path to a file, return its MD5 hash.
    ''' 
    ''' In the event that it can't read the file (for example, 
    ''' no permission, file open, file not present), it will return an empty string.
    ''' </summary>
    Public Function MD5CalcFile(ByVal strPath As String) As String

        Dim hash() As Byte  'Contains Checksum information
        Dim md5Obj As MD5CryptoServiceProvider
        Dim myStream As Stream

        Try
            'Compute the hash of the file.
            md5Obj = New MD5CryptoServiceProvider()
            myStream = New FileStream(strPath, FileMode.Open, FileAccess.Read)
            hash = md5Obj.ComputeHash(myStream)

            'Close the file stream.
            myStream.Close()
            myStream = Nothing
            md5Obj = Nothing

            'md5 hash returned is always 32 characters
            MD5CalcFile = BitConverter.ToString(hash).ToLower.Replace("-", "")
        Catch ex As Exception
            MD5CalcFile = String.Empty
        Finally
        End Try
    End Function
End Class
