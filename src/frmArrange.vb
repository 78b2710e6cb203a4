''' <summary>
''' A dialog for reordering and deleting the buttons of a Coolbar toolbar. LoadButtons must run
''' before the form is shown, because the Load handler reads colour settings through crThis. Each
''' list row is tied to its toolbar button through its Tag. The move, sort and delete handlers
''' change the list and the flow panel's child order together, so a row's index stays equal to its
''' button's child index. Edits go straight to the live panel, and _hasChanges decides whether OK
''' saves the shortcuts and whether Cancel or Reset rebuilds the toolbar.
''' </summary>
Public Class frmArrange
    Inherits Form

    ''' <summary>
    ''' Set by every move, sort and confirmed delete, and cleared in the Load handler. OK calls
    ''' SaveShortcuts and Cancel calls RevertChanges only when it is True.
    ''' </summary>
    Friend _hasChanges As Boolean = False
    ''' <summary>
    ''' The toolbar being edited. It is assigned in LoadButtons and used by nearly every other
    ''' member, so none of them can run before LoadButtons.
    ''' </summary>
    Dim crThis As Coolbar

    ''' <summary>
    ''' These highlight defaults are overwritten in the Load handler so that they contrast with the
    ''' configured colours.
    ''' </summary>
    Dim crSelectedButtonBackColor As Color = Color.Navy
    Dim crSelectedButtonForeColor As Color = Color.White
    Dim crSelectedSeparatorBackColor As Color = Color.White
    Dim crSelectedSeparatorForeColor As Color = Color.Navy

    ''' <summary>
    ''' The configured normal colours, read from settings in the Load handler and put back on a
    ''' button when its row is deselected.
    ''' </summary>
    Dim crButtonBackColor As Color
    Dim crButtonForeColor As Color
    Dim crSeparatorBackColor As Color
    Dim crSeparatorForeColor As Color

    ''' <summary>
    ''' The column and direction of the last sort, reset to 0 and None in the Load handler.
    ''' </summary>
    Dim intColumn As Integer
    Dim intSortOrder As SortOrder
    ''' <summary>
    ''' While True, UpdateButtonStates does nothing, so the selection events raised during a batch
    ''' edit cannot toggle the command buttons halfway through.
    ''' </summary>
    Dim blnBusy As Boolean = False

    ''' <summary>
    ''' Rebuilds the list from the panel's current children in child order, so row N matches child
    ''' N. Returns True on success. On failure it logs, shows the error and returns False. EndUpdate
    ''' in Finally runs on both paths.
    ''' </summary>
    Friend Function LoadButtons(ByVal crThis As Coolbar) As Boolean
        Try
            With Me
                Me.crThis = crThis

                .ButtonList.BeginUpdate()
                .ButtonList.Items.Clear()
                .IconList.Images.Clear()

                For Each b As CoolbarButton In .crThis.GetFlowPanel().Controls
                    ' The row text is the link text with one StringTable string replaced by
                    ' another.
                    Dim lstNew As New ListViewItem(b.Link.Text.Replace(StringTable.GetString(-2071419960), StringTable.GetString(-2071419968)))

                    If Not b.GetNoImage() AndAlso Not IsNothing(b.GetIcon()) Then
                        ' The icon key is the button's child index as text, so the third button
                        ' gets key "2". IconList is cleared above, so the keys stay unique within
                        ' one load.
                        .IconList.Images.Add(CStr(crThis.GetFlowPanel().Controls.GetChildIndex(b)), b.GetIcon())
                        lstNew.ImageKey = CStr(crThis.GetFlowPanel().Controls.GetChildIndex(b))
                    Else
                        ' Buttons flagged as having no image get their text wrapped in a
                        ' StringTable prefix and suffix. A button with no icon that is not flagged
                        ' gets neither an image nor the wrapping.
                        If b.GetNoImage() Then lstNew.Text = StringTable.GetString(-2071419100) & lstNew.Text & StringTable.GetString(-2071419095)
                    End If

                    ' Columns 1 and 2 hold the shortcut and the target, and a column click can
                    ' sort by these.
                    lstNew.SubItems.Add(b.Link.Shortcut)
                    lstNew.SubItems.Add(b.Link.Target)

                    ' Every other handler reaches the toolbar button through this Tag and casts it
                    ' back to CoolbarButton.
                    lstNew.Tag = b
                    .ButtonList.Items.Add(lstNew)
                Next

                Return True
            End With
        Catch ex As System.Exception
            Dim crError As String = StringTable.GetString(-2071419074) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.ButtonList.EndUpdate()
        End Try
    End Function

    ''' <summary>
    ''' Clears the toolbar's dirty flag, then rebuilds the toolbar with the bar hidden and shows it
    ''' again. A failure is logged and shown together with the bar's dock position.
    ''' </summary>
    Friend Function RevertChanges() As Boolean
        Try
            With Me
                .crThis._shortcutsDirty = False
                .crThis.Visible = False
                .crThis.RebuildToolbar()
                .crThis.Visible = True
            End With
        Catch ex As System.Exception
            Dim crError As String = StringTable.GetString(-2071422744) & Me.crThis._dockPosition.ToString() & StringTable.GetString(-2071422827) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Makes tab order follow the panel order after a move. GetChildIndex with False returns -1
    ''' instead of throwing for a control that is not a child.
    ''' </summary>
    Friend Sub SyncTabIndexes()
        With Me
            For Each b As CoolbarButton In .crThis.GetFlowPanel().Controls
                b.TabIndex = .crThis.GetFlowPanel().Controls.GetChildIndex(b, False)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Move Up is enabled only if the first selected row is above row 0. Move Down is enabled only
    ''' if the last selected row is above the final row. With 5 rows and rows 1 and 4 selected, Up
    ''' is enabled (1 &gt; 0) and Down is disabled (4 is not less than 4). Top and Bottom follow
    ''' these two through their EnabledChanged handlers.
    ''' </summary>
    Private Sub UpdateButtonStates()
        With Me
            If .blnBusy = True Then Exit Sub

            .DeleteButton.Enabled = .ButtonList.SelectedItems.Count > 0

            If .ButtonList.SelectedItems.Count = 0 Then
                .MoveUpButton.Enabled = False
                .MoveDownButton.Enabled = False
                .DeleteButton.Enabled = False
            Else
                .MoveUpButton.Enabled = .ButtonList.SelectedItems(0).Index > 0
                .MoveDownButton.Enabled = .ButtonList.SelectedItems(.ButtonList.SelectedItems.Count - 1).Index < .ButtonList.Items.Count - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the change and sort state and loads the four configured colours. ResetButton_Click
    ''' also calls this handler to reinitialise the form after a revert.
    ''' </summary>
    Private Sub ArrangeButtons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ._hasChanges = False
            .intColumn = 0
            .intSortOrder = SortOrder.None

            .crButtonBackColor = CType(crThis._settings.GetValue(StringTable.GetString(-2071417789)), Color)
            .crButtonForeColor = CType(crThis._settings.GetValue(StringTable.GetString(-2071417766)), Color)
            .crSeparatorBackColor = CType(crThis._settings.GetValue(StringTable.GetString(-2071417731)), Color)
            .crSeparatorForeColor = CType(crThis._settings.GetValue(StringTable.GetString(-2071417839)), Color)

            ' If the normal button background is already Navy, the highlight is swapped to navy
            ' text on white so that a selected button still stands out. Separators use the same
            ' rule against White.
            If Equals(crButtonBackColor, Color.Navy) Then
                crSelectedButtonBackColor = Color.White
                crSelectedButtonForeColor = Color.Navy
            Else
                crSelectedButtonBackColor = Color.Navy
                crSelectedButtonForeColor = Color.White
            End If

            If Equals(crSeparatorBackColor, Color.White) Then
                crSelectedSeparatorBackColor = Color.Navy
                crSelectedSeparatorForeColor = Color.White
            Else
                crSelectedSeparatorBackColor = Color.White
                crSelectedSeparatorForeColor = Color.Navy
            End If

            .ButtonList.Select()
            ' Reset starts disabled, and every handler that edits the toolbar enables it.
            .ResetButton.Enabled = False

            UpdateButtonStates()
        End With
    End Sub

    Private Sub ArrangeButtons_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clearing the selection raises ItemSelectionChanged for each selected row, which puts the
        ' normal colours back on those toolbar buttons before the dialog closes.
        Me.ButtonList.SelectedItems.Clear()
        ' Moves and deletes act on the live toolbar panel, so Cancel after any change calls
        ' RevertChanges to rebuild the toolbar. OK saves the shortcuts instead.
        If Me.DialogResult = DialogResult.Cancel Then
            If _hasChanges = True Then
                Me.Cursor = Cursors.WaitCursor
                RevertChanges()
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub ArrangeButtons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Moves each selected row, and its button, up by one. SelectedItems is walked in ascending
    ''' order, so selected rows 2 and 3 become rows 1 and 2 and keep their relative order.
    ''' </summary>
    Private Sub MoveUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        If Me.ButtonList.SelectedItems.Count = 0 Then Exit Sub

        Try
            With Me
                ' blnBusy blocks UpdateButtonStates while items are removed and reinserted,
                ' since those steps raise selection events. The Finally block clears it and
                ' refreshes the buttons once.
                .blnBusy = True

                .crThis.GetFlowPanel().SuspendLayout()
                .ButtonList.BeginUpdate()

                Dim intRowIndex As Integer = 0

                For Each i As ListViewItem In .ButtonList.SelectedItems
                    intRowIndex = i.Index - 1
                    i.Remove()
                    .ButtonList.Items.Insert(intRowIndex, i)
                    ' The same index is given to the panel so that the child order still matches
                    ' the row order.
                    .crThis.GetFlowPanel().Controls.SetChildIndex(CType(i.Tag, CoolbarButton), intRowIndex)
                    ._hasChanges = True

                    If .ResetButton.Enabled = False Then .ResetButton.Enabled = True
                Next

                .SyncTabIndexes()
                .ButtonList.EnsureVisible(.ButtonList.SelectedItems(0).Index)
            End With
        Catch ex As System.Exception
            Dim crError As String = StringTable.GetString(-2071422812) & Me.crThis._dockPosition.ToString() & StringTable.GetString(-2071422827) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
        Finally
            ' The panel's layout is resumed and the first selected button is scrolled into view,
            ' even after an error.
            Me.crThis.GetFlowPanel().ResumeLayout(True)
            Me.crThis.GetFlowPanel().ScrollControlIntoView(Me.ButtonList.SelectedItems(0).Tag)
            Me.ButtonList.EndUpdate()
            Me.blnBusy = False
            Me.UpdateButtonStates()
        End Try
    End Sub

    ''' <summary>
    ''' Moves each selected row, and its button, down by one, walking the selection from the last
    ''' row to the first. With rows 2 and 3 selected out of 5, row 3 moves to 4 first and row 2 then
    ''' moves to 3, so neither move lands on the other.
    ''' </summary>
    Private Sub MoveDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        If Me.ButtonList.SelectedItems.Count = 0 Then Exit Sub

        Try
            With Me
                .blnBusy = True

                .crThis.GetFlowPanel().SuspendLayout()
                .ButtonList.BeginUpdate()

                Dim intRowIndex As Integer = 0

                For i As Integer = .ButtonList.SelectedItems.Count - 1 To 0 Step -1
                    Dim lstItem As ListViewItem = .ButtonList.SelectedItems(i)

                    intRowIndex = lstItem.Index + 1
                    lstItem.Remove()
                    .ButtonList.Items.Insert(intRowIndex, lstItem)
                    .crThis.GetFlowPanel().Controls.SetChildIndex(CType(lstItem.Tag, CoolbarButton), intRowIndex)
                    ._hasChanges = True

                    If .ResetButton.Enabled = False Then .ResetButton.Enabled = True
                Next

                .SyncTabIndexes()
                .ButtonList.EnsureVisible(.ButtonList.SelectedItems(.ButtonList.SelectedItems.Count - 1).Index)
            End With
        Catch ex As System.Exception
            Dim crError As String = StringTable.GetString(-2071422896) & Me.crThis._dockPosition.ToString() & StringTable.GetString(-2071422827) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
        Finally
            Me.crThis.GetFlowPanel().ResumeLayout(True)
            Me.crThis.GetFlowPanel().ScrollControlIntoView(Me.ButtonList.SelectedItems(Me.ButtonList.SelectedItems.Count - 1).Tag)
            Me.ButtonList.EndUpdate()
            Me.blnBusy = False
            Me.UpdateButtonStates()
        End Try
    End Sub

    ''' <summary>
    ''' A shared handler for Move to Top and Move to Bottom, where sender selects the target
    ''' position.
    ''' </summary>
    Private Sub MoveToTopOrBottom(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveBottomButton.Click, MoveTopButton.Click
        If Me.ButtonList.SelectedItems.Count = 0 Then Exit Sub

        Try
            With Me
                .blnBusy = True

                .crThis.GetFlowPanel().SuspendLayout()
                .ButtonList.BeginUpdate()

                Dim intRowIndex As Integer = 0

                ' Bottom inserts every row at Count - 1. Each row is removed just before it is
                ' inserted, so that index is the end of the list. With A B C D E and B, C
                ' selected, B goes last (A C D E B), then C goes last (A D E B C), which keeps
                ' their order.
                If sender.Equals(Me.MoveBottomButton) Then intRowIndex = .ButtonList.Items.Count - 1

                For Each i As ListViewItem In .ButtonList.SelectedItems
                    i.Remove()
                    .ButtonList.Items.Insert(intRowIndex, i)
                    .crThis.GetFlowPanel().Controls.SetChildIndex(CType(i.Tag, CoolbarButton), intRowIndex)

                    ._hasChanges = True

                    If .ResetButton.Enabled = False Then .ResetButton.Enabled = True

                    ' Top starts at row 0 and steps once per row, so selected rows 3 and 5 become
                    ' rows 0 and 1 in their original order.
                    If sender.Equals(Me.MoveTopButton) Then intRowIndex += 1
                Next

                .SyncTabIndexes()

                If sender.Equals(Me.MoveTopButton) Then
                    .ButtonList.EnsureVisible(.ButtonList.SelectedItems(0).Index)
                Else
                    .ButtonList.EnsureVisible(.ButtonList.SelectedItems(.ButtonList.SelectedItems.Count - 1).Index)
                End If
            End With
        Catch ex As System.Exception
            Dim crError As String = StringTable.GetString(-2071422974) & Me.crThis._dockPosition.ToString() & StringTable.GetString(-2071422827) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
        Finally
            Me.crThis.GetFlowPanel().ResumeLayout(True)
            If sender.Equals(Me.MoveTopButton) Then
                Me.crThis.GetFlowPanel().ScrollControlIntoView(Me.ButtonList.SelectedItems(0).Tag)
            Else
                Me.crThis.GetFlowPanel().ScrollControlIntoView(Me.ButtonList.SelectedItems(Me.ButtonList.SelectedItems.Count - 1).Tag)
            End If

            Me.ButtonList.EndUpdate()
            Me.blnBusy = False
            Me.UpdateButtonStates()
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, showing the selection count. Answering No leaves through Exit Sub,
    ''' which still runs Finally, so the cursor and blnBusy are reset.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Try
            With Me
                .Cursor = Cursors.WaitCursor

                Dim crDelete As String = StringTable.GetString(-2071417227) & CStr(.ButtonList.SelectedItems.Count) & StringTable.GetString(-2071422920)
                If MsgBox(crDelete, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, .crThis._dockPosition.ToString() & StringTable.GetString(-2071420792)) <> MsgBoxResult.Yes Then Exit Sub
                ._hasChanges = True
                .blnBusy = True

                .ResetButton.Enabled = True
                .Cursor = Cursors.WaitCursor
                .crThis.GetFlowPanel().SuspendLayout()

                For Each i As ListViewItem In .ButtonList.SelectedItems
                    Dim crButton As CoolbarButton = CType(i.Tag, CoolbarButton)

                    ' Each button is taken off the panel, its row is removed, and the button is
                    ' disposed. Only the rebuild done by RevertChanges brings it back.
                    .crThis.GetFlowPanel().Controls.Remove(crButton)
                    .ButtonList.Items.Remove(i)
                    crButton.Dispose()
                Next

                .crThis.GetFlowPanel().ResumeLayout(True)
                ' Once the buttons are gone, the remaining buttons and the bar are resized.
                .crThis.ResizeButtons()
                .crThis.ResizeCoolbar(False)
            End With
        Catch ex As System.Exception
            ' Finally does not resume the layout, so the error path has to do it here.
            Me.crThis.GetFlowPanel().ResumeLayout(True)
            Dim crError As String = StringTable.GetString(-2071416940) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
        Finally
            Me.blnBusy = False
            Me.UpdateButtonStates()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the toolbar, refills the list from the rebuilt panel, and reruns the Load handler
    ''' to clear _hasChanges, the sort state and the colours. DoEvents lets the disabled Reset
    ''' button repaint before the rebuild starts.
    ''' </summary>
    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            With Me
                .ResetButton.Enabled = False
                Application.DoEvents()
                .RevertChanges()
            End With

            LoadButtons(Me.crThis)
            ArrangeButtons_Load(Me, Nothing)
            Activate()
        Catch ex As System.Exception
            Dim crError As String = StringTable.GetString(-2071422497) & Me.crThis._dockPosition.ToString() & StringTable.GetString(-2071422827) & ex.Message
            AppSettings.Log(crError & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(crError, MsgBoxStyle.Critical)
        End Try

        ' This runs after both the success and the error path, so the wait cursor never stays on.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking the same column again on the same bar reverses the direction. Any other click sorts
    ''' ascending. With a named bar, two clicks on column 0 give Ascending and then Descending.
    ''' strSortedBarName is Static, so it keeps its value between clicks.
    ''' </summary>
    Private Sub ButtonList_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ButtonList.ColumnClick
        With Me
            Me.Cursor = Cursors.WaitCursor

            Static strSortedBarName As String = String.Empty

            ' Determine whether the column is the same as the last column clicked.
            If IsNothing(intColumn) Then
                ' Set the sort order to ascending by default.
                intSortOrder = SortOrder.Ascending
                intColumn = e.Column
            ElseIf intColumn = e.Column AndAlso .crThis.Name = strSortedBarName Then
                ' Reverse the current sort direction for this column.
                If intSortOrder = SortOrder.Ascending Then
                    intSortOrder = SortOrder.Descending
                Else
                    intSortOrder = SortOrder.Ascending
                End If
            Else
                ' Set the sort order to ascending when a new column is
                ' selected.
                intSortOrder = SortOrder.Ascending
                intColumn = e.Column
                strSortedBarName = .crThis.Name
            End If

            ' Perform the sort with these new sort options
            .ButtonList.ListViewItemSorter = New ListViewItemComparer(e.Column, intSortOrder)

            ' Assigning a sorter sorts the list at once. Clearing it afterwards stops later
            ' inserts by the move handlers from being sorted again.
            .ButtonList.ListViewItemSorter = Nothing

            Try
                ._hasChanges = True
                .ResetButton.Enabled = True
                .crThis.GetFlowPanel().SuspendLayout()

                ' The panel's child order is copied from the sorted rows. A failure on one row is
                ' ignored, so the remaining rows are still applied.
                For Each o As ListViewItem In .ButtonList.Items
                    Try
                        Dim crButton As CoolbarButton = CType(o.Tag, CoolbarButton)
                        .crThis.GetFlowPanel().Controls.SetChildIndex(crButton, o.Index)
                    Catch

                    End Try
                Next
            Catch

            Finally
                .crThis.GetFlowPanel().ResumeLayout(True)
            End Try

            .UpdateButtonStates()
            Me.Cursor = Cursors.Default
        End With
    End Sub

    ''' <summary>
    ''' Mirrors selection onto the toolbar. A selected button gets the highlight pair and a
    ''' deselected one gets its configured pair, with the separator pair used for no-image buttons.
    ''' </summary>
    Private Sub ButtonList_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ButtonList.ItemSelectionChanged
        Dim crButton As CoolbarButton = CType(e.Item.Tag, CoolbarButton)

        If e.IsSelected Then
            If crButton.GetNoImage() = False Then
                crButton.BackColor = crSelectedButtonBackColor
                crButton.ForeColor = crSelectedButtonForeColor
            Else
                crButton.BackColor = crSelectedSeparatorBackColor
                crButton.ForeColor = crSelectedSeparatorForeColor
            End If
        Else
            If crButton.GetNoImage() = False Then
                crButton.BackColor = crButtonBackColor
                crButton.ForeColor = crButtonForeColor
            Else
                crButton.BackColor = crSeparatorBackColor
                crButton.ForeColor = crSeparatorForeColor
            End If
        End If

        ' Visual-style drawing is turned on only when the new back colour is one of the two listed
        ' ARGB values or the known Control colour.
        crButton.UseVisualStyleBackColor = crButton.BackColor.ToArgb = -986896 OrElse crButton.BackColor.ToArgb = -1250856 OrElse crButton.BackColor.ToKnownColor = KnownColor.Control

        ' Errors from focusing or scrolling the toolbar are ignored, so a selection change never
        ' fails because of them.
        Try
            Me.crThis.ActiveControl = crButton
            Me.crThis.GetFlowPanel().ScrollControlIntoView(crButton)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+A selects every row, and each newly selected row raises ItemSelectionChanged. Delete
    ''' acts only while the Delete button is enabled, that is, while something is selected.
    ''' </summary>
    Private Sub ButtonList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonList.KeyDown
        If My.Computer.Keyboard.CtrlKeyDown AndAlso e.KeyCode = Keys.A Then
            Dim crItem As ListViewItem

            For Each crItem In Me.ButtonList.Items
                If Not crItem.Selected Then crItem.Selected = True
            Next

            e.Handled = True
        End If

        If e.KeyCode = Keys.Delete AndAlso Me.DeleteButton.Enabled Then
            DeleteButton_Click(Me.ButtonList, Nothing)
            e.Handled = True
        End If
    End Sub

    Private Sub ButtonList_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ButtonList.KeyPress

    End Sub

    Private Sub ButtonList_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonList.MouseEnter
        ' Focuses the list when the pointer enters it, so keyboard shortcuts work without a click
        ' first.
        Me.ButtonList.Select()
    End Sub

    ''' <summary>
    ''' With several rows selected, the toolbar focuses the button under the mouse pointer, not the
    ''' first selected one. With one row selected it focuses that row's button, and with none it
    ''' does nothing.
    ''' </summary>
    Private Sub ButtonList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonList.SelectedIndexChanged
        Me.UpdateButtonStates()

        Dim lstItemAt As ListViewItem
        Dim crButton As CoolbarButton

        If Me.ButtonList.SelectedItems.Count > 1 Then
            Dim pntMouse As Point = Me.ButtonList.PointToClient(System.Windows.Forms.Cursor.Position)
            lstItemAt = Me.ButtonList.GetItemAt(pntMouse.X, pntMouse.Y)
            If Not IsNothing(lstItemAt) Then
                ' A row under the pointer that no longer belongs to a ListView is skipped.
                If IsNothing(lstItemAt.ListView) Then Exit Sub
                crButton = CType(lstItemAt.Tag, CoolbarButton)
                Me.crThis.ActiveControl = crButton
                Me.crThis.GetFlowPanel().ScrollControlIntoView(crButton)
            End If
        Else
            If Me.ButtonList.SelectedItems.Count = 1 Then
                lstItemAt = Me.ButtonList.SelectedItems(0)
                crButton = CType(lstItemAt.Tag, CoolbarButton)
                Me.crThis.ActiveControl = crButton
                Me.crThis.GetFlowPanel().ScrollControlIntoView(crButton)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the shortcuts only when something changed. Setting DialogResult closes the form, and
    ''' FormClosing then sees OK and does not revert.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        With Me
            If Not ._hasChanges Then
                .DialogResult = DialogResult.OK
            Else
                .Cursor = Cursors.WaitCursor
                .crThis.SaveShortcuts()
                DialogResult = DialogResult.OK
                .Cursor = Cursors.Default
            End If
        End With
    End Sub

    ''' <summary>
    ''' Move to Top and Move to Bottom copy the enabled state of Move Up and Move Down, so
    ''' UpdateButtonStates controls all four.
    ''' </summary>
    Private Sub SyncMoveTop(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpButton.EnabledChanged
        With Me
            .MoveTopButton.Enabled = .MoveUpButton.Enabled
        End With
    End Sub

    Private Sub SyncMoveBottom(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownButton.EnabledChanged
        With Me
            .MoveBottomButton.Enabled = .MoveDownButton.Enabled
        End With
    End Sub
End Class
