<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmColor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnColorButtonText = New System.Windows.Forms.Button
        Me.btnColorButton = New System.Windows.Forms.Button
        Me.btnColorCoolbar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.btnDefaultCoolbarColor = New System.Windows.Forms.Button
        Me.btnDefaultButtonColor = New System.Windows.Forms.Button
        Me.btnDefaultButtonTextColor = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(6, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 2)
        Me.Label1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(92, 94)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.TabIndex = 99
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(11, 94)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 26)
        Me.btnOk.TabIndex = 98
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Coolbar Color"
        '
        'btnColorButtonText
        '
        Me.btnColorButtonText.Location = New System.Drawing.Point(82, 55)
        Me.btnColorButtonText.Name = "btnColorButtonText"
        Me.btnColorButtonText.Size = New System.Drawing.Size(21, 21)
        Me.btnColorButtonText.TabIndex = 3
        Me.btnColorButtonText.UseVisualStyleBackColor = True
        '
        'btnColorButton
        '
        Me.btnColorButton.Location = New System.Drawing.Point(82, 32)
        Me.btnColorButton.Name = "btnColorButton"
        Me.btnColorButton.Size = New System.Drawing.Size(21, 21)
        Me.btnColorButton.TabIndex = 2
        Me.btnColorButton.UseVisualStyleBackColor = True
        '
        'btnColorCoolbar
        '
        Me.btnColorCoolbar.Location = New System.Drawing.Point(82, 9)
        Me.btnColorCoolbar.Name = "btnColorCoolbar"
        Me.btnColorCoolbar.Size = New System.Drawing.Size(21, 21)
        Me.btnColorCoolbar.TabIndex = 1
        Me.btnColorCoolbar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Button Color"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "Text Color"
        '
        'dlgColor
        '
        Me.dlgColor.AnyColor = True
        Me.dlgColor.FullOpen = True
        '
        'btnDefaultCoolbarColor
        '
        Me.btnDefaultCoolbarColor.Location = New System.Drawing.Point(109, 9)
        Me.btnDefaultCoolbarColor.Name = "btnDefaultCoolbarColor"
        Me.btnDefaultCoolbarColor.Size = New System.Drawing.Size(60, 21)
        Me.btnDefaultCoolbarColor.TabIndex = 4
        Me.btnDefaultCoolbarColor.Text = "Default"
        Me.btnDefaultCoolbarColor.UseVisualStyleBackColor = True
        '
        'btnDefaultButtonColor
        '
        Me.btnDefaultButtonColor.Location = New System.Drawing.Point(109, 32)
        Me.btnDefaultButtonColor.Name = "btnDefaultButtonColor"
        Me.btnDefaultButtonColor.Size = New System.Drawing.Size(60, 21)
        Me.btnDefaultButtonColor.TabIndex = 5
        Me.btnDefaultButtonColor.Text = "Default"
        Me.btnDefaultButtonColor.UseVisualStyleBackColor = True
        '
        'btnDefaultButtonTextColor
        '
        Me.btnDefaultButtonTextColor.Location = New System.Drawing.Point(109, 55)
        Me.btnDefaultButtonTextColor.Name = "btnDefaultButtonTextColor"
        Me.btnDefaultButtonTextColor.Size = New System.Drawing.Size(60, 21)
        Me.btnDefaultButtonTextColor.TabIndex = 6
        Me.btnDefaultButtonTextColor.Text = "Default"
        Me.btnDefaultButtonTextColor.UseVisualStyleBackColor = True
        '
        'frmColor
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(179, 132)
        Me.Controls.Add(Me.btnDefaultButtonTextColor)
        Me.Controls.Add(Me.btnDefaultButtonColor)
        Me.Controls.Add(Me.btnDefaultCoolbarColor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnColorCoolbar)
        Me.Controls.Add(Me.btnColorButton)
        Me.Controls.Add(Me.btnColorButtonText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Colors"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnColorButtonText As System.Windows.Forms.Button
    Friend WithEvents btnColorButton As System.Windows.Forms.Button
    Friend WithEvents btnColorCoolbar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents btnDefaultCoolbarColor As System.Windows.Forms.Button
    Friend WithEvents btnDefaultButtonColor As System.Windows.Forms.Button
    Friend WithEvents btnDefaultButtonTextColor As System.Windows.Forms.Button
End Class
