' Partial form class behind the settings window: it pushes edited per-edge values onto the
' matching bars in Coolbars, polls the pointer and window handles on timers, and fades the window
' in and out. Each per-edge numeric handler joins the four edge values into one string in the
' settings store, then applies only the sender's value to the single bar whose dock position
' appears in the sender's name. The AppSettings flags IsStartingUp, IsWindowLoading and
' IsFillingScreenList suppress those handlers while controls are filled from code. The four
' label-click prompts set all four controls of a group, which fires the same handlers. FadeIn and
' FadeOut set _fadeInAmount or _fadeOutAmount before enabling their timer, and the tick handlers
' apply that step until a limit is reached.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "For TransColor..."

    Private Sub ApplyPreviewCoolbarsOption(ByVal sender As Object, ByVal e As EventArgs) Handles chkPreviewCoolbars.CheckedChanged
        For Each bar In Coolbars
            ' The flag is copied to every bar before the show test, so unchecking clears it on all
            ' bars even though this handler only ever shows a bar and never hides one.
            bar._isPreviewing = chkPreviewCoolbars.Checked
            ' A bar is shown only while the box is checked and the bar is enabled. It must also be
            ' hidden or have its fade-out timer running.
            If (chkPreviewCoolbars.Checked AndAlso Not (bar.Visible AndAlso Not bar._fadeOutTimer.Enabled)) Then
                If (bar.Enabled) Then
                    bar.ShowBar()
                End If
            End If
        Next
    End Sub

    Private Sub HideSettingsWindow(ByVal sender As Object, ByVal e As EventArgs) Handles btnHide.Click
        ' If the box was checked, this raises CheckedChanged and runs ApplyPreviewCoolbarsOption,
        ' so the preview flags are cleared before the window goes away.
        Me.chkPreviewCoolbars.Checked = False
        ' Save is called only when the store reports unsaved changes, so closing an unchanged
        ' window writes nothing.
        If (My.Application.SettingsStore.IsDirty()) Then
            My.Application.SettingsStore.Save(String.Empty)
        End If
        ' FadeOut may only start a timer and return, so ApplyCompact below can run while the
        ' window is still fading.
        Me.FadeOut()
        If (AppSettings.IsCompact) Then
            AppSettings.ApplyCompact()
        End If
    End Sub

#End Region

    
    '---- For Texts

    Private Sub UpdateDisplayInfoLabels()
        ' The number is concatenated as it stands, with no offset, unlike the count label below.
        Me.lblPrimaryDisplay.Text = "alarm set for " & AppSettings.PrimaryDisplayNumber
        ' One is added to ExtraDisplayCount before display, so 0 shows as "to be completed in 1".
        Me.lblDisplayCount.Text = "to be completed in " & (AppSettings.ExtraDisplayCount + 1)
    End Sub

    ''' <summary>
    ''' On each tick this reads the cursor position, formats the foreground window handle and the
    ''' window under the cursor, and writes each label only when its text changed, so unchanged
    ''' labels are not repainted on every poll.
    ''' </summary>
    Private Sub RefreshWindowInfo(ByVal sender As Object, ByVal e As EventArgs) Handles tmrGetCursorPos.Tick
        ' Static locals keep their values between polls, so one NativePoint is reused instead of
        ' being created on each call.
        Static CursorPoint As NativeMethods.NativePoint = New NativeMethods.NativePoint()
        Static activeWindowText As String
        Static WindowUnderCursor As String
        CursorPoint.X = Windows.Forms.Cursor.Position.X
        CursorPoint.Y = Windows.Forms.Cursor.Position.Y
        ' Hex gives uppercase digits with no prefix; a handle of 1234 becomes "4D2".
        activeWindowText = "Cursor Winow: " & Hex(NativeMethods.GetForegroundWindow().ToInt32())
        ' WindowFromPoint takes the screen coordinates copied into CursorPoint above, so the
        ' result is the window under the pointer, not the active one.
        WindowUnderCursor = "Relative to Screen Control: " & Hex(NativeMethods.WindowFromPoint(CursorPoint).ToInt32())
        If activeWindowText <> lblActiveWin.Text Then
            lblActiveWin.Text = activeWindowText
        End If
        If WindowUnderCursor <> lblCursorWin.Text Then
            lblCursorWin.Text = WindowUnderCursor
        End If
    End Sub


    Private Sub StopDoubleClickTimer(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDoubleClick.Tick
        ' Makes the timer one-shot: once started, it runs for a single interval and then stops
        ' itself.
        Me.tmrDoubleClick.Enabled = False
    End Sub

    Private Sub HideBarsAfterDisplayChange(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDisplayChanged.Tick
        ' The timer is disabled before the call, so even if HideCoolbars throws, which the empty
        ' Catch hides, the tick does not fire again.
        Me.tmrDisplayChanged.Enabled = False
        Try
            Me.HideCoolbars()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The main poll: each enabled bar gets the pointer position and shows or hides itself.
    ''' </summary>
    Private Sub PollPointerPosition(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDesktopActive.Tick
        ' The position is read once per tick, so every bar tests the same point.
        Dim location As Point = Windows.Forms.Cursor.Position
        For Each bar In Coolbars
            If bar.Enabled Then bar.HandleMouseMove(location)
        Next
    End Sub

    ''' <summary>
    ''' The sender is matched to a bar by name. For example, numShowDelayTop matches the bar whose
    ''' _dockPosition text is "Top". Exit For stops at the first match. If no bar matches, nothing
    ''' is stored or changed.
    ''' </summary>
    Friend Sub ApplyShowDelay(ByVal sender As Object, ByVal e As EventArgs) Handles numShowDelayLeft.ValueChanged, numShowDelayTop.ValueChanged, numShowDelayRight.ValueChanged, numShowDelayBottom.ValueChanged
        ' Skipped while values are being loaded, so filling the controls from the store does not
        ' write them straight back.
        If Not (AppSettings.IsStartingUp OrElse AppSettings.IsWindowLoading) Then
            Try
                For Each bar In Coolbars
                    If (Not DirectCast(sender, NumericUpDown).Name.Contains(bar._dockPosition.ToString)) Then
                        Continue For
                    End If
                    ' The four values are joined with the separator LoadBars splits on, in edge
                    ' order Left, Top, Right, Bottom. This is written only when a bar matches.
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413551), _
                    Me.numShowDelayLeft.Value & StringTable.GetString(-2071420360) & _
                    Me.numShowDelayTop.Value & StringTable.GetString(-2071420360) & _
                    Me.numShowDelayRight.Value & StringTable.GetString(-2071420360) & _
                    Me.numShowDelayBottom.Value)
                    ' A Forms timer needs an interval of at least 1, so zero or a negative value
                    ' becomes 1. Convert.ToInt32 rounds a decimal to the nearest even number, so
                    ' 2.5 gives 2.
                    If DirectCast(sender, NumericUpDown).Value > 0 Then
                        bar._showDelayTimer.Interval = Convert.ToInt32(DirectCast(sender, NumericUpDown).Value)
                    Else
                        bar._showDelayTimer.Interval = 1
                    End If
                    Exit For
                Next
            Catch ex As Exception
                ' Any failure, such as a value too large for Int32, is shown here. The joined
                ' string may already have been stored by then.
                MsgBox("Please note on the following, before continuing:" + vbNewLine + ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ApplyShowDelay, but it drives each bar's hide-delay timer and stores under its
    ''' own key.
    ''' </summary>
    Friend Sub ApplyHideDelay(ByVal sender As Object, ByVal e As EventArgs) Handles numHideDelayLeft.ValueChanged, numHideDelayTop.ValueChanged, numHideDelayRight.ValueChanged, numHideDelayBottom.ValueChanged
        If Not (AppSettings.IsStartingUp OrElse AppSettings.IsWindowLoading) Then
            Try
                For Each bar In Coolbars
                    If (Not DirectCast(sender, NumericUpDown).Name.Contains(bar._dockPosition.ToString)) Then
                        Continue For
                    End If
                    ' Uses the same separator and Left, Top, Right, Bottom order as the show-delay
                    ' string.
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413517), _
                    Me.numHideDelayLeft.Value & StringTable.GetString(-2071420360) & _
                    Me.numHideDelayTop.Value & StringTable.GetString(-2071420360) & _
                    Me.numHideDelayRight.Value & StringTable.GetString(-2071420360) & _
                    Me.numHideDelayBottom.Value)
                    ' Zero or below is raised to 1, the smallest interval the timer accepts.
                    If DirectCast(sender, NumericUpDown).Value > 0 Then
                        bar._hideDelayTimer.Interval = Convert.ToInt32((DirectCast(sender, NumericUpDown).Value))
                    Else
                        bar._hideDelayTimer.Interval = 1
                    End If
                    Exit For
                Next
            Catch ex As Exception
                MsgBox("Please note on the following, before continuing:" + vbNewLine + ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same matching and storing as the delay handlers. A positive width is applied to the bar, and
    ''' the bar is redrawn.
    ''' </summary>
    Private Sub ApplyButtonWidth(ByVal sender As Object, ByVal e As EventArgs) Handles numButtonWidthLeft.ValueChanged, numButtonWidthTop.ValueChanged, numButtonWidthRight.ValueChanged, numButtonWidthBottom.ValueChanged
        If Not (AppSettings.IsStartingUp OrElse AppSettings.IsWindowLoading) Then
            Try
                ' The wait cursor is reset in Finally, so an error or the Exit For path still
                ' restores the default.
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                For Each bar In Coolbars
                    If (Not DirectCast(sender, NumericUpDown).Name.Contains(bar._dockPosition.ToString)) Then
                        Continue For
                    End If
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413629), _
                    Me.numButtonWidthLeft.Value & StringTable.GetString(-2071420360) & _
                    Me.numButtonWidthTop.Value & StringTable.GetString(-2071420360) & _
                    Me.numButtonWidthRight.Value & StringTable.GetString(-2071420360) & _
                    Me.numButtonWidthBottom.Value)
                    ' Zero or a negative value is ignored, so the bar keeps its current button width
                    ' and is not refreshed.
                    If DirectCast(sender, NumericUpDown).Value > 0 Then
                        bar.MaxButtonWidth = Convert.ToInt32(DirectCast(sender, NumericUpDown).Value)
                        ' The refresh follows the width change so the bar lays out its buttons
                        ' with the new maximum.
                        bar.RefreshCoolbar(True)
                    End If
                    Exit For
                Next
            Catch ex As Exception
                MsgBox("Please note on the following, before continuing:" + vbNewLine + ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
            Finally
                Me.Cursor = Windows.Forms.Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same matching as the other per-edge handlers. It sets the bar's PointerDistance and uses no
    ''' timer.
    ''' </summary>
    Private Sub ApplyPointerDistance(ByVal sender As Object, ByVal e As EventArgs) Handles numPointerDistanceLeft.ValueChanged, numPointerDistanceTop.ValueChanged, numPointerDistanceRight.ValueChanged, numPointerDistanceBottom.ValueChanged
        If Not (AppSettings.IsStartingUp OrElse AppSettings.IsWindowLoading) Then
            Try
                For Each bar In Coolbars
                    If (Not DirectCast(sender, NumericUpDown).Name.Contains(bar._dockPosition.ToString)) Then
                        Continue For
                    End If
                    My.Application.SettingsStore.SetValue(StringTable.GetString(-2071413592), _
                    Me.numPointerDistanceLeft.Value & StringTable.GetString(-2071420360) & _
                    Me.numPointerDistanceTop.Value & StringTable.GetString(-2071420360) & _
                    Me.numPointerDistanceRight.Value & StringTable.GetString(-2071420360) & _
                    Me.numPointerDistanceBottom.Value)
                    ' Zero is accepted for the pointer distance, unlike the timer and width handlers,
                    ' which need a positive value.
                    If DirectCast(sender, NumericUpDown).Value >= 0 Then
                        ' Convert.ToInt32 rounds the decimal to the nearest whole number, with
                        ' ties going to the even one.
                        bar.PointerDistance = Convert.ToInt32((DirectCast(sender, NumericUpDown).Value))
                    End If
                    Exit For
                Next
            Catch ex As Exception
                MsgBox("Please note on the following, before continuing:" + vbNewLine + ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Asks for one value and assigns it to all four edge controls, repeating the prompt until the
    ''' assignment succeeds or the input is empty.
    ''' </summary>
    Private Sub SetAllShowDelays(ByVal sender As Object, ByVal e As EventArgs) Handles lblShowDelay.Click
        Do
            Try
                ' InputBox returns an empty string on Cancel, which ends the loop below. The
                ' prompt starts with 0 as its text.
                Dim input As String = InputBox("Enter a number value that denotes the number of" + vbNewLine + "counts to set all the alarm count intervals." + vbNewLine + vbNewLine + "Values between 900 - 10000 are recommended.", "Counting Intervals Will Be Set To...", 0)
                If (input = String.Empty) Then
                    Exit Do
                End If
                If Not IsNumeric(input) Then
                    ' Non-numeric text is routed to the same Catch, so it gets the bounds message
                    ' and a new prompt.
                    Throw New Exception("Please enter a valid number value...only.")
                End If
                ' Each assignment that changes a value raises ValueChanged, so ApplyShowDelay runs
                ' once per edge and rewrites the joined string each time. Setting a value outside
                ' Minimum and Maximum throws, and controls already assigned keep the new value.
                Me.numShowDelayLeft.Value = CDec(input)
                Me.numShowDelayTop.Value = CDec(input)
                Me.numShowDelayRight.Value = CDec(input)
                Me.numShowDelayBottom.Value = CDec(input)
                Exit Do
            Catch ex As Exception
                ' The bounds shown are those of the Left control.
                MsgBox("Cannot set out of bounds value, please note the following before continuing:" + vbNewLine + _
                "For counting intervals setting." + vbNewLine + _
                "The minimum possible value is " & Me.numShowDelayLeft.Minimum & "," + vbNewLine + _
                "and the maximum possible value is " & Me.numShowDelayLeft.Maximum & ", inclusively.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Same prompt loop as SetAllShowDelays, applied to the four hide-delay controls.
    ''' </summary>
    Private Sub SetAllHideDelays(ByVal sender As Object, ByVal e As EventArgs) Handles lblHideDelay.Click
        Do
            Try
                Dim input As String = InputBox("Enter a number value that denotes the number of" + vbNewLine + "counts to set all the alarm sound counts to repeat." + vbNewLine + vbNewLine + "Default value of 3 is recommended.", "Sound Counting Intervals Will Be Set To...", 0)
                If (input = String.Empty) Then
                    Exit Do
                End If
                If Not IsNumeric(input) Then
                    Throw New Exception("Please enter a valid number value...only.")
                End If
                ' Each change fires ApplyHideDelay for that edge. An out-of-range value throws and
                ' leads to a new prompt.
                Me.numHideDelayLeft.Value = CDec(input)
                Me.numHideDelayTop.Value = CDec(input)
                Me.numHideDelayRight.Value = CDec(input)
                Me.numHideDelayBottom.Value = CDec(input)
                Exit Do
            Catch ex As Exception
                MsgBox("Cannot set out of bounds value, please note the following before continuing:" + vbNewLine + _
                "For sound counting setting." + vbNewLine + _
                "The minimum possible value is " & Me.numHideDelayLeft.Minimum & "," + vbNewLine + _
                "and the maximum possible value is " & Me.numHideDelayLeft.Maximum & ", inclusively.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Same prompt loop, applied to the four button-width controls. The prompt starts with 180 as
    ''' its text.
    ''' </summary>
    Private Sub SetAllButtonWidths(ByVal sender As Object, ByVal e As EventArgs) Handles lblButtonWidth.Click
        Do
            Try
                ' Set on every pass. Finally restores the default cursor before each new prompt
                ' and on Exit Do.
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                Dim input As String = InputBox("Enter a time value that denotes the time of" + vbNewLine + "next check for all the scheduled alarms." + vbNewLine + vbNewLine + "Values between 180 - 2880 are recommended, in minutes.", "Schedule Alarm Check Times Will Be Set To...", 180)
                If (input = String.Empty) Then
                    Exit Do
                End If
                If Not IsNumeric(input) Then
                    Throw New Exception("Please enter a valid number value...only.")
                End If
                ' Each change fires ApplyButtonWidth, which shows its own wait cursor and then
                ' resets it to the default.
                Me.numButtonWidthLeft.Value = CDec(input)
                Me.numButtonWidthTop.Value = CDec(input)
                Me.numButtonWidthRight.Value = CDec(input)
                Me.numButtonWidthBottom.Value = CDec(input)
                Exit Do
            Catch ex As Exception
                MsgBox("Cannot set out of bounds value, please note the following before continuing:" + vbNewLine + _
                "For the next check in time for scheduled alarms." + vbNewLine + _
                "The minimum possible value is " & Me.numButtonWidthLeft.Minimum & "," + vbNewLine + _
                "and the maximum possible value is " & Me.numButtonWidthLeft.Maximum & ", inclusively.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            Finally
                Me.Cursor = Windows.Forms.Cursors.Default
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Same prompt loop, applied to the four pointer-distance controls. Zero passes here as long as
    ''' it lies within the controls' bounds.
    ''' </summary>
    Private Sub SetAllPointerDistances(ByVal sender As Object, ByVal e As EventArgs) Handles lblPointerDistance.Click
        Do
            Try
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                Dim input As String = InputBox("Enter a time value that denotes the volume decrement" + vbNewLine + "duration for all the decreasing alarm sounds." + vbNewLine + vbNewLine + "Values between 0 - 7500 are recommended, in milliseconds.", "Sound Volume Fade Out Will Be Set To...", 0)
                If (input = String.Empty) Then
                    Exit Do
                End If
                If Not IsNumeric(input) Then
                    Throw New Exception("Please enter a valid number value...only.")
                End If
                ' Each change fires ApplyPointerDistance for that edge.
                Me.numPointerDistanceLeft.Value = CDec(input)
                Me.numPointerDistanceTop.Value = CDec(input)
                Me.numPointerDistanceRight.Value = CDec(input)
                Me.numPointerDistanceBottom.Value = CDec(input)
                Exit Do
            Catch ex As Exception
                MsgBox("Cannot set out of bounds value, please note the following before continuing:" + vbNewLine + _
                "For sound volume fade out interval setting." + vbNewLine + _
                "The minimum possible value is " & Me.numPointerDistanceLeft.Minimum & "," + vbNewLine + _
                "and the maximum possible value is " & Me.numPointerDistanceLeft.Maximum & ", inclusively.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            Finally
                Me.Cursor = Windows.Forms.Cursors.Default
            End Try
        Loop
    End Sub

    Private Sub OnNoOpOne(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub OnNoOpTwo(ByVal sender As Object, ByVal e As EventArgs)
    End Sub


    ''' <summary>
    ''' Each of these four handlers is tied to one fixed slot: box 1 to Coolbars(0), up to box 4 to
    ''' Coolbars(3).
    ''' </summary>
    Private Sub ApplyDisplayFirstBar(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDisplayCoolbar1.SelectedIndexChanged
        ' Skipped while the screen lists are being filled, so adding items does not overwrite
        ' stored choices.
        If AppSettings.IsFillingScreenList Then Return
        ' The index is stored in the bar's own settings, not the shared store. With no selection,
        ' SelectedIndex is -1 and that is what gets stored.
        Me.Coolbars(0)._settings.SetValue(StringTable.GetString(-2071418312), Me.cmbDisplayCoolbar1.SelectedIndex)
        Coolbars(0).RefreshCoolbar(False)
    End Sub
    Private Sub ApplyDisplaySecondBar(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDisplayCoolbar2.SelectedIndexChanged
        If AppSettings.IsFillingScreenList Then Return
        Me.Coolbars(1)._settings.SetValue(StringTable.GetString(-2071418312), Me.cmbDisplayCoolbar2.SelectedIndex)
        Coolbars(1).RefreshCoolbar(False)
    End Sub
    Private Sub ApplyDisplayThirdBar(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDisplayCoolbar3.SelectedIndexChanged
        If AppSettings.IsFillingScreenList Then Return
        Me.Coolbars(2)._settings.SetValue(StringTable.GetString(-2071418312), Me.cmbDisplayCoolbar3.SelectedIndex)
        Coolbars(2).RefreshCoolbar(False)
    End Sub
    Private Sub ApplyDisplayFourthBar(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDisplayCoolbar4.SelectedIndexChanged
        If AppSettings.IsFillingScreenList Then Return
        Me.Coolbars(3)._settings.SetValue(StringTable.GetString(-2071418312), Me.cmbDisplayCoolbar4.SelectedIndex)
        Coolbars(3).RefreshCoolbar(False)
    End Sub

    ''' <summary>
    ''' The fade is animated only when both store flags are true. Otherwise the window is shown at
    ''' once.
    ''' </summary>
    Public Sub FadeIn()
        If CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413679))) AndAlso CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413651))) Then
            ' A fully shown window restarts from 0. A partly faded one keeps its opacity, so a
            ' fade-out stopped at 0.4 fades back in from 0.4.
            If Me.Opacity >= 0.9999 Then
                Opacity = 0
            End If
            Me.Show()
            ' The fade-out is stopped so the two timers do not push opacity in opposite
            ' directions.
            If FadeOutTimer.Enabled Then
                FadeOutTimer.Enabled = False
            End If
            ' The step is read again on every call, so a changed setting applies to the next fade.
            _fadeInAmount = CDbl(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413742)))
            FadeInTimer.Enabled = True
        Else
            If FadeInTimer.Enabled Then
                FadeInTimer.Enabled = False
            End If
            ' The window is shown and painted at near-zero opacity, then raised to 0.9999, the
            ' value FadeInStep stops at and FadeIn tests.
            Opacity = 0.01
            Me.Show()
            Me.Refresh()
            Opacity = 0.9999
        End If
    End Sub

    ''' <summary>
    ''' The reverse of FadeIn: with both store flags true the window fades out and the fade-out
    ''' timer hides it; otherwise it is hidden at once.
    ''' </summary>
    Public Sub FadeOut()
        If CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413679))) AndAlso CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413651))) Then
            ' Cancelling a running fade-in keeps the two timers from competing.
            If FadeInTimer.Enabled Then
                FadeInTimer.Enabled = False
            End If
            ' Read again on each fade, as FadeIn reads its step.
            _fadeOutAmount = CDbl(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413299)))
            FadeOutTimer.Enabled = True
        Else
            ' Hidden at once without touching opacity, so a later FadeIn still sees the opacity it
            ' left.
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Adds _fadeInAmount per tick. With opacity 0.95 and a step of 0.1, the sum 1.05 reaches the
    ''' limit, so opacity is set to 0.9999 and the timer stops.
    ''' </summary>
    Private Sub FadeInStep(ByVal sender As Object, ByVal e As EventArgs) Handles FadeInTimer.Tick
        ' Stops at 0.9999, which FadeIn counts as fully shown.
        If Me.Opacity + _fadeInAmount >= 0.9999 Then
            Opacity = 0.9999
            FadeInTimer.Enabled = False
        Else
            Opacity = Me.Opacity + _fadeInAmount
        End If
    End Sub

    ''' <summary>
    ''' Subtracts _fadeOutAmount per tick and hides the window only at the end. With 0.15 and a step
    ''' of 0.1, the first tick gives 0.05. On the next tick -0.05 is at or below 0, so the timer
    ''' stops, opacity becomes 0 and the window is hidden.
    ''' </summary>
    Private Sub FadeOutStep(ByVal sender As Object, ByVal e As EventArgs) Handles FadeOutTimer.Tick
        If Me.Opacity - _fadeOutAmount <= 0 Then
            FadeOutTimer.Enabled = False
            Opacity = 0
            Me.Hide()
        Else
            Opacity = Me.Opacity - _fadeOutAmount
        End If
    End Sub

End Class
