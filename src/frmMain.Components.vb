Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tab pages are added in the order TabPage1, TabPage3, TabPage2, tabDebug, so the on-screen
    ''' order differs from the name order; SelectedIndex 0 opens on TabPage1.
    ''' </summary>
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Range 10–1000 in steps of 10, default 100.
    ''' </summary>
    Friend WithEvents IntervalUpDown As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Sits on TabPage2 beside chkFadeToolbars, above the fade-in and fade-out groups.
    ''' </summary>
    Friend WithEvents FadeDialogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SettingsChangedMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Holds twelve items, three of them separators; mnuSettingsTray is drawn in bold.
    ''' </summary>
    Friend WithEvents TrayContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Placed between ToolStripSeparator5 and mnuSettingsTray in the tray menu.
    ''' </summary>
    Friend WithEvents mnuReloadSettingsTray As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Interval is 10 ms. The form is created with Opacity 0.0001, so it stays nearly invisible
    ''' until code raises the opacity.
    ''' </summary>
    Friend WithEvents FadeOutTimer As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tmrDisplayChanged = New System.Windows.Forms.Timer(Me._components)
        Me.lblCursorPos = New System.Windows.Forms.Label()
        Me.numFadeOutTimer = New System.Windows.Forms.NumericUpDown()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.tbFadeOutInterval = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbFadeInInterval = New System.Windows.Forms.TrackBar()
        Me.numFadeInTimer = New System.Windows.Forms.NumericUpDown()
        Me.lblFadeOutInterval = New System.Windows.Forms.Label()
        Me.lblFadeInInterval = New System.Windows.Forms.Label()
        Me.chkFadeToolbars = New System.Windows.Forms.CheckBox()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbAdvanced = New System.Windows.Forms.GroupBox()
        Me.lblPointerDistance = New System.Windows.Forms.Label()
        Me.numPointerDistanceRight = New System.Windows.Forms.NumericUpDown()
        Me.numPointerDistanceBottom = New System.Windows.Forms.NumericUpDown()
        Me.numPointerDistanceLeft = New System.Windows.Forms.NumericUpDown()
        Me.numPointerDistanceTop = New System.Windows.Forms.NumericUpDown()
        Me.chkTopmostRight = New System.Windows.Forms.CheckBox()
        Me.chkTopmostBottom = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysVisibleRight = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysVisibleBottom = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysVisibleLeft = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysVisibleTop = New System.Windows.Forms.CheckBox()
        Me.chkTopmostLeft = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkTopmostTop = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblButtonWidth = New System.Windows.Forms.Label()
        Me.numButtonWidthRight = New System.Windows.Forms.NumericUpDown()
        Me.numButtonWidthBottom = New System.Windows.Forms.NumericUpDown()
        Me.numButtonWidthLeft = New System.Windows.Forms.NumericUpDown()
        Me.numButtonWidthTop = New System.Windows.Forms.NumericUpDown()
        Me.numHideDelayRight = New System.Windows.Forms.NumericUpDown()
        Me.lblHideDelay = New System.Windows.Forms.Label()
        Me.numHideDelayBottom = New System.Windows.Forms.NumericUpDown()
        Me.chkReverseAlignRight = New System.Windows.Forms.CheckBox()
        Me.numHideDelayLeft = New System.Windows.Forms.NumericUpDown()
        Me.lblShowDelay = New System.Windows.Forms.Label()
        Me.numHideDelayTop = New System.Windows.Forms.NumericUpDown()
        Me.chkReverseAlignBottom = New System.Windows.Forms.CheckBox()
        Me.numShowDelayRight = New System.Windows.Forms.NumericUpDown()
        Me.chkCenterRight = New System.Windows.Forms.CheckBox()
        Me.numShowDelayBottom = New System.Windows.Forms.NumericUpDown()
        Me.chkCenterBottom = New System.Windows.Forms.CheckBox()
        Me.numShowDelayLeft = New System.Windows.Forms.NumericUpDown()
        Me.chkStretchRight = New System.Windows.Forms.CheckBox()
        Me.numShowDelayTop = New System.Windows.Forms.NumericUpDown()
        Me.chkStretchBottom = New System.Windows.Forms.CheckBox()
        Me.chkLargeIconBottom = New System.Windows.Forms.CheckBox()
        Me.chkLargeIconRight = New System.Windows.Forms.CheckBox()
        Me.chkTextRight = New System.Windows.Forms.CheckBox()
        Me.chkTextBottom = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkScrollBottom = New System.Windows.Forms.CheckBox()
        Me.chkTextLeft = New System.Windows.Forms.CheckBox()
        Me.chkScrollRight = New System.Windows.Forms.CheckBox()
        Me.chkTextTop = New System.Windows.Forms.CheckBox()
        Me.chkScrollTop = New System.Windows.Forms.CheckBox()
        Me.chkScrollLeft = New System.Windows.Forms.CheckBox()
        Me.chkStretchLeft = New System.Windows.Forms.CheckBox()
        Me.chkLargeIconLeft = New System.Windows.Forms.CheckBox()
        Me.chkStretchTop = New System.Windows.Forms.CheckBox()
        Me.chkCenterLeft = New System.Windows.Forms.CheckBox()
        Me.chkCenterTop = New System.Windows.Forms.CheckBox()
        Me.chkReverseAlignLeft = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkReverseAlignTop = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkLargeIconTop = New System.Windows.Forms.CheckBox()
        Me.lblBorderCoolbar = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblColorCoolbar = New System.Windows.Forms.Label()
        Me.gbTest = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.gbCoolbars = New System.Windows.Forms.GroupBox()
        Me.cmbDisplayCoolbar4 = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayCoolbar3 = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayCoolbar2 = New System.Windows.Forms.ComboBox()
        Me.cmbDisplayCoolbar1 = New System.Windows.Forms.ComboBox()
        Me.chkBorderCoolbar4 = New System.Windows.Forms.CheckBox()
        Me.chkBorderCoolbar3 = New System.Windows.Forms.CheckBox()
        Me.chkBorderCoolbar2 = New System.Windows.Forms.CheckBox()
        Me.chkBorderCoolbar1 = New System.Windows.Forms.CheckBox()
        Me.btnColorCoolbar4 = New System.Windows.Forms.Button()
        Me.btnColorCoolbar3 = New System.Windows.Forms.Button()
        Me.btnColorCoolbar2 = New System.Windows.Forms.Button()
        Me.btnColorCoolbar1 = New System.Windows.Forms.Button()
        Me.cmbPositionCoolbar4 = New System.Windows.Forms.ComboBox()
        Me.cmbPositionCoolbar3 = New System.Windows.Forms.ComboBox()
        Me.cmbPositionCoolbar2 = New System.Windows.Forms.ComboBox()
        Me.cmbPositionCoolbar1 = New System.Windows.Forms.ComboBox()
        Me.chkCoolbar4 = New System.Windows.Forms.CheckBox()
        Me.chkCoolbar3 = New System.Windows.Forms.CheckBox()
        Me.chkCoolbar2 = New System.Windows.Forms.CheckBox()
        Me.chkCoolbar1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gbLog = New System.Windows.Forms.GroupBox()
        Me.radLogDate = New System.Windows.Forms.RadioButton()
        Me.radLogClear = New System.Windows.Forms.RadioButton()
        Me.numLogSize = New System.Windows.Forms.NumericUpDown()
        Me.lblLogSizeUnit = New System.Windows.Forms.Label()
        Me.lblLogSizeLabel = New System.Windows.Forms.Label()
        Me.chkLogInfo = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkReducePhysicalRam = New System.Windows.Forms.CheckBox()
        Me.IntervalUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkShowTrayIcon = New System.Windows.Forms.CheckBox()
        Me.chkShowTooltips = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkStartHidden = New System.Windows.Forms.CheckBox()
        Me.lblClearIgnoredVersions = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCheckUpdate = New System.Windows.Forms.Label()
        Me.chkUpdates = New System.Windows.Forms.CheckBox()
        Me.chkStartWithWindows = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkFolderParsingMenu = New System.Windows.Forms.CheckBox()
        Me.chkProtectTopRight = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysAccessible = New System.Windows.Forms.CheckBox()
        Me.chkProtectTopLeft = New System.Windows.Forms.CheckBox()
        Me.chkLaunchShellShortcuts = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FadeDialogCheckBox = New System.Windows.Forms.CheckBox()
        Me.gbFadeOut = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gbFadeIn = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.gbTransparency = New System.Windows.Forms.GroupBox()
        Me.tbMaxOpacity = New System.Windows.Forms.TrackBar()
        Me.tabDebug = New System.Windows.Forms.TabPage()
        Me.txtExecutablePath = New System.Windows.Forms.TextBox()
        Me.lblExecutablePath = New System.Windows.Forms.Label()
        Me.lblDisplayCount = New System.Windows.Forms.Label()
        Me.lblPrimaryDisplay = New System.Windows.Forms.Label()
        Me.lblStartupTime = New System.Windows.Forms.Label()
        Me.txtDebug = New System.Windows.Forms.TextBox()
        Me.lblCursorWin = New System.Windows.Forms.Label()
        Me.lblActiveWin = New System.Windows.Forms.Label()
        Me.tmrGetCursorPos = New System.Windows.Forms.Timer(Me._components)
        Me.tipInfo = New System.Windows.Forms.ToolTip(Me._components)
        Me.chkPreviewCoolbars = New System.Windows.Forms.CheckBox()
        Me.dlgColor = New System.Windows.Forms.ColorDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRestoreDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCleanupProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBrowseApplicationData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrowseSettingsFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOnlineDocumentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeedback = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuViewLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBrowseLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsChangedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRefreshCoolbars = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrDoubleClick = New System.Windows.Forms.Timer(Me._components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.TrayContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnuDocumentationTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOnlineDocumentationTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckUpdateTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeedbackTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebsiteTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReloadSettingsTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingsTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAboutTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExitTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.tmrDesktopActive = New System.Windows.Forms.Timer(Me._components)
        Me.tmrShowAdvancedSettings = New System.Windows.Forms.Timer(Me._components)
        Me.tmrHideAdvancedSettings = New System.Windows.Forms.Timer(Me._components)
        Me.FadeInTimer = New System.Windows.Forms.Timer(Me._components)
        Me.FadeOutTimer = New System.Windows.Forms.Timer(Me._components)
        CType(Me.numFadeOutTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFadeOutInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFadeInInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFadeInTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gbAdvanced.SuspendLayout()
        CType(Me.numPointerDistanceRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPointerDistanceBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPointerDistanceLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPointerDistanceTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numButtonWidthRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numButtonWidthBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numButtonWidthLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numButtonWidthTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHideDelayRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHideDelayBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHideDelayLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHideDelayTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShowDelayRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShowDelayBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShowDelayLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShowDelayTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTest.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCoolbars.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.gbLog.SuspendLayout()
        CType(Me.numLogSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.IntervalUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gbFadeOut.SuspendLayout()
        Me.gbFadeIn.SuspendLayout()
        Me.gbTransparency.SuspendLayout()
        CType(Me.tbMaxOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDebug.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TrayContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrDisplayChanged
        '
        Me.tmrDisplayChanged.Interval = 50
        '
        'lblCursorPos
        '
        Me.lblCursorPos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCursorPos.AutoSize = True
        Me.lblCursorPos.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCursorPos.Location = New System.Drawing.Point(3, 83)
        Me.lblCursorPos.Name = StringTable.GetString(-2071422579)
        Me.lblCursorPos.Size = New System.Drawing.Size(119, 18)
        Me.lblCursorPos.TabIndex = 202
        Me.lblCursorPos.Text = StringTable.GetString(-2071422566)
        '
        'numFadeOutTimer
        '
        Me.numFadeOutTimer.Location = New System.Drawing.Point(82, 13)
        Me.numFadeOutTimer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFadeOutTimer.Name = StringTable.GetString(-2071422541)
        Me.numFadeOutTimer.Size = New System.Drawing.Size(47, 20)
        Me.numFadeOutTimer.TabIndex = 62
        Me.numFadeOutTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFadeOutTimer.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btnHide
        '
        Me.btnHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHide.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnHide.Location = New System.Drawing.Point(357, 384)
        Me.btnHide.Name = StringTable.GetString(-2071422643)
        Me.btnHide.Size = New System.Drawing.Size(75, 26)
        Me.btnHide.TabIndex = 99
        Me.btnHide.Text = StringTable.GetString(-2071422625)
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'tbFadeOutInterval
        '
        Me.tbFadeOutInterval.AutoSize = False
        Me.tbFadeOutInterval.LargeChange = 1
        Me.tbFadeOutInterval.Location = New System.Drawing.Point(2, 53)
        Me.tbFadeOutInterval.Maximum = 100
        Me.tbFadeOutInterval.Minimum = 1
        Me.tbFadeOutInterval.Name = StringTable.GetString(-2071422621)
        Me.tbFadeOutInterval.Size = New System.Drawing.Size(400, 23)
        Me.tbFadeOutInterval.TabIndex = 64
        Me.tbFadeOutInterval.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbFadeOutInterval.Value = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 37)
        Me.Label2.Name = StringTable.GetString(-2071419818)
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = StringTable.GetString(-2071422597)
        Me.tipInfo.SetToolTip(Me.Label2, StringTable.GetString(-2071422701))
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 37)
        Me.Label3.Name = StringTable.GetString(-2071422374)
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = StringTable.GetString(-2071422597)
        Me.tipInfo.SetToolTip(Me.Label3, StringTable.GetString(-2071422355))
        '
        'tbFadeInInterval
        '
        Me.tbFadeInInterval.AutoSize = False
        Me.tbFadeInInterval.LargeChange = 1
        Me.tbFadeInInterval.Location = New System.Drawing.Point(2, 53)
        Me.tbFadeInInterval.Maximum = 100
        Me.tbFadeInInterval.Minimum = 1
        Me.tbFadeInInterval.Name = StringTable.GetString(-2071422027)
        Me.tbFadeInInterval.Size = New System.Drawing.Size(400, 23)
        Me.tbFadeInInterval.TabIndex = 63
        Me.tbFadeInInterval.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbFadeInInterval.Value = 1
        '
        'numFadeInTimer
        '
        Me.numFadeInTimer.Location = New System.Drawing.Point(82, 13)
        Me.numFadeInTimer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFadeInTimer.Name = StringTable.GetString(-2071422130)
        Me.numFadeInTimer.Size = New System.Drawing.Size(47, 20)
        Me.numFadeInTimer.TabIndex = 61
        Me.numFadeInTimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFadeInTimer.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblFadeOutInterval
        '
        Me.lblFadeOutInterval.AutoSize = True
        Me.lblFadeOutInterval.Location = New System.Drawing.Point(89, 37)
        Me.lblFadeOutInterval.Name = StringTable.GetString(-2071422119)
        Me.lblFadeOutInterval.Size = New System.Drawing.Size(21, 13)
        Me.lblFadeOutInterval.TabIndex = 58
        Me.lblFadeOutInterval.Text = StringTable.GetString(-2071422096)
        Me.lblFadeOutInterval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFadeInInterval
        '
        Me.lblFadeInInterval.AutoSize = True
        Me.lblFadeInInterval.Location = New System.Drawing.Point(89, 37)
        Me.lblFadeInInterval.Name = StringTable.GetString(-2071422201)
        Me.lblFadeInInterval.Size = New System.Drawing.Size(21, 13)
        Me.lblFadeInInterval.TabIndex = 51
        Me.lblFadeInInterval.Text = StringTable.GetString(-2071422096)
        Me.lblFadeInInterval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkFadeToolbars
        '
        Me.chkFadeToolbars.AutoSize = True
        Me.chkFadeToolbars.Location = New System.Drawing.Point(10, 10)
        Me.chkFadeToolbars.Name = StringTable.GetString(-2071422177)
        Me.chkFadeToolbars.Size = New System.Drawing.Size(102, 17)
        Me.chkFadeToolbars.TabIndex = 60
        Me.chkFadeToolbars.Text = StringTable.GetString(-2071422167)
        Me.tipInfo.SetToolTip(Me.chkFadeToolbars, StringTable.GetString(-2071421757))
        Me.chkFadeToolbars.UseVisualStyleBackColor = True
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.TabPage1)
        Me.MainTabs.Controls.Add(Me.TabPage3)
        Me.MainTabs.Controls.Add(Me.TabPage2)
        Me.MainTabs.Controls.Add(Me.tabDebug)
        Me.MainTabs.Location = New System.Drawing.Point(12, 27)
        Me.MainTabs.Name = StringTable.GetString(-2071421715)
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(420, 346)
        Me.MainTabs.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.gbAdvanced)
        Me.TabPage1.Controls.Add(Me.lblBorderCoolbar)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.lblColorCoolbar)
        Me.TabPage1.Controls.Add(Me.gbTest)
        Me.TabPage1.Controls.Add(Me.gbCoolbars)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = StringTable.GetString(-2071421701)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(412, 320)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = StringTable.GetString(-2071421812)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(82, 6)
        Me.Label1.Name = StringTable.GetString(-2071419837)
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = StringTable.GetString(-2071421795)
        Me.tipInfo.SetToolTip(Me.Label1, StringTable.GetString(-2071421769))
        '
        'gbAdvanced
        '
        Me.gbAdvanced.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAdvanced.Controls.Add(Me.lblPointerDistance)
        Me.gbAdvanced.Controls.Add(Me.numPointerDistanceRight)
        Me.gbAdvanced.Controls.Add(Me.numPointerDistanceBottom)
        Me.gbAdvanced.Controls.Add(Me.numPointerDistanceLeft)
        Me.gbAdvanced.Controls.Add(Me.numPointerDistanceTop)
        Me.gbAdvanced.Controls.Add(Me.chkTopmostRight)
        Me.gbAdvanced.Controls.Add(Me.chkTopmostBottom)
        Me.gbAdvanced.Controls.Add(Me.chkAlwaysVisibleRight)
        Me.gbAdvanced.Controls.Add(Me.chkAlwaysVisibleBottom)
        Me.gbAdvanced.Controls.Add(Me.chkAlwaysVisibleLeft)
        Me.gbAdvanced.Controls.Add(Me.chkAlwaysVisibleTop)
        Me.gbAdvanced.Controls.Add(Me.chkTopmostLeft)
        Me.gbAdvanced.Controls.Add(Me.Label24)
        Me.gbAdvanced.Controls.Add(Me.chkTopmostTop)
        Me.gbAdvanced.Controls.Add(Me.Label23)
        Me.gbAdvanced.Controls.Add(Me.lblButtonWidth)
        Me.gbAdvanced.Controls.Add(Me.numButtonWidthRight)
        Me.gbAdvanced.Controls.Add(Me.numButtonWidthBottom)
        Me.gbAdvanced.Controls.Add(Me.numButtonWidthLeft)
        Me.gbAdvanced.Controls.Add(Me.numButtonWidthTop)
        Me.gbAdvanced.Controls.Add(Me.numHideDelayRight)
        Me.gbAdvanced.Controls.Add(Me.lblHideDelay)
        Me.gbAdvanced.Controls.Add(Me.numHideDelayBottom)
        Me.gbAdvanced.Controls.Add(Me.chkReverseAlignRight)
        Me.gbAdvanced.Controls.Add(Me.numHideDelayLeft)
        Me.gbAdvanced.Controls.Add(Me.lblShowDelay)
        Me.gbAdvanced.Controls.Add(Me.numHideDelayTop)
        Me.gbAdvanced.Controls.Add(Me.chkReverseAlignBottom)
        Me.gbAdvanced.Controls.Add(Me.numShowDelayRight)
        Me.gbAdvanced.Controls.Add(Me.chkCenterRight)
        Me.gbAdvanced.Controls.Add(Me.numShowDelayBottom)
        Me.gbAdvanced.Controls.Add(Me.chkCenterBottom)
        Me.gbAdvanced.Controls.Add(Me.numShowDelayLeft)
        Me.gbAdvanced.Controls.Add(Me.chkStretchRight)
        Me.gbAdvanced.Controls.Add(Me.numShowDelayTop)
        Me.gbAdvanced.Controls.Add(Me.chkStretchBottom)
        Me.gbAdvanced.Controls.Add(Me.chkLargeIconBottom)
        Me.gbAdvanced.Controls.Add(Me.chkLargeIconRight)
        Me.gbAdvanced.Controls.Add(Me.chkTextRight)
        Me.gbAdvanced.Controls.Add(Me.chkTextBottom)
        Me.gbAdvanced.Controls.Add(Me.Label16)
        Me.gbAdvanced.Controls.Add(Me.Label11)
        Me.gbAdvanced.Controls.Add(Me.chkScrollBottom)
        Me.gbAdvanced.Controls.Add(Me.chkTextLeft)
        Me.gbAdvanced.Controls.Add(Me.chkScrollRight)
        Me.gbAdvanced.Controls.Add(Me.chkTextTop)
        Me.gbAdvanced.Controls.Add(Me.chkScrollTop)
        Me.gbAdvanced.Controls.Add(Me.chkScrollLeft)
        Me.gbAdvanced.Controls.Add(Me.chkStretchLeft)
        Me.gbAdvanced.Controls.Add(Me.chkLargeIconLeft)
        Me.gbAdvanced.Controls.Add(Me.chkStretchTop)
        Me.gbAdvanced.Controls.Add(Me.chkCenterLeft)
        Me.gbAdvanced.Controls.Add(Me.chkCenterTop)
        Me.gbAdvanced.Controls.Add(Me.chkReverseAlignLeft)
        Me.gbAdvanced.Controls.Add(Me.Label15)
        Me.gbAdvanced.Controls.Add(Me.chkReverseAlignTop)
        Me.gbAdvanced.Controls.Add(Me.Label14)
        Me.gbAdvanced.Controls.Add(Me.Label13)
        Me.gbAdvanced.Controls.Add(Me.Label12)
        Me.gbAdvanced.Controls.Add(Me.chkLargeIconTop)
        Me.gbAdvanced.Location = New System.Drawing.Point(3, 126)
        Me.gbAdvanced.Name = StringTable.GetString(-2071421458)
        Me.gbAdvanced.Size = New System.Drawing.Size(404, 191)
        Me.gbAdvanced.TabIndex = 2
        Me.gbAdvanced.TabStop = False
        Me.gbAdvanced.Text = StringTable.GetString(-2071421442)
        '
        'lblPointerDistance
        '
        Me.lblPointerDistance.AutoSize = True
        Me.lblPointerDistance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPointerDistance.ForeColor = System.Drawing.Color.Blue
        Me.lblPointerDistance.Location = New System.Drawing.Point(304, 103)
        Me.lblPointerDistance.Name = StringTable.GetString(-2071421548)
        Me.lblPointerDistance.Size = New System.Drawing.Size(85, 13)
        Me.lblPointerDistance.TabIndex = 226
        Me.lblPointerDistance.Text = StringTable.GetString(-2071421525)
        Me.tipInfo.SetToolTip(Me.lblPointerDistance, StringTable.GetString(-2071421628))
        '
        'numPointerDistanceRight
        '
        Me.numPointerDistanceRight.Location = New System.Drawing.Point(348, 140)
        Me.numPointerDistanceRight.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numPointerDistanceRight.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Right.ToString()
        Me.numPointerDistanceRight.Size = New System.Drawing.Size(45, 20)
        Me.numPointerDistanceRight.TabIndex = 96
        Me.numPointerDistanceRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numPointerDistanceBottom
        '
        Me.numPointerDistanceBottom.Location = New System.Drawing.Point(325, 161)
        Me.numPointerDistanceBottom.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numPointerDistanceBottom.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Bottom.ToString()
        Me.numPointerDistanceBottom.Size = New System.Drawing.Size(45, 20)
        Me.numPointerDistanceBottom.TabIndex = 97
        Me.numPointerDistanceBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numPointerDistanceLeft
        '
        Me.numPointerDistanceLeft.Location = New System.Drawing.Point(302, 140)
        Me.numPointerDistanceLeft.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numPointerDistanceLeft.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Left.ToString()
        Me.numPointerDistanceLeft.Size = New System.Drawing.Size(45, 20)
        Me.numPointerDistanceLeft.TabIndex = 94
        Me.numPointerDistanceLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numPointerDistanceTop
        '
        Me.numPointerDistanceTop.Location = New System.Drawing.Point(325, 119)
        Me.numPointerDistanceTop.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numPointerDistanceTop.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Top.ToString()
        Me.numPointerDistanceTop.Size = New System.Drawing.Size(45, 20)
        Me.numPointerDistanceTop.TabIndex = 95
        Me.numPointerDistanceTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkTopmostRight
        '
        Me.chkTopmostRight.AutoSize = True
        Me.chkTopmostRight.Location = New System.Drawing.Point(369, 62)
        Me.chkTopmostRight.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Right.ToString()
        Me.chkTopmostRight.Size = New System.Drawing.Size(15, 14)
        Me.chkTopmostRight.TabIndex = 80
        Me.chkTopmostRight.UseVisualStyleBackColor = True
        '
        'chkTopmostBottom
        '
        Me.chkTopmostBottom.AutoSize = True
        Me.chkTopmostBottom.Location = New System.Drawing.Point(356, 75)
        Me.chkTopmostBottom.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkTopmostBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkTopmostBottom.TabIndex = 81
        Me.chkTopmostBottom.UseVisualStyleBackColor = True
        '
        'chkAlwaysVisibleRight
        '
        Me.chkAlwaysVisibleRight.AutoSize = True
        Me.chkAlwaysVisibleRight.Location = New System.Drawing.Point(322, 62)
        Me.chkAlwaysVisibleRight.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Right.ToString()
        Me.chkAlwaysVisibleRight.Size = New System.Drawing.Size(15, 14)
        Me.chkAlwaysVisibleRight.TabIndex = 76
        Me.chkAlwaysVisibleRight.UseVisualStyleBackColor = True
        '
        'chkAlwaysVisibleBottom
        '
        Me.chkAlwaysVisibleBottom.AutoSize = True
        Me.chkAlwaysVisibleBottom.Location = New System.Drawing.Point(309, 75)
        Me.chkAlwaysVisibleBottom.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkAlwaysVisibleBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkAlwaysVisibleBottom.TabIndex = 77
        Me.chkAlwaysVisibleBottom.UseVisualStyleBackColor = True
        '
        'chkAlwaysVisibleLeft
        '
        Me.chkAlwaysVisibleLeft.AutoSize = True
        Me.chkAlwaysVisibleLeft.Location = New System.Drawing.Point(296, 62)
        Me.chkAlwaysVisibleLeft.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Left.ToString()
        Me.chkAlwaysVisibleLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkAlwaysVisibleLeft.TabIndex = 74
        Me.chkAlwaysVisibleLeft.UseVisualStyleBackColor = True
        '
        'chkAlwaysVisibleTop
        '
        Me.chkAlwaysVisibleTop.AutoSize = True
        Me.chkAlwaysVisibleTop.Location = New System.Drawing.Point(309, 49)
        Me.chkAlwaysVisibleTop.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Top.ToString()
        Me.chkAlwaysVisibleTop.Size = New System.Drawing.Size(15, 14)
        Me.chkAlwaysVisibleTop.TabIndex = 75
        Me.chkAlwaysVisibleTop.UseVisualStyleBackColor = True
        '
        'chkTopmostLeft
        '
        Me.chkTopmostLeft.AutoSize = True
        Me.chkTopmostLeft.Location = New System.Drawing.Point(343, 62)
        Me.chkTopmostLeft.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Left.ToString()
        Me.chkTopmostLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkTopmostLeft.TabIndex = 78
        Me.chkTopmostLeft.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(337, 19)
        Me.Label24.Name = StringTable.GetString(-2071421005)
        Me.Label24.Size = New System.Drawing.Size(50, 26)
        Me.Label24.TabIndex = 213
        Me.Label24.Text = StringTable.GetString(-2071421115)
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label24, StringTable.GetString(-2071421097))
        '
        'chkTopmostTop
        '
        Me.chkTopmostTop.AutoSize = True
        Me.chkTopmostTop.Location = New System.Drawing.Point(356, 49)
        Me.chkTopmostTop.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Top.ToString()
        Me.chkTopmostTop.Size = New System.Drawing.Size(15, 14)
        Me.chkTopmostTop.TabIndex = 79
        Me.chkTopmostTop.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(295, 19)
        Me.Label23.Name = StringTable.GetString(-2071424868)
        Me.Label23.Size = New System.Drawing.Size(41, 26)
        Me.Label23.TabIndex = 212
        Me.Label23.Text = StringTable.GetString(-2071424850)
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label23, StringTable.GetString(-2071424839))
        '
        'lblButtonWidth
        '
        Me.lblButtonWidth.AutoSize = True
        Me.lblButtonWidth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblButtonWidth.ForeColor = System.Drawing.Color.Blue
        Me.lblButtonWidth.Location = New System.Drawing.Point(204, 103)
        Me.lblButtonWidth.Name = StringTable.GetString(-2071424534)
        Me.lblButtonWidth.Size = New System.Drawing.Size(92, 13)
        Me.lblButtonWidth.TabIndex = 211
        Me.lblButtonWidth.Text = StringTable.GetString(-2071424635)
        Me.tipInfo.SetToolTip(Me.lblButtonWidth, StringTable.GetString(-2071424610))
        '
        'numButtonWidthRight
        '
        Me.numButtonWidthRight.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numButtonWidthRight.Location = New System.Drawing.Point(250, 140)
        Me.numButtonWidthRight.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numButtonWidthRight.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numButtonWidthRight.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Right.ToString()
        Me.numButtonWidthRight.Size = New System.Drawing.Size(45, 20)
        Me.numButtonWidthRight.TabIndex = 92
        Me.numButtonWidthRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numButtonWidthRight.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'numButtonWidthBottom
        '
        Me.numButtonWidthBottom.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numButtonWidthBottom.Location = New System.Drawing.Point(227, 161)
        Me.numButtonWidthBottom.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numButtonWidthBottom.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numButtonWidthBottom.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Bottom.ToString()
        Me.numButtonWidthBottom.Size = New System.Drawing.Size(45, 20)
        Me.numButtonWidthBottom.TabIndex = 93
        Me.numButtonWidthBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numButtonWidthBottom.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'numButtonWidthLeft
        '
        Me.numButtonWidthLeft.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numButtonWidthLeft.Location = New System.Drawing.Point(204, 140)
        Me.numButtonWidthLeft.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numButtonWidthLeft.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numButtonWidthLeft.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Left.ToString()
        Me.numButtonWidthLeft.Size = New System.Drawing.Size(45, 20)
        Me.numButtonWidthLeft.TabIndex = 90
        Me.numButtonWidthLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numButtonWidthLeft.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'numButtonWidthTop
        '
        Me.numButtonWidthTop.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numButtonWidthTop.Location = New System.Drawing.Point(227, 119)
        Me.numButtonWidthTop.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numButtonWidthTop.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numButtonWidthTop.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Top.ToString()
        Me.numButtonWidthTop.Size = New System.Drawing.Size(45, 20)
        Me.numButtonWidthTop.TabIndex = 91
        Me.numButtonWidthTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numButtonWidthTop.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'numHideDelayRight
        '
        Me.numHideDelayRight.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHideDelayRight.Location = New System.Drawing.Point(152, 140)
        Me.numHideDelayRight.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numHideDelayRight.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Right.ToString()
        Me.numHideDelayRight.Size = New System.Drawing.Size(45, 20)
        Me.numHideDelayRight.TabIndex = 88
        Me.numHideDelayRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHideDelay
        '
        Me.lblHideDelay.AutoSize = True
        Me.lblHideDelay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHideDelay.ForeColor = System.Drawing.Color.Blue
        Me.lblHideDelay.Location = New System.Drawing.Point(110, 103)
        Me.lblHideDelay.Name = StringTable.GetString(-2071424360)
        Me.lblHideDelay.Size = New System.Drawing.Size(81, 13)
        Me.lblHideDelay.TabIndex = 206
        Me.lblHideDelay.Text = StringTable.GetString(-2071424331)
        Me.tipInfo.SetToolTip(Me.lblHideDelay, StringTable.GetString(-2071424433))
        '
        'numHideDelayBottom
        '
        Me.numHideDelayBottom.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHideDelayBottom.Location = New System.Drawing.Point(129, 161)
        Me.numHideDelayBottom.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numHideDelayBottom.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Bottom.ToString()
        Me.numHideDelayBottom.Size = New System.Drawing.Size(45, 20)
        Me.numHideDelayBottom.TabIndex = 89
        Me.numHideDelayBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkReverseAlignRight
        '
        Me.chkReverseAlignRight.AutoSize = True
        Me.chkReverseAlignRight.Location = New System.Drawing.Point(275, 62)
        Me.chkReverseAlignRight.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Right.ToString()
        Me.chkReverseAlignRight.Size = New System.Drawing.Size(15, 14)
        Me.chkReverseAlignRight.TabIndex = 72
        Me.chkReverseAlignRight.UseVisualStyleBackColor = True
        '
        'numHideDelayLeft
        '
        Me.numHideDelayLeft.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHideDelayLeft.Location = New System.Drawing.Point(106, 140)
        Me.numHideDelayLeft.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numHideDelayLeft.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Left.ToString()
        Me.numHideDelayLeft.Size = New System.Drawing.Size(45, 20)
        Me.numHideDelayLeft.TabIndex = 86
        Me.numHideDelayLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblShowDelay
        '
        Me.lblShowDelay.AutoSize = True
        Me.lblShowDelay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblShowDelay.ForeColor = System.Drawing.Color.Blue
        Me.lblShowDelay.Location = New System.Drawing.Point(11, 103)
        Me.lblShowDelay.Name = StringTable.GetString(-2071424109)
        Me.lblShowDelay.Size = New System.Drawing.Size(86, 13)
        Me.lblShowDelay.TabIndex = 205
        Me.lblShowDelay.Text = StringTable.GetString(-2071424096)
        Me.tipInfo.SetToolTip(Me.lblShowDelay, StringTable.GetString(-2071424070))
        '
        'numHideDelayTop
        '
        Me.numHideDelayTop.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHideDelayTop.Location = New System.Drawing.Point(129, 119)
        Me.numHideDelayTop.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numHideDelayTop.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Top.ToString()
        Me.numHideDelayTop.Size = New System.Drawing.Size(45, 20)
        Me.numHideDelayTop.TabIndex = 87
        Me.numHideDelayTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkReverseAlignBottom
        '
        Me.chkReverseAlignBottom.AutoSize = True
        Me.chkReverseAlignBottom.Location = New System.Drawing.Point(262, 75)
        Me.chkReverseAlignBottom.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkReverseAlignBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkReverseAlignBottom.TabIndex = 73
        Me.chkReverseAlignBottom.UseVisualStyleBackColor = True
        '
        'numShowDelayRight
        '
        Me.numShowDelayRight.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numShowDelayRight.Location = New System.Drawing.Point(55, 140)
        Me.numShowDelayRight.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numShowDelayRight.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Right.ToString()
        Me.numShowDelayRight.Size = New System.Drawing.Size(45, 20)
        Me.numShowDelayRight.TabIndex = 84
        Me.numShowDelayRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkCenterRight
        '
        Me.chkCenterRight.AutoSize = True
        Me.chkCenterRight.Location = New System.Drawing.Point(228, 62)
        Me.chkCenterRight.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Right.ToString()
        Me.chkCenterRight.Size = New System.Drawing.Size(15, 14)
        Me.chkCenterRight.TabIndex = 68
        Me.chkCenterRight.UseVisualStyleBackColor = True
        '
        'numShowDelayBottom
        '
        Me.numShowDelayBottom.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numShowDelayBottom.Location = New System.Drawing.Point(32, 161)
        Me.numShowDelayBottom.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numShowDelayBottom.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Bottom.ToString()
        Me.numShowDelayBottom.Size = New System.Drawing.Size(45, 20)
        Me.numShowDelayBottom.TabIndex = 85
        Me.numShowDelayBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkCenterBottom
        '
        Me.chkCenterBottom.AutoSize = True
        Me.chkCenterBottom.Location = New System.Drawing.Point(215, 75)
        Me.chkCenterBottom.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkCenterBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkCenterBottom.TabIndex = 69
        Me.chkCenterBottom.UseVisualStyleBackColor = True
        '
        'numShowDelayLeft
        '
        Me.numShowDelayLeft.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numShowDelayLeft.Location = New System.Drawing.Point(9, 140)
        Me.numShowDelayLeft.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numShowDelayLeft.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Left.ToString()
        Me.numShowDelayLeft.Size = New System.Drawing.Size(45, 20)
        Me.numShowDelayLeft.TabIndex = 82
        Me.numShowDelayLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkStretchRight
        '
        Me.chkStretchRight.AutoSize = True
        Me.chkStretchRight.Location = New System.Drawing.Point(181, 62)
        Me.chkStretchRight.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Right.ToString()
        Me.chkStretchRight.Size = New System.Drawing.Size(15, 14)
        Me.chkStretchRight.TabIndex = 64
        Me.chkStretchRight.UseVisualStyleBackColor = True
        '
        'numShowDelayTop
        '
        Me.numShowDelayTop.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numShowDelayTop.Location = New System.Drawing.Point(32, 119)
        Me.numShowDelayTop.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numShowDelayTop.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Top.ToString()
        Me.numShowDelayTop.Size = New System.Drawing.Size(45, 20)
        Me.numShowDelayTop.TabIndex = 83
        Me.numShowDelayTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkStretchBottom
        '
        Me.chkStretchBottom.AutoSize = True
        Me.chkStretchBottom.Location = New System.Drawing.Point(168, 75)
        Me.chkStretchBottom.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkStretchBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkStretchBottom.TabIndex = 65
        Me.chkStretchBottom.UseVisualStyleBackColor = True
        '
        'chkLargeIconBottom
        '
        Me.chkLargeIconBottom.AutoSize = True
        Me.chkLargeIconBottom.Location = New System.Drawing.Point(27, 75)
        Me.chkLargeIconBottom.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkLargeIconBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkLargeIconBottom.TabIndex = 53
        Me.chkLargeIconBottom.UseVisualStyleBackColor = True
        '
        'chkLargeIconRight
        '
        Me.chkLargeIconRight.AutoSize = True
        Me.chkLargeIconRight.Location = New System.Drawing.Point(40, 62)
        Me.chkLargeIconRight.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Right.ToString()
        Me.chkLargeIconRight.Size = New System.Drawing.Size(15, 14)
        Me.chkLargeIconRight.TabIndex = 52
        Me.chkLargeIconRight.UseVisualStyleBackColor = True
        '
        'chkTextRight
        '
        Me.chkTextRight.AutoSize = True
        Me.chkTextRight.Location = New System.Drawing.Point(87, 62)
        Me.chkTextRight.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Right.ToString()
        Me.chkTextRight.Size = New System.Drawing.Size(15, 14)
        Me.chkTextRight.TabIndex = 56
        Me.chkTextRight.UseVisualStyleBackColor = True
        '
        'chkTextBottom
        '
        Me.chkTextBottom.AutoSize = True
        Me.chkTextBottom.Location = New System.Drawing.Point(74, 75)
        Me.chkTextBottom.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkTextBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkTextBottom.TabIndex = 57
        Me.chkTextBottom.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(101, 19)
        Me.Label16.Name = StringTable.GetString(-2071423496)
        Me.Label16.Size = New System.Drawing.Size(54, 26)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = StringTable.GetString(-2071423606)
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label16, StringTable.GetString(-2071423591))
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(14, 19)
        Me.Label11.Name = StringTable.GetString(-2071423626)
        Me.Label11.Size = New System.Drawing.Size(40, 26)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = StringTable.GetString(-2071423624)
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label11, StringTable.GetString(-2071423722))
        '
        'chkScrollBottom
        '
        Me.chkScrollBottom.AutoSize = True
        Me.chkScrollBottom.Location = New System.Drawing.Point(121, 75)
        Me.chkScrollBottom.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Bottom.ToString()
        Me.chkScrollBottom.Size = New System.Drawing.Size(15, 14)
        Me.chkScrollBottom.TabIndex = 61
        Me.chkScrollBottom.UseVisualStyleBackColor = True
        '
        'chkTextLeft
        '
        Me.chkTextLeft.AutoSize = True
        Me.chkTextLeft.Location = New System.Drawing.Point(61, 62)
        Me.chkTextLeft.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Left.ToString()
        Me.chkTextLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkTextLeft.TabIndex = 54
        Me.chkTextLeft.UseVisualStyleBackColor = True
        '
        'chkScrollRight
        '
        Me.chkScrollRight.AutoSize = True
        Me.chkScrollRight.Location = New System.Drawing.Point(134, 62)
        Me.chkScrollRight.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Right.ToString()
        Me.chkScrollRight.Size = New System.Drawing.Size(15, 14)
        Me.chkScrollRight.TabIndex = 60
        Me.chkScrollRight.UseVisualStyleBackColor = True
        '
        'chkTextTop
        '
        Me.chkTextTop.AutoSize = True
        Me.chkTextTop.Location = New System.Drawing.Point(74, 49)
        Me.chkTextTop.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Top.ToString()
        Me.chkTextTop.Size = New System.Drawing.Size(15, 14)
        Me.chkTextTop.TabIndex = 55
        Me.chkTextTop.UseVisualStyleBackColor = True
        '
        'chkScrollTop
        '
        Me.chkScrollTop.AutoSize = True
        Me.chkScrollTop.Location = New System.Drawing.Point(121, 49)
        Me.chkScrollTop.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Top.ToString()
        Me.chkScrollTop.Size = New System.Drawing.Size(15, 14)
        Me.chkScrollTop.TabIndex = 59
        Me.chkScrollTop.UseVisualStyleBackColor = True
        '
        'chkScrollLeft
        '
        Me.chkScrollLeft.AutoSize = True
        Me.chkScrollLeft.Location = New System.Drawing.Point(108, 62)
        Me.chkScrollLeft.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Left.ToString()
        Me.chkScrollLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkScrollLeft.TabIndex = 58
        Me.chkScrollLeft.UseVisualStyleBackColor = True
        '
        'chkStretchLeft
        '
        Me.chkStretchLeft.AutoSize = True
        Me.chkStretchLeft.Location = New System.Drawing.Point(155, 62)
        Me.chkStretchLeft.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Left.ToString()
        Me.chkStretchLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkStretchLeft.TabIndex = 62
        Me.chkStretchLeft.UseVisualStyleBackColor = True
        '
        'chkLargeIconLeft
        '
        Me.chkLargeIconLeft.AutoSize = True
        Me.chkLargeIconLeft.Location = New System.Drawing.Point(14, 62)
        Me.chkLargeIconLeft.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Left.ToString()
        Me.chkLargeIconLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkLargeIconLeft.TabIndex = 50
        Me.chkLargeIconLeft.UseVisualStyleBackColor = True
        '
        'chkStretchTop
        '
        Me.chkStretchTop.AutoSize = True
        Me.chkStretchTop.Location = New System.Drawing.Point(168, 49)
        Me.chkStretchTop.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Top.ToString()
        Me.chkStretchTop.Size = New System.Drawing.Size(15, 14)
        Me.chkStretchTop.TabIndex = 63
        Me.chkStretchTop.UseVisualStyleBackColor = True
        '
        'chkCenterLeft
        '
        Me.chkCenterLeft.AutoSize = True
        Me.chkCenterLeft.Location = New System.Drawing.Point(202, 62)
        Me.chkCenterLeft.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Left.ToString()
        Me.chkCenterLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkCenterLeft.TabIndex = 66
        Me.chkCenterLeft.UseVisualStyleBackColor = True
        '
        'chkCenterTop
        '
        Me.chkCenterTop.AutoSize = True
        Me.chkCenterTop.Location = New System.Drawing.Point(215, 49)
        Me.chkCenterTop.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Top.ToString()
        Me.chkCenterTop.Size = New System.Drawing.Size(15, 14)
        Me.chkCenterTop.TabIndex = 67
        Me.chkCenterTop.UseVisualStyleBackColor = True
        '
        'chkReverseAlignLeft
        '
        Me.chkReverseAlignLeft.AutoSize = True
        Me.chkReverseAlignLeft.Location = New System.Drawing.Point(249, 62)
        Me.chkReverseAlignLeft.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Left.ToString()
        Me.chkReverseAlignLeft.Size = New System.Drawing.Size(15, 14)
        Me.chkReverseAlignLeft.TabIndex = 70
        Me.chkReverseAlignLeft.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(245, 19)
        Me.Label15.Name = StringTable.GetString(-2071423063)
        Me.Label15.Size = New System.Drawing.Size(48, 26)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = StringTable.GetString(-2071423045)
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label15, StringTable.GetString(-2071423145))
        '
        'chkReverseAlignTop
        '
        Me.chkReverseAlignTop.AutoSize = True
        Me.chkReverseAlignTop.Location = New System.Drawing.Point(262, 49)
        Me.chkReverseAlignTop.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Top.ToString()
        Me.chkReverseAlignTop.Size = New System.Drawing.Size(15, 14)
        Me.chkReverseAlignTop.TabIndex = 71
        Me.chkReverseAlignTop.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(201, 19)
        Me.Label14.Name = StringTable.GetString(-2071423191)
        Me.Label14.Size = New System.Drawing.Size(40, 26)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = StringTable.GetString(-2071417592)
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label14, StringTable.GetString(-2071414789))
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(154, 19)
        Me.Label13.Name = StringTable.GetString(-2071423173)
        Me.Label13.Size = New System.Drawing.Size(42, 26)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = StringTable.GetString(-2071426867)
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label13, StringTable.GetString(-2071415280))
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(60, 19)
        Me.Label12.Name = StringTable.GetString(-2071426849)
        Me.Label12.Size = New System.Drawing.Size(40, 26)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = StringTable.GetString(-2071426847)
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tipInfo.SetToolTip(Me.Label12, StringTable.GetString(-2071426826))
        '
        'chkLargeIconTop
        '
        Me.chkLargeIconTop.AutoSize = True
        Me.chkLargeIconTop.Location = New System.Drawing.Point(27, 49)
        Me.chkLargeIconTop.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Top.ToString()
        Me.chkLargeIconTop.Size = New System.Drawing.Size(15, 14)
        Me.chkLargeIconTop.TabIndex = 51
        Me.chkLargeIconTop.UseVisualStyleBackColor = True
        '
        'lblBorderCoolbar
        '
        Me.lblBorderCoolbar.AutoSize = True
        Me.lblBorderCoolbar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBorderCoolbar.ForeColor = System.Drawing.Color.Blue
        Me.lblBorderCoolbar.Location = New System.Drawing.Point(358, 6)
        Me.lblBorderCoolbar.Name = StringTable.GetString(-2071426902)
        Me.lblBorderCoolbar.Size = New System.Drawing.Size(38, 13)
        Me.lblBorderCoolbar.TabIndex = 5
        Me.lblBorderCoolbar.Text = StringTable.GetString(-2071427005)
        Me.tipInfo.SetToolTip(Me.lblBorderCoolbar, StringTable.GetString(-2071426986))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(244, 6)
        Me.Label8.Name = StringTable.GetString(-2071426617)
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = StringTable.GetString(-2071426614)
        Me.tipInfo.SetToolTip(Me.Label8, StringTable.GetString(-2071426597))
        '
        'lblColorCoolbar
        '
        Me.lblColorCoolbar.AutoSize = True
        Me.lblColorCoolbar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblColorCoolbar.ForeColor = System.Drawing.Color.Blue
        Me.lblColorCoolbar.Location = New System.Drawing.Point(322, 6)
        Me.lblColorCoolbar.Name = StringTable.GetString(-2071426678)
        Me.lblColorCoolbar.Size = New System.Drawing.Size(30, 13)
        Me.lblColorCoolbar.TabIndex = 3
        Me.lblColorCoolbar.Text = StringTable.GetString(-2071426652)
        Me.tipInfo.SetToolTip(Me.lblColorCoolbar, StringTable.GetString(-2071426648))
        '
        'gbTest
        '
        Me.gbTest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTest.Controls.Add(Me.CheckBox2)
        Me.gbTest.Controls.Add(Me.NumericUpDown1)
        Me.gbTest.Controls.Add(Me.Label19)
        Me.gbTest.Controls.Add(Me.Label20)
        Me.gbTest.Controls.Add(Me.CheckBox1)
        Me.gbTest.Location = New System.Drawing.Point(3, 126)
        Me.gbTest.Name = StringTable.GetString(-2071426788)
        Me.gbTest.Size = New System.Drawing.Size(404, 191)
        Me.gbTest.TabIndex = 8
        Me.gbTest.TabStop = False
        Me.gbTest.Text = StringTable.GetString(-2071426773)
        Me.gbTest.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(107, 19)
        Me.CheckBox2.Name = StringTable.GetString(-2071426365)
        Me.CheckBox2.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox2.TabIndex = 55
        Me.CheckBox2.Text = StringTable.GetString(-2071426349)
        Me.tipInfo.SetToolTip(Me.CheckBox2, resources.GetString(StringTable.GetString(-2071426321)))
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(146, 40)
        Me.NumericUpDown1.Name = StringTable.GetString(-2071426425)
        Me.NumericUpDown1.Size = New System.Drawing.Size(49, 20)
        Me.NumericUpDown1.TabIndex = 53
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(197, 44)
        Me.Label19.Name = StringTable.GetString(-2071426414)
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = StringTable.GetString(-2071426396)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 43)
        Me.Label20.Name = StringTable.GetString(-2071426377)
        Me.Label20.Size = New System.Drawing.Size(138, 13)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = StringTable.GetString(-2071426375)
        Me.tipInfo.SetToolTip(Me.Label20, StringTable.GetString(-2071426458))
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(9, 19)
        Me.CheckBox1.Name = StringTable.GetString(-2071426102)
        Me.CheckBox1.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = StringTable.GetString(-2071424850)
        Me.tipInfo.SetToolTip(Me.CheckBox1, StringTable.GetString(-2071426086))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'gbCoolbars
        '
        Me.gbCoolbars.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCoolbars.Controls.Add(Me.cmbDisplayCoolbar4)
        Me.gbCoolbars.Controls.Add(Me.cmbDisplayCoolbar3)
        Me.gbCoolbars.Controls.Add(Me.cmbDisplayCoolbar2)
        Me.gbCoolbars.Controls.Add(Me.cmbDisplayCoolbar1)
        Me.gbCoolbars.Controls.Add(Me.chkBorderCoolbar4)
        Me.gbCoolbars.Controls.Add(Me.chkBorderCoolbar3)
        Me.gbCoolbars.Controls.Add(Me.chkBorderCoolbar2)
        Me.gbCoolbars.Controls.Add(Me.chkBorderCoolbar1)
        Me.gbCoolbars.Controls.Add(Me.btnColorCoolbar4)
        Me.gbCoolbars.Controls.Add(Me.btnColorCoolbar3)
        Me.gbCoolbars.Controls.Add(Me.btnColorCoolbar2)
        Me.gbCoolbars.Controls.Add(Me.btnColorCoolbar1)
        Me.gbCoolbars.Controls.Add(Me.cmbPositionCoolbar4)
        Me.gbCoolbars.Controls.Add(Me.cmbPositionCoolbar3)
        Me.gbCoolbars.Controls.Add(Me.cmbPositionCoolbar2)
        Me.gbCoolbars.Controls.Add(Me.cmbPositionCoolbar1)
        Me.gbCoolbars.Controls.Add(Me.chkCoolbar4)
        Me.gbCoolbars.Controls.Add(Me.chkCoolbar3)
        Me.gbCoolbars.Controls.Add(Me.chkCoolbar2)
        Me.gbCoolbars.Controls.Add(Me.chkCoolbar1)
        Me.gbCoolbars.Location = New System.Drawing.Point(3, 6)
        Me.gbCoolbars.Name = StringTable.GetString(-2071426281)
        Me.gbCoolbars.Size = New System.Drawing.Size(404, 114)
        Me.gbCoolbars.TabIndex = 1
        Me.gbCoolbars.TabStop = False
        Me.gbCoolbars.Text = StringTable.GetString(-2071426266)
        '
        'cmbDisplayCoolbar4
        '
        Me.cmbDisplayCoolbar4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDisplayCoolbar4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayCoolbar4.FormattingEnabled = True
        Me.cmbDisplayCoolbar4.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.cmbDisplayCoolbar4.Location = New System.Drawing.Point(82, 86)
        Me.cmbDisplayCoolbar4.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "4"
        Me.cmbDisplayCoolbar4.Size = New System.Drawing.Size(160, 21)
        Me.cmbDisplayCoolbar4.TabIndex = 41
        '
        'cmbDisplayCoolbar3
        '
        Me.cmbDisplayCoolbar3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDisplayCoolbar3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayCoolbar3.FormattingEnabled = True
        Me.cmbDisplayCoolbar3.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.cmbDisplayCoolbar3.Location = New System.Drawing.Point(82, 63)
        Me.cmbDisplayCoolbar3.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "3"
        Me.cmbDisplayCoolbar3.Size = New System.Drawing.Size(160, 21)
        Me.cmbDisplayCoolbar3.TabIndex = 31
        '
        'cmbDisplayCoolbar2
        '
        Me.cmbDisplayCoolbar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDisplayCoolbar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayCoolbar2.FormattingEnabled = True
        Me.cmbDisplayCoolbar2.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.cmbDisplayCoolbar2.Location = New System.Drawing.Point(82, 40)
        Me.cmbDisplayCoolbar2.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "2"
        Me.cmbDisplayCoolbar2.Size = New System.Drawing.Size(160, 21)
        Me.cmbDisplayCoolbar2.TabIndex = 21
        '
        'cmbDisplayCoolbar1
        '
        Me.cmbDisplayCoolbar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDisplayCoolbar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayCoolbar1.FormattingEnabled = True
        Me.cmbDisplayCoolbar1.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.cmbDisplayCoolbar1.Location = New System.Drawing.Point(82, 17)
        Me.cmbDisplayCoolbar1.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "1"
        Me.cmbDisplayCoolbar1.Size = New System.Drawing.Size(160, 21)
        Me.cmbDisplayCoolbar1.TabIndex = 11
        '
        'chkBorderCoolbar4
        '
        Me.chkBorderCoolbar4.AutoSize = True
        Me.chkBorderCoolbar4.Location = New System.Drawing.Point(367, 90)
        Me.chkBorderCoolbar4.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "4"
        Me.chkBorderCoolbar4.Size = New System.Drawing.Size(15, 14)
        Me.chkBorderCoolbar4.TabIndex = 44
        Me.chkBorderCoolbar4.UseVisualStyleBackColor = True
        '
        'chkBorderCoolbar3
        '
        Me.chkBorderCoolbar3.AutoSize = True
        Me.chkBorderCoolbar3.Location = New System.Drawing.Point(367, 67)
        Me.chkBorderCoolbar3.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "3"
        Me.chkBorderCoolbar3.Size = New System.Drawing.Size(15, 14)
        Me.chkBorderCoolbar3.TabIndex = 34
        Me.chkBorderCoolbar3.UseVisualStyleBackColor = True
        '
        'chkBorderCoolbar2
        '
        Me.chkBorderCoolbar2.AutoSize = True
        Me.chkBorderCoolbar2.Location = New System.Drawing.Point(367, 44)
        Me.chkBorderCoolbar2.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "2"
        Me.chkBorderCoolbar2.Size = New System.Drawing.Size(15, 14)
        Me.chkBorderCoolbar2.TabIndex = 24
        Me.chkBorderCoolbar2.UseVisualStyleBackColor = True
        '
        'chkBorderCoolbar1
        '
        Me.chkBorderCoolbar1.AutoSize = True
        Me.chkBorderCoolbar1.Location = New System.Drawing.Point(367, 21)
        Me.chkBorderCoolbar1.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "1"
        Me.chkBorderCoolbar1.Size = New System.Drawing.Size(15, 14)
        Me.chkBorderCoolbar1.TabIndex = 14
        Me.chkBorderCoolbar1.UseVisualStyleBackColor = True
        '
        'btnColorCoolbar4
        '
        Me.btnColorCoolbar4.Location = New System.Drawing.Point(324, 86)
        Me.btnColorCoolbar4.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "4"
        Me.btnColorCoolbar4.Size = New System.Drawing.Size(21, 21)
        Me.btnColorCoolbar4.TabIndex = 43
        Me.btnColorCoolbar4.UseVisualStyleBackColor = True
        '
        'btnColorCoolbar3
        '
        Me.btnColorCoolbar3.Location = New System.Drawing.Point(324, 63)
        Me.btnColorCoolbar3.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "3"
        Me.btnColorCoolbar3.Size = New System.Drawing.Size(21, 21)
        Me.btnColorCoolbar3.TabIndex = 33
        Me.btnColorCoolbar3.UseVisualStyleBackColor = True
        '
        'btnColorCoolbar2
        '
        Me.btnColorCoolbar2.Location = New System.Drawing.Point(324, 40)
        Me.btnColorCoolbar2.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "2"
        Me.btnColorCoolbar2.Size = New System.Drawing.Size(21, 21)
        Me.btnColorCoolbar2.TabIndex = 23
        Me.btnColorCoolbar2.UseVisualStyleBackColor = True
        '
        'btnColorCoolbar1
        '
        Me.btnColorCoolbar1.Location = New System.Drawing.Point(324, 17)
        Me.btnColorCoolbar1.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "1"
        Me.btnColorCoolbar1.Size = New System.Drawing.Size(21, 21)
        Me.btnColorCoolbar1.TabIndex = 13
        Me.btnColorCoolbar1.UseVisualStyleBackColor = True
        '
        'cmbPositionCoolbar4
        '
        Me.cmbPositionCoolbar4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPositionCoolbar4.FormattingEnabled = True
        Me.cmbPositionCoolbar4.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.cmbPositionCoolbar4.Location = New System.Drawing.Point(244, 86)
        Me.cmbPositionCoolbar4.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "4"
        Me.cmbPositionCoolbar4.Size = New System.Drawing.Size(70, 21)
        Me.cmbPositionCoolbar4.TabIndex = 42
        '
        'cmbPositionCoolbar3
        '
        Me.cmbPositionCoolbar3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPositionCoolbar3.FormattingEnabled = True
        Me.cmbPositionCoolbar3.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.cmbPositionCoolbar3.Location = New System.Drawing.Point(244, 63)
        Me.cmbPositionCoolbar3.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "3"
        Me.cmbPositionCoolbar3.Size = New System.Drawing.Size(70, 21)
        Me.cmbPositionCoolbar3.TabIndex = 32
        '
        'cmbPositionCoolbar2
        '
        Me.cmbPositionCoolbar2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPositionCoolbar2.FormattingEnabled = True
        Me.cmbPositionCoolbar2.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.cmbPositionCoolbar2.Location = New System.Drawing.Point(244, 40)
        Me.cmbPositionCoolbar2.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "2"
        Me.cmbPositionCoolbar2.Size = New System.Drawing.Size(70, 21)
        Me.cmbPositionCoolbar2.TabIndex = 22
        '
        'cmbPositionCoolbar1
        '
        Me.cmbPositionCoolbar1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPositionCoolbar1.FormattingEnabled = True
        Me.cmbPositionCoolbar1.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.cmbPositionCoolbar1.Location = New System.Drawing.Point(244, 17)
        Me.cmbPositionCoolbar1.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "1"
        Me.cmbPositionCoolbar1.Size = New System.Drawing.Size(70, 21)
        Me.cmbPositionCoolbar1.TabIndex = 12
        '
        'chkCoolbar4
        '
        Me.chkCoolbar4.AutoSize = True
        Me.chkCoolbar4.Location = New System.Drawing.Point(9, 88)
        Me.chkCoolbar4.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "4"
        Me.chkCoolbar4.Size = New System.Drawing.Size(71, 17)
        Me.chkCoolbar4.TabIndex = 40
        Me.chkCoolbar4.Text = StringTable.GetString(-2071425681)
        Me.chkCoolbar4.UseVisualStyleBackColor = True
        '
        'chkCoolbar3
        '
        Me.chkCoolbar3.AutoSize = True
        Me.chkCoolbar3.Location = New System.Drawing.Point(9, 65)
        Me.chkCoolbar3.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "3"
        Me.chkCoolbar3.Size = New System.Drawing.Size(71, 17)
        Me.chkCoolbar3.TabIndex = 30
        Me.chkCoolbar3.Text = StringTable.GetString(-2071425779)
        Me.chkCoolbar3.UseVisualStyleBackColor = True
        '
        'chkCoolbar2
        '
        Me.chkCoolbar2.AutoSize = True
        Me.chkCoolbar2.Location = New System.Drawing.Point(9, 42)
        Me.chkCoolbar2.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "2"
        Me.chkCoolbar2.Size = New System.Drawing.Size(71, 17)
        Me.chkCoolbar2.TabIndex = 20
        Me.chkCoolbar2.Text = StringTable.GetString(-2071425749)
        Me.chkCoolbar2.UseVisualStyleBackColor = True
        '
        'chkCoolbar1
        '
        Me.chkCoolbar1.AutoSize = True
        Me.chkCoolbar1.Location = New System.Drawing.Point(9, 19)
        Me.chkCoolbar1.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "1"
        Me.chkCoolbar1.Size = New System.Drawing.Size(71, 17)
        Me.chkCoolbar1.TabIndex = 10
        Me.chkCoolbar1.Text = StringTable.GetString(-2071425335)
        Me.chkCoolbar1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = StringTable.GetString(-2071425319)
        Me.GroupBox1.Size = New System.Drawing.Size(334, 114)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = StringTable.GetString(-2071426773)
        Me.GroupBox1.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(197, 44)
        Me.Label21.Name = StringTable.GetString(-2071425300)
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = StringTable.GetString(-2071426396)
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(107, 19)
        Me.CheckBox3.Name = StringTable.GetString(-2071425282)
        Me.CheckBox3.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox3.TabIndex = 55
        Me.CheckBox3.Text = StringTable.GetString(-2071426349)
        Me.tipInfo.SetToolTip(Me.CheckBox3, resources.GetString(StringTable.GetString(-2071425394)))
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(146, 40)
        Me.NumericUpDown2.Name = StringTable.GetString(-2071425370)
        Me.NumericUpDown2.Size = New System.Drawing.Size(49, 20)
        Me.NumericUpDown2.TabIndex = 53
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 43)
        Me.Label22.Name = StringTable.GetString(-2071425359)
        Me.Label22.Size = New System.Drawing.Size(138, 13)
        Me.Label22.TabIndex = 52
        Me.Label22.Text = StringTable.GetString(-2071426375)
        Me.tipInfo.SetToolTip(Me.Label22, StringTable.GetString(-2071426458))
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(9, 19)
        Me.CheckBox4.Name = StringTable.GetString(-2071425469)
        Me.CheckBox4.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = StringTable.GetString(-2071424850)
        Me.tipInfo.SetToolTip(Me.CheckBox4, StringTable.GetString(-2071426086))
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.gbLog)
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = StringTable.GetString(-2071425453)
        Me.TabPage3.Size = New System.Drawing.Size(412, 320)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = StringTable.GetString(-2071425436)
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(214, 222)
        Me.Label5.Name = StringTable.GetString(-2071425418)
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = StringTable.GetString(-2071425536)
        Me.tipInfo.SetToolTip(Me.Label5, StringTable.GetString(-2071425510))
        Me.Label5.Visible = False
        '
        'gbLog
        '
        Me.gbLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbLog.Controls.Add(Me.radLogDate)
        Me.gbLog.Controls.Add(Me.radLogClear)
        Me.gbLog.Controls.Add(Me.numLogSize)
        Me.gbLog.Controls.Add(Me.lblLogSizeUnit)
        Me.gbLog.Controls.Add(Me.lblLogSizeLabel)
        Me.gbLog.Controls.Add(Me.chkLogInfo)
        Me.gbLog.Location = New System.Drawing.Point(3, 223)
        Me.gbLog.Name = StringTable.GetString(-2071425063)
        Me.gbLog.Size = New System.Drawing.Size(404, 61)
        Me.gbLog.TabIndex = 5
        Me.gbLog.TabStop = False
        Me.gbLog.Text = StringTable.GetString(-2071425043)
        '
        'radLogDate
        '
        Me.radLogDate.AutoSize = True
        Me.radLogDate.Location = New System.Drawing.Point(215, 18)
        Me.radLogDate.Name = StringTable.GetString(-2071425145)
        Me.radLogDate.Size = New System.Drawing.Size(120, 17)
        Me.radLogDate.TabIndex = 55
        Me.radLogDate.Text = StringTable.GetString(-2071425131)
        Me.tipInfo.SetToolTip(Me.radLogDate, StringTable.GetString(-2071425097))
        Me.radLogDate.UseVisualStyleBackColor = True
        '
        'radLogClear
        '
        Me.radLogClear.AutoSize = True
        Me.radLogClear.Location = New System.Drawing.Point(215, 37)
        Me.radLogClear.Name = StringTable.GetString(-2071425263)
        Me.radLogClear.Size = New System.Drawing.Size(178, 17)
        Me.radLogClear.TabIndex = 56
        Me.radLogClear.Text = StringTable.GetString(-2071425248)
        Me.tipInfo.SetToolTip(Me.radLogClear, StringTable.GetString(-2071428920))
        Me.radLogClear.UseVisualStyleBackColor = True
        '
        'numLogSize
        '
        Me.numLogSize.Increment = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numLogSize.Location = New System.Drawing.Point(59, 36)
        Me.numLogSize.Maximum = New Decimal(New Integer() {10485760, 0, 0, 0})
        Me.numLogSize.Minimum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numLogSize.Name = StringTable.GetString(-2071428939)
        Me.numLogSize.Size = New System.Drawing.Size(87, 20)
        Me.numLogSize.TabIndex = 53
        Me.numLogSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLogSize.ThousandsSeparator = True
        Me.numLogSize.Value = New Decimal(New Integer() {1048576, 0, 0, 0})
        '
        'lblLogSizeUnit
        '
        Me.lblLogSizeUnit.AutoSize = True
        Me.lblLogSizeUnit.Location = New System.Drawing.Point(146, 40)
        Me.lblLogSizeUnit.Name = StringTable.GetString(-2071429052)
        Me.lblLogSizeUnit.Size = New System.Drawing.Size(32, 13)
        Me.lblLogSizeUnit.TabIndex = 54
        Me.lblLogSizeUnit.Text = StringTable.GetString(-2071429025)
        '
        'lblLogSizeLabel
        '
        Me.lblLogSizeLabel.AutoSize = True
        Me.lblLogSizeLabel.Location = New System.Drawing.Point(6, 39)
        Me.lblLogSizeLabel.Name = StringTable.GetString(-2071429021)
        Me.lblLogSizeLabel.Size = New System.Drawing.Size(53, 13)
        Me.lblLogSizeLabel.TabIndex = 52
        Me.lblLogSizeLabel.Text = StringTable.GetString(-2071429002)
        Me.tipInfo.SetToolTip(Me.lblLogSizeLabel, StringTable.GetString(-2071429114))
        '
        'chkLogInfo
        '
        Me.chkLogInfo.AutoSize = True
        Me.chkLogInfo.Location = New System.Drawing.Point(9, 18)
        Me.chkLogInfo.Name = StringTable.GetString(-2071428714)
        Me.chkLogInfo.Size = New System.Drawing.Size(135, 17)
        Me.chkLogInfo.TabIndex = 31
        Me.chkLogInfo.Text = StringTable.GetString(-2071428699)
        Me.tipInfo.SetToolTip(Me.chkLogInfo, StringTable.GetString(-2071428680))
        Me.chkLogInfo.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.chkReducePhysicalRam)
        Me.GroupBox8.Controls.Add(Me.IntervalUpDown)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Location = New System.Drawing.Point(208, 157)
        Me.GroupBox8.Name = StringTable.GetString(-2071428392)
        Me.GroupBox8.Size = New System.Drawing.Size(199, 60)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = StringTable.GetString(-2071428376)
        '
        'chkReducePhysicalRam
        '
        Me.chkReducePhysicalRam.AutoSize = True
        Me.chkReducePhysicalRam.Location = New System.Drawing.Point(9, 37)
        Me.chkReducePhysicalRam.Name = StringTable.GetString(-2071428474)
        Me.chkReducePhysicalRam.Size = New System.Drawing.Size(174, 17)
        Me.chkReducePhysicalRam.TabIndex = 41
        Me.chkReducePhysicalRam.Text = StringTable.GetString(-2071428453)
        Me.tipInfo.SetToolTip(Me.chkReducePhysicalRam, StringTable.GetString(-2071428422))
        Me.chkReducePhysicalRam.UseVisualStyleBackColor = True
        '
        'IntervalUpDown
        '
        Me.IntervalUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IntervalUpDown.Location = New System.Drawing.Point(113, 15)
        Me.IntervalUpDown.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.IntervalUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IntervalUpDown.Name = StringTable.GetString(-2071428121)
        Me.IntervalUpDown.Size = New System.Drawing.Size(49, 20)
        Me.IntervalUpDown.TabIndex = 40
        Me.IntervalUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IntervalUpDown.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(164, 19)
        Me.Label10.Name = StringTable.GetString(-2071428111)
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = StringTable.GetString(-2071428221)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 18)
        Me.Label9.Name = StringTable.GetString(-2071428214)
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = StringTable.GetString(-2071428195)
        Me.tipInfo.SetToolTip(Me.Label9, resources.GetString(StringTable.GetString(-2071428176)))
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkShowTrayIcon)
        Me.GroupBox4.Controls.Add(Me.chkShowTooltips)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 157)
        Me.GroupBox4.Name = StringTable.GetString(-2071428277)
        Me.GroupBox4.Size = New System.Drawing.Size(199, 60)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = StringTable.GetString(-2071428261)
        '
        'chkShowTrayIcon
        '
        Me.chkShowTrayIcon.AutoSize = True
        Me.chkShowTrayIcon.Location = New System.Drawing.Point(9, 18)
        Me.chkShowTrayIcon.Name = StringTable.GetString(-2071428245)
        Me.chkShowTrayIcon.Size = New System.Drawing.Size(138, 17)
        Me.chkShowTrayIcon.TabIndex = 30
        Me.chkShowTrayIcon.Text = StringTable.GetString(-2071428347)
        Me.tipInfo.SetToolTip(Me.chkShowTrayIcon, StringTable.GetString(-2071428327))
        Me.chkShowTrayIcon.UseVisualStyleBackColor = True
        '
        'chkShowTooltips
        '
        Me.chkShowTooltips.AutoSize = True
        Me.chkShowTooltips.Location = New System.Drawing.Point(9, 37)
        Me.chkShowTooltips.Name = StringTable.GetString(-2071427873)
        Me.chkShowTooltips.Size = New System.Drawing.Size(149, 17)
        Me.chkShowTooltips.TabIndex = 31
        Me.chkShowTooltips.Text = StringTable.GetString(-2071427863)
        Me.tipInfo.SetToolTip(Me.chkShowTooltips, StringTable.GetString(-2071427959))
        Me.chkShowTooltips.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkStartHidden)
        Me.GroupBox3.Controls.Add(Me.lblClearIgnoredVersions)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.lblCheckUpdate)
        Me.GroupBox3.Controls.Add(Me.chkUpdates)
        Me.GroupBox3.Controls.Add(Me.chkStartWithWindows)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox3.Name = StringTable.GetString(-2071427917)
        Me.GroupBox3.Size = New System.Drawing.Size(404, 60)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = StringTable.GetString(-2071428029)
        '
        'chkStartHidden
        '
        Me.chkStartHidden.AutoSize = True
        Me.chkStartHidden.Location = New System.Drawing.Point(9, 37)
        Me.chkStartHidden.Name = StringTable.GetString(-2071428011)
        Me.chkStartHidden.Size = New System.Drawing.Size(152, 17)
        Me.chkStartHidden.TabIndex = 11
        Me.chkStartHidden.Text = StringTable.GetString(-2071428000)
        Me.tipInfo.SetToolTip(Me.chkStartHidden, StringTable.GetString(-2071428094))
        Me.chkStartHidden.UseVisualStyleBackColor = True
        '
        'lblClearIgnoredVersions
        '
        Me.lblClearIgnoredVersions.AutoSize = True
        Me.lblClearIgnoredVersions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClearIgnoredVersions.ForeColor = System.Drawing.Color.Blue
        Me.lblClearIgnoredVersions.Location = New System.Drawing.Point(282, 38)
        Me.lblClearIgnoredVersions.Name = StringTable.GetString(-2071427683)
        Me.lblClearIgnoredVersions.Size = New System.Drawing.Size(113, 13)
        Me.lblClearIgnoredVersions.TabIndex = 14
        Me.lblClearIgnoredVersions.Text = StringTable.GetString(-2071427649)
        Me.tipInfo.SetToolTip(Me.lblClearIgnoredVersions, StringTable.GetString(-2071427758))
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(274, 38)
        Me.Label7.Name = StringTable.GetString(-2071427778)
        Me.Label7.Size = New System.Drawing.Size(9, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = StringTable.GetString(-2071427391)
        '
        'lblCheckUpdate
        '
        Me.lblCheckUpdate.AutoSize = True
        Me.lblCheckUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCheckUpdate.ForeColor = System.Drawing.Color.Blue
        Me.lblCheckUpdate.Location = New System.Drawing.Point(212, 38)
        Me.lblCheckUpdate.Name = StringTable.GetString(-2071427383)
        Me.lblCheckUpdate.Size = New System.Drawing.Size(63, 13)
        Me.lblCheckUpdate.TabIndex = 13
        Me.lblCheckUpdate.Text = StringTable.GetString(-2071427356)
        '
        'chkUpdates
        '
        Me.chkUpdates.AutoSize = True
        Me.chkUpdates.Location = New System.Drawing.Point(214, 18)
        Me.chkUpdates.Name = StringTable.GetString(-2071427340)
        Me.chkUpdates.Size = New System.Drawing.Size(100, 17)
        Me.chkUpdates.TabIndex = 12
        Me.chkUpdates.Text = StringTable.GetString(-2071427453)
        Me.tipInfo.SetToolTip(Me.chkUpdates, StringTable.GetString(-2071427425))
        Me.chkUpdates.UseVisualStyleBackColor = True
        '
        'chkStartWithWindows
        '
        Me.chkStartWithWindows.AutoSize = True
        Me.chkStartWithWindows.Location = New System.Drawing.Point(9, 18)
        Me.chkStartWithWindows.Name = StringTable.GetString(-2071427511)
        Me.chkStartWithWindows.Size = New System.Drawing.Size(117, 17)
        Me.chkStartWithWindows.TabIndex = 10
        Me.chkStartWithWindows.Text = StringTable.GetString(-2071427473)
        Me.tipInfo.SetToolTip(Me.chkStartWithWindows, StringTable.GetString(-2071427578))
        Me.chkStartWithWindows.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkFolderParsingMenu)
        Me.GroupBox5.Controls.Add(Me.chkProtectTopRight)
        Me.GroupBox5.Controls.Add(Me.chkAlwaysAccessible)
        Me.GroupBox5.Controls.Add(Me.chkProtectTopLeft)
        Me.GroupBox5.Controls.Add(Me.chkLaunchShellShortcuts)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 72)
        Me.GroupBox5.Name = StringTable.GetString(-2071427527)
        Me.GroupBox5.Size = New System.Drawing.Size(404, 79)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = StringTable.GetString(-2071427127)
        '
        'chkFolderParsingMenu
        '
        Me.chkFolderParsingMenu.AutoSize = True
        Me.chkFolderParsingMenu.Location = New System.Drawing.Point(9, 37)
        Me.chkFolderParsingMenu.Name = StringTable.GetString(-2071427099)
        Me.chkFolderParsingMenu.Size = New System.Drawing.Size(162, 17)
        Me.chkFolderParsingMenu.TabIndex = 21
        Me.chkFolderParsingMenu.Text = StringTable.GetString(-2071427078)
        Me.tipInfo.SetToolTip(Me.chkFolderParsingMenu, StringTable.GetString(-2071427176))
        Me.chkFolderParsingMenu.UseVisualStyleBackColor = True
        '
        'chkProtectTopRight
        '
        Me.chkProtectTopRight.AutoSize = True
        Me.chkProtectTopRight.Location = New System.Drawing.Point(214, 37)
        Me.chkProtectTopRight.Name = StringTable.GetString(-2071398163)
        Me.chkProtectTopRight.Size = New System.Drawing.Size(144, 17)
        Me.chkProtectTopRight.TabIndex = 24
        Me.chkProtectTopRight.Text = StringTable.GetString(-2071398268)
        Me.tipInfo.SetToolTip(Me.chkProtectTopRight, StringTable.GetString(-2071398235))
        Me.chkProtectTopRight.UseVisualStyleBackColor = True
        '
        'chkAlwaysAccessible
        '
        Me.chkAlwaysAccessible.AutoSize = True
        Me.chkAlwaysAccessible.Location = New System.Drawing.Point(9, 18)
        Me.chkAlwaysAccessible.Name = StringTable.GetString(-2071398280)
        Me.chkAlwaysAccessible.Size = New System.Drawing.Size(145, 17)
        Me.chkAlwaysAccessible.TabIndex = 20
        Me.chkAlwaysAccessible.Text = StringTable.GetString(-2071398370)
        Me.tipInfo.SetToolTip(Me.chkAlwaysAccessible, resources.GetString(StringTable.GetString(-2071398337)))
        Me.chkAlwaysAccessible.UseVisualStyleBackColor = True
        '
        'chkProtectTopLeft
        '
        Me.chkProtectTopLeft.AutoSize = True
        Me.chkProtectTopLeft.Location = New System.Drawing.Point(214, 18)
        Me.chkProtectTopLeft.Name = StringTable.GetString(-2071397923)
        Me.chkProtectTopLeft.Size = New System.Drawing.Size(137, 17)
        Me.chkProtectTopLeft.TabIndex = 23
        Me.chkProtectTopLeft.Text = StringTable.GetString(-2071397899)
        Me.tipInfo.SetToolTip(Me.chkProtectTopLeft, StringTable.GetString(-2071397993))
        Me.chkProtectTopLeft.UseVisualStyleBackColor = True
        '
        'chkLaunchShellShortcuts
        '
        Me.chkLaunchShellShortcuts.AutoSize = True
        Me.chkLaunchShellShortcuts.Location = New System.Drawing.Point(9, 56)
        Me.chkLaunchShellShortcuts.Name = StringTable.GetString(-2071398037)
        Me.chkLaunchShellShortcuts.Size = New System.Drawing.Size(183, 17)
        Me.chkLaunchShellShortcuts.TabIndex = 22
        Me.chkLaunchShellShortcuts.Text = StringTable.GetString(-2071398131)
        Me.tipInfo.SetToolTip(Me.chkLaunchShellShortcuts, resources.GetString(StringTable.GetString(-2071398089)))
        Me.chkLaunchShellShortcuts.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FadeDialogCheckBox)
        Me.TabPage2.Controls.Add(Me.gbFadeOut)
        Me.TabPage2.Controls.Add(Me.gbFadeIn)
        Me.TabPage2.Controls.Add(Me.chkFadeToolbars)
        Me.TabPage2.Controls.Add(Me.gbTransparency)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = StringTable.GetString(-2071397679)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(412, 320)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = StringTable.GetString(-2071397662)
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FadeDialogCheckBox
        '
        Me.FadeDialogCheckBox.AutoSize = True
        Me.FadeDialogCheckBox.Location = New System.Drawing.Point(118, 10)
        Me.FadeDialogCheckBox.Name = StringTable.GetString(-2071397643)
        Me.FadeDialogCheckBox.Size = New System.Drawing.Size(91, 17)
        Me.FadeDialogCheckBox.TabIndex = 64
        Me.FadeDialogCheckBox.Text = StringTable.GetString(-2071397759)
        Me.tipInfo.SetToolTip(Me.FadeDialogCheckBox, StringTable.GetString(-2071397731))
        Me.FadeDialogCheckBox.UseVisualStyleBackColor = True
        '
        'gbFadeOut
        '
        Me.gbFadeOut.Controls.Add(Me.Label30)
        Me.gbFadeOut.Controls.Add(Me.numFadeOutTimer)
        Me.gbFadeOut.Controls.Add(Me.Label2)
        Me.gbFadeOut.Controls.Add(Me.Label31)
        Me.gbFadeOut.Controls.Add(Me.lblFadeOutInterval)
        Me.gbFadeOut.Controls.Add(Me.tbFadeOutInterval)
        Me.gbFadeOut.Location = New System.Drawing.Point(3, 115)
        Me.gbFadeOut.Name = StringTable.GetString(-2071397809)
        Me.gbFadeOut.Size = New System.Drawing.Size(404, 79)
        Me.gbFadeOut.TabIndex = 62
        Me.gbFadeOut.TabStop = False
        Me.gbFadeOut.Text = StringTable.GetString(-2071397793)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 16)
        Me.Label30.Name = StringTable.GetString(-2071397792)
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = StringTable.GetString(-2071397774)
        Me.tipInfo.SetToolTip(Me.Label30, StringTable.GetString(-2071397876))
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(131, 16)
        Me.Label31.Name = StringTable.GetString(-2071397832)
        Me.Label31.Size = New System.Drawing.Size(20, 13)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = StringTable.GetString(-2071428221)
        '
        'gbFadeIn
        '
        Me.gbFadeIn.Controls.Add(Me.Label18)
        Me.gbFadeIn.Controls.Add(Me.tbFadeInInterval)
        Me.gbFadeIn.Controls.Add(Me.Label28)
        Me.gbFadeIn.Controls.Add(Me.numFadeInTimer)
        Me.gbFadeIn.Controls.Add(Me.Label3)
        Me.gbFadeIn.Controls.Add(Me.lblFadeInInterval)
        Me.gbFadeIn.Location = New System.Drawing.Point(3, 33)
        Me.gbFadeIn.Name = StringTable.GetString(-2071397430)
        Me.gbFadeIn.Size = New System.Drawing.Size(404, 79)
        Me.gbFadeIn.TabIndex = 61
        Me.gbFadeIn.TabStop = False
        Me.gbFadeIn.Text = StringTable.GetString(-2071397413)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 16)
        Me.Label18.Name = StringTable.GetString(-2071397395)
        Me.Label18.Size = New System.Drawing.Size(74, 13)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = StringTable.GetString(-2071397774)
        Me.tipInfo.SetToolTip(Me.Label18, StringTable.GetString(-2071397876))
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(131, 16)
        Me.Label28.Name = StringTable.GetString(-2071397377)
        Me.Label28.Size = New System.Drawing.Size(20, 13)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = StringTable.GetString(-2071428221)
        '
        'gbTransparency
        '
        Me.gbTransparency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTransparency.Controls.Add(Me.tbMaxOpacity)
        Me.gbTransparency.Location = New System.Drawing.Point(3, 200)
        Me.gbTransparency.Name = StringTable.GetString(-2071397503)
        Me.gbTransparency.Size = New System.Drawing.Size(404, 46)
        Me.gbTransparency.TabIndex = 63
        Me.gbTransparency.TabStop = False
        Me.gbTransparency.Text = StringTable.GetString(-2071397476)
        Me.tipInfo.SetToolTip(Me.gbTransparency, StringTable.GetString(-2071397463))
        '
        'tbMaxOpacity
        '
        Me.tbMaxOpacity.AutoSize = False
        Me.tbMaxOpacity.LargeChange = 1
        Me.tbMaxOpacity.Location = New System.Drawing.Point(2, 17)
        Me.tbMaxOpacity.Maximum = 100
        Me.tbMaxOpacity.Minimum = 25
        Me.tbMaxOpacity.Name = StringTable.GetString(-2071397530)
        Me.tbMaxOpacity.Size = New System.Drawing.Size(400, 26)
        Me.tbMaxOpacity.TabIndex = 65
        Me.tbMaxOpacity.TickFrequency = 5
        Me.tbMaxOpacity.Value = 25
        '
        'tabDebug
        '
        Me.tabDebug.Controls.Add(Me.txtExecutablePath)
        Me.tabDebug.Controls.Add(Me.lblExecutablePath)
        Me.tabDebug.Controls.Add(Me.lblDisplayCount)
        Me.tabDebug.Controls.Add(Me.lblPrimaryDisplay)
        Me.tabDebug.Controls.Add(Me.lblStartupTime)
        Me.tabDebug.Controls.Add(Me.txtDebug)
        Me.tabDebug.Controls.Add(Me.lblCursorWin)
        Me.tabDebug.Controls.Add(Me.lblCursorPos)
        Me.tabDebug.Controls.Add(Me.lblActiveWin)
        Me.tabDebug.Location = New System.Drawing.Point(4, 22)
        Me.tabDebug.Name = StringTable.GetString(-2071397517)
        Me.tabDebug.Size = New System.Drawing.Size(412, 320)
        Me.tabDebug.TabIndex = 3
        Me.tabDebug.Text = StringTable.GetString(-2071397628)
        Me.tabDebug.UseVisualStyleBackColor = True
        '
        'txtExecutablePath
        '
        Me.txtExecutablePath.BackColor = System.Drawing.Color.White
        Me.txtExecutablePath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtExecutablePath.Location = New System.Drawing.Point(123, 7)
        Me.txtExecutablePath.Name = StringTable.GetString(-2071397624)
        Me.txtExecutablePath.ReadOnly = True
        Me.txtExecutablePath.Size = New System.Drawing.Size(285, 13)
        Me.txtExecutablePath.TabIndex = 209
        '
        'lblExecutablePath
        '
        Me.lblExecutablePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExecutablePath.AutoSize = True
        Me.lblExecutablePath.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExecutablePath.Location = New System.Drawing.Point(3, 3)
        Me.lblExecutablePath.Name = StringTable.GetString(-2071397600)
        Me.lblExecutablePath.Size = New System.Drawing.Size(118, 18)
        Me.lblExecutablePath.TabIndex = 208
        Me.lblExecutablePath.Text = StringTable.GetString(-2071397576)
        '
        'lblDisplayCount
        '
        Me.lblDisplayCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDisplayCount.AutoSize = True
        Me.lblDisplayCount.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayCount.Location = New System.Drawing.Point(3, 123)
        Me.lblDisplayCount.Name = StringTable.GetString(-2071397167)
        Me.lblDisplayCount.Size = New System.Drawing.Size(115, 18)
        Me.lblDisplayCount.TabIndex = 207
        Me.lblDisplayCount.Text = StringTable.GetString(-2071397143)
        '
        'lblPrimaryDisplay
        '
        Me.lblPrimaryDisplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrimaryDisplay.AutoSize = True
        Me.lblPrimaryDisplay.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryDisplay.Location = New System.Drawing.Point(3, 103)
        Me.lblPrimaryDisplay.Name = StringTable.GetString(-2071397246)
        Me.lblPrimaryDisplay.Size = New System.Drawing.Size(104, 18)
        Me.lblPrimaryDisplay.TabIndex = 206
        Me.lblPrimaryDisplay.Text = StringTable.GetString(-2071397220)
        '
        'lblStartupTime
        '
        Me.lblStartupTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStartupTime.AutoSize = True
        Me.lblStartupTime.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartupTime.Location = New System.Drawing.Point(3, 23)
        Me.lblStartupTime.Name = StringTable.GetString(-2071397193)
        Me.lblStartupTime.Size = New System.Drawing.Size(96, 18)
        Me.lblStartupTime.TabIndex = 205
        Me.lblStartupTime.Text = StringTable.GetString(-2071397310)
        '
        'txtDebug
        '
        Me.txtDebug.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDebug.Location = New System.Drawing.Point(2, 152)
        Me.txtDebug.Multiline = True
        Me.txtDebug.Name = StringTable.GetString(-2071397282)
        Me.txtDebug.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDebug.Size = New System.Drawing.Size(406, 165)
        Me.txtDebug.TabIndex = 204
        Me.txtDebug.WordWrap = False
        '
        'lblCursorWin
        '
        Me.lblCursorWin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCursorWin.AutoSize = True
        Me.lblCursorWin.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCursorWin.Location = New System.Drawing.Point(3, 63)
        Me.lblCursorWin.Name = StringTable.GetString(-2071397265)
        Me.lblCursorWin.Size = New System.Drawing.Size(116, 18)
        Me.lblCursorWin.TabIndex = 201
        Me.lblCursorWin.Text = StringTable.GetString(-2071397252)
        '
        'lblActiveWin
        '
        Me.lblActiveWin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblActiveWin.AutoSize = True
        Me.lblActiveWin.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveWin.Location = New System.Drawing.Point(3, 43)
        Me.lblActiveWin.Name = StringTable.GetString(-2071397353)
        Me.lblActiveWin.Size = New System.Drawing.Size(109, 18)
        Me.lblActiveWin.TabIndex = 203
        Me.lblActiveWin.Text = StringTable.GetString(-2071397340)
        '
        'tmrGetCursorPos
        '
        Me.tmrGetCursorPos.Interval = 250
        '
        'tipInfo
        '
        Me.tipInfo.AutoPopDelay = 30000
        Me.tipInfo.InitialDelay = 500
        Me.tipInfo.IsBalloon = True
        Me.tipInfo.ReshowDelay = 100
        Me.tipInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tipInfo.ToolTipTitle = StringTable.GetString(-2071419027)
        '
        'chkPreviewCoolbars
        '
        Me.chkPreviewCoolbars.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPreviewCoolbars.AutoSize = True
        Me.chkPreviewCoolbars.Location = New System.Drawing.Point(12, 390)
        Me.chkPreviewCoolbars.Name = StringTable.GetString(-2071397313)
        Me.chkPreviewCoolbars.Size = New System.Drawing.Size(108, 17)
        Me.chkPreviewCoolbars.TabIndex = 98
        Me.chkPreviewCoolbars.Text = StringTable.GetString(-2071396906)
        Me.tipInfo.SetToolTip(Me.chkPreviewCoolbars, StringTable.GetString(-2071396881))
        Me.chkPreviewCoolbars.UseVisualStyleBackColor = True
        '
        'dlgColor
        '
        Me.dlgColor.AnyColor = True
        Me.dlgColor.FullOpen = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = StringTable.GetString(-2071396958)
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 2, 1, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(444, 24)
        Me.MenuStrip1.TabIndex = 200
        Me.MenuStrip1.Text = StringTable.GetString(-2071396958)
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestoreDefaults, Me.mnuCleanupProgram, Me.ToolStripSeparator7, Me.mnuBrowseApplicationData, Me.mnuBrowseSettingsFiles, Me.ToolStripSeparator9, Me.mnuExit})
        Me.mnuFile.Name = StringTable.GetString(-2071396943)
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = StringTable.GetString(-2071397053)
        '
        'mnuRestoreDefaults
        '
        Me.mnuRestoreDefaults.Name = StringTable.GetString(-2071397033)
        Me.mnuRestoreDefaults.Size = New System.Drawing.Size(203, 22)
        Me.mnuRestoreDefaults.Text = StringTable.GetString(-2071397014)
        Me.mnuRestoreDefaults.ToolTipText = StringTable.GetString(-2071397106)
        '
        'mnuCleanupProgram
        '
        Me.mnuCleanupProgram.Name = StringTable.GetString(-2071396649)
        Me.mnuCleanupProgram.Size = New System.Drawing.Size(203, 22)
        Me.mnuCleanupProgram.Text = StringTable.GetString(-2071396632)
        Me.mnuCleanupProgram.ToolTipText = StringTable.GetString(-2071396726)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = StringTable.GetString(-2071415310)
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(200, 6)
        '
        'mnuBrowseApplicationData
        '
        Me.mnuBrowseApplicationData.Name = StringTable.GetString(-2071396781)
        Me.mnuBrowseApplicationData.Size = New System.Drawing.Size(203, 22)
        Me.mnuBrowseApplicationData.Text = StringTable.GetString(-2071396758)
        Me.mnuBrowseApplicationData.ToolTipText = StringTable.GetString(-2071396849)
        '
        'mnuBrowseSettingsFiles
        '
        Me.mnuBrowseSettingsFiles.Name = StringTable.GetString(-2071396383)
        Me.mnuBrowseSettingsFiles.Size = New System.Drawing.Size(203, 22)
        Me.mnuBrowseSettingsFiles.Text = StringTable.GetString(-2071396359)
        Me.mnuBrowseSettingsFiles.ToolTipText = StringTable.GetString(-2071396449)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = StringTable.GetString(-2071416281)
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = StringTable.GetString(-2071418244)
        Me.mnuExit.Size = New System.Drawing.Size(203, 22)
        Me.mnuExit.Text = StringTable.GetString(-2071396505)
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumentation, Me.mnuOnlineDocumentation, Me.ToolStripSeparator2, Me.mnuCheckUpdate, Me.mnuFeedback, Me.mnuWebsite, Me.ToolStripSeparator3, Me.mnuViewLog, Me.mnuBrowseLog, Me.ToolStripSeparator8, Me.SettingsChangedMenuItem, Me.mnuRefreshCoolbars, Me.ToolStripSeparator1, Me.mnuAbout})
        Me.mnuHelp.Name = StringTable.GetString(-2071396501)
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = StringTable.GetString(-2071396483)
        '
        'mnuDocumentation
        '
        Me.mnuDocumentation.Name = StringTable.GetString(-2071396607)
        Me.mnuDocumentation.Size = New System.Drawing.Size(195, 22)
        Me.mnuDocumentation.Text = StringTable.GetString(-2071396582)
        Me.mnuDocumentation.ToolTipText = StringTable.GetString(-2071396555)
        '
        'mnuOnlineDocumentation
        '
        Me.mnuOnlineDocumentation.Name = StringTable.GetString(-2071400237)
        Me.mnuOnlineDocumentation.Size = New System.Drawing.Size(195, 22)
        Me.mnuOnlineDocumentation.Text = StringTable.GetString(-2071400202)
        Me.mnuOnlineDocumentation.ToolTipText = StringTable.GetString(-2071400310)
        Me.mnuOnlineDocumentation.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = StringTable.GetString(-2071418229)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(192, 6)
        '
        'mnuCheckUpdate
        '
        Me.mnuCheckUpdate.Name = StringTable.GetString(-2071400362)
        Me.mnuCheckUpdate.Size = New System.Drawing.Size(195, 22)
        Me.mnuCheckUpdate.Text = StringTable.GetString(-2071400351)
        '
        'mnuFeedback
        '
        Me.mnuFeedback.Name = StringTable.GetString(-2071400442)
        Me.mnuFeedback.Size = New System.Drawing.Size(195, 22)
        Me.mnuFeedback.Text = StringTable.GetString(-2071400428)
        Me.mnuFeedback.ToolTipText = StringTable.GetString(-2071400415)
        '
        'mnuWebsite
        '
        Me.mnuWebsite.Name = StringTable.GetString(-2071399951)
        Me.mnuWebsite.Size = New System.Drawing.Size(195, 22)
        Me.mnuWebsite.Text = StringTable.GetString(-2071400064)
        Me.mnuWebsite.ToolTipText = StringTable.GetString(-2071400034)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = StringTable.GetString(-2071418740)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(192, 6)
        '
        'mnuViewLog
        '
        Me.mnuViewLog.Name = StringTable.GetString(-2071400024)
        Me.mnuViewLog.Size = New System.Drawing.Size(195, 22)
        Me.mnuViewLog.Text = StringTable.GetString(-2071400121)
        Me.mnuViewLog.ToolTipText = StringTable.GetString(-2071400105)
        '
        'mnuBrowseLog
        '
        Me.mnuBrowseLog.Name = StringTable.GetString(-2071400078)
        Me.mnuBrowseLog.Size = New System.Drawing.Size(195, 22)
        Me.mnuBrowseLog.Text = StringTable.GetString(-2071400177)
        Me.mnuBrowseLog.ToolTipText = StringTable.GetString(-2071400163)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = StringTable.GetString(-2071415763)
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(192, 6)
        '
        'SettingsChangedMenuItem
        '
        Me.SettingsChangedMenuItem.Name = StringTable.GetString(-2071399741)
        Me.SettingsChangedMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SettingsChangedMenuItem.Text = StringTable.GetString(-2071399718)
        '
        'mnuRefreshCoolbars
        '
        Me.mnuRefreshCoolbars.Name = StringTable.GetString(-2071399690)
        Me.mnuRefreshCoolbars.Size = New System.Drawing.Size(195, 22)
        Me.mnuRefreshCoolbars.Text = StringTable.GetString(-2071399798)
        Me.mnuRefreshCoolbars.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = StringTable.GetString(-2071418495)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = StringTable.GetString(-2071399776)
        Me.mnuAbout.Size = New System.Drawing.Size(195, 22)
        Me.mnuAbout.Text = StringTable.GetString(-2071399759)
        '
        'tmrDoubleClick
        '
        Me.tmrDoubleClick.Interval = 250
        '
        'TrayIcon
        '
        Me.TrayIcon.Text = StringTable.GetString(-2071399868)
        '
        'TrayContextMenu
        '
        Me.TrayContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDocumentationTray, Me.mnuOnlineDocumentationTray, Me.ToolStripSeparator4, Me.mnuCheckUpdateTray, Me.mnuFeedbackTray, Me.mnuWebsiteTray, Me.ToolStripSeparator5, Me.mnuReloadSettingsTray, Me.mnuSettingsTray, Me.ToolStripSeparator6, Me.mnuAboutTray, Me.mnuExitTray})
        Me.TrayContextMenu.Name = StringTable.GetString(-2071399851)
        Me.TrayContextMenu.Size = New System.Drawing.Size(196, 220)
        '
        'mnuDocumentationTray
        '
        Me.mnuDocumentationTray.Name = StringTable.GetString(-2071399833)
        Me.mnuDocumentationTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuDocumentationTray.Text = StringTable.GetString(-2071396582)
        Me.mnuDocumentationTray.ToolTipText = StringTable.GetString(-2071396555)
        '
        'mnuOnlineDocumentationTray
        '
        Me.mnuOnlineDocumentationTray.Name = StringTable.GetString(-2071399812)
        Me.mnuOnlineDocumentationTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuOnlineDocumentationTray.Text = StringTable.GetString(-2071400202)
        Me.mnuOnlineDocumentationTray.ToolTipText = StringTable.GetString(-2071400310)
        Me.mnuOnlineDocumentationTray.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = StringTable.GetString(-2071415214)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(192, 6)
        '
        'mnuCheckUpdateTray
        '
        Me.mnuCheckUpdateTray.Name = StringTable.GetString(-2071399909)
        Me.mnuCheckUpdateTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuCheckUpdateTray.Text = StringTable.GetString(-2071400351)
        '
        'mnuFeedbackTray
        '
        Me.mnuFeedbackTray.Name = StringTable.GetString(-2071399886)
        Me.mnuFeedbackTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuFeedbackTray.Text = StringTable.GetString(-2071400428)
        Me.mnuFeedbackTray.ToolTipText = StringTable.GetString(-2071400415)
        '
        'mnuWebsiteTray
        '
        Me.mnuWebsiteTray.Name = StringTable.GetString(-2071399476)
        Me.mnuWebsiteTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuWebsiteTray.Text = StringTable.GetString(-2071400064)
        Me.mnuWebsiteTray.ToolTipText = StringTable.GetString(-2071400034)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = StringTable.GetString(-2071415030)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(192, 6)
        '
        'mnuReloadSettingsTray
        '
        Me.mnuReloadSettingsTray.Name = StringTable.GetString(-2071399449)
        Me.mnuReloadSettingsTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuReloadSettingsTray.Text = StringTable.GetString(-2071399426)
        Me.mnuReloadSettingsTray.ToolTipText = StringTable.GetString(-2071399530)
        '
        'mnuSettingsTray
        '
        Me.mnuSettingsTray.Font = New System.Drawing.Font(StringTable.GetString(-2071415357), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSettingsTray.Name = StringTable.GetString(-2071399492)
        Me.mnuSettingsTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuSettingsTray.Text = StringTable.GetString(-2071415326)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = StringTable.GetString(-2071415971)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(192, 6)
        '
        'mnuAboutTray
        '
        Me.mnuAboutTray.Name = StringTable.GetString(-2071399594)
        Me.mnuAboutTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuAboutTray.Text = StringTable.GetString(-2071399759)
        '
        'mnuExitTray
        '
        Me.mnuExitTray.Name = StringTable.GetString(-2071399581)
        Me.mnuExitTray.Size = New System.Drawing.Size(195, 22)
        Me.mnuExitTray.Text = StringTable.GetString(-2071396505)
        '
        'lblLoading
        '
        Me.lblLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoading.Location = New System.Drawing.Point(178, 201)
        Me.lblLoading.Name = StringTable.GetString(-2071399567)
        Me.lblLoading.Size = New System.Drawing.Size(88, 20)
        Me.lblLoading.TabIndex = 201
        Me.lblLoading.Text = StringTable.GetString(-2071399680)
        '
        'tmrDesktopActive
        '
        Me.tmrDesktopActive.Interval = 200
        '
        'tmrShowAdvancedSettings
        '
        Me.tmrShowAdvancedSettings.Interval = 10
        '
        'tmrHideAdvancedSettings
        '
        Me.tmrHideAdvancedSettings.Interval = 10
        '
        'FadeInTimer
        '
        Me.FadeInTimer.Interval = 10
        '
        'FadeOutTimer
        '
        Me.FadeOutTimer.Interval = 10
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnHide
        Me.ClientSize = New System.Drawing.Size(444, 422)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.chkPreviewCoolbars)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.lblLoading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(223, 323)
        Me.Name = StringTable.GetString(-2071399649)
        Me.Opacity = 0.0001R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(-2071399647)
        CType(Me.numFadeOutTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFadeOutInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFadeInInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFadeInTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.gbAdvanced.ResumeLayout(False)
        Me.gbAdvanced.PerformLayout()
        CType(Me.numPointerDistanceRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPointerDistanceBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPointerDistanceLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPointerDistanceTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numButtonWidthRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numButtonWidthBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numButtonWidthLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numButtonWidthTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHideDelayRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHideDelayBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHideDelayLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHideDelayTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShowDelayRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShowDelayBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShowDelayLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShowDelayTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTest.ResumeLayout(False)
        Me.gbTest.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCoolbars.ResumeLayout(False)
        Me.gbCoolbars.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.gbLog.ResumeLayout(False)
        Me.gbLog.PerformLayout()
        CType(Me.numLogSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.IntervalUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.gbFadeOut.ResumeLayout(False)
        Me.gbFadeOut.PerformLayout()
        Me.gbFadeIn.ResumeLayout(False)
        Me.gbFadeIn.PerformLayout()
        Me.gbTransparency.ResumeLayout(False)
        CType(Me.tbMaxOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDebug.ResumeLayout(False)
        Me.tabDebug.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TrayContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
