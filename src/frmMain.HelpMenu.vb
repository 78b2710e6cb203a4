Partial Public Class frmMain : Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' WithEvents lets a method in any part of this partial class subscribe to the control's events
    ''' with a Handles clause. CheckedChanged fires whenever Checked changes, also when code sets
    ''' it.
    ''' </summary>
    Friend WithEvents launchShellShortcutsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents activeWinLabel As System.Windows.Forms.Label
    Friend WithEvents protectTopRightCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents protectTopLeftCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Forms Timer raises Tick on the UI thread, so its handler can touch controls directly.
    ''' </summary>
    Friend WithEvents doubleClickTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so clamp any
    ''' stored opacity before assigning it.
    ''' </summary>
    Friend WithEvents maxOpacityTrackBar As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Removing a page from TabPages only detaches it, so the field still refers to the page and it
    ''' can be added back later.
    ''' </summary>
    Friend WithEvents thirdTabPage As System.Windows.Forms.TabPage
    Friend WithEvents checkUpdateLabel As System.Windows.Forms.Label
    Friend WithEvents updatesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents thirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents clearIgnoredVersionsLabel As System.Windows.Forms.Label
    Friend WithEvents fourthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents showTooltipsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents documentationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents secondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents feedbackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents thirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents checkUpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents onlineDocumentationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents previewCoolbarsCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A NotifyIcon appears in the tray only while Visible is True, and it stays there until it is
    ''' hidden or disposed.
    ''' </summary>
    Friend WithEvents trayNotifyIcon As System.Windows.Forms.NotifyIcon
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can name it and its events can be wired
    ''' only with AddHandler.
    ''' </summary>
    Friend trayMenu As System.Windows.Forms.ContextMenuStrip
End Class
