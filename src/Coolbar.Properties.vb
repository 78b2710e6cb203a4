' Exposes this bar's layout values to other code and keeps the main form's controls for this bar
' in step with it. DockThickness reads PointerDistance capped by the bar's size on its docked
' axis, and ApplyWorkingArea copies a screen's working area into four fields. PopulateScreenList
' and RestoreControlStates find their controls on frmMain by a string-table prefix joined to this
' bar's Name.
Partial Public Class Coolbar
    Inherits Form

    ' The button panel under the name the rest of the code uses for it.
    Friend Function GetFlowPanel() As FlowLayoutPanel
        Return _flowPanel
    End Function

    Friend Property MaxButtonWidth As Integer
        Get
            Return _maxButtonWidth
        End Get
        Set(value As Integer)
            _maxButtonWidth = value
        End Set
    End Property

    Friend Property DockThickness As Integer
        Get
            Dim isVertical As Boolean = _dockPosition = DockPosition.Left OrElse _dockPosition = DockPosition.Right
            If isVertical Then
                ' Thickness is capped one pixel below the bar's own size on the docked axis, e.g.
                ' PointerDistance 40 on a 30-wide left bar gives 29. PointerDistance below the size
                ' is returned as is.
                Return CInt(IIf(PointerDistance >= Me.Width, Me.Width - 1, PointerDistance))
            Else
                ' Same cap on Height for top and bottom bars, e.g. PointerDistance 50 on a 20-high
                ' bar gives 19.
                Return CInt(IIf(PointerDistance >= Me.Height, Me.Height - 1, PointerDistance))
            End If
        End Get
        Set(value As Integer)
            ' Only the raw value is stored, so the cap follows later resizes when read.
            PointerDistance = value
        End Set
    End Property

    Friend Sub ApplyWorkingArea(ByRef scrn As Screen)
        Dim screenArea = scrn.WorkingArea
        _areaWidth = screenArea.Width
        _areaHeight = screenArea.Height
        _areaLeft = screenArea.Left
        _areaTop = screenArea.Top
    End Sub

    Friend Sub PopulateScreenList()
        AppSettings.IsFillingScreenList = True
        Dim count = Screen.AllScreens.Length
        Dim prevScreenCount = CInt(My.Application.SettingsStore.GetValue(StringTable.GetString(-2071414293)))
        Dim screenIndex = CInt(_settings.GetValue(StringTable.GetString(-2071418312)))
        Dim primaryIndex = AppSettings.PrimaryScreenIndex()

        ' The stored screen count only grows: stored 3 with 2 attached stays 3, so detached
        ' screens keep entries.
        If count > prevScreenCount Then
            My.Application.SettingsStore.SetValue(StringTable.GetString(-2071414293), count)
            prevScreenCount = count
        End If

        Dim ddScreen = DirectCast(My.Forms.frmMain.Controls.Find(StringTable.GetString(-2071417900) & Name, True)(0), ComboBox)
        ddScreen.Items.Clear()
        ddScreen.Items.Add(StringTable.GetString(-2071417885))

        ' Entries are numbered from 1 and added only when more than one screen is remembered,
        ' leaving just the first item otherwise; screens past the current count get an extra
        ' suffix.
        For i = 0 To prevScreenCount - 1
            If prevScreenCount > 1 Then
                If i = primaryIndex Then
                    ddScreen.Items.Add(StringTable.GetString(-2071417859) & CStr(i + 1) & StringTable.GetString(-2071417970))
                Else
                    ddScreen.Items.Add(StringTable.GetString(-2071417859) & CStr(i + 1) & IIf(i + 1 > count, StringTable.GetString(-2071417955), String.Empty))
                End If
            End If
        Next

        ' A saved index past the list falls back to 0, e.g. saved 3 with three items (indices 0 to
        ' 2) gives 0.
        ddScreen.SelectedIndex = CInt(IIf(screenIndex <= ddScreen.Items.Count - 1, screenIndex, 0))
        AppSettings.IsFillingScreenList = False
    End Sub

    Friend Sub RestoreControlStates()
        Try
            ' If Find returns nothing, indexing it throws and the empty Catch skips every later
            ' control.
            Dim chkEnabled = DirectCast(My.Forms.frmMain.Controls.Find(StringTable.GetString(-2071417929) & Name, True)(0), CheckBox)
            chkEnabled.Checked = Enabled
            Dim ddDockPosition = DirectCast(My.Forms.frmMain.Controls.Find(StringTable.GetString(-2071417923) & Name, True)(0), ComboBox)
            ' The combo index is the enum's number, so item order must match DockPosition.
            ddDockPosition.SelectedIndex = CInt(_dockPosition)
            Dim chkShowBorder = DirectCast(My.Forms.frmMain.Controls.Find(StringTable.GetString(-2071418037) & Name, True)(0), CheckBox)
            chkShowBorder.Checked = GetFlowPanel().BorderStyle = BorderStyle.FixedSingle
            Dim btnBackColour = DirectCast(My.Forms.frmMain.Controls.Find(StringTable.GetString(-2071418021) & Name, True)(0), Button)
            btnBackColour.BackColor = GetFlowPanel().BackColor
        Catch
        End Try
    End Sub

End Class
