''' <summary>
''' Form for setting the style of a Coolbar.
''' </summary>
Public Class frmStyle
    ''' <summary>
    ''' The Coolbar object to set the style on.
    ''' </summary>
    Public Bar As Coolbar
    ''' <summary>
    ''' When True, every bar in frmMain.Coolbars is previewed, reverted and saved, and Load, OK,
    ''' Cancel and the apply methods do not read Bar. When False, Bar is the only target.
    ''' FormClosing resets this to False, so a caller that reuses the form must set it again before
    ''' each showing.
    ''' </summary>
    Public bEditAll As Boolean
#Region "Form Primatives"
    ''' <summary>
    ''' Does nothing unless Bar is set or bEditAll is True. Otherwise it sets the caption, marks and
    ''' shows the bars being styled, then fills the swatches and alignment box from stored settings.
    ''' The form therefore starts from what is saved, not from whatever a bar currently displays.
    ''' </summary>
    Private Sub frmStyle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsNothing(Bar) OrElse bEditAll Then
            If bEditAll Then
                ' The all-bars caption is a fixed string. The single-bar caption below puts the
                ' bar's dock position, as text, in front of a fixed suffix.
                Me.Text = Global.StringTable.GetString(-2071404637)
            Else
                Me.Text = Bar._dockPosition.ToString() & Global.StringTable.GetString(-2071404614)
            End If
            'check if the group of bars should be settable
            If bEditAll Then
                ' Only bars whose stored flag, read through CBool, is true are marked and possibly
                ' shown. Other bars are left untouched here, but FormClosing still clears
                ' _isStyling on every bar in this mode.
                For Each _childBar As Coolbar In My.Forms.frmMain.Coolbars
                    ' The stored flag, not Enabled: Mono's ShowDialog disables every open form.
                    If CBool(_childBar._settings.GetValue(StringTable.GetString(-2071417632))) Then
                        ' _isStyling is set before ShowBar is called and stays set until
                        ' FormClosing clears it.
                        _childBar._isStyling = True
                        ' ShowBar runs when the bar is hidden or its fade-out timer is running. A
                        ' visible bar with the timer stopped is left as is.
                        If _childBar.Visible AndAlso Not _childBar._fadeOutTimer.Enabled Then
                        Else
                            _childBar.ShowBar()
                        End If
                    End If
                Next
            Else
                'if only 1 is to be styled then make sure it is shown
                If CBool(Bar._settings.GetValue(StringTable.GetString(-2071417632))) Then
                    ' Same rule as the all-bars loop, applied to Bar alone.
                    Bar._isStyling = True
                    If Bar.Visible AndAlso Not Bar._fadeOutTimer.Enabled Then
                    Else
                        Bar.ShowBar()
                    End If
                End If
            End If
            'set the default to 1 bar (this is so I don't have to track all the bars as they are created.
            If bEditAll Then
                ' In all-bars mode the swatches show Coolbars(0)'s values only. Other bars may differ,
                ' and OK overwrites every bar with these. Coolbars must hold at least one bar.
                CoolbarColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071398637))
                ButtonColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417789))
                ButtonTextColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417766))
                SeparatorColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417731))
                SeparatorTextColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417839))
                ' Setting Text on a DropDownList selects the matching item among the left, center
                ' and right ids. A stored value not in the list leaves no selection. A match fires
                ' SelectedIndexChanged during Load, which previews the same alignment.
                SeparatorTextAlignComboBox.Text = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417807))
            Else
                ' In single-bar mode every control is seeded from Bar's own stored values. Cancel
                ' restores from those same settings, so a cancelled session puts the bar back
                ' where the form found it.
                CoolbarColorButton.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071398637))
                ButtonColorButton.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071417789))
                ButtonTextColorButton.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071417766))
                SeparatorColorButton.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071417731))
                SeparatorTextColorButton.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071417839))
                ' A matching stored value here selects the item and fires SelectedIndexChanged.
                ' That handler calls Bar.SetTextAlignment with the stored alignment during Load.
                SeparatorTextAlignComboBox.Text = Bar._settings.GetValue(StringTable.GetString(-2071417807))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears _isStyling first, then reverts the preview unless the form closed with OK. The order
    ''' matters for the last step: bEditAll is reset only after the revert, because btnCancel_Click
    ''' branches on it.
    ''' </summary>
    Private Sub frmStyle_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bEditAll Then
            For Each _c As Coolbar In My.Forms.frmMain.Coolbars
                ' All-bars mode clears the flag on every bar, including bars that Load never
                ' marked.
                _c._isStyling = False
            Next
        Else
            ' Uses the same stored-flag test as Load, so a bar whose flag is false keeps whatever
            ' _isStyling value it had.
            If CBool(Bar._settings.GetValue(StringTable.GetString(-2071417632))) Then Bar._isStyling = False
        End If

        ' Closing by the title bar, Esc or Cancel all leave DialogResult other than OK, so the
        ' live preview is reverted here. The Cancel button's own handler runs before this (after
        ' it on Mono, with no bar left in all-bars mode), so the revert runs twice; it reads only
        ' stored settings.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            ' Nothing is passed for e. btnCancel_Click reads neither argument, and its Finally
            ' sets DialogResult to Cancel while the form is already closing.
            btnCancel_Click(Me, Nothing)
        End If
        ' Reset last. If it were cleared before the revert above, the revert would take the
        ' single-bar path and target Bar instead of all bars.
        bEditAll = False
    End Sub
#End Region
#Region "Button Events"

    ''' <summary>
    ''' All five swatch handlers follow one pattern. _dlgColor is the same ColorPicker instance, so
    ''' setting its Color preselects the swatch's current colour. Only when the dialog returns OK is
    ''' the choice copied into the swatch and previewed on the bars. The swatch BackColor is the
    ''' form's only record of the pending value, and OK reads it back from there.
    ''' </summary>
    Private Sub btnColorSeparatorText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeparatorTextColorButton.Click
        Dim _dlgColor As ColorDialog = Me.ColorPicker
        _dlgColor.Color = Me.SeparatorTextColorButton.BackColor
        If Me.ColorPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.SeparatorTextColorButton.BackColor = Me.ColorPicker.Color
            Me.applyColorSeparatorText()
        End If
    End Sub

    ''' <summary>
    ''' Button text colour is previewed through applyColorButtonText alone. Dismissing the dialog
    ''' leaves both the swatch and the bars unchanged.
    ''' </summary>
    Private Sub btnColorButtonText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextColorButton.Click
        Dim _dlgColor As ColorDialog = Me.ColorPicker
        _dlgColor.Color = Me.ButtonTextColorButton.BackColor
        If Me.ColorPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.ButtonTextColorButton.BackColor = Me.ColorPicker.Color
            Me.applyColorButtonText()
        End If
    End Sub

    ''' <summary>
    ''' applyColorCoolbar also reapplies the button back colour from ButtonColorButton. Changing the
    ''' panel colour therefore repaints the button backgrounds too.
    ''' </summary>
    Private Sub btnColorCoolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoolbarColorButton.Click
        Dim _dlgColor As ColorDialog = Me.ColorPicker
        _dlgColor.Color = Me.CoolbarColorButton.BackColor
        If Me.ColorPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.CoolbarColorButton.BackColor = Me.ColorPicker.Color
            Me.applyColorCoolbar()
        End If
    End Sub

    ''' <summary>
    ''' Previews only the button back colour. The panel is not touched.
    ''' </summary>
    Private Sub btnColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColorButton.Click
        Dim _dlgColor As ColorDialog = Me.ColorPicker
        _dlgColor.Color = Me.ButtonColorButton.BackColor
        If Me.ColorPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.ButtonColorButton.BackColor = Me.ColorPicker.Color
            Me.applyColorButton()
        End If
    End Sub
    ''' <summary>
    ''' Separator back colour is previewed through SetOtherButtonBackColor on each targeted bar.
    ''' </summary>
    Private Sub btnColorSeparator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeparatorColorButton.Click
        Dim _dlgColor As ColorDialog = Me.ColorPicker
        _dlgColor.Color = Me.SeparatorColorButton.BackColor
        If Me.ColorPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.SeparatorColorButton.BackColor = Me.ColorPicker.Color
            Me.applyColorSeparator()
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen style on the coolbars and closes the form.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ' Re-applies the panel colour (and, through applyColorCoolbar, the button back colour) and
        ' the button text colour to the live bars. It then writes all five colours and the
        ' alignment text into settings, saves, and calls RestoreControlStates on each bar.
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Me.applyColorCoolbar()
            Me.applyColorButtonText()
            If bEditAll Then
                For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                    _bar._settings.SetValue(StringTable.GetString(-2071398637), CoolbarColorButton.BackColor)
                    _bar._settings.SetValue(StringTable.GetString(-2071417789), ButtonColorButton.BackColor)
                    _bar._settings.SetValue(StringTable.GetString(-2071417766), ButtonTextColorButton.BackColor)
                    _bar._settings.SetValue(StringTable.GetString(-2071417731), SeparatorColorButton.BackColor)
                    _bar._settings.SetValue(StringTable.GetString(-2071417839), SeparatorTextColorButton.BackColor)
                    _bar._settings.SetValue(StringTable.GetString(-2071417807), SeparatorTextAlignComboBox.Text)
                    ' Each bar is saved and restored inside the loop. If an exception is raised
                    ' partway through, bars already handled stay saved, and the remaining bars
                    ' keep their previous stored values.
                    _bar._settings.Save(String.Empty)
                    _bar.RestoreControlStates()
                Next
            Else
                Bar._settings.SetValue(StringTable.GetString(-2071398637), CoolbarColorButton.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417789), ButtonColorButton.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417766), ButtonTextColorButton.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417731), SeparatorColorButton.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417839), SeparatorTextColorButton.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417807), SeparatorTextAlignComboBox.Text)
                Bar._settings.Save(String.Empty)
                Bar.RestoreControlStates()
            End If

        Catch ex As Exception
            ' Any failure is logged with the full exception text at critical level and shown in a
            ' message box. The Finally block still runs afterwards.
            Dim _sError As String = "Coolbarz has encountered an error while VB forcefully applied your style change. Details:" & ex.Message
            AppSettings.Log(_sError & vbNewLine & ex.ToString, True, AppSettings.LogLevel.Critical)
            MsgBox(_sError, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            ' Setting DialogResult on the modal form closes it. Because the result is OK even
            ' after an exception, FormClosing skips the revert.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Try
    End Sub
    ''' <summary>
    ''' Restores the stored style on the coolbars and closes the form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        ' Repaints each targeted bar from its own stored settings, discarding the live preview.
        ' Nothing is written to settings. FormClosing also calls this for every non-OK close, with
        ' both arguments as Nothing.
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If bEditAll Then
                ' Each bar reverts to its own stored values, not Coolbars(0)'s. Bars that differed
                ' before the form opened differ again afterwards.
                For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                    _bar.SetPanelBackColor(CType(_bar._settings.GetValue(StringTable.GetString(-2071398637)), Color))
                    _bar.SetButtonBackColor(CType(_bar._settings.GetValue(StringTable.GetString(-2071417789)), Color))
                    _bar.SetButtonForeColor(CType(_bar._settings.GetValue(StringTable.GetString(-2071417766)), Color))
                    _bar.SetOtherButtonBackColor(CType(_bar._settings.GetValue(StringTable.GetString(-2071417731)), Color))
                    _bar.SetOtherButtonForeColor(CType(_bar._settings.GetValue(StringTable.GetString(-2071417839)), Color))
                    ' Alignment is stored as a string and passed back unchanged, the same form in
                    ' which OK stored SeparatorTextAlignComboBox.Text.
                    _bar.SetTextAlignment(CType(_bar._settings.GetValue(StringTable.GetString(-2071417807)), String))
                Next
            ElseIf Bar IsNot Nothing Then
                Bar.SetPanelBackColor(CType(Bar._settings.GetValue(StringTable.GetString(-2071398637)), Color))
                Bar.SetButtonBackColor(CType(Bar._settings.GetValue(StringTable.GetString(-2071417789)), Color))
                Bar.SetButtonForeColor(CType(Bar._settings.GetValue(StringTable.GetString(-2071417766)), Color))
                Bar.SetOtherButtonBackColor(CType(Bar._settings.GetValue(StringTable.GetString(-2071417731)), Color))
                Bar.SetOtherButtonForeColor(CType(Bar._settings.GetValue(StringTable.GetString(-2071417839)), Color))
                Bar.SetTextAlignment(CType(Bar._settings.GetValue(StringTable.GetString(-2071417807)), String))
            End If
        Catch ex As Exception
            Dim _sError As String = "Coolbarz has encountered an error while VB forcefully OR this was the point when you canceled your changes. If cancel was selected, this MsgBox is erroneous. Details:" & ex.Message
            AppSettings.Log(_sError & vbNewLine & ex.ToString, True, AppSettings.LogLevel.Critical)
            MsgBox(_sError, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            ' On a modal form this closes it. FormClosing then sees a non-OK result and calls this
            ' method a second time.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Try
    End Sub
#End Region
#Region "Defaults Buttons"
    Private Sub btnDefaultCoolbarColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultCoolbarColorButton.Click
        ' The swatch takes Coolbars(0)'s default even in single-bar mode, while the bar itself takes
        ' its own default. The two can differ if defaults differ per bar. Nothing is stored until
        ' OK.
        Me.CoolbarColorButton.BackColor = CType(My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071398637)), Color)
        ' Unlike btnColorCoolbar_Click, this does not go through applyColorCoolbar. The button
        ' back colour is therefore not repainted along with the panel.
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetPanelBackColor(CType(_bar._settings.GetDefaultValue(StringTable.GetString(-2071398637)), Color))
            Next
        Else
            ' Only the live preview changes. A later OK stores the swatch value, which came from
            ' Coolbars(0)'s default, not the colour this line shows on Bar.
            Bar.SetPanelBackColor(CType(Bar._settings.GetDefaultValue(StringTable.GetString(-2071398637)), Color))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the panel default: the swatch takes Coolbars(0)'s default, and each targeted
    ''' bar takes its own default button text colour.
    ''' </summary>
    Private Sub btnDefaultButtonTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultButtonTextColorButton.Click
        Me.ButtonTextColorButton.BackColor = CType(My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071417766)), Color)
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetButtonForeColor(CType(_bar._settings.GetDefaultValue(StringTable.GetString(-2071417766)), Color))
            Next
        Else
            Bar.SetButtonForeColor(CType(Bar._settings.GetDefaultValue(StringTable.GetString(-2071417766)), Color))
        End If
    End Sub

    ''' <summary>
    ''' Resets the button back colour swatch and preview. The panel colour is left as it is.
    ''' </summary>
    Private Sub btnDefaultButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultButtonColorButton.Click
        Me.ButtonColorButton.BackColor = CType(My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071417789)), Color)
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetButtonBackColor(CType(_bar._settings.GetDefaultValue(StringTable.GetString(-2071417789)), Color))
            Next
        Else
            Bar.SetButtonBackColor(CType(Bar._settings.GetDefaultValue(StringTable.GetString(-2071417789)), Color))
        End If
    End Sub
    ''' <summary>
    ''' Separator back colour default, previewed through SetOtherButtonBackColor. It is stored only
    ''' if OK is pressed.
    ''' </summary>
    Private Sub btnDefaultSeparatorColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultSeparatorColorButton.Click
        Me.SeparatorColorButton.BackColor = CType(My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071417731)), Color)
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetOtherButtonBackColor(CType(_bar._settings.GetDefaultValue(StringTable.GetString(-2071417731)), Color))
            Next
        Else
            Bar.SetOtherButtonBackColor(CType(Bar._settings.GetDefaultValue(StringTable.GetString(-2071417731)), Color))
        End If
    End Sub

    ''' <summary>
    ''' Separator text colour default. As with the other default buttons, Cancel or any non-OK close
    ''' reverts it to the stored value.
    ''' </summary>
    Private Sub btnDefaultSeparatorTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultSeparatorTextColorButton.Click
        Me.SeparatorTextColorButton.BackColor = CType(My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071417839)), Color)
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetOtherButtonForeColor(CType(_bar._settings.GetDefaultValue(StringTable.GetString(-2071417839)), Color))
            Next
        Else
            Bar.SetOtherButtonForeColor(CType(Bar._settings.GetDefaultValue(StringTable.GetString(-2071417839)), Color))
        End If
    End Sub

#End Region
#Region "Highlight Sub Procedures"
    ''' <summary>
    ''' Fires on user selection and also during Load when the stored text matches an item. It
    ''' previews the alignment directly on the bars; the value is stored only by OK, which reads
    ''' SeparatorTextAlignComboBox.Text.
    ''' </summary>
    Private Sub cmbSeparatorTextAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeparatorTextAlignComboBox.SelectedIndexChanged
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetTextAlignment(SeparatorTextAlignComboBox.Text)
            Next
        Else
            Bar.SetTextAlignment(SeparatorTextAlignComboBox.Text)
        End If
    End Sub
    ''' <summary>
    ''' Highlights the coolbar background
    ''' </summary>
    Private Sub applyColorCoolbar()
        ' Panel colour first, then applyColorButton. A panel change therefore always re-sends the
        ' current ButtonColorButton swatch as well, which is how btnOK_Click covers the button
        ' back colour without calling applyColorButton itself.
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetPanelBackColor(Me.CoolbarColorButton.BackColor)
            Next
        Else
            Bar.SetPanelBackColor(Me.CoolbarColorButton.BackColor)
        End If
        Me.applyColorButton()
    End Sub
    ''' <summary>
    ''' Highlights all the buttons text on the coolbar
    ''' </summary>
    Private Sub applyColorButtonText()
        ' Pushes the button text swatch to the bars. Called by the swatch handler and again by
        ' btnOK_Click just before storing.
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetButtonForeColor(Me.ButtonTextColorButton.BackColor)
            Next
        Else
            Bar.SetButtonForeColor(Me.ButtonTextColorButton.BackColor)
        End If
    End Sub
    ''' <summary>
    ''' Highlights the text of the coolbar's separators
    ''' </summary>
    Private Sub applyColorSeparatorText()
        ' Pushes the separator text swatch to the bars through SetOtherButtonForeColor. Only its
        ' swatch handler calls it.
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetOtherButtonForeColor(Me.SeparatorTextColorButton.BackColor)
            Next
        Else
            Bar.SetOtherButtonForeColor(Me.SeparatorTextColorButton.BackColor)
        End If
    End Sub
    ''' <summary>
    ''' Highlights the coolbar's buttons
    ''' </summary>
    Private Sub applyColorButton()
        ' Pushes the button back colour swatch. It runs directly from its swatch handler and
        ' indirectly every time applyColorCoolbar runs.
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetButtonBackColor(Me.ButtonColorButton.BackColor)
            Next
        Else
            Bar.SetButtonBackColor(Me.ButtonColorButton.BackColor)
        End If
    End Sub
    ''' <summary>
    ''' Highlights the coolbar's separators
    ''' </summary>
    Private Sub applyColorSeparator()
        ' Pushes the separator back colour swatch through SetOtherButtonBackColor. Only its swatch
        ' handler calls it.
        If bEditAll Then
            For Each _bar As Coolbar In My.Forms.frmMain.Coolbars
                _bar.SetOtherButtonBackColor(Me.SeparatorColorButton.BackColor)
            Next
        Else
            Bar.SetOtherButtonBackColor(Me.SeparatorColorButton.BackColor)
        End If
    End Sub


#End Region
End Class
