Partial Public Class Coolbar
    Inherits Form

#Region "Methods"

#Region "Events"
    Private Sub ToggleDockAlignOption(ByVal sender As Object, ByVal e As EventArgs) Handles _largeIconsMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            ' The target name is a table prefix plus the side's name, the Name the main form gives
            ' that side's checkbox. If no such control exists, Find returns an empty array and the
            ' index throws, which is reported below.
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420496) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleDockSizeOption(ByVal sender As Object, ByVal e As EventArgs) Handles _showTextMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420558) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleDockFlagOption(ByVal sender As Object, ByVal e As EventArgs) Handles _scrollableMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071423487) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleDockStyleOption(ByVal sender As Object, ByVal e As EventArgs) Handles _centerMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420925) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleDockModeOption(ByVal sender As Object, ByVal e As EventArgs) Handles _reverseAlignMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420867) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleNamedCheckBox(ByVal sender As Object, ByVal e As EventArgs) Handles _showBorderMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            ' This name uses the form's Name, not the dock side.
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071418037) & Name, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleDockGripOption(ByVal sender As Object, ByVal e As EventArgs) Handles _alwaysVisibleMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071421054) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleDockLockOption(ByVal sender As Object, ByVal e As EventArgs) Handles _topmostMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071420261) & _dockPosition.ToString, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ShowStyleDialog(ByVal sender As Object, ByVal e As EventArgs) Handles _changeColorsMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            ' ShowDialog throws on a form that is already visible, so the dialog opens only when
            ' it is hidden. Bar is assigned before it opens.
            Dim hideMe As Boolean = Not frmStyle.Visible
            If hideMe Then
                frmStyle.Bar = Me
                frmStyle.ShowDialog()
            End If
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ConfirmAndResetBar(ByVal sender As Object, ByVal e As EventArgs) Handles _disableMenuItem.Click
        Try
            ' IsUpdating is raised before the prompt, so it stays set while the question is open.
            IsUpdating = True
            Dim Msg As String = "Do you want to Close this " + _dockPosition.ToString + " Bar?" + vbCrLf + "(To Reopen it you must use the Show Bars Option from Main Menu)"
            Dim Cancel As Boolean = (MsgBox(Msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes)
            If Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            With DirectCast(frmMain.Controls.Find(StringTable.GetString(-2071417929) & Name, True)(0), CheckBox)
                .Checked = Not .Checked
            End With
        Catch Exep As Exception
            Dim MyMsg As String = "The follow error was occur: " + Exep.Message
            LoG(MyMsg + vbCrLf + Exep.ToString, True, LogLevel.Error)
            MsgBox(MyMsg, MsgBoxStyle.Critical)
        Finally
            ' Exit Sub on a declined prompt still runs this Finally block, so IsUpdating and the
            ' cursor are always reset.
            IsUpdating = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToggleMainWindow(ByVal sender As Object, ByVal e As EventArgs) Handles _settingsMenuItem.Click
        Dim OldShow As Boolean = frmMain.Visible
        If OldShow Then
            frmMain.BringToFront()
            frmMain.Activate()
        Else
            frmMain.FadeIn()
            frmMain.BringToFront()
            frmMain.Activate()
        End If
        ' A minimized or maximized main window is put back to Normal after it is shown and
        ' activated.
        Dim HideMe As Boolean = frmMain.WindowState <> FormWindowState.Normal
        If HideMe Then frmMain.WindowState = FormWindowState.Normal
        frmMain.Refresh()
    End Sub
    Private Sub ExitApplication(ByVal sender As Object, ByVal e As EventArgs) Handles _exitMenuItem.Click
        Windows.Forms.Application.Exit()
    End Sub
#End Region

    Friend Sub ApplyDockPosition(ByVal CurrentAlign As DockPosition)
        ' Choosing the current side again returns before the setting is rewritten or the layout is
        ' redone.
        If _dockPosition = CurrentAlign Then Exit Sub
        _dockPosition = CurrentAlign
        _settings.SetValue(StringTable.GetString(-2071420382), _dockPosition)
        Dim beforeOp As Double = Opacity
        ' The bar stays fully transparent while offset, spacing and sizing are reapplied, and gets
        ' its previous opacity back afterwards.
        Opacity = 0
        ' The button width, pointer distance, show delay and hide delay lists each hold one value
        ' per side, split on the table separator and indexed by the DockPosition value. With 4, 8,
        ' 4, 8 and Top (1), the offset is 8. Empty entries are dropped, so an empty entry shifts
        ' the later sides down one slot. A list shorter than four, or a non-numeric entry, throws
        ' here with no handler.
        DockOffset = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413629)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)(_dockPosition))
        Spacing = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413592)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)(_dockPosition))
        ' Sizing is turned on first and turned off again only when the flow panel scrolls.
        SetSizable(True)
        If GetFlowPanel().AutoScroll Then SetSizable(False)
        Dim fadeIn() As String = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413551)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim hideOut() As String = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413517)).ToString.Split(StringTable.GetString(-2071420360).ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim _tmpIncFadein As Integer = CInt(fadeIn(_dockPosition))
        Dim _tmpIncHideOut As Integer = CInt(hideOut(_dockPosition))
        ' A Windows Forms Timer rejects an Interval below 1, so a zero or negative speed becomes 1
        ' ms.
        If _tmpIncFadein > 0 Then FirstTimer().Interval = _tmpIncFadein Else FirstTimer().Interval = 1
        If _tmpIncHideOut > 0 Then SecondTimer().Interval = _tmpIncHideOut Else SecondTimer().Interval = 1
        ' The style and flags kept for the new side are read again, and the bar is laid out there.
        RefreshCoolbar(True)
        Opacity = beforeOp
        ' This flag is set before control states are restored.
        IsInitialized = True
        RestoreControlStates()
    End Sub

    'Events for context menu
    Private Sub DockTop(ByVal sender As Object, ByVal e As EventArgs) Handles _dockTopMenuItem.Click
        ' Side changes go through the main form rather than calling ApplyDockPosition here
        ' directly.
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
            ' The fade ends just below OpacityLevel rather than exactly on it.
            Opacity = OpacityLevel - 0.0001
            GetFirstTimer().Enabled = False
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
            GetSecondTimer().Enabled = False
        Else
            Opacity -= FadeOutAmount
        End If
    End Sub

    Private Sub StopShowTimer(ByVal sender As Object, ByVal e As EventArgs) Handles _showDelayTimer.Tick
        FirstTimer().Enabled = False
    End Sub

    Private Sub StopHideTimer(ByVal sender As Object, ByVal e As EventArgs) Handles _hideDelayTimer.Tick
        SecondTimer().Enabled = False
    End Sub

#End Region

    <Serializable()>
    Public Enum DockPosition As Integer
        ''' <summary>
        ''' These values are indexes into the per-side style lists, so reordering or renumbering
        ''' them changes which setting each side reads.
        ''' </summary>
        Left = 0
        Top = 1
        Right = 2
        Bottom = 3
    End Enum

End Class
