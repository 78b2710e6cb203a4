' Builds the edge toolbars and fills the options form from stored settings. LoadBars walks the
' Coolbars array, reusing or creating each bar, choosing a settings file and a shortcut file for
' it, giving it a dock position no earlier bar holds, and reading its per-edge values from the
' application store using that position as an index. LoadSettings fills the log options.
' ApplySettings copies the remaining options into the controls, the timers and each bar's edge
' controls, so it depends on the dock positions LoadBars assigned. Each function logs the error,
' shows a message box and returns False when a step throws.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Coolbar Properties "

#End Region


#Region " Functions "

    ''' <summary>
    ''' Returns True only when every slot in Coolbars has been set up and its shortcut layout has
    ''' loaded. It returns False as soon as one layout fails to load or anything else throws. Bars
    ''' set up before the failure keep their new state.
    ''' </summary>
    Private Function LoadBars() As Boolean
        Try
            ' Holds the positions given to earlier bars in this call, so that no two bars share an
            ' edge.
            Dim UsedDockPositions As New List(Of Coolbar.DockPosition)

            ' /// ADD COOLBARS
            For n As Integer = 0 To Me.Coolbars.Length - 1

                If Not IsNothing(Me.Coolbars(n)) Then

                    ' A bar already in the slot is reused. Its stores are emptied and released
                    ' here, and fresh stores are built below, so a second call starts from the
                    ' files on disk rather than from old in-memory entries.
                    Me.Coolbars(n)._settings.GetSettings(True).Clear()
                    Me.Coolbars(n)._settings = Nothing
                    Me.Coolbars(n)._layout.GetShortcuts(True).Clear()
                    Me.Coolbars(n)._layout = Nothing

                Else

                    Me.Coolbars(n) = New Coolbar
                    ' The suffix is 1-based, so slot 0 gets the name ending in "1". The file paths
                    ' and the controls looked up below are keyed on this name.
                    Me.Coolbars(n).Name = StringTable.GetString(-2071418343) & CStr(n + 1)

                End If

                With Me.Coolbars(n)

                    ' The profile path sits under the user's roaming AppData, then the company and
                    ' product folders, and the file is named from the bar's name. The program path
                    ' places the same file name beside the executable.
                    Dim profileSettingsPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName, Me.Coolbars(n).Name & StringTable.GetString(-2071414682))
                    Dim programSettingsPath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, Me.Coolbars(n).Name & StringTable.GetString(-2071414682))

                    ' UseProfileFolder forces the profile path and UseProgramFolder forces the program
                    ' folder. Otherwise the program-folder file is used only if it already exists.
                    If AppSettings.UseProfileFolder Then
                        ._settings = New SettingsStore(profileSettingsPath)
                    ElseIf AppSettings.UseProgramFolder Then
                        ._settings = New SettingsStore(programSettingsPath)
                    Else
                        If System.IO.File.Exists(programSettingsPath) Then
                            ._settings = New SettingsStore(programSettingsPath)
                        Else
                            ._settings = New SettingsStore(profileSettingsPath)
                        End If
                    End If

                    AppSettings.Log(StringTable.GetString(-2071398549) & CStr(n + 1) & StringTable.GetString(-2071398652), False, AppSettings.LogLevel.Info)

                    ' Load has to run before the entries below are added and before any GetValue
                    ' call, because the dock position, colours and flags are read back from this
                    ' store.
                    ._settings.Load()
                    ' The default dock position is the slot index, so slot n starts on position n.
                    ._settings.Add(StringTable.GetString(-2071420382), CType(n, Coolbar.DockPosition))
                    ._settings.Add(StringTable.GetString(-2071398637), Color.FromKnownColor(Drawing.KnownColor.Control))
                    ._settings.Add(StringTable.GetString(-2071417789), Color.FromKnownColor(Drawing.KnownColor.Control))
                    ._settings.Add(StringTable.GetString(-2071417766), Color.FromKnownColor(Drawing.KnownColor.ControlText))
                    ._settings.Add(StringTable.GetString(-2071417731), Color.FromKnownColor(Drawing.KnownColor.Control))
                    ._settings.Add(StringTable.GetString(-2071417839), Color.FromKnownColor(Drawing.KnownColor.ControlText))
                    ._settings.Add(StringTable.GetString(-2071417807), StringTable.GetString(-2071417592))
                    ._settings.SetDefaultValue(StringTable.GetString(-2071417807), StringTable.GetString(-2071417592))
                    ._settings.Add(StringTable.GetString(-2071417573), True)

                    ' /// DOCK POSITION

                    Try
                        ' If an earlier bar already holds the stored position, the loop writes
                        ' every free position in turn, and the last one written is kept. For
                        ' example, with 0 and 1 used and 1 stored, it writes 2 and then 3, so the
                        ' bar ends on 3. Any exception here is ignored, and the value stays as
                        ' stored.
                        If UsedDockPositions.Contains(CType(._settings.GetValue(StringTable.GetString(-2071420382)), Coolbar.DockPosition)) Then
                            For freePosition As Integer = 0 To 3
                                If Not UsedDockPositions.Contains(CType(freePosition, Coolbar.DockPosition)) Then
                                    ._settings.SetValue(StringTable.GetString(-2071420382), CType(freePosition, Coolbar.DockPosition))
                                End If
                            Next
                        End If

                    Catch

                    End Try

                    Try
                        ' If the stored value cannot be cast to a DockPosition, the slot index is
                        ' used instead.
                        ._dockPosition = CType(._settings.GetValue(StringTable.GetString(-2071420382)), Coolbar.DockPosition)
                    Catch
                        ._dockPosition = CType(n, Coolbar.DockPosition)
                    End Try

                    ' The position is recorded before the next bar's check runs, so later bars
                    ' avoid it.
                    UsedDockPositions.Add(._dockPosition)

                    Try
                        ' Both flags are substring tests: the application setting is a string that
                        ' lists edge names. If the setting is missing, ToString throws and the
                        ' catch clears the always-visible flag.
                        ._isAlwaysVisible = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413767)).ToString().Contains(._dockPosition.ToString())
                        ._pinnedOnTop = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413867)).ToString().Contains(._dockPosition.ToString())
                    Catch
                        ._isAlwaysVisible = False
                    End Try

                    ' This entry is added to the bar's own store, and the same key is removed from
                    ' the application store. The always-visible key is also dropped from the bar's
                    ' store, because it is read from the application store above.
                    ._settings.Add(StringTable.GetString(-2071418312), 0)

                    If My.Application.SettingsStore.Contains(StringTable.GetString(-2071418312)) Then My.Application.SettingsStore.Remove(StringTable.GetString(-2071418312))
                    If ._settings.Contains(StringTable.GetString(-2071413767)) Then ._settings.Remove(StringTable.GetString(-2071413767))

                    ' Every slot except index 3 gets True for the entry that sets Enabled below.
                    ' Slot 3 gets False.
                    If Not (n = 3) Then
                        ._settings.Add(StringTable.GetString(-2071417632), True)
                    Else
                        ._settings.Add(StringTable.GetString(-2071417632), False)
                    End If

                    If CBool(._settings.GetValue(StringTable.GetString(-2071417573))) Then
                        .GetFlowPanel().BorderStyle = BorderStyle.FixedSingle
                    Else
                        .GetFlowPanel().BorderStyle = BorderStyle.None
                    End If

                    ' The per-edge settings are strings split on the separator characters, and the
                    ' dock position's numeric value is the index. Position 2 takes the third
                    ' entry. This read sits outside its own Try, so a missing entry or a short
                    ' list falls through to the outer catch and ends the whole load.
                    .MaxButtonWidth = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413629)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)(._dockPosition))

                    Try
                        .PointerDistance = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413592)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)(._dockPosition))
                    Catch ex As Exception
                        Dim MsgStr As String = StringTable.GetString(-2071398616) & Me.Coolbars(n).Name & StringTable.GetString(-2071412790) & Me.Coolbars(n)._dockPosition.ToString() & StringTable.GetString(-2071402261) & ex.Message
                        AppSettings.Log(MsgStr & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Err)
                        MsgBox(MsgStr, MsgBoxStyle.Critical)
                        ' A failed read is logged and shown, and the distance becomes 0, so the
                        ' bar still loads.
                        .PointerDistance = 0
                    End Try

                    Try
                        Dim showDelay As Integer = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413551)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)(._dockPosition))
                        ' A Windows Forms Timer throws on an Interval of 0 or less, so any value
                        ' that is not positive becomes 1 ms. A stored 0 gives 1, and a stored 250
                        ' gives 250.
                        ._showDelayTimer.Interval = CInt(IIf(showDelay > 0, showDelay, 1))
                    Catch ex As Exception
                        Dim MsgStr As String = StringTable.GetString(-2071402255) & Me.Coolbars(n).Name & StringTable.GetString(-2071412790) & Me.Coolbars(n)._dockPosition.ToString() & StringTable.GetString(-2071402261) & ex.Message
                        AppSettings.Log(MsgStr & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Err)
                        MsgBox(MsgStr, MsgBoxStyle.Critical)
                        ._showDelayTimer.Interval = 1
                    End Try

                    Try
                        Dim hideDelay As Integer = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413517)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)(._dockPosition))
                        ' Same rule as the show delay: a stored hide delay of 0 or less becomes 1
                        ' ms.
                        ._hideDelayTimer.Interval = CInt(IIf(hideDelay > 0, hideDelay, 1))
                    Catch ex As Exception
                        Dim MsgStr As String = StringTable.GetString(-2071402326) & Me.Coolbars(n).Name & StringTable.GetString(-2071412790) & Me.Coolbars(n)._dockPosition.ToString() & StringTable.GetString(-2071402261) & ex.Message
                        AppSettings.Log(MsgStr & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Err)
                        MsgBox(MsgStr, MsgBoxStyle.Critical)
                        ._hideDelayTimer.Interval = 1
                    End Try

                    ' If the bar's own store still holds the button-style entry, it is copied to
                    ' the application store under the key with the edge name appended, then
                    ' removed here. From then on, the style is read only from the application
                    ' store.
                    If ._settings.Contains(StringTable.GetString(-2071418325)) Then
                        My.Application.SettingsStore.SetValue(StringTable.GetString(-2071418325) & ._dockPosition.ToString(), ._settings.GetValue(StringTable.GetString(-2071418325)))
                        ._settings.Remove(StringTable.GetString(-2071418325))
                    End If

                    Try
                        ' A missing or invalid stored style falls back to LargeIcon.
                        ._buttonStyle = CType(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071418325) & ._dockPosition.ToString()), CoolbarButton.ButtonStyles)
                    Catch ex As Exception
                        ._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon
                    End Try

                    ' /// COOLBAR ENABLED

                    Try
                        .Enabled = CBool(._settings.GetValue(StringTable.GetString(-2071417632)))
                    Catch ex As Exception
                        .Enabled = True
                    End Try

                    ' /// COOLBAR BACKCOLOR

                    Try
                        ' If the stored colour cannot be cast, the panel uses the system Control
                        ' colour.
                        .SetPanelBackColor(CType(._settings.GetValue(StringTable.GetString(-2071398637)), Color))
                    Catch

                        .SetPanelBackColor(Color.FromKnownColor(Drawing.KnownColor.Control))

                    End Try

                    ' Controls.Find with True searches nested containers. Indexing element 0
                    ' throws if no control has this prefix plus the bar's name, and that throw
                    ' ends the load through the outer catch. The button shows the panel colour as
                    ' it stands after SetPanelBackColor.
                    Dim colorButton As Button = CType(Me.Controls.Find(StringTable.GetString(-2071418021) & .Name, True)(0), Button)
                    colorButton.BackColor = .GetFlowPanel().BackColor

                    Dim borderCheckBox As CheckBox = CType(Me.Controls.Find(StringTable.GetString(-2071418037) & .Name, True)(0), CheckBox)

                    Try
                        borderCheckBox.Checked = CBool(._settings.GetValue(StringTable.GetString(-2071417573)))
                    Catch
                        borderCheckBox.Checked = True
                    End Try

                    ' Runs only after the dock position, style, timers and colours have been set
                    ' on the bar.
                    .RestoreControlStates()

                    Dim profileShortcutsPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.CompanyName, Application.ProductName, Me.Coolbars(n).Name & StringTable.GetString(-2071402397))
                    Dim programShortcutsPath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, Me.Coolbars(n).Name & StringTable.GetString(-2071402397))

                    ' The shortcut file follows the same folder rule as the settings file above.
                    If AppSettings.UseProfileFolder Then
                        ._layout = New ShortcutStore(profileShortcutsPath)
                    ElseIf AppSettings.UseProgramFolder Then
                        ._layout = New ShortcutStore(programShortcutsPath)
                    Else
                        If System.IO.File.Exists(programShortcutsPath) Then
                            ._layout = New ShortcutStore(programShortcutsPath)
                        Else
                            ._layout = New ShortcutStore(profileShortcutsPath)
                        End If
                    End If

                    ' A layout that fails to load stops the loop, and later slots are left
                    ' untouched.
                    If Not ._layout.Load() Then Return False

                    ' The toolbar is rebuilt only after the shortcut layout has loaded.
                    .RebuildToolbar()

                    AppSettings.Log(StringTable.GetString(-2071402382), False, AppSettings.LogLevel.Info)

                End With

                ' Pending window messages are processed between bars, so the UI can repaint while
                ' several bars load.
                Application.DoEvents()

            Next
            Return True
        Catch ex As Exception
            Dim MsgStr As String = StringTable.GetString(-2071402480) & ex.Message
            AppSettings.Log(MsgStr & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Err)
            MsgBox(MsgStr, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the log-size box, the info-logging box and the two log-roll radio buttons, and mirrors
    ''' the first three into AppSettings. The flag set first is cleared in Finally on every path.
    ''' </summary>
    Private Function LoadSettings() As Boolean
        Try
            AppSettings.IsApplyingSettings = True
            Try
                ' NumericUpDown throws when the value is outside its Minimum to Maximum range.
                ' Such a value, or a value that cannot be converted, sends control to the catch
                ' below.
                numLogSize().Value = CDec(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414514)))
            Catch ex As Exception
                Dim msgStr As String = StringTable.GetString(-2071402447) & ex.Message
                AppSettings.Log(msgStr & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Err)
                MsgBox(msgStr, MsgBoxStyle.Critical)
                ' The key is reset and read again. If the reset value also fails, the outer catch
                ' returns False.
                My.Application.SettingsStore.Reset(StringTable.GetString(-2071414514))
                numLogSize().Value = CDec(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414514)))
            End Try

            ' Convert.ToInt32 rounds the decimal to the nearest whole number, with halves going to
            ' the even number.
            AppSettings.MaxLogBytes = Convert.ToInt32(numLogSize().Value)
            chkLogInfo().Checked = CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414413)))
            AppSettings.LogInfoEntries = chkLogInfo().Checked
            radLogDate().Checked = CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414512)))
            AppSettings.RollLogByDate = radLogDate().Checked
            ' The clear radio button is set from its own key but is not copied into AppSettings
            ' here.
            radLogClear().Checked = CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414486)))
            Return True
        Catch ex As Exception
            Dim msgStr As String = StringTable.GetString(-2071402016) & ex.Message
            AppSettings.Log(msgStr & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Err)
            MsgBox(msgStr, MsgBoxStyle.Critical)
            Return False
        Finally
            AppSettings.IsApplyingSettings = False
        End Try
    End Function

    ''' <summary>
    ''' Copies the remaining options from Schema into the options controls, the timers and
    ''' AppSettings, after LoadBars. Per-side controls are found by the names their handlers
    ''' test. It returns False if any step fails.
    ''' </summary>
    Private Function ApplySettings() As Boolean
        ' Any throw, including a failed Controls.Find lookup or a list too short for an edge's
        ' index, is logged, shown and turned into False.
        Try
            ' As in LoadSettings, this keeps the shell-launch option from prompting.
            AppSettings.IsApplyingSettings = True
            With My.Application.SettingsStore
                chkProtectTopLeft.Checked = CBool(.GetValue(StringTable.GetString(-2071413946)))
                chkProtectTopRight.Checked = CBool(.GetValue(StringTable.GetString(-2071413925)))
                chkAlwaysAccessible.Checked = CBool(.GetValue(StringTable.GetString(-2071414358)))
                chkLaunchShellShortcuts.Checked = CBool(.GetValue(StringTable.GetString(-2071414461)))
                chkFolderParsingMenu.Checked = CBool(.GetValue(StringTable.GetString(-2071414437)))
                chkStartWithWindows.Checked = CBool(.GetValue(StringTable.GetString(-2071414677)))
                chkStartHidden.Checked = CBool(.GetValue(StringTable.GetString(-2071414780)))
                chkUpdates.Checked = CBool(.GetValue(StringTable.GetString(-2071414766)))
                chkShowTooltips.Checked = CBool(.GetValue(StringTable.GetString(-2071414306)))
                tipInfo.Active = chkShowTooltips.Checked
                chkShowTrayIcon.Checked = CBool(.GetValue(StringTable.GetString(-2071414335)))
                chkReducePhysicalRam.Checked = CBool(.GetValue(StringTable.GetString(-2071414377)))
                chkFadeToolbars.Checked = CBool(.GetValue(StringTable.GetString(-2071413679)))
                ' The handler is called directly so that the fade option takes effect for the
                ' value just loaded.
                ApplyFadeToolbarsOption(Me, Nothing)
                FadeDialogCheckBox.Checked = CBool(.GetValue(StringTable.GetString(-2071413651)))

                ' The interval handlers return while IsStartingUp is set, so the timers are
                ' given their values here.
                IntervalUpDown.Value = CDec(.GetValue(StringTable.GetString(-2071414278)))
                ' The timer copies the box's value, so it gets the value after NumericUpDown has
                ' validated it.
                tmrDesktopActive.Interval = CInt(IntervalUpDown.Value)
                numFadeInTimer.Value = CDec(.GetValue(StringTable.GetString(-2071413638)))
                numFadeOutTimer.Value = CDec(.GetValue(StringTable.GetString(-2071413706)))

                ' The slider handlers set the labels, the steps and AppSettings from the sliders.
                SetSliderPermille(tbFadeInInterval, CDbl(.GetValue(StringTable.GetString(-2071413742))))
                ApplyFadeInAmount(Me, Nothing)
                SetSliderPermille(tbFadeOutInterval, CDbl(.GetValue(StringTable.GetString(-2071413299))))
                ApplyFadeOutAmount(Me, Nothing)
                SetSliderPercent(tbMaxOpacity, CDbl(.GetValue(StringTable.GetString(-2071413280))))
                ApplyToolbarOpacity(Me, Nothing)

                ' The lists are read before any numeric is set, since a numeric's handler can
                ' rewrite its list.
                Dim showDelays() As String = .GetValue(StringTable.GetString(-2071413551)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                Dim hideDelays() As String = .GetValue(StringTable.GetString(-2071413517)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                Dim buttonWidths() As String = .GetValue(StringTable.GetString(-2071413629)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                Dim pointerDistances() As String = .GetValue(StringTable.GetString(-2071413592)).ToString().Split(StringTable.GetString(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)

                ' Each bar holds its own edge, so its edge's boxes and numerics are set from it.
                For Each bar As Coolbar In Coolbars
                    Dim side As String = bar._dockPosition.ToString()
                    ' Every bar's fade timers take the same two values from the numeric boxes.
                    bar._fadeInTimer.Interval = CInt(numFadeInTimer.Value)
                    bar._fadeOutTimer.Interval = CInt(numFadeOutTimer.Value)
                    ' The large-icon box is checked for LargeIcon and LargeIconText. The text box
                    ' is checked for LargeIconText and SmallIconText. For example, SmallIconText
                    ' leaves the large box unchecked and checks the text box.
                    DirectCast(Controls.Find(StringTable.GetString(-2071420496) & side, True)(0), CheckBox).Checked = (bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon OrElse bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText)
                    DirectCast(Controls.Find(StringTable.GetString(-2071420558) & side, True)(0), CheckBox).Checked = (bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText OrElse bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIconText)
                    ' Each of these boxes is checked when its application setting string contains
                    ' the edge's name.
                    DirectCast(Controls.Find(StringTable.GetString(-2071423487) & side, True)(0), CheckBox).Checked = CStr(.GetValue(StringTable.GetString(-2071413794))).Contains(side)
                    DirectCast(Controls.Find(StringTable.GetString(-2071420853) & side, True)(0), CheckBox).Checked = CStr(.GetValue(StringTable.GetString(-2071414075))).Contains(side)
                    DirectCast(Controls.Find(StringTable.GetString(-2071420925) & side, True)(0), CheckBox).Checked = CStr(.GetValue(StringTable.GetString(-2071414172))).Contains(side)
                    DirectCast(Controls.Find(StringTable.GetString(-2071420867) & side, True)(0), CheckBox).Checked = CStr(.GetValue(StringTable.GetString(-2071414215))).Contains(side)
                    Dim alwaysVisible As CheckBox = DirectCast(Controls.Find(StringTable.GetString(-2071421054) & side, True)(0), CheckBox)
                    alwaysVisible.Checked = CStr(.GetValue(StringTable.GetString(-2071413767))).Contains(side)
                    Dim pinned As CheckBox = DirectCast(Controls.Find(StringTable.GetString(-2071420261) & side, True)(0), CheckBox)
                    pinned.Checked = CStr(.GetValue(StringTable.GetString(-2071413867))).Contains(side)
                    ' As in ApplyAlwaysVisibleOption, the topmost box is usable only while the edge
                    ' stays visible.
                    pinned.Enabled = alwaysVisible.Checked
                    ' The lists are indexed by the bar's dock position, the same way LoadBars
                    ' reads them, so each edge's numeric boxes show that edge's entries.
                    DirectCast(Controls.Find(StringTable.GetString(-2071423875) & side, True)(0), NumericUpDown).Value = CDec(showDelays(bar._dockPosition))
                    DirectCast(Controls.Find(StringTable.GetString(-2071424200) & side, True)(0), NumericUpDown).Value = CDec(hideDelays(bar._dockPosition))
                    DirectCast(Controls.Find(StringTable.GetString(-2071424280) & side, True)(0), NumericUpDown).Value = CDec(buttonWidths(bar._dockPosition))
                    DirectCast(Controls.Find(StringTable.GetString(-2071421329) & side, True)(0), NumericUpDown).Value = CDec(pointerDistances(bar._dockPosition))
                Next
            End With
            Return True
        Catch ex As Exception
            AppSettings.Log(ex.ToString(), True, AppSettings.LogLevel.Err)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            AppSettings.IsApplyingSettings = False
        End Try
    End Function


#End Region

End Class
