''' <summary>
''' What the bar tests share: the global store and its keys, waiting with the message loop
''' running, finding a bar by its edge, giving a bar its shortcuts, clicking a menu entry the way
''' the pointer does, where the X server has a window.
''' </summary>
Friend Module BarTestSupport

    ''' <summary>
    ''' Xlib calls bound through Declare; the library is loaded at the first call.
    ''' </summary>
    Private Declare Function XSync Lib "libX11" (ByVal display As IntPtr, ByVal discard As Boolean) As Integer
    Private Declare Function XQueryTree Lib "libX11" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XGetGeometry Lib "libX11" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef x As Integer, ByRef y As Integer, ByRef width As Integer, ByRef height As Integer, ByRef border As Integer, ByRef depth As Integer) As Integer

    ''' <summary>
    ''' Reads the display connection held in the non-public static DisplayHandle field of the
    ''' WinForms X11 backend, found by reflection.
    ''' </summary>
    Private Function XDisplay() As IntPtr
        Return CType(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("DisplayHandle", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), IntPtr)
    End Function

    ''' <summary>
    ''' Waits until the X server has sent its notices of the bar's earlier moves and resizes and
    ''' handles them: Mono takes a late notice of an older size for the user dragging the window
    ''' and closes any open menu.
    ''' </summary>
    Friend Sub SettleWindows()
        ' With discard False, XSync waits until the server has handled every request sent so far
        ' and queues its events. DoEvents then lets the program handle them.
        XSync(XDisplay(), False)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The form's outer X window, which is what the user sees and clicks, on the screen.
    ''' </summary>
    Friend Function ScreenBounds(ByVal form As Form) As Rectangle
        ' Settling first makes the geometry reflect the last move or resize.
        SettleWindows()
        Dim root, parent, children As IntPtr, count, x, y, width, height, border, depth As Integer
        ' The parent returned here is the outer window around the form's own window.
        XQueryTree(XDisplay(), form.Handle, root, parent, children, count)
        ' XGetGeometry gives x and y relative to that window's own parent, which the tests compare
        ' with the form's Bounds.
        XGetGeometry(XDisplay(), parent, root, x, y, width, height, border, depth)
        Return New Rectangle(x, y, width, height)
    End Function

    Friend Function Store() As SettingsStore
        ' The program's single settings store, shared by every test and the program itself.
        Return Coolbarz.My.MyProject.Application.SettingsStore
    End Function

    Friend Function S(ByVal id As Integer) As String
        ' Tests pass the same ids as the program, so setting keys and messages match the program's
        ' text.
        Return StringTable.GetString(id)
    End Function

    ''' <summary>
    ''' Runs the message loop until the condition holds or the time is up.
    ''' </summary>
    Friend Function WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 3000) As Boolean
        ' Each round runs pending messages before the check, so timers and handlers of the program
        ' get to run. With the default 3000 ms and 5 ms sleeps, that is at most about 600 rounds.
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(5)
        Loop While watch.ElapsedMilliseconds < milliseconds
        ' A last check after the time runs out still counts a condition that became true during
        ' the final sleep.
        Return condition()
    End Function

    Friend Sub Pump(ByVal milliseconds As Integer)
        ' The condition is never true, so this runs the message loop for the whole time and
        ' returns nothing useful.
        WaitUntil(Function() False, milliseconds)
    End Sub

    Friend Function BarAt(ByVal main As frmMain, ByVal side As Coolbar.DockPosition) As Coolbar
        ' First throws InvalidOperationException if no bar is docked at that side.
        Return main.Coolbars.First(Function(bar) bar._dockPosition = side)
    End Function

    ''' <summary>
    ''' Leaves every bar without shortcuts, as the tests found it.
    ''' </summary>
    Friend Sub EmptyBars(ByVal main As frmMain)
        For Each bar As Coolbar In main.Coolbars
            ' Calling SetShortcuts with no paths empties the bar's list, its file and its buttons.
            SetShortcuts(bar)
            bar.HideBar(True)
        Next
    End Sub

    ''' <summary>
    ''' Gives the bar exactly these shortcuts, saved in its file, and builds its buttons.
    ''' </summary>
    Friend Sub SetShortcuts(ByVal bar As Coolbar, ParamArray paths As String())
        ' The bar's own list is cleared in place; Add then appends, so button order follows the
        ' order of the paths.
        bar._layout.GetShortcuts(True).Clear()
        For Each path As String In paths
            bar._layout.Add(New XmlShortcut(path))
        Next
        ' The list is written to the bar's shortcut file, which SavedTexts reads back.
        bar._layout.Save(String.Empty)
        ' The buttons are built from the list just saved.
        bar.RebuildToolbar()
    End Sub

    Friend Function SavedTexts(ByVal bar As Coolbar) As String()
        ' A separate store over the same file shows what was written, not what the bar holds in
        ' memory.
        Dim reread As New ShortcutStore(bar._layout.GetFilePath())
        reread.Load()
        Return reread.GetShortcuts(False).Select(Function(link) link.Text).ToArray()
    End Function

    Friend Function ButtonTexts(ByVal bar As Coolbar) As String()
        Return bar._flowPanel.Controls.Cast(Of CoolbarButton)().Select(Function(button) button.Link.Text).ToArray()
    End Function

    ''' <summary>
    ''' A click on an entry of a submenu, as the pointer gives it: the menu hears of it first, then
    ''' the entry (PerformClick raises only the entry's own Click).
    ''' </summary>
    Friend Sub ClickEntry(ByVal item As ToolStripItem)
        ' The non-public HandleClick(Integer, EventArgs) of ToolStripItem is found by its exact
        ' parameter types. GetMethod returns Nothing if no such overload exists.
        GetType(ToolStripItem).GetMethod("HandleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(Integer), GetType(EventArgs)}, Nothing).Invoke(item, {1, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as the toolkit does.
    ''' </summary>
    Friend Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        ' The method is chosen by name and by the runtime type of args; for example, KeyEventArgs
        ' picks OnKeyDown(KeyEventArgs). Protected methods inherited from base controls are found
        ' too.
        control.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

End Module

''' <summary>
''' Handles one modal dialog of type T while a test runs: a WinForms timer finds it open among the
''' application's forms and runs the test's steps on it. A failed step is kept and the dialog is
''' cancelled, so the test can report it after ShowDialog returns.
''' </summary>
Public NotInheritable Class DialogDriver(Of T As Form)
    Implements IDisposable

    ''' <summary>
    ''' A WinForms timer ticks on the UI thread, inside the modal loop of ShowDialog. That is how
    ''' the steps run while the clicking test is blocked.
    ''' </summary>
    Private WithEvents _timer As New Timer With {.Interval = 50}
    Private ReadOnly _steps As Action(Of T)
    Private ReadOnly _typeName As String
    ''' <summary>
    ''' Handled is set when a dialog has been found; Failure keeps what a step threw, for Check.
    ''' </summary>
    Public Handled As Boolean
    Public Failure As Exception

    ''' <param name="typeName">When given, only a dialog whose own type has this name.</param>
    Public Sub New(ByVal steps As Action(Of T), Optional ByVal typeName As String = Nothing)
        _steps = steps
        _typeName = typeName
        ' The timer starts here, so the driver must be created before the click that opens the
        ' dialog.
        _timer.Start()
    End Sub

    Private Sub Drive(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        ' ToArray takes a snapshot, because the steps may close forms and change OpenForms during
        ' the loop.
        For Each dialog As T In Application.OpenForms.OfType(Of T)().ToArray()
            ' Only a visible modal dialog counts. A typeName lets T be a base type while matching
            ' one exact derived form.
            If dialog.Visible AndAlso dialog.Modal AndAlso (_typeName Is Nothing OrElse dialog.GetType().Name = _typeName) Then
                ' Stopping before the steps means a step that opens its own modal loop cannot let
                ' a later tick handle the dialog again; the driver handles one dialog.
                _timer.Stop()
                Handled = True
                Try
                    _steps(dialog)
                Catch ex As Exception
                    Failure = ex
                    ' Cancelling only a dialog still open lets ShowDialog return, so the test
                    ' reaches Check.
                    If dialog.Visible Then dialog.DialogResult = DialogResult.Cancel
                End Try
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Throws what a step failed with, or fails when the dialog never opened.
    ''' </summary>
    Public Sub Check()
        ' The exception that failed the step is kept as the inner exception.
        If Failure IsNot Nothing Then Throw New Exception("dialog step failed", Failure)
        ' Handled is still False if no matching modal dialog appeared while the click ran.
        Assert.True(Handled, GetType(T).Name & " never opened")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class

''' <summary>
''' Keeps what a function gives when the first tick after the given time runs, even inside a wait
''' loop of the program's own.
''' </summary>
Public NotInheritable Class Probe
    Implements IDisposable

    Private WithEvents _timer As Timer
    Private ReadOnly _read As Func(Of Boolean)
    ''' <summary>
    ''' Value stays Nothing until the tick. Assert.True and Assert.False reject Nothing, so a probe
    ''' that never ticked fails the test.
    ''' </summary>
    Public Value As Boolean?

    Public Sub New(ByVal milliseconds As Integer, ByVal read As Func(Of Boolean))
        _read = read
        _timer = New Timer With {.Interval = milliseconds}
        _timer.Start()
    End Sub

    Private Sub Sample(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        ' Stopping first makes this a single reading. The function may also act, as the leave
        ' probe below moves the pointer.
        _timer.Stop()
        Value = _read()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class

''' <summary>
''' The bars show and hide as the pointer, polled by the settings window's tmrDesktopActive,
''' reaches and leaves their edge.
''' </summary>
<Collection("Program")>
Public Class BarShowHideTests
    Implements IDisposable

    Private ReadOnly _main As frmMain
    ''' <summary>
    ''' The point where the tests park the pointer between steps.
    ''' </summary>
    Private ReadOnly _away As New Point(640, 900)

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        Cursor.Position = _away
        For Each bar As Coolbar In _main.Coolbars
            ' Every test starts with every bar hidden.
            bar.HideBar(True)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cursor.Position = _away
        ' Restores the store value, the pointer polling and 1 ms show and hide delays, then hides
        ' every bar.
        Store().SetValue(S(-2071413679), True)
        _main.tmrDesktopActive.Enabled = True
        For Each bar As Coolbar In _main.Coolbars
            bar._showDelayTimer.Interval = 1
            bar._hideDelayTimer.Interval = 1
            bar.HideBar(True)
        Next
    End Sub

    <Fact>
    Public Sub PointerAtTheEdgeShowsTheBarAfterItsDelayAndLeavingHidesItAfterItsDelay()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        ' With this store value False the bar shows without fading, as the asserts after the wait
        ' check.
        Store().SetValue(S(-2071413679), False)
        bar._showDelayTimer.Interval = 700
        bar._hideDelayTimer.Interval = 700

        ' The probe samples at 300 ms, inside the 700 ms show delay, so the bar must still be
        ' hidden then.
        Using early As New Probe(300, Function() bar.Visible)
            ' (0, 500) is on the left edge of the screen.
            Cursor.Position = New Point(0, 500)
            Assert.True(WaitUntil(Function() bar.Visible))
            Assert.False(early.Value)
        End Using
        ' Without fading the bar is fully shown at once.
        Assert.False(bar._fadeInTimer.Enabled)
        ' Compared to 3 decimal places, this is the full opacity of a shown bar.
        Assert.Equal(0.9999, bar.Opacity, 3)
        Assert.False(BarAt(_main, Coolbar.DockPosition.Top).Visible)

        ' The same 300 ms sample, now inside the hide delay, must find the bar still shown.
        Using early As New Probe(300, Function() bar.Visible)
            Cursor.Position = _away
            Assert.True(WaitUntil(Function() Not bar.Visible))
            Assert.True(early.Value)
        End Using
    End Sub

    <Fact>
    Public Sub LeavingTheStripBeforeTheDelayEndsShowsNothing()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        bar._showDelayTimer.Interval = 700
        ' At 250 ms, well before the 700 ms delay ends, the probe moves the pointer away from the
        ' top edge.
        Using leave As New Probe(250, Function()
                                          Cursor.Position = _away
                                          Return True
                                      End Function)
            Cursor.Position = New Point(500, 0)
            ' 1500 ms is more than the delay, so a show that was not cancelled would have
            ' happened.
            Pump(1500)
            Assert.True(leave.Value)
        End Using
        Assert.False(bar.Visible)
        Assert.False(bar._showDelayTimer.Enabled)
    End Sub

    <Fact>
    Public Sub WithFadingTheFadeTimersBringTheBarInAndOut()
        ' Polling is off so only ShowBar and HideBar drive the bar here.
        _main.tmrDesktopActive.Enabled = False
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        Store().SetValue(S(-2071413679), True)

        bar.ShowBar()
        Assert.True(bar.Visible)
        Assert.True(bar._fadeInTimer.Enabled)
        ' A fading bar starts below half opacity with its fade-in timer running.
        Assert.True(bar.Opacity < 0.5)
        Assert.True(WaitUntil(Function() Not bar._fadeInTimer.Enabled))
        ' The fade ends just under the configured opacity level.
        Assert.Equal(AppSettings.OpacityLevel - 0.0001, bar.Opacity, 3)

        bar.HideBar(False)
        Assert.True(bar._fadeOutTimer.Enabled)
        ' A fading-out bar stays visible until its fade ends, then hides at zero opacity.
        Assert.True(bar.Visible)
        Assert.True(WaitUntil(Function() Not bar.Visible))
        Assert.False(bar._fadeOutTimer.Enabled)
        Assert.Equal(0, bar.Opacity, 3)
    End Sub

    <Fact>
    Public Sub AnAlwaysVisibleEdgeStaysShown()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Right)
        Try
            ' The menu entry sets the right bar always visible; the Pump shows it stays shown
            ' without the pointer.
            bar._alwaysVisibleMenuItem.PerformClick()
            Assert.True(bar._isAlwaysVisible)
            Assert.True(WaitUntil(Function() bar.Visible))
            Pump(600)
            Assert.True(bar.Visible)
            ' Another bar still shows at its own edge meanwhile.
            Cursor.Position = New Point(0, 500)
            Assert.True(WaitUntil(Function() BarAt(_main, Coolbar.DockPosition.Left).Visible))
        Finally
            ' The Finally clicks the entry again to turn the setting off, after which the bar
            ' hides like any other.
            bar._alwaysVisibleMenuItem.PerformClick()
        End Try
        Assert.False(bar._isAlwaysVisible)
        Cursor.Position = _away
        Assert.True(WaitUntil(Function() Not bar.Visible))
    End Sub

    <Fact>
    Public Sub ProtectedTopCornersNeitherShowNorKeepABar()
        Dim top As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        Dim left As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        Dim right As Coolbar = BarAt(_main, Coolbar.DockPosition.Right)
        ' The top-right corner pixel of the right bar's area; for example, an area starting at 0
        ' with width 1280 gives x = 1279.
        Dim corner As New Point(right._areaLeft + right._areaWidth - 1, 0)
        Try
            _main.chkProtectTopLeft.Checked = True
            _main.chkProtectTopRight.Checked = True
            Cursor.Position = New Point(0, 0)
            Pump(600)
            ' With both corners protected, neither the top bar nor the side bar of that corner
            ' shows.
            Assert.False(top.Visible OrElse left.Visible)
            Cursor.Position = corner
            Pump(600)
            Assert.False(top.Visible OrElse right.Visible)

            ' A bar already shown hides at once when the pointer reaches a protected corner.
            Cursor.Position = New Point(500, 0)
            Assert.True(WaitUntil(Function() top.Visible))
            ' (1, 1) lies in the protected top-left corner, so the shown top bar hides.
            Cursor.Position = New Point(1, 1)
            Assert.True(WaitUntil(Function() Not top.Visible))

            _main.chkProtectTopLeft.Checked = False
            ' The pointer leaves for 300 ms first, so the polling sees a new arrival at the
            ' corner. Either bar at that corner may then show.
            Cursor.Position = _away
            Pump(300)
            Cursor.Position = New Point(0, 0)
            Assert.True(WaitUntil(Function() top.Visible OrElse left.Visible))
        Finally
            _main.chkProtectTopLeft.Checked = False
            _main.chkProtectTopRight.Checked = False
        End Try
    End Sub

    <Fact>
    Public Sub OnlyOneBarShowsAtATimeAndReachingTheBarTurnsAFadeOutBack()
        _main.tmrDesktopActive.Enabled = False
        Dim left As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        Dim top As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        Store().SetValue(S(-2071413679), True)
        left.ShowBar()
        ' The foreground window (none here, as NativeMethods.GetForegroundWindow answers) lets a
        ' bar show, but another shown bar does not.
        Assert.False(top.IsShowAllowed())
        left.HideBar(False)
        ' Once the left bar is fading out, the top bar may show again.
        Assert.True(left._fadeOutTimer.Enabled)
        Assert.True(top.IsShowAllowed())

        ' The pointer entering the bar's panel stops the fade-out and fades the bar back in.
        Raise(left._flowPanel, "OnMouseEnter", EventArgs.Empty)
        Assert.False(left._fadeOutTimer.Enabled)
        Assert.True(left._fadeInTimer.Enabled)
        Assert.True(WaitUntil(Function() Not left._fadeInTimer.Enabled))
        Assert.True(left.Visible)
    End Sub

End Class

''' <summary>
''' Each bar lies along its edge of its screen and follows the options of its side.
''' </summary>
<Collection("Program")>
Public Class BarLayoutTests
    Implements IDisposable

    Private ReadOnly _main As frmMain
    Private ReadOnly _folder As New TempFolder
    Private ReadOnly _files As String()
    ''' <summary>
    ''' The primary screen's working area, against which every bar's edges are checked.
    ''' </summary>
    Private ReadOnly _area As Rectangle = Screen.PrimaryScreen.WorkingArea

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        _files = {"first.txt", "second.txt", "third.txt"}.Select(Function(name) _folder.File(name)).ToArray()
        For Each file As String In _files
            IO.File.WriteAllText(file, "x")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the four side lists that the stretch, center, reverse and scroll test sets.
        For Each id As Integer In {-2071414075, -2071414172, -2071414215, -2071413794}
            Store().SetValue(S(id), String.Empty)
        Next
        For Each bar As Coolbar In _main.Coolbars
            ' Puts every side back to large icons, 180 as the widest button and no pointer
            ' distance, then empties the bar and lays it out again.
            Store().SetValue(S(-2071418325) & bar._dockPosition.ToString(), CoolbarButton.ButtonStyles.LargeIcon)
            bar.MaxButtonWidth = 180
            bar.PointerDistance = 0
            SetShortcuts(bar)
            bar.RefreshCoolbar(True)
        Next
        _folder.Dispose()
    End Sub

    <Fact>
    Public Sub EachBarLiesAlongItsEdge()
        For Each bar As Coolbar In _main.Coolbars
            SetShortcuts(bar, _files)
        Next
        Dim top As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        Dim bottom As Coolbar = BarAt(_main, Coolbar.DockPosition.Bottom)
        Dim left As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        Dim right As Coolbar = BarAt(_main, Coolbar.DockPosition.Right)

        Assert.Equal(_area.Location, top.Location)
        Assert.True(top.Width > top.Height)
        Assert.Equal(_area.Bottom, bottom.Bottom)
        Assert.Equal(_area.Left, bottom.Left)
        Assert.True(bottom.Width > bottom.Height)
        Assert.Equal(_area.Location, left.Location)
        Assert.True(left.Height > left.Width)
        Assert.Equal(_area.Right, right.Right)
        Assert.Equal(_area.Top, right.Top)
        ' For the right and bottom bars, whose positions come from the far edge, the form's Bounds
        ' must match the outer window on the screen.
        Assert.Equal({right.Bounds, bottom.Bounds}, {ScreenBounds(right), ScreenBounds(bottom)})
        Assert.True(right.Height > right.Width)
        Assert.Equal(FlowDirection.LeftToRight, top._flowPanel.FlowDirection)
        Assert.Equal(FlowDirection.TopDown, right._flowPanel.FlowDirection)
    End Sub

    <Fact>
    Public Sub StretchCenterReverseAndScrollFollowTheSideLists()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        SetShortcuts(bar, _files)
        ' The natural length, measured before any side list is set, for the centered case.
        Dim length As Integer = bar.Width

        Store().SetValue(S(-2071414075), "LeftTop")
        bar.RefreshCoolbar(True)
        Assert.Equal(_area.Width, bar.Width)
        Assert.Equal(_area.Left, bar.Left)

        Store().SetValue(S(-2071414075), String.Empty)
        Store().SetValue(S(-2071414172), "Top")
        bar.RefreshCoolbar(True)
        Assert.Equal(length, bar.Width)
        ' Centering: for example, an area 1280 wide from 0 and a bar 400 wide give a left of 0 +
        ' 880 \ 2 = 440.
        Assert.Equal(_area.Left + (_area.Width - bar.Width) \ 2, bar.Left)

        Store().SetValue(S(-2071414172), String.Empty)
        Store().SetValue(S(-2071414215), "Top")
        bar.RefreshCoolbar(True)
        Assert.Equal(_area.Right, bar.Right)
        Assert.Equal(FlowDirection.RightToLeft, bar._flowPanel.FlowDirection)

        ' A scrollable bar longer than its edge is cut to the edge and scrolls.
        Store().SetValue(S(-2071414215), String.Empty)
        Store().SetValue(S(-2071413794), "Top")
        ' 45 shortcuts: the first three are the real files; the other 42 are the names "missing3"
        ' to "missing44" built from each index.
        SetShortcuts(bar, Enumerable.Repeat(_files, 15).SelectMany(Function(files) files).Select(Function(file, index) If(index < 3, file, _folder.File("missing" & index))).ToArray())
        ' SetShortcuts rebuilds the bar, so no refresh is needed before this check.
        Assert.Equal(_area.Width, bar.Width)
        Assert.True(bar._flowPanel.AutoScroll)
        Store().SetValue(S(-2071413794), String.Empty)
        bar.RefreshCoolbar(True)
        Assert.False(bar._flowPanel.AutoScroll)
        Assert.True(bar.Width > _area.Width)
    End Sub

    <Fact>
    Public Sub AnEmptyStretchedBarKeepsRoomForARightClickAndNoMore()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        SetShortcuts(bar)
        Store().SetValue(S(-2071414075), "Top")
        bar.RefreshCoolbar(True)
        ' The empty panel keeps a non-zero size, so there is still something to right-click.
        Assert.True(bar._flowPanel.ClientSize.Width > 0 AndAlso bar._flowPanel.ClientSize.Height > 0)
        Assert.Equal(New Rectangle(_area.Left, _area.Top, _area.Width, bar.Height), ScreenBounds(bar))
    End Sub

    <Fact>
    Public Sub IconSizeTextAndButtonWidthFollowTheSide()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        Dim side As String = S(-2071418325) & bar._dockPosition.ToString()
        SetShortcuts(bar, _files)
        Dim button As CoolbarButton = bar._flowPanel.Controls.Cast(Of CoolbarButton)().First()
        ' With the default large icons, a button is 40 high and has no text.
        Assert.Equal(40, button.Height)
        Assert.Equal(String.Empty, button.Text)

        Store().SetValue(side, CoolbarButton.ButtonStyles.SmallIcon)
        bar.RefreshCoolbar(True)
        Assert.Equal(24, button.Height)
        Assert.Equal(String.Empty, button.Text)

        Store().SetValue(side, CoolbarButton.ButtonStyles.SmallIconText)
        bar.RefreshCoolbar(True)
        ' Text is the file's name without its extension.
        Assert.Equal("first", button.Text)
        ' A vertical bar with text gives its buttons one width, the widest one's.
        Assert.Single(bar._flowPanel.Controls.Cast(Of Control)().Select(Function(c) c.Width).Distinct())
        ' The width of a button with text, before any limit, kept for the comparison below.
        Dim wide As Integer = button.Width

        bar.MaxButtonWidth = 60
        bar.RefreshCoolbar(True)
        ' A limit of 60 makes every button narrower than before.
        Assert.True(button.Width <= 60)
        Assert.True(button.Width < wide)
    End Sub

    <Fact>
    Public Sub ThePointerDistanceWidensTheStripThatShowsTheBar()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        SetShortcuts(bar, _files)
        bar.HideBar(True)
        Try
            ' At distance 0, y = 10 lies outside the strip along the top edge; a distance of 20
            ' takes it in.
            Cursor.Position = New Point(500, 10)
            Pump(500)
            Assert.False(bar.Visible)
            bar.PointerDistance = 20
            Assert.True(WaitUntil(Function() bar.Visible))
        Finally
            Cursor.Position = New Point(640, 900)
            WaitUntil(Function() Not bar.Visible)
        End Try
    End Sub

End Class

''' <summary>
''' The buttons come from the shortcut file, launch once per click and come from files
''' dropped on the bar.
''' </summary>
<Collection("Program")>
Public Class BarButtonTests
    Implements IDisposable

    Private ReadOnly _main As frmMain
    Private ReadOnly _folder As New TempFolder

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EmptyBars(_main)
        _folder.Dispose()
    End Sub

    <Fact>
    Public Sub ButtonsComeFromTheShortcutFileWithTheirTooltips()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        ' The file is written through a separate store, and the bar then reloads it. This tests
        ' reading, not the bar's own saving.
        Dim file As New ShortcutStore(bar._layout.GetFilePath())
        file.Load()
        file.GetShortcuts(True).Clear()
        file.Add(New XmlShortcut With {.Text = "Editor", .Target = _folder.Path})
        file.Add(New XmlShortcut With {.Text = "Gap"})
        file.Save(String.Empty)

        bar._layout.Load()
        bar.RebuildToolbar()
        Assert.Equal({"Editor", "Gap"}, ButtonTexts(bar))
        Dim buttons As CoolbarButton() = bar._flowPanel.Controls.Cast(Of CoolbarButton)().ToArray()
        Assert.Equal("Editor", bar._infoToolTip.GetToolTip(buttons(0)))
        Assert.Equal("Gap", bar._infoToolTip.GetToolTip(buttons(1)))
        Assert.False(buttons(0).GetNoImage())
        ' The shortcut with a name and no target is shown as a gap, without an image.
        Assert.True(buttons(1).GetNoImage())
    End Sub

    <Fact>
    Public Sub AClickLaunchesItsShortcutOnce()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Left)
        Dim script As String = _folder.File("launch.sh")
        Dim log As String = _folder.File("launched.log")
        ' The script appends one line per launch, so the number of lines in the log counts
        ' launches.
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo launched >> '" & log & "'" & vbLf)
        Process.Start("chmod", "+x '" & script & "'").WaitForExit()
        SetShortcuts(bar, script)
        ' Showing with this store value False makes the bar appear at once; the value is then set
        ' back.
        Store().SetValue(S(-2071413679), False)
        bar.ShowBar()
        Store().SetValue(S(-2071413679), True)
        Dim button As CoolbarButton = bar._flowPanel.Controls.Cast(Of CoolbarButton)().Single()

        button.PerformClick()
        ' The first click starts the double-click timer instead of launching straight away.
        Assert.True(_main.tmrDoubleClick.Enabled)
        button.PerformClick()
        Assert.True(WaitUntil(Function() IO.File.Exists(log)))
        Assert.True(WaitUntil(Function() Not _main.tmrDoubleClick.Enabled))
        ' After the timer ends and a further 300 ms, the two quick clicks must have launched the
        ' script once.
        Pump(300)
        Assert.Single(IO.File.ReadAllLines(log))

        button.PerformClick()
        Assert.True(WaitUntil(Function() IO.File.ReadAllLines(log).Length = 2))
    End Sub

    <Fact>
    Public Sub DroppedFilesBecomeButtonsAndAreSaved()
        Dim bar As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        SetShortcuts(bar)
        IO.File.WriteAllText(_folder.File("notes.txt"), "x")
        Dim files As New DataObject(DataFormats.FileDrop, New String() {_folder.File("notes.txt"), _folder.Path})

        Dim enter As New DragEventArgs(files, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(bar._flowPanel, "OnDragEnter", enter)
        ' A file list is accepted as a copy, while plain text is refused.
        Assert.Equal(DragDropEffects.Copy, enter.Effect)
        Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "words"), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
        Raise(bar._flowPanel, "OnDragEnter", text)
        Assert.Equal(DragDropEffects.None, text.Effect)

        Raise(bar._flowPanel, "OnDragDrop", New DragEventArgs(files, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        ' The dropped paths become buttons in the order of the drop list, and the file is saved.
        Assert.Equal({_folder.File("notes.txt"), _folder.Path}, bar._flowPanel.Controls.Cast(Of CoolbarButton)().Select(Function(button) button.Link.Target))
        Assert.Equal(ButtonTexts(bar), SavedTexts(bar))

        ' The same files again add nothing.
        Raise(bar._flowPanel, "OnDragDrop", New DragEventArgs(files, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        ' Paths that already have buttons are not added again.
        Assert.Equal(2, bar._flowPanel.Controls.Count)
    End Sub

End Class
