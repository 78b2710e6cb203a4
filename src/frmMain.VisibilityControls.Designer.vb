Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents nineteenthLabel As System.Windows.Forms.Label
    Friend WithEvents twentiethLabel As System.Windows.Forms.Label
    Friend WithEvents firstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents secondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents testGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents thirdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents secondNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents twentyFirstLabel As System.Windows.Forms.Label
    Friend WithEvents twentySecondLabel As System.Windows.Forms.Label
    Friend WithEvents fourthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pointerDistanceLabel As System.Windows.Forms.Label
    Friend WithEvents pointerDistanceRightNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents pointerDistanceBottomNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents pointerDistanceLeftNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents pointerDistanceTopNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents topmostRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents topmostBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents alwaysVisibleRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents alwaysVisibleBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents alwaysVisibleLeftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents alwaysVisibleTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents topmostLeftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents twentyThirdLabel As System.Windows.Forms.Label
    Friend WithEvents topmostTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents twentyFourthLabel As System.Windows.Forms.Label
    Friend WithEvents transparencyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents thirtiethLabel As System.Windows.Forms.Label
    Friend WithEvents thirtyFirstLabel As System.Windows.Forms.Label
End Class
