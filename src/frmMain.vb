Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every frmMain sees the same list, and anything in it stays reachable for as long
    ''' as the list holds it, even after its form closes. ArrayList stores Object, so items must be
    ''' cast back when read, and nothing stops a value of the wrong type from being added.
    ''' </summary>
    Private Shared _instances As New ArrayList


#Region "Designer"

    'Requise par le Concepteur Windows Form

    Private _components As IContainer

    ''' <summary>
    ''' WithEvents lets methods attach with Handles. When one of these fields is reassigned, those
    ''' handlers move from the old control to the new one. Setting the field to Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents tmrGetCursorPos As Timer
    Friend WithEvents lblCursorPos As Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so copying it into an Integer or Double setting needs an
    ''' explicit conversion under Option Strict.
    ''' Minimum 1 with the default maximum of 100, starting at 10. numFadeInTimer matches.
    ''' </summary>
    Friend WithEvents numFadeOutTimer As NumericUpDown
    ''' <summary>
    ''' DialogResult is Cancel and the form uses this button as its CancelButton, so pressing
    ''' Esc clicks it and closes a modal showing with Cancel.
    ''' </summary>
    Friend WithEvents btnHide As Button
    ''' <summary>
    ''' Range 1–100 starting at 1, with LargeChange 1, so Page Up and Page Down move one step.
    ''' tbFadeInInterval is set up the same way.
    ''' </summary>
    Friend WithEvents tbFadeOutInterval As TrackBar
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tbFadeInInterval As TrackBar
    Friend WithEvents numFadeInTimer As NumericUpDown
    Friend WithEvents lblFadeOutInterval As Label
    Friend WithEvents lblFadeInInterval As Label
    ''' <summary>
    ''' Declared with the early fields but placed on TabPage2.
    ''' </summary>
    Friend WithEvents chkFadeToolbars As CheckBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents gbCoolbars As GroupBox
    ''' <summary>
    ''' Settings tied to one toolbar are separate fields numbered 1 to 4 rather than arrays. A
    ''' change to one toolbar's checkbox, position, display, colour or border control has to be
    ''' repeated for the other three.
    ''' </summary>
    Friend WithEvents chkCoolbar1 As CheckBox
    Friend WithEvents chkStartWithWindows As CheckBox
    Friend WithEvents chkCoolbar4 As CheckBox
    Friend WithEvents chkCoolbar3 As CheckBox
    Friend WithEvents chkCoolbar2 As CheckBox
    Friend WithEvents cmbPositionCoolbar1 As ComboBox
    ''' <summary>
    ''' DropDownList with four fixed items, shared with cmbPositionCoolbar3, cmbPositionCoolbar2 and
    ''' cmbPositionCoolbar1.
    ''' </summary>
    Friend WithEvents cmbPositionCoolbar4 As ComboBox
    Friend WithEvents cmbPositionCoolbar3 As ComboBox
    Friend WithEvents cmbPositionCoolbar2 As ComboBox
    Friend WithEvents tmrDesktopActive As Timer
    Friend WithEvents chkAlwaysAccessible As CheckBox
    Friend WithEvents lblCursorWin As Label
    ''' <summary>
    ''' Balloon tips appear after 500 ms, stay up to 30 s and reshow after 100 ms.
    ''' </summary>
    Friend WithEvents tipInfo As ToolTip
    ''' <summary>
    ''' Stretch, Center, Text, ReverseAlign, LargeIcon, Scroll, show and hide delay, button width,
    ''' pointer distance, Topmost and AlwaysVisible come in sets of four. Each set is keyed by
    ''' screen edge (Top, Left, Right, Bottom), not by toolbar number, so edge settings and toolbar
    ''' settings are matched differently.
    ''' </summary>
    Friend WithEvents chkStretchBottom As CheckBox
    Friend WithEvents chkStretchRight As CheckBox
    Friend WithEvents chkStretchTop As CheckBox
    Friend WithEvents chkStretchLeft As CheckBox
    Friend WithEvents dlgColor As ColorDialog
    Friend WithEvents lblColorCoolbar As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents btnColorCoolbar4 As Button
    Friend WithEvents btnColorCoolbar3 As Button
    Friend WithEvents btnColorCoolbar2 As Button
    Friend WithEvents btnColorCoolbar1 As Button
    Friend WithEvents lblBorderCoolbar As Label
    Friend WithEvents chkBorderCoolbar4 As CheckBox
    Friend WithEvents chkBorderCoolbar3 As CheckBox
    Friend WithEvents chkBorderCoolbar2 As CheckBox
    Friend WithEvents chkBorderCoolbar1 As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuRestoreDefaults As ToolStripMenuItem
    Friend WithEvents mnuCleanupProgram As ToolStripMenuItem
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents chkLaunchShellShortcuts As CheckBox
    Friend WithEvents lblActiveWin As Label
    Friend WithEvents chkProtectTopRight As CheckBox
    Friend WithEvents chkProtectTopLeft As CheckBox
    Friend WithEvents tmrDoubleClick As Timer
    ''' <summary>
    ''' Range 25–100 starting at 25, with a tick every 5.
    ''' </summary>
    Friend WithEvents tbMaxOpacity As TrackBar
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents lblCheckUpdate As Label
    Friend WithEvents chkUpdates As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblClearIgnoredVersions As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents chkShowTooltips As CheckBox
    Friend WithEvents mnuAbout As ToolStripMenuItem
    Friend WithEvents mnuDocumentation As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuFeedback As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents mnuCheckUpdate As ToolStripMenuItem
    ''' <summary>
    ''' Hidden at start. Its tray counterpart mnuOnlineDocumentationTray is hidden as well.
    ''' </summary>
    Friend WithEvents mnuOnlineDocumentation As ToolStripMenuItem
    Friend WithEvents chkPreviewCoolbars As CheckBox
    ''' <summary>
    ''' A NotifyIcon that is still visible when the process ends can stay in the tray until the
    ''' pointer passes over it. Hiding or disposing it before exit removes it immediately.
    ''' </summary>
    Friend WithEvents trayIcon As NotifyIcon
    Friend WithEvents mnuTray As ContextMenuStrip
    Friend WithEvents mnuExitTray As ToolStripMenuItem
    Friend WithEvents mnuSettingsTray As ToolStripMenuItem
    Friend WithEvents mnuAboutTray As ToolStripMenuItem
    ''' <summary>
    ''' Tray menu items reuse the Help menu's text and tooltip strings.
    ''' mnuDocumentation/mnuDocumentationTray, mnuOnlineDocumentation/mnuOnlineDocumentationTray,
    ''' mnuFeedback/mnuFeedbackTray and mnuAbout/mnuAboutTray pair up, so keep each
    ''' pair in step.
    ''' </summary>
    Friend WithEvents mnuDocumentationTray As ToolStripMenuItem
    Friend WithEvents mnuOnlineDocumentationTray As ToolStripMenuItem
    Friend WithEvents mnuCheckUpdateTray As ToolStripMenuItem
    Friend WithEvents mnuFeedbackTray As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents chkShowTrayIcon As CheckBox
    Friend WithEvents chkStartHidden As CheckBox
    Friend WithEvents chkCenterBottom As CheckBox
    Friend WithEvents chkCenterRight As CheckBox
    Friend WithEvents chkCenterTop As CheckBox
    Friend WithEvents chkTextBottom As CheckBox
    Friend WithEvents chkTextRight As CheckBox
    Friend WithEvents chkTextTop As CheckBox
    Friend WithEvents chkTextLeft As CheckBox
    Friend WithEvents mnuWebsite As ToolStripMenuItem
    Friend WithEvents mnuWebsiteTray As ToolStripMenuItem
    Friend WithEvents chkReverseAlignBottom As CheckBox
    Friend WithEvents chkReverseAlignRight As CheckBox
    Friend WithEvents chkReverseAlignTop As CheckBox
    Friend WithEvents chkReverseAlignLeft As CheckBox
    Friend WithEvents lblLoading As Label
    Friend WithEvents mnuBrowseApplicationData As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents numDataInterval As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents tabDebug As TabPage
    ''' <summary>
    ''' Ticks every 50 ms. tmrGetCursorPos and tmrDoubleClick use 250 ms, and tmrDesktopActive uses 200
    ''' ms.
    ''' </summary>
    Friend WithEvents tmrDisplayChanged As Timer
    Friend WithEvents chkReducePhysicalRam As CheckBox
    Friend WithEvents chkLargeIconBottom As CheckBox
    Friend WithEvents chkLargeIconRight As CheckBox
    Friend WithEvents chkLargeIconTop As CheckBox
    Friend WithEvents chkLargeIconLeft As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents chkCenterLeft As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents chkScrollBottom As CheckBox
    Friend WithEvents chkScrollRight As CheckBox
    Friend WithEvents chkScrollTop As CheckBox
    Friend WithEvents chkScrollLeft As CheckBox
    ''' <summary>
    ''' Multiline with word wrap off, so long lines need the horizontal scroll bar.
    ''' </summary>
    Friend WithEvents txtDebug As TextBox
    ''' <summary>
    ''' Hidden together with ToolStripSeparator1 below it.
    ''' </summary>
    Friend WithEvents mnuRefreshCoolbars As ToolStripMenuItem
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents lblStartupTime As Label
    Friend WithEvents numShowDelayRight As NumericUpDown
    Friend WithEvents numShowDelayBottom As NumericUpDown
    Friend WithEvents numShowDelayLeft As NumericUpDown
    Friend WithEvents numShowDelayTop As NumericUpDown
    Friend WithEvents lblHideDelay As Label
    Friend WithEvents lblShowDelay As Label
    ''' <summary>
    ''' Range is 0–2000 in steps of 10, starting at 0. The other numerics in this block of the
    ''' group share these limits.
    ''' </summary>
    Friend WithEvents numHideDelayRight As NumericUpDown
    Friend WithEvents numHideDelayBottom As NumericUpDown
    Friend WithEvents numHideDelayLeft As NumericUpDown
    Friend WithEvents numHideDelayTop As NumericUpDown
    ''' <summary>
    ''' Range is 60–500 in steps of 10, default 180. numButtonWidthBottom, numButtonWidthLeft and
    ''' numButtonWidthTop share these limits, so values loaded into them must stay in range.
    ''' </summary>
    Friend WithEvents numButtonWidthRight As NumericUpDown
    Friend WithEvents numButtonWidthBottom As NumericUpDown
    Friend WithEvents numButtonWidthLeft As NumericUpDown
    Friend WithEvents numButtonWidthTop As NumericUpDown
    Friend WithEvents lblButtonWidth As Label
    Friend WithEvents lblPrimaryDisplay As Label
    Friend WithEvents lblDisplayCount As Label
    Friend WithEvents gbAdvanced As GroupBox
    Friend WithEvents tmrShowAdvancedSettings As Timer
    Friend WithEvents tmrHideAdvancedSettings As Timer
    ''' <summary>
    ''' Increment is 10 but the value starts at 1 with the default range 0–100. Steps go 1, 11,
    ''' 21 … 91, and the next step clamps to 100.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    ''' <summary>
    ''' Same location and size as gbAdvanced (3,126; 404x191) but hidden at start. Only
    ''' one of the two should be visible at a time, or they draw over each other.
    ''' </summary>
    Friend WithEvents gbTest As GroupBox
    Friend WithEvents CheckBox3 As CheckBox
    ''' <summary>
    ''' Same setup as NumericUpDown1: starts at 1, steps by 10, clamps at 100.
    ''' </summary>
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents lblPointerDistance As Label
    ''' <summary>
    ''' Range is 0–250 with the default step of 1. Third, Fourth and Fifth use the same limits.
    ''' </summary>
    Friend WithEvents numPointerDistanceRight As NumericUpDown
    Friend WithEvents numPointerDistanceBottom As NumericUpDown
    Friend WithEvents numPointerDistanceLeft As NumericUpDown
    Friend WithEvents numPointerDistanceTop As NumericUpDown
    ''' <summary>
    ''' The checkboxes 15x14 in gbAdvanced carry no text. The labels at y 19 above them
    ''' act as column headings, so moving one means moving its heading too.
    ''' </summary>
    Friend WithEvents chkTopmostRight As CheckBox
    Friend WithEvents chkTopmostBottom As CheckBox
    Friend WithEvents chkAlwaysVisibleRight As CheckBox
    Friend WithEvents chkAlwaysVisibleBottom As CheckBox
    Friend WithEvents chkAlwaysVisibleLeft As CheckBox
    Friend WithEvents chkAlwaysVisibleTop As CheckBox
    Friend WithEvents chkTopmostLeft As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents chkTopmostTop As CheckBox
    Friend WithEvents Label24 As Label
    Friend WithEvents gbTransparency As GroupBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents gbFadeIn As GroupBox
    Friend WithEvents gbFadeOut As GroupBox
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' DropDownList limits the choice to the two items added here. The other Get*ComboBox
    ''' controls use the same two entries.
    ''' </summary>
    Friend WithEvents cmbDisplayCoolbar4 As ComboBox
    Friend WithEvents cmbDisplayCoolbar3 As ComboBox
    Friend WithEvents cmbDisplayCoolbar2 As ComboBox
    Friend WithEvents cmbDisplayCoolbar1 As ComboBox
    Friend WithEvents chkFolderParsingMenu As CheckBox
    Friend WithEvents mnuBrowseSettingsFiles As ToolStripMenuItem
    Friend WithEvents gbLog As GroupBox
    Friend WithEvents chkLogInfo As CheckBox
    ''' <summary>
    ''' Range is 1024 to 10485760 in steps of 1024, starting at 1048576 (1024 × 1024). The
    ''' maximum is ten times the start value. Any value set in code must stay inside this range.
    ''' </summary>
    Friend WithEvents numLogSize As NumericUpDown
    Friend WithEvents lblLogSizeUnit As Label
    Friend WithEvents Label5 As Label
    ''' <summary>
    ''' Both radios share gbLog, so checking one clears the other. Neither starts
    ''' checked.
    ''' </summary>
    Friend WithEvents radLogDate As RadioButton
    Friend WithEvents radLogClear As RadioButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents mnuViewLog As ToolStripMenuItem
    Friend WithEvents mnuBrowseLog As ToolStripMenuItem
    Friend WithEvents lblLogSizeLabel As Label
    Friend WithEvents mnuUnhandledException As ToolStripMenuItem
    Friend WithEvents lblExecutablePath As Label
    ''' <summary>
    ''' Read-only and borderless on a white background, so it reads as a label whose text can
    ''' still be selected.
    ''' </summary>
    Friend WithEvents txtExecutablePath As TextBox
    Friend WithEvents tmrFadeIn As Timer
    Friend WithEvents tmrFadeOut As Timer
    Friend WithEvents chkFadeDialog As CheckBox
    Friend WithEvents mnuSettingsChanged As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator

#End Region

End Class
