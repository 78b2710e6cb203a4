Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend reverseAlignTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents reverseAlignLeftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents loadingLabel As System.Windows.Forms.Label
    Friend WithEvents browseApplicationDataMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents seventhSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents eighthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ninthLabel As System.Windows.Forms.Label
    Friend WithEvents dataIntervalNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents tenthLabel As System.Windows.Forms.Label
    Friend WithEvents debugTabPage As System.Windows.Forms.TabPage
    Friend WithEvents displayChangedTimer As System.Windows.Forms.Timer
    Friend WithEvents reducePhysicalRamCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents largeIconBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents largeIconRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents largeIconTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents largeIconLeftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents fifteenthLabel As System.Windows.Forms.Label
    Friend WithEvents fourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents thirteenthLabel As System.Windows.Forms.Label
    Friend WithEvents twelfthLabel As System.Windows.Forms.Label
    Friend WithEvents eleventhLabel As System.Windows.Forms.Label
    Friend WithEvents centerLeftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents sixteenthLabel As System.Windows.Forms.Label
    Friend WithEvents scrollBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents scrollRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents scrollTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents scrollLeftCheckBox As System.Windows.Forms.CheckBox
End Class
