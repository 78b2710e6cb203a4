<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShortcut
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
        Me.components = New System.ComponentModel.Container
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnGetWorkingDirectory = New System.Windows.Forms.Button
        Me.btnGetTarget = New System.Windows.Forms.Button
        Me.btnGetShortcut = New System.Windows.Forms.Button
        Me.lblLine = New System.Windows.Forms.Label
        Me.radTarget = New System.Windows.Forms.RadioButton
        Me.radShortcut = New System.Windows.Forms.RadioButton
        Me.txtShortcut = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtArguments = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTarget = New System.Windows.Forms.TextBox
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.tipInput = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.tmrHideTooltip = New System.Windows.Forms.Timer(Me.components)
        Me.tipInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(226, 184)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 26)
        Me.btnOk.TabIndex = 98
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(307, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.TabIndex = 99
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnGetWorkingDirectory)
        Me.GroupBox2.Controls.Add(Me.btnGetTarget)
        Me.GroupBox2.Controls.Add(Me.btnGetShortcut)
        Me.GroupBox2.Controls.Add(Me.lblLine)
        Me.GroupBox2.Controls.Add(Me.radTarget)
        Me.GroupBox2.Controls.Add(Me.radShortcut)
        Me.GroupBox2.Controls.Add(Me.txtShortcut)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtWorkingDirectory)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtArguments)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtTarget)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(370, 164)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Shortcut Info"
        '
        'btnGetWorkingDirectory
        '
        Me.btnGetWorkingDirectory.Location = New System.Drawing.Point(340, 128)
        Me.btnGetWorkingDirectory.Name = "btnGetWorkingDirectory"
        Me.btnGetWorkingDirectory.Size = New System.Drawing.Size(24, 22)
        Me.btnGetWorkingDirectory.TabIndex = 8
        Me.btnGetWorkingDirectory.Text = "..."
        Me.btnGetWorkingDirectory.UseVisualStyleBackColor = True
        '
        'btnGetTarget
        '
        Me.btnGetTarget.Location = New System.Drawing.Point(340, 80)
        Me.btnGetTarget.Name = "btnGetTarget"
        Me.btnGetTarget.Size = New System.Drawing.Size(24, 22)
        Me.btnGetTarget.TabIndex = 5
        Me.btnGetTarget.Text = "..."
        Me.btnGetTarget.UseVisualStyleBackColor = True
        '
        'btnGetShortcut
        '
        Me.btnGetShortcut.Location = New System.Drawing.Point(340, 56)
        Me.btnGetShortcut.Name = "btnGetShortcut"
        Me.btnGetShortcut.Size = New System.Drawing.Size(24, 22)
        Me.btnGetShortcut.TabIndex = 4
        Me.btnGetShortcut.Text = "..."
        Me.btnGetShortcut.UseVisualStyleBackColor = True
        '
        'lblLine
        '
        Me.lblLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLine.Location = New System.Drawing.Point(6, 46)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(358, 2)
        Me.lblLine.TabIndex = 10
        '
        'radTarget
        '
        Me.radTarget.AutoSize = True
        Me.radTarget.Location = New System.Drawing.Point(9, 83)
        Me.radTarget.Name = "radTarget"
        Me.radTarget.Size = New System.Drawing.Size(59, 17)
        Me.radTarget.TabIndex = 2
        Me.radTarget.TabStop = True
        Me.radTarget.Text = "Target"
        Me.tipInfo.SetToolTip(Me.radTarget, "A shortcut to a folder without a specified program to search will" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "actually execut" & _
                "e the target in explorer, not open it in another program (such as windows explore" & _
                "r in folders)")
        Me.radTarget.UseVisualStyleBackColor = True
        '
        'radShortcut
        '
        Me.radShortcut.AutoSize = True
        Me.radShortcut.Location = New System.Drawing.Point(9, 60)
        Me.radShortcut.Name = "radShortcut"
        Me.radShortcut.Size = New System.Drawing.Size(68, 17)
        Me.radShortcut.TabIndex = 1
        Me.radShortcut.TabStop = True
        Me.radShortcut.Text = "Shortcut"
        Me.tipInfo.SetToolTip(Me.radShortcut, "If you select a link instead of a target, the link will be executed by" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the windows sys" & _
                "tem." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.radShortcut.UseVisualStyleBackColor = True
        '
        'txtShortcut
        '
        Me.txtShortcut.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShortcut.Location = New System.Drawing.Point(100, 57)
        Me.txtShortcut.Name = "txtShortcut"
        Me.txtShortcut.Size = New System.Drawing.Size(235, 20)
        Me.txtShortcut.TabIndex = 3
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(100, 19)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(235, 20)
        Me.txtName.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Name:"
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(100, 129)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(235, 20)
        Me.txtWorkingDirectory.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Working directory: "
        '
        'txtArguments
        '
        Me.txtArguments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArguments.Location = New System.Drawing.Point(100, 105)
        Me.txtArguments.Name = "txtArguments"
        Me.txtArguments.Size = New System.Drawing.Size(235, 20)
        Me.txtArguments.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Arguments:"
        '
        'txtTarget
        '
        Me.txtTarget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTarget.Location = New System.Drawing.Point(100, 81)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(235, 20)
        Me.txtTarget.TabIndex = 4
        '
        'tipInput
        '
        Me.tipInput.IsBalloon = True
        Me.tipInput.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tipInput.ToolTipTitle = StringTable.GetString(-2071406290)
        '
        'dlgFolder
        '
        Me.dlgFolder.Description = "Choose a folder for the shortcut."
        Me.dlgFolder.ShowNewFolderButton = False
        '
        'tmrHideTooltip
        '
        Me.tmrHideTooltip.Interval = 5000
        '
        'tipInfo
        '
        Me.tipInfo.IsBalloon = True
        Me.tipInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tipInfo.ToolTipTitle = StringTable.GetString(-2071419027)
        '
        'frmShortcut
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 222)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShortcut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shortcut"
        Me.TopMost = True
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWorkingDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtArguments As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtShortcut As System.Windows.Forms.TextBox
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents radTarget As System.Windows.Forms.RadioButton
    Friend WithEvents radShortcut As System.Windows.Forms.RadioButton
    Friend WithEvents btnGetWorkingDirectory As System.Windows.Forms.Button
    Friend WithEvents btnGetTarget As System.Windows.Forms.Button
    Friend WithEvents btnGetShortcut As System.Windows.Forms.Button
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tipInput As System.Windows.Forms.ToolTip
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tmrHideTooltip As System.Windows.Forms.Timer
    Friend WithEvents tipInfo As System.Windows.Forms.ToolTip
End Class
