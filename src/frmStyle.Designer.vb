<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStyle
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
        Me.DividerLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CoolbarColorLabel = New System.Windows.Forms.Label()
        Me.ButtonTextColorButton = New System.Windows.Forms.Button()
        Me.ButtonColorButton = New System.Windows.Forms.Button()
        Me.CoolbarColorButton = New System.Windows.Forms.Button()
        Me.ButtonColorLabel = New System.Windows.Forms.Label()
        Me.ButtonTextColorLabel = New System.Windows.Forms.Label()
        Me.ColorPicker = New System.Windows.Forms.ColorDialog()
        Me.DefaultCoolbarColorButton = New System.Windows.Forms.Button()
        Me.DefaultButtonColorButton = New System.Windows.Forms.Button()
        Me.DefaultButtonTextColorButton = New System.Windows.Forms.Button()
        Me.DefaultSeparatorColorButton = New System.Windows.Forms.Button()
        Me.SeparatorColorLabel = New System.Windows.Forms.Label()
        Me.SeparatorColorButton = New System.Windows.Forms.Button()
        Me.DefaultSeparatorTextColorButton = New System.Windows.Forms.Button()
        Me.SeparatorTextColorLabel = New System.Windows.Forms.Label()
        Me.SeparatorTextColorButton = New System.Windows.Forms.Button()
        Me.SeparatorTextAlignLabel = New System.Windows.Forms.Label()
        Me.SeparatorTextAlignComboBox = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'DividerLabel
        '
        Me.DividerLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DividerLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DividerLabel.Location = New System.Drawing.Point(6, 150)
        Me.DividerLabel.Name = "Label1"
        Me.DividerLabel.Size = New System.Drawing.Size(207, 2)
        Me.DividerLabel.TabIndex = 0
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(132, 161)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 26)
        Me.CancelButton.TabIndex = 99
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(51, 161)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 26)
        Me.OkButton.TabIndex = 98
        Me.OkButton.Text = "Ok"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CoolbarColorLabel
        '
        Me.CoolbarColorLabel.AutoSize = True
        Me.CoolbarColorLabel.Location = New System.Drawing.Point(9, 13)
        Me.CoolbarColorLabel.Name = "Label2"
        Me.CoolbarColorLabel.Size = New System.Drawing.Size(73, 13)
        Me.CoolbarColorLabel.TabIndex = 102
        Me.CoolbarColorLabel.Text = "Button Colors"
        '
        'ButtonTextColorButton
        '
        Me.ButtonTextColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonTextColorButton.Location = New System.Drawing.Point(122, 55)
        Me.ButtonTextColorButton.Name = "btnColorButtonText"
        Me.ButtonTextColorButton.Size = New System.Drawing.Size(21, 21)
        Me.ButtonTextColorButton.TabIndex = 5
        Me.ButtonTextColorButton.UseVisualStyleBackColor = True
        '
        'ButtonColorButton
        '
        Me.ButtonColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonColorButton.Location = New System.Drawing.Point(122, 32)
        Me.ButtonColorButton.Name = "btnColorButton"
        Me.ButtonColorButton.Size = New System.Drawing.Size(21, 21)
        Me.ButtonColorButton.TabIndex = 3
        Me.ButtonColorButton.UseVisualStyleBackColor = True
        '
        'CoolbarColorButton
        '
        Me.CoolbarColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoolbarColorButton.Location = New System.Drawing.Point(122, 9)
        Me.CoolbarColorButton.Name = "btnColorCoolbar"
        Me.CoolbarColorButton.Size = New System.Drawing.Size(21, 21)
        Me.CoolbarColorButton.TabIndex = 1
        Me.CoolbarColorButton.UseVisualStyleBackColor = True
        '
        'ButtonColorLabel
        '
        Me.ButtonColorLabel.AutoSize = True
        Me.ButtonColorLabel.Location = New System.Drawing.Point(9, 36)
        Me.ButtonColorLabel.Name = "Label3"
        Me.ButtonColorLabel.Size = New System.Drawing.Size(68, 13)
        Me.ButtonColorLabel.TabIndex = 106
        Me.ButtonColorLabel.Text = "Button Color"
        '
        'ButtonTextColorLabel
        '
        Me.ButtonTextColorLabel.AutoSize = True
        Me.ButtonTextColorLabel.Location = New System.Drawing.Point(9, 59)
        Me.ButtonTextColorLabel.Name = "Label4"
        Me.ButtonTextColorLabel.Size = New System.Drawing.Size(65, 13)
        Me.ButtonTextColorLabel.TabIndex = 107
        Me.ButtonTextColorLabel.Text = "Text Color"
        '
        'ColorPicker
        '
        Me.ColorPicker.AnyColor = True
        Me.ColorPicker.FullOpen = True
        '
        'DefaultCoolbarColorButton
        '
        Me.DefaultCoolbarColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultCoolbarColorButton.Location = New System.Drawing.Point(149, 9)
        Me.DefaultCoolbarColorButton.Name = "btnDefaultCoolbarColor"
        Me.DefaultCoolbarColorButton.Size = New System.Drawing.Size(60, 21)
        Me.DefaultCoolbarColorButton.TabIndex = 2
        Me.DefaultCoolbarColorButton.Text = "Default"
        Me.DefaultCoolbarColorButton.UseVisualStyleBackColor = True
        '
        'DefaultButtonColorButton
        '
        Me.DefaultButtonColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultButtonColorButton.Location = New System.Drawing.Point(149, 32)
        Me.DefaultButtonColorButton.Name = "btnDefaultButtonColor"
        Me.DefaultButtonColorButton.Size = New System.Drawing.Size(60, 21)
        Me.DefaultButtonColorButton.TabIndex = 4
        Me.DefaultButtonColorButton.Text = "Default"
        Me.DefaultButtonColorButton.UseVisualStyleBackColor = True
        '
        'DefaultButtonTextColorButton
        '
        Me.DefaultButtonTextColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultButtonTextColorButton.Location = New System.Drawing.Point(149, 55)
        Me.DefaultButtonTextColorButton.Name = "btnDefaultButtonTextColor"
        Me.DefaultButtonTextColorButton.Size = New System.Drawing.Size(60, 21)
        Me.DefaultButtonTextColorButton.TabIndex = 6
        Me.DefaultButtonTextColorButton.Text = "Default"
        Me.DefaultButtonTextColorButton.UseVisualStyleBackColor = True
        '
        'DefaultSeparatorColorButton
        '
        Me.DefaultSeparatorColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultSeparatorColorButton.Location = New System.Drawing.Point(149, 78)
        Me.DefaultSeparatorColorButton.Name = "btnDefaultSeparatorColor"
        Me.DefaultSeparatorColorButton.Size = New System.Drawing.Size(60, 21)
        Me.DefaultSeparatorColorButton.TabIndex = 8
        Me.DefaultSeparatorColorButton.Text = "Default"
        Me.DefaultSeparatorColorButton.UseVisualStyleBackColor = True
        '
        'SeparatorColorLabel
        '
        Me.SeparatorColorLabel.AutoSize = True
        Me.SeparatorColorLabel.Location = New System.Drawing.Point(9, 82)
        Me.SeparatorColorLabel.Name = "Label5"
        Me.SeparatorColorLabel.Size = New System.Drawing.Size(83, 13)
        Me.SeparatorColorLabel.TabIndex = 110
        Me.SeparatorColorLabel.Text = "Separator Color"
        '
        'SeparatorColorButton
        '
        Me.SeparatorColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeparatorColorButton.Location = New System.Drawing.Point(122, 78)
        Me.SeparatorColorButton.Name = "btnColorSeparator"
        Me.SeparatorColorButton.Size = New System.Drawing.Size(21, 21)
        Me.SeparatorColorButton.TabIndex = 7
        Me.SeparatorColorButton.UseVisualStyleBackColor = True
        '
        'DefaultSeparatorTextColorButton
        '
        Me.DefaultSeparatorTextColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultSeparatorTextColorButton.Location = New System.Drawing.Point(149, 101)
        Me.DefaultSeparatorTextColorButton.Name = "btnDefaultSeparatorTextColor"
        Me.DefaultSeparatorTextColorButton.Size = New System.Drawing.Size(60, 21)
        Me.DefaultSeparatorTextColorButton.TabIndex = 10
        Me.DefaultSeparatorTextColorButton.Text = "Default"
        Me.DefaultSeparatorTextColorButton.UseVisualStyleBackColor = True
        '
        'SeparatorTextColorLabel
        '
        Me.SeparatorTextColorLabel.AutoSize = True
        Me.SeparatorTextColorLabel.Location = New System.Drawing.Point(9, 105)
        Me.SeparatorTextColorLabel.Name = "Label6"
        Me.SeparatorTextColorLabel.Size = New System.Drawing.Size(80, 13)
        Me.SeparatorTextColorLabel.TabIndex = 113
        Me.SeparatorTextColorLabel.Text = "Separator Text"
        '
        'SeparatorTextColorButton
        '
        Me.SeparatorTextColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeparatorTextColorButton.Location = New System.Drawing.Point(122, 101)
        Me.SeparatorTextColorButton.Name = "btnColorSeparatorText"
        Me.SeparatorTextColorButton.Size = New System.Drawing.Size(21, 21)
        Me.SeparatorTextColorButton.TabIndex = 9
        Me.SeparatorTextColorButton.UseVisualStyleBackColor = True
        '
        'SeparatorTextAlignLabel
        '
        Me.SeparatorTextAlignLabel.AutoSize = True
        Me.SeparatorTextAlignLabel.Location = New System.Drawing.Point(9, 128)
        Me.SeparatorTextAlignLabel.Name = "Label7"
        Me.SeparatorTextAlignLabel.Size = New System.Drawing.Size(106, 13)
        Me.SeparatorTextAlignLabel.TabIndex = 116
        Me.SeparatorTextAlignLabel.Text = "Separator Text Align"
        '
        'SeparatorTextAlignComboBox
        '
        Me.SeparatorTextAlignComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeparatorTextAlignComboBox.FormattingEnabled = True
        Me.SeparatorTextAlignComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071417592), StringTable.GetString(-2071414095)})
        Me.SeparatorTextAlignComboBox.Location = New System.Drawing.Point(122, 125)
        Me.SeparatorTextAlignComboBox.Name = "cmbSeparatorTextAlign"
        Me.SeparatorTextAlignComboBox.Size = New System.Drawing.Size(87, 21)
        Me.SeparatorTextAlignComboBox.TabIndex = 11
        '
        'frmStyle
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(219, 199)
        Me.Controls.Add(Me.SeparatorTextAlignComboBox)
        Me.Controls.Add(Me.SeparatorTextAlignLabel)
        Me.Controls.Add(Me.DefaultSeparatorTextColorButton)
        Me.Controls.Add(Me.SeparatorTextColorLabel)
        Me.Controls.Add(Me.SeparatorTextColorButton)
        Me.Controls.Add(Me.DefaultSeparatorColorButton)
        Me.Controls.Add(Me.SeparatorColorLabel)
        Me.Controls.Add(Me.SeparatorColorButton)
        Me.Controls.Add(Me.DefaultButtonTextColorButton)
        Me.Controls.Add(Me.DefaultButtonColorButton)
        Me.Controls.Add(Me.DefaultCoolbarColorButton)
        Me.Controls.Add(Me.ButtonTextColorLabel)
        Me.Controls.Add(Me.ButtonColorLabel)
        Me.Controls.Add(Me.ButtonTextColorButton)
        Me.Controls.Add(Me.ButtonColorButton)
        Me.Controls.Add(Me.CoolbarColorButton)
        Me.Controls.Add(Me.CoolbarColorLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DividerLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStyle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Coolbar Style Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DividerLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CoolbarColorLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonTextColorButton As System.Windows.Forms.Button
    Friend WithEvents ButtonColorButton As System.Windows.Forms.Button
    Friend WithEvents CoolbarColorButton As System.Windows.Forms.Button
    Friend WithEvents ButtonColorLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonTextColorLabel As System.Windows.Forms.Label
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents DefaultCoolbarColorButton As System.Windows.Forms.Button
    Friend WithEvents DefaultButtonColorButton As System.Windows.Forms.Button
    Friend WithEvents DefaultButtonTextColorButton As System.Windows.Forms.Button
    Friend WithEvents DefaultSeparatorColorButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorColorLabel As System.Windows.Forms.Label
    Friend WithEvents SeparatorColorButton As System.Windows.Forms.Button
    Friend WithEvents DefaultSeparatorTextColorButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorTextColorLabel As System.Windows.Forms.Label
    Friend WithEvents SeparatorTextColorButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorTextAlignLabel As System.Windows.Forms.Label
    Friend WithEvents SeparatorTextAlignComboBox As System.Windows.Forms.ComboBox
End Class
