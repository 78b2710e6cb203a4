' Decides when a docked bar form appears and disappears as the pointer moves, and handles its
' activation, drag-and-drop, key, enable and close events. HandleMouseMove is the entry point: it
' tests the pointer against the docked edge with IsPointInDockZone, gates showing with
' IsShowAllowed and hiding with CanAutoShow, then waits on a show or hide delay timer before
' calling ShowBar or HideBar. ShowBar and HideBar either switch visibility at once or hand off to
' the fade-in and fade-out timers, depending on a stored fade setting. IsShowAllowed reads the
' visibility and timer state of every bar in the main form's Coolbars list, so one bar's state
' decides whether another may show. Top-left and top-right corner zones, switched on by main-form
' checkboxes, are left out of the show zone and trigger an immediate hide.
Partial Public Class Coolbar
    Inherits Form

#Region " Declarations "

#End Region

    ''' <summary>
    ''' Takes one of three exclusive branches: a hidden bar may be shown, a visible bar may be
    ''' hidden at once when the pointer reaches a protected top corner, or a visible bar that is not
    ''' already fading may be hidden once the pointer leaves it. Nothing happens while _isBusy is
    ''' set.
    ''' </summary>
    Friend Sub HandleMouseMove(ByVal location As Point)
        ' Guards against reentry: the wait loops below call DoEvents, which can dispatch another
        ' mouse move into this method, and those nested calls return at once. The Finally block
        ' clears the flag on every exit path.
        Static _isHandling As Boolean = False
        If _isHandling Then Exit Sub
        Try
            _isHandling = True
            If Not _isBusy Then
                If Me.Visible = False Then
                    ' canShow stays False when the _isAlwaysVisible branch has already shown the
                    ' bar, so the delayed show below is skipped.
                    Dim canShow As Boolean
                    ' While _isAlwaysVisible is set, the bar shows without any zone or focus test.
                    If _isAlwaysVisible Then
                        ShowBar()
                    ElseIf IsPointInDockZone(location, _dockPosition, True) AndAlso IsShowAllowed() Then
                        canShow = True
                    End If
                    If canShow Then
                        ' An Interval of 1 or less counts as no delay, and the bar shows in this
                        ' call.
                        If _showDelayTimer.Interval <= 1 Then
                            ShowBar()
                        Else
                            _showDelayTimer.Enabled = True
                            ' Waits out _showDelayTimer's delay before showing. DoEvents lets the
                            ' timer's tick run and clear Enabled. The pointer and focus are
                            ' rechecked on every pass, so leaving the zone early cancels the show.
                            Do While _showDelayTimer.Enabled
                                Threading.Thread.Sleep(1) : Application.DoEvents()
                                ' Uses the live Cursor.Position because location is stale once the
                                ' wait has begun.
                                If Not (IsPointInDockZone(Cursor.Position, _dockPosition, True) AndAlso IsShowAllowed()) Then
                                    _showDelayTimer.Enabled = False
                                    Exit Sub
                                End If
                            Loop
                            ShowBar()
                        End If
                    End If
                ElseIf Me.Visible AndAlso CanAutoShow() AndAlso _dockPosition <> DockPosition.Bottom AndAlso (IsInTopLeftZone(location) OrElse IsInTopRightZone(location)) Then
                    Dim inCorner As Boolean = False
                    ' A Top bar tests both corners, a Left bar only the top-left and a Right bar
                    ' only the top-right, each only while its checkbox is checked.
                    Select Case _dockPosition
                        Case DockPosition.Top
                            If (My.Forms.frmMain.chkProtectTopLeft.Checked AndAlso IsInTopLeftZone(location)) OrElse (My.Forms.frmMain.chkProtectTopRight.Checked AndAlso IsInTopRightZone(location)) Then inCorner = True
                        Case DockPosition.Left
                            If My.Forms.frmMain.chkProtectTopLeft.Checked AndAlso IsInTopLeftZone(location) Then inCorner = True
                        Case DockPosition.Right
                            If My.Forms.frmMain.chkProtectTopRight.Checked AndAlso IsInTopRightZone(location) Then inCorner = True
                    End Select
                    ' Reaching a checked corner calls HideBar(True), which always hides a
                    ' visible bar at once, with no fade and no delay.
                    If inCorner Then
                        HideBar(True)
                    End If
                ElseIf Me.Visible AndAlso Not _fadeOutTimer.Enabled Then
                    ' With inside False the test is True when the pointer is outside the bar's
                    ' whole rectangle, so this asks whether the pointer has left the bar.
                    If CanAutoShow() AndAlso IsPointInDockZone(location, _dockPosition, False) Then
                        If _hideDelayTimer.Interval <= 1 Then
                            HideBar(False)
                        Else
                            _hideDelayTimer.Enabled = True
                            ' Same wait pattern as the show path: returning over the bar, or
                            ' CanAutoShow turning False, cancels the hide.
                            Do While _hideDelayTimer.Enabled
                                Threading.Thread.Sleep(1) : Application.DoEvents()
                                If Not (IsPointInDockZone(Cursor.Position, _dockPosition, False) AndAlso CanAutoShow()) Then
                                    _hideDelayTimer.Enabled = False
                                    Exit Sub
                                End If
                            Loop
                            HideBar(False)
                        End If
                    End If
                End If
            End If
        Catch
        Finally
            _isHandling = False
        End Try
    End Sub

    ''' <summary>
    ''' With inside True, returns True only for a point in the edge strip and inside the area span
    ''' on the other axis. With inside False, returns True for a point beyond the bar's far side or
    ''' outside the area span. A point in a checked protected corner flips the result, so it never
    ''' counts for showing and always counts as gone for hiding. Any position not matched returns
    ''' the default False.
    ''' </summary>
    Private Function IsPointInDockZone(ByVal location As Point, ByVal position As DockPosition, ByVal inside As Boolean) As Boolean
        With Me
            Select Case position
                Case DockPosition.Top
                    If inside Then
                        ' Only an upper Y bound is tested for Top. With Top 0 and DockThickness 2,
                        ' Y 0 to 2 qualifies and Y 3 does not.
                        If location.Y > .Top + .DockThickness Then Return False 'Not in X or Y
                        If (location.X < _areaLeft) OrElse (location.X > (_areaLeft + _areaWidth)) Then Return False 'Not in X or Y
                    Else
                        ' The hide test uses the full Height, so the pointer must go past the
                        ' whole bar, not just the strip.
                        If location.Y > .Top + .Height Then Return True
                        If (location.X < _areaLeft) OrElse (location.X > (_areaLeft + _areaWidth)) Then Return True
                    End If
                    ' In a checked corner, inside True gives False (no show) and inside False
                    ' gives True (treated as gone, so hiding proceeds).
                    If My.Forms.frmMain.chkProtectTopLeft.Checked AndAlso IsInTopLeftZone(location) Then Return Not inside
                    If My.Forms.frmMain.chkProtectTopRight.Checked AndAlso IsInTopRightZone(location) Then Return Not inside
                    Return inside
                Case DockPosition.Bottom
                    If inside Then
                        ' With Top 700, Height 40 and DockThickness 2 the bound is 737, so Y 737
                        ' and below the bar count as the strip.
                        If location.Y < .Top + .Height - .DockThickness - 1 Then Return False 'Not in X or Y
                        If (location.X < _areaLeft) OrElse (location.X > (_areaLeft + _areaWidth)) Then Return False 'Not in X or Y
                    Else
                        If location.Y < .Top Then Return True
                        If (location.X < _areaLeft) OrElse (location.X > (_areaLeft + _areaWidth)) Then Return True
                    End If
                    ' Bottom has no corner exclusion.
                    Return inside
                Case DockPosition.Left
                    If inside Then
                        ' The strip lies between Left and Left + DockThickness, so both sides of X
                        ' are tested.
                        If (location.X > .Left + .DockThickness) OrElse (location.X < .Left) Then Return False
                        If (location.Y < _areaTop) OrElse (location.Y > _areaTop + _areaHeight) Then Return False
                    Else
                        If location.X > .Left + .Width - 1 OrElse (location.X < .Left) Then Return True
                        If (location.Y < _areaTop) OrElse (location.Y > _areaTop + _areaHeight) Then Return True
                    End If
                    If My.Forms.frmMain.chkProtectTopLeft.Checked AndAlso IsInTopLeftZone(location) Then
                        Return Not inside
                    Else
                        Return inside
                    End If
                Case DockPosition.Right
                    If inside Then
                        ' With Left 1000, Width 50 and DockThickness 2, X from 1047 to 1050 is in
                        ' the strip.
                        If (location.X < .Left + .Width - .DockThickness - 1 OrElse location.X > .Left + .Width) Then Return False 'Not in X or Y
                        If (location.Y < _areaTop) OrElse (location.Y > _areaTop + _areaHeight) Then Return False
                    Else
                        If (location.X < .Left) OrElse location.X > .Left + .Width Then Return True 'Not in X or Y
                        If (location.Y < _areaTop) OrElse (location.Y > _areaTop + _areaHeight) Then Return True
                    End If
                    If My.Forms.frmMain.chkProtectTopRight.Checked AndAlso IsInTopRightZone(location) Then
                        Return Not inside
                    Else
                        Return inside
                    End If
            End Select
        End With
    End Function

    Friend Function IsInTopLeftZone(ByVal location As Point) As Boolean
        With Me
            ' The corner zone is a 5-pixel square at the bar's origin. With _areaLeft and _areaTop
            ' at 0, X < 5 and Y < 5 is the corner.
            If (location.Y < ._areaTop + 5) AndAlso (location.X < ._areaLeft + 5) Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Shares the top band of IsInTopLeftZone but measures from the area's right end, _areaLeft +
    ''' _areaWidth.
    ''' </summary>
    Friend Function IsInTopRightZone(ByVal location As Point) As Boolean
        With Me
            ' With _areaLeft 0 and _areaWidth 800, X > 795 and Y < _areaTop + 5 is the corner.
            If (location.Y < ._areaTop + 5) AndAlso (location.X > ._areaLeft + ._areaWidth - 5) Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Checks other bars first; then allows a bar that is already visible and not fading in, or a
    ''' hidden always-visible bar with no fade-in running. Otherwise, while chkAlwaysAccessible is
    ''' unchecked, showing depends on which window is in the foreground; while it is checked,
    ''' showing is refused only while Ctrl is held down.
    ''' </summary>
    Friend Function IsShowAllowed() As Boolean
        For Each bar As Coolbar In My.Forms.frmMain.Coolbars
            ' If another bar is visible, not in _isAlwaysVisible mode and not fading out, this bar must
            ' not show. This keeps at most one such bar on screen.
            If Not bar Is Me AndAlso Not bar._isAlwaysVisible AndAlso bar.Visible AndAlso bar._fadeOutTimer.Enabled = False AndAlso bar._hideDelayTimer.Enabled = False Then
                Return False
            End If
        Next
        If _isAlwaysVisible AndAlso Not Me.Visible AndAlso _fadeInTimer.Enabled = False Then
            Return True
        ElseIf Me.Visible AndAlso Me._fadeInTimer.Enabled = False Then
            Return True
        ElseIf Not My.Forms.frmMain.chkAlwaysAccessible.Checked Then
            ' A zero handle, meaning no foreground window, allows showing.
            Dim foreground As Integer = CInt(NativeMethods.GetForegroundWindow()) : If foreground = 0 Then Return True
            If foreground = My.Forms.frmMain.Handle Then Return True
            ' The loop includes this bar itself, so a foreground bar allows its own show.
            For i As Integer = 0 To My.Forms.frmMain.Coolbars.Length - 1
                If My.Forms.frmMain.Coolbars(i).Handle = foreground Then Return True
            Next
            If NativeMethods.IsDesktopActive OrElse NativeMethods.IsTaskbarActive OrElse NativeMethods.IsStartMenuActive OrElse NativeMethods.IsTrayActive Then
                Return True
            Else
                Return False
            End If
        Else
            If My.Computer.Keyboard.CtrlKeyDown Then Return False
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns False while any editing, arranging, styling, previewing, menu or always-visible mode
    ''' is set. HandleMouseMove needs True for corner hides, for starting a normal hide and for each
    ''' pass of the hide wait.
    ''' </summary>
    Friend Function CanAutoShow() As Boolean
        With Me
            If ._isAlwaysVisible OrElse .IsUpdating OrElse ._isAdding OrElse _isEditing OrElse _alwaysVisible OrElse _isArranging OrElse _isStyling OrElse _isPreviewing OrElse _isMenuOpen Then
                Return False
            Else
                Return True
            End If
        End With
    End Function

    Friend Sub HideBar(ByVal immediately As Boolean)
        ' Read on every call, so a change to the fade setting applies to the next hide.
        Dim fade = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413679))
        ' immediately True always hides at once. immediately False starts a fade-out on
        ' _fadeOutTimer when fading is enabled, and otherwise hides at once.
        Dim startFade As Boolean = fade And (Not immediately)
        With Me
            If startFade Then
                ' The fade-in is stopped first so the two fade timers never run together.
                If ._fadeInTimer.Enabled Then ._fadeInTimer.Enabled = False
                ._fadeOutTimer.Enabled = True
            Else
                If ._fadeOutTimer.Enabled Then ._fadeOutTimer.Enabled = False
                .Hide()
                ' Opacity is left at 0 so a later fading ShowBar starts from transparent.
                .Opacity = 0
            End If
            ' Shortcuts are saved on every hide while _shortcutsDirty is set.
            If ._shortcutsDirty Then SaveShortcuts()
            ' Compact mode, when on, is applied again after each hide.
            If AppSettings.IsCompact Then AppSettings.ApplyCompact()
        End With
    End Sub

    Friend Sub ShowBar()
        Static _activeWindowHandle As IntPtr
        With Me
            ' A deferred layout is applied before showing, so the bar never appears with a stale
            ' layout.
            If ._layoutPending Then
                ._layoutPending = False
                .UpdateLayout(False)
            End If
            If CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413679))) Then
                ' A fully opaque bar is reset to 0 so the fade-in starts from transparent; a
                ' partly faded bar fades in from where it is.
                If .Opacity >= 0.9999 Then
                    .Opacity = 0
                End If
                .Show()
                ' Setting False first makes the next True a real change, so the bar is placed at
                ' the top of the z-order again.
                .TopMost = False
                ' An always-visible bar stays out of the topmost band unless _pinnedOnTop is set;
                ' every other bar goes topmost.
                If Not ._isAlwaysVisible OrElse ._pinnedOnTop Then
                    .TopMost = True
                Else
                    .TopMost = False
                End If
                If ._fadeOutTimer.Enabled Then ._fadeOutTimer.Enabled = False
                ._fadeInTimer.Enabled = True
            Else
                If ._fadeInTimer.Enabled Then ._fadeInTimer.Enabled = False
                ' When a repaint is pending the bar is shown at 0.01 opacity and refreshed, so the
                ' repaint happens while it is nearly invisible, and only then raised to full
                ' opacity.
                If .NeedsRepaint Then
                    .NeedsRepaint = False
                    .Opacity = 0.01
                    .Show()
                    .Refresh()
                    .Opacity = 0.9999
                Else
                    .Opacity = 0.9999
                    .Show()
                End If
                .TopMost = False
                If Not ._isAlwaysVisible OrElse ._pinnedOnTop Then
                    .TopMost = True
                Else
                    .TopMost = False
                End If
                ' The foreground window is read after Show, so it tells whether the bar already
                ' has focus.
                _activeWindowHandle = NativeMethods.GetForegroundWindow()
                ' Only auto-hide bars whose flow panel scrolls take focus, and only when another
                ' window is in the foreground.
                If ._autoHide AndAlso .GetFlowPanel.AutoScroll AndAlso _activeWindowHandle <> .Handle Then
                    For Each bar As Coolbar In My.Forms.frmMain.Coolbars
                        If Not bar.Equals(Me) Then
                            ' When another bar or the main form is foreground, focus stays within
                            ' this application and Activate is enough without attaching input.
                            If _activeWindowHandle = bar.Handle OrElse _activeWindowHandle = My.Forms.frmMain.Handle Then
                                .Activate()
                                .Focus()
                                .GetFlowPanel.Select()
                                Exit Sub
                            End If
                        End If
                    Next
                    Try
                        ' Attaching the foreground window's thread input to this thread lets
                        ' Activate and Focus take focus from another process; input is detached
                        ' again with 0 straight after, and each outcome is logged.
                        If NativeMethods.AttachThreadInput(NativeMethods.GetWindowThreadProcessId(CInt(_activeWindowHandle), 0), NativeMethods.GetCurrentThreadId, -1) Then
                            AppSettings.Log(StringTable.GetString(-2071418004), False, AppSettings.LogLevel.Information)
                        Else
                            AppSettings.Log(StringTable.GetString(-2071418103), False, AppSettings.LogLevel.Information)
                        End If
                        .Activate()
                        .Focus()
                        .GetFlowPanel.Select()
                        If NativeMethods.AttachThreadInput(NativeMethods.GetWindowThreadProcessId(CInt(_activeWindowHandle), 0), NativeMethods.GetCurrentThreadId, 0) Then
                            AppSettings.Log(StringTable.GetString(-2071418066), False, AppSettings.LogLevel.Information)
                        Else
                            AppSettings.Log(StringTable.GetString(-2071417653), False, AppSettings.LogLevel.Information)
                        End If
                    Catch ex As Exception
                        ' Failures are only logged; the bar stays shown without focus.
                        AppSettings.Log(ex.Message, False, AppSettings.LogLevel.Information)
                    End Try
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Delete goes through the same handler as the remove menu item, which is passed as the sender.
    ''' </summary>
    Friend Sub HandleKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Me.DeleteShortcut(_removeItemMenuItem, Nothing)
        End If
    End Sub

    Private Sub HandleDeactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        Me.UpdateLayout(False)
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close by the user is cancelled so the bar stays open; other close reasons go through.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub HandleEnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        ' Mono's ShowDialog disables every open form, the settings window first, and enables them
        ' again on closing; such a change, or one made from another thread, is not the user's.
        If Me.InvokeRequired OrElse Not My.Forms.frmMain.Enabled Then Exit Sub
        With Me
            ' The Enabled state is persisted whenever it changes. A disabled bar is hidden at once.
            If .Enabled <> ._settings.GetValue(StringTable.GetString(-2071417632)) Then
                _settings.SetValue(StringTable.GetString(-2071417632), Me.Enabled)
            End If
            If Not Me.Enabled Then
                HideBar(True)
            End If
            ' Runs after the Enabled state is persisted and any hide is done.
            RestoreControlStates()
        End With
    End Sub

    Private Sub HandleControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles _flowPanel.ControlAdded

    End Sub

    Private Sub HandleControlRemoved(ByVal sender As Object, ByVal e As ControlEventArgs) Handles _flowPanel.ControlRemoved

    End Sub

    Private Sub HandleDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles _flowPanel.DragEnter
        ' Entering a drag activates the bar, which reverses a running fade-out, so the bar stays
        ' shown as a drop target.
        Me.HandleActivate(Me, Nothing)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub HandleDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles _flowPanel.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Shortcuts are saved only when AddShortcuts returns True.
            If Me.AddShortcuts(CType(e.Data.GetData(DataFormats.FileDrop), String())) Then SaveShortcuts()
        End If
    End Sub

    ''' <summary>
    ''' Also runs on MouseEnter of the flow panel. It repeats ShowBar's focus steps, including the
    ''' temporary thread-input attach, but without a Try block.
    ''' </summary>
    Friend Sub HandleActivate(ByVal sender As Object, ByVal e As EventArgs) Handles _flowPanel.MouseEnter
        Static _foregroundHandle As IntPtr
        With Me
            ' Activation during a fade-out reverses it, but only when IsShowAllowed allows
            ' showing.
            If ._fadeOutTimer.Enabled Then
                If .IsShowAllowed() Then
                    ._fadeOutTimer.Enabled = False
                    _fadeInTimer.Enabled = True
                End If
            End If
            If _autoHide AndAlso GetFlowPanel.AutoScroll Then
                _foregroundHandle = NativeMethods.GetForegroundWindow()
                ' The bar already has focus, so nothing more is needed.
                If _foregroundHandle = .Handle Then Exit Sub
                For Each bar As Coolbar In My.Forms.frmMain.Coolbars
                    If Not bar.Equals(Me) Then
                        If _foregroundHandle = bar.Handle OrElse _foregroundHandle = My.Forms.frmMain.Handle Then
                            Me.Activate()
                            Me.Focus()
                            GetFlowPanel.Select()
                            Exit Sub
                        End If
                    End If
                Next
                If NativeMethods.AttachThreadInput(NativeMethods.GetWindowThreadProcessId(CInt(_foregroundHandle), 0), NativeMethods.GetCurrentThreadId, -1) Then
                    AppSettings.Log(StringTable.GetString(-2071418004), False, AppSettings.LogLevel.Information)
                Else
                    AppSettings.Log(StringTable.GetString(-2071418103), False, AppSettings.LogLevel.Information)
                End If
                Me.Activate()
                Me.Focus()
                GetFlowPanel.Select()
                If NativeMethods.AttachThreadInput(NativeMethods.GetWindowThreadProcessId(CInt(_foregroundHandle), 0), NativeMethods.GetCurrentThreadId, 0) Then
                    AppSettings.Log(StringTable.GetString(-2071418066), False, AppSettings.LogLevel.Information)
                Else
                    AppSettings.Log(StringTable.GetString(-2071417653), False, AppSettings.LogLevel.Information)
                End If
            End If
        End With
    End Sub

    Friend Sub HandleButtonMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

    End Sub

    ''' <summary>
    ''' On any error, the failure is logged as critical with the full exception text and shown in a
    ''' message box, and a new blank CoolbarButton is returned, so callers always get a button.
    ''' </summary>
    Private Function CreateButton(ByRef shortcut As XmlShortcut) As CoolbarButton
        Try
            Dim button As New CoolbarButton

            With button
                .Link = shortcut
                .SetMaximumWidth(MaxButtonWidth)
                button.ApplyStyle(_buttonStyle)
                ' The tooltip shows the shortcut's Text.
                _infoToolTip.SetToolTip(button, shortcut.Text)
                Return button
            End With
        Catch ex As Exception
            Dim message As String = StringTable.GetString(-2071417605) & ex.Message : AppSettings.Log(message & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Critical)
            MsgBox(message, MsgBoxStyle.Critical) : Return New CoolbarButton
        End Try
    End Function

End Class
