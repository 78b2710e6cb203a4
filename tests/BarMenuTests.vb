''' <summary>
''' Every item of the bar's menu, clicked as the user clicks it.
''' </summary>
<Collection("Program")>
Public Class BarMenuTests
    Implements IDisposable

    Private ReadOnly _main As frmMain
    Private ReadOnly _folder As New TempFolder
    Private ReadOnly _bar As Coolbar

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        _bar = BarAt(_main, Coolbar.DockPosition.Left)
        Directory.CreateDirectory(_folder.File("inner"))
        IO.File.WriteAllText(_folder.File("notes.txt"), "x")
        IO.File.WriteAllText(_folder.File("readme.txt"), "x")
        SetShortcuts(_bar, _folder.File("notes.txt"), _folder.Path)
    End Sub

    ''' <summary>
    ''' Resets the store value that these tests turn on for the folder listing, then empties and
    ''' hides every bar before the folder its buttons point into is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Store().SetValue(S(-2071414437), False)
        EmptyBars(_main)
        _folder.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the buttons in display order, so index 0 is the notes.txt button and index 1 the
    ''' folder button set up by the constructor. The CType throws if the control at that index is
    ''' not a CoolbarButton.
    ''' </summary>
    Private Function Button(ByVal index As Integer) As CoolbarButton
        Return CType(_bar._flowPanel.Controls(index), CoolbarButton)
    End Function

    ''' <summary>
    ''' Opens the bar's menu over the given button, as a right click on it does.
    ''' </summary>
    Private Sub OpenMenu(ByVal index As Integer)
        ' Settling first keeps a late X notice of an earlier move from closing the menu as soon as
        ' it opens.
        SettleWindows()
        ' The menu entries act on the bar's active control, so this picks the button a right click
        ' would have picked.
        _bar.ActiveControl = Button(index)
        ' Show raises the menu's Opening handlers, which set the Enabled, Available and Checked
        ' states the tests then read.
        _bar._contextMenu.Show(_bar, New Point(1, 1))
        ' Lets the messages queued by showing the menu run before the asserts read any state.
        Application.DoEvents()
    End Sub

    Private Sub CloseMenu()
        ' Closing is what the tests expect to clear _isMenuOpen again; DoEvents lets the close
        ' finish first.
        _bar._contextMenu.Close()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub OpeningTheMenuSetsItsItemsAndClosingClearsTheFlag()
        ' The folder listing appears only with this store value on, as the last part of this test
        ' shows.
        Store().SetValue(S(-2071414437), True)
        OpenMenu(1)
        Try
            Assert.True(_bar._isMenuOpen)
            Assert.True(_bar._editItemMenuItem.Enabled AndAlso _bar._removeItemMenuItem.Enabled)
            Assert.True(_bar._browseMenuItem.Available)
            Assert.True(_bar._clearItemsMenuItem.Enabled AndAlso _bar._arrangeItemsMenuItem.Enabled)
            Assert.True(_bar._dockLeftMenuItem.Checked)
            Assert.False(_bar._dockTopMenuItem.Checked OrElse _bar._dockRightMenuItem.Checked OrElse _bar._dockBottomMenuItem.Checked)
            ' The folder button lists its folders, then its files.
            Assert.True(_bar._browsePathMenuItem.Available)
            ' The Cast throws if any entry of the listing is not a RecentFileMenuItem.
            Dim listed As String() = _bar._browsePathMenuItem.DropDownItems.Cast(Of RecentFileMenuItem)().Select(Function(entry) entry.GetFullPath()).ToArray()
            ' The only subfolder, inner, comes first.
            Assert.Equal(_folder.File("inner"), listed(0))
            ' The two files are sorted before comparing, so only the fact that they follow the
            ' folder is checked, not their own order.
            Assert.Equal({_folder.File("notes.txt"), _folder.File("readme.txt")}, listed.Skip(1).OrderBy(Function(path) path))
        Finally
            ' Closing in Finally keeps a failed assert from leaving the menu open for the next
            ' test on the shared window.
            CloseMenu()
        End Try
        Assert.False(_bar._isMenuOpen)

        ' A file button has no folder listing; with the option off no button has one.
        OpenMenu(0)
        Assert.False(_bar._browsePathMenuItem.Available)
        CloseMenu()
        Store().SetValue(S(-2071414437), False)
        OpenMenu(1)
        Assert.False(_bar._browsePathMenuItem.Available)
        CloseMenu()
    End Sub

    <Fact>
    Public Sub AnEntryOfTheFolderListingBecomesAButton()
        Store().SetValue(S(-2071414437), True)
        OpenMenu(1)
        ' Single throws unless exactly one entry has the path of inner.
        Dim entry As ToolStripItem = _bar._browsePathMenuItem.DropDownItems.Cast(Of RecentFileMenuItem)().Single(Function(item) item.GetFullPath() = _folder.File("inner"))
        Assert.Equal("inner", entry.Text)
        ' ClickEntry is used because PerformClick would skip the menu's own handling of the click.
        ClickEntry(entry)
        CloseMenu()
        ' The new button goes after the two existing ones. The folder button shows the folder's
        ' own file name.
        Assert.Equal({"notes", IO.Path.GetFileName(_folder.Path), "inner"}, ButtonTexts(_bar))
        ' Three saved shortcuts show that the click also wrote the file.
        Assert.Equal(3, SavedTexts(_bar).Length)
    End Sub

    <Fact>
    Public Sub AddItemChecksTheFormAndSavesTheFile()
        Dim target As String = _folder.File("readme.txt")
        ' The driver's steps run on the form once the click below opens it modally. Its first OK
        ' uses a missing file, its second the real one.
        Using driver As New DialogDriver(Of frmShortcut)(Sub(form)
                                                              Assert.Equal(String.Empty, form.txtName.Text)
                                                              form.radTarget.Checked = True
                                                              form.txtTarget.Text = _folder.File("missing.txt")
                                                              form.btnOk.PerformClick()
                                                              ' A missing target keeps the form open with a balloon on its box.
                                                              Assert.True(form.Visible)
                                                              Assert.True(form.tipInput.Active)
                                                              Assert.EndsWith("'target'.", form.tipInput.GetToolTip(form.txtTarget))
                                                              form.txtTarget.Text = target
                                                              form.btnOk.PerformClick()
                                                          End Sub)
            ' PerformClick returns only when the form closes. Check then rethrows any step that
            ' failed inside it.
            _bar._addItemMenuItem.PerformClick()
            driver.Check()
        End Using
        ' The blank name is made from the file's name.
        Assert.Equal("Readme", ButtonTexts(_bar).Last())
        Assert.Equal("Readme", SavedTexts(_bar).Last())
        ' Button(2) is the new button, placed after the two from the constructor.
        Assert.Equal(target, Button(2).Link.Target)
        Assert.Equal("Readme", _bar._infoToolTip.GetToolTip(Button(2)))
    End Sub

    <Fact>
    Public Sub AddItemWithNoPathMakesAGap()
        ' A form always has an icon, so the form's question for an entry without any path never
        ' comes up and the entry is taken as it is.
        Using reader As New DialogAnswerer(DialogResult.No),
              driver As New DialogDriver(Of frmShortcut)(Sub(form)
                                                              form.txtName.Text = "Gap"
                                                              form.btnOk.PerformClick()
                                                          End Sub)
            _bar._addItemMenuItem.PerformClick()
            driver.Check()
            Assert.Empty(reader.Texts)
        End Using
        ' A shortcut with only a name becomes a button without an image, a gap.
        Assert.True(Button(2).GetNoImage())
        Assert.Equal("Gap", SavedTexts(_bar)(2))

        ' Given a folder and a blank name, the gap takes the folder's own name and is a gap no more.
        OpenMenu(2)
        CloseMenu()
        Using driver As New DialogDriver(Of frmShortcut)(Sub(form)
                                                              form.txtName.Text = String.Empty
                                                              form.radTarget.Checked = True
                                                              form.txtTarget.Text = _folder.File("inner")
                                                              form.btnOk.PerformClick()
                                                          End Sub)
            _bar._editItemMenuItem.PerformClick()
            driver.Check()
        End Using
        ' Same rule as "Readme" from readme.txt: the blank name is taken from the target's name
        ' with a capital first letter.
        Assert.Equal("Inner", SavedTexts(_bar)(2))
        OpenMenu(2)
        ' With a target set, the button now offers the open-location entry.
        Assert.True(_bar._browseMenuItem.Available)
        CloseMenu()
    End Sub

    <Fact>
    Public Sub EditItemSavesTheFile()
        OpenMenu(0)
        CloseMenu()
        Using driver As New DialogDriver(Of frmShortcut)(Sub(form)
                                                              Assert.Equal("notes", form.txtName.Text)
                                                              Assert.Equal(_folder.File("notes.txt"), form.txtTarget.Text)
                                                              form.txtName.Text = "Memo"
                                                              ' The spaces are kept as typed: the arguments are
                                                              ' not trimmed.
                                                              form.txtArguments.Text = " -v "
                                                              form.btnOk.PerformClick()
                                                          End Sub)
            _bar._editItemMenuItem.PerformClick()
            driver.Check()
        End Using
        Assert.Equal("Memo", Button(0).Link.Text)
        Assert.Equal(" -v ", Button(0).Link.Arguments)
        Assert.Equal("Memo", _bar._infoToolTip.GetToolTip(Button(0)))
        ' The edit is written to the file, not only to the button.
        Assert.Equal("Memo", SavedTexts(_bar)(0))

        ' Cancel changes nothing.
        Using driver As New DialogDriver(Of frmShortcut)(Sub(form)
                                                              form.txtName.Text = "Other"
                                                              form.btnCancel.PerformClick()
                                                          End Sub)
            _bar._editItemMenuItem.PerformClick()
            driver.Check()
        End Using
        Assert.Equal("Memo", Button(0).Link.Text)
    End Sub

    <Fact>
    Public Sub RemoveItemAndTheDeleteKeyAskFirst()
        ' Remove acts on the active control, here the notes.txt button.
        _bar.ActiveControl = Button(0)
        Using answerer As New DialogAnswerer(DialogResult.No)
            _bar._removeItemMenuItem.PerformClick()
            ' One question is asked, and No leaves both buttons in place.
            Assert.Single(answerer.Texts)
        End Using
        Assert.Equal(2, _bar._flowPanel.Controls.Count)

        Using answerer As New DialogAnswerer(DialogResult.Yes)
            _bar._removeItemMenuItem.PerformClick()
            Assert.Single(answerer.Texts)
        End Using
        Assert.Equal(1, _bar._flowPanel.Controls.Count)
        Assert.Single(SavedTexts(_bar))

        _bar.ActiveControl = Button(0)
        Using answerer As New DialogAnswerer(DialogResult.Yes)
            ' Raise calls the button's protected OnKeyDown, which goes through the same question
            ' as the menu entry.
            Raise(Button(0), "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Single(answerer.Texts)
        End Using
        Assert.Equal(0, _bar._flowPanel.Controls.Count)
        Assert.Empty(SavedTexts(_bar))
    End Sub

    <Fact>
    Public Sub ClearItemsAsksFirst()
        Using answerer As New DialogAnswerer(DialogResult.No)
            _bar._clearItemsMenuItem.PerformClick()
            Assert.Single(answerer.Texts)
        End Using
        Assert.Equal(2, _bar._flowPanel.Controls.Count)
        Using answerer As New DialogAnswerer(DialogResult.Yes)
            ' No assert on the question here; the Yes answer alone must clear every button and the
            ' file.
            _bar._clearItemsMenuItem.PerformClick()
        End Using
        Assert.Equal(0, _bar._flowPanel.Controls.Count)
        Assert.Empty(SavedTexts(_bar))
    End Sub

    <Fact>
    Public Sub OpeningTheTargetLocationReportsWhatCannotBeOpened()
        ' The shell program that opens a location is a hidden name, so opening degrades to the
        ' handler's own message; a target that is gone gets the handler's own error.
        _bar.ActiveControl = Button(1)
        Using reader As New DialogAnswerer
            _bar._browseMenuItem.PerformClick()
            ' While the folder exists, the message starts with this text and lacks the second one.
            Assert.StartsWith(S(-2071417559), reader.Texts.Single())
            Assert.DoesNotContain(S(-2071417019), reader.Texts.Single())
        End Using
        ' Pointing the button at a path that does not exist makes the handler's whole message the
        ' two texts joined.
        Button(1).Link.Target = _folder.File("gone")
        Using reader As New DialogAnswerer
            _bar._browseMenuItem.PerformClick()
            Assert.Equal(S(-2071417559) & S(-2071417019), reader.Texts.Single())
        End Using
    End Sub

    <Fact>
    Public Sub PositionOpensTheArrangeDialogForThisBar()
        Using driver As New DialogDriver(Of frmArrange)(Sub(form)
                                                             ' The dialog's title names this bar's side, and it
                                                             ' lists the bar's two buttons.
                                                             Assert.Contains(_bar._dockPosition.ToString(), form.Text)
                                                             Assert.Equal(2, form.ButtonList.Items.Count)
                                                             ' The bar marks itself as arranging while the dialog
                                                             ' is open; cancelling clears the flag, as the last
                                                             ' assert checks.
                                                             Assert.True(_bar._isArranging)
                                                             form.CancelButton.PerformClick()
                                                         End Sub)
            _bar._arrangeItemsMenuItem.PerformClick()
            driver.Check()
        End Using
        Assert.False(_bar._isArranging)
    End Sub

    <Fact>
    Public Sub RefreshLaysTheBarOutAgain()
        ' Moving the left bar away and refreshing must put it back at the top-left corner of the
        ' working area.
        _bar.Location = New Point(300, 300)
        _bar._refreshMenuItem.PerformClick()
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Location, _bar.Location)
    End Sub

    <Fact>
    Public Sub ToolbarSettingsBringsUpTheSettingsWindow()
        ' Hiding the window first shows that the entry brings it back, in the Normal state.
        _main.Hide()
        Try
            _bar._settingsMenuItem.PerformClick()
            Assert.True(_main.Visible)
            Assert.Equal(FormWindowState.Normal, _main.WindowState)
        Finally
            _main.Show()
            ' Waiting for the fade-in to end leaves the shared window settled for later tests.
            WaitUntil(Function() Not _main.FadeInTimer.Enabled)
        End Try
    End Sub

    <Fact>
    Public Sub EachCoolbarSettingTogglesItsSettingsControlAndTheBarFollows()
        ' Most setting names are a store key plus the bar's side; the border setting uses the
        ' bar's name instead.
        Dim side As String = _bar._dockPosition.ToString()
        Dim toggles As New List(Of Tuple(Of ToolStripMenuItem, String)) From {
            Tuple.Create(_bar._largeIconsMenuItem, S(-2071420496) & side),
            Tuple.Create(_bar._showTextMenuItem, S(-2071420558) & side),
            Tuple.Create(_bar._scrollableMenuItem, S(-2071423487) & side),
            Tuple.Create(_bar._stretchMenuItem, S(-2071420853) & side),
            Tuple.Create(_bar._centerMenuItem, S(-2071420925) & side),
            Tuple.Create(_bar._reverseAlignMenuItem, S(-2071420867) & side),
            Tuple.Create(_bar._showBorderMenuItem, S(-2071418037) & _bar.Name),
            Tuple.Create(_bar._alwaysVisibleMenuItem, S(-2071421054) & side),
            Tuple.Create(_bar._topmostMenuItem, S(-2071420261) & side)}
        ' Each toggle has a checkbox on the settings window, found by name through all nested
        ' controls. Single throws if a name matches none or several.
        Dim boxes As CheckBox() = toggles.Select(Function(toggle) CType(_main.Controls.Find(toggle.Item2, True).Single(), CheckBox)).ToArray()
        ' The starting states are kept so the Finally block can put every box back.
        Dim original As Boolean() = boxes.Select(Function(box) box.Checked).ToArray()
        Try
            For i As Integer = 0 To toggles.Count - 1
                Dim item As ToolStripMenuItem = toggles(i).Item1
                ' Menu items get their Checked state when the menu opens, so the state before the
                ' click is read from an opened menu.
                OpenMenu(0)
                Dim before As Boolean = item.Checked
                CloseMenu()
                item.PerformClick()
                ' The click must flip the matching checkbox from its starting state.
                Assert.True(boxes(i).Checked <> original(i), item.Name)
                ' A reversed bar lies against the far end of its edge.
                If item Is _bar._reverseAlignMenuItem Then Assert.Equal(Screen.PrimaryScreen.WorkingArea.Bottom, _bar.Bottom)
                OpenMenu(0)
                ' Reopening the menu shows the entry's tick flipped as well.
                Assert.True(item.Checked <> before, item.Name)
                CloseMenu()
            Next
            ' Stretch, center and reverse exclude each other: the last one ticked stays.
            Assert.False(boxes(3).Checked OrElse boxes(4).Checked)
            ' The border entry was toggled once, which takes the border off.
            Assert.Equal(BorderStyle.None, _bar._flowPanel.BorderStyle)
            Assert.True(_bar._isAlwaysVisible AndAlso _bar._pinnedOnTop)
        Finally
            ' Only boxes still different from their start are clicked again, last toggle first.
            For i As Integer = toggles.Count - 1 To 0 Step -1
                If boxes(i).Checked <> original(i) Then toggles(i).Item1.PerformClick()
            Next
        End Try
        Assert.Equal(original, boxes.Select(Function(box) box.Checked))
        ' With the border setting back, the panel is FixedSingle again.
        Assert.Equal(BorderStyle.FixedSingle, _bar._flowPanel.BorderStyle)
        Assert.False(_bar._isAlwaysVisible)
    End Sub

    <Fact>
    Public Sub ChangeColorsOpensTheStyleDialogForThisBar()
        Using driver As New DialogDriver(Of frmStyle)(Sub(form)
                                                           ' The dialog edits this bar alone, not every bar.
                                                           Assert.Same(_bar, form.Bar)
                                                           Assert.False(form.bEditAll)
                                                           form.CancelButton.PerformClick()
                                                       End Sub)
            _bar._changeColorsMenuItem.PerformClick()
            driver.Check()
        End Using
    End Sub

    <Fact>
    Public Sub DockPositionSwapsTheBarWithTheOneThereAndSavesBoth()
        ' The top bar is fetched before the move, because afterwards BarAt(Top) would find this
        ' bar.
        Dim top As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        Dim dockKey As String = S(-2071420382)
        Try
            ' Docking to an occupied edge swaps: the top bar moves to this bar's old left edge.
            _bar._dockTopMenuItem.PerformClick()
            Assert.Equal(Coolbar.DockPosition.Top, _bar._dockPosition)
            Assert.Equal(Coolbar.DockPosition.Left, top._dockPosition)
            ' The two bars' own settings both record the new sides.
            Assert.Equal(Coolbar.DockPosition.Top, _bar._settings.GetValue(dockKey))
            Assert.Equal(Coolbar.DockPosition.Left, top._settings.GetValue(dockKey))
            ' At the top the bar lies horizontally, from the working area's top-left corner.
            Assert.True(_bar.Width > _bar.Height)
            Assert.Equal(Screen.PrimaryScreen.WorkingArea.Location, _bar.Location)
        Finally
            ' Docking back left swaps the two bars back, which the asserts below check.
            _bar._dockLeftMenuItem.PerformClick()
        End Try
        Assert.Equal(Coolbar.DockPosition.Left, _bar._dockPosition)
        Assert.Equal(Coolbar.DockPosition.Top, top._dockPosition)
    End Sub

    <Fact>
    Public Sub DisableCoolbarAsksFirst()
        ' The bar's checkbox on the settings window is named by a key plus the bar's name.
        Dim box As CheckBox = CType(_main.Controls.Find(S(-2071417929) & _bar.Name, True).Single(), CheckBox)
        Using answerer As New DialogAnswerer(DialogResult.No)
            ' Answering No leaves the bar enabled.
            _bar._disableMenuItem.PerformClick()
            Assert.Single(answerer.Texts)
        End Using
        Assert.True(_bar.Enabled)
        Try
            Using answerer As New DialogAnswerer(DialogResult.Yes)
                _bar._disableMenuItem.PerformClick()
            End Using
            ' Yes disables and hides the bar, unticks its checkbox and stores False.
            Assert.False(_bar.Enabled)
            Assert.False(_bar.Visible)
            Assert.False(box.Checked)
            Assert.Equal(False, _bar._settings.GetValue(S(-2071417632)))
        Finally
            ' Ticking the checkbox again re-enables the bar and stores True, as the asserts below
            ' check.
            box.Checked = True
        End Try
        Assert.True(_bar.Enabled)
        Assert.Equal(True, _bar._settings.GetValue(S(-2071417632)))
    End Sub

End Class
