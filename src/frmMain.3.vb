Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticks every 50 ms. StatusTimer and RefreshTimer2 use 250 ms, and RefreshTimer3 uses 200
    ''' ms.
    ''' </summary>
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Minimum 1 with the default maximum of 100, starting at 10. DelaySpinner matches.
    ''' </summary>
    Friend WithEvents LevelSpinner As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' DialogResult is Cancel and the form uses this button as its CancelButton, so pressing
    ''' Esc clicks it and closes a modal showing with Cancel.
    ''' </summary>
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Range 1–100 starting at 1, with LargeChange 1, so Page Up and Page Down move one step.
    ''' BalanceTrackBar is set up the same way.
    ''' </summary>
    Friend WithEvents VolumeTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents BalanceTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents DelaySpinner As System.Windows.Forms.NumericUpDown
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared with the early fields but placed on GetMainTabPage.
    ''' </summary>
    Friend WithEvents AutoSaveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents SettingsTab As System.Windows.Forms.TabPage
    Friend WithEvents GetStatusLabel As System.Windows.Forms.Label
    Friend WithEvents GetOptionsGroup2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Range is 0–250 with the default step of 1. Third, Fourth and Fifth use the same limits.
    ''' </summary>
    Friend WithEvents SecondNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThirdNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FourthNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FifthNumericUpDown As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The checkboxes 15x14 in GetOptionsGroup2 carry no text. The labels at y 19 above them
    ''' act as column headings, so moving one means moving its heading too.
    ''' </summary>
    Friend WithEvents FifthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SixthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SeventhCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EighthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NinthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TenthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EleventhCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents TwelfthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents GetHintLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Range is 60–500 in steps of 10, default 180. SetCornerNumeric, GetPaddingNumeric and
    ''' GetBorderNumeric share these limits, so values loaded into them must stay in range.
    ''' </summary>
    Friend WithEvents GetRadiusNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetCornerNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetPaddingNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetBorderNumeric As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Range is 0–2000 in steps of 10, starting at 0. The other numerics in this block of the
    ''' group share these limits.
    ''' </summary>
    Friend WithEvents GetOpacityNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetTitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents GetSpacingNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetEleventhCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SetOffsetNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetSubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents GetThresholdNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetTenthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetWidthNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetFourthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetHeightNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetThirdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetDepthNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetThirdToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GetMarginNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetSecondToggle As System.Windows.Forms.CheckBox
    Friend WithEvents ShowStatusCheck As System.Windows.Forms.CheckBox
    Friend WithEvents EnableSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetSeventhCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetSixthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents AutoUpdateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetNinthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CompactCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetEighthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DarkModeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents NotifyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetFifthToggle As System.Windows.Forms.CheckBox
    Friend WithEvents MinimizeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetFourthToggle As System.Windows.Forms.CheckBox
    Friend WithEvents StartupCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetFifthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StatusCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents FooterLabel2 As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents EnableLogCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GetLinkLabel As System.Windows.Forms.Label
    Friend WithEvents SetDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents GetTitleLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Same location and size as GetOptionsGroup2 (3,126; 404x191) but hidden at start. Only
    ''' one of the two should be visible at a time, or they draw over each other.
    ''' </summary>
    Friend WithEvents GetPreviewGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Increment is 10 but the value starts at 1 with the default range 0–100. Steps go 1, 11,
    ''' 21 … 91, and the next step clamps to 100.
    ''' </summary>
    Friend WithEvents GetSpeedNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DropDownList limits the choice to the two items added here. The other Get*ComboBox
    ''' controls use the same two entries.
    ''' </summary>
    Friend WithEvents GetThemeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GetSizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GetColorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GetFontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GetSixthToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GetSeventhToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GetEighthToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GetNinthToggle As System.Windows.Forms.CheckBox
    Friend WithEvents GetApplyButton As System.Windows.Forms.Button
    Friend WithEvents GetResetButton As System.Windows.Forms.Button
    Friend WithEvents SetBrowseButton As System.Windows.Forms.Button
    Friend WithEvents SetCancelButton As System.Windows.Forms.Button
    ''' <summary>
    ''' DropDownList with four fixed items, shared with FontComboBox, SizeComboBox and
    ''' ThemeComboBox.
    ''' </summary>
    Friend WithEvents LanguageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ThemeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CompactModeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ConfirmExitCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReadOnlyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EnableLogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Same setup as GetSpeedNumeric: starts at 1, steps by 10, clamps at 100.
    ''' </summary>
    Friend WithEvents FirstNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents MainTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SetInfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents GetViewGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both radios share GetViewGroup, so checking one clears the other. Neither starts
    ''' checked.
    ''' </summary>
    Friend WithEvents GetRightRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GetLeftRadio As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Range is 1024 to 10485760 in steps of 1024, starting at 1048576 (1024 × 1024). The
    ''' maximum is ten times the start value. Any value set in code must stay inside this range.
    ''' </summary>
    Friend WithEvents GetLimitUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GetHintLabel2 As System.Windows.Forms.Label
    Friend WithEvents GetDetailLabel As System.Windows.Forms.Label
    Friend WithEvents GetShowGridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents ShowIconsCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Range 10–1000 in steps of 10, default 100.
    ''' </summary>
    Friend WithEvents IntervalUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HintLabel2 As System.Windows.Forms.Label
    Friend WithEvents TitleLabel3 As System.Windows.Forms.Label
    Friend WithEvents ResultGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GetFirstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoStartCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetOptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GetSecondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents InfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents EnableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowHintsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SettingsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GetEnableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowHiddenCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PreviewCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSaveCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GetMainTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FadeDialogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetActionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GetOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GetFooterLabel As System.Windows.Forms.Label
    Friend WithEvents GetSubtitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents SecondGroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Range 25–100 starting at 25, with a tick every 5.
    ''' </summary>
    Friend WithEvents VolumeTrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents SettingsTab2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Read-only and borderless on a white background, so it reads as a label whose text can
    ''' still be selected.
    ''' </summary>
    Friend WithEvents GetInputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GetVersionLabel As System.Windows.Forms.Label
    Friend WithEvents GetValueLabel As System.Windows.Forms.Label
    Friend WithEvents GetCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents SetStatusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Multiline with word wrap off, so long lines need the horizontal scroll bar.
    ''' </summary>
    Friend WithEvents GetMainTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GetInfoLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Balloon tips appear after 500 ms, stay up to 30 s and reshow after 100 ms.
    ''' </summary>
    Friend WithEvents GetHintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DebugCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GetColorPickerDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents GetMainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents GetFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetOpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetOpenMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hidden at start. Its tray counterpart GetFifthMenuItem is hidden as well.
    ''' </summary>
    Friend WithEvents CloseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiddleSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetEighthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetSaveMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BottomSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsChangedMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hidden together with MenuSeparator2 below it.
    ''' </summary>
    Friend WithEvents SetHelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshTimer2 As System.Windows.Forms.Timer
    Friend WithEvents TrayContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Tray menu items reuse the View menu's text and tooltip strings.
    ''' SaveMenuItem/GetFourthMenuItem, CloseMenuItem/GetFifthMenuItem,
    ''' HelpMenuItem/GetSeventhMenuItem and ExitMenuItem/GetThirdMenuItem pair up, so keep each
    ''' pair in step.
    ''' </summary>
    Friend WithEvents GetFourthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetFifthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetTopSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetSixthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetSeventhMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetNinthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetMiddleSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetActionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetSecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetBottomSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetFirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLabel2 As System.Windows.Forms.Label
    Friend WithEvents RefreshTimer3 As System.Windows.Forms.Timer
    Friend WithEvents GetRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents GetAnimationTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Interval is 10 ms. The form is created with Opacity 0.0001, so it stays nearly invisible
    ''' until code raises the opacity.
    ''' </summary>
    Friend WithEvents FadeOutTimer As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.LevelSpinner = New System.Windows.Forms.NumericUpDown()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.VolumeTrackBar = New System.Windows.Forms.TrackBar()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.CaptionLabel = New System.Windows.Forms.Label()
        Me.BalanceTrackBar = New System.Windows.Forms.TrackBar()
        Me.DelaySpinner = New System.Windows.Forms.NumericUpDown()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.AutoSaveCheckBox = New System.Windows.Forms.CheckBox()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.SettingsTab = New System.Windows.Forms.TabPage()
        Me.GetStatusLabel = New System.Windows.Forms.Label()
        Me.GetOptionsGroup2 = New System.Windows.Forms.GroupBox()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.SecondNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ThirdNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FourthNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FifthNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FifthCheckBox = New System.Windows.Forms.CheckBox()
        Me.SixthCheckBox = New System.Windows.Forms.CheckBox()
        Me.SeventhCheckBox = New System.Windows.Forms.CheckBox()
        Me.EighthCheckBox = New System.Windows.Forms.CheckBox()
        Me.NinthCheckBox = New System.Windows.Forms.CheckBox()
        Me.TenthCheckBox = New System.Windows.Forms.CheckBox()
        Me.EleventhCheckBox = New System.Windows.Forms.CheckBox()
        Me.SixthLabel = New System.Windows.Forms.Label()
        Me.TwelfthCheckBox = New System.Windows.Forms.CheckBox()
        Me.SeventhLabel = New System.Windows.Forms.Label()
        Me.GetHintLabel = New System.Windows.Forms.Label()
        Me.GetRadiusNumeric = New System.Windows.Forms.NumericUpDown()
        Me.SetCornerNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetPaddingNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetBorderNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetOpacityNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetTitleLabel2 = New System.Windows.Forms.Label()
        Me.GetSpacingNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetEleventhCheckBox = New System.Windows.Forms.CheckBox()
        Me.SetOffsetNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetSubtitleLabel = New System.Windows.Forms.Label()
        Me.GetThresholdNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetTenthCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetWidthNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetFourthCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetHeightNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetThirdCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetDepthNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetThirdToggle = New System.Windows.Forms.CheckBox()
        Me.GetMarginNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GetSecondToggle = New System.Windows.Forms.CheckBox()
        Me.ShowStatusCheck = New System.Windows.Forms.CheckBox()
        Me.EnableSoundCheck = New System.Windows.Forms.CheckBox()
        Me.GetSeventhCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetSixthCheckBox = New System.Windows.Forms.CheckBox()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.AutoUpdateCheck = New System.Windows.Forms.CheckBox()
        Me.GetNinthCheckBox = New System.Windows.Forms.CheckBox()
        Me.CompactCheck = New System.Windows.Forms.CheckBox()
        Me.GetEighthCheckBox = New System.Windows.Forms.CheckBox()
        Me.DarkModeCheck = New System.Windows.Forms.CheckBox()
        Me.NotifyCheck = New System.Windows.Forms.CheckBox()
        Me.GetFifthToggle = New System.Windows.Forms.CheckBox()
        Me.MinimizeCheck = New System.Windows.Forms.CheckBox()
        Me.GetFourthToggle = New System.Windows.Forms.CheckBox()
        Me.StartupCheck = New System.Windows.Forms.CheckBox()
        Me.GetFifthCheckBox = New System.Windows.Forms.CheckBox()
        Me.StatusCheck = New System.Windows.Forms.CheckBox()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.PrimaryCheck = New System.Windows.Forms.CheckBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.FooterLabel2 = New System.Windows.Forms.Label()
        Me.ErrorLabel = New System.Windows.Forms.Label()
        Me.EnableLogCheck = New System.Windows.Forms.CheckBox()
        Me.GetLinkLabel = New System.Windows.Forms.Label()
        Me.SetDescriptionLabel = New System.Windows.Forms.Label()
        Me.GetTitleLabel = New System.Windows.Forms.Label()
        Me.GetPreviewGroup = New System.Windows.Forms.GroupBox()
        Me.SecondCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetSpeedNumeric = New System.Windows.Forms.NumericUpDown()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.FirstCheckBox = New System.Windows.Forms.CheckBox()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.GetThemeComboBox = New System.Windows.Forms.ComboBox()
        Me.GetSizeComboBox = New System.Windows.Forms.ComboBox()
        Me.GetColorComboBox = New System.Windows.Forms.ComboBox()
        Me.GetFontComboBox = New System.Windows.Forms.ComboBox()
        Me.GetSixthToggle = New System.Windows.Forms.CheckBox()
        Me.GetSeventhToggle = New System.Windows.Forms.CheckBox()
        Me.GetEighthToggle = New System.Windows.Forms.CheckBox()
        Me.GetNinthToggle = New System.Windows.Forms.CheckBox()
        Me.GetApplyButton = New System.Windows.Forms.Button()
        Me.GetResetButton = New System.Windows.Forms.Button()
        Me.SetBrowseButton = New System.Windows.Forms.Button()
        Me.SetCancelButton = New System.Windows.Forms.Button()
        Me.LanguageComboBox = New System.Windows.Forms.ComboBox()
        Me.FontComboBox = New System.Windows.Forms.ComboBox()
        Me.SizeComboBox = New System.Windows.Forms.ComboBox()
        Me.ThemeComboBox = New System.Windows.Forms.ComboBox()
        Me.CompactModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.ConfirmExitCheckBox = New System.Windows.Forms.CheckBox()
        Me.ReadOnlyCheckBox = New System.Windows.Forms.CheckBox()
        Me.EnableLogCheckBox = New System.Windows.Forms.CheckBox()
        Me.FirstGroupBox = New System.Windows.Forms.GroupBox()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.ThirdCheckBox = New System.Windows.Forms.CheckBox()
        Me.FirstNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FourthCheckBox = New System.Windows.Forms.CheckBox()
        Me.MainTabPage = New System.Windows.Forms.TabPage()
        Me.SetInfoLabel2 = New System.Windows.Forms.Label()
        Me.GetViewGroup = New System.Windows.Forms.GroupBox()
        Me.GetRightRadio = New System.Windows.Forms.RadioButton()
        Me.GetLeftRadio = New System.Windows.Forms.RadioButton()
        Me.GetLimitUpDown = New System.Windows.Forms.NumericUpDown()
        Me.GetHintLabel2 = New System.Windows.Forms.Label()
        Me.GetDetailLabel = New System.Windows.Forms.Label()
        Me.GetShowGridCheckBox = New System.Windows.Forms.CheckBox()
        Me.OptionsGroup2 = New System.Windows.Forms.GroupBox()
        Me.ShowIconsCheck = New System.Windows.Forms.CheckBox()
        Me.IntervalUpDown = New System.Windows.Forms.NumericUpDown()
        Me.HintLabel2 = New System.Windows.Forms.Label()
        Me.TitleLabel3 = New System.Windows.Forms.Label()
        Me.ResultGroupBox = New System.Windows.Forms.GroupBox()
        Me.GetFirstCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoStartCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetOptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.GetSecondCheckBox = New System.Windows.Forms.CheckBox()
        Me.InfoLabel2 = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.TitleLabel2 = New System.Windows.Forms.Label()
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowHintsCheckBox = New System.Windows.Forms.CheckBox()
        Me.SettingsGroupBox = New System.Windows.Forms.GroupBox()
        Me.GetEnableCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowHiddenCheckBox = New System.Windows.Forms.CheckBox()
        Me.PreviewCheckBox = New System.Windows.Forms.CheckBox()
        Me.LogCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoSaveCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GetMainTabPage = New System.Windows.Forms.TabPage()
        Me.FadeDialogCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetActionsGroup = New System.Windows.Forms.GroupBox()
        Me.EighthLabel = New System.Windows.Forms.Label()
        Me.NinthLabel = New System.Windows.Forms.Label()
        Me.GetOptionsGroup = New System.Windows.Forms.GroupBox()
        Me.GetFooterLabel = New System.Windows.Forms.Label()
        Me.GetSubtitleLabel2 = New System.Windows.Forms.Label()
        Me.SecondGroupBox = New System.Windows.Forms.GroupBox()
        Me.VolumeTrackBar2 = New System.Windows.Forms.TrackBar()
        Me.SettingsTab2 = New System.Windows.Forms.TabPage()
        Me.GetInputTextBox = New System.Windows.Forms.TextBox()
        Me.GetVersionLabel = New System.Windows.Forms.Label()
        Me.GetValueLabel = New System.Windows.Forms.Label()
        Me.GetCaptionLabel = New System.Windows.Forms.Label()
        Me.SetStatusLabel = New System.Windows.Forms.Label()
        Me.GetMainTextBox = New System.Windows.Forms.TextBox()
        Me.GetInfoLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusTimer = New System.Windows.Forms.Timer(Me._components)
        Me.GetHintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.DebugCheckBox = New System.Windows.Forms.CheckBox()
        Me.GetColorPickerDialog = New System.Windows.Forms.ColorDialog()
        Me.GetMainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.GetFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetOpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.GetOpenMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiddleSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetEighthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.GetSaveMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsChangedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetHelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshTimer2 = New System.Windows.Forms.Timer(Me._components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.TrayContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.GetFourthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetFifthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetTopSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SetSixthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetSeventhMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetNinthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetMiddleSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.GetActionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetSecondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetBottomSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.GetThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetFirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusLabel2 = New System.Windows.Forms.Label()
        Me.RefreshTimer3 = New System.Windows.Forms.Timer(Me._components)
        Me.GetRefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.GetAnimationTimer = New System.Windows.Forms.Timer(Me._components)
        Me.FadeInTimer = New System.Windows.Forms.Timer(Me._components)
        Me.FadeOutTimer = New System.Windows.Forms.Timer(Me._components)
        CType(Me.LevelSpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolumeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BalanceTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DelaySpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.SettingsTab.SuspendLayout()
        Me.GetOptionsGroup2.SuspendLayout()
        CType(Me.SecondNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThirdNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FourthNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FifthNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetRadiusNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetCornerNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetPaddingNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetBorderNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetOpacityNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetSpacingNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetOffsetNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetThresholdNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetWidthNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetHeightNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetDepthNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetMarginNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetPreviewGroup.SuspendLayout()
        CType(Me.GetSpeedNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        Me.FirstGroupBox.SuspendLayout()
        CType(Me.FirstNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabPage.SuspendLayout()
        Me.GetViewGroup.SuspendLayout()
        CType(Me.GetLimitUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup2.SuspendLayout()
        CType(Me.IntervalUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResultGroupBox.SuspendLayout()
        Me.GetOptionsGroupBox.SuspendLayout()
        Me.SettingsGroupBox.SuspendLayout()
        Me.GetMainTabPage.SuspendLayout()
        Me.GetActionsGroup.SuspendLayout()
        Me.GetOptionsGroup.SuspendLayout()
        Me.SecondGroupBox.SuspendLayout()
        CType(Me.VolumeTrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettingsTab2.SuspendLayout()
        Me.GetMainMenuStrip.SuspendLayout()
        Me.TrayContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 50
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(3, 83)
        Me.TitleLabel.Name = StringTable.GetString(-2071422579)
        Me.TitleLabel.Size = New System.Drawing.Size(119, 18)
        Me.TitleLabel.TabIndex = 202
        Me.TitleLabel.Text = StringTable.GetString(-2071422566)
        '
        'LevelSpinner
        '
        Me.LevelSpinner.Location = New System.Drawing.Point(82, 13)
        Me.LevelSpinner.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LevelSpinner.Name = StringTable.GetString(-2071422541)
        Me.LevelSpinner.Size = New System.Drawing.Size(47, 20)
        Me.LevelSpinner.TabIndex = 62
        Me.LevelSpinner.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LevelSpinner.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ApplyButton.Location = New System.Drawing.Point(357, 384)
        Me.ApplyButton.Name = StringTable.GetString(-2071422643)
        Me.ApplyButton.Size = New System.Drawing.Size(75, 26)
        Me.ApplyButton.TabIndex = 99
        Me.ApplyButton.Text = StringTable.GetString(-2071422625)
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'VolumeTrackBar
        '
        Me.VolumeTrackBar.AutoSize = False
        Me.VolumeTrackBar.LargeChange = 1
        Me.VolumeTrackBar.Location = New System.Drawing.Point(2, 53)
        Me.VolumeTrackBar.Maximum = 100
        Me.VolumeTrackBar.Minimum = 1
        Me.VolumeTrackBar.Name = StringTable.GetString(-2071422621)
        Me.VolumeTrackBar.Size = New System.Drawing.Size(400, 23)
        Me.VolumeTrackBar.TabIndex = 64
        Me.VolumeTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.VolumeTrackBar.Value = 1
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Location = New System.Drawing.Point(6, 37)
        Me.InfoLabel.Name = StringTable.GetString(-2071419818)
        Me.InfoLabel.Size = New System.Drawing.Size(84, 13)
        Me.InfoLabel.TabIndex = 57
        Me.InfoLabel.Text = StringTable.GetString(-2071422597)
        Me.GetHintToolTip.SetToolTip(Me.InfoLabel, StringTable.GetString(-2071422701))
        '
        'CaptionLabel
        '
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.Location = New System.Drawing.Point(6, 37)
        Me.CaptionLabel.Name = StringTable.GetString(-2071422374)
        Me.CaptionLabel.Size = New System.Drawing.Size(84, 13)
        Me.CaptionLabel.TabIndex = 50
        Me.CaptionLabel.Text = StringTable.GetString(-2071422597)
        Me.GetHintToolTip.SetToolTip(Me.CaptionLabel, StringTable.GetString(-2071422355))
        '
        'BalanceTrackBar
        '
        Me.BalanceTrackBar.AutoSize = False
        Me.BalanceTrackBar.LargeChange = 1
        Me.BalanceTrackBar.Location = New System.Drawing.Point(2, 53)
        Me.BalanceTrackBar.Maximum = 100
        Me.BalanceTrackBar.Minimum = 1
        Me.BalanceTrackBar.Name = StringTable.GetString(-2071422027)
        Me.BalanceTrackBar.Size = New System.Drawing.Size(400, 23)
        Me.BalanceTrackBar.TabIndex = 63
        Me.BalanceTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        Me.BalanceTrackBar.Value = 1
        '
        'DelaySpinner
        '
        Me.DelaySpinner.Location = New System.Drawing.Point(82, 13)
        Me.DelaySpinner.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DelaySpinner.Name = StringTable.GetString(-2071422130)
        Me.DelaySpinner.Size = New System.Drawing.Size(47, 20)
        Me.DelaySpinner.TabIndex = 61
        Me.DelaySpinner.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DelaySpinner.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Location = New System.Drawing.Point(89, 37)
        Me.SubtitleLabel.Name = StringTable.GetString(-2071422119)
        Me.SubtitleLabel.Size = New System.Drawing.Size(21, 13)
        Me.SubtitleLabel.TabIndex = 58
        Me.SubtitleLabel.Text = StringTable.GetString(-2071422096)
        Me.SubtitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Location = New System.Drawing.Point(89, 37)
        Me.FooterLabel.Name = StringTable.GetString(-2071422201)
        Me.FooterLabel.Size = New System.Drawing.Size(21, 13)
        Me.FooterLabel.TabIndex = 51
        Me.FooterLabel.Text = StringTable.GetString(-2071422096)
        Me.FooterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AutoSaveCheckBox
        '
        Me.AutoSaveCheckBox.AutoSize = True
        Me.AutoSaveCheckBox.Location = New System.Drawing.Point(10, 10)
        Me.AutoSaveCheckBox.Name = StringTable.GetString(-2071422177)
        Me.AutoSaveCheckBox.Size = New System.Drawing.Size(102, 17)
        Me.AutoSaveCheckBox.TabIndex = 60
        Me.AutoSaveCheckBox.Text = StringTable.GetString(-2071422167)
        Me.GetHintToolTip.SetToolTip(Me.AutoSaveCheckBox, StringTable.GetString(-2071421757))
        Me.AutoSaveCheckBox.UseVisualStyleBackColor = True
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.SettingsTab)
        Me.MainTabs.Controls.Add(Me.MainTabPage)
        Me.MainTabs.Controls.Add(Me.GetMainTabPage)
        Me.MainTabs.Controls.Add(Me.SettingsTab2)
        Me.MainTabs.Location = New System.Drawing.Point(12, 27)
        Me.MainTabs.Name = StringTable.GetString(-2071421715)
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(420, 346)
        Me.MainTabs.TabIndex = 0
        '
        'SettingsTab
        '
        Me.SettingsTab.Controls.Add(Me.GetStatusLabel)
        Me.SettingsTab.Controls.Add(Me.GetOptionsGroup2)
        Me.SettingsTab.Controls.Add(Me.GetLinkLabel)
        Me.SettingsTab.Controls.Add(Me.SetDescriptionLabel)
        Me.SettingsTab.Controls.Add(Me.GetTitleLabel)
        Me.SettingsTab.Controls.Add(Me.GetPreviewGroup)
        Me.SettingsTab.Controls.Add(Me.OptionsGroup)
        Me.SettingsTab.Controls.Add(Me.FirstGroupBox)
        Me.SettingsTab.Location = New System.Drawing.Point(4, 22)
        Me.SettingsTab.Name = StringTable.GetString(-2071421701)
        Me.SettingsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SettingsTab.Size = New System.Drawing.Size(412, 320)
        Me.SettingsTab.TabIndex = 0
        Me.SettingsTab.Text = StringTable.GetString(-2071421812)
        Me.SettingsTab.UseVisualStyleBackColor = True
        '
        'GetStatusLabel
        '
        Me.GetStatusLabel.AutoSize = True
        Me.GetStatusLabel.Location = New System.Drawing.Point(82, 6)
        Me.GetStatusLabel.Name = StringTable.GetString(-2071419837)
        Me.GetStatusLabel.Size = New System.Drawing.Size(78, 13)
        Me.GetStatusLabel.TabIndex = 54
        Me.GetStatusLabel.Text = StringTable.GetString(-2071421795)
        Me.GetHintToolTip.SetToolTip(Me.GetStatusLabel, StringTable.GetString(-2071421769))
        '
        'GetOptionsGroup2
        '
        Me.GetOptionsGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetOptionsGroup2.Controls.Add(Me.FifthLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.SecondNumericUpDown)
        Me.GetOptionsGroup2.Controls.Add(Me.ThirdNumericUpDown)
        Me.GetOptionsGroup2.Controls.Add(Me.FourthNumericUpDown)
        Me.GetOptionsGroup2.Controls.Add(Me.FifthNumericUpDown)
        Me.GetOptionsGroup2.Controls.Add(Me.FifthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.SixthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.SeventhCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.EighthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.NinthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.TenthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.EleventhCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.SixthLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.TwelfthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.SeventhLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.GetHintLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.GetRadiusNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.SetCornerNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetPaddingNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetBorderNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetOpacityNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetTitleLabel2)
        Me.GetOptionsGroup2.Controls.Add(Me.GetSpacingNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetEleventhCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.SetOffsetNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetSubtitleLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.GetThresholdNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetTenthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.GetWidthNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetFourthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.GetHeightNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetThirdCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.GetDepthNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetThirdToggle)
        Me.GetOptionsGroup2.Controls.Add(Me.GetMarginNumeric)
        Me.GetOptionsGroup2.Controls.Add(Me.GetSecondToggle)
        Me.GetOptionsGroup2.Controls.Add(Me.ShowStatusCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.EnableSoundCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.GetSeventhCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.GetSixthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.VersionLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.DetailLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.AutoUpdateCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.GetNinthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.CompactCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.GetEighthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.DarkModeCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.NotifyCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.GetFifthToggle)
        Me.GetOptionsGroup2.Controls.Add(Me.MinimizeCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.GetFourthToggle)
        Me.GetOptionsGroup2.Controls.Add(Me.StartupCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.GetFifthCheckBox)
        Me.GetOptionsGroup2.Controls.Add(Me.StatusCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.ValueLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.PrimaryCheck)
        Me.GetOptionsGroup2.Controls.Add(Me.DescriptionLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.FooterLabel2)
        Me.GetOptionsGroup2.Controls.Add(Me.ErrorLabel)
        Me.GetOptionsGroup2.Controls.Add(Me.EnableLogCheck)
        Me.GetOptionsGroup2.Location = New System.Drawing.Point(3, 126)
        Me.GetOptionsGroup2.Name = StringTable.GetString(-2071421458)
        Me.GetOptionsGroup2.Size = New System.Drawing.Size(404, 191)
        Me.GetOptionsGroup2.TabIndex = 2
        Me.GetOptionsGroup2.TabStop = False
        Me.GetOptionsGroup2.Text = StringTable.GetString(-2071421442)
        '
        'FifthLabel
        '
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FifthLabel.ForeColor = System.Drawing.Color.Blue
        Me.FifthLabel.Location = New System.Drawing.Point(304, 103)
        Me.FifthLabel.Name = StringTable.GetString(-2071421548)
        Me.FifthLabel.Size = New System.Drawing.Size(85, 13)
        Me.FifthLabel.TabIndex = 226
        Me.FifthLabel.Text = StringTable.GetString(-2071421525)
        Me.GetHintToolTip.SetToolTip(Me.FifthLabel, StringTable.GetString(-2071421628))
        '
        'SecondNumericUpDown
        '
        Me.SecondNumericUpDown.Location = New System.Drawing.Point(348, 140)
        Me.SecondNumericUpDown.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.SecondNumericUpDown.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Right.ToString()
        Me.SecondNumericUpDown.Size = New System.Drawing.Size(45, 20)
        Me.SecondNumericUpDown.TabIndex = 96
        Me.SecondNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ThirdNumericUpDown
        '
        Me.ThirdNumericUpDown.Location = New System.Drawing.Point(325, 161)
        Me.ThirdNumericUpDown.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.ThirdNumericUpDown.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Bottom.ToString()
        Me.ThirdNumericUpDown.Size = New System.Drawing.Size(45, 20)
        Me.ThirdNumericUpDown.TabIndex = 97
        Me.ThirdNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FourthNumericUpDown
        '
        Me.FourthNumericUpDown.Location = New System.Drawing.Point(302, 140)
        Me.FourthNumericUpDown.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.FourthNumericUpDown.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Left.ToString()
        Me.FourthNumericUpDown.Size = New System.Drawing.Size(45, 20)
        Me.FourthNumericUpDown.TabIndex = 94
        Me.FourthNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FifthNumericUpDown
        '
        Me.FifthNumericUpDown.Location = New System.Drawing.Point(325, 119)
        Me.FifthNumericUpDown.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.FifthNumericUpDown.Name = StringTable.GetString(-2071421329) & Coolbar.DockPosition.Top.ToString()
        Me.FifthNumericUpDown.Size = New System.Drawing.Size(45, 20)
        Me.FifthNumericUpDown.TabIndex = 95
        Me.FifthNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FifthCheckBox
        '
        Me.FifthCheckBox.AutoSize = True
        Me.FifthCheckBox.Location = New System.Drawing.Point(369, 62)
        Me.FifthCheckBox.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Right.ToString()
        Me.FifthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.FifthCheckBox.TabIndex = 80
        Me.FifthCheckBox.UseVisualStyleBackColor = True
        '
        'SixthCheckBox
        '
        Me.SixthCheckBox.AutoSize = True
        Me.SixthCheckBox.Location = New System.Drawing.Point(356, 75)
        Me.SixthCheckBox.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Bottom.ToString()
        Me.SixthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SixthCheckBox.TabIndex = 81
        Me.SixthCheckBox.UseVisualStyleBackColor = True
        '
        'SeventhCheckBox
        '
        Me.SeventhCheckBox.AutoSize = True
        Me.SeventhCheckBox.Location = New System.Drawing.Point(322, 62)
        Me.SeventhCheckBox.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Right.ToString()
        Me.SeventhCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SeventhCheckBox.TabIndex = 76
        Me.SeventhCheckBox.UseVisualStyleBackColor = True
        '
        'EighthCheckBox
        '
        Me.EighthCheckBox.AutoSize = True
        Me.EighthCheckBox.Location = New System.Drawing.Point(309, 75)
        Me.EighthCheckBox.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Bottom.ToString()
        Me.EighthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.EighthCheckBox.TabIndex = 77
        Me.EighthCheckBox.UseVisualStyleBackColor = True
        '
        'NinthCheckBox
        '
        Me.NinthCheckBox.AutoSize = True
        Me.NinthCheckBox.Location = New System.Drawing.Point(296, 62)
        Me.NinthCheckBox.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Left.ToString()
        Me.NinthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.NinthCheckBox.TabIndex = 74
        Me.NinthCheckBox.UseVisualStyleBackColor = True
        '
        'TenthCheckBox
        '
        Me.TenthCheckBox.AutoSize = True
        Me.TenthCheckBox.Location = New System.Drawing.Point(309, 49)
        Me.TenthCheckBox.Name = StringTable.GetString(-2071421054) & Coolbar.DockPosition.Top.ToString()
        Me.TenthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.TenthCheckBox.TabIndex = 75
        Me.TenthCheckBox.UseVisualStyleBackColor = True
        '
        'EleventhCheckBox
        '
        Me.EleventhCheckBox.AutoSize = True
        Me.EleventhCheckBox.Location = New System.Drawing.Point(343, 62)
        Me.EleventhCheckBox.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Left.ToString()
        Me.EleventhCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.EleventhCheckBox.TabIndex = 78
        Me.EleventhCheckBox.UseVisualStyleBackColor = True
        '
        'SixthLabel
        '
        Me.SixthLabel.Location = New System.Drawing.Point(337, 19)
        Me.SixthLabel.Name = StringTable.GetString(-2071421005)
        Me.SixthLabel.Size = New System.Drawing.Size(50, 26)
        Me.SixthLabel.TabIndex = 213
        Me.SixthLabel.Text = StringTable.GetString(-2071421115)
        Me.SixthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.SixthLabel, StringTable.GetString(-2071421097))
        '
        'TwelfthCheckBox
        '
        Me.TwelfthCheckBox.AutoSize = True
        Me.TwelfthCheckBox.Location = New System.Drawing.Point(356, 49)
        Me.TwelfthCheckBox.Name = StringTable.GetString(-2071420261) & Coolbar.DockPosition.Top.ToString()
        Me.TwelfthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.TwelfthCheckBox.TabIndex = 79
        Me.TwelfthCheckBox.UseVisualStyleBackColor = True
        '
        'SeventhLabel
        '
        Me.SeventhLabel.Location = New System.Drawing.Point(295, 19)
        Me.SeventhLabel.Name = StringTable.GetString(-2071424868)
        Me.SeventhLabel.Size = New System.Drawing.Size(41, 26)
        Me.SeventhLabel.TabIndex = 212
        Me.SeventhLabel.Text = StringTable.GetString(-2071424850)
        Me.SeventhLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.SeventhLabel, StringTable.GetString(-2071424839))
        '
        'GetHintLabel
        '
        Me.GetHintLabel.AutoSize = True
        Me.GetHintLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetHintLabel.ForeColor = System.Drawing.Color.Blue
        Me.GetHintLabel.Location = New System.Drawing.Point(204, 103)
        Me.GetHintLabel.Name = StringTable.GetString(-2071424534)
        Me.GetHintLabel.Size = New System.Drawing.Size(92, 13)
        Me.GetHintLabel.TabIndex = 211
        Me.GetHintLabel.Text = StringTable.GetString(-2071424635)
        Me.GetHintToolTip.SetToolTip(Me.GetHintLabel, StringTable.GetString(-2071424610))
        '
        'GetRadiusNumeric
        '
        Me.GetRadiusNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetRadiusNumeric.Location = New System.Drawing.Point(250, 140)
        Me.GetRadiusNumeric.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.GetRadiusNumeric.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.GetRadiusNumeric.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Right.ToString()
        Me.GetRadiusNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetRadiusNumeric.TabIndex = 92
        Me.GetRadiusNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GetRadiusNumeric.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'SetCornerNumeric
        '
        Me.SetCornerNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SetCornerNumeric.Location = New System.Drawing.Point(227, 161)
        Me.SetCornerNumeric.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.SetCornerNumeric.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.SetCornerNumeric.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Bottom.ToString()
        Me.SetCornerNumeric.Size = New System.Drawing.Size(45, 20)
        Me.SetCornerNumeric.TabIndex = 93
        Me.SetCornerNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SetCornerNumeric.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'GetPaddingNumeric
        '
        Me.GetPaddingNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetPaddingNumeric.Location = New System.Drawing.Point(204, 140)
        Me.GetPaddingNumeric.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.GetPaddingNumeric.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.GetPaddingNumeric.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Left.ToString()
        Me.GetPaddingNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetPaddingNumeric.TabIndex = 90
        Me.GetPaddingNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GetPaddingNumeric.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'GetBorderNumeric
        '
        Me.GetBorderNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetBorderNumeric.Location = New System.Drawing.Point(227, 119)
        Me.GetBorderNumeric.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.GetBorderNumeric.Minimum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.GetBorderNumeric.Name = StringTable.GetString(-2071424280) & Coolbar.DockPosition.Top.ToString()
        Me.GetBorderNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetBorderNumeric.TabIndex = 91
        Me.GetBorderNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GetBorderNumeric.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'GetOpacityNumeric
        '
        Me.GetOpacityNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetOpacityNumeric.Location = New System.Drawing.Point(152, 140)
        Me.GetOpacityNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetOpacityNumeric.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Right.ToString()
        Me.GetOpacityNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetOpacityNumeric.TabIndex = 88
        Me.GetOpacityNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetTitleLabel2
        '
        Me.GetTitleLabel2.AutoSize = True
        Me.GetTitleLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetTitleLabel2.ForeColor = System.Drawing.Color.Blue
        Me.GetTitleLabel2.Location = New System.Drawing.Point(110, 103)
        Me.GetTitleLabel2.Name = StringTable.GetString(-2071424360)
        Me.GetTitleLabel2.Size = New System.Drawing.Size(81, 13)
        Me.GetTitleLabel2.TabIndex = 206
        Me.GetTitleLabel2.Text = StringTable.GetString(-2071424331)
        Me.GetHintToolTip.SetToolTip(Me.GetTitleLabel2, StringTable.GetString(-2071424433))
        '
        'GetSpacingNumeric
        '
        Me.GetSpacingNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetSpacingNumeric.Location = New System.Drawing.Point(129, 161)
        Me.GetSpacingNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetSpacingNumeric.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Bottom.ToString()
        Me.GetSpacingNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetSpacingNumeric.TabIndex = 89
        Me.GetSpacingNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetEleventhCheckBox
        '
        Me.GetEleventhCheckBox.AutoSize = True
        Me.GetEleventhCheckBox.Location = New System.Drawing.Point(275, 62)
        Me.GetEleventhCheckBox.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Right.ToString()
        Me.GetEleventhCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetEleventhCheckBox.TabIndex = 72
        Me.GetEleventhCheckBox.UseVisualStyleBackColor = True
        '
        'SetOffsetNumeric
        '
        Me.SetOffsetNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SetOffsetNumeric.Location = New System.Drawing.Point(106, 140)
        Me.SetOffsetNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.SetOffsetNumeric.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Left.ToString()
        Me.SetOffsetNumeric.Size = New System.Drawing.Size(45, 20)
        Me.SetOffsetNumeric.TabIndex = 86
        Me.SetOffsetNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetSubtitleLabel
        '
        Me.GetSubtitleLabel.AutoSize = True
        Me.GetSubtitleLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetSubtitleLabel.ForeColor = System.Drawing.Color.Blue
        Me.GetSubtitleLabel.Location = New System.Drawing.Point(11, 103)
        Me.GetSubtitleLabel.Name = StringTable.GetString(-2071424109)
        Me.GetSubtitleLabel.Size = New System.Drawing.Size(86, 13)
        Me.GetSubtitleLabel.TabIndex = 205
        Me.GetSubtitleLabel.Text = StringTable.GetString(-2071424096)
        Me.GetHintToolTip.SetToolTip(Me.GetSubtitleLabel, StringTable.GetString(-2071424070))
        '
        'GetThresholdNumeric
        '
        Me.GetThresholdNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetThresholdNumeric.Location = New System.Drawing.Point(129, 119)
        Me.GetThresholdNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetThresholdNumeric.Name = StringTable.GetString(-2071424200) & Coolbar.DockPosition.Top.ToString()
        Me.GetThresholdNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetThresholdNumeric.TabIndex = 87
        Me.GetThresholdNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetTenthCheckBox
        '
        Me.GetTenthCheckBox.AutoSize = True
        Me.GetTenthCheckBox.Location = New System.Drawing.Point(262, 75)
        Me.GetTenthCheckBox.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Bottom.ToString()
        Me.GetTenthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetTenthCheckBox.TabIndex = 73
        Me.GetTenthCheckBox.UseVisualStyleBackColor = True
        '
        'GetWidthNumeric
        '
        Me.GetWidthNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetWidthNumeric.Location = New System.Drawing.Point(55, 140)
        Me.GetWidthNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetWidthNumeric.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Right.ToString()
        Me.GetWidthNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetWidthNumeric.TabIndex = 84
        Me.GetWidthNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetFourthCheckBox
        '
        Me.GetFourthCheckBox.AutoSize = True
        Me.GetFourthCheckBox.Location = New System.Drawing.Point(228, 62)
        Me.GetFourthCheckBox.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Right.ToString()
        Me.GetFourthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetFourthCheckBox.TabIndex = 68
        Me.GetFourthCheckBox.UseVisualStyleBackColor = True
        '
        'GetHeightNumeric
        '
        Me.GetHeightNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetHeightNumeric.Location = New System.Drawing.Point(32, 161)
        Me.GetHeightNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetHeightNumeric.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Bottom.ToString()
        Me.GetHeightNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetHeightNumeric.TabIndex = 85
        Me.GetHeightNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetThirdCheckBox
        '
        Me.GetThirdCheckBox.AutoSize = True
        Me.GetThirdCheckBox.Location = New System.Drawing.Point(215, 75)
        Me.GetThirdCheckBox.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Bottom.ToString()
        Me.GetThirdCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetThirdCheckBox.TabIndex = 69
        Me.GetThirdCheckBox.UseVisualStyleBackColor = True
        '
        'GetDepthNumeric
        '
        Me.GetDepthNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetDepthNumeric.Location = New System.Drawing.Point(9, 140)
        Me.GetDepthNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetDepthNumeric.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Left.ToString()
        Me.GetDepthNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetDepthNumeric.TabIndex = 82
        Me.GetDepthNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetThirdToggle
        '
        Me.GetThirdToggle.AutoSize = True
        Me.GetThirdToggle.Location = New System.Drawing.Point(181, 62)
        Me.GetThirdToggle.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Right.ToString()
        Me.GetThirdToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetThirdToggle.TabIndex = 64
        Me.GetThirdToggle.UseVisualStyleBackColor = True
        '
        'GetMarginNumeric
        '
        Me.GetMarginNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetMarginNumeric.Location = New System.Drawing.Point(32, 119)
        Me.GetMarginNumeric.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.GetMarginNumeric.Name = StringTable.GetString(-2071423875) & Coolbar.DockPosition.Top.ToString()
        Me.GetMarginNumeric.Size = New System.Drawing.Size(45, 20)
        Me.GetMarginNumeric.TabIndex = 83
        Me.GetMarginNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GetSecondToggle
        '
        Me.GetSecondToggle.AutoSize = True
        Me.GetSecondToggle.Location = New System.Drawing.Point(168, 75)
        Me.GetSecondToggle.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Bottom.ToString()
        Me.GetSecondToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetSecondToggle.TabIndex = 65
        Me.GetSecondToggle.UseVisualStyleBackColor = True
        '
        'ShowStatusCheck
        '
        Me.ShowStatusCheck.AutoSize = True
        Me.ShowStatusCheck.Location = New System.Drawing.Point(27, 75)
        Me.ShowStatusCheck.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Bottom.ToString()
        Me.ShowStatusCheck.Size = New System.Drawing.Size(15, 14)
        Me.ShowStatusCheck.TabIndex = 53
        Me.ShowStatusCheck.UseVisualStyleBackColor = True
        '
        'EnableSoundCheck
        '
        Me.EnableSoundCheck.AutoSize = True
        Me.EnableSoundCheck.Location = New System.Drawing.Point(40, 62)
        Me.EnableSoundCheck.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Right.ToString()
        Me.EnableSoundCheck.Size = New System.Drawing.Size(15, 14)
        Me.EnableSoundCheck.TabIndex = 52
        Me.EnableSoundCheck.UseVisualStyleBackColor = True
        '
        'GetSeventhCheckBox
        '
        Me.GetSeventhCheckBox.AutoSize = True
        Me.GetSeventhCheckBox.Location = New System.Drawing.Point(87, 62)
        Me.GetSeventhCheckBox.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Right.ToString()
        Me.GetSeventhCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetSeventhCheckBox.TabIndex = 56
        Me.GetSeventhCheckBox.UseVisualStyleBackColor = True
        '
        'GetSixthCheckBox
        '
        Me.GetSixthCheckBox.AutoSize = True
        Me.GetSixthCheckBox.Location = New System.Drawing.Point(74, 75)
        Me.GetSixthCheckBox.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Bottom.ToString()
        Me.GetSixthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetSixthCheckBox.TabIndex = 57
        Me.GetSixthCheckBox.UseVisualStyleBackColor = True
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(101, 19)
        Me.VersionLabel.Name = StringTable.GetString(-2071423496)
        Me.VersionLabel.Size = New System.Drawing.Size(54, 26)
        Me.VersionLabel.TabIndex = 58
        Me.VersionLabel.Text = StringTable.GetString(-2071423606)
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.VersionLabel, StringTable.GetString(-2071423591))
        '
        'DetailLabel
        '
        Me.DetailLabel.Location = New System.Drawing.Point(14, 19)
        Me.DetailLabel.Name = StringTable.GetString(-2071423626)
        Me.DetailLabel.Size = New System.Drawing.Size(40, 26)
        Me.DetailLabel.TabIndex = 49
        Me.DetailLabel.Text = StringTable.GetString(-2071423624)
        Me.DetailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.DetailLabel, StringTable.GetString(-2071423722))
        '
        'AutoUpdateCheck
        '
        Me.AutoUpdateCheck.AutoSize = True
        Me.AutoUpdateCheck.Location = New System.Drawing.Point(121, 75)
        Me.AutoUpdateCheck.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Bottom.ToString()
        Me.AutoUpdateCheck.Size = New System.Drawing.Size(15, 14)
        Me.AutoUpdateCheck.TabIndex = 61
        Me.AutoUpdateCheck.UseVisualStyleBackColor = True
        '
        'GetNinthCheckBox
        '
        Me.GetNinthCheckBox.AutoSize = True
        Me.GetNinthCheckBox.Location = New System.Drawing.Point(61, 62)
        Me.GetNinthCheckBox.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Left.ToString()
        Me.GetNinthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetNinthCheckBox.TabIndex = 54
        Me.GetNinthCheckBox.UseVisualStyleBackColor = True
        '
        'CompactCheck
        '
        Me.CompactCheck.AutoSize = True
        Me.CompactCheck.Location = New System.Drawing.Point(134, 62)
        Me.CompactCheck.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Right.ToString()
        Me.CompactCheck.Size = New System.Drawing.Size(15, 14)
        Me.CompactCheck.TabIndex = 60
        Me.CompactCheck.UseVisualStyleBackColor = True
        '
        'GetEighthCheckBox
        '
        Me.GetEighthCheckBox.AutoSize = True
        Me.GetEighthCheckBox.Location = New System.Drawing.Point(74, 49)
        Me.GetEighthCheckBox.Name = StringTable.GetString(-2071420558) & Coolbar.DockPosition.Top.ToString()
        Me.GetEighthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetEighthCheckBox.TabIndex = 55
        Me.GetEighthCheckBox.UseVisualStyleBackColor = True
        '
        'DarkModeCheck
        '
        Me.DarkModeCheck.AutoSize = True
        Me.DarkModeCheck.Location = New System.Drawing.Point(121, 49)
        Me.DarkModeCheck.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Top.ToString()
        Me.DarkModeCheck.Size = New System.Drawing.Size(15, 14)
        Me.DarkModeCheck.TabIndex = 59
        Me.DarkModeCheck.UseVisualStyleBackColor = True
        '
        'NotifyCheck
        '
        Me.NotifyCheck.AutoSize = True
        Me.NotifyCheck.Location = New System.Drawing.Point(108, 62)
        Me.NotifyCheck.Name = StringTable.GetString(-2071423487) & Coolbar.DockPosition.Left.ToString()
        Me.NotifyCheck.Size = New System.Drawing.Size(15, 14)
        Me.NotifyCheck.TabIndex = 58
        Me.NotifyCheck.UseVisualStyleBackColor = True
        '
        'GetFifthToggle
        '
        Me.GetFifthToggle.AutoSize = True
        Me.GetFifthToggle.Location = New System.Drawing.Point(155, 62)
        Me.GetFifthToggle.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Left.ToString()
        Me.GetFifthToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetFifthToggle.TabIndex = 62
        Me.GetFifthToggle.UseVisualStyleBackColor = True
        '
        'MinimizeCheck
        '
        Me.MinimizeCheck.AutoSize = True
        Me.MinimizeCheck.Location = New System.Drawing.Point(14, 62)
        Me.MinimizeCheck.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Left.ToString()
        Me.MinimizeCheck.Size = New System.Drawing.Size(15, 14)
        Me.MinimizeCheck.TabIndex = 50
        Me.MinimizeCheck.UseVisualStyleBackColor = True
        '
        'GetFourthToggle
        '
        Me.GetFourthToggle.AutoSize = True
        Me.GetFourthToggle.Location = New System.Drawing.Point(168, 49)
        Me.GetFourthToggle.Name = StringTable.GetString(-2071420853) & Coolbar.DockPosition.Top.ToString()
        Me.GetFourthToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetFourthToggle.TabIndex = 63
        Me.GetFourthToggle.UseVisualStyleBackColor = True
        '
        'StartupCheck
        '
        Me.StartupCheck.AutoSize = True
        Me.StartupCheck.Location = New System.Drawing.Point(202, 62)
        Me.StartupCheck.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Left.ToString()
        Me.StartupCheck.Size = New System.Drawing.Size(15, 14)
        Me.StartupCheck.TabIndex = 66
        Me.StartupCheck.UseVisualStyleBackColor = True
        '
        'GetFifthCheckBox
        '
        Me.GetFifthCheckBox.AutoSize = True
        Me.GetFifthCheckBox.Location = New System.Drawing.Point(215, 49)
        Me.GetFifthCheckBox.Name = StringTable.GetString(-2071420925) & Coolbar.DockPosition.Top.ToString()
        Me.GetFifthCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GetFifthCheckBox.TabIndex = 67
        Me.GetFifthCheckBox.UseVisualStyleBackColor = True
        '
        'StatusCheck
        '
        Me.StatusCheck.AutoSize = True
        Me.StatusCheck.Location = New System.Drawing.Point(249, 62)
        Me.StatusCheck.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Left.ToString()
        Me.StatusCheck.Size = New System.Drawing.Size(15, 14)
        Me.StatusCheck.TabIndex = 70
        Me.StatusCheck.UseVisualStyleBackColor = True
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(245, 19)
        Me.ValueLabel.Name = StringTable.GetString(-2071423063)
        Me.ValueLabel.Size = New System.Drawing.Size(48, 26)
        Me.ValueLabel.TabIndex = 53
        Me.ValueLabel.Text = StringTable.GetString(-2071423045)
        Me.ValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.ValueLabel, StringTable.GetString(-2071423145))
        '
        'PrimaryCheck
        '
        Me.PrimaryCheck.AutoSize = True
        Me.PrimaryCheck.Location = New System.Drawing.Point(262, 49)
        Me.PrimaryCheck.Name = StringTable.GetString(-2071420867) & Coolbar.DockPosition.Top.ToString()
        Me.PrimaryCheck.Size = New System.Drawing.Size(15, 14)
        Me.PrimaryCheck.TabIndex = 71
        Me.PrimaryCheck.UseVisualStyleBackColor = True
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(201, 19)
        Me.DescriptionLabel.Name = StringTable.GetString(-2071423191)
        Me.DescriptionLabel.Size = New System.Drawing.Size(40, 26)
        Me.DescriptionLabel.TabIndex = 52
        Me.DescriptionLabel.Text = StringTable.GetString(-2071417592)
        Me.DescriptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.DescriptionLabel, StringTable.GetString(-2071414789))
        '
        'FooterLabel2
        '
        Me.FooterLabel2.Location = New System.Drawing.Point(154, 19)
        Me.FooterLabel2.Name = StringTable.GetString(-2071423173)
        Me.FooterLabel2.Size = New System.Drawing.Size(42, 26)
        Me.FooterLabel2.TabIndex = 51
        Me.FooterLabel2.Text = StringTable.GetString(-2071426867)
        Me.FooterLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.FooterLabel2, StringTable.GetString(-2071415280))
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Location = New System.Drawing.Point(60, 19)
        Me.ErrorLabel.Name = StringTable.GetString(-2071426849)
        Me.ErrorLabel.Size = New System.Drawing.Size(40, 26)
        Me.ErrorLabel.TabIndex = 50
        Me.ErrorLabel.Text = StringTable.GetString(-2071426847)
        Me.ErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.GetHintToolTip.SetToolTip(Me.ErrorLabel, StringTable.GetString(-2071426826))
        '
        'EnableLogCheck
        '
        Me.EnableLogCheck.AutoSize = True
        Me.EnableLogCheck.Location = New System.Drawing.Point(27, 49)
        Me.EnableLogCheck.Name = StringTable.GetString(-2071420496) & Coolbar.DockPosition.Top.ToString()
        Me.EnableLogCheck.Size = New System.Drawing.Size(15, 14)
        Me.EnableLogCheck.TabIndex = 51
        Me.EnableLogCheck.UseVisualStyleBackColor = True
        '
        'GetLinkLabel
        '
        Me.GetLinkLabel.AutoSize = True
        Me.GetLinkLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetLinkLabel.ForeColor = System.Drawing.Color.Blue
        Me.GetLinkLabel.Location = New System.Drawing.Point(358, 6)
        Me.GetLinkLabel.Name = StringTable.GetString(-2071426902)
        Me.GetLinkLabel.Size = New System.Drawing.Size(38, 13)
        Me.GetLinkLabel.TabIndex = 5
        Me.GetLinkLabel.Text = StringTable.GetString(-2071427005)
        Me.GetHintToolTip.SetToolTip(Me.GetLinkLabel, StringTable.GetString(-2071426986))
        '
        'SetDescriptionLabel
        '
        Me.SetDescriptionLabel.AutoSize = True
        Me.SetDescriptionLabel.Location = New System.Drawing.Point(244, 6)
        Me.SetDescriptionLabel.Name = StringTable.GetString(-2071426617)
        Me.SetDescriptionLabel.Size = New System.Drawing.Size(44, 13)
        Me.SetDescriptionLabel.TabIndex = 2
        Me.SetDescriptionLabel.Text = StringTable.GetString(-2071426614)
        Me.GetHintToolTip.SetToolTip(Me.SetDescriptionLabel, StringTable.GetString(-2071426597))
        '
        'GetTitleLabel
        '
        Me.GetTitleLabel.AutoSize = True
        Me.GetTitleLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetTitleLabel.ForeColor = System.Drawing.Color.Blue
        Me.GetTitleLabel.Location = New System.Drawing.Point(322, 6)
        Me.GetTitleLabel.Name = StringTable.GetString(-2071426678)
        Me.GetTitleLabel.Size = New System.Drawing.Size(30, 13)
        Me.GetTitleLabel.TabIndex = 3
        Me.GetTitleLabel.Text = StringTable.GetString(-2071426652)
        Me.GetHintToolTip.SetToolTip(Me.GetTitleLabel, StringTable.GetString(-2071426648))
        '
        'GetPreviewGroup
        '
        Me.GetPreviewGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetPreviewGroup.Controls.Add(Me.SecondCheckBox)
        Me.GetPreviewGroup.Controls.Add(Me.GetSpeedNumeric)
        Me.GetPreviewGroup.Controls.Add(Me.FirstLabel)
        Me.GetPreviewGroup.Controls.Add(Me.SecondLabel)
        Me.GetPreviewGroup.Controls.Add(Me.FirstCheckBox)
        Me.GetPreviewGroup.Location = New System.Drawing.Point(3, 126)
        Me.GetPreviewGroup.Name = StringTable.GetString(-2071426788)
        Me.GetPreviewGroup.Size = New System.Drawing.Size(404, 191)
        Me.GetPreviewGroup.TabIndex = 8
        Me.GetPreviewGroup.TabStop = False
        Me.GetPreviewGroup.Text = StringTable.GetString(-2071426773)
        Me.GetPreviewGroup.Visible = False
        '
        'SecondCheckBox
        '
        Me.SecondCheckBox.AutoSize = True
        Me.SecondCheckBox.Location = New System.Drawing.Point(107, 19)
        Me.SecondCheckBox.Name = StringTable.GetString(-2071426365)
        Me.SecondCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.SecondCheckBox.TabIndex = 55
        Me.SecondCheckBox.Text = StringTable.GetString(-2071426349)
        Me.GetHintToolTip.SetToolTip(Me.SecondCheckBox, resources.GetString(StringTable.GetString(-2071426321)))
        Me.SecondCheckBox.UseVisualStyleBackColor = True
        '
        'GetSpeedNumeric
        '
        Me.GetSpeedNumeric.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.GetSpeedNumeric.Location = New System.Drawing.Point(146, 40)
        Me.GetSpeedNumeric.Name = StringTable.GetString(-2071426425)
        Me.GetSpeedNumeric.Size = New System.Drawing.Size(49, 20)
        Me.GetSpeedNumeric.TabIndex = 53
        Me.GetSpeedNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GetSpeedNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Location = New System.Drawing.Point(197, 44)
        Me.FirstLabel.Name = StringTable.GetString(-2071426414)
        Me.FirstLabel.Size = New System.Drawing.Size(33, 13)
        Me.FirstLabel.TabIndex = 54
        Me.FirstLabel.Text = StringTable.GetString(-2071426396)
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Location = New System.Drawing.Point(6, 43)
        Me.SecondLabel.Name = StringTable.GetString(-2071426377)
        Me.SecondLabel.Size = New System.Drawing.Size(138, 13)
        Me.SecondLabel.TabIndex = 52
        Me.SecondLabel.Text = StringTable.GetString(-2071426375)
        Me.GetHintToolTip.SetToolTip(Me.SecondLabel, StringTable.GetString(-2071426458))
        '
        'FirstCheckBox
        '
        Me.FirstCheckBox.AutoSize = True
        Me.FirstCheckBox.Location = New System.Drawing.Point(9, 19)
        Me.FirstCheckBox.Name = StringTable.GetString(-2071426102)
        Me.FirstCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.FirstCheckBox.TabIndex = 0
        Me.FirstCheckBox.Text = StringTable.GetString(-2071424850)
        Me.GetHintToolTip.SetToolTip(Me.FirstCheckBox, StringTable.GetString(-2071426086))
        Me.FirstCheckBox.UseVisualStyleBackColor = True
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsGroup.Controls.Add(Me.GetThemeComboBox)
        Me.OptionsGroup.Controls.Add(Me.GetSizeComboBox)
        Me.OptionsGroup.Controls.Add(Me.GetColorComboBox)
        Me.OptionsGroup.Controls.Add(Me.GetFontComboBox)
        Me.OptionsGroup.Controls.Add(Me.GetSixthToggle)
        Me.OptionsGroup.Controls.Add(Me.GetSeventhToggle)
        Me.OptionsGroup.Controls.Add(Me.GetEighthToggle)
        Me.OptionsGroup.Controls.Add(Me.GetNinthToggle)
        Me.OptionsGroup.Controls.Add(Me.GetApplyButton)
        Me.OptionsGroup.Controls.Add(Me.GetResetButton)
        Me.OptionsGroup.Controls.Add(Me.SetBrowseButton)
        Me.OptionsGroup.Controls.Add(Me.SetCancelButton)
        Me.OptionsGroup.Controls.Add(Me.LanguageComboBox)
        Me.OptionsGroup.Controls.Add(Me.FontComboBox)
        Me.OptionsGroup.Controls.Add(Me.SizeComboBox)
        Me.OptionsGroup.Controls.Add(Me.ThemeComboBox)
        Me.OptionsGroup.Controls.Add(Me.CompactModeCheckBox)
        Me.OptionsGroup.Controls.Add(Me.ConfirmExitCheckBox)
        Me.OptionsGroup.Controls.Add(Me.ReadOnlyCheckBox)
        Me.OptionsGroup.Controls.Add(Me.EnableLogCheckBox)
        Me.OptionsGroup.Location = New System.Drawing.Point(3, 6)
        Me.OptionsGroup.Name = StringTable.GetString(-2071426281)
        Me.OptionsGroup.Size = New System.Drawing.Size(404, 114)
        Me.OptionsGroup.TabIndex = 1
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = StringTable.GetString(-2071426266)
        '
        'GetThemeComboBox
        '
        Me.GetThemeComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetThemeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetThemeComboBox.FormattingEnabled = True
        Me.GetThemeComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.GetThemeComboBox.Location = New System.Drawing.Point(82, 86)
        Me.GetThemeComboBox.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "4"
        Me.GetThemeComboBox.Size = New System.Drawing.Size(160, 21)
        Me.GetThemeComboBox.TabIndex = 41
        '
        'GetSizeComboBox
        '
        Me.GetSizeComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetSizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetSizeComboBox.FormattingEnabled = True
        Me.GetSizeComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.GetSizeComboBox.Location = New System.Drawing.Point(82, 63)
        Me.GetSizeComboBox.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "3"
        Me.GetSizeComboBox.Size = New System.Drawing.Size(160, 21)
        Me.GetSizeComboBox.TabIndex = 31
        '
        'GetColorComboBox
        '
        Me.GetColorComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetColorComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetColorComboBox.FormattingEnabled = True
        Me.GetColorComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.GetColorComboBox.Location = New System.Drawing.Point(82, 40)
        Me.GetColorComboBox.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "2"
        Me.GetColorComboBox.Size = New System.Drawing.Size(160, 21)
        Me.GetColorComboBox.TabIndex = 21
        '
        'GetFontComboBox
        '
        Me.GetFontComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetFontComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GetFontComboBox.FormattingEnabled = True
        Me.GetFontComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071417885), StringTable.GetString(-2071426264)})
        Me.GetFontComboBox.Location = New System.Drawing.Point(82, 17)
        Me.GetFontComboBox.Name = StringTable.GetString(-2071417900) & StringTable.GetString(-2071418343) & "1"
        Me.GetFontComboBox.Size = New System.Drawing.Size(160, 21)
        Me.GetFontComboBox.TabIndex = 11
        '
        'GetSixthToggle
        '
        Me.GetSixthToggle.AutoSize = True
        Me.GetSixthToggle.Location = New System.Drawing.Point(367, 90)
        Me.GetSixthToggle.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "4"
        Me.GetSixthToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetSixthToggle.TabIndex = 44
        Me.GetSixthToggle.UseVisualStyleBackColor = True
        '
        'GetSeventhToggle
        '
        Me.GetSeventhToggle.AutoSize = True
        Me.GetSeventhToggle.Location = New System.Drawing.Point(367, 67)
        Me.GetSeventhToggle.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "3"
        Me.GetSeventhToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetSeventhToggle.TabIndex = 34
        Me.GetSeventhToggle.UseVisualStyleBackColor = True
        '
        'GetEighthToggle
        '
        Me.GetEighthToggle.AutoSize = True
        Me.GetEighthToggle.Location = New System.Drawing.Point(367, 44)
        Me.GetEighthToggle.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "2"
        Me.GetEighthToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetEighthToggle.TabIndex = 24
        Me.GetEighthToggle.UseVisualStyleBackColor = True
        '
        'GetNinthToggle
        '
        Me.GetNinthToggle.AutoSize = True
        Me.GetNinthToggle.Location = New System.Drawing.Point(367, 21)
        Me.GetNinthToggle.Name = StringTable.GetString(-2071418037) & StringTable.GetString(-2071418343) & "1"
        Me.GetNinthToggle.Size = New System.Drawing.Size(15, 14)
        Me.GetNinthToggle.TabIndex = 14
        Me.GetNinthToggle.UseVisualStyleBackColor = True
        '
        'GetApplyButton
        '
        Me.GetApplyButton.Location = New System.Drawing.Point(324, 86)
        Me.GetApplyButton.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "4"
        Me.GetApplyButton.Size = New System.Drawing.Size(21, 21)
        Me.GetApplyButton.TabIndex = 43
        Me.GetApplyButton.UseVisualStyleBackColor = True
        '
        'GetResetButton
        '
        Me.GetResetButton.Location = New System.Drawing.Point(324, 63)
        Me.GetResetButton.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "3"
        Me.GetResetButton.Size = New System.Drawing.Size(21, 21)
        Me.GetResetButton.TabIndex = 33
        Me.GetResetButton.UseVisualStyleBackColor = True
        '
        'SetBrowseButton
        '
        Me.SetBrowseButton.Location = New System.Drawing.Point(324, 40)
        Me.SetBrowseButton.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "2"
        Me.SetBrowseButton.Size = New System.Drawing.Size(21, 21)
        Me.SetBrowseButton.TabIndex = 23
        Me.SetBrowseButton.UseVisualStyleBackColor = True
        '
        'SetCancelButton
        '
        Me.SetCancelButton.Location = New System.Drawing.Point(324, 17)
        Me.SetCancelButton.Name = StringTable.GetString(-2071418021) & StringTable.GetString(-2071418343) & "1"
        Me.SetCancelButton.Size = New System.Drawing.Size(21, 21)
        Me.SetCancelButton.TabIndex = 13
        Me.SetCancelButton.UseVisualStyleBackColor = True
        '
        'LanguageComboBox
        '
        Me.LanguageComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageComboBox.FormattingEnabled = True
        Me.LanguageComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.LanguageComboBox.Location = New System.Drawing.Point(244, 86)
        Me.LanguageComboBox.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "4"
        Me.LanguageComboBox.Size = New System.Drawing.Size(70, 21)
        Me.LanguageComboBox.TabIndex = 42
        '
        'FontComboBox
        '
        Me.FontComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontComboBox.FormattingEnabled = True
        Me.FontComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.FontComboBox.Location = New System.Drawing.Point(244, 63)
        Me.FontComboBox.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "3"
        Me.FontComboBox.Size = New System.Drawing.Size(70, 21)
        Me.FontComboBox.TabIndex = 32
        '
        'SizeComboBox
        '
        Me.SizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeComboBox.FormattingEnabled = True
        Me.SizeComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.SizeComboBox.Location = New System.Drawing.Point(244, 40)
        Me.SizeComboBox.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "2"
        Me.SizeComboBox.Size = New System.Drawing.Size(70, 21)
        Me.SizeComboBox.TabIndex = 22
        '
        'ThemeComboBox
        '
        Me.ThemeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThemeComboBox.FormattingEnabled = True
        Me.ThemeComboBox.Items.AddRange(New Object() {StringTable.GetString(-2071414022), StringTable.GetString(-2071414114), StringTable.GetString(-2071414095), StringTable.GetString(-2071414191)})
        Me.ThemeComboBox.Location = New System.Drawing.Point(244, 17)
        Me.ThemeComboBox.Name = StringTable.GetString(-2071417923) & StringTable.GetString(-2071418343) & "1"
        Me.ThemeComboBox.Size = New System.Drawing.Size(70, 21)
        Me.ThemeComboBox.TabIndex = 12
        '
        'CompactModeCheckBox
        '
        Me.CompactModeCheckBox.AutoSize = True
        Me.CompactModeCheckBox.Location = New System.Drawing.Point(9, 88)
        Me.CompactModeCheckBox.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "4"
        Me.CompactModeCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.CompactModeCheckBox.TabIndex = 40
        Me.CompactModeCheckBox.Text = StringTable.GetString(-2071425681)
        Me.CompactModeCheckBox.UseVisualStyleBackColor = True
        '
        'ConfirmExitCheckBox
        '
        Me.ConfirmExitCheckBox.AutoSize = True
        Me.ConfirmExitCheckBox.Location = New System.Drawing.Point(9, 65)
        Me.ConfirmExitCheckBox.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "3"
        Me.ConfirmExitCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.ConfirmExitCheckBox.TabIndex = 30
        Me.ConfirmExitCheckBox.Text = StringTable.GetString(-2071425779)
        Me.ConfirmExitCheckBox.UseVisualStyleBackColor = True
        '
        'ReadOnlyCheckBox
        '
        Me.ReadOnlyCheckBox.AutoSize = True
        Me.ReadOnlyCheckBox.Location = New System.Drawing.Point(9, 42)
        Me.ReadOnlyCheckBox.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "2"
        Me.ReadOnlyCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.ReadOnlyCheckBox.TabIndex = 20
        Me.ReadOnlyCheckBox.Text = StringTable.GetString(-2071425749)
        Me.ReadOnlyCheckBox.UseVisualStyleBackColor = True
        '
        'EnableLogCheckBox
        '
        Me.EnableLogCheckBox.AutoSize = True
        Me.EnableLogCheckBox.Location = New System.Drawing.Point(9, 19)
        Me.EnableLogCheckBox.Name = StringTable.GetString(-2071417929) & StringTable.GetString(-2071418343) & "1"
        Me.EnableLogCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.EnableLogCheckBox.TabIndex = 10
        Me.EnableLogCheckBox.Text = StringTable.GetString(-2071425335)
        Me.EnableLogCheckBox.UseVisualStyleBackColor = True
        '
        'FirstGroupBox
        '
        Me.FirstGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstGroupBox.Controls.Add(Me.ThirdLabel)
        Me.FirstGroupBox.Controls.Add(Me.ThirdCheckBox)
        Me.FirstGroupBox.Controls.Add(Me.FirstNumericUpDown)
        Me.FirstGroupBox.Controls.Add(Me.FourthLabel)
        Me.FirstGroupBox.Controls.Add(Me.FourthCheckBox)
        Me.FirstGroupBox.Location = New System.Drawing.Point(3, 6)
        Me.FirstGroupBox.Name = StringTable.GetString(-2071425319)
        Me.FirstGroupBox.Size = New System.Drawing.Size(334, 114)
        Me.FirstGroupBox.TabIndex = 9
        Me.FirstGroupBox.TabStop = False
        Me.FirstGroupBox.Text = StringTable.GetString(-2071426773)
        Me.FirstGroupBox.Visible = False
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Location = New System.Drawing.Point(197, 44)
        Me.ThirdLabel.Name = StringTable.GetString(-2071425300)
        Me.ThirdLabel.Size = New System.Drawing.Size(33, 13)
        Me.ThirdLabel.TabIndex = 54
        Me.ThirdLabel.Text = StringTable.GetString(-2071426396)
        '
        'ThirdCheckBox
        '
        Me.ThirdCheckBox.AutoSize = True
        Me.ThirdCheckBox.Location = New System.Drawing.Point(107, 19)
        Me.ThirdCheckBox.Name = StringTable.GetString(-2071425282)
        Me.ThirdCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.ThirdCheckBox.TabIndex = 55
        Me.ThirdCheckBox.Text = StringTable.GetString(-2071426349)
        Me.GetHintToolTip.SetToolTip(Me.ThirdCheckBox, resources.GetString(StringTable.GetString(-2071425394)))
        Me.ThirdCheckBox.UseVisualStyleBackColor = True
        '
        'FirstNumericUpDown
        '
        Me.FirstNumericUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.FirstNumericUpDown.Location = New System.Drawing.Point(146, 40)
        Me.FirstNumericUpDown.Name = StringTable.GetString(-2071425370)
        Me.FirstNumericUpDown.Size = New System.Drawing.Size(49, 20)
        Me.FirstNumericUpDown.TabIndex = 53
        Me.FirstNumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FirstNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Location = New System.Drawing.Point(6, 43)
        Me.FourthLabel.Name = StringTable.GetString(-2071425359)
        Me.FourthLabel.Size = New System.Drawing.Size(138, 13)
        Me.FourthLabel.TabIndex = 52
        Me.FourthLabel.Text = StringTable.GetString(-2071426375)
        Me.GetHintToolTip.SetToolTip(Me.FourthLabel, StringTable.GetString(-2071426458))
        '
        'FourthCheckBox
        '
        Me.FourthCheckBox.AutoSize = True
        Me.FourthCheckBox.Location = New System.Drawing.Point(9, 19)
        Me.FourthCheckBox.Name = StringTable.GetString(-2071425469)
        Me.FourthCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.FourthCheckBox.TabIndex = 0
        Me.FourthCheckBox.Text = StringTable.GetString(-2071424850)
        Me.GetHintToolTip.SetToolTip(Me.FourthCheckBox, StringTable.GetString(-2071426086))
        Me.FourthCheckBox.UseVisualStyleBackColor = True
        '
        'MainTabPage
        '
        Me.MainTabPage.Controls.Add(Me.SetInfoLabel2)
        Me.MainTabPage.Controls.Add(Me.GetViewGroup)
        Me.MainTabPage.Controls.Add(Me.OptionsGroup2)
        Me.MainTabPage.Controls.Add(Me.ResultGroupBox)
        Me.MainTabPage.Controls.Add(Me.GetOptionsGroupBox)
        Me.MainTabPage.Controls.Add(Me.SettingsGroupBox)
        Me.MainTabPage.Location = New System.Drawing.Point(4, 22)
        Me.MainTabPage.Name = StringTable.GetString(-2071425453)
        Me.MainTabPage.Size = New System.Drawing.Size(412, 320)
        Me.MainTabPage.TabIndex = 2
        Me.MainTabPage.Text = StringTable.GetString(-2071425436)
        Me.MainTabPage.UseVisualStyleBackColor = True
        '
        'SetInfoLabel2
        '
        Me.SetInfoLabel2.AutoSize = True
        Me.SetInfoLabel2.Location = New System.Drawing.Point(214, 222)
        Me.SetInfoLabel2.Name = StringTable.GetString(-2071425418)
        Me.SetInfoLabel2.Size = New System.Drawing.Size(83, 13)
        Me.SetInfoLabel2.TabIndex = 6
        Me.SetInfoLabel2.Text = StringTable.GetString(-2071425536)
        Me.GetHintToolTip.SetToolTip(Me.SetInfoLabel2, StringTable.GetString(-2071425510))
        Me.SetInfoLabel2.Visible = False
        '
        'GetViewGroup
        '
        Me.GetViewGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetViewGroup.Controls.Add(Me.GetRightRadio)
        Me.GetViewGroup.Controls.Add(Me.GetLeftRadio)
        Me.GetViewGroup.Controls.Add(Me.GetLimitUpDown)
        Me.GetViewGroup.Controls.Add(Me.GetHintLabel2)
        Me.GetViewGroup.Controls.Add(Me.GetDetailLabel)
        Me.GetViewGroup.Controls.Add(Me.GetShowGridCheckBox)
        Me.GetViewGroup.Location = New System.Drawing.Point(3, 223)
        Me.GetViewGroup.Name = StringTable.GetString(-2071425063)
        Me.GetViewGroup.Size = New System.Drawing.Size(404, 61)
        Me.GetViewGroup.TabIndex = 5
        Me.GetViewGroup.TabStop = False
        Me.GetViewGroup.Text = StringTable.GetString(-2071425043)
        '
        'GetRightRadio
        '
        Me.GetRightRadio.AutoSize = True
        Me.GetRightRadio.Location = New System.Drawing.Point(215, 18)
        Me.GetRightRadio.Name = StringTable.GetString(-2071425145)
        Me.GetRightRadio.Size = New System.Drawing.Size(120, 17)
        Me.GetRightRadio.TabIndex = 55
        Me.GetRightRadio.Text = StringTable.GetString(-2071425131)
        Me.GetHintToolTip.SetToolTip(Me.GetRightRadio, StringTable.GetString(-2071425097))
        Me.GetRightRadio.UseVisualStyleBackColor = True
        '
        'GetLeftRadio
        '
        Me.GetLeftRadio.AutoSize = True
        Me.GetLeftRadio.Location = New System.Drawing.Point(215, 37)
        Me.GetLeftRadio.Name = StringTable.GetString(-2071425263)
        Me.GetLeftRadio.Size = New System.Drawing.Size(178, 17)
        Me.GetLeftRadio.TabIndex = 56
        Me.GetLeftRadio.Text = StringTable.GetString(-2071425248)
        Me.GetHintToolTip.SetToolTip(Me.GetLeftRadio, StringTable.GetString(-2071428920))
        Me.GetLeftRadio.UseVisualStyleBackColor = True
        '
        'GetLimitUpDown
        '
        Me.GetLimitUpDown.Increment = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.GetLimitUpDown.Location = New System.Drawing.Point(59, 36)
        Me.GetLimitUpDown.Maximum = New Decimal(New Integer() {10485760, 0, 0, 0})
        Me.GetLimitUpDown.Minimum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.GetLimitUpDown.Name = StringTable.GetString(-2071428939)
        Me.GetLimitUpDown.Size = New System.Drawing.Size(87, 20)
        Me.GetLimitUpDown.TabIndex = 53
        Me.GetLimitUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GetLimitUpDown.ThousandsSeparator = True
        Me.GetLimitUpDown.Value = New Decimal(New Integer() {1048576, 0, 0, 0})
        '
        'GetHintLabel2
        '
        Me.GetHintLabel2.AutoSize = True
        Me.GetHintLabel2.Location = New System.Drawing.Point(146, 40)
        Me.GetHintLabel2.Name = StringTable.GetString(-2071429052)
        Me.GetHintLabel2.Size = New System.Drawing.Size(32, 13)
        Me.GetHintLabel2.TabIndex = 54
        Me.GetHintLabel2.Text = StringTable.GetString(-2071429025)
        '
        'GetDetailLabel
        '
        Me.GetDetailLabel.AutoSize = True
        Me.GetDetailLabel.Location = New System.Drawing.Point(6, 39)
        Me.GetDetailLabel.Name = StringTable.GetString(-2071429021)
        Me.GetDetailLabel.Size = New System.Drawing.Size(53, 13)
        Me.GetDetailLabel.TabIndex = 52
        Me.GetDetailLabel.Text = StringTable.GetString(-2071429002)
        Me.GetHintToolTip.SetToolTip(Me.GetDetailLabel, StringTable.GetString(-2071429114))
        '
        'GetShowGridCheckBox
        '
        Me.GetShowGridCheckBox.AutoSize = True
        Me.GetShowGridCheckBox.Location = New System.Drawing.Point(9, 18)
        Me.GetShowGridCheckBox.Name = StringTable.GetString(-2071428714)
        Me.GetShowGridCheckBox.Size = New System.Drawing.Size(135, 17)
        Me.GetShowGridCheckBox.TabIndex = 31
        Me.GetShowGridCheckBox.Text = StringTable.GetString(-2071428699)
        Me.GetHintToolTip.SetToolTip(Me.GetShowGridCheckBox, StringTable.GetString(-2071428680))
        Me.GetShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'OptionsGroup2
        '
        Me.OptionsGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsGroup2.Controls.Add(Me.ShowIconsCheck)
        Me.OptionsGroup2.Controls.Add(Me.IntervalUpDown)
        Me.OptionsGroup2.Controls.Add(Me.HintLabel2)
        Me.OptionsGroup2.Controls.Add(Me.TitleLabel3)
        Me.OptionsGroup2.Location = New System.Drawing.Point(208, 157)
        Me.OptionsGroup2.Name = StringTable.GetString(-2071428392)
        Me.OptionsGroup2.Size = New System.Drawing.Size(199, 60)
        Me.OptionsGroup2.TabIndex = 4
        Me.OptionsGroup2.TabStop = False
        Me.OptionsGroup2.Text = StringTable.GetString(-2071428376)
        '
        'ShowIconsCheck
        '
        Me.ShowIconsCheck.AutoSize = True
        Me.ShowIconsCheck.Location = New System.Drawing.Point(9, 37)
        Me.ShowIconsCheck.Name = StringTable.GetString(-2071428474)
        Me.ShowIconsCheck.Size = New System.Drawing.Size(174, 17)
        Me.ShowIconsCheck.TabIndex = 41
        Me.ShowIconsCheck.Text = StringTable.GetString(-2071428453)
        Me.GetHintToolTip.SetToolTip(Me.ShowIconsCheck, StringTable.GetString(-2071428422))
        Me.ShowIconsCheck.UseVisualStyleBackColor = True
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
        'HintLabel2
        '
        Me.HintLabel2.AutoSize = True
        Me.HintLabel2.Location = New System.Drawing.Point(164, 19)
        Me.HintLabel2.Name = StringTable.GetString(-2071428111)
        Me.HintLabel2.Size = New System.Drawing.Size(20, 13)
        Me.HintLabel2.TabIndex = 51
        Me.HintLabel2.Text = StringTable.GetString(-2071428221)
        '
        'TitleLabel3
        '
        Me.TitleLabel3.AutoSize = True
        Me.TitleLabel3.Location = New System.Drawing.Point(6, 18)
        Me.TitleLabel3.Name = StringTable.GetString(-2071428214)
        Me.TitleLabel3.Size = New System.Drawing.Size(105, 13)
        Me.TitleLabel3.TabIndex = 0
        Me.TitleLabel3.Text = StringTable.GetString(-2071428195)
        Me.GetHintToolTip.SetToolTip(Me.TitleLabel3, resources.GetString(StringTable.GetString(-2071428176)))
        '
        'ResultGroupBox
        '
        Me.ResultGroupBox.Controls.Add(Me.GetFirstCheckBox)
        Me.ResultGroupBox.Controls.Add(Me.AutoStartCheckBox)
        Me.ResultGroupBox.Location = New System.Drawing.Point(3, 157)
        Me.ResultGroupBox.Name = StringTable.GetString(-2071428277)
        Me.ResultGroupBox.Size = New System.Drawing.Size(199, 60)
        Me.ResultGroupBox.TabIndex = 3
        Me.ResultGroupBox.TabStop = False
        Me.ResultGroupBox.Text = StringTable.GetString(-2071428261)
        '
        'GetFirstCheckBox
        '
        Me.GetFirstCheckBox.AutoSize = True
        Me.GetFirstCheckBox.Location = New System.Drawing.Point(9, 18)
        Me.GetFirstCheckBox.Name = StringTable.GetString(-2071428245)
        Me.GetFirstCheckBox.Size = New System.Drawing.Size(138, 17)
        Me.GetFirstCheckBox.TabIndex = 30
        Me.GetFirstCheckBox.Text = StringTable.GetString(-2071428347)
        Me.GetHintToolTip.SetToolTip(Me.GetFirstCheckBox, StringTable.GetString(-2071428327))
        Me.GetFirstCheckBox.UseVisualStyleBackColor = True
        '
        'AutoStartCheckBox
        '
        Me.AutoStartCheckBox.AutoSize = True
        Me.AutoStartCheckBox.Location = New System.Drawing.Point(9, 37)
        Me.AutoStartCheckBox.Name = StringTable.GetString(-2071427873)
        Me.AutoStartCheckBox.Size = New System.Drawing.Size(149, 17)
        Me.AutoStartCheckBox.TabIndex = 31
        Me.AutoStartCheckBox.Text = StringTable.GetString(-2071427863)
        Me.GetHintToolTip.SetToolTip(Me.AutoStartCheckBox, StringTable.GetString(-2071427959))
        Me.AutoStartCheckBox.UseVisualStyleBackColor = True
        '
        'GetOptionsGroupBox
        '
        Me.GetOptionsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetOptionsGroupBox.Controls.Add(Me.GetSecondCheckBox)
        Me.GetOptionsGroupBox.Controls.Add(Me.InfoLabel2)
        Me.GetOptionsGroupBox.Controls.Add(Me.HintLabel)
        Me.GetOptionsGroupBox.Controls.Add(Me.TitleLabel2)
        Me.GetOptionsGroupBox.Controls.Add(Me.EnableCheckBox)
        Me.GetOptionsGroupBox.Controls.Add(Me.ShowHintsCheckBox)
        Me.GetOptionsGroupBox.Location = New System.Drawing.Point(3, 6)
        Me.GetOptionsGroupBox.Name = StringTable.GetString(-2071427917)
        Me.GetOptionsGroupBox.Size = New System.Drawing.Size(404, 60)
        Me.GetOptionsGroupBox.TabIndex = 1
        Me.GetOptionsGroupBox.TabStop = False
        Me.GetOptionsGroupBox.Text = StringTable.GetString(-2071428029)
        '
        'GetSecondCheckBox
        '
        Me.GetSecondCheckBox.AutoSize = True
        Me.GetSecondCheckBox.Location = New System.Drawing.Point(9, 37)
        Me.GetSecondCheckBox.Name = StringTable.GetString(-2071428011)
        Me.GetSecondCheckBox.Size = New System.Drawing.Size(152, 17)
        Me.GetSecondCheckBox.TabIndex = 11
        Me.GetSecondCheckBox.Text = StringTable.GetString(-2071428000)
        Me.GetHintToolTip.SetToolTip(Me.GetSecondCheckBox, StringTable.GetString(-2071428094))
        Me.GetSecondCheckBox.UseVisualStyleBackColor = True
        '
        'InfoLabel2
        '
        Me.InfoLabel2.AutoSize = True
        Me.InfoLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoLabel2.ForeColor = System.Drawing.Color.Blue
        Me.InfoLabel2.Location = New System.Drawing.Point(282, 38)
        Me.InfoLabel2.Name = StringTable.GetString(-2071427683)
        Me.InfoLabel2.Size = New System.Drawing.Size(113, 13)
        Me.InfoLabel2.TabIndex = 14
        Me.InfoLabel2.Text = StringTable.GetString(-2071427649)
        Me.GetHintToolTip.SetToolTip(Me.InfoLabel2, StringTable.GetString(-2071427758))
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Location = New System.Drawing.Point(274, 38)
        Me.HintLabel.Name = StringTable.GetString(-2071427778)
        Me.HintLabel.Size = New System.Drawing.Size(9, 13)
        Me.HintLabel.TabIndex = 41
        Me.HintLabel.Text = StringTable.GetString(-2071427391)
        '
        'TitleLabel2
        '
        Me.TitleLabel2.AutoSize = True
        Me.TitleLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TitleLabel2.ForeColor = System.Drawing.Color.Blue
        Me.TitleLabel2.Location = New System.Drawing.Point(212, 38)
        Me.TitleLabel2.Name = StringTable.GetString(-2071427383)
        Me.TitleLabel2.Size = New System.Drawing.Size(63, 13)
        Me.TitleLabel2.TabIndex = 13
        Me.TitleLabel2.Text = StringTable.GetString(-2071427356)
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.Location = New System.Drawing.Point(214, 18)
        Me.EnableCheckBox.Name = StringTable.GetString(-2071427340)
        Me.EnableCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.EnableCheckBox.TabIndex = 12
        Me.EnableCheckBox.Text = StringTable.GetString(-2071427453)
        Me.GetHintToolTip.SetToolTip(Me.EnableCheckBox, StringTable.GetString(-2071427425))
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'ShowHintsCheckBox
        '
        Me.ShowHintsCheckBox.AutoSize = True
        Me.ShowHintsCheckBox.Location = New System.Drawing.Point(9, 18)
        Me.ShowHintsCheckBox.Name = StringTable.GetString(-2071427511)
        Me.ShowHintsCheckBox.Size = New System.Drawing.Size(117, 17)
        Me.ShowHintsCheckBox.TabIndex = 10
        Me.ShowHintsCheckBox.Text = StringTable.GetString(-2071427473)
        Me.GetHintToolTip.SetToolTip(Me.ShowHintsCheckBox, StringTable.GetString(-2071427578))
        Me.ShowHintsCheckBox.UseVisualStyleBackColor = True
        '
        'SettingsGroupBox
        '
        Me.SettingsGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SettingsGroupBox.Controls.Add(Me.GetEnableCheckBox)
        Me.SettingsGroupBox.Controls.Add(Me.ShowHiddenCheckBox)
        Me.SettingsGroupBox.Controls.Add(Me.PreviewCheckBox)
        Me.SettingsGroupBox.Controls.Add(Me.LogCheckBox)
        Me.SettingsGroupBox.Controls.Add(Me.AutoSaveCheckBox2)
        Me.SettingsGroupBox.Location = New System.Drawing.Point(3, 72)
        Me.SettingsGroupBox.Name = StringTable.GetString(-2071427527)
        Me.SettingsGroupBox.Size = New System.Drawing.Size(404, 79)
        Me.SettingsGroupBox.TabIndex = 2
        Me.SettingsGroupBox.TabStop = False
        Me.SettingsGroupBox.Text = StringTable.GetString(-2071427127)
        '
        'GetEnableCheckBox
        '
        Me.GetEnableCheckBox.AutoSize = True
        Me.GetEnableCheckBox.Location = New System.Drawing.Point(9, 37)
        Me.GetEnableCheckBox.Name = StringTable.GetString(-2071427099)
        Me.GetEnableCheckBox.Size = New System.Drawing.Size(162, 17)
        Me.GetEnableCheckBox.TabIndex = 21
        Me.GetEnableCheckBox.Text = StringTable.GetString(-2071427078)
        Me.GetHintToolTip.SetToolTip(Me.GetEnableCheckBox, StringTable.GetString(-2071427176))
        Me.GetEnableCheckBox.UseVisualStyleBackColor = True
        '
        'ShowHiddenCheckBox
        '
        Me.ShowHiddenCheckBox.AutoSize = True
        Me.ShowHiddenCheckBox.Location = New System.Drawing.Point(214, 37)
        Me.ShowHiddenCheckBox.Name = StringTable.GetString(-2071398163)
        Me.ShowHiddenCheckBox.Size = New System.Drawing.Size(144, 17)
        Me.ShowHiddenCheckBox.TabIndex = 24
        Me.ShowHiddenCheckBox.Text = StringTable.GetString(-2071398268)
        Me.GetHintToolTip.SetToolTip(Me.ShowHiddenCheckBox, StringTable.GetString(-2071398235))
        Me.ShowHiddenCheckBox.UseVisualStyleBackColor = True
        '
        'PreviewCheckBox
        '
        Me.PreviewCheckBox.AutoSize = True
        Me.PreviewCheckBox.Location = New System.Drawing.Point(9, 18)
        Me.PreviewCheckBox.Name = StringTable.GetString(-2071398280)
        Me.PreviewCheckBox.Size = New System.Drawing.Size(145, 17)
        Me.PreviewCheckBox.TabIndex = 20
        Me.PreviewCheckBox.Text = StringTable.GetString(-2071398370)
        Me.GetHintToolTip.SetToolTip(Me.PreviewCheckBox, resources.GetString(StringTable.GetString(-2071398337)))
        Me.PreviewCheckBox.UseVisualStyleBackColor = True
        '
        'LogCheckBox
        '
        Me.LogCheckBox.AutoSize = True
        Me.LogCheckBox.Location = New System.Drawing.Point(214, 18)
        Me.LogCheckBox.Name = StringTable.GetString(-2071397923)
        Me.LogCheckBox.Size = New System.Drawing.Size(137, 17)
        Me.LogCheckBox.TabIndex = 23
        Me.LogCheckBox.Text = StringTable.GetString(-2071397899)
        Me.GetHintToolTip.SetToolTip(Me.LogCheckBox, StringTable.GetString(-2071397993))
        Me.LogCheckBox.UseVisualStyleBackColor = True
        '
        'AutoSaveCheckBox2
        '
        Me.AutoSaveCheckBox2.AutoSize = True
        Me.AutoSaveCheckBox2.Location = New System.Drawing.Point(9, 56)
        Me.AutoSaveCheckBox2.Name = StringTable.GetString(-2071398037)
        Me.AutoSaveCheckBox2.Size = New System.Drawing.Size(183, 17)
        Me.AutoSaveCheckBox2.TabIndex = 22
        Me.AutoSaveCheckBox2.Text = StringTable.GetString(-2071398131)
        Me.GetHintToolTip.SetToolTip(Me.AutoSaveCheckBox2, resources.GetString(StringTable.GetString(-2071398089)))
        Me.AutoSaveCheckBox2.UseVisualStyleBackColor = True
        '
        'GetMainTabPage
        '
        Me.GetMainTabPage.Controls.Add(Me.FadeDialogCheckBox)
        Me.GetMainTabPage.Controls.Add(Me.GetActionsGroup)
        Me.GetMainTabPage.Controls.Add(Me.GetOptionsGroup)
        Me.GetMainTabPage.Controls.Add(Me.AutoSaveCheckBox)
        Me.GetMainTabPage.Controls.Add(Me.SecondGroupBox)
        Me.GetMainTabPage.Location = New System.Drawing.Point(4, 22)
        Me.GetMainTabPage.Name = StringTable.GetString(-2071397679)
        Me.GetMainTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GetMainTabPage.Size = New System.Drawing.Size(412, 320)
        Me.GetMainTabPage.TabIndex = 4
        Me.GetMainTabPage.Text = StringTable.GetString(-2071397662)
        Me.GetMainTabPage.UseVisualStyleBackColor = True
        '
        'FadeDialogCheckBox
        '
        Me.FadeDialogCheckBox.AutoSize = True
        Me.FadeDialogCheckBox.Location = New System.Drawing.Point(118, 10)
        Me.FadeDialogCheckBox.Name = StringTable.GetString(-2071397643)
        Me.FadeDialogCheckBox.Size = New System.Drawing.Size(91, 17)
        Me.FadeDialogCheckBox.TabIndex = 64
        Me.FadeDialogCheckBox.Text = StringTable.GetString(-2071397759)
        Me.GetHintToolTip.SetToolTip(Me.FadeDialogCheckBox, StringTable.GetString(-2071397731))
        Me.FadeDialogCheckBox.UseVisualStyleBackColor = True
        '
        'GetActionsGroup
        '
        Me.GetActionsGroup.Controls.Add(Me.EighthLabel)
        Me.GetActionsGroup.Controls.Add(Me.LevelSpinner)
        Me.GetActionsGroup.Controls.Add(Me.InfoLabel)
        Me.GetActionsGroup.Controls.Add(Me.NinthLabel)
        Me.GetActionsGroup.Controls.Add(Me.SubtitleLabel)
        Me.GetActionsGroup.Controls.Add(Me.VolumeTrackBar)
        Me.GetActionsGroup.Location = New System.Drawing.Point(3, 115)
        Me.GetActionsGroup.Name = StringTable.GetString(-2071397809)
        Me.GetActionsGroup.Size = New System.Drawing.Size(404, 79)
        Me.GetActionsGroup.TabIndex = 62
        Me.GetActionsGroup.TabStop = False
        Me.GetActionsGroup.Text = StringTable.GetString(-2071397793)
        '
        'EighthLabel
        '
        Me.EighthLabel.AutoSize = True
        Me.EighthLabel.Location = New System.Drawing.Point(6, 16)
        Me.EighthLabel.Name = StringTable.GetString(-2071397792)
        Me.EighthLabel.Size = New System.Drawing.Size(74, 13)
        Me.EighthLabel.TabIndex = 58
        Me.EighthLabel.Text = StringTable.GetString(-2071397774)
        Me.GetHintToolTip.SetToolTip(Me.EighthLabel, StringTable.GetString(-2071397876))
        '
        'NinthLabel
        '
        Me.NinthLabel.AutoSize = True
        Me.NinthLabel.Location = New System.Drawing.Point(131, 16)
        Me.NinthLabel.Name = StringTable.GetString(-2071397832)
        Me.NinthLabel.Size = New System.Drawing.Size(20, 13)
        Me.NinthLabel.TabIndex = 59
        Me.NinthLabel.Text = StringTable.GetString(-2071428221)
        '
        'GetOptionsGroup
        '
        Me.GetOptionsGroup.Controls.Add(Me.GetFooterLabel)
        Me.GetOptionsGroup.Controls.Add(Me.BalanceTrackBar)
        Me.GetOptionsGroup.Controls.Add(Me.GetSubtitleLabel2)
        Me.GetOptionsGroup.Controls.Add(Me.DelaySpinner)
        Me.GetOptionsGroup.Controls.Add(Me.CaptionLabel)
        Me.GetOptionsGroup.Controls.Add(Me.FooterLabel)
        Me.GetOptionsGroup.Location = New System.Drawing.Point(3, 33)
        Me.GetOptionsGroup.Name = StringTable.GetString(-2071397430)
        Me.GetOptionsGroup.Size = New System.Drawing.Size(404, 79)
        Me.GetOptionsGroup.TabIndex = 61
        Me.GetOptionsGroup.TabStop = False
        Me.GetOptionsGroup.Text = StringTable.GetString(-2071397413)
        '
        'GetFooterLabel
        '
        Me.GetFooterLabel.AutoSize = True
        Me.GetFooterLabel.Location = New System.Drawing.Point(6, 16)
        Me.GetFooterLabel.Name = StringTable.GetString(-2071397395)
        Me.GetFooterLabel.Size = New System.Drawing.Size(74, 13)
        Me.GetFooterLabel.TabIndex = 66
        Me.GetFooterLabel.Text = StringTable.GetString(-2071397774)
        Me.GetHintToolTip.SetToolTip(Me.GetFooterLabel, StringTable.GetString(-2071397876))
        '
        'GetSubtitleLabel2
        '
        Me.GetSubtitleLabel2.AutoSize = True
        Me.GetSubtitleLabel2.Location = New System.Drawing.Point(131, 16)
        Me.GetSubtitleLabel2.Name = StringTable.GetString(-2071397377)
        Me.GetSubtitleLabel2.Size = New System.Drawing.Size(20, 13)
        Me.GetSubtitleLabel2.TabIndex = 49
        Me.GetSubtitleLabel2.Text = StringTable.GetString(-2071428221)
        '
        'SecondGroupBox
        '
        Me.SecondGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondGroupBox.Controls.Add(Me.VolumeTrackBar2)
        Me.SecondGroupBox.Location = New System.Drawing.Point(3, 200)
        Me.SecondGroupBox.Name = StringTable.GetString(-2071397503)
        Me.SecondGroupBox.Size = New System.Drawing.Size(404, 46)
        Me.SecondGroupBox.TabIndex = 63
        Me.SecondGroupBox.TabStop = False
        Me.SecondGroupBox.Text = StringTable.GetString(-2071397476)
        Me.GetHintToolTip.SetToolTip(Me.SecondGroupBox, StringTable.GetString(-2071397463))
        '
        'VolumeTrackBar2
        '
        Me.VolumeTrackBar2.AutoSize = False
        Me.VolumeTrackBar2.LargeChange = 1
        Me.VolumeTrackBar2.Location = New System.Drawing.Point(2, 17)
        Me.VolumeTrackBar2.Maximum = 100
        Me.VolumeTrackBar2.Minimum = 25
        Me.VolumeTrackBar2.Name = StringTable.GetString(-2071397530)
        Me.VolumeTrackBar2.Size = New System.Drawing.Size(400, 26)
        Me.VolumeTrackBar2.TabIndex = 65
        Me.VolumeTrackBar2.TickFrequency = 5
        Me.VolumeTrackBar2.Value = 25
        '
        'SettingsTab2
        '
        Me.SettingsTab2.Controls.Add(Me.GetInputTextBox)
        Me.SettingsTab2.Controls.Add(Me.GetVersionLabel)
        Me.SettingsTab2.Controls.Add(Me.GetValueLabel)
        Me.SettingsTab2.Controls.Add(Me.GetCaptionLabel)
        Me.SettingsTab2.Controls.Add(Me.SetStatusLabel)
        Me.SettingsTab2.Controls.Add(Me.GetMainTextBox)
        Me.SettingsTab2.Controls.Add(Me.GetInfoLabel)
        Me.SettingsTab2.Controls.Add(Me.TitleLabel)
        Me.SettingsTab2.Controls.Add(Me.StatusLabel)
        Me.SettingsTab2.Location = New System.Drawing.Point(4, 22)
        Me.SettingsTab2.Name = StringTable.GetString(-2071397517)
        Me.SettingsTab2.Size = New System.Drawing.Size(412, 320)
        Me.SettingsTab2.TabIndex = 3
        Me.SettingsTab2.Text = StringTable.GetString(-2071397628)
        Me.SettingsTab2.UseVisualStyleBackColor = True
        '
        'GetInputTextBox
        '
        Me.GetInputTextBox.BackColor = System.Drawing.Color.White
        Me.GetInputTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GetInputTextBox.Location = New System.Drawing.Point(123, 7)
        Me.GetInputTextBox.Name = StringTable.GetString(-2071397624)
        Me.GetInputTextBox.ReadOnly = True
        Me.GetInputTextBox.Size = New System.Drawing.Size(285, 13)
        Me.GetInputTextBox.TabIndex = 209
        '
        'GetVersionLabel
        '
        Me.GetVersionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GetVersionLabel.AutoSize = True
        Me.GetVersionLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetVersionLabel.Location = New System.Drawing.Point(3, 3)
        Me.GetVersionLabel.Name = StringTable.GetString(-2071397600)
        Me.GetVersionLabel.Size = New System.Drawing.Size(118, 18)
        Me.GetVersionLabel.TabIndex = 208
        Me.GetVersionLabel.Text = StringTable.GetString(-2071397576)
        '
        'GetValueLabel
        '
        Me.GetValueLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GetValueLabel.AutoSize = True
        Me.GetValueLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetValueLabel.Location = New System.Drawing.Point(3, 123)
        Me.GetValueLabel.Name = StringTable.GetString(-2071397167)
        Me.GetValueLabel.Size = New System.Drawing.Size(115, 18)
        Me.GetValueLabel.TabIndex = 207
        Me.GetValueLabel.Text = StringTable.GetString(-2071397143)
        '
        'GetCaptionLabel
        '
        Me.GetCaptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GetCaptionLabel.AutoSize = True
        Me.GetCaptionLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetCaptionLabel.Location = New System.Drawing.Point(3, 103)
        Me.GetCaptionLabel.Name = StringTable.GetString(-2071397246)
        Me.GetCaptionLabel.Size = New System.Drawing.Size(104, 18)
        Me.GetCaptionLabel.TabIndex = 206
        Me.GetCaptionLabel.Text = StringTable.GetString(-2071397220)
        '
        'SetStatusLabel
        '
        Me.SetStatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SetStatusLabel.AutoSize = True
        Me.SetStatusLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetStatusLabel.Location = New System.Drawing.Point(3, 23)
        Me.SetStatusLabel.Name = StringTable.GetString(-2071397193)
        Me.SetStatusLabel.Size = New System.Drawing.Size(96, 18)
        Me.SetStatusLabel.TabIndex = 205
        Me.SetStatusLabel.Text = StringTable.GetString(-2071397310)
        '
        'GetMainTextBox
        '
        Me.GetMainTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetMainTextBox.Location = New System.Drawing.Point(2, 152)
        Me.GetMainTextBox.Multiline = True
        Me.GetMainTextBox.Name = StringTable.GetString(-2071397282)
        Me.GetMainTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.GetMainTextBox.Size = New System.Drawing.Size(406, 165)
        Me.GetMainTextBox.TabIndex = 204
        Me.GetMainTextBox.WordWrap = False
        '
        'GetInfoLabel
        '
        Me.GetInfoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GetInfoLabel.AutoSize = True
        Me.GetInfoLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetInfoLabel.Location = New System.Drawing.Point(3, 63)
        Me.GetInfoLabel.Name = StringTable.GetString(-2071397265)
        Me.GetInfoLabel.Size = New System.Drawing.Size(116, 18)
        Me.GetInfoLabel.TabIndex = 201
        Me.GetInfoLabel.Text = StringTable.GetString(-2071397252)
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(3, 43)
        Me.StatusLabel.Name = StringTable.GetString(-2071397353)
        Me.StatusLabel.Size = New System.Drawing.Size(109, 18)
        Me.StatusLabel.TabIndex = 203
        Me.StatusLabel.Text = StringTable.GetString(-2071397340)
        '
        'StatusTimer
        '
        Me.StatusTimer.Interval = 250
        '
        'GetHintToolTip
        '
        Me.GetHintToolTip.AutoPopDelay = 30000
        Me.GetHintToolTip.InitialDelay = 500
        Me.GetHintToolTip.IsBalloon = True
        Me.GetHintToolTip.ReshowDelay = 100
        Me.GetHintToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.GetHintToolTip.ToolTipTitle = StringTable.GetString(-2071419027)
        '
        'DebugCheckBox
        '
        Me.DebugCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DebugCheckBox.AutoSize = True
        Me.DebugCheckBox.Location = New System.Drawing.Point(12, 390)
        Me.DebugCheckBox.Name = StringTable.GetString(-2071397313)
        Me.DebugCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.DebugCheckBox.TabIndex = 98
        Me.DebugCheckBox.Text = StringTable.GetString(-2071396906)
        Me.GetHintToolTip.SetToolTip(Me.DebugCheckBox, StringTable.GetString(-2071396881))
        Me.DebugCheckBox.UseVisualStyleBackColor = True
        '
        'GetColorPickerDialog
        '
        Me.GetColorPickerDialog.AnyColor = True
        Me.GetColorPickerDialog.FullOpen = True
        '
        'GetMainMenuStrip
        '
        Me.GetMainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetFileMenuItem, Me.GetViewMenuItem})
        Me.GetMainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.GetMainMenuStrip.Name = StringTable.GetString(-2071396958)
        Me.GetMainMenuStrip.Padding = New System.Windows.Forms.Padding(6, 2, 1, 2)
        Me.GetMainMenuStrip.Size = New System.Drawing.Size(444, 24)
        Me.GetMainMenuStrip.TabIndex = 200
        Me.GetMainMenuStrip.Text = StringTable.GetString(-2071396958)
        '
        'GetFileMenuItem
        '
        Me.GetFileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetOpenMenuItem, Me.ExportMenuItem, Me.TopSeparator, Me.GetOpenMenuItem2, Me.GetSaveMenuItem, Me.MenuSeparator, Me.FirstMenuItem})
        Me.GetFileMenuItem.Name = StringTable.GetString(-2071396943)
        Me.GetFileMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.GetFileMenuItem.Text = StringTable.GetString(-2071397053)
        '
        'GetOpenMenuItem
        '
        Me.GetOpenMenuItem.Name = StringTable.GetString(-2071397033)
        Me.GetOpenMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.GetOpenMenuItem.Text = StringTable.GetString(-2071397014)
        Me.GetOpenMenuItem.ToolTipText = StringTable.GetString(-2071397106)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = StringTable.GetString(-2071396649)
        Me.ExportMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ExportMenuItem.Text = StringTable.GetString(-2071396632)
        Me.ExportMenuItem.ToolTipText = StringTable.GetString(-2071396726)
        '
        'TopSeparator
        '
        Me.TopSeparator.Name = StringTable.GetString(-2071415310)
        Me.TopSeparator.Size = New System.Drawing.Size(200, 6)
        '
        'GetOpenMenuItem2
        '
        Me.GetOpenMenuItem2.Name = StringTable.GetString(-2071396781)
        Me.GetOpenMenuItem2.Size = New System.Drawing.Size(203, 22)
        Me.GetOpenMenuItem2.Text = StringTable.GetString(-2071396758)
        Me.GetOpenMenuItem2.ToolTipText = StringTable.GetString(-2071396849)
        '
        'GetSaveMenuItem
        '
        Me.GetSaveMenuItem.Name = StringTable.GetString(-2071396383)
        Me.GetSaveMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.GetSaveMenuItem.Text = StringTable.GetString(-2071396359)
        Me.GetSaveMenuItem.ToolTipText = StringTable.GetString(-2071396449)
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = StringTable.GetString(-2071416281)
        Me.MenuSeparator.Size = New System.Drawing.Size(200, 6)
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Name = StringTable.GetString(-2071418244)
        Me.FirstMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FirstMenuItem.Text = StringTable.GetString(-2071396505)
        '
        'GetViewMenuItem
        '
        Me.GetViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveMenuItem, Me.CloseMenuItem, Me.MiddleSeparator, Me.EditMenuItem, Me.HelpMenuItem, Me.GetEighthMenuItem, Me.GetMenuSeparator, Me.GetSaveMenuItem2, Me.GetExitMenuItem, Me.BottomSeparator, Me.SettingsChangedMenuItem, Me.SetHelpMenuItem, Me.MenuSeparator2, Me.ExitMenuItem})
        Me.GetViewMenuItem.Name = StringTable.GetString(-2071396501)
        Me.GetViewMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.GetViewMenuItem.Text = StringTable.GetString(-2071396483)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = StringTable.GetString(-2071396607)
        Me.SaveMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SaveMenuItem.Text = StringTable.GetString(-2071396582)
        Me.SaveMenuItem.ToolTipText = StringTable.GetString(-2071396555)
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = StringTable.GetString(-2071400237)
        Me.CloseMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CloseMenuItem.Text = StringTable.GetString(-2071400202)
        Me.CloseMenuItem.ToolTipText = StringTable.GetString(-2071400310)
        Me.CloseMenuItem.Visible = False
        '
        'MiddleSeparator
        '
        Me.MiddleSeparator.Name = StringTable.GetString(-2071418229)
        Me.MiddleSeparator.Size = New System.Drawing.Size(192, 6)
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = StringTable.GetString(-2071400362)
        Me.EditMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.EditMenuItem.Text = StringTable.GetString(-2071400351)
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = StringTable.GetString(-2071400442)
        Me.HelpMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.HelpMenuItem.Text = StringTable.GetString(-2071400428)
        Me.HelpMenuItem.ToolTipText = StringTable.GetString(-2071400415)
        '
        'GetEighthMenuItem
        '
        Me.GetEighthMenuItem.Name = StringTable.GetString(-2071399951)
        Me.GetEighthMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetEighthMenuItem.Text = StringTable.GetString(-2071400064)
        Me.GetEighthMenuItem.ToolTipText = StringTable.GetString(-2071400034)
        '
        'GetMenuSeparator
        '
        Me.GetMenuSeparator.Name = StringTable.GetString(-2071418740)
        Me.GetMenuSeparator.Size = New System.Drawing.Size(192, 6)
        '
        'GetSaveMenuItem2
        '
        Me.GetSaveMenuItem2.Name = StringTable.GetString(-2071400024)
        Me.GetSaveMenuItem2.Size = New System.Drawing.Size(195, 22)
        Me.GetSaveMenuItem2.Text = StringTable.GetString(-2071400121)
        Me.GetSaveMenuItem2.ToolTipText = StringTable.GetString(-2071400105)
        '
        'GetExitMenuItem
        '
        Me.GetExitMenuItem.Name = StringTable.GetString(-2071400078)
        Me.GetExitMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetExitMenuItem.Text = StringTable.GetString(-2071400177)
        Me.GetExitMenuItem.ToolTipText = StringTable.GetString(-2071400163)
        '
        'BottomSeparator
        '
        Me.BottomSeparator.Name = StringTable.GetString(-2071415763)
        Me.BottomSeparator.Size = New System.Drawing.Size(192, 6)
        '
        'SettingsChangedMenuItem
        '
        Me.SettingsChangedMenuItem.Name = StringTable.GetString(-2071399741)
        Me.SettingsChangedMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SettingsChangedMenuItem.Text = StringTable.GetString(-2071399718)
        '
        'SetHelpMenuItem
        '
        Me.SetHelpMenuItem.Name = StringTable.GetString(-2071399690)
        Me.SetHelpMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SetHelpMenuItem.Text = StringTable.GetString(-2071399798)
        Me.SetHelpMenuItem.Visible = False
        '
        'MenuSeparator2
        '
        Me.MenuSeparator2.Name = StringTable.GetString(-2071418495)
        Me.MenuSeparator2.Size = New System.Drawing.Size(192, 6)
        Me.MenuSeparator2.Visible = False
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = StringTable.GetString(-2071399776)
        Me.ExitMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ExitMenuItem.Text = StringTable.GetString(-2071399759)
        '
        'RefreshTimer2
        '
        Me.RefreshTimer2.Interval = 250
        '
        'TrayIcon
        '
        Me.TrayIcon.Text = StringTable.GetString(-2071399868)
        '
        'TrayContextMenu
        '
        Me.TrayContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetFourthMenuItem, Me.GetFifthMenuItem, Me.GetTopSeparator, Me.SetSixthMenuItem, Me.GetSeventhMenuItem, Me.GetNinthMenuItem, Me.GetMiddleSeparator, Me.GetActionMenuItem, Me.SetSecondMenuItem, Me.GetBottomSeparator, Me.GetThirdMenuItem, Me.GetFirstMenuItem})
        Me.TrayContextMenu.Name = StringTable.GetString(-2071399851)
        Me.TrayContextMenu.Size = New System.Drawing.Size(196, 220)
        '
        'GetFourthMenuItem
        '
        Me.GetFourthMenuItem.Name = StringTable.GetString(-2071399833)
        Me.GetFourthMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetFourthMenuItem.Text = StringTable.GetString(-2071396582)
        Me.GetFourthMenuItem.ToolTipText = StringTable.GetString(-2071396555)
        '
        'GetFifthMenuItem
        '
        Me.GetFifthMenuItem.Name = StringTable.GetString(-2071399812)
        Me.GetFifthMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetFifthMenuItem.Text = StringTable.GetString(-2071400202)
        Me.GetFifthMenuItem.ToolTipText = StringTable.GetString(-2071400310)
        Me.GetFifthMenuItem.Visible = False
        '
        'GetTopSeparator
        '
        Me.GetTopSeparator.Name = StringTable.GetString(-2071415214)
        Me.GetTopSeparator.Size = New System.Drawing.Size(192, 6)
        '
        'SetSixthMenuItem
        '
        Me.SetSixthMenuItem.Name = StringTable.GetString(-2071399909)
        Me.SetSixthMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SetSixthMenuItem.Text = StringTable.GetString(-2071400351)
        '
        'GetSeventhMenuItem
        '
        Me.GetSeventhMenuItem.Name = StringTable.GetString(-2071399886)
        Me.GetSeventhMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetSeventhMenuItem.Text = StringTable.GetString(-2071400428)
        Me.GetSeventhMenuItem.ToolTipText = StringTable.GetString(-2071400415)
        '
        'GetNinthMenuItem
        '
        Me.GetNinthMenuItem.Name = StringTable.GetString(-2071399476)
        Me.GetNinthMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetNinthMenuItem.Text = StringTable.GetString(-2071400064)
        Me.GetNinthMenuItem.ToolTipText = StringTable.GetString(-2071400034)
        '
        'GetMiddleSeparator
        '
        Me.GetMiddleSeparator.Name = StringTable.GetString(-2071415030)
        Me.GetMiddleSeparator.Size = New System.Drawing.Size(192, 6)
        '
        'GetActionMenuItem
        '
        Me.GetActionMenuItem.Name = StringTable.GetString(-2071399449)
        Me.GetActionMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetActionMenuItem.Text = StringTable.GetString(-2071399426)
        Me.GetActionMenuItem.ToolTipText = StringTable.GetString(-2071399530)
        '
        'SetSecondMenuItem
        '
        Me.SetSecondMenuItem.Font = New System.Drawing.Font(StringTable.GetString(-2071415357), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetSecondMenuItem.Name = StringTable.GetString(-2071399492)
        Me.SetSecondMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SetSecondMenuItem.Text = StringTable.GetString(-2071415326)
        '
        'GetBottomSeparator
        '
        Me.GetBottomSeparator.Name = StringTable.GetString(-2071415971)
        Me.GetBottomSeparator.Size = New System.Drawing.Size(192, 6)
        '
        'GetThirdMenuItem
        '
        Me.GetThirdMenuItem.Name = StringTable.GetString(-2071399594)
        Me.GetThirdMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetThirdMenuItem.Text = StringTable.GetString(-2071399759)
        '
        'GetFirstMenuItem
        '
        Me.GetFirstMenuItem.Name = StringTable.GetString(-2071399581)
        Me.GetFirstMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.GetFirstMenuItem.Text = StringTable.GetString(-2071396505)
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.StatusLabel2.AutoSize = True
        Me.StatusLabel2.Font = New System.Drawing.Font(StringTable.GetString(-2071422488), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel2.Location = New System.Drawing.Point(178, 201)
        Me.StatusLabel2.Name = StringTable.GetString(-2071399567)
        Me.StatusLabel2.Size = New System.Drawing.Size(88, 20)
        Me.StatusLabel2.TabIndex = 201
        Me.StatusLabel2.Text = StringTable.GetString(-2071399680)
        '
        'RefreshTimer3
        '
        Me.RefreshTimer3.Interval = 200
        '
        'GetRefreshTimer
        '
        Me.GetRefreshTimer.Interval = 10
        '
        'GetAnimationTimer
        '
        Me.GetAnimationTimer.Interval = 10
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
        Me.CancelButton = Me.ApplyButton
        Me.ClientSize = New System.Drawing.Size(444, 422)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.GetMainMenuStrip)
        Me.Controls.Add(Me.DebugCheckBox)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.StatusLabel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.GetMainMenuStrip
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(223, 323)
        Me.Name = StringTable.GetString(-2071399649)
        Me.Opacity = 0.0001R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(-2071399647)
        CType(Me.LevelSpinner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolumeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BalanceTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DelaySpinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.SettingsTab.ResumeLayout(False)
        Me.SettingsTab.PerformLayout()
        Me.GetOptionsGroup2.ResumeLayout(False)
        Me.GetOptionsGroup2.PerformLayout()
        CType(Me.SecondNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThirdNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FourthNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FifthNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetRadiusNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetCornerNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetPaddingNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetBorderNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetOpacityNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetSpacingNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetOffsetNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetThresholdNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetWidthNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetHeightNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetDepthNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetMarginNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetPreviewGroup.ResumeLayout(False)
        Me.GetPreviewGroup.PerformLayout()
        CType(Me.GetSpeedNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.FirstGroupBox.ResumeLayout(False)
        Me.FirstGroupBox.PerformLayout()
        CType(Me.FirstNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabPage.ResumeLayout(False)
        Me.MainTabPage.PerformLayout()
        Me.GetViewGroup.ResumeLayout(False)
        Me.GetViewGroup.PerformLayout()
        CType(Me.GetLimitUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup2.ResumeLayout(False)
        Me.OptionsGroup2.PerformLayout()
        CType(Me.IntervalUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResultGroupBox.ResumeLayout(False)
        Me.ResultGroupBox.PerformLayout()
        Me.GetOptionsGroupBox.ResumeLayout(False)
        Me.GetOptionsGroupBox.PerformLayout()
        Me.SettingsGroupBox.ResumeLayout(False)
        Me.SettingsGroupBox.PerformLayout()
        Me.GetMainTabPage.ResumeLayout(False)
        Me.GetMainTabPage.PerformLayout()
        Me.GetActionsGroup.ResumeLayout(False)
        Me.GetActionsGroup.PerformLayout()
        Me.GetOptionsGroup.ResumeLayout(False)
        Me.GetOptionsGroup.PerformLayout()
        Me.SecondGroupBox.ResumeLayout(False)
        CType(Me.VolumeTrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingsTab2.ResumeLayout(False)
        Me.SettingsTab2.PerformLayout()
        Me.GetMainMenuStrip.ResumeLayout(False)
        Me.GetMainMenuStrip.PerformLayout()
        Me.TrayContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
