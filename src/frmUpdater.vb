Imports System.Net
Imports System.IO
Imports System.Security.Cryptography

Public Class frmUpdater

    'Locations that are checked for the update file
    Private Shared arrUpdateLocations() As String = New String(0) {"test places"}
    'The update file is location & title & UpdaterSuffix, with each SpaceChar in the title made "_".
    'Past its first three lines it is split on CRLF, "&&" and "||". Its <dev> section holds lines
    'that start with the lower-case markers below, its <stable> section VerMarker lines, newest
    'first, each followed by its release notes. A SectionEndMarker line ends either section.
    Private Const SpaceChar As String = " "
    Private Const UpdaterSuffix As String = ".txt"
    Private Const SectionEndMarker As String = "*"
    Private Const ContactMarker As String = "contact="
    Private Const NotifyMarker As String = "notify="
    Private Const DownloadMD5Marker As String = "md5="
    Private Const InstallerMarker As String = "installer="
    Private Const InstallerMD5Marker As String = "installer-md5="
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
    Private Shared strDownloadURL As String
    Private Shared strNotifyURL As String
    Private Shared strServerVersion As String
    'The file the user chose to save the download to
    Private Shared strDownloadFile As String
    'Release notes of the new version
    Private Shared strReleaseNotes As String
    'URL of the installer
    Private Shared strInstallerURL As String
    'MD5 hash of the download
    Private Shared strDownloadMD5 As String
    'MD5 hash of the installer
    Private Shared strInstallerMD5 As String
    Private Shared strInstallerPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName & " Updater.exe")
    Private Shared bIsUpToDate As Boolean
    Private Shared bUserRequested As Boolean
    Private Shared bCheckOnly As Boolean

    Private formOriginalSize As Size
    Private bIsWithinSnapCentrePoint As Boolean

    Public Sub CheckUpdates(Optional ByVal bUserAction As Boolean = False, Optional ByVal bOnlyInfo As Boolean = False)
        bUserRequested = bUserAction
        bCheckOnly = bOnlyInfo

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
        lblNewVersion.Text = strServerVersion
        'Set the message text ...
        txtInfo.Text = strReleaseNotes
        'Selecting nothing in the message area ...
        txtInfo.SelectionStart = 0
        txtInfo.SelectionLength = 0
        'Do not ignore this version by default ...
        chkIgnoreVersion.Checked = False
        chkIgnoreVersion.Visible = Not bUserRequested
    End Sub

    Private Sub frmUpdater_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' If the checkmark box is checked, add the new version number to the list ...
        If chkIgnoreVersion.Checked = True Then
            If My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)).ToString.Contains(strServerVersion) = False Then
                If My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)) = String.Empty Then
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414740), strServerVersion)
                Else 'add the new value with a delimeter
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414740), My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)) & "&&" & strServerVersion)
                End If
            End If
        End If
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Try
            'Configures a popup dialog to show to the user 
            dlgSave.Title = "Save file for " & My.Application.Info.Title & " " & strServerVersion
            dlgSave.FileName = System.Windows.Forms.Application.ProductName & " " & strServerVersion & ".exe"
            dlgSave.Filter = "Executable Files (*.exe)|*.exe|All files (*.*)|*.*"
            If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then
                strDownloadFile = dlgSave.FileName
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
        bIsUpToDate = False
        For Each URL As String In arrUpdateLocations
            Try
                'Convert the URL so we can change spaces to underscores ...
                Dim strInfoURL As String = URL & My.Application.Info.Title.Replace(SpaceChar, "_") & UpdaterSuffix
                Dim objRequest = WebRequest.Create(strInfoURL)
                Dim objResponse = objRequest.GetResponse
                Dim objDataStream = objResponse.GetResponseStream
                Dim strmReader As StreamReader = New StreamReader(objDataStream)
                strAssemblyTitle = strmReader.ReadLine().Trim()
                strDownloadURL = strmReader.ReadLine().Trim()
                strServerVersion = strmReader.ReadLine().Trim()
                'Reset available info to empty whilst we look for new stuff
                strReleaseNotes = String.Empty
                strNotifyURL = String.Empty
                strInstallerURL = String.Empty
                strOnlineDocumentationURL = String.Empty
                Try
                    'Version numbers
                    Dim sFullFile As String = strmReader.ReadToEnd()
                    Dim stringSeparators() As String = {vbCrLf, "&&", "||"}
                    Dim sTokens() As String = sFullFile.Split(stringSeparators, StringSplitOptions.None)
                    For I As Integer = 0 To sTokens.Length - 1
                        Static bStepBack As Boolean = False
                        bStepBack = False
                        Select Case sTokens(I).ToLower
                            Case "<dev>"
                                'Development URL/version information
                                'Get the next value
                                I = I + 1
                                If I >= sTokens.Length Then Exit For
                                Do While Not sTokens(I).StartsWith(SectionEndMarker) And Not sTokens(I).EndsWith(SectionEndMarker)
                                    If sTokens(I).ToLower.StartsWith(ContactMarker) Then
                                        strContactEmail = Replace(sTokens(I), ContactMarker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sTokens(I).ToLower.StartsWith(NotifyMarker) Then
                                        strNotifyURL = Replace(sTokens(I), NotifyMarker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sTokens(I).ToLower.StartsWith(DownloadMD5Marker) Then
                                        strDownloadMD5 = Replace(sTokens(I), DownloadMD5Marker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sTokens(I).ToLower.StartsWith(InstallerMarker) Then
                                        strInstallerURL = Replace(sTokens(I), InstallerMarker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sTokens(I).ToLower.StartsWith(InstallerMD5Marker) Then
                                        strInstallerMD5 = Replace(sTokens(I), InstallerMD5Marker, String.Empty, , , CompareMethod.Text)
                                    ElseIf sTokens(I).ToLower.StartsWith(OnlineHelpMarker) Then
                                        strOnlineDocumentationURL = Replace(sTokens(I), OnlineHelpMarker, String.Empty, , , CompareMethod.Text)
                                    End If
                                    I = I + 1
                                    If bStepBack = False Then bStepBack = True
                                    If I >= sTokens.Length Then Exit Do
                                Loop
                                'Step back so the next section is read by the loop
                                If bStepBack Then I = I - 1
                            Case "<stable>"
                                'Stable URL/version information
                                'Get the next value
                                I = I + 1
                                If I >= sTokens.Length Then Exit For
                                Do While Not sTokens(I).StartsWith(SectionEndMarker) And Not sTokens(I).EndsWith(SectionEndMarker)
                                    If sTokens(I).StartsWith(VerMarker) Then
                                        Try
                                            If New Version(sTokens(I).Replace(VerMarker, String.Empty)) <= My.Application.Info.Version Then
                                                'The server version is older or the same as the local version
                                                bStepBack = False
                                                Exit Do
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    strReleaseNotes = strReleaseNotes & sTokens(I) & vbCrLf
                                    I = I + 1
                                    If bStepBack = False Then bStepBack = True
                                    If I >= sTokens.Length Then Exit Do
                                Loop
                                'Step back so the next section is read by the loop
                                If bStepBack Then I = I - 1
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
                    If My.Application.Info.Version >= New System.Version(strServerVersion) Then
                        'Same version, or higher
                        'Everything is up to date
                        bIsUpToDate = True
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
                If bUserRequested Then
                    If bIsUpToDate Then
                        MsgBox("You are already running the latest version of " & Application.ProductName & ".", MsgBoxStyle.Information)
                    Else
                        MsgBox("No update information could be found.", MsgBoxStyle.Information)
                    End If
                End If
                Exit Sub
            End If
            'The user chose to ignore this version earlier
            If bUserRequested = False AndAlso My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)).ToString.Contains(strServerVersion) = True Then Exit Sub
            'We're only checking if the version has changed
            If bCheckOnly Then Exit Sub
            Beep()
            If strReleaseNotes.Trim = String.Empty Then strReleaseNotes = "Your internet connection is probably down."

            ' View the updater form ...
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            gbDetails.Visible = True
            Me.Size = MinimumSize
            If Not (Me.ShowDialog = Windows.Forms.DialogResult.OK) Then Exit Sub
            Dim cFileMD5Result As String = MD5CalcFile(strDownloadFile)
            If (File.Exists(strDownloadFile)) AndAlso (String.Compare(strDownloadMD5, cFileMD5Result, True) = 0) Then
                'The file has already been downloaded
                If strInstallerURL = String.Empty Then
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
                My.Computer.Network.DownloadFile(strDownloadURL, strDownloadFile, String.Empty, String.Empty, False, 30000, True)
            Catch ex As Exception
                Try
                    File.Delete(strDownloadFile)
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
                cFileMD5Result = MD5CalcFile(strDownloadFile)
                If String.Compare(strDownloadMD5, cFileMD5Result, True) <> 0 Then
                    Throw New Exception("Server hash is different to the local hash..." & vbCrLf & cFileMD5Result & " != expected")
                End If
            Catch ex As Exception
                Dim ErrMessage As String = "Error: " & ex.Message
                AppSettings.Log(ErrMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(ErrMessage, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            If Not strNotifyURL = String.Empty Then
                Try
                    Dim sPingWebRequest = WebRequest.Create(strNotifyURL)
                    Dim sPingWebResponse = sPingWebRequest.GetResponse
                    sPingWebResponse.Close()
                Catch

                End Try
            End If
            If strInstallerURL = String.Empty Then
                If MsgBox(strAssemblyTitle & " " & strServerVersion & " downloaded OK." & vbCrLf & "Install now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ShowDownloadedFile()
                End If
            Else
                'The order of business: 1)Download File; 2)Download Installer; 3)Launch Installer
                If MsgBox(strAssemblyTitle & " " & strServerVersion & " downloaded OK." & vbCrLf & "Run the installer now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
RunInstaller:
                Dim sManualDownloadHint As String = "Please download the installer manually."
                If Not File.Exists(strInstallerPath) OrElse String.Compare(strInstallerMD5, MD5CalcFile(strInstallerPath), True) <> 0 Then
                    Try
                        If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(strInstallerPath)) Then System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(strInstallerPath))
                        My.Computer.Network.DownloadFile(strInstallerURL, strInstallerPath, String.Empty, String.Empty, False, 30000, True)
                    Catch ex As Exception
                        Try
                            File.Delete(strInstallerPath)
                        Catch dex As Exception
                        End Try
                        If ex.Message = "Unable to connect to the remote server" Then
                            MsgBox("Web server is offline. Try again soon." & vbCrLf & sManualDownloadHint, MsgBoxStyle.Exclamation)
                        Else
                            Dim sExceptionMessage As String = "Unexpected error downloading OK." & vbCrLf & ex.Message
                            AppSettings.Log(sExceptionMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                            MsgBox(sExceptionMessage, MsgBoxStyle.Critical)
                        End If
                        ShowDownloadedFile()
                        Exit Sub
                    End Try
                End If

                Try
                    'check the MD5 hash
                    cFileMD5Result = MD5CalcFile(strInstallerPath)
                    If String.Compare(strInstallerMD5, cFileMD5Result, True) <> 0 Then
                        Throw New Exception("Server hash is different to the local hash..." & vbCrLf & cFileMD5Result & " != expected")
                    End If
                    Dim sCmdLineArgs As String = String.Empty
                    Dim sArgument As String
                    For Each sArgument In My.Application.CommandLineArgs
                        If sArgument.Contains(SpaceChar) Then
                            sCmdLineArgs &= """" & sArgument & """ "
                        Else
                            sCmdLineArgs &= sArgument & SpaceChar
                        End If
                    Next
                    Using proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(strInstallerPath, "--UpdateMode """ & Application.ProductName & SpaceChar & strServerVersion & SpaceChar & Application.StartupPath & SpaceChar & strDownloadFile & SpaceChar & Application.ExecutablePath & SpaceChar & sCmdLineArgs.Trim & SpaceChar & Process.GetCurrentProcess().Id)
                    End Using
                    ' Quit the application ...
                    Application.Exit()
                Catch ex As Exception
                    Dim sExceptionMessage As String = "I can't execute the patch." & vbCrLf & ex.Message & vbCrLf & sManualDownloadHint
                    AppSettings.Log(sExceptionMessage & vbCrLf & ex.ToString, True, AppSettings.LogLevel.Error)
                    MsgBox(sExceptionMessage, MsgBoxStyle.Critical)
                    'Show the downloaded file instead ...
                    ShowDownloadedFile()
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

    Private Sub ShowDownloadedFile()
        Try
            ' Show the downloaded file in the explorer ...
            If System.IO.File.Exists(strDownloadFile) Then
                System.Diagnostics.Process.Start("explorer.exe", "/select,""" & strDownloadFile & """")
            Else
                ' To alert people that the downloaded file doesn't exist ...
                MsgBox("Application's new updater not found." & vbCrLf & strDownloadFile, MsgBoxStyle.Exclamation)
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
