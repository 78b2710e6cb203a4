Imports Coolbarz

''' <summary>
''' Reaches the main form's private handlers and settings the way their events and the program do.
''' </summary>
Friend Module SettingsWindow

    ''' <summary>Runs a private member of the form, as the event it is wired to would.</summary>
    Friend Function Run(ByVal main As frmMain, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(frmMain).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(main, args)
    End Function

    Friend Function Field(ByVal main As frmMain, ByVal name As String) As Object
        Return GetType(frmMain).GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(main)
    End Function

    ''' <summary>The control whose Name is a hidden prefix and a side, as the handlers look it up.</summary>
    Friend Function Find(Of T As Control)(ByVal main As frmMain, ByVal prefix As Integer, ByVal side As Coolbar.DockPosition) As T
        Return DirectCast(main.Controls.Find(S(prefix) & side.ToString(), True)(0), T)
    End Function

    Friend Function List(ByVal key As Integer) As String()
        Return Store.GetValue(S(key)).ToString().Split(S(-2071420360).ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
    End Function


End Module

''' <summary>
''' Handles the program's own modal forms other than message boxes (InputBox, frmStyle, a modal
''' main form) while a test runs: a WinForms timer hands each showing to the given action once.
''' </summary>
Public NotInheritable Class ModalAnswerer
    Implements IDisposable

    Private WithEvents _timer As New Timer With {.Interval = 50}
    Private ReadOnly _answer As Action(Of Form)
    Private ReadOnly _showing As New List(Of Form)
    Public Answered As Integer

    Public Sub New(ByVal answer As Action(Of Form))
        _answer = answer
        _timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If form.Modal AndAlso Not form.GetType().Name.Contains("MessageBox") AndAlso Not _showing.Contains(form) Then
                _showing.Add(form)
                AddHandler form.VisibleChanged, AddressOf Hidden
                Answered += 1
                _answer(form)
            End If
        Next
    End Sub

    Private Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler DirectCast(sender, Form).VisibleChanged, AddressOf Hidden
        _showing.Remove(DirectCast(sender, Form))
    End Sub

    ''' <summary>Types the text into an InputBox and presses its OK button.</summary>
    Public Shared Sub Type(ByVal form As Form, ByVal text As String)
        Dim box As TextBox = AllControls(form).OfType(Of TextBox)().First()
        box.Text = text
        If form.AcceptButton IsNot Nothing Then form.AcceptButton.PerformClick() Else form.DialogResult = DialogResult.OK
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class

<Collection("Program")>
Public Class SettingsWindowTests

    Private ReadOnly _main As frmMain

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        If Not _main.Visible Then _main.Show()
    End Sub

    <Fact>
    Public Sub PerBarRowsDriveTheirBarAndComeBackFromItsFile()
        Dim bars() As Coolbar = _main.Coolbars
        ' Enable: a bar goes off with its box, and the last bar that is on stays on.
        _main.chkCoolbar1.Checked = False
        Assert.False(bars(0).Enabled)
        Assert.Equal(False, bars(0)._settings.GetValue(S(-2071417632)))
        _main.chkCoolbar2.Checked = False
        _main.chkCoolbar3.Checked = False
        Assert.True(_main.chkCoolbar3.Checked)
        Assert.True(bars(2).Enabled)
        _main.chkCoolbar2.Checked = True
        _main.chkCoolbar1.Checked = True
        Assert.True(bars(0).Enabled)

        ' Position: the bar swaps edges with the bar that held the chosen one.
        _main.cmbPositionCoolbar1.SelectedIndex = Coolbar.DockPosition.Top
        Assert.Equal(Coolbar.DockPosition.Top, bars(0)._dockPosition)
        Assert.Equal(Coolbar.DockPosition.Left, bars(1)._dockPosition)
        Assert.Equal(CInt(Coolbar.DockPosition.Left), _main.cmbPositionCoolbar2.SelectedIndex)
        Assert.Equal(Coolbar.DockPosition.Top, bars(0)._settings.GetValue(S(-2071420382)))
        _main.cmbPositionCoolbar1.SelectedIndex = Coolbar.DockPosition.Left
        Assert.Equal(Coolbar.DockPosition.Top, bars(1)._dockPosition)

        ' Display: with a second display once seen, the bar keeps the chosen entry.
        Store.SetValue(S(-2071414293), 2)
        _main.ResetCoolbars()
        _main.cmbDisplayCoolbar1.SelectedIndex = 2
        Assert.Equal(2, bars(0)._settings.GetValue(S(-2071418312)))

        ' Border: the box sets the bar's border; the heading inverts all four boxes.
        _main.chkBorderCoolbar1.Checked = False
        Assert.Equal(BorderStyle.None, bars(0).GetFlowPanel().BorderStyle)
        Assert.Equal(False, bars(0)._settings.GetValue(S(-2071417573)))
        Run(_main, "ToggleAllBarBorders", _main.lblBorderCoolbar, EventArgs.Empty)
        Assert.Equal({True, False, False, False}, {_main.chkBorderCoolbar1.Checked, _main.chkBorderCoolbar2.Checked, _main.chkBorderCoolbar3.Checked, _main.chkBorderCoolbar4.Checked})
        Assert.Equal(BorderStyle.None, bars(3).GetFlowPanel().BorderStyle)
        Run(_main, "ToggleAllBarBorders", _main.lblBorderCoolbar, EventArgs.Empty)

        ' Colour: the bar's button opens the style dialog for that bar, the heading for all bars.
        Dim styled As New List(Of Object)
        Using answerer As New ModalAnswerer(Sub(form)
                                                Dim style As frmStyle = DirectCast(form, frmStyle)
                                                styled.Add(If(style.bEditAll, "all", CObj(style.Bar)))
                                                form.DialogResult = DialogResult.Cancel
                                            End Sub)
            _main.btnColorCoolbar2.PerformClick()
            Run(_main, "OpenBarEditorForAll", _main.lblColorCoolbar, EventArgs.Empty)
        End Using
        Assert.Equal({bars(1), "all"}, styled.ToArray())

        ' What each bar's file holds comes back into its row when the bars load again.
        bars(0)._settings.SetValue(S(-2071417632), False)
        bars(0)._settings.SetValue(S(-2071420382), Coolbar.DockPosition.Top)
        bars(1)._settings.SetValue(S(-2071420382), Coolbar.DockPosition.Left)
        bars(2)._settings.SetValue(S(-2071417573), False)
        bars(3)._settings.SetValue(S(-2071418312), 1)
        For Each bar As Coolbar In bars
            bar._settings.Save(String.Empty)
        Next
        Assert.True(CBool(Run(_main, "LoadBars")))
        _main.ResetCoolbars()
        Assert.False(_main.chkCoolbar1.Checked)
        Assert.False(bars(0).Enabled)
        Assert.Equal(CInt(Coolbar.DockPosition.Top), _main.cmbPositionCoolbar1.SelectedIndex)
        Assert.Equal(CInt(Coolbar.DockPosition.Left), _main.cmbPositionCoolbar2.SelectedIndex)
        Assert.False(_main.chkBorderCoolbar3.Checked)
        Assert.Equal(1, _main.cmbDisplayCoolbar4.SelectedIndex)

        ' Back to the defaults for the other tests.
        _main.chkCoolbar1.Checked = True
        _main.cmbPositionCoolbar1.SelectedIndex = Coolbar.DockPosition.Left
        _main.chkBorderCoolbar3.Checked = True
        _main.chkBorderCoolbar1.Checked = True
        _main.cmbDisplayCoolbar1.SelectedIndex = 0
        _main.cmbDisplayCoolbar4.SelectedIndex = 0
        Store.SetValue(S(-2071414293), 1)
        _main.ResetCoolbars()
        Assert.Equal(Coolbar.DockPosition.Left, bars(0)._dockPosition)
    End Sub

    <Fact>
    Public Sub PerEdgeBoxesAndNumbersDriveTheBarOnThatEdgeAndComeBack()
        Dim side As Coolbar.DockPosition = Coolbar.DockPosition.Left
        Dim bar As Coolbar = BarAt(_main, side)
        Dim styleKey As String = S(-2071418325) & side.ToString()

        ' Large icons and text change the bar's button style.
        _main.chkLargeIconLeft.Checked = False
        Assert.Equal(CoolbarButton.ButtonStyles.SmallIcon, bar._buttonStyle)
        _main.chkTextLeft.Checked = True
        Assert.Equal(CoolbarButton.ButtonStyles.SmallIconText, bar._buttonStyle)
        Assert.Equal(CoolbarButton.ButtonStyles.SmallIconText, Store.GetValue(styleKey))

        ' Scrollable; stretch, center and reverse exclude each other.
        _main.chkScrollLeft.Checked = True
        Assert.Contains(side.ToString(), Store.GetValue(S(-2071413794)).ToString())
        _main.chkStretchLeft.Checked = True
        _main.chkCenterLeft.Checked = True
        Assert.False(_main.chkStretchLeft.Checked)
        _main.chkReverseAlignLeft.Checked = True
        Assert.False(_main.chkCenterLeft.Checked)
        Assert.Equal({"", "", "Left"}, {Store.GetValue(S(-2071414075)), Store.GetValue(S(-2071414172)), Store.GetValue(S(-2071414215))})

        ' Always visible enables always on top of the same edge; both reach the bar at once.
        Assert.False(_main.chkTopmostLeft.Enabled)
        _main.chkAlwaysVisibleLeft.Checked = True
        Assert.True(_main.chkTopmostLeft.Enabled)
        Assert.True(bar._isAlwaysVisible)
        Assert.False(bar.TopMost)
        _main.chkTopmostLeft.Checked = True
        Assert.True(bar._pinnedOnTop)
        Assert.True(bar.TopMost)

        ' The four numbers: show and hide delay, button width, pointer distance.
        _main.numShowDelayLeft.Value = 300
        _main.numHideDelayLeft.Value = 400
        _main.numButtonWidthLeft.Value = 120
        _main.numPointerDistanceLeft.Value = 20
        Assert.Equal({300, 400, 120, 20}, {bar._showDelayTimer.Interval, bar._hideDelayTimer.Interval, bar.MaxButtonWidth, bar.PointerDistance})
        Assert.Equal({"300", "400", "120", "20"}, {List(-2071413551)(0), List(-2071413517)(0), List(-2071413629)(0), List(-2071413592)(0)})

        ' A set-all link sets the family's four numbers; a value out of range is refused and asked again.
        Using answerer As New ModalAnswerer(Sub(form) ModalAnswerer.Type(form, "250")), boxes As New DialogAnswerer
            Run(_main, "SetAllHideDelays", _main.lblHideDelay, EventArgs.Empty)
        End Using
        Assert.Equal({"250", "250", "250", "250"}, List(-2071413517))
        Dim answers As New Queue(Of String)({"10", ""})
        Using answerer As New ModalAnswerer(Sub(form) ModalAnswerer.Type(form, answers.Dequeue())), boxes As New DialogAnswerer
            Run(_main, "SetAllButtonWidths", _main.lblButtonWidth, EventArgs.Empty)
            Assert.Single(boxes.Texts)
        End Using
        Assert.Equal(120D, _main.numButtonWidthLeft.Value)

        ' ApplySettings puts what the store and the bar hold back into the controls.
        bar._buttonStyle = CoolbarButton.ButtonStyles.LargeIconText
        Store.SetValue(styleKey, CoolbarButton.ButtonStyles.LargeIconText)
        Store.SetValue(S(-2071414215), String.Empty)
        Store.SetValue(S(-2071414075), "Left")
        Store.SetValue(S(-2071413767), String.Empty)
        Store.SetValue(S(-2071413551), String.Join(S(-2071420360), {"500", "0", "0", "0"}))
        Store.SetValue(S(-2071413629), String.Join(S(-2071420360), {"200", "180", "180", "180"}))
        Assert.True(CBool(Run(_main, "ApplySettings")))
        Assert.True(_main.chkLargeIconLeft.Checked)
        Assert.True(_main.chkTextLeft.Checked)
        Assert.True(_main.chkStretchLeft.Checked)
        Assert.False(_main.chkReverseAlignLeft.Checked)
        Assert.False(_main.chkAlwaysVisibleLeft.Checked)
        Assert.False(_main.chkTopmostLeft.Enabled)
        Assert.Equal(500D, _main.numShowDelayLeft.Value)
        Assert.Equal(200D, _main.numButtonWidthLeft.Value)

        ' Back to the defaults for the other tests.
        _main.chkTextLeft.Checked = False
        _main.chkScrollLeft.Checked = False
        _main.chkStretchLeft.Checked = False
        _main.chkTopmostLeft.Checked = False
        For Each box As NumericUpDown In New NumericUpDown() {_main.numShowDelayLeft, _main.numShowDelayTop, _main.numShowDelayRight, _main.numShowDelayBottom, _main.numHideDelayLeft, _main.numHideDelayTop, _main.numHideDelayRight, _main.numHideDelayBottom, _main.numPointerDistanceLeft, _main.numPointerDistanceTop, _main.numPointerDistanceRight, _main.numPointerDistanceBottom}
            box.Value = 0
        Next
        _main.numButtonWidthLeft.Value = 180
        Assert.Equal(CoolbarButton.ButtonStyles.LargeIcon, bar._buttonStyle)
        Assert.Equal({"0", "0", "0", "0"}, List(-2071413517))
    End Sub

    <Fact>
    Public Sub GeneralOptionsAreStoredAppliedAndComeBack()
        Dim boxes As New Dictionary(Of Integer, CheckBox) From {
            {-2071414780, _main.chkStartHidden}, {-2071414766, _main.chkUpdates}, {-2071414677, _main.chkStartWithWindows},
            {-2071414335, _main.chkShowTrayIcon}, {-2071414306, _main.chkShowTooltips}, {-2071414461, _main.chkLaunchShellShortcuts},
            {-2071414437, _main.chkFolderParsingMenu}, {-2071414358, _main.chkAlwaysAccessible}, {-2071413946, _main.chkProtectTopLeft},
            {-2071413925, _main.chkProtectTopRight}, {-2071414377, _main.chkReducePhysicalRam}, {-2071414413, _main.chkLogInfo},
            {-2071413679, _main.chkFadeToolbars}, {-2071413651, _main.FadeDialogCheckBox}}
        Dim link As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), Coolbarz.My.MyProject.Application.Info.ProductName & S(-2071416912))
        Dim before As Dictionary(Of Integer, Boolean) = boxes.ToDictionary(Function(pair) pair.Key, Function(pair) pair.Value.Checked)

        ' Each box stores its own key; the shell-launch box offers to change existing buttons.
        Using answerer As New DialogAnswerer(DialogResult.No)
            For Each pair In boxes
                pair.Value.Checked = Not pair.Value.Checked
                Assert.Equal(pair.Value.Checked, Store.GetValue(S(pair.Key)))
            Next
            Assert.Contains(S(-2071404188) & S(-2071403812), Assert.Single(answerer.Texts))
        End Using
        ' And what each one drives follows at once.
        Assert.True(IO.File.Exists(link))
        Assert.False(_main.TrayIcon.Visible)
        Assert.False(_main.tipInfo.Active)
        Assert.True(AppSettings.IsCompact)
        Assert.True(AppSettings.LogInfoEntries)
        Assert.False(_main.gbFadeIn.Enabled)
        Assert.False(_main.FadeDialogCheckBox.Enabled)
        _main.radLogClear.Checked = True
        Assert.False(AppSettings.RollLogByDate)
        Assert.Equal(True, Store.GetValue(S(-2071414486)))

        _main.IntervalUpDown.Value = 250
        _main.numLogSize.Value = 2048
        _main.numFadeInTimer.Value = 20
        _main.numFadeOutTimer.Value = 30
        Assert.Equal({250, 2048, 20, 30, 20}, {_main.tmrDesktopActive.Interval, AppSettings.MaxLogBytes, _main.FadeInTimer.Interval, _main.FadeOutTimer.Interval, _main.Coolbars(0)._fadeInTimer.Interval})
        Assert.Equal({250, 2048, 20, 30}, {Store.GetValue(S(-2071414278)), Store.GetValue(S(-2071414514)), Store.GetValue(S(-2071413638)), Store.GetValue(S(-2071413706))})

        ' The sliders: fade-in step, fade-out step and the bars' opacity, each with its own label.
        _main.tbFadeInInterval.Value = 30
        Run(_main, "ApplyFadeInAmount", _main.tbFadeInInterval, EventArgs.Empty)
        _main.tbFadeOutInterval.Value = 40
        Run(_main, "ApplyFadeOutAmount", _main.tbFadeOutInterval, EventArgs.Empty)
        _main.chkPreviewCoolbars.Checked = True
        _main.tbMaxOpacity.Value = 80
        Run(_main, "ApplyToolbarOpacity", _main.tbMaxOpacity, EventArgs.Empty)
        Assert.Equal({0.03, 0.04, 0.8}, {Store.GetValue(S(-2071413742)), Store.GetValue(S(-2071413299)), Store.GetValue(S(-2071413280))})
        Assert.Equal({0.03, 0.04}, {Field(_main, "_fadeInAmount"), Field(_main, "_fadeOutAmount")})
        Assert.Equal({"3" & S(-2071403372), "4" & S(-2071403372), S(-2071403364) & "80" & S(-2071403372)}, {_main.lblFadeInInterval.Text, _main.lblFadeOutInterval.Text, _main.gbTransparency.Text})

        ' Showing all bars shows every bar that is on, at the chosen opacity.
        For Each bar As Coolbar In _main.Coolbars
            Assert.Equal(bar.Enabled, bar.Visible)
            Assert.True(bar._isPreviewing)
        Next
        Assert.Equal(0.8 - 0.0001, _main.Coolbars(0).Opacity, 3)
        _main.chkPreviewCoolbars.Checked = False

        ' ApplySettings puts each stored value back into its control.
        For Each pair In before
            Store.SetValue(S(pair.Key), pair.Value)
        Next
        Store.SetValue(S(-2071414512), True)
        Store.SetValue(S(-2071414278), 100)
        Store.SetValue(S(-2071413638), 10)
        Store.SetValue(S(-2071413706), 10)
        Store.SetValue(S(-2071413742), 0.025)
        Store.SetValue(S(-2071413299), 0.025)
        Store.SetValue(S(-2071413280), 1.0)
        Assert.True(CBool(Run(_main, "ApplySettings")))
        For Each pair In boxes
            Assert.True(pair.Key = -2071414413 OrElse before(pair.Key) = pair.Value.Checked, CStr(pair.Key))
        Next
        Assert.False(IO.File.Exists(link))
        Assert.True(_main.TrayIcon.Visible)
        Assert.Equal({100D, 10D, 10D}, {_main.IntervalUpDown.Value, _main.numFadeInTimer.Value, _main.numFadeOutTimer.Value})
        Assert.Equal({25, 25, 100}, {_main.tbFadeInInterval.Value, _main.tbFadeOutInterval.Value, _main.tbMaxOpacity.Value})
        Assert.Equal(0.025, AppSettings.FadeOutAmount)

        ' The log options are LoadSettings' part.
        Store.SetValue(S(-2071414514), 1048576)
        Store.SetValue(S(-2071414486), False)
        Assert.True(CBool(Run(_main, "LoadSettings")))
        Assert.Equal({False, True, False}, {_main.chkLogInfo.Checked, _main.radLogDate.Checked, _main.radLogClear.Checked})
        Assert.Equal(1048576D, _main.numLogSize.Value)
        _main.chkLogInfo.Checked = False
        _main.radLogDate.Checked = True
        Assert.True(AppSettings.RollLogByDate)
        Assert.False(AppSettings.LogInfoEntries)
        _main.chkReducePhysicalRam.Checked = False
        Assert.False(AppSettings.IsCompact)
    End Sub

End Class
