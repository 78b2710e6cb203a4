' Turns the main form's option controls for four bars into changes on the Coolbar objects in
' Me.Coolbars and into stored settings. Each handler finds its bar in one of two ways: by a fixed
' index from 0 to 3 for the numbered checkboxes and combos, or by matching the sender control's
' name against the bar's Name or the text of its _dockPosition. It then updates that bar's fields,
' stores the setting and calls RefreshCoolbar. The per-side scroll, stretch, center and
' reverse-align options are each stored as one string that joins the dock-position names of the
' sides that have the option on. Stretch, center and reverse-align exclude each other on a side:
' checking one clears the other two, and clearing a box from code runs that box's own handler
' nested inside the current one.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Fields "
#End Region

    ''' <summary>
    ''' Asks every bar for a full refresh (argument True). An exception from one bar ends the loop,
    ''' so the bars after it are not refreshed; the error is then logged and shown, and the cursor
    ''' is reset in Finally.
    ''' </summary>
    Private Sub RefreshAllBars(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefreshCoolbars.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            For Each bar As Coolbar In Me.Coolbars
                bar.RefreshCoolbar(True)
            Next
        Catch ex As Exception
            ' The message box shows only the prefix and ex.Message, while the log entry also
            ' appends a separator string and ex.ToString, which includes the stack trace.
            Dim errorMessage As String = StringTable.GetString(-2071404328) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' If clearing the first box would leave all four enable boxes clear, the box is checked again
    ''' instead, so these handlers never leave every bar disabled. Checking it again raises
    ''' CheckedChanged once more, and that nested call takes the Else branch with the box checked,
    ''' which sets Coolbars(0).Enabled to True.
    ''' </summary>
    Private Sub SyncFirstBarEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCoolbar1.CheckedChanged
        ' Example: boxes 2, 3 and 4 are clear and the user clears box 1, so all four tests are
        ' true and box 1 is checked again; if box 3 were still checked, the Else branch would
        ' simply disable bar 0.
        If Not chkCoolbar1.Checked AndAlso Not chkCoolbar2.Checked AndAlso Not chkCoolbar3.Checked AndAlso Not chkCoolbar4.Checked Then
            chkCoolbar1.Checked = True
        Else
            ' Index 0 pairs with chkCoolbar1, and indexes 1 to 3 pair with boxes 2 to 4 in the
            ' handlers below, so Me.Coolbars must hold at least four bars in that order.
            Me.Coolbars(0).Enabled = chkCoolbar1.Checked
            ' ShowBar is called only for a bar being switched on while its _isPreviewing flag is
            ' set. Switching a bar off only writes Enabled.
            If Me.Coolbars(0).Enabled AndAlso Me.Coolbars(0)._isPreviewing Then Me.Coolbars(0).ShowBar()
        End If
    End Sub
    ''' <summary>
    ''' Same guard and sync for chkCoolbar2 and Coolbars(1); the four boxes are tested in a rotated
    ''' order, but the test is the same.
    ''' </summary>
    Private Sub SyncSecondBarEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCoolbar2.CheckedChanged
        If Not chkCoolbar2.Checked AndAlso Not chkCoolbar3.Checked AndAlso Not chkCoolbar4.Checked AndAlso Not chkCoolbar1.Checked Then
            chkCoolbar2.Checked = True
        Else
            Me.Coolbars(1).Enabled = chkCoolbar2.Checked
            If Me.Coolbars(1).Enabled AndAlso Me.Coolbars(1)._isPreviewing Then Me.Coolbars(1).ShowBar()
        End If
    End Sub
    ''' <summary>
    ''' Same guard and sync for chkCoolbar3 and Coolbars(2).
    ''' </summary>
    Private Sub SyncThirdBarEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCoolbar3.CheckedChanged
        If Not chkCoolbar3.Checked AndAlso Not chkCoolbar4.Checked AndAlso Not chkCoolbar1.Checked AndAlso Not chkCoolbar2.Checked Then
            chkCoolbar3.Checked = True
        Else
            Me.Coolbars(2).Enabled = chkCoolbar3.Checked
            If Me.Coolbars(2).Enabled AndAlso Me.Coolbars(2)._isPreviewing Then Me.Coolbars(2).ShowBar()
        End If
    End Sub
    ''' <summary>
    ''' Same guard and sync for chkCoolbar4 and Coolbars(3).
    ''' </summary>
    Private Sub SyncFourthBarEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCoolbar4.CheckedChanged
        If Not chkCoolbar4.Checked AndAlso Not chkCoolbar1.Checked AndAlso Not chkCoolbar2.Checked AndAlso Not chkCoolbar3.Checked Then
            chkCoolbar4.Checked = True
        Else
            Me.Coolbars(3).Enabled = chkCoolbar4.Checked
            If Me.Coolbars(3).Enabled AndAlso Me.Coolbars(3)._isPreviewing Then Me.Coolbars(3).ShowBar()
        End If
    End Sub

    ''' <summary>
    ''' ApplyDockPosition is called only when the combo index differs from the bar's current
    ''' _dockPosition. The index is cast straight to Coolbar.DockPosition, so the combo items must
    ''' be listed in the same order as the enum's numeric values. Example: a bar whose _dockPosition
    ''' has value 2 ignores a selection of index 2, while index 0 calls ApplyDockPosition with the
    ''' enum value 0.
    ''' </summary>
    Private Sub ApplyDockPositionFirstBar(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPositionCoolbar1.SelectedIndexChanged
        Dim positionChanged As Boolean = If(CInt(Me.Coolbars(0)._dockPosition) <> Me.cmbPositionCoolbar1.SelectedIndex, True, False)
        If positionChanged Then Me.ApplyDockPosition(Me.Coolbars(0), CType(Me.cmbPositionCoolbar1.SelectedIndex, Coolbar.DockPosition))
    End Sub
    Private Sub ApplyDockPositionSecondBar(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPositionCoolbar2.SelectedIndexChanged
        Dim positionChanged As Boolean = If(CInt(Me.Coolbars(1)._dockPosition) <> Me.cmbPositionCoolbar2.SelectedIndex, True, False)
        If positionChanged Then Me.ApplyDockPosition(Me.Coolbars(1), CType(Me.cmbPositionCoolbar2.SelectedIndex, Coolbar.DockPosition))
    End Sub
    Private Sub ApplyDockPositionThirdBar(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPositionCoolbar3.SelectedIndexChanged
        Dim positionChanged As Boolean = If(CInt(Me.Coolbars(2)._dockPosition) <> Me.cmbPositionCoolbar3.SelectedIndex, True, False)
        If positionChanged Then Me.ApplyDockPosition(Me.Coolbars(2), CType(Me.cmbPositionCoolbar3.SelectedIndex, Coolbar.DockPosition))
    End Sub
    Private Sub ApplyDockPositionFourthBar(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPositionCoolbar4.SelectedIndexChanged
        Dim positionChanged As Boolean = If(CInt(Me.Coolbars(3)._dockPosition) <> Me.cmbPositionCoolbar4.SelectedIndex, True, False)
        If positionChanged Then Me.ApplyDockPosition(Me.Coolbars(3), CType(Me.cmbPositionCoolbar4.SelectedIndex, Coolbar.DockPosition))
    End Sub

    ''' <summary>
    ''' Sets Bar to Nothing and bEditAll to True on the My.Forms default instance of frmStyle, then
    ''' opens it modally; ShowDialog blocks until the dialog closes.
    ''' </summary>
    Private Sub OpenBarEditorForAll(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblColorCoolbar.Click
        My.Forms.frmStyle.Bar = Nothing
        My.Forms.frmStyle.bEditAll = True
        My.Forms.frmStyle.ShowDialog()
    End Sub
    ''' <summary>
    ''' One handler serves all four color buttons. A bar is picked when the button's Name contains
    ''' the bar's Name. The loop has no Exit For, so the last matching bar in Me.Coolbars wins, and
    ''' if no bar matches, frmStyle.Bar is set to Nothing.
    ''' </summary>
    Private Sub OpenBarEditorForButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColorCoolbar1.Click, btnColorCoolbar2.Click, btnColorCoolbar3.Click, btnColorCoolbar4.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim clickedButton As System.Windows.Forms.Button = DirectCast(sender, System.Windows.Forms.Button)
            Me.dlgColor.Color = clickedButton.BackColor
            Dim selectedBar As Coolbar = Nothing
            For Each bar As Coolbar In Me.Coolbars
                If Not clickedButton.Name.Contains(bar.Name) Then
                Else
                    selectedBar = bar
                End If
            Next
            ' Only Bar is set on this path; bEditAll keeps whatever value the default frmStyle
            ' instance already holds.
            My.Forms.frmStyle.Bar = selectedBar
            My.Forms.frmStyle.ShowDialog()
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071404410) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region " Other Stuff "
    ''' <summary>
    ''' Flips each border box on its own instead of setting all four to one value, so a mixed set
    ''' stays mixed. Example: checked, clear, checked, clear becomes clear, checked, clear, checked.
    ''' Each flip raises ApplyBarBorderVisibility for that box.
    ''' </summary>
    Private Sub ToggleAllBarBorders(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBorderCoolbar.Click
        Dim firstBorderBox As CheckBox = Me.chkBorderCoolbar1
        firstBorderBox.Checked = Not Me.chkBorderCoolbar1.Checked
        Me.chkBorderCoolbar2.Checked = Not Me.chkBorderCoolbar2.Checked
        Me.chkBorderCoolbar3.Checked = Not Me.chkBorderCoolbar3.Checked
        Me.chkBorderCoolbar4.Checked = Not Me.chkBorderCoolbar4.Checked
    End Sub
    ''' <summary>
    ''' Shared by the four border boxes. It picks the first bar whose Name is contained in the box's
    ''' name, and Exit For stops after that bar, so one change updates at most one bar and a box
    ''' that matches no bar changes nothing.
    ''' </summary>
    Private Sub ApplyBarBorderVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBorderCoolbar1.CheckedChanged, chkBorderCoolbar2.CheckedChanged, chkBorderCoolbar3.CheckedChanged, chkBorderCoolbar4.CheckedChanged
        Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        For Each bar As Coolbar In Me.Coolbars
            If Not changedBox.Name.Contains(bar.Name) Then
            Else
                ' This flag is stored in the bar's own _settings, whereas the icon, text, scroll
                ' and alignment handlers below write to the application-wide
                ' My.Application.SettingsStore.
                bar._settings.SetValue(StringTable.GetString(-2071417573), changedBox.Checked)

                If changedBox.Checked Then
                    bar.GetFlowPanel.BorderStyle = BorderStyle.FixedSingle
                Else
                    bar.GetFlowPanel.BorderStyle = BorderStyle.None
                End If

                ' A light refresh (False) is requested here, and NeedsRepaint is set after it.
                bar.RefreshCoolbar(False)
                bar.NeedsRepaint = True
                Exit For
            End If
        Next bar
    End Sub
    ''' <summary>
    ''' The box must match exactly a fixed prefix followed by the bar's _dockPosition name, so this
    ''' check is stricter than the Contains checks used elsewhere. Checking maps SmallIconText to
    ''' LargeIconText and SmallIcon to LargeIcon, and clearing maps them back. Any other style is
    ''' left unchanged but is still stored and refreshed.
    ''' </summary>
    Private Sub ToggleButtonIconSizeStyle(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLargeIconLeft.CheckedChanged, chkLargeIconTop.CheckedChanged, chkLargeIconRight.CheckedChanged, chkLargeIconBottom.CheckedChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
            For Each bar As Coolbar In Me.Coolbars
                If Not changedBox.Name = StringTable.GetString(-2071420496) & bar._dockPosition.ToString Then
                Else
                    ' The bar is hidden at opacity 0 while it is rebuilt. Its earlier opacity is
                    ' kept in savedOpacity and written back only after RefreshCoolbar returns.
                    Dim savedOpacity As Double = bar.Opacity
                    bar.Opacity = 0.0
                    If Not changedBox.Checked Then
                        If bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIconText
                        ElseIf bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIcon
                        End If
                    Else
                        If bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIconText Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText
                        ElseIf bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIcon Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon
                        End If
                    End If

                    ' One entry per side, keyed by a fixed prefix plus the side name.
                    ' ToggleButtonTextStyle writes the same key, so both handlers update one
                    ' combined style value per side.
                    Dim styleKey As String = StringTable.GetString(-2071418325) & bar._dockPosition.ToString
                    My.Application.SettingsStore.SetValue(styleKey, bar._buttonStyle)
                    ' A full refresh (True) is used here, unlike the False used for border, scroll
                    ' and alignment changes.
                    bar.RefreshCoolbar(True)
                    bar.NeedsRepaint = True
                    bar.Opacity = savedOpacity
                    Exit For
                End If
            Next bar
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071404382) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Checking adds text (LargeIcon to LargeIconText, SmallIcon to SmallIconText) and clearing
    ''' removes it. Together with ToggleButtonIconSizeStyle, the four styles form a two-by-two grid
    ''' of icon size and text. The box name must match exactly, with its own prefix.
    ''' </summary>
    Private Sub ToggleButtonTextStyle(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTextLeft.CheckedChanged, chkTextTop.CheckedChanged, chkTextRight.CheckedChanged, chkTextBottom.CheckedChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
            For Each bar As Coolbar In Me.Coolbars
                If Not changedBox.Name = StringTable.GetString(-2071420558) & bar._dockPosition.ToString Then
                Else
                    Dim savedOpacity As Double = bar.Opacity
                    bar.Opacity = 0.0
                    If changedBox.Checked Then
                        If bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText
                        ElseIf bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIcon Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIconText
                        End If
                    Else
                        If bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon
                        ElseIf bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIconText Then
                            bar._buttonStyle = CoolbarButton.ButtonStyles.SmallIcon
                        End If
                    End If

                    Dim styleKey As String = StringTable.GetString(-2071418325) & bar._dockPosition.ToString
                    My.Application.SettingsStore.SetValue(styleKey, bar._buttonStyle)
                    bar.RefreshCoolbar(True)
                    bar.Opacity = savedOpacity
                    bar.NeedsRepaint = True
                    Exit For
                End If
            Next bar
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071404464) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The scroll option lives in one SettingsStore string that joins the dock-position names of
    ''' every side with scrolling on, with no separator. The string is read once, changed for the
    ''' first bar whose side name appears in the box's name, and written back.
    ''' </summary>
    Private Sub ApplyScrollOption(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScrollLeft.CheckedChanged, chkScrollTop.CheckedChanged, chkScrollRight.CheckedChanged, chkScrollBottom.CheckedChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
            Dim scrollSides As String = CStr(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413794)))
            For Each bar As Coolbar In Me.Coolbars
                If Not changedBox.Name.Contains(bar._dockPosition.ToString) Then
                Else
                    Dim savedOpacity As Double = bar.Opacity
                    bar.Opacity = 0.0
                    If changedBox.Checked Then
                        ' Example: if the string already holds the names of two sides and a third
                        ' side's box is checked, that side's name is added to the end; checking a
                        ' side that is already listed leaves the string as it is.
                        If Not scrollSides.Contains(bar._dockPosition.ToString) Then scrollSides = scrollSides & bar._dockPosition.ToString
                    Else
                        ' Replace removes every occurrence of the side name, and clearing a side
                        ' that is not listed leaves the string as it is.
                        If scrollSides.Contains(bar._dockPosition.ToString) Then scrollSides = scrollSides.Replace(bar._dockPosition.ToString, String.Empty)
                    End If

                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413794), scrollSides)
                    ' After the bar is restored, it gets a light refresh and the repaint flag; its
                    ' opacity is written back in between.
                    bar.RefreshCoolbar(False)
                    bar.Opacity = savedOpacity
                    bar.NeedsRepaint = True
                    Exit For
                End If
            Next bar
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071420534) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same read, change and write of a side-name string as ApplyScrollOption, under the
    ''' stretch key. Checking stretch also clears that side's center and reverse-align boxes, while
    ''' clearing stretch only removes the side name. Unlike the scroll handler, this one does not
    ''' hide the bar or set NeedsRepaint.
    ''' </summary>
    Private Sub ApplyStretchOption(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStretchLeft.CheckedChanged, chkStretchTop.CheckedChanged, chkStretchRight.CheckedChanged, chkStretchBottom.CheckedChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
            Dim stretchSides As String = CStr(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414075)))
            For Each bar As Coolbar In Me.Coolbars
                If Not changedBox.Name.Contains(bar._dockPosition.ToString) Then
                Else
                    If changedBox.Checked Then
                        If Not stretchSides.Contains(bar._dockPosition.ToString) Then stretchSides = stretchSides & bar._dockPosition.ToString
                        ' The shared Coolbar._isClearingAlignBoxes flag is True only while the two
                        ' other boxes are being cleared from code, and is set back to False right
                        ' after.
                        Coolbar._isClearingAlignBoxes = True
                        ' Passing True to Controls.Find searches nested containers. Indexing with
                        ' (0) requires a box with that exact name to exist; if none exists, the
                        ' exception is handled by the Catch below.
                        Dim centerBox As CheckBox = DirectCast(Me.Controls.Find(StringTable.GetString(-2071420925) & bar._dockPosition.ToString, True)(0), System.Windows.Forms.CheckBox)
                        ' If the center box was checked, setting it False raises its
                        ' CheckedChanged, so ApplyCenterOption runs nested here and removes this
                        ' side from the center string before the stretch string is written.
                        centerBox.Checked = False
                        Dim reverseAlignBox As CheckBox = DirectCast(Me.Controls.Find(StringTable.GetString(-2071420867) & bar._dockPosition.ToString, True)(0), System.Windows.Forms.CheckBox)
                        ' The same applies to reverse-align: its handler runs nested and drops
                        ' this side from the reverse-align string.
                        reverseAlignBox.Checked = False
                        Coolbar._isClearingAlignBoxes = False
                    Else
                        If stretchSides.Contains(bar._dockPosition.ToString) Then stretchSides = stretchSides.Replace(bar._dockPosition.ToString, String.Empty)
                    End If

                    ' Written after both nested handlers have finished; they store different keys,
                    ' so this write does not overwrite their changes.
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414075), stretchSides)
                    bar.RefreshCoolbar(False)
                    Exit For
                End If
            Next bar
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071404464) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ApplyCenterOption(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCenterLeft.CheckedChanged, chkCenterTop.CheckedChanged, chkCenterRight.CheckedChanged, chkCenterBottom.CheckedChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
            ' Same pattern as ApplyStretchOption, but with its own settings key and its own
            ' pair of boxes to clear.
            Dim centerSides As String = CStr(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414172)))
            For Each bar As Coolbar In Me.Coolbars
                If Not changedBox.Name.Contains(bar._dockPosition.ToString) Then
                Else
                    If changedBox.Checked Then
                        If Not centerSides.Contains(bar._dockPosition.ToString) Then centerSides = centerSides & bar._dockPosition.ToString
                        ' Clearing the stretch box runs the unchecked branch of ApplyStretchOption
                        ' nested here, which removes this side from the stretch string and
                        ' refreshes the bar.
                        Coolbar._isClearingAlignBoxes = True
                        Dim stretchBox As CheckBox = DirectCast(Me.Controls.Find(StringTable.GetString(-2071420853) & bar._dockPosition.ToString, True)(0), System.Windows.Forms.CheckBox)
                        stretchBox.Checked = False
                        ' Clearing reverse-align likewise runs ApplyReverseAlignOption nested,
                        ' which updates its own string before the center string is stored below.
                        Dim reverseAlignBox As CheckBox = DirectCast(Me.Controls.Find(StringTable.GetString(-2071420867) & bar._dockPosition.ToString, True)(0), System.Windows.Forms.CheckBox)
                        reverseAlignBox.Checked = False
                        Coolbar._isClearingAlignBoxes = False
                    Else
                        If centerSides.Contains(bar._dockPosition.ToString) Then centerSides = centerSides.Replace(bar._dockPosition.ToString, String.Empty)
                    End If

                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414172), centerSides)
                    ' A light refresh, with no change to opacity and no repaint flag, as in
                    ' ApplyStretchOption.
                    bar.RefreshCoolbar(False)
                    Exit For
                End If
            Next bar
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071404530) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ApplyReverseAlignOption(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReverseAlignLeft.CheckedChanged, chkReverseAlignTop.CheckedChanged, chkReverseAlignRight.CheckedChanged, chkReverseAlignBottom.CheckedChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim changedBox As CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
            ' Same pattern as ApplyStretchOption, but with its own settings key and its own
            ' pair of boxes to clear.
            Dim reverseAlignSides As String = CStr(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414215)))
            For Each bar As Coolbar In Me.Coolbars
                If Not changedBox.Name.Contains(bar._dockPosition.ToString) Then
                Else
                    If changedBox.Checked Then
                        If Not reverseAlignSides.Contains(bar._dockPosition.ToString) Then reverseAlignSides = reverseAlignSides & bar._dockPosition.ToString
                        ' Clearing the other two boxes here runs ApplyStretchOption and then
                        ' ApplyCenterOption nested, and each removes this side from its own
                        ' string.
                        Coolbar._isClearingAlignBoxes = True
                        Dim stretchBox As CheckBox = DirectCast(Me.Controls.Find(StringTable.GetString(-2071420853) & bar._dockPosition.ToString, True)(0), System.Windows.Forms.CheckBox)
                        stretchBox.Checked = False
                        Dim centerBox As CheckBox = DirectCast(Me.Controls.Find(StringTable.GetString(-2071420925) & bar._dockPosition.ToString, True)(0), System.Windows.Forms.CheckBox)
                        centerBox.Checked = False
                        Coolbar._isClearingAlignBoxes = False
                    Else
                        If reverseAlignSides.Contains(bar._dockPosition.ToString) Then reverseAlignSides = reverseAlignSides.Replace(bar._dockPosition.ToString, String.Empty)
                    End If

                    ' Stored after the nested handlers, under the reverse-align key; then the
                    ' matched bar gets a light refresh and the loop ends.
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414215), reverseAlignSides)
                    bar.RefreshCoolbar(False)
                    Exit For
                End If
            Next bar
        Catch ex As Exception
            Dim errorMessage As String = StringTable.GetString(-2071404496) & ex.Message
            AppSettings.Log(errorMessage & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(errorMessage, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
