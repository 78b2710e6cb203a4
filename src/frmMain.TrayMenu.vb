' Declares, as WithEvents fields of the form, a context menu strip with its tool-strip items and
' separators plus a set of check boxes, so any method with a matching Handles clause receives
' their events.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves Handles-bound handlers from the old
    ''' control to the new one, and no handler runs while the field is Nothing.
    ''' </summary>
    Friend WithEvents _trayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _exitTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _settingsTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _documentationTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _onlineDocumentationTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _checkUpdateTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _feedbackTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fourthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _fifthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _sixthSeparator As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Friend access lets other code in the same assembly read each check box's Checked state
    ''' directly.
    ''' </summary>
    Friend WithEvents _showTrayIconCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _startHiddenCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _centerBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _centerRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _centerTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _textBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _textRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _textTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _textLeftCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Of the menu items here, only this one lacks Tray in its name, so its Click events are
    ''' separate from those of _websiteTrayMenuItem.
    ''' </summary>
    Friend WithEvents _websiteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _websiteTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reverseAlignBottomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _reverseAlignRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _reverseAlignTopCheckBox As System.Windows.Forms.CheckBox
End Class
