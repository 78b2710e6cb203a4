' Lays out a docked bar of shortcut buttons held in a flow panel. It builds the buttons from the
' saved layout, gives them a common size, and then sizes and places the form on one edge of a
' chosen screen. RebuildToolbar and AddShortcuts fill the panel and then call ResizeCoolbar, which
' may call ResizeButtons first; RefreshCoolbar and HideAndRefit reach ResizeCoolbar through
' UpdateLayout. Side options are read from the application settings store on each layout, while
' colors, text alignment and the screen come from the bar's own _settings. Buttons without an
' image form a separate group with their own colors and text alignment, and SaveShortcuts writes
' the panel order back to _layout.
Option Strict On
Option Explicit On
Option Infer On

Imports System.IO

Partial Public Class Coolbar
    Inherits Form

#Region " Friend Variables "

#End Region

#Region " Methods "

    ''' <summary>
    ''' Replaces every button in the panel with new ones made from the layout's shortcut list, then
    ''' lays out the bar and reapplies colors and text alignment from settings. The colors come last
    ''' because the setters only touch buttons already in the panel.
    ''' </summary>
    Friend Sub RebuildToolbar()

        Dim XmlShortcuts As List(Of XmlShortcut) = Me._layout.GetShortcuts(False)

        Me.GetFlowPanel().SuspendLayout()
        ' The controls are copied to an array first because disposing a child control removes it
        ' from its parent's Controls collection, which would break enumeration over the live
        ' collection; Clear then empties whatever remains.
        For Each button As Control In Me.GetFlowPanel().Controls.Cast(Of Control)().ToArray()
            button.Dispose()
        Next
        Me.GetFlowPanel().Controls.Clear()

        Dim MessageArray(4) As String
        MessageArray(0) = StringTable.GetString(-2071417691)
        MessageArray(1) = Me.Name
        MessageArray(2) = StringTable.GetString(-2071412790)
        MessageArray(3) = Me._dockPosition.ToString
        MessageArray(4) = StringTable.GetString(-2071417674)
        AppSettings.Log(String.Concat(MessageArray), False, AppSettings.LogLevel.Information)

        For Each _XmlShortcut As XmlShortcut In XmlShortcuts
            GetFlowPanel().Controls.Add(CreateButton(_XmlShortcut))
        Next

        ' Layout is resumed before ResizeCoolbar so the panel's preferred size reflects the new
        ' buttons, and True has the buttons measured again.
        GetFlowPanel().ResumeLayout(True)
        ResizeCoolbar(True)

        ' Focus moves to the first button only when one exists, so an empty layout leaves the
        ' selection alone.
        If GetFlowPanel().Controls.Count > 0 Then
            GetFlowPanel().Controls(0).Select()
        End If

        ' Set backcolor, forecolor & text alignment specified in settings.
        Try
            ' Each read is guarded separately, so a missing or unconvertible setting falls back to
            ' a system color for that item only and the other items still load.
            Me.SetButtonBackColor(CType(_settings.GetValue(StringTable.GetString(-2071417789)), Color))
        Catch
            SetButtonBackColor(Color.FromKnownColor(KnownColor.Control))
        End Try

        Try
            Me.SetButtonForeColor(CType(_settings.GetValue(StringTable.GetString(-2071417766)), Color))
        Catch
            SetButtonForeColor(Color.FromKnownColor(KnownColor.ControlText))
        End Try

        Try
            Me.SetOtherButtonBackColor(CType(_settings.GetValue(StringTable.GetString(-2071417731)), Color))
        Catch
            SetOtherButtonBackColor(Color.FromKnownColor(KnownColor.Control))
        End Try

        Try
            Me.SetOtherButtonForeColor(CType(_settings.GetValue(StringTable.GetString(-2071417839)), Color))
        Catch
            SetOtherButtonForeColor(Color.FromKnownColor(KnownColor.ControlText))
        End Try

        Try
            SetTextAlignment(CStr(_settings.GetValue(StringTable.GetString(-2071417807))))
        Catch
            ' A bad alignment value falls back to the setting's own default value rather than to a
            ' fixed alignment.
            SetTextAlignment(CStr(_settings.GetDefaultValue(StringTable.GetString(-2071417807))))
        End Try

    End Sub

    ''' <summary>
    ''' Gives the buttons common sizes. Icon-only styles and any Top or Bottom bar take the first
    ''' branch, where only buttons without an image get a fixed size. Side-docked bars in other
    ''' styles take the second branch, where every button gets the width of the widest one. Every
    ''' control in the panel is read as a CoolbarButton.
    ''' </summary>
    Friend Sub ResizeButtons()

        With Me.GetFlowPanel()
            Try
                .SuspendLayout()
                Dim maxSize As New Size(0, 0)

                ' In this branch maxSize stays 0 by 0, so an image button whose minimum width is
                ' not 0 is given a zero minimum size and sizes to its own content.
                If Me._buttonStyle = CoolbarButton.ButtonStyles.LargeIcon OrElse Me._buttonStyle = CoolbarButton.ButtonStyles.SmallIcon OrElse Me._dockPosition = DockPosition.Top OrElse Me._dockPosition = DockPosition.Bottom Then
                    For Each button As CoolbarButton In .Controls
                        If button.GetNoImage() Then
                            ' Buttons without an image lose their text and get a fixed size of 14
                            ' along the bar's run and 40 or 24 across it, depending on whether the
                            ' style is large or small.
                            button.Text = String.Empty
                            If _dockPosition = DockPosition.Top OrElse _dockPosition = DockPosition.Bottom Then
                                If _buttonStyle = CoolbarButton.ButtonStyles.LargeIcon OrElse _buttonStyle = CoolbarButton.ButtonStyles.LargeIconText Then
                                    button.MinimumSize = New Size(14, 40)
                                Else
                                    button.MinimumSize = New Size(14, 24)
                                End If
                            Else
                                If _buttonStyle = CoolbarButton.ButtonStyles.LargeIcon OrElse _buttonStyle = CoolbarButton.ButtonStyles.LargeIconText Then
                                    button.MinimumSize = New Size(40, 14)
                                Else
                                    button.MinimumSize = New Size(24, 14)
                                End If
                            End If
                        Else
                            If Not button.MinimumSize.Width = maxSize.Width Then button.MinimumSize = maxSize
                        End If
                    Next
                    ' Exit Sub leaves from inside the Try, so the Finally block still resumes
                    ' layout.
                    Exit Sub
                End If

                ' Worked example: measured widths of 80, 120 and 95 give maxSize.Width 120. The
                ' height found here is then replaced by the style's fixed height, so a
                ' SmallIconText bar gives 120 by 24.
                For Each button As CoolbarButton In .Controls
                    If button.GetMeasuredWidth() > maxSize.Width Then maxSize.Width = button.GetMeasuredWidth()
                    If button.Height > maxSize.Height Then maxSize.Height = button.Height
                Next

                If _buttonStyle = CoolbarButton.ButtonStyles.SmallIcon OrElse _buttonStyle = CoolbarButton.ButtonStyles.SmallIconText Then
                    maxSize.Height = 24
                Else
                    maxSize.Height = 40
                End If

                For Each button As CoolbarButton In .Controls
                    ' Image buttons are pinned to exactly maxSize, and the comparison avoids
                    ' setting an unchanged size. Buttons without an image keep the common width
                    ' but are 24 high with text and 14 without.
                    If Not button.GetNoImage() Then
                        If button.MinimumSize <> maxSize Then
                            button.MinimumSize = maxSize
                            button.MaximumSize = maxSize
                        End If
                    Else
                        If button.Text <> String.Empty Then
                            button.MinimumSize = New Size(maxSize.Width, 24)
                            button.MaximumSize = New Size(maxSize.Width, 24)
                        Else
                            button.MinimumSize = New Size(maxSize.Width, 14)
                            button.MaximumSize = New Size(maxSize.Width, 14)
                        End If
                    End If
                Next
            Catch ex As Exception
                Dim message As String = String.Concat(StringTable.GetString(-2071417391), ex.Message)
                AppSettings.Log(String.Concat(message, StringTable.GetString(-2071413321), ex.ToString()), True, AppSettings.LogLevel.Error)
                MsgBox(message, MsgBoxStyle.Critical)
            Finally
                .ResumeLayout(True)
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Puts the bar on its edge of its chosen screen, sized to its buttons and following the
    ''' stretch, center, reverse and scroll options of its side. With sizeButtons set, the buttons
    ''' are measured again first.
    ''' </summary>
    Friend Sub ResizeCoolbar(ByVal sizeButtons As Boolean)

        Try
            If sizeButtons Then ResizeButtons()

            ' Each option is a list of side names, and the bar follows those that name its side.
            Dim side As String = _dockPosition.ToString
            Dim isVertical As Boolean = _dockPosition = DockPosition.Left OrElse _dockPosition = DockPosition.Right
            ' Contains is a substring test on the stored text, so a side matches wherever its name
            ' appears in it.
            Dim stretch As Boolean = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414075)).ToString.Contains(side)
            Dim center As Boolean = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414172)).ToString.Contains(side)
            Dim reverse As Boolean = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414215)).ToString.Contains(side)
            Dim scrollable As Boolean = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413794)).ToString.Contains(side)

            ' Entry 0 of the screen list is the current screen and entry n is screen n. A screen
            ' that is no longer attached falls back to entry 0.
            Dim screens() As Screen = Screen.AllScreens
            ' Worked example: with two screens, a stored 2 selects screens(1). A stored 0 or 3 is
            ' out of range and becomes PrimaryScreenIndex() + 1, which the lookup below turns back
            ' into the zero-based primary index.
            Dim screenIndex As Integer = CInt(_settings.GetValue(StringTable.GetString(-2071418312)))
            If screenIndex < 1 OrElse screenIndex > screens.Length Then screenIndex = AppSettings.PrimaryScreenIndex() + 1
            ApplyWorkingArea(screens(screenIndex - 1))

            ' Top and Bottom bars run left to right, Left and Right bars top down. Reverse runs
            ' them from the far end.
            With Me.GetFlowPanel()
                If isVertical Then
                    .FlowDirection = If(reverse, FlowDirection.BottomUp, FlowDirection.TopDown)
                Else
                    .FlowDirection = If(reverse, FlowDirection.RightToLeft, FlowDirection.LeftToRight)
                End If
                .AutoScroll = scrollable
            End With

            ' The bar is as long as its buttons. Stretch makes it as long as the edge. A scrollable
            ' bar longer than the edge is cut to it and gets room for its scroll bar.
            Dim barSize As Size = Me.GetFlowPanel().GetPreferredSize(Size.Empty)
            Dim edgeLength As Integer = If(isVertical, _areaHeight, _areaWidth)
            Dim barLength As Integer = If(isVertical, barSize.Height, barSize.Width)
            ' Worked example: a scrollable Left bar whose buttons need 1500 pixels on a 1040-pixel
            ' edge is cut to 1040 high and widened by the vertical scroll bar width; without
            ' scrolling it keeps 1500.
            Dim isCut As Boolean = scrollable AndAlso barLength > edgeLength
            If stretch OrElse isCut Then barLength = edgeLength
            ' AutoSize is turned off whenever the length is forced, so the explicit Size set next
            ' is not replaced by the preferred size.
            SetSizable(Not (stretch OrElse isCut))
            If isVertical Then
                Me.Size = New Size(barSize.Width + If(isCut, SystemInformation.VerticalScrollBarWidth, 0), barLength)
            Else
                Me.Size = New Size(barLength, barSize.Height + If(isCut, SystemInformation.HorizontalScrollBarHeight, 0))
            End If

            ' The bar starts at the near end of the edge, in its middle when centered, or at its
            ' far end when reversed, and lies against the edge itself.
            Dim edgeStart As Integer = If(isVertical, _areaTop, _areaLeft)
            Dim barStart As Integer = edgeStart
            If center Then
                ' Centering wins over reverse for placement, though reverse still sets the flow
                ' direction. Example: a 400-high bar on an edge that starts at 0 and is 1040 long
                ' starts at 320 when centered and at 640 when reversed.
                barStart = edgeStart + (edgeLength - If(isVertical, Me.Height, Me.Width)) \ 2
            ElseIf reverse Then
                barStart = edgeStart + edgeLength - If(isVertical, Me.Height, Me.Width)
            End If
            Select Case _dockPosition
                Case DockPosition.Top : Me.Location = New Point(barStart, _areaTop)
                ' Bottom and Right bars subtract their own size so that their outer side touches
                ' the far side of the working area.
                Case DockPosition.Bottom : Me.Location = New Point(barStart, _areaTop + _areaHeight - Me.Height)
                Case DockPosition.Left : Me.Location = New Point(_areaLeft, barStart)
                Case DockPosition.Right : Me.Location = New Point(_areaLeft + _areaWidth - Me.Width, barStart)
            End Select
        Catch ex As Exception
            Dim message As String = String.Concat(StringTable.GetString(-2071417391), ex.Message)
            AppSettings.Log(String.Concat(message, StringTable.GetString(-2071413321), ex.ToString()), True, AppSettings.LogLevel.Error)
            MsgBox(message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' True lets the bar and its panel grow and shrink with the buttons. False leaves the length
    ''' to the layout, so a stretched bar keeps the edge length and a cut one scrolls.
    ''' </summary>
    Friend Sub SetSizable(ByVal sizable As Boolean)

        Me.AutoSize = sizable
        Me.GetFlowPanel().AutoSize = sizable

    End Sub

    ''' <summary>
    ''' Reads the always-visible and pinned-on-top lists for the bar's side again, then lays the
    ''' bar out.
    ''' </summary>
    Friend Sub UpdateLayout(ByVal sizeButtons As Boolean)

        ' A list that cannot be read counts as not naming the side, as in LoadBars.
        Try
            _isAlwaysVisible = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413767)).ToString().Contains(_dockPosition.ToString())
        Catch
            _isAlwaysVisible = False
        End Try

        Try
            _pinnedOnTop = My.Application.SettingsStore.GetValue(StringTable.GetString(-2071413867)).ToString().Contains(_dockPosition.ToString())
        Catch
            _pinnedOnTop = False
        End Try

        ResizeCoolbar(sizeButtons)

    End Sub

    ''' <summary>
    ''' Reads the settings of the bar's side again and lays it out. With restyle set, every button
    ''' takes the width limit and style again and is measured anew.
    ''' </summary>
    Friend Sub RefreshCoolbar(ByVal restyle As Boolean)

        ' The style is kept per side, so a bar that moved takes the style of its new side. If it
        ' cannot be read, the bar keeps its style.
        Try
            ' The key is the style setting name followed by the side name, and the stored value is
            ' cast to the style enum.
            _buttonStyle = CType(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071418325) & _dockPosition.ToString()), CoolbarButton.ButtonStyles)
        Catch
        End Try

        ' The width limit is set before the style is applied, and restyle is passed on so the
        ' buttons are measured again only after they have changed.
        If restyle Then
            For Each button As CoolbarButton In Me.GetFlowPanel().Controls
                button.SetMaximumWidth(MaxButtonWidth)
                button.ApplyStyle(_buttonStyle)
            Next
        End If

        UpdateLayout(restyle)

    End Sub

    ''' <summary>
    ''' After the displays change, the bar is hidden at once and fitted to its screen again. The
    ''' pointer shows it there the next time it reaches the edge.
    ''' </summary>
    Friend Sub HideAndRefit(ByVal sizeButtons As Boolean)

        HideBar(True)
        UpdateLayout(sizeButtons)

    End Sub

    ''' <summary>
    ''' Adds a button for each given path not already in the layout and returns True when at least
    ''' one was added. Empty paths and paths that _layout.Contains already holds are skipped. An
    ''' error on one path is reported and the loop moves on; an error outside the loop skips the
    ''' Return, so the function yields False. IsUpdating and the cursor are reset in Finally on
    ''' every path.
    ''' </summary>
    Friend Function AddShortcuts(ByVal paths As String()) As Boolean

        Try
            Me.IsUpdating = True
            Me.Cursor = Cursors.WaitCursor
            Dim anyAdded As Boolean = False
            ' Whether links are resolved is read once for the whole batch and passed to each
            ' XmlShortcut.
            Dim resolveLinks As Boolean = CBool(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414461)))
            Me.GetFlowPanel().SuspendLayout()

            For Each path As String In paths
                Try
                    If path = String.Empty Then Continue For

                    Dim shortcut As New XmlShortcut(path, resolveLinks)
                    If Not _layout.Contains(shortcut) Then
                        Dim button As CoolbarButton = CreateButton(shortcut)
                        ' New buttons take the image-button colors and the same visual-style rule
                        ' that SetButtonBackColor uses.
                        button.BackColor = CType(_settings.GetValue(StringTable.GetString(-2071417789)), Color)
                        Dim buttonColor As Color = CType(_settings.GetValue(StringTable.GetString(-2071417789)), Color)
                        button.UseVisualStyleBackColor = buttonColor.ToArgb = -986896 OrElse buttonColor.ToArgb = -1250856 OrElse buttonColor.ToKnownColor = KnownColor.Control
                        button.ForeColor = CType(_settings.GetValue(StringTable.GetString(-2071417766)), Color)
                        ' The shortcut goes into the layout as well as the panel, so a later path
                        ' naming the same shortcut in this batch is found by Contains and skipped.
                        _layout.Add(button.Link)
                        GetFlowPanel().Controls.Add(button)
                        If Not anyAdded Then anyAdded = True
                    End If
                    ' DoEvents lets the window process messages between paths during a long batch.
                    Application.DoEvents()
                Catch ex As Exception
                    Dim message As String = StringTable.GetString(-2071417466) & ex.Message
                    AppSettings.Log(message & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Error)
                    MsgBox(message, MsgBoxStyle.Critical)
                End Try
            Next

            ' ResizeButtons runs directly here, so ResizeCoolbar is told not to size the buttons a
            ' second time; afterward the last control in the panel is selected.
            GetFlowPanel().ResumeLayout(True)
            ResizeButtons()
            ResizeCoolbar(False)
            If GetFlowPanel().Controls.Count > 0 Then GetFlowPanel().Controls(GetFlowPanel().Controls.Count - 1).Select()
            Return anyAdded
        Catch ex As Exception
            Dim message As String = StringTable.GetString(-2071417444) & ex.Message
            AppSettings.Log(message & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Error)
            MsgBox(message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            IsUpdating = False
        End Try

    End Function

    ''' <summary>
    ''' Writes the panel's order back to _layout. The list from GetShortcuts(True) is cleared, then
    ''' each button's Link is added in panel order and its TabIndex set to that position, so tab
    ''' order follows the visible order. _shortcutsDirty is cleared only after Save returns; on
    ''' failure it stays set and the error is logged and shown.
    ''' </summary>
    Friend Sub SaveShortcuts()

        Try
            Me._layout.GetShortcuts(True).Clear()
            For i As Integer = 0 To Me.GetFlowPanel().Controls.Count - 1
                Me._layout.Add(CType(Me.GetFlowPanel().Controls(i), CoolbarButton).Link)
                GetFlowPanel().Controls(i).TabIndex = i
            Next

            Dim MessageArray(4) As String
            MessageArray(0) = StringTable.GetString(-2071417423)
            MessageArray(1) = Me.Name
            MessageArray(2) = StringTable.GetString(-2071412790)
            MessageArray(3) = _dockPosition.ToString
            MessageArray(4) = StringTable.GetString(-2071417533)
            AppSettings.Log(String.Concat(MessageArray), True, AppSettings.LogLevel.Information)
            _layout.Save(String.Empty)
            _shortcutsDirty = False
        Catch ex As Exception
            Dim MessageArray(5) As String
            MessageArray(0) = StringTable.GetString(-2071417512)
            MessageArray(1) = Me.Name
            MessageArray(2) = StringTable.GetString(-2071412790)
            MessageArray(3) = _dockPosition.ToString
            MessageArray(4) = StringTable.GetString(-2071417484)
            MessageArray(5) = ex.Message
            Dim message As String = String.Concat(MessageArray)
            AppSettings.Log(message & StringTable.GetString(-2071413321) & ex.ToString(), True, AppSettings.LogLevel.Error)
            MsgBox(message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Friend Sub SetPanelBackColor(ByVal newColor As Color)

        Me.GetFlowPanel().BackColor = newColor
        ' Refresh repaints the whole form so the new panel color shows at once.
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Applies only to buttons with an image. UseVisualStyleBackColor is on only when the color
    ''' equals one of two fixed ARGB values or is the known Control color; any other color turns it
    ''' off so the BackColor is painted.
    ''' </summary>
    Friend Sub SetButtonBackColor(ByVal newColor As Color)

        For Each button As CoolbarButton In Me.GetFlowPanel().Controls
            If Not button.GetNoImage() Then
                If button.BackColor <> newColor Then button.BackColor = newColor
                button.UseVisualStyleBackColor = newColor.ToArgb = -986896 OrElse newColor.ToArgb = -1250856 OrElse newColor.ToKnownColor = KnownColor.Control
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only image buttons change; buttons without an image are left to SetOtherButtonForeColor.
    ''' </summary>
    Friend Sub SetButtonForeColor(ByVal newColor As Color)

        For Each button As CoolbarButton In Me.GetFlowPanel().Controls
            If Not button.GetNoImage() Then
                If button.ForeColor <> newColor Then button.ForeColor = newColor
            End If
        Next

    End Sub

    ''' <summary>
    ''' Uses the same color and visual-style rule as SetButtonBackColor, applied only to buttons
    ''' without an image.
    ''' </summary>
    Friend Sub SetOtherButtonBackColor(ByVal newColor As Color)

        For Each button As CoolbarButton In Me.GetFlowPanel().Controls
            If button.GetNoImage() Then
                If button.BackColor <> newColor Then button.BackColor = newColor
                button.UseVisualStyleBackColor = newColor.ToArgb = -986896 OrElse newColor.ToArgb = -1250856 OrElse newColor.ToKnownColor = KnownColor.Control
            End If
        Next

    End Sub

    Friend Sub SetOtherButtonForeColor(ByVal newColor As Color)

        For Each button As CoolbarButton In Me.GetFlowPanel().Controls
            If button.GetNoImage() Then
                If button.ForeColor <> newColor Then button.ForeColor = newColor
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only buttons without an image are aligned, to one of three bottom alignments chosen by
    ''' comparing the text with three table strings; any other value leaves TextAlign as it was.
    ''' </summary>
    Friend Sub SetTextAlignment(ByVal alignment As String)

        For Each button As CoolbarButton In Me.GetFlowPanel().Controls
            If button.GetNoImage() Then
                Select Case alignment
                    Case StringTable.GetString(-2071414022)
                        button.TextAlign = ContentAlignment.BottomLeft
                    Case StringTable.GetString(-2071417592)
                        button.TextAlign = ContentAlignment.BottomCenter
                    Case StringTable.GetString(-2071414095)
                        button.TextAlign = ContentAlignment.BottomRight
                End Select
            End If
        Next

    End Sub

#End Region

End Class
