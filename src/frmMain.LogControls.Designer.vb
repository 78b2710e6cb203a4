Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents twentyEighthLabel As System.Windows.Forms.Label
    Friend WithEvents eighteenthLabel As System.Windows.Forms.Label
    Friend WithEvents secondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents fadeInGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents fadeOutGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents firstLabel As System.Windows.Forms.Label
    Friend WithEvents displayCoolbar4ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents displayCoolbar3ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents displayCoolbar2ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents displayCoolbar1ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents folderParsingMenuCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents browseSettingsFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents logGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents logInfoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents logSizeNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents logSizeUnitLabel As System.Windows.Forms.Label
    Friend WithEvents fifthLabel As System.Windows.Forms.Label
    Friend WithEvents logDateRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents logClearRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents eighthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents viewLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents browseLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents logSizeLabel As System.Windows.Forms.Label
    Friend WithEvents unhandledExceptionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents executablePathLabel As System.Windows.Forms.Label
    Friend WithEvents executablePathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents fadeInTimer As System.Windows.Forms.Timer

End Class
