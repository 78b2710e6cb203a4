''' <summary>
''' frmArrange, opened from the bar's Position item, moves, sorts and deletes the bar's
''' buttons; OK saves the new order, Cancel and Reset put the bar back.
''' </summary>
<Collection("Program")>
Public Class BarArrangeTests
    Implements IDisposable

    Private ReadOnly _main As frmMain
    ''' <summary>
    ''' Holds the text files the bar's shortcuts point at. Dispose deletes it only after the bar's
    ''' shortcuts have been cleared.
    ''' </summary>
    Private ReadOnly _folder As New TempFolder
    ''' <summary>
    ''' The left-docked bar. Every test in this class arranges this one bar.
    ''' </summary>
    Private ReadOnly _bar As Coolbar

    ''' <summary>
    ''' Puts four existing one-byte files on the bar in the order b, d, a, c. That order is neither
    ''' sorted nor reverse-sorted, so every move and both sort directions show up as a change in the
    ''' bar.
    ''' </summary>
    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        _bar = BarAt(_main, Coolbar.DockPosition.Left)
        Dim files As String() = {"b", "d", "a", "c"}.Select(Function(name) _folder.File(name & ".txt")).ToArray()
        For Each file As String In files
            IO.File.WriteAllText(file, "x")
        Next
        SetShortcuts(_bar, files)
    End Sub

    ''' <summary>
    ''' Clears the bar's shortcuts first, then removes the folder that held their targets, so the
    ''' next test starts from an empty bar.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SetShortcuts(_bar)
        _folder.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the selection before selecting the row, so Move and Delete act on that row alone.
    ''' Single throws if no row, or more than one row, has the text, which fails the test at once.
    ''' </summary>
    Private Shared Sub SelectOnly(ByVal form As frmArrange, ByVal text As String)
        form.ButtonList.SelectedItems.Clear()
        form.ButtonList.Items.Cast(Of ListViewItem)().Single(Function(item) item.Text = text).Selected = True
    End Sub

    ''' <summary>
    ''' Returns the row texts in list order. Comparing them with ButtonTexts(_bar) checks that the
    ''' bar follows the list.
    ''' </summary>
    Private Shared Function Listed(ByVal form As frmArrange) As String()
        Return form.ButtonList.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).ToArray()
    End Function

    ''' <summary>
    ''' The driver is created before the Position item is clicked, because that click opens
    ''' frmArrange. Check is called after the click returns.
    ''' </summary>
    Private Sub Arrange(ByVal steps As Action(Of frmArrange))
        Using driver As New DialogDriver(Of frmArrange)(steps)
            _bar._arrangeItemsMenuItem.PerformClick()
            driver.Check()
        End Using
    End Sub

    <Fact>
    Public Sub MovesSortAndDeleteChangeTheBarAndOkSavesTheOrder()
        Arrange(Sub(form)
                    Assert.Equal({"b", "d", "a", "c"}, Listed(form))
                    ' Reset stays disabled until something changes. The first move enables it.
                    Assert.False(form.ResetButton.Enabled)
                    SelectOnly(form, "a")
                    ' Trace: a is third in b, d, a, c; moving it up gives b, a, d, c on both the
                    ' list and the bar.
                    form.MoveUpButton.PerformClick()
                    Assert.Equal({"b", "a", "d", "c"}, Listed(form))
                    Assert.Equal(Listed(form), ButtonTexts(_bar))
                    Assert.True(form.ResetButton.Enabled)
                    ' The row stays selected after a move. Two moves down take a from second to
                    ' last: b, d, a, c, then b, d, c, a.
                    form.MoveDownButton.PerformClick()
                    form.MoveDownButton.PerformClick()
                    Assert.Equal({"b", "d", "c", "a"}, ButtonTexts(_bar))
                    ' Down is disabled on the last row.
                    Assert.False(form.MoveDownButton.Enabled OrElse form.MoveBottomButton.Enabled)
                    ' With a still selected, Top gives a, b, d, c.
                    form.MoveTopButton.PerformClick()
                    Assert.Equal({"a", "b", "d", "c"}, ButtonTexts(_bar))
                    SelectOnly(form, "b")
                    ' b goes from second place to last: a, d, c, b.
                    form.MoveBottomButton.PerformClick()
                    Assert.Equal({"a", "d", "c", "b"}, ButtonTexts(_bar))

                    ' A column sorts; the same column again sorts the other way.
                    Raise(form.ButtonList, "OnColumnClick", New ColumnClickEventArgs(0))
                    Assert.Equal({"a", "b", "c", "d"}, ButtonTexts(_bar))
                    ' Clicking column 0 a second time reverses the order: a, b, c, d becomes d, c,
                    ' b, a.
                    Raise(form.ButtonList, "OnColumnClick", New ColumnClickEventArgs(0))
                    Assert.Equal({"d", "c", "b", "a"}, ButtonTexts(_bar))

                    SelectOnly(form, "c")
                    ' The answerer says Yes to the confirmation. Assert.Single checks that
                    ' deleting one selected row shows exactly one message box.
                    Using answerer As New DialogAnswerer(DialogResult.Yes)
                        form.DeleteButton.PerformClick()
                        Assert.Single(answerer.Texts)
                    End Using
                    ' c is removed from d, c, b, a at once, in both the list and the bar.
                    Assert.Equal({"d", "b", "a"}, Listed(form))
                    Assert.Equal({"d", "b", "a"}, ButtonTexts(_bar))
                    ' Nothing is saved before OK.
                    Assert.Equal({"b", "d", "a", "c"}, SavedTexts(_bar))
                    form.OkButton.PerformClick()
                End Sub)
        ' Only after OK does the saved order become d, b, a.
        Assert.Equal({"d", "b", "a"}, SavedTexts(_bar))
        Assert.Equal({"d", "b", "a"}, ButtonTexts(_bar))
    End Sub

    <Fact>
    Public Sub CancelAndResetPutTheBarBack()
        Arrange(Sub(form)
                    SelectOnly(form, "c")
                    ' c goes from last to top: c, b, d, a.
                    form.MoveTopButton.PerformClick()
                    Assert.Equal({"c", "b", "d", "a"}, ButtonTexts(_bar))
                    ' Reset restores b, d, a, c on both the bar and the list, and disables itself
                    ' again.
                    form.ResetButton.PerformClick()
                    Assert.Equal({"b", "d", "a", "c"}, ButtonTexts(_bar))
                    Assert.Equal({"b", "d", "a", "c"}, Listed(form))
                    Assert.False(form.ResetButton.Enabled)

                    SelectOnly(form, "d")
                    Using answerer As New DialogAnswerer(DialogResult.Yes)
                        form.DeleteButton.PerformClick()
                    End Using
                    ' The delete takes effect on the bar at once: four buttons less d leaves
                    ' three.
                    Assert.Equal(3, _bar._flowPanel.Controls.Count)
                    ' Cancel must bring back the deleted d as well as the original order, and
                    ' leave the saved order untouched.
                    form.CancelButton.PerformClick()
                End Sub)
        Assert.Equal({"b", "d", "a", "c"}, ButtonTexts(_bar))
        Assert.Equal({"b", "d", "a", "c"}, SavedTexts(_bar))
    End Sub

End Class

''' <summary>
''' frmStyle previews its colours on the bar, its Default buttons bring the defaults back,
''' OK saves to the bar's settings and Cancel restores them, for one bar and for all bars.
''' </summary>
<Collection("Program")>
Public Class BarStyleTests
    Implements IDisposable

    ''' <summary>
    ''' Dispose resets the settings entries reached through these ids on every bar. The first id is
    ''' also the one whose value is applied as the panel colour.
    ''' </summary>
    Private Shared ReadOnly Keys As Integer() = {-2071398637, -2071417789, -2071417766, -2071417731, -2071417839, -2071417807}
    Private ReadOnly _main As frmMain
    Private ReadOnly _folder As New TempFolder
    Private ReadOnly _bar As Coolbar
    ' Any message box the dialog shows is an error of its own; it is answered and kept.
    Private ReadOnly _messages As New DialogAnswerer

    ''' <summary>
    ''' Gives every bar one shortcut to notes.txt, then a layout entry with the text Gap. Image and
    ''' Gap rely on this: the shortcut's button comes first in the flow panel and the Gap button
    ''' last.
    ''' </summary>
    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
        _bar = BarAt(_main, Coolbar.DockPosition.Left)
        IO.File.WriteAllText(_folder.File("notes.txt"), "x")
        For Each bar As Coolbar In _main.Coolbars
            SetShortcuts(bar, _folder.File("notes.txt"))
            ' The entry is added to _layout directly, and RebuildToolbar follows so that the flow
            ' panel gains the Gap button.
            bar._layout.Add(New XmlShortcut With {.Text = "Gap"})
            bar.RebuildToolbar()
        Next
    End Sub

    ''' <summary>
    ''' Resets and saves each bar's entries, then applies the reset panel colour, so no colour
    ''' picked in a test carries into the next. Each bar then loses its shortcuts and is hidden.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each bar As Coolbar In _main.Coolbars
            For Each id As Integer In Keys
                bar._settings.Reset(S(id))
            Next
            bar._settings.Save(String.Empty)
            bar.SetPanelBackColor(CType(bar._settings.GetValue(S(-2071398637)), Color))
            SetShortcuts(bar)
            bar.HideBar(True)
        Next
        _messages.Dispose()
        _folder.Dispose()
    End Sub

    ''' <summary>
    ''' Clicks a colour swatch and picks the colour in the colour dialog it opens.
    ''' </summary>
    Private Shared Sub Pick(ByVal form As frmStyle, ByVal swatch As Button, ByVal colour As Color)
        ' The colour dialog is driven as a plain Form named DialogForm. The steps set the colour
        ' on the style form's ColorPicker before closing the dialog with OK.
        Using picker As New DialogDriver(Of Form)(Sub(dialog)
                                                      form.ColorPicker.Color = colour
                                                      dialog.DialogResult = DialogResult.OK
                                                  End Sub, "DialogForm")
            swatch.PerformClick()
            picker.Check()
        End Using
        ' Colours are compared by ToArgb because Color equality also compares names, so Color.Red
        ' and the same value without a name would differ.
        Assert.Equal(colour.ToArgb(), swatch.BackColor.ToArgb())
    End Sub

    Private Shared Function Image(ByVal bar As Coolbar) As CoolbarButton
        Return bar._flowPanel.Controls.Cast(Of CoolbarButton)().First()
    End Function

    Private Shared Function Gap(ByVal bar As Coolbar) As CoolbarButton
        Return bar._flowPanel.Controls.Cast(Of CoolbarButton)().Last()
    End Function

    ''' <summary>
    ''' After the dialog closes, any message box it showed fails the test, with the box texts joined
    ''' as the failure message.
    ''' </summary>
    Private Sub Style(ByVal steps As Action(Of frmStyle))
        Using driver As New DialogDriver(Of frmStyle)(steps)
            _bar._changeColorsMenuItem.PerformClick()
            driver.Check()
        End Using
        Assert.True(_messages.Texts.Count = 0, String.Join(" | ", _messages.Texts))
    End Sub

    <Fact>
    Public Sub SwatchesPreviewOnTheBarOkSavesAndCancelRestores()
        Style(Sub(form)
                  Assert.Equal(S(-2071417592), form.SeparatorTextAlignComboBox.Text)
                  Pick(form, form.ButtonColorButton, Color.Red)
                  Pick(form, form.ButtonTextColorButton, Color.Blue)
                  Pick(form, form.SeparatorColorButton, Color.Yellow)
                  Pick(form, form.SeparatorTextColorButton, Color.Green)
                  Pick(form, form.CoolbarColorButton, Color.Navy)
                  ' Index 2 gives BottomRight on the Gap button, as the assertion below shows.
                  ' Index 0 gives BottomLeft in the second round.
                  form.SeparatorTextAlignComboBox.SelectedIndex = 2
                  Assert.Equal(Color.Red.ToArgb(), Image(_bar).BackColor.ToArgb())
                  Assert.Equal(Color.Blue.ToArgb(), Image(_bar).ForeColor.ToArgb())
                  Assert.Equal(Color.Yellow.ToArgb(), Gap(_bar).BackColor.ToArgb())
                  Assert.Equal(Color.Green.ToArgb(), Gap(_bar).ForeColor.ToArgb())
                  Assert.Equal(Color.Navy.ToArgb(), _bar._flowPanel.BackColor.ToArgb())
                  Assert.Equal(ContentAlignment.BottomRight, Gap(_bar).TextAlign)
                  Assert.True(_bar.Visible)
                  ' Only previewed: nothing is stored before OK.
                  Assert.Equal(Color.FromKnownColor(KnownColor.Control), _bar._settings.GetValue(S(-2071417789)))
                  ' The stored button colour is still Control just before OK, so the colours seen
                  ' on the bar so far are previews only.
                  form.OkButton.PerformClick()
              End Sub)
        ' A fresh store loaded from the bar's file shows that OK wrote the values to the file, not
        ' only to the settings in memory.
        Dim saved As New SettingsStore(_bar._settings.GetFilePath())
        saved.Load()
        Assert.Equal(Color.Red.ToArgb(), CType(saved.GetValue(S(-2071417789)), Color).ToArgb())
        Assert.Equal(Color.Navy.ToArgb(), CType(saved.GetValue(S(-2071398637)), Color).ToArgb())
        Assert.Equal(Color.Green.ToArgb(), CType(saved.GetValue(S(-2071417839)), Color).ToArgb())
        Assert.Equal(S(-2071414095), saved.GetValue(S(-2071417807)))
        ' The Top bar was not part of the dialog, so its button colour is still Control.
        Dim other As Coolbar = BarAt(_main, Coolbar.DockPosition.Top)
        Assert.Equal(Color.FromKnownColor(KnownColor.Control), other._settings.GetValue(S(-2071417789)))

        Style(Sub(form)
                  ' Reopening the dialog shows the alignment text that the first OK saved.
                  Assert.Equal(S(-2071414095), form.SeparatorTextAlignComboBox.Text)
                  Pick(form, form.ButtonColorButton, Color.Lime)
                  form.SeparatorTextAlignComboBox.SelectedIndex = 0
                  Assert.Equal(Color.Lime.ToArgb(), Image(_bar).BackColor.ToArgb())
                  Assert.Equal(ContentAlignment.BottomLeft, Gap(_bar).TextAlign)
                  form.CancelButton.PerformClick()
              End Sub)
        ' Cancel puts the preview back to the stored Red and BottomRight, and the stored value is
        ' unchanged.
        Assert.Equal(Color.Red.ToArgb(), Image(_bar).BackColor.ToArgb())
        Assert.Equal(ContentAlignment.BottomRight, Gap(_bar).TextAlign)
        Assert.Equal(Color.Red.ToArgb(), CType(_bar._settings.GetValue(S(-2071417789)), Color).ToArgb())
    End Sub

    <Fact>
    Public Sub ForAllBarsTheDialogPreviewsAndSavesOnEveryBarAndDefaultsComeBack()
        ' Only enabled bars are hidden here and expected to become visible. The checks over
        ' _main.Coolbars cover disabled bars as well.
        Dim bars As Coolbar() = _main.Coolbars.Where(Function(bar) bar.Enabled).ToArray()
        For Each bar As Coolbar In bars
            bar.HideBar(True)
        Next
        Using driver As New DialogDriver(Of frmStyle)(Sub(form)
                                                           Assert.True(form.bEditAll)
                                                           Assert.All(bars, Sub(bar) Assert.True(bar.Visible))
                                                           Pick(form, form.ButtonColorButton, Color.Red)
                                                           Pick(form, form.CoolbarColorButton, Color.Navy)
                                                           Assert.All(_main.Coolbars, Sub(bar) Assert.Equal(Color.Red.ToArgb(), Image(bar).BackColor.ToArgb()))
                                                           form.OkButton.PerformClick()
                                                       End Sub)
            ' The dialog is opened from the main form's colour label, not from a bar's menu.
            ' Opened this way it has bEditAll set and shows every hidden enabled bar.
            Raise(_main.lblColorCoolbar, "OnClick", EventArgs.Empty)
            driver.Check()
        End Using
        Assert.True(_messages.Texts.Count = 0, String.Join(" | ", _messages.Texts))
        Assert.All(_main.Coolbars, Sub(bar) Assert.Equal(Color.Red.ToArgb(), CType(bar._settings.GetValue(S(-2071417789)), Color).ToArgb()))
        Assert.All(_main.Coolbars, Sub(bar) Assert.Equal(Color.Navy.ToArgb(), CType(bar._settings.GetValue(S(-2071398637)), Color).ToArgb()))

        Using driver As New DialogDriver(Of frmStyle)(Sub(form)
                                                           Assert.True(form.bEditAll)
                                                           form.DefaultButtonColorButton.PerformClick()
                                                           ' A Default button must not switch the dialog out of
                                                           ' editing all bars.
                                                           Assert.True(form.bEditAll, "after default")
                                                           form.DefaultCoolbarColorButton.PerformClick()
                                                           Assert.Equal(Color.FromKnownColor(KnownColor.Control), form.ButtonColorButton.BackColor)
                                                           ' Defaults are previewed on every bar as the known
                                                           ' colour Control, so the check compares by
                                                           ' ToKnownColor rather than by ARGB.
                                                           Assert.All(_main.Coolbars, Sub(bar) Assert.Equal(KnownColor.Control, Image(bar).BackColor.ToKnownColor()))
                                                           form.CancelButton.PerformClick()
                                                       End Sub)
            Raise(_main.lblColorCoolbar, "OnClick", EventArgs.Empty)
            driver.Check()
        End Using
        Assert.True(_messages.Texts.Count = 0, String.Join(" | ", _messages.Texts))
        ' Cancel brings back what is stored.
        Assert.All(_main.Coolbars, Sub(bar) Assert.Equal(Color.Red.ToArgb(), Image(bar).BackColor.ToArgb()))
        Assert.All(_main.Coolbars, Sub(bar) Assert.Equal(Color.Navy.ToArgb(), bar._flowPanel.BackColor.ToArgb()))
        ' After Cancel, no enabled bar is left in the styling state.
        Assert.All(bars, Sub(bar) Assert.False(bar._isStyling))
    End Sub

End Class
