' Edits one launcher entry in a modal dialog. The entry is either a shell link or a target path
' with arguments and a working directory. OK runs IsInputValid, which checks the fields, fills in
' a missing name and sets DialogResult only when every check passes. Validation messages appear as
' a one-shot tooltip: its Popup event starts tmrHideTooltip, the timer's Tick turns the tooltip
' off, and editing any text box does the same. The browse handlers share dlgOpen and dlgFolder, so
' each one sets its own title, filter and link handling before it shows the dialog.
Imports System.IO

''' <summary>
''' Modal dialog that edits one launcher entry. OK closes it only after IsInputValid passes, and the
''' three browse buttons fill the fields from a link, a file or a folder.
''' </summary>
Public Class frmShortcut

    Private Function IsInputValid() As Boolean
        Try
            ' Reset the tooltip and its timer first, so an earlier message cannot linger over a
            ' new check.
            Me.tmrHideTooltip.Enabled = False
            Me.tipInput.Active = False

            ' When shortcut, target and working directory are all blank, the entry passes if the
            ' form's Icon is set or the user answers Yes; answering No falls through to the checks
            ' below.
            If Me.txtShortcut.Text = String.Empty AndAlso Me.txtTarget.Text = String.Empty AndAlso Me.txtWorkingDirectory.Text = String.Empty Then
                If Not IsNothing(Me.Icon) Then Return True
                If MsgBox("No icon selected. Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "No icon selected") = MsgBoxResult.Yes Then Return True
            End If
            ' Every later check depends on the mode, so choosing neither radio button stops
            ' validation here.
            If Not Me.radTarget.Checked AndAlso Not Me.radShortcut.Checked Then
                Me.radShortcut.Select()
                Me.tipInput.Active = True
                Me.tipInput.SetToolTip(Me.radShortcut, "Please select whether the target or the shortcut is the path to the file.")
                Me.tipInput.Show("Please select whether the target or the shortcut is the path to the file.", Me.radShortcut)
                Return False
            End If
            Dim txtTextBox As TextBox
            txtTextBox = Me.txtShortcut
            ' In shortcut mode only an existing file passes. A blank or whitespace-only path, a
            ' missing path or a folder all fail, because File.Exists is False for directories.
            If Me.radShortcut.Checked AndAlso (txtTextBox.Text.Trim = String.Empty OrElse Not File.Exists(txtTextBox.Text)) Then
                txtTextBox.Select()
                txtTextBox.SelectAll()

                Me.tipInput.Active = True
                Me.tipInput.SetToolTip(txtTextBox, "Please enter a valid and existing filename when selecting 'shortcut'.")
                Me.tipInput.Show("Please enter a valid and existing filename when selecting 'shortcut'.", txtTextBox)
                Return False
            End If
            txtTextBox = Me.txtTarget
            ' The filtered text replaces the field only when both it and the original are
            ' non-empty, so a blank result never wipes what the user typed.
            Dim strFilteredTarget As String = AppSettings.ReplaceSeparatorSlashes(txtTextBox.Text)
            If strFilteredTarget <> String.Empty AndAlso txtTextBox.Text <> String.Empty Then
                txtTextBox.Text = strFilteredTarget
            End If
            ' Target mode accepts an existing file or an existing folder.
            If Me.radTarget.Checked AndAlso (txtTextBox.Text.Trim = String.Empty OrElse (Not File.Exists(txtTextBox.Text) AndAlso Not Directory.Exists(txtTextBox.Text))) Then
                txtTextBox.Select()
                txtTextBox.SelectAll()

                Me.tipInput.Active = True
                Me.tipInput.SetToolTip(txtTextBox, "Please enter a valid and existing filename when selecting 'target'.")
                Me.tipInput.Show("Please enter a valid and existing filename when selecting 'target'.", txtTextBox)
                Return False
            End If
            '// autocorrect name string
            Try
                ' The name is derived only when the user left it blank; a typed name is kept as
                ' is.
                If Me.txtName.Text.Trim = String.Empty Then
                    If Me.radShortcut.Checked Then
                        If Directory.Exists(Me.txtShortcut.Text) Then
                            ' A folder gives its own name, e.g. "C:\Tools\Bin" gives "Bin".
                            Me.txtName.Text = Path.GetFileName(Me.txtShortcut.Text.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar))
                        Else
                            ' A shortcut file gives its base name, e.g. "C:\Links\Editor.lnk"
                            ' gives "Editor".
                            Me.txtName.Text = Path.GetFileNameWithoutExtension(Me.txtShortcut.Text)
                        End If
                    Else
                        If Directory.Exists(Me.txtTarget.Text) Then
                            Me.txtName.Text = Path.GetFileName(Me.txtTarget.Text.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar))
                        Else
                            Try
                                ' The executable's version resource supplies a readable
                                ' description; a read failure is swallowed and the file-name
                                ' fallback below applies.
                                Dim fileData As FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Me.txtTarget.Text)
                                Me.txtName.Text = fileData.FileDescription
                            Catch ex As Exception
                            End Try
                            ' VB treats Nothing as equal to String.Empty, so a missing
                            ' FileDescription also reaches this fallback, e.g. "C:\Apps\tool.exe"
                            ' gives "tool".
                            If Me.txtName.Text = String.Empty Then Me.txtName.Text = Path.GetFileNameWithoutExtension(Me.txtTarget.Text)
                        End If
                    End If
                    ' Uppercase the first character, e.g. "notepad" becomes "Notepad". If the name
                    ' is still empty, Chars(0) throws, the enclosing Catch swallows it, and the
                    ' blank-name check below rejects the entry.
                    Me.txtName.Text = Char.ToUpper(Me.txtName.Text.Chars(0)) & Me.txtName.Text.Substring(1)
                End If
            Catch ex As Exception
            End Try
            txtTextBox = Me.txtName
            If txtTextBox.Text.Trim = String.Empty Then
                txtTextBox.Select()
                Me.tipInput.Active = True
                Me.tipInput.SetToolTip(txtTextBox, "Please enter a name for the shortcut.")
                Me.tipInput.Show("Please enter a name for the shortcut.", txtTextBox)
                Return False
            End If

            ' All checks passed; a name may have been filled in on the way.
            Return True
        Catch ex As Exception
            ' Falling out of this Catch returns the Boolean default False, so an unexpected error
            ' keeps the dialog open.
            MsgBox("ShortcutForm validity check error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    '//// this and that ////
    Private Sub frmShortcut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Focus and select the name so typing replaces it at once.
        Me.txtName.Select()
        Me.txtName.SelectAll()
    End Sub
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If Not Me.IsInputValid Then Exit Sub
        ' Setting DialogResult closes the modal form; on invalid input the form stays open with a
        ' tooltip at the offending control.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
    '/FILES/
    Private Sub radShortcut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radShortcut.CheckedChanged
        ' Both radio buttons run one enabling routine, which reads only radTarget.Checked.
        radTarget_CheckedChanged(Me, Nothing)
    End Sub

    Private Sub radTarget_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radTarget.CheckedChanged
        Dim txtTextBox As TextBox = Me.txtShortcut
        ' Shortcut mode enables only the shortcut path. Target mode enables target, arguments and
        ' working directory. The EnabledChanged handlers below pass each state on to the matching
        ' browse button.
        txtTextBox.Enabled = Not radTarget.Checked
        Me.txtTarget.Enabled = radTarget.Checked
        Me.txtArguments.Enabled = radTarget.Checked
        Me.txtWorkingDirectory.Enabled = radTarget.Checked
    End Sub

    Private Sub HideTipOnEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShortcut.LostFocus, txtShortcut.TextChanged, txtTarget.LostFocus, txtTarget.TextChanged, txtName.LostFocus, txtName.TextChanged, txtArguments.LostFocus, txtArguments.TextChanged, txtWorkingDirectory.LostFocus, txtWorkingDirectory.TextChanged
        ' Any edit or loss of focus hides the validation tooltip by running the timer's Tick logic
        ' directly.
        tmrHideTooltip_Tick(Me, Nothing)
    End Sub
    Private Sub txtShortcut_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShortcut.EnabledChanged
        Me.btnGetShortcut.Enabled = Me.txtShortcut.Enabled
    End Sub

    Private Sub txtTarget_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTarget.EnabledChanged
        Me.btnGetTarget.Enabled = Me.txtTarget.Enabled
    End Sub

    Private Sub txtWorkingDirectory_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWorkingDirectory.EnabledChanged
        Me.btnGetWorkingDirectory.Enabled = Me.txtWorkingDirectory.Enabled
    End Sub

    Private Sub btnGetShortcut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetShortcut.Click
        Dim dlgFile As OpenFileDialog
        dlgFile = Me.dlgOpen

        Try
            ' The wait cursor stays until the Finally block, which also runs on cancel or error.
            Me.Cursor = Cursors.WaitCursor

            With dlgFile
                .Title = "Open an existing shortcut"
                .Filter = "Coolbarz shortcuts (*.lnk)|*.lnk"
                ' With links not dereferenced, the dialog returns the .lnk path itself rather than
                ' the file it points to.
                .DereferenceLinks = False
            End With

            Dim txtTextBox As TextBox = Me.txtShortcut

            Try
                ' Preselect a starting point: an existing file, an existing folder, or else the
                ' parent folder of the typed path.
                If txtTextBox.Text.Trim <> String.Empty Then
                    If File.Exists(txtTextBox.Text) Then
                        dlgFile.FileName = txtTextBox.Text
                        dlgFile.InitialDirectory = Path.GetDirectoryName(txtTextBox.Text)
                    ElseIf Directory.Exists(txtTextBox.Text) Then
                        dlgFile.InitialDirectory = txtTextBox.Text
                    ElseIf Directory.Exists(Path.GetDirectoryName(txtTextBox.Text)) Then
                        dlgFile.InitialDirectory = Path.GetDirectoryName(txtTextBox.Text)
                    End If
                End If
            Catch ex As Exception
                Dim strError As String
                strError = "Error setting starting path for opening search dialog: " & ex.Message
                AppSettings.Log(strError & ControlChars.NewLine & ex.ToString, True, AppSettings.LogLevel.Error)
                ' A bad starting path is logged and shown, but the dialog still opens from its
                ' default location.
                MsgBox(strError, MsgBoxStyle.Critical)
            End Try

            If dlgFile.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The chosen file is read into an XmlShortcut, and its properties then overwrite all
            ' five fields, the name included.
            Dim xmlData As New XmlShortcut(Me.dlgOpen.FileName, False)

            Me.txtName.Text = xmlData.Text
            Me.txtShortcut.Text = xmlData.Shortcut
            Me.txtTarget.Text = xmlData.Target
            Me.txtArguments.Text = xmlData.Arguments
            Me.txtWorkingDirectory.Text = xmlData.WorkingDirectory
        Catch ex As Exception
            Dim strError As String
            strError = "Error retrieving information from shortcut xml: " & ex.Message
            AppSettings.Log(strError & ControlChars.NewLine & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnGetTarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetTarget.Click
        Dim dlgFile As OpenFileDialog
        dlgFile = Me.dlgOpen

        Try
            Me.Cursor = Cursors.WaitCursor

            With dlgFile
                .Title = "Select a target file"
                .Filter = "All files (*.*)|*.*"
                ' Links are dereferenced here, so picking a .lnk yields the file it points to.
                .DereferenceLinks = True
            End With
            Dim txtTextBox As TextBox = Me.txtTarget

            Try
                If txtTextBox.Text.Trim <> String.Empty Then
                    If File.Exists(txtTextBox.Text) Then
                        dlgFile.FileName = txtTextBox.Text
                        dlgFile.InitialDirectory = Path.GetDirectoryName(txtTextBox.Text)
                    ElseIf Directory.Exists(txtTextBox.Text) Then
                        dlgFile.InitialDirectory = txtTextBox.Text
                    ElseIf Directory.Exists(Path.GetDirectoryName(txtTextBox.Text)) Then
                        dlgFile.InitialDirectory = Path.GetDirectoryName(txtTextBox.Text)
                    End If
                End If
            Catch ex As Exception
                Dim strError As String
                strError = "Error setting starting path for opening search dialog: " & ex.Message
                AppSettings.Log(strError & ControlChars.NewLine & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(strError, MsgBoxStyle.Critical)
            End Try

            If dlgFile.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim blnWorkingDirFollowsTarget As Boolean
            blnWorkingDirFollowsTarget = False
            Try
                ' Read before txtTarget changes: the flag records whether the working directory
                ' equals the old target's folder. If GetDirectoryName throws, the flag stays
                ' False.
                blnWorkingDirFollowsTarget = Me.txtWorkingDirectory.Text = Path.GetDirectoryName(txtTextBox.Text)
            Catch
            End Try
            '//// name of target ////
            Try
                ' The new target's description replaces the name even if the user typed one; an
                ' empty description falls back to the base file name.
                Dim fileData As FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(dlgFile.FileName)
                Me.txtName.Text = fileData.FileDescription
            Catch
            End Try
            If Me.txtName.Text = String.Empty Then Me.txtName.Text = Path.GetFileNameWithoutExtension(dlgFile.FileName)

            txtTextBox.Text = dlgFile.FileName

            '//// working directory ////
            Try
                ' The working directory follows the target only when it was blank or matched the
                ' old folder. E.g. with target "C:\A\x.exe" and directory "C:\A", picking
                ' "D:\B\y.exe" sets "D:\B"; with directory "C:\Other", it is kept.
                If Me.txtWorkingDirectory.Text = String.Empty OrElse blnWorkingDirFollowsTarget Then
                    Me.txtWorkingDirectory.Text = Path.GetDirectoryName(txtTextBox.Text)
                End If
            Catch
            End Try
        Catch ex As Exception
            Dim strError As String
            strError = "Error retrieving information from file: " & ex.Message
            AppSettings.Log(strError & ControlChars.NewLine & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    '/FOLDER
    Private Sub btnGetWorkingDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetWorkingDirectory.Click
        Dim dlgFolder As FolderBrowserDialog
        dlgFolder = Me.dlgFolder

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim txtTextBox As TextBox = Me.txtWorkingDirectory
            Try
                If txtTextBox.Text.Trim <> String.Empty Then
                    ' The folder dialog starts at the existing working directory, else the
                    ' target's folder, else the parent of the typed path, but only when the
                    ' working directory field is not blank.
                    If Directory.Exists(txtTextBox.Text) Then
                        dlgFolder.SelectedPath = txtTextBox.Text
                    ElseIf Directory.Exists(Path.GetDirectoryName(Me.txtTarget.Text)) Then
                        dlgFolder.SelectedPath = Path.GetDirectoryName(Me.txtTarget.Text)
                    ElseIf Directory.Exists(Path.GetDirectoryName(txtTextBox.Text)) Then
                        dlgFolder.SelectedPath = Path.GetDirectoryName(txtTextBox.Text)
                    End If
                End If
            Catch ex As Exception
                Dim strError As String
                strError = "Error setting starting path for opening folder dialog: " & ex.Message
                AppSettings.Log(strError & ControlChars.NewLine & ex.ToString, True, AppSettings.LogLevel.Error)
                MsgBox(strError, MsgBoxStyle.Critical)
            End Try

            If dlgFolder.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Only OK changes the field; cancelling leaves the typed path untouched.
            txtTextBox.Text = dlgFolder.SelectedPath

        Catch ex As Exception
            Dim strError As String
            strError = "Error when opening folder dialog: " & ex.Message
            AppSettings.Log(strError & ControlChars.NewLine & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    '/Input
    Private Sub dlgOpen_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpen.FileOk
        ' Only the shortcut browse puts ".lnk" in the shared dialog's filter, so this check never
        ' applies to the target browse.
        If Not Me.dlgOpen.Filter.Contains(".lnk") Then Exit Sub
        If Not Me.dlgOpen.FileName.ToLower.EndsWith(".lnk") Then
            MsgBox("This is not a valid Coolbarz shortcut file. Please try another file.", MsgBoxStyle.Exclamation)
            ' Cancelling FileOk keeps the dialog open so the user can pick again.
            e.Cancel = True
        End If
    End Sub
    Private Sub tipInput_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles tipInput.Popup
        ' Each popup arms the timer, so a tooltip shown by IsInputValid hides itself after one
        ' tick.
        Me.tmrHideTooltip.Enabled = True
    End Sub

    Private Sub tmrHideTooltip_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrHideTooltip.Tick
        ' Deactivating the tooltip hides it, and disabling the timer makes the hide one-shot until
        ' the next popup.
        Me.tipInput.Active = False
        Me.tmrHideTooltip.Enabled = False
    End Sub
    '/Fields
    ''' <summary>
    ''' The controls that the Coolbar's add and edit handlers fill before showing the dialog and
    ''' read after OK. The shell-link choice is radShortcut, the target choice radTarget.
    ''' </summary>
    Friend Function GetOkButton() As Button
        ' These accessors return the live controls, so callers read and write the dialog's state
        ' directly, before and after ShowDialog.
        Return Me.btnOk
    End Function
    Friend Function GetNameTextBox() As TextBox
        Return Me.txtName
    End Function
    Friend Function GetShortcutTextBox() As TextBox
        Return Me.txtShortcut
    End Function
    Friend Function GetTargetTextBox() As TextBox
        Return Me.txtTarget
    End Function
    Friend Function GetArgumentsTextBox() As TextBox
        Return Me.txtArguments
    End Function
    Friend Function GetWorkingDirectoryTextBox() As TextBox
        Return Me.txtWorkingDirectory
    End Function
    Friend Function GetShellLinkRadioButton() As RadioButton
        Return Me.radShortcut
    End Function
    Friend Function GetTargetRadioButton() As RadioButton
        Return Me.radTarget
    End Function
End Class
