' Event handlers for the main form's options page. Each handler writes a control's new state to
' My.Application.SettingsStore under a key taken from StringTable.GetString and, where the option
' has a live effect, applies it at once to form components, AppSettings or each Coolbar in
' Coolbars. Several handlers return early while AppSettings.IsStartingUp, IsApplyingSettings or
' IsRestoringDefaults is set, so filling the controls from saved settings does not write values
' back or show prompts. Per-side toolbar options are kept as one string of concatenated dock
' position names. Failures are logged through AppSettings.Log, shown in a MsgBox, and the wait
' cursor is reset in Finally.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Fields "

#End Region

#Region " Alignment & Side Menu checkboxes "

    ''' <summary>
    ''' Shared by the four side checkboxes. It picks the Coolbar whose dock position name occurs in
    ''' the sender's control name and adds or removes that name in the stored string. For example,
    ''' with "Left" stored, checking the Top box stores "LeftTop", and then unchecking Left leaves
    ''' "Top". Only the stored string and that toolbar's layout are updated here.
    ''' </summary>
    Private Sub ApplyAlwaysVisibleOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkAlwaysVisibleLeft.CheckedChanged, chkAlwaysVisibleTop.CheckedChanged, chkAlwaysVisibleRight.CheckedChanged, chkAlwaysVisibleBottom.CheckedChanged
        Try
            Cursor = Cursors.WaitCursor

            Dim checkBox As CheckBox = DirectCast(sender, CheckBox)
            Dim savedValue As String = CStr(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413767)))

            For Each toolbar As Coolbar In Coolbars
                ' The match is a substring test on the checkbox name, so each sender's name must
                ' contain its toolbar's dock position text.
                If Not checkBox.Name.Contains(toolbar._dockPosition.ToString()) Then Continue For

                ' The matching topmost checkbox is found by name: a prefix from StringTable
                ' followed by the dock position, searched through all child controls. Index (0)
                ' needs at least one hit, otherwise the exception goes to the Catch below.
                Dim topmostCheckBox As CheckBox = DirectCast(Controls.Find(StringTable.GetString(-2071420261) & toolbar._dockPosition.ToString(), True)(0), CheckBox)
                ' The topmost checkbox for a side can only be changed while that side's
                ' always-visible box is checked.
                topmostCheckBox.Enabled = checkBox.Checked
                If checkBox.Checked Then
                    ' Membership is also a substring test, so a name is never appended twice and
                    ' Replace removes every occurrence of it.
                    If Not savedValue.Contains(toolbar._dockPosition.ToString()) Then savedValue += toolbar._dockPosition.ToString()
                Else
                    If savedValue.Contains(toolbar._dockPosition.ToString()) Then savedValue = savedValue.Replace(toolbar._dockPosition.ToString(), String.Empty)
                End If

                'save new values:
                My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413767), savedValue)

                ' The layout is refreshed before TopMost is recomputed from the toolbar's flags.
                ' TopMost is True when the toolbar is not always visible, or when it is always
                ' visible and pinned, and False only when it is always visible but not pinned.
                toolbar.UpdateLayout(False)

                toolbar.TopMost = Not toolbar._isAlwaysVisible OrElse toolbar._pinnedOnTop
                ' Only the first toolbar whose position matches the sender is handled.
                Exit For
            Next
        Catch ex As Exception
            ' The message prefix is shown to the user, while the log entry also gets a separator
            ' and the full exception text.
            Dim errMsg As String = StringTable.GetString(-2071404053) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as ApplyAlwaysVisibleOption but under a different settings key.
    ''' Here the sender's name must end with the dock position, and no other checkbox is enabled or
    ''' disabled.
    ''' </summary>
    Private Sub ApplyTopmostOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkTopmostLeft.CheckedChanged, chkTopmostTop.CheckedChanged, chkTopmostRight.CheckedChanged, chkTopmostBottom.CheckedChanged
        Try
            Cursor = Cursors.WaitCursor

            Dim checkBox As CheckBox = DirectCast(sender, CheckBox)
            Dim savedValue As String = CStr(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413867)))

            For Each toolbar As Coolbar In Coolbars
                If Not checkBox.Name.EndsWith(toolbar._dockPosition.ToString()) Then Continue For

                Dim topmostCheckBox As CheckBox = DirectCast(Controls.Find(StringTable.GetString(-2071420261) & toolbar._dockPosition.ToString(), True)(0), CheckBox)
                If checkBox.Checked Then
                    If Not savedValue.Contains(toolbar._dockPosition.ToString()) Then savedValue += toolbar._dockPosition.ToString()
                Else
                    If savedValue.Contains(toolbar._dockPosition.ToString()) Then savedValue = savedValue.Replace(toolbar._dockPosition.ToString(), String.Empty)
                End If

                'save new values:
                My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413867), savedValue)

                toolbar.UpdateLayout(False)

                toolbar.TopMost = Not toolbar._isAlwaysVisible OrElse toolbar._pinnedOnTop
                Exit For
            Next
        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071404123) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Unsorted "

    ''' <summary>
    ''' Simple option handlers like this one store the checkbox state as a Boolean and have no other
    ''' effect.
    ''' </summary>
    Private Sub SaveProtectTopLeftOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkProtectTopLeft.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413946), chkProtectTopLeft.Checked)
    End Sub

    Private Sub SaveProtectTopRightOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkProtectTopRight.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413925), chkProtectTopRight.Checked)
    End Sub

    Private Sub SaveAlwaysAccessibleOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkAlwaysAccessible.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414358), chkAlwaysAccessible.Checked)
    End Sub

    ''' <summary>
    ''' The new state is saved before any prompt, so it stays stored even if the user declines to
    ''' update existing shortcuts. Answering Yes rewrites the flag on qualifying shortcuts in every
    ''' toolbar layout.
    ''' </summary>
    Private Sub ConfirmApplyShellLaunch(ByVal sender As Object, ByVal e As EventArgs) Handles chkLaunchShellShortcuts.CheckedChanged
        Try
            Cursor = Cursors.WaitCursor

            My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414461), chkLaunchShellShortcuts.Checked)

            ' When AppSettings.IsApplyingSettings is True, the setting is saved with no prompt and no
            ' shortcut is touched.
            Dim showWarning As Boolean = Not AppSettings.IsApplyingSettings
            ' When settings are being applied programmatically, the handler stops here. The
            ' Finally block still resets the cursor.
            If Not showWarning Then Return

            Dim message As String = String.Empty
            If chkLaunchShellShortcuts.Checked Then
                message = StringTable.GetString(-2071404188)
            Else
                message = StringTable.GetString(-2071404259)
            End If
            ' A shared question text follows the state-specific message.
            message &= StringTable.GetString(-2071403812)

            ' vbDefaultButton2 makes No the default, so pressing Enter leaves existing shortcuts
            ' unchanged.
            Select Case MsgBox(message, vbQuestion + vbYesNo + vbDefaultButton2)
                Case MsgBoxResult.Yes
                    ' The wait cursor is set again after the dialog closes, since the loop over
                    ' all layouts may take some time.
                    Cursor = Cursors.WaitCursor
                    For Each toolbar As Coolbar In Coolbars
                        For Each link As XmlShortcut In toolbar._layout.GetShortcuts(True)
                            ' Only shortcuts whose path ends with a suffix from StringTable are
                            ' changed, compared in lower case, and only if the file exists on
                            ' disk.
                            If link.Shortcut.ToLower.EndsWith(StringTable.GetString(-2071416912)) AndAlso File.Exists(link.Shortcut) Then
                                link.LaunchShellShortcut = chkLaunchShellShortcuts.Checked
                            End If
                        Next
                        ' Each toolbar's layout is saved even when none of its shortcuts were
                        ' changed.
                        toolbar._layout.Save(String.Empty)
                    Next
                Case MsgBoxResult.No
                    Return
            End Select

        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403879) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveFolderParsingMenuOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkFolderParsingMenu.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414437), chkFolderParsingMenu.Checked)
    End Sub

    ''' <summary>
    ''' Both the stored value and the startup registration through AppSettings.SetStartWithWindows
    ''' follow the checkbox. This handler has no Try block.
    ''' </summary>
    Private Sub SaveStartWithWindowsOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkStartWithWindows.CheckedChanged
        Cursor = Cursors.WaitCursor

        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414677), chkStartWithWindows.Checked)
        AppSettings.SetStartWithWindows(chkStartWithWindows.Checked)

        Cursor = Cursors.Default
    End Sub

    Private Sub SaveStartHiddenOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkStartHidden.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414780), chkStartHidden.Checked)
    End Sub

    Private Sub SaveUpdateCheckOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkUpdates.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414766), chkUpdates.Checked)
    End Sub

    Private Sub CheckForUpdatesClick(ByVal sender As Object, ByVal e As EventArgs) Handles lblCheckUpdate.Click
        My.Forms.frmUpdater.CheckUpdates(True, False)
    End Sub

    ''' <summary>
    ''' If the stored ignored-versions value is empty, the handler only shows an information
    ''' message. Otherwise it shows that value and asks for confirmation before clearing it.
    ''' </summary>
    Private Sub ClearIgnoredVersions(ByVal sender As Object, ByVal e As EventArgs) Handles lblClearIgnoredVersions.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim clearConfirmed As Boolean = False
            If My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)) = String.Empty Then
                MsgBox(StringTable.GetString(-2071403942), MsgBoxStyle.Information)
            Else
                clearConfirmed = MsgBox(StringTable.GetString(-2071404031) & My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414740)), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
            End If

            If clearConfirmed Then
                My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414740), String.Empty)
                ' Unlike the other handlers, this one saves the settings store right away after
                ' clearing.
                My.Application.SettingsStore.Save(String.Empty)
                MsgBox(StringTable.GetString(-2071403576), MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403645) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The tooltip component is switched along with the setting, so tooltips appear or disappear at
    ''' once.
    ''' </summary>
    Private Sub SaveShowTooltipsOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowTooltips.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414306), chkShowTooltips.Checked)

        Me.tipInfo.Active = chkShowTooltips.Checked
    End Sub

    Private Sub SaveShowTrayIconOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowTrayIcon.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414335), chkShowTrayIcon.Checked)

        Me.TrayIcon.Visible = chkShowTrayIcon.Checked
    End Sub

    ''' <summary>
    ''' The numeric value is stored and becomes the interval of tmrDesktopActive in milliseconds.
    ''' CInt rounds any fractional part. Timer.Interval rejects values below 1, and that exception
    ''' goes to the Catch after the setting has already been stored.
    ''' </summary>
    Private Sub ApplyMainTimerInterval(ByVal sender As Object, ByVal e As EventArgs) Handles IntervalUpDown.ValueChanged
        ' While AppSettings.IsStartingUp is True, changes to this control are neither saved nor
        ' applied.
        If AppSettings.IsStartingUp Then Return

        Try
            My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414278), CInt(IntervalUpDown.Value))
            tmrDesktopActive.Interval = CInt(IntervalUpDown.Value)

        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403605) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Compact mode is applied only when it is switched on. Switching it off just clears
    ''' AppSettings.IsCompact.
    ''' </summary>
    Private Sub SaveReducePhysicalRamOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkReducePhysicalRam.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414377), chkReducePhysicalRam.Checked)

        AppSettings.IsCompact = chkReducePhysicalRam.Checked
        If AppSettings.IsCompact Then AppSettings.ApplyCompact()
    End Sub

    ''' <summary>
    ''' The tooltip is rebuilt before the startup check, so it stays current during loading as well.
    ''' It shows the value three ways: unchanged, divided by 1024 and divided by 1048576. For
    ''' example, 2097152 shows 2097152, 2048 and 2, each formatted with the same StringTable format.
    ''' </summary>
    Private Sub ApplyLogSizeLimit(ByVal sender As Object, ByVal e As EventArgs) Handles numLogSize.ValueChanged
        Dim tip As String = Format(numLogSize.Value, StringTable.GetString(-2071403696)) & _
            StringTable.GetString(-2071403666) & _
            Format(CDbl(numLogSize.Value) / 1024, StringTable.GetString(-2071403696)) & _
            StringTable.GetString(-2071403650) & _
            Format(CDbl(numLogSize.Value) / 1048576, StringTable.GetString(-2071403696)) & _
            StringTable.GetString(-2071403775)
        tipInfo.SetToolTip(lblLogSizeUnit, tip)

        If AppSettings.IsStartingUp Then Return

        Try
            My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414514), CInt(numLogSize.Value))
            ' The same rounded value is stored and used as the runtime log size limit.
            AppSettings.MaxLogBytes = CInt(numLogSize.Value)
        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403753) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        End Try
    End Sub

    Private Sub SaveLogInfoOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkLogInfo.CheckedChanged
        If AppSettings.IsStartingUp Then Return

        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414413), chkLogInfo.Checked)
        AppSettings.LogInfoEntries = chkLogInfo.Checked
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, and switching fires CheckedChanged on each, so both
    ''' flags are written together each time. Only radLogDate drives AppSettings.RollLogByDate, and
    ''' radLogClear is kept in the store only.
    ''' </summary>
    Private Sub SaveLogOverflowOption(ByVal sender As Object, ByVal e As EventArgs) Handles radLogDate.CheckedChanged, radLogClear.CheckedChanged
        ' Also skipped while AppSettings.IsRestoringDefaults is True.
        If AppSettings.IsStartingUp OrElse AppSettings.IsRestoringDefaults Then Return

        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414512), radLogDate.Checked)
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414486), radLogClear.Checked)
        AppSettings.RollLogByDate = radLogDate.Checked
    End Sub

    ''' <summary>
    ''' The fade group boxes and the dialog-fade checkbox are enabled only while fading is on. Their
    ''' own values are left unchanged.
    ''' </summary>
    Private Sub ApplyFadeToolbarsOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkFadeToolbars.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413679), chkFadeToolbars.Checked)

        Me.gbFadeIn.Enabled = chkFadeToolbars.Checked
        gbFadeOut.Enabled = chkFadeToolbars.Checked
        gbTransparency.Enabled = chkFadeToolbars.Checked
        FadeDialogCheckBox.Enabled = chkFadeToolbars.Checked
    End Sub

    Private Sub SaveFadeDialogOption(ByVal sender As Object, ByVal e As EventArgs) Handles FadeDialogCheckBox.CheckedChanged
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413651), FadeDialogCheckBox.Checked)
    End Sub

    ''' <summary>
    ''' One interval is applied to the form's FadeInTimer and to every Coolbar's own fade-in timer,
    ''' so they all step at the same rate.
    ''' </summary>
    Private Sub ApplyFadeInTimerInterval(ByVal sender As Object, ByVal e As EventArgs) Handles numFadeInTimer.ValueChanged
        If AppSettings.IsStartingUp Then Return

        Try
            My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413638), CInt(numFadeInTimer.Value))
            FadeInTimer.Interval = CInt(numFadeInTimer.Value)
            For i As Integer = 0 To Coolbars.Length - 1
                Coolbars(i)._fadeInTimer.Interval = CInt(numFadeInTimer.Value)
            Next
        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403717) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the fade-out interval to the form's timer and to each Coolbar's timer, as
    ''' ApplyFadeInTimerInterval does for fading in.
    ''' </summary>
    Private Sub ApplyFadeOutTimerInterval(ByVal sender As Object, ByVal e As EventArgs) Handles numFadeOutTimer.ValueChanged
        If AppSettings.IsStartingUp Then Return

        Try
            My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413706), CInt(numFadeOutTimer.Value))

            FadeOutTimer.Interval = CInt(numFadeOutTimer.Value)

            For i As Integer = 0 To Coolbars.Length - 1
                Coolbars(i)._fadeOutTimer.Interval = CInt(numFadeOutTimer.Value)
            Next
        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403296) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' The slider stores thousandths. For example, a value of 25 gives a step of 0.025, and the
    ''' label shows 2.5 followed by a suffix. The / operator returns a Double, so the value is not
    ''' truncated. Scroll fires only on user interaction, so setting the slider in code does not
    ''' save anything.
    ''' </summary>
    Private Sub ApplyFadeInAmount(ByVal sender As Object, ByVal e As EventArgs) Handles tbFadeInInterval.Scroll
        AppSettings.FadeInAmount = tbFadeInInterval.Value / 1000
        _fadeInAmount = AppSettings.FadeInAmount
        lblFadeInInterval.Text = CStr(AppSettings.FadeInAmount * 100) & StringTable.GetString(-2071403372)
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413742), AppSettings.FadeInAmount)
    End Sub

    ''' <summary>
    ''' Works like ApplyFadeInAmount: a value of 40 gives 0.04, and the label shows 4.
    ''' </summary>
    Private Sub ApplyFadeOutAmount(ByVal sender As Object, ByVal e As EventArgs) Handles tbFadeOutInterval.Scroll
        AppSettings.FadeOutAmount = tbFadeOutInterval.Value / 1000
        _fadeOutAmount = AppSettings.FadeOutAmount
        lblFadeOutInterval.Text = CStr(AppSettings.FadeOutAmount * 100) & StringTable.GetString(-2071403372)
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413299), AppSettings.FadeOutAmount)
    End Sub

    ''' <summary>
    ''' The slider stores percent. For example, 80 gives an opacity level of 0.8, and the group box
    ''' title shows 80 between two StringTable strings.
    ''' </summary>
    Private Sub ApplyToolbarOpacity(ByVal sender As Object, ByVal e As EventArgs) Handles tbMaxOpacity.Scroll
        AppSettings.OpacityLevel = tbMaxOpacity.Value / 100
        gbTransparency.Text = StringTable.GetString(-2071403364) & CStr(AppSettings.OpacityLevel * 100) & StringTable.GetString(-2071403372)
        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413280), AppSettings.OpacityLevel)

        For Each toolbar As Coolbar In Coolbars
            ' Only enabled, visible toolbars that are previewed or always visible take the new
            ' opacity.
            If toolbar.Enabled AndAlso _
                toolbar.Visible AndAlso _
                (toolbar._isPreviewing OrElse toolbar._isAlwaysVisible) _
            Then
                ' Each updated toolbar's preview flag is reset from the preview checkbox.
                toolbar._isPreviewing = chkPreviewCoolbars.Checked
                ' The applied opacity is 0.0001 below the stored level, so 100 percent becomes
                ' 0.9999 rather than 1.
                toolbar.Opacity = AppSettings.OpacityLevel - 0.0001
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inverse of ApplyFadeInAmount and ApplyFadeOutAmount: 0.025 sets the slider to 25. If the
    ''' scaled value falls outside the slider's Minimum to Maximum range, TrackBar throws. The error
    ''' is then reported and the slider falls back to 50.
    ''' </summary>
    Private Sub SetSliderPermille(ByRef slider As TrackBar, ByVal value As Double)
        Try
            slider.Value = CInt(value * 1000)
        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403337) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
            slider.Value = 50
        End Try
    End Sub

    ''' <summary>
    ''' Inverse of ApplyToolbarOpacity: 0.8 sets the slider to 80. An out-of-range value is reported
    ''' and replaced by 100.
    ''' </summary>
    Private Sub SetSliderPercent(ByRef slider As TrackBar, ByVal value As Double)
        Try
            slider.Value = CInt(value * 100)
        Catch ex As Exception
            Dim errMsg As String = StringTable.GetString(-2071403417) & ex.Message
            AppSettings.Log(errMsg & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errMsg, vbCritical)
            slider.Value = 100
        End Try
    End Sub

#End Region

End Class
