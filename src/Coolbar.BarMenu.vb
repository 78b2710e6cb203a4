' Runs the bar's context menu and its fade and delay timers. Most menu choices leave the bar's own
' fields alone: each finds a checkbox on frmMain, named by a table prefix plus the bar's side or
' Name, and flips it. Dock choices go through frmMain.ApplyDockPosition. ApplyDockPosition records
' the new side, reads the per-side lists indexed by DockPosition and lays the bar out again while
' it is transparent. The fade timers step Opacity towards OpacityLevel or zero and then stop
' themselves, and the delay timers switch off on their first tick.
Partial Public Class Coolbar
    Inherits Form

#Region "Methods"

#Region "Events"
    Private Sub ToggleLargeIcons(ByVal sender As Object, ByVal e As EventArgs) Handles _largeIconsMenuItem.Click
        Try
            ' Only this bar shows the wait cursor. Finally puts the default cursor back whether
            ' the toggle worked or threw.
            Cursor = Cursors.WaitCursor
            ' The target name is a table prefix plus the side's name, the Name the main form gives
            ' that side's checkbox. If no such control exists, Find returns an empty array and the
            ' index throws, which is reported below.
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420496) & _dockPosition.ToString, True)(0), CheckBox)
                ' The new state is the inverse of what the main form's checkbox shows now. The bar
                ' sets nothing of its own here.
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            ' The log gets the full exception text, stack included, while the user sees only the
            ' message.
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleShowText(ByVal sender As Object, ByVal e As EventArgs) Handles _showTextMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            ' This handler and the side-based toggles after it follow the large-icons pattern,
            ' each with its own table prefix. A missing checkbox ends in the same error report.
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420558) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleScrollable(ByVal sender As Object, ByVal e As EventArgs) Handles _scrollableMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071423487) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleCenter(ByVal sender As Object, ByVal e As EventArgs) Handles _centerMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420925) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleReverseAlign(ByVal sender As Object, ByVal e As EventArgs) Handles _reverseAlignMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420867) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleShowBorder(ByVal sender As Object, ByVal e As EventArgs) Handles _showBorderMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Unlike the side-based toggles, this checkbox is found by the form's Name, so
            ' changing the bar's Name changes which checkbox the lookup finds.
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071418037) & Name, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleAlwaysVisible(ByVal sender As Object, ByVal e As EventArgs) Handles _alwaysVisibleMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071421054) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleTopmost(ByVal sender As Object, ByVal e As EventArgs) Handles _topmostMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420261) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ShowStyleDialog(ByVal sender As Object, ByVal e As EventArgs) Handles _changeColorsMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            ' ShowDialog on a form that is already visible throws InvalidOperationException, so a
            ' click while the dialog is open does nothing.
            Dim isDialogHidden As Boolean = Not frmStyle.Visible
            If isDialogHidden Then
                ' Bar is set before the dialog opens, so the dialog works on this bar. ShowDialog
                ' blocks until the dialog closes, and the wait cursor stays up until then.
                frmStyle.Bar = Me
                frmStyle.ShowDialog()
            End If
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ConfirmAndDisableBar(ByVal sender As Object, ByVal e As EventArgs) Handles _disableMenuItem.Click
        Try
            ' IsUpdating is raised before the question box and lowered in Finally. Finally also
            ' runs when Exit Sub leaves after a No answer, and it resets the cursor too.
            IsUpdating = True
            Dim Msg As String = "Do you want to Close this " + _dockPosition.ToString + " Bar?" + vbCrLf + "(To Reopen it you must use the Show Bars Option from Main Menu)"
            ' Any result other than Yes counts as cancel, so nothing is flipped.
            Dim Cancel As Boolean = (MsgBox(Msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes)
            If Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Like the border toggle, this checkbox is found by the bar's Name, not by its side.
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071417929) & Name, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            Log(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            IsUpdating = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ShowMainWindow(ByVal sender As Object, ByVal e As EventArgs) Handles _settingsMenuItem.Click
        Dim wasVisible As Boolean = frmMain.Visible
        ' A visible main form is only raised and activated. A hidden one is first brought in with
        ' FadeIn.
        If wasVisible Then
            frmMain.BringToFront()
            frmMain.Activate()
        Else
            frmMain.FadeIn()
            frmMain.BringToFront()
            frmMain.Activate()
        End If
        ' A minimized or maximized main form is put back to Normal, and Refresh repaints it at
        ' once.
        Dim needsRestore As Boolean = frmMain.WindowState <> FormWindowState.Normal
        If needsRestore Then frmMain.WindowState = FormWindowState.Normal
        frmMain.Refresh()
    End Sub
    Private Sub ExitApplication(ByVal sender As Object, ByVal e As EventArgs) Handles _exitMenuItem.Click
        ' Application.Exit closes every open form and ends the message loops, not just this bar.
        Windows.Forms.Application.Exit()
    End Sub
#End Region

    Friend Sub ApplyDockPosition(ByVal newPosition As DockPosition)
        ' Choosing the current side again returns at once, so the settings are not rewritten and
        ' no re-layout takes place.
        If _dockPosition = newPosition Then Exit Sub
        _dockPosition = newPosition
        ' The side is saved in the settings before any layout work, so it stays saved even if a
        ' later step throws.
        _settings.SetValue(StringTable.GetString(-2071420382), _dockPosition)
        Dim previousOpacity As Double = Opacity
        ' The bar stays fully transparent while width, pointer distance and sizing are reapplied,
        ' and gets its previous opacity back afterwards.
        Opacity = 0
        ' The button width, pointer distance, show delay and hide delay lists each hold one value
        ' per side, split on the table separator and indexed by the DockPosition value. With 4, 8,
        ' 4, 8 and Top (1), the offset is 8. Empty entries are dropped, so an empty entry shifts
        ' the later sides down one slot. A list shorter than four, or a non-numeric entry, throws
        ' here with no handler.
        MaxButtonWidth = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413629)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)(_dockPosition))
        PointerDistance = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413592)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)(_dockPosition))
        ' The bar is first made sizable, then fixed again if its flow panel scrolls its own
        ' contents.
        SetSizable(True)
        If GetFlowPanel().AutoScroll Then SetSizable(False)
        Dim showDelays() As String = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413551)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim hideDelays() As String = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413517)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim showDelay As Integer = CInt(showDelays(_dockPosition))
        Dim hideDelay As Integer = CInt(hideDelays(_dockPosition))
        ' A Windows Forms timer rejects an Interval below 1. A stored delay of 0 or less therefore
        ' becomes 1 ms: an entry of "0" for the current side gives Interval 1, and "250" gives
        ' 250.
        If showDelay > 0 Then _showDelayTimer.Interval = showDelay Else _showDelayTimer.Interval = 1
        If hideDelay > 0 Then _hideDelayTimer.Interval = hideDelay Else _hideDelayTimer.Interval = 1
        ' The style and flags kept for the new side are read again, and the bar is laid out there.
        RefreshCoolbar(True)
        ' Opacity comes back only after RefreshCoolbar. If any step above throws, the bar is left
        ' at opacity 0.
        Opacity = previousOpacity
        NeedsRepaint = True
        ' The repaint flag and RestoreControlStates come last, after the bar is visible at its old
        ' opacity again.
        RestoreControlStates()
    End Sub

    'Events for context menu
    Private Sub DockTop(ByVal sender As Object, ByVal e As EventArgs) Handles _dockTopMenuItem.Click
        ' Each dock item hands this bar to the main form's ApplyDockPosition, and only when the
        ' bar is not already on that side.
        If _dockPosition <> DockPosition.Top Then frmMain.ApplyDockPosition(Me, DockPosition.Top)
    End Sub
    Private Sub DockBottom(ByVal sender As Object, ByVal e As EventArgs) Handles _dockBottomMenuItem.Click
        If _dockPosition <> DockPosition.Bottom Then frmMain.ApplyDockPosition(Me, DockPosition.Bottom)
    End Sub
    Private Sub DockLeft(ByVal sender As Object, ByVal e As EventArgs) Handles _dockLeftMenuItem.Click
        If _dockPosition <> DockPosition.Left Then frmMain.ApplyDockPosition(Me, DockPosition.Left)
    End Sub
    Private Sub DockRight(ByVal sender As Object, ByVal e As EventArgs) Handles _dockRightMenuItem.Click
        If _dockPosition <> DockPosition.Right Then frmMain.ApplyDockPosition(Me, DockPosition.Right)
    End Sub

    Private Sub FadeInTimerTick(ByVal sender As Object, ByVal e As EventArgs) Handles _fadeInTimer.Tick
        ' While the bar is hidden this branch is never taken, so the timer keeps running and
        ' adding FadeInAmount.
        If (Opacity + FadeInAmount >= OpacityLevel) AndAlso Visible Then
            ' The fade ends just under OpacityLevel. With a level of 0.9, an amount of 0.1 and an
            ' opacity of 0.85, the next step would reach 0.95, so Opacity is set to 0.8999 and the
            ' timer stops.
            Opacity = OpacityLevel - 0.0001
            _fadeInTimer.Enabled = False
        Else
            Opacity += FadeInAmount
        End If
    End Sub

    Private Sub FadeOutTimerTick(ByVal sender As Object, ByVal e As EventArgs) Handles _fadeOutTimer.Tick
        ' The stop check runs on the tick after opacity reaches zero. The bar is hidden only if it
        ' is still visible, otherwise FadeOutAmount keeps being subtracted.
        If (Opacity <= 0) AndAlso Visible Then
            Opacity = 0
            Me.Hide()
            _fadeOutTimer.Enabled = False
        Else
            ' Form.Opacity clamps values below 0 to 0. With an amount of 0.3, an opacity of 0.2
            ' becomes 0, and the following tick hides the bar.
            Opacity -= FadeOutAmount
        End If
    End Sub

    Private Sub StopShowTimer(ByVal sender As Object, ByVal e As EventArgs) Handles _showDelayTimer.Tick
        ' Switching off on the first tick makes the timer fire once per start, after the Interval
        ' ApplyDockPosition set for the current side.
        _showDelayTimer.Enabled = False
    End Sub

    Private Sub StopHideTimer(ByVal sender As Object, ByVal e As EventArgs) Handles _hideDelayTimer.Tick
        ' Same one-shot behaviour for the hide delay, using the hide Interval chosen per side.
        _hideDelayTimer.Enabled = False
    End Sub

#End Region

    ''' <summary>
    ''' The values are used as indexes into the per-side lists that ApplyDockPosition reads, so
    ''' their order must match the order of the entries in those lists.
    ''' </summary>
    <Serializable()>
    Public Enum DockPosition As Integer
        Left = 0
        Top = 1
        Right = 2
        Bottom = 3
    End Enum

End Class
