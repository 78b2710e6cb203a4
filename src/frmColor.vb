Public Class frmColor

    ''' <summary>
    ''' Bar is used whenever bEditAll is False, and must be set before the form is shown.
    ''' </summary>
    Public Bar As Coolbar
    Public bEditAll As Boolean

    Private Sub frmColor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no Bar and single-bar mode, the title, preview and swatches are left untouched.
        If IsNothing(Bar) AndAlso Not bEditAll Then
            Exit Sub
        End If

        If bEditAll Then
            Me.Text = "Set Color for all Coolbars"
        Else
            Me.Text = Bar.strName.ToString & " - Set Colors"
        End If

        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                If cbTmp.Enabled Then
                    cbTmp.blnPreview = True
                    ' Visible bars whose parent panel is disabled are marked for preview but not
                    ' refreshed.
                    If Not (cbTmp.Visible AndAlso cbTmp.pnlParent.Enabled = False) Then
                        cbTmp.RefreshBar()
                    End If
                End If
            Next
        Else
            If Bar.Enabled Then
                Bar.blnPreview = True
                If Not (Bar.Visible AndAlso Bar.pnlParent.Enabled = False) Then
                    Bar.RefreshBar()
                End If
            End If
        End If

        If bEditAll Then
            ' In all-bars mode the swatches show the first bar's saved colours, so colBars must
            ' hold at least one bar.
            btnColorCoolbar.BackColor = cbMain.cbTotal.colBars(0).eProperties.GetProperty("CoolbarColor")
            btnColorButton.BackColor = cbMain.cbTotal.colBars(0).eProperties.GetProperty("ButtonColor")
            btnColorButtonText.BackColor = cbMain.cbTotal.colBars(0).eProperties.GetProperty("ButtonTextColor")
        Else
            btnColorCoolbar.BackColor = Bar.eProperties.GetProperty("CoolbarColor")
            btnColorButton.BackColor = Bar.eProperties.GetProperty("ButtonColor")
            btnColorButtonText.BackColor = Bar.eProperties.GetProperty("ButtonTextColor")
        End If
    End Sub


    Private Sub frmColor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In all-bars mode preview is cleared on every bar, including disabled ones. A single bar
        ' is cleared only if enabled.
        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.blnPreview = False
            Next
        Else
            If Bar.Enabled Then
                Bar.blnPreview = False
            End If
        End If

        ' Without OK, the saved colours are copied back onto the bars to undo the live preview.
        ' Cancel therefore restores twice, once from its click and once here.
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            'This will reset the color back to what it was before it was changed
            btnCancel_Click(Me, Nothing)
        End If

        ' A reused instance returns to single-bar mode unless the caller sets bEditAll again.
        bEditAll = False
    End Sub

    Private Sub btnColorCoolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorCoolbar.Click
        With dlgColor
            ' The picker opens on the swatch's colour. Cancelling it changes neither the swatch
            ' nor the bars.
            .Color = btnColorCoolbar.BackColor
        End With

        If dlgColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            btnColorCoolbar.BackColor = dlgColor.Color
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
    ''' These previews change the live bars only. OK saves them to eProperties, and Cancel or
    ''' closing reloads the saved values.
    ''' </summary>
    Private Sub PreviewCoolbarBackColor()
        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.CoolBarColor = btnColorCoolbar.BackColor
            Next
        Else
            Bar.CoolBarColor = btnColorCoolbar.BackColor
        End If
        ' The button colour is applied again after the bar colour, so both show the dialog's
        ' current choices.
        PreviewButtonColor()
    End Sub

    Private Sub PreviewButtonColor()
        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.ButtonColor = btnColorButton.BackColor
            Next
        Else
            Bar.ButtonColor = btnColorButton.BackColor
        End If
    End Sub

    Private Sub PreviewButtonTextColor()
        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.ButtonTextColor = btnColorButtonText.BackColor
            Next
        Else
            Bar.ButtonTextColor = btnColorButtonText.BackColor
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Cursor = Cursors.WaitCursor
            ' PreviewCoolbarBackColor also applies the button colour, so these two calls put all
            ' three chosen colours on the bars before they are saved.
            PreviewCoolbarBackColor()
            PreviewButtonTextColor()

            If bEditAll Then
                For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                    cbTmp.eProperties.SetProperty("CoolbarColor", btnColorCoolbar.BackColor)
                    cbTmp.eProperties.SetProperty("ButtonColor", btnColorButton.BackColor)
                    cbTmp.eProperties.SetProperty("ButtonTextColor", btnColorButtonText.BackColor)
                    cbTmp.eProperties.ClearProperty("")
                    ' The bars are reloaded only after all three colours are stored.
                    cbTmp.ReloadBar()
                Next
            Else
                Bar.eProperties.SetProperty("CoolbarColor", btnColorCoolbar.BackColor)
                Bar.eProperties.SetProperty("ButtonColor", btnColorButton.BackColor)
                Bar.eProperties.SetProperty("ButtonTextColor", btnColorButtonText.BackColor)
                Bar.eProperties.ClearProperty("")
                Bar.ReloadBar()
            End If
        Catch ex As Exception
            MsgBox("Failed to save colors - " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            ' This is set in Finally, so the form closes as OK even after a failed save, and
            ' closing then skips the restore.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Try

    End Sub

    ''' <summary>
    ''' This restores the last saved colours from eProperties, and is also called by FormClosing for
    ''' any close other than OK.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Cursor = Cursors.WaitCursor

            If bEditAll Then
                For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                    cbTmp.CoolBarColor = cbTmp.eProperties.GetProperty("CoolbarColor")
                    cbTmp.ButtonColor = cbTmp.eProperties.GetProperty("ButtonColor")
                    cbTmp.ButtonTextColor = cbTmp.eProperties.GetProperty("ButtonTextColor")
                Next
            Else
                Bar.CoolBarColor = Bar.eProperties.GetProperty("CoolbarColor")
                Bar.ButtonColor = Bar.eProperties.GetProperty("ButtonColor")
                Bar.ButtonTextColor = Bar.eProperties.GetProperty("ButtonTextColor")
            End If
        Catch ex As Exception
            MsgBox("Failed to set default colors - " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Try
    End Sub

    Private Sub btnDefaultCoolbarColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultCoolbarColor.Click
        ' The swatch takes the first bar's default, while each bar gets its own default.
        btnColorCoolbar.BackColor = cbMain.cbTotal.colBars(0).eProperties.GetDefaultProperty("CoolbarColor")

        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.CoolBarColor = cbTmp.eProperties.GetDefaultProperty("CoolbarColor")
            Next
        Else
            Bar.CoolBarColor = Bar.eProperties.GetDefaultProperty("CoolbarColor")
        End If
    End Sub

    Private Sub btnDefaultButtonColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultButtonColor.Click
        btnColorButton.BackColor = cbMain.cbTotal.colBars(0).eProperties.GetDefaultProperty("ButtonColor")

        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.ButtonColor = cbTmp.eProperties.GetDefaultProperty("ButtonColor")
            Next
        Else
            Bar.ButtonColor = Bar.eProperties.GetDefaultProperty("ButtonColor")
        End If
    End Sub

    Private Sub btnDefaultButtonTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultButtonTextColor.Click
        btnColorButtonText.BackColor = cbMain.cbTotal.colBars(0).eProperties.GetDefaultProperty("ButtonTextColor")

        If bEditAll Then
            For Each cbTmp As Coolbar In cbMain.cbTotal.colBars
                cbTmp.ButtonTextColor = cbTmp.eProperties.GetDefaultProperty("ButtonTextColor")
            Next
        Else
            Bar.ButtonTextColor = Bar.eProperties.GetDefaultProperty("ButtonTextColor")
        End If
    End Sub
End Class
