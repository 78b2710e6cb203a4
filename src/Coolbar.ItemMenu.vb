' Runs the dock's right-click menu. UpdateMenuState runs just before the menu opens. It sets each
' item's checked, enabled and visible state from settings, the button style, the dock position and
' whichever control has focus, and it fills a submenu with the contents of the focused button's
' folder target. The click handlers treat Me.ActiveControl as the selected button and update the
' _layout shortcut collection and the flow panel's controls together. Most of them then call
' ResizeButtons, ResizeCoolbar(False) and SaveShortcuts. The flags _isMenuOpen, _isAdding,
' _isEditing, _isArranging and IsUpdating mark an operation in progress, and each handler's
' Finally block resets them. Errors are logged and shown in a message box and are not passed to
' the caller.
Partial Public Class Coolbar
    Inherits Form

#Region "Declarations"

#Region "Variables"

#End Region

#End Region

#Region "Methods"

#Region "Dropdown Menu Handlers"

    '***********************************************************************************
    ' Method:	        UpdateMenuState
    ' 
    ' Description:	    Loads the current state for the items in the dropdown menu
    '
    ' Accepts:          sender      - sender object (ContextMenuStrip)
    '                   e           - System.ComponentModel.CancelEventArgs
    ' 
    ' Returns:	        Nothing
    '***********************************************************************************
    Private Sub UpdateMenuState(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _contextMenu.Opening
        ' The flag is set before the Try, so it stays set even if loading the state fails. Only
        ' OnMenuClosed clears it again.
        _isMenuOpen = True
        Try
            ' All four dock items are unchecked first, so the Select Case below leaves at most one
            ' checked. If _dockPosition matches none of the four cases, none is checked.
            If _dockTopMenuItem.Checked = True Then _dockTopMenuItem.Checked = False
            If _dockLeftMenuItem.Checked = True Then _dockLeftMenuItem.Checked = False
            If _dockRightMenuItem.Checked = True Then _dockRightMenuItem.Checked = False
            If _dockBottomMenuItem.Checked = True Then _dockBottomMenuItem.Checked = False

            ' Each of these four settings is read as text. An item is checked when that text
            ' contains the current dock position's name. For example, with _dockPosition at Left,
            ' the item is checked if the stored text contains "Left" anywhere. If the store
            ' returns Nothing, the ToString call throws and the outer Catch reports the error.
            _stretchMenuItem.Checked = (My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414075)).ToString.Contains(_dockPosition.ToString))
            _centerMenuItem.Checked = (My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414172)).ToString.Contains(_dockPosition.ToString))
            _reverseAlignMenuItem.Checked = (My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414215)).ToString.Contains(_dockPosition.ToString))
            _scrollableMenuItem.Checked = (My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413794)).ToString.Contains(_dockPosition.ToString))
            ' These two checks split the button style into two parts: icon size (large or not) and
            ' text (shown or not).
            _largeIconsMenuItem.Checked = (_buttonStyle = CoolbarButton.ButtonStyles.LargeIconText) OrElse (_buttonStyle = CoolbarButton.ButtonStyles.LargeIcon)
            _showTextMenuItem.Checked = (_buttonStyle = CoolbarButton.ButtonStyles.LargeIconText) OrElse (_buttonStyle = CoolbarButton.ButtonStyles.SmallIconText)
            _showBorderMenuItem.Checked = CBool(_settings.GetValue(StringTable.GetString(-2071417573)))
            _alwaysVisibleMenuItem.Checked = _isAlwaysVisible
            _topmostMenuItem.Checked = _pinnedOnTop
            ' Topmost can only be toggled while the bar is set to always visible.
            _topmostMenuItem.Enabled = _isAlwaysVisible
            ' Change colors is disabled while the style form is already showing.
            _changeColorsMenuItem.Enabled = Not My.Forms.frmStyle.Visible

            'Check the dropdown menu item based on the settings
            Select Case _dockPosition
                Case DockPosition.Top : _dockTopMenuItem.Checked = True
                Case DockPosition.Left : _dockLeftMenuItem.Checked = True
                Case DockPosition.Right : _dockRightMenuItem.Checked = True
                Case DockPosition.Bottom : _dockBottomMenuItem.Checked = True
            End Select

            'Clear the add item menu options
            _browsePathMenuItem.DropDownItems.Clear()

            ' Edit, remove and open-target all cast ActiveControl to CoolbarButton. Those items
            ' are enabled only in this branch, so the casts have a button to work on.
            If TypeOf Me.ActiveControl Is CoolbarButton Then  'When the active control is actually a button...
                _editItemMenuItem.Enabled = True
                _removeItemMenuItem.Enabled = True

                ' The open-target item and its separator appear only for buttons that have an
                ' image.
                If Not CType(Me.ActiveControl, CoolbarButton).GetNoImage Then
                    _browseMenuItem.Visible = True
                    _itemSeparator.Visible = True
                Else
                    _browseMenuItem.Visible = False
                    _itemSeparator.Visible = False
                End If

                ' The folder listing is built only when this setting is true. Otherwise the
                ' submenu is hidden at the Else branch further down.
                If CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414437))) Then
                    Try
                        ' Enumerating the disk can be slow, so the wait cursor is shown. The
                        ' Finally block below restores the default cursor on every path.
                        Me.Cursor = Cursors.WaitCursor
                        Dim cbButton As CoolbarButton = CType(Me.ActiveControl, CoolbarButton)
                        Dim strTemp As String = String.Empty

                        'Check to see if the active button is a folder
                        Dim xsSC As XmlShortcut = cbButton.Link
                        ' Only a target that is an existing directory gets a listing. The
                        ' submenu's Tag keeps that folder path.
                        If IO.Directory.Exists(xsSC.Target) Then
                            'Enable the add files from disk context menus
                            _browsePathMenuItem.Visible = True
                            _browsePathMenuItem.Tag = xsSC.Target

                            'Fill them with items from disk
                            Try
                                ' Subfolders are added before files, each as a RecentFileMenuItem
                                ' built from its full path. If one item fails to build, only that
                                ' item is skipped. If enumerating the folder fails, the whole
                                ' group is skipped.
                                For Each strFolder As String In IO.Directory.GetDirectories(xsSC.Target)
                                    Try
                                        _browsePathMenuItem.DropDownItems.Add(New RecentFileMenuItem(strFolder))
                                    Catch ex As Exception
                                        'Ignore any shortcuts that can not be added
                                    End Try
                                Next
                            Catch ex As Exception
                                'Ignore any directories to which the user does not have access
                            End Try
                            Try
                                ' Files come after the subfolders, in the order GetFiles returns
                                ' them.
                                For Each strFile As String In IO.Directory.GetFiles(xsSC.Target)
                                    Try
                                        _browsePathMenuItem.DropDownItems.Add(New RecentFileMenuItem(strFile))
                                    Catch ex As Exception
                                        'Ignore any shortcuts that can not be added
                                    End Try
                                Next
                            Catch ex As Exception
                                'Ignore any directories to which the user does not have access
                            End Try

                            'Set up the submenus
                            '-------------------
                            Dim smiCurrent As RecentFileMenuItem
                            Try
                                ' Folder entries get no child, as file entries, so that picking
                                ' one adds it. This loop shares one Try, so a failure stops setup
                                ' for the remaining entries.
                                For Each smiCurrent In _browsePathMenuItem.DropDownItems
                                    smiCurrent.DropDownItems.Clear()
                                Next
                            Catch ex As Exception
                                'Ignore any submenus that can not be set up
                            End Try

                        Else    'When the shortcut is not a folder...
                            'Disable the add files from disk menu item
                            _browsePathMenuItem.Visible = False
                        End If
                        xsSC = Nothing
                    Catch ex As Exception
                        ' A failure while building the listing is logged and shown here. The rest
                        ' of the method still runs, so the clear and arrange states are still
                        ' updated.
                        Dim s As String = StringTable.GetString(-2071417559) & ex.Message
                        AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
                        MsgBox(s, MsgBoxStyle.Critical)
                    Finally
                        Me.Cursor = Cursors.Default
                    End Try
                Else
                    ' With the listing option off, the submenu is hidden, but edit and remove stay
                    ' enabled for the focused button.
                    _browsePathMenuItem.Visible = False
                End If

            Else    'When the active control is NOT a valid button...
                'Disable the appropriate menus
                _editItemMenuItem.Enabled = False
                _removeItemMenuItem.Enabled = False
                _browseMenuItem.Visible = False
                _browsePathMenuItem.Visible = False
                _itemSeparator.Visible = False
            End If

            'Enable the clear display menu item if controls are present on the form
            _clearItemsMenuItem.Enabled = (GetFlowPanel().Controls.Count > 0)

            'Enable the arrange icons menu item if there are at least two controls on the form
            _arrangeItemsMenuItem.Enabled = (GetFlowPanel().Controls.Count > 1)

        Catch ex As Exception
            ' Any other failure while loading the state is logged with the full exception text and
            ' shown. e.Cancel is never set, so the menu still opens.
            Dim s As String = StringTable.GetString(-2071417123) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)

        End Try
    End Sub

    '***********************************************************************************
    ' Method:	        OnMenuClosed
    ' 
    ' Description:	    Clears the menu-open flag when the dropdown menu is closed
    '
    ' Accepts:          sender      - sender object (ContextMenuStrip)
    '                   e           - System.Windows.Forms.ToolStripDropDownClosedEventArgs
    ' 
    ' Returns:	        Nothing
    '***********************************************************************************
    Private Sub OnMenuClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles _contextMenu.Closed
        ' Clears the flag that UpdateMenuState set when the menu began opening.
        _isMenuOpen = False
    End Sub

#End Region

#Region "Add-A-Button Handlers"

    '***********************************************************************************
    ' Method:	        AddShortcut
    ' 
    ' Description:	    Handles adding a new button to the dock.  Shows a form
    '                   and, when the OK is clicked, adds the new button.
    '
    ' Accepts:          sender      - sender object (ToolStripMenuItem)
    '                   e           - EventArgs - provides basic information
    ' 
    ' Returns:	        Nothing
    '***********************************************************************************
    Private Sub AddShortcut(ByVal sender As Object, ByVal e As System.EventArgs) Handles _addItemMenuItem.Click
        ' Adds a new button: a blank shortcut dialog is filled in, and on OK a new XmlShortcut is
        ' built, checked against _layout, given a button and saved.
        Dim frmEdit As frmShortcut
        Dim cbNew As CoolbarButton

        Try
            Me.Cursor = Cursors.WaitCursor
            ' _isAdding covers the whole dialog session. The Finally block clears it on every
            ' path.
            _isAdding = True
            ' My.Forms returns the form's default instance, and EditShortcut uses that same
            ' instance. That is why every field is reset below before the form is shown.
            frmEdit = My.Forms.frmShortcut

            'Set the form's text
            frmEdit.Text = StringTable.GetString(-2071417214)

            'Clear the displayed icon
            frmEdit.Icon = Nothing

            'Clear the other information
            frmEdit.GetOkButton().Text = StringTable.GetString(-2071417185)
            frmEdit.GetNameTextBox().Text = String.Empty
            frmEdit.GetShortcutTextBox().Text = String.Empty
            frmEdit.GetTargetTextBox().Text = String.Empty
            frmEdit.GetArgumentsTextBox().Text = String.Empty
            frmEdit.GetWorkingDirectoryTextBox().Text = String.Empty
            ' The default launch mode comes from settings. The target radio button is set to the
            ' opposite value, so exactly one of the two is checked.
            frmEdit.GetShellLinkRadioButton().Checked = CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414461)))
            frmEdit.GetTargetRadioButton().Checked = Not frmEdit.GetShellLinkRadioButton().Checked

            'Display the form
            If frmEdit.ShowDialog = Windows.Forms.DialogResult.OK Then
                'If the form returns OK:

                Me.Cursor = Cursors.WaitCursor
                ' All fields are trimmed except arguments, matching the trim rules EditShortcut
                ' uses.
                Dim shortcut As New XmlShortcut
                shortcut.Text = frmEdit.GetNameTextBox().Text.Trim
                shortcut.Shortcut = frmEdit.GetShortcutTextBox().Text.Trim
                shortcut.Target = frmEdit.GetTargetTextBox().Text.Trim
                shortcut.Arguments = frmEdit.GetArgumentsTextBox().Text     'Don't trim - arguments is allowed to have whitespace on both sides
                shortcut.WorkingDirectory = frmEdit.GetWorkingDirectoryTextBox().Text.Trim
                shortcut.LaunchShellShortcut = frmEdit.GetShellLinkRadioButton().Checked

                'Check to see if the shortcut already exists in the list
                If Not _layout.Contains(shortcut) Then
                    'When it doesn't:

                    'Add the shortcut
                    _layout.Add(shortcut)

                    'Create the button
                    cbNew = CreateButton(shortcut)

                    ' Buttons without an image take their background, foreground and text
                    ' alignment from one group of settings. Buttons with an image take their
                    ' colors from a second pair.
                    If cbNew.GetNoImage Then
                        cbNew.BackColor = CType(_settings.GetValue(StringTable.GetString(-2071417731)), Color)
                        Dim tmpColor As Color = CType(_settings.GetValue(StringTable.GetString(-2071417731)), Color)
                        ' Visual-style background drawing is turned on when the chosen color
                        ' equals either of two fixed ARGB values or is the system Control color.
                        ' For any other color it is turned off.
                        cbNew.UseVisualStyleBackColor = (tmpColor.ToArgb = -986896) OrElse
                           (tmpColor.ToArgb = -1250856) OrElse
                           (tmpColor.ToKnownColor = KnownColor.Control)
                        cbNew.ForeColor = CType(_settings.GetValue(StringTable.GetString(-2071417839)), Color)

                        Dim alignment As Object = _settings.GetValue(StringTable.GetString(-2071417807))
                        ' The setting is compared as an Object against three strings. If it
                        ' matches none of them, TextAlign keeps whatever CreateButton gave it.
                        If alignment = StringTable.GetString(-2071414022) Then
                            cbNew.TextAlign = ContentAlignment.BottomLeft
                        ElseIf alignment = StringTable.GetString(-2071417592) Then
                            cbNew.TextAlign = ContentAlignment.BottomCenter
                        ElseIf alignment = StringTable.GetString(-2071414095) Then
                            cbNew.TextAlign = ContentAlignment.BottomRight
                        End If

                    Else
                        ' Same color rules as above, using the settings for buttons that have an
                        ' image.
                        cbNew.BackColor = CType(_settings.GetValue(StringTable.GetString(-2071417789)), Color)
                        Dim tmpColor As Color = CType(_settings.GetValue(StringTable.GetString(-2071417789)), Color)
                        cbNew.UseVisualStyleBackColor = (tmpColor.ToArgb = -986896) OrElse
                           (tmpColor.ToArgb = -1250856) OrElse
                           (tmpColor.ToKnownColor = KnownColor.Control)
                        cbNew.ForeColor = CType(_settings.GetValue(StringTable.GetString(-2071417766)), Color)
                    End If

                    'Display the new button
                    GetFlowPanel().Controls.Add(cbNew)
                    ' The style is applied after the button joins the panel. Focus then makes the
                    ' new button the ActiveControl, which later menu actions work on.
                    cbNew.ApplyStyle(_buttonStyle)
                    cbNew.Focus()

                    'Resize the buttons
                    ResizeButtons()

                    ResizeCoolbar(False)

                End If  'Shortcut exists

                ' This runs whenever the dialog returns OK, even when the shortcut already existed
                ' and nothing was added.
                SaveShortcuts()
            End If
            frmEdit = Nothing
        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071417179) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            ' Cleared here so that a failure anywhere above still ends the adding state.
            _isAdding = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Edits the focused button's Link object in place through the shared shortcut dialog, then
    ''' refreshes the button's look, tooltip and sizes and saves.
    ''' </summary>
    Private Sub EditShortcut(ByVal sender As Object, ByVal e As EventArgs) Handles _editItemMenuItem.Click
        Dim cbButton As CoolbarButton
        Dim frmEdit As frmShortcut

        Try
            Me.Cursor = Cursors.WaitCursor
            _isEditing = True

            ' The edit item is enabled only while ActiveControl is a CoolbarButton. If this cast
            ' fails anyway, the Catch reports it.
            cbButton = CType(Me.ActiveControl, CoolbarButton)
            frmEdit = My.Forms.frmShortcut

            'Set the form's title
            frmEdit.Text = cbButton.Link.Text

            'Set the form's icon to the button's icon (if any)
            If IsNothing(cbButton.Image) Then
                frmEdit.Icon = Nothing
            Else
                ' The dialog's icon comes from the button only when the button has an image.
                frmEdit.Icon = cbButton.GetIcon
            End If

            frmEdit.GetOkButton().Text = StringTable.GetString(-2071417277)

            'Set the rest of the form's info to the current shortcut's info
            frmEdit.GetNameTextBox().Text = cbButton.Link.Text
            ' The dialog fields are loaded from the current link, so cancelling leaves the link
            ' unchanged.
            frmEdit.GetShortcutTextBox().Text = cbButton.Link.Shortcut
            frmEdit.GetTargetTextBox().Text = cbButton.Link.Target
            frmEdit.GetArgumentsTextBox().Text = cbButton.Link.Arguments
            frmEdit.GetWorkingDirectoryTextBox().Text = cbButton.Link.WorkingDirectory
            frmEdit.GetShellLinkRadioButton().Checked = cbButton.Link.LaunchShellShortcut
            frmEdit.GetTargetRadioButton().Checked = Not frmEdit.GetShellLinkRadioButton().Checked

            'Display the form
            If frmEdit.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor

                'Reload the button's info
                cbButton.Link.Text = frmEdit.GetNameTextBox().Text.Trim
                cbButton.Link.Shortcut = frmEdit.GetShortcutTextBox().Text.Trim
                cbButton.Link.Target = frmEdit.GetTargetTextBox().Text.Trim
                cbButton.Link.Arguments = frmEdit.GetArgumentsTextBox().Text
                cbButton.Link.WorkingDirectory = frmEdit.GetWorkingDirectoryTextBox().Text.Trim
                cbButton.Link.LaunchShellShortcut = frmEdit.GetShellLinkRadioButton().Checked

                'Update the image and size
                cbButton.ApplyStyle(_buttonStyle)

                'Update the tooltip
                _infoToolTip.SetToolTip(cbButton, cbButton.Link.Text)

                ' Changed text can change a button's size, so the buttons and the bar are resized
                ' before saving.
                ResizeButtons()
                ResizeCoolbar(False)
                SaveShortcuts()
            End If
            frmEdit = Nothing

        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071417272) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            ' Cleared on every path, including after a failure.
            _isEditing = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DeleteShortcut(ByVal sender As Object, ByVal e As EventArgs) Handles _removeItemMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' IsUpdating stays set through the prompt and the removal. The Finally block clears
            ' it.
            IsUpdating = True

            Dim cbButton As CoolbarButton = CType(Me.ActiveControl, CoolbarButton)
            ' blnNoLink is true when both target and shortcut are empty. It and whether the button
            ' has a name choose one of four prompts. For example, a button named "Notes" with no
            ' target and no shortcut gets the no-link prompt with "Notes" placed between two fixed
            ' strings.
            Dim blnNoLink As Boolean = (cbButton.Link.Target = String.Empty) AndAlso (cbButton.Link.Shortcut = String.Empty)
            If MsgBox(StringTable.GetString(-2071417227) &
                      IIf(blnNoLink,
                          IIf(cbButton.Link.Text <> String.Empty,
                              StringTable.GetString(-2071417314) & cbButton.Link.Text & StringTable.GetString(-2071417295), StringTable.GetString(-2071417287)),
                          IIf(cbButton.Link.Text <> String.Empty,
                              StringTable.GetString(-2071416859) & cbButton.Link.Text & StringTable.GetString(-2071417295), StringTable.GetString(-2071416844))) &
                          StringTable.GetString(-2071416948), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                ' The link leaves _layout first. Then the same focused button is taken out of the
                ' panel and disposed, and the remaining buttons are resized and saved.
                _layout.Remove(cbButton.Link)
                GetFlowPanel().Controls.Remove(Me.ActiveControl)
                cbButton.Dispose()
                ResizeButtons()
                ResizeCoolbar(False)
                SaveShortcuts()

            End If

        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071416940) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            IsUpdating = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the focused button's shortcut file, target file or target folder by starting a fixed
    ''' program with the path wrapped in two fixed strings.
    ''' </summary>
    Private Sub OpenShortcutTarget(ByVal sender As Object, ByVal e As EventArgs) Handles _browseMenuItem.Click
        Dim cbSelected As CoolbarButton
        Dim xsSC As XmlShortcut
        Dim strOpen As String

        Try
            Me.Cursor = Cursors.WaitCursor

            'Get the current button and the corresponding shortcut
            cbSelected = CType(Me.ActiveControl, CoolbarButton)
            strOpen = String.Empty
            ' With a file present, the shortcut file is preferred when LaunchShellShortcut is set,
            ' its name has a certain extension and it exists. Otherwise the target file is used.
            xsSC = cbSelected.Link

            'Run the shortcut
            If IO.File.Exists(xsSC.Target) OrElse IO.File.Exists(xsSC.Shortcut) Then
                'Determine if the actual shortcut exists
                If xsSC.LaunchShellShortcut AndAlso xsSC.Shortcut.ToLower.EndsWith(StringTable.GetString(-2071416912)) AndAlso
                   IO.File.Exists(xsSC.Shortcut) Then
                    'Use the actual shortcut
                    strOpen = xsSC.Shortcut
                ElseIf IO.File.Exists(xsSC.Target) Then
                    'Use the target instead
                    strOpen = xsSC.Target
                Else
                    ' Reached when only the shortcut file exists but the launch flag is off or the
                    ' extension does not match. For example, with LaunchShellShortcut False, a
                    ' missing target and an existing shortcut, this error is raised.
                    Throw New Exception(StringTable.GetString(-2071417019))
                End If

                Process.Start(StringTable.GetString(-2071416180), StringTable.GetString(-2071416246) & strOpen & StringTable.GetString(-2071416167))

            Else    'When the shortcut target is a folder

                ' Neither path is an existing file. The target is opened only if it is an existing
                ' directory; otherwise the same error is raised.
                If IO.Directory.Exists(xsSC.Target) Then
                    ' Folders are opened with the same program and wrapping as files.
                    Process.Start(StringTable.GetString(-2071416180), StringTable.GetString(-2071416246) & xsSC.Target & StringTable.GetString(-2071416167))
                Else
                    Throw New Exception(StringTable.GetString(-2071417019))
                End If

            End If
            xsSC = Nothing

        Catch ex As Exception
            ' Unlike the other handlers here, errors are shown as an exclamation and are not
            ' logged.
            MsgBox(StringTable.GetString(-2071417559) & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub OnPlaceholderClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub AddListedItem(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles _browsePathMenuItem.DropDownItemClicked
        ' A file or folder picked from the folder listing is added from disk like a dropped file,
        ' and shortcuts are saved only when it was added.
        If TypeOf e.ClickedItem Is RecentFileMenuItem Then
            If Me.AddShortcuts(New String() {CType(e.ClickedItem, RecentFileMenuItem).GetFullPath}) Then SaveShortcuts()
        End If
    End Sub
#End Region

#Region "Display Handlers"

    ''' <summary>
    ''' Removes every button from this dock after a confirmation that names the dock position.
    ''' </summary>
    Private Sub ClearAllShortcuts(ByVal sender As Object, ByVal e As EventArgs) Handles _clearItemsMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            IsUpdating = True

            If MsgBox(StringTable.GetString(-2071416969) & _dockPosition.ToString & StringTable.GetString(-2071417043),
                      MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The list returned by GetShortcuts(True) is cleared before the buttons are
                ' disposed.
                _layout.GetShortcuts(True).Clear()
                ' Layout is suspended so the panel does not re-flow after each removal.
                ' ResumeLayout(True) below does one layout pass at the end.
                GetFlowPanel().SuspendLayout()
                ' The controls are copied to an array first. Disposing a control removes it from
                ' its parent's Controls collection, which would otherwise change the collection
                ' during the loop.
                For Each button As Control In GetFlowPanel().Controls.Cast(Of Control)().ToArray()
                    button.Dispose()
                Next
                GetFlowPanel().Controls.Clear()
                GetFlowPanel().ResumeLayout(True)
                ' There is no ResizeButtons call here because no buttons remain.
                ResizeCoolbar(False)
                SaveShortcuts()
            End If

        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071417027) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            IsUpdating = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub RefreshLayout(ByVal sender As Object, ByVal e As EventArgs) Handles _refreshMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            IsUpdating = True
            ' The only call in this file that passes True to ResizeCoolbar. IsUpdating is set
            ' around it and cleared in the Finally block.
            ResizeCoolbar(True)
        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071420712) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            IsUpdating = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub OnReservedClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub ArrangeButtons(ByVal sender As Object, ByVal e As EventArgs) Handles _arrangeItemsMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The current shortcuts are saved before the arrange dialog opens, but only when
            ' _shortcutsDirty is set.
            If _shortcutsDirty Then SaveShortcuts()
            ' The flag is set after the optional save and cleared in the Finally block.
            _isArranging = True

            Dim frmArr As frmArrange = My.Forms.frmArrange
            frmArr.Text = StringTable.GetString(-2071420793) & _dockPosition.ToString & StringTable.GetString(-2071420792)
            ' If LoadButtons returns False, the dialog is skipped. The Finally block still clears
            ' _isArranging and restores the cursor.
            If Not frmArr.LoadButtons(Me) Then Exit Sub
            frmArr.ShowDialog()
            frmArr = Nothing

        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071420775) & _dockPosition.ToString & StringTable.GetString(-2071420750) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            _isArranging = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Does not change the setting directly. It flips a checkbox on frmMain, found by searching all
    ''' nested controls for a name made of a fixed prefix plus the dock position, and any effect
    ''' comes from that checkbox's own handling. If no match is found, indexing the empty result
    ''' throws and the Catch reports it. The menu's check mark is read again from settings the next
    ''' time the menu opens.
    ''' </summary>
    Private Sub ToggleStretch(ByVal sender As Object, ByVal e As EventArgs) Handles _stretchMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim chkDock As CheckBox = CType(My.Forms.frmMain.Controls.Find(StringTable.GetString(-2071420853) & _dockPosition.ToString, True)(0), CheckBox)
            chkDock.Checked = Not chkDock.Checked

        Catch ex As Exception
            Dim s As String = StringTable.GetString(-2071420838) & ex.Message
            AppSettings.Log(s & StringTable.GetString(-2071413321) & ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(s, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#End Region
End Class
