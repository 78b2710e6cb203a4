Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents _debugTextBox As TextBox
    Friend WithEvents _refreshCoolbarsMenuItem As ToolStripMenuItem
    Friend WithEvents _fifthGroupBox As GroupBox
    Friend WithEvents _startupTimeLabel As Label
    Friend WithEvents _showDelayRightNumeric As NumericUpDown
    Friend WithEvents _showDelayBottomNumeric As NumericUpDown
    Friend WithEvents _showDelayLeftNumeric As NumericUpDown
    Friend WithEvents _showDelayTopNumeric As NumericUpDown
    Friend WithEvents _hideDelayLabel As Label
    Friend WithEvents _showDelayLabel As Label
    Friend WithEvents _hideDelayRightNumeric As NumericUpDown
    Friend WithEvents _hideDelayBottomNumeric As NumericUpDown
    Friend WithEvents _hideDelayLeftNumeric As NumericUpDown
    Friend WithEvents _hideDelayTopNumeric As NumericUpDown
    Friend WithEvents _buttonWidthRightNumeric As NumericUpDown
    Friend WithEvents _buttonWidthBottomNumeric As NumericUpDown
    Friend WithEvents _buttonWidthLeftNumeric As NumericUpDown
    Friend WithEvents _buttonWidthTopNumeric As NumericUpDown
    Friend WithEvents _buttonWidthLabel As Label
    Friend WithEvents _primaryDisplayLabel As Label
    Friend WithEvents _displayCountLabel As Label
    Friend WithEvents _advancedGroupBox As GroupBox
    Friend WithEvents _showAdvancedTimer As Timer
    Friend WithEvents _hideAdvancedTimer As Timer
    Friend WithEvents _firstNumeric As NumericUpDown
End Class
