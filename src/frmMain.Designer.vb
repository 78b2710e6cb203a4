Partial Class frmMain
    Inherits System.Windows.Forms.Form
    Friend WithEvents alwaysAccessibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cursorWinLabel As System.Windows.Forms.Label
    Friend WithEvents tipInfoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents stretchBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents stretchRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents stretchTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents stretchLeftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents colorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents colorCoolbarLabel As System.Windows.Forms.Label
    Friend WithEvents eighthLabel As System.Windows.Forms.Label
    Friend WithEvents colorCoolbar4Button As System.Windows.Forms.Button
    Friend WithEvents colorCoolbar3Button As System.Windows.Forms.Button
    Friend WithEvents colorCoolbar2Button As System.Windows.Forms.Button
    Friend WithEvents colorCoolbar1Button As System.Windows.Forms.Button
    Friend WithEvents borderCoolbarLabel As System.Windows.Forms.Label
    Friend WithEvents borderCoolbar4CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents borderCoolbar3CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents borderCoolbar2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents borderCoolbar1CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents firstGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents restoreDefaultsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cleanupProgramMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents firstSeparator As System.Windows.Forms.ToolStripSeparator
End Class
