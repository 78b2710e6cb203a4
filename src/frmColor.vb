''' <summary>
''' Lets the user pick the panel, button and button-text colours for one Coolbar (Bar) or, when
''' bEditAll is set, for every bar in frmMain.Coolbars, and previews each pick on the live bars.
''' Load flags the enabled target bars as styling, shows them, and fills the three swatch buttons
''' from saved settings. From then on, the swatch BackColors are the form's working state. OK writes
''' the swatches into each target bar's settings and saves them, while Cancel, and any close that
''' does not end in OK, reapplies the saved settings. Callers must set Bar or bEditAll before the
''' form loads.
''' </summary>
Public Class frmColor

    ''' <summary>
    ''' Target bar for single-bar mode, read by every handler whenever bEditAll is False.
    ''' </summary>
    Public Bar As Coolbar
    ''' <summary>
    ''' When True, every bar in frmMain.Coolbars is edited and Bar is not consulted.
    ''' </summary>
    Public bEditAll As Boolean

    Private Sub frmColor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no target bar and all-bars mode off, Load returns before touching the title, the
        ' bars or the swatches.
        If IsNothing(Bar) AndAlso Not bEditAll Then
            Exit Sub
        End If

        If bEditAll Then
            Me.Text = "Set Color for all Coolbars"
        Else
            Me.Text = Bar._dockPosition.ToString & " - Set Colors"
        End If

        ' Only enabled bars are flagged as styling and shown here, but the preview and default
        ' handlers recolour every bar in the collection, disabled ones included.
        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                If cbTmp.Enabled Then
                    cbTmp._isStyling = True
                    ' Visible bars whose fade-out timer is stopped are marked for preview but not
                    ' shown again.
                    If Not (cbTmp.Visible AndAlso cbTmp._fadeOutTimer.Enabled = False) Then
                        cbTmp.ShowBar()
                    End If
                End If
            Next
        Else
            If Bar.Enabled Then
                Bar._isStyling = True
                If Not (Bar.Visible AndAlso Bar._fadeOutTimer.Enabled = False) Then
                    Bar.ShowBar()
                End If
            End If
        End If

        If bEditAll Then
            ' In all-bars mode the swatches show the first bar's saved colours, so Coolbars must
            ' hold at least one bar.
            btnColorCoolbar.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071398637))
            btnColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417789))
            btnColorButtonText.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetValue(StringTable.GetString(-2071417766))
        Else
            ' The swatches start from the saved values, which Cancel also reapplies, so opening
            ' and closing without changes leaves the bars as they were.
            btnColorCoolbar.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071398637))
            btnColorButton.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071417789))
            btnColorButtonText.BackColor = Bar._settings.GetValue(StringTable.GetString(-2071417766))
        End If
    End Sub


    Private Sub frmColor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In all-bars mode, the styling flag is cleared on every bar, including disabled ones that
        ' Load never flagged. In single-bar mode, only an enabled Bar is cleared, matching Load.
        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp._isStyling = False
            Next
        Else
            If Bar.Enabled Then
                Bar._isStyling = False
            End If
        End If

        ' Any close other than through OK, such as the title-bar close box, sends the live bars
        ' back to their saved settings.
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            'This will reset the color back to what it was before it was changed
            btnCancel_Click(Me, Nothing)
        End If

        ' Resets the mode so the next opening works on a single bar unless the caller sets
        ' bEditAll again.
        bEditAll = False
    End Sub

    Private Sub btnColorCoolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorCoolbar.Click
        ' The picker opens on the current swatch colour, and cancelling it leaves both the swatch
        ' and the bars unchanged.
        With dlgColor
            .Color = btnColorCoolbar.BackColor
        End With

        If dlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnColorCoolbar.BackColor = dlgColor.Color
            ' The panel preview also reapplies the button colour, so both change together.
            PreviewCoolbarBackColor()
        End If
    End Sub

    Private Sub btnColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorButton.Click
        With dlgColor
            .Color = btnColorButton.BackColor
        End With

        If dlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnColorButton.BackColor = dlgColor.Color
            PreviewButtonColor()
        End If
    End Sub

    Private Sub btnColorButtonText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorButtonText.Click
        With dlgColor
            .Color = btnColorButtonText.BackColor
        End With

        If dlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnColorButtonText.BackColor = dlgColor.Color
            PreviewButtonTextColor()
        End If
    End Sub

    ''' <summary>
    ''' These previews change the live bars only. OK saves them to the bar settings, and Cancel or
    ''' closing reloads the saved values.
    ''' </summary>
    Private Sub PreviewCoolbarBackColor()
        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp.SetPanelBackColor(btnColorCoolbar.BackColor)
            Next
        Else
            Bar.SetPanelBackColor(btnColorCoolbar.BackColor)
        End If
        ' Reapplies the button back colour after every panel colour change, so the two previews
        ' are always applied in this order.
        PreviewButtonColor()
    End Sub

    ''' <summary>
    ''' Pushes the button swatch onto Bar, or onto every bar in all-bars mode, without touching the
    ''' saved settings.
    ''' </summary>
    Private Sub PreviewButtonColor()
        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp.SetButtonBackColor(btnColorButton.BackColor)
            Next
        Else
            Bar.SetButtonBackColor(btnColorButton.BackColor)
        End If
    End Sub

    Private Sub PreviewButtonTextColor()
        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp.SetButtonForeColor(btnColorButtonText.BackColor)
            Next
        Else
            Bar.SetButtonForeColor(btnColorButtonText.BackColor)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Cursor = Cursors.WaitCursor
            ' After a Default button, each bar shows its own default while the swatch holds
            ' Coolbars(0)'s default. These calls make every bar show the swatch values that are
            ' about to be saved.
            PreviewCoolbarBackColor()
            PreviewButtonTextColor()

            If bEditAll Then
                For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                    ' Every target bar receives the same three swatch colours, under the same
                    ' setting keys that Load and Cancel read.
                    cbTmp._settings.SetValue(StringTable.GetString(-2071398637), btnColorCoolbar.BackColor)
                    cbTmp._settings.SetValue(StringTable.GetString(-2071417789), btnColorButton.BackColor)
                    cbTmp._settings.SetValue(StringTable.GetString(-2071417766), btnColorButtonText.BackColor)
                    ' Each bar is saved inside the loop, so an exception partway through leaves
                    ' earlier bars saved and later ones unsaved, and the Catch only reports it.
                    cbTmp._settings.Save("")
                    cbTmp.RestoreControlStates()
                Next
            Else
                Bar._settings.SetValue(StringTable.GetString(-2071398637), btnColorCoolbar.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417789), btnColorButton.BackColor)
                Bar._settings.SetValue(StringTable.GetString(-2071417766), btnColorButtonText.BackColor)
                Bar._settings.Save("")
                Bar.RestoreControlStates()
            End If
        Catch ex As Exception
            MsgBox("Failed to save colors - " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            ' DialogResult becomes OK even after an exception, so FormClosing will not revert the
            ' live bars.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Try

    End Sub

    ''' <summary>
    ''' This restores the last saved colours from the bar settings, and is also called by FormClosing for
    ''' any close other than OK.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Each bar reads its own saved settings, so in all-bars mode bars that started with
            ' different colours each return to their own.
            If bEditAll Then
                For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                    cbTmp.SetPanelBackColor(cbTmp._settings.GetValue(StringTable.GetString(-2071398637)))
                    cbTmp.SetButtonBackColor(cbTmp._settings.GetValue(StringTable.GetString(-2071417789)))
                    cbTmp.SetButtonForeColor(cbTmp._settings.GetValue(StringTable.GetString(-2071417766)))
                Next
            Else
                Bar.SetPanelBackColor(Bar._settings.GetValue(StringTable.GetString(-2071398637)))
                Bar.SetButtonBackColor(Bar._settings.GetValue(StringTable.GetString(-2071417789)))
                Bar.SetButtonForeColor(Bar._settings.GetValue(StringTable.GetString(-2071417766)))
            End If
        Catch ex As Exception
            MsgBox("Failed to set default colors - " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Try
    End Sub

    Private Sub btnDefaultCoolbarColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultCoolbarColor.Click
        ' The swatch takes Coolbars(0)'s default even in single-bar mode, so frmMain.Coolbars must
        ' hold at least one bar. Each target bar is then previewed with its own default.
        btnColorCoolbar.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071398637))

        ' Defaults are only previewed here and nothing is saved. OK later writes the swatch value
        ' to every target bar.
        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp.SetPanelBackColor(cbTmp._settings.GetDefaultValue(StringTable.GetString(-2071398637)))
            Next
        Else
            Bar.SetPanelBackColor(Bar._settings.GetDefaultValue(StringTable.GetString(-2071398637)))
        End If
    End Sub

    Private Sub btnDefaultButtonColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultButtonColor.Click
        ' Same pattern as the panel default: the first bar's default goes into the swatch, and
        ' each bar's own default is used for the preview.
        btnColorButton.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071417789))

        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp.SetButtonBackColor(cbTmp._settings.GetDefaultValue(StringTable.GetString(-2071417789)))
            Next
        Else
            Bar.SetButtonBackColor(Bar._settings.GetDefaultValue(StringTable.GetString(-2071417789)))
        End If
    End Sub

    Private Sub btnDefaultButtonTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultButtonTextColor.Click
        btnColorButtonText.BackColor = My.Forms.frmMain.Coolbars(0)._settings.GetDefaultValue(StringTable.GetString(-2071417766))

        If bEditAll Then
            For Each cbTmp As Coolbar In My.Forms.frmMain.Coolbars
                cbTmp.SetButtonForeColor(cbTmp._settings.GetDefaultValue(StringTable.GetString(-2071417766)))
            Next
        Else
            ' In single-bar mode, the preview uses Bar's own default, which can differ from the
            ' swatch value taken from Coolbars(0) that OK would save.
            Bar.SetButtonForeColor(Bar._settings.GetDefaultValue(StringTable.GetString(-2071417766)))
        End If
    End Sub
End Class
