<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Coolbar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Me._flowPanel = New System.Windows.Forms.FlowLayoutPanel
        Me._contextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me._addItemMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator7 = New System.Windows.Forms.ToolStripSeparator
        Me._editItemMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._removeItemMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._clearItemsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator6 = New System.Windows.Forms.ToolStripSeparator
        Me._browseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._browsePathMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._itemSeparator = New System.Windows.Forms.ToolStripSeparator
        Me._arrangeItemsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._refreshMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator3 = New System.Windows.Forms.ToolStripSeparator
        Me._settingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator1 = New System.Windows.Forms.ToolStripSeparator
        Me._coolbarSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._largeIconsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._showTextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._scrollableMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator4 = New System.Windows.Forms.ToolStripSeparator
        Me._stretchMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._centerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._reverseAlignMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator5 = New System.Windows.Forms.ToolStripSeparator
        Me._showBorderMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator8 = New System.Windows.Forms.ToolStripSeparator
        Me._alwaysVisibleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._topmostMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator9 = New System.Windows.Forms.ToolStripSeparator
        Me._changeColorsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._dockPositionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._dockLeftMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._dockTopMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._dockRightMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._dockBottomMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._disableMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._separator2 = New System.Windows.Forms.ToolStripSeparator
        Me._debugInfoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._debugButtonSizeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._exitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._fadeInTimer = New System.Windows.Forms.Timer(Me._components)
        Me._fadeOutTimer = New System.Windows.Forms.Timer(Me._components)
        Me._infoToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me._showDelayTimer = New System.Windows.Forms.Timer(Me._components)
        Me._hideDelayTimer = New System.Windows.Forms.Timer(Me._components)
        Me._contextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        '_flowPanel
        '
        Me._flowPanel.AllowDrop = True
        Me._flowPanel.AutoScroll = True
        Me._flowPanel.AutoSize = True
        Me._flowPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me._flowPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._flowPanel.ContextMenuStrip = Me._contextMenu
        Me._flowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._flowPanel.Location = New System.Drawing.Point(0, 0)
        Me._flowPanel.Margin = New System.Windows.Forms.Padding(0)
        Me._flowPanel.MinimumSize = New System.Drawing.Size(8, 8)
        Me._flowPanel.Name = "pnlFlow"
        Me._flowPanel.Size = New System.Drawing.Size(78, 262)
        Me._flowPanel.TabIndex = 0
        Me._flowPanel.WrapContents = False
        '
        '_contextMenu
        '
        Me._contextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._addItemMenuItem, Me._separator7, Me._editItemMenuItem, Me._removeItemMenuItem, Me._clearItemsMenuItem, Me._separator6, Me._browseMenuItem, Me._browsePathMenuItem, Me._itemSeparator, Me._arrangeItemsMenuItem, Me._refreshMenuItem, Me._separator3, Me._settingsMenuItem, Me._separator1, Me._coolbarSettingsMenuItem, Me._dockPositionMenuItem, Me._disableMenuItem, Me._separator2, Me._debugInfoMenuItem, Me._debugButtonSizeMenuItem, Me._exitMenuItem})
        Me._contextMenu.Name = "mnuCoolbar"
        Me._contextMenu.Size = New System.Drawing.Size(172, 370)
        '
        '_addItemMenuItem
        '
        Me._addItemMenuItem.Name = "mnuAddItem"
        Me._addItemMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._addItemMenuItem.Text = "Add Item"
        '
        '_separator7
        '
        Me._separator7.Name = "ToolStripSeparator7"
        Me._separator7.Size = New System.Drawing.Size(168, 6)
        '
        '_editItemMenuItem
        '
        Me._editItemMenuItem.Name = "mnuEditItem"
        Me._editItemMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._editItemMenuItem.Text = "Edit Item"
        '
        '_removeItemMenuItem
        '
        Me._removeItemMenuItem.Name = "mnuRemoveItem"
        Me._removeItemMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._removeItemMenuItem.Text = "Remove Item"
        '
        '_clearItemsMenuItem
        '
        Me._clearItemsMenuItem.Name = "mnuClearItems"
        Me._clearItemsMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._clearItemsMenuItem.Text = StringTable.GetString(-2071415908)
        Me._clearItemsMenuItem.ToolTipText = StringTable.GetString(-2071415895)
        '
        '_separator6
        '
        Me._separator6.Name = "ToolStripSeparator6"
        Me._separator6.Size = New System.Drawing.Size(168, 6)
        '
        '_browseMenuItem
        '
        Me._browseMenuItem.Name = "mnuBrowse"
        Me._browseMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._browseMenuItem.Text = "Browse For Buttons"
        Me._browseMenuItem.ToolTipText = "Adds shortcut buttons from the given file/directory"
        '
        '_browsePathMenuItem
        '
        Me._browsePathMenuItem.Name = "mnuBrowsePath"
        Me._browsePathMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._browsePathMenuItem.Text = "Browsing Path"
        Me._browsePathMenuItem.Visible = False
        '
        '_itemSeparator
        '
        Me._itemSeparator.Name = "mnuItemSeparator"
        Me._itemSeparator.Size = New System.Drawing.Size(168, 6)
        '
        '_arrangeItemsMenuItem
        '
        Me._arrangeItemsMenuItem.Name = "mnuArrangeItems"
        Me._arrangeItemsMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._arrangeItemsMenuItem.Text = "Position"
        Me._arrangeItemsMenuItem.ToolTipText = StringTable.GetString(-2071415636)
        '
        '_refreshMenuItem
        '
        Me._refreshMenuItem.Name = "mnuRefresh"
        Me._refreshMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._refreshMenuItem.Text = "Refresh"
        Me._refreshMenuItem.ToolTipText = "Debug Coolbar"
        '
        '_separator3
        '
        Me._separator3.Name = "ToolStripSeparator3"
        Me._separator3.Size = New System.Drawing.Size(168, 6)
        '
        '_settingsMenuItem
        '
        Me._settingsMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._settingsMenuItem.Name = "mnuSettings"
        Me._settingsMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._settingsMenuItem.Text = "Toolbar Settings"
        '
        '_separator1
        '
        Me._separator1.Name = "ToolStripSeparator1"
        Me._separator1.Size = New System.Drawing.Size(168, 6)
        '
        '_coolbarSettingsMenuItem
        '
        Me._coolbarSettingsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._largeIconsMenuItem, Me._showTextMenuItem, Me._scrollableMenuItem, Me._separator4, Me._stretchMenuItem, Me._centerMenuItem, Me._reverseAlignMenuItem, Me._separator5, Me._showBorderMenuItem, Me._separator8, Me._alwaysVisibleMenuItem, Me._topmostMenuItem, Me._separator9, Me._changeColorsMenuItem})
        Me._coolbarSettingsMenuItem.Name = "mnuCoolbarSettings"
        Me._coolbarSettingsMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._coolbarSettingsMenuItem.Text = "Coolbar Settings"
        '
        '_largeIconsMenuItem
        '
        Me._largeIconsMenuItem.Name = "mnuLargeIcons"
        Me._largeIconsMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._largeIconsMenuItem.Text = "Large Icons"
        Me._largeIconsMenuItem.ToolTipText = StringTable.GetString(-2071415463)
        '
        '_showTextMenuItem
        '
        Me._showTextMenuItem.Name = "mnuShowText"
        Me._showTextMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._showTextMenuItem.Text = "Show Text"
        Me._showTextMenuItem.ToolTipText = StringTable.GetString(-2071415498)
        '
        '_scrollableMenuItem
        '
        Me._scrollableMenuItem.Name = "mnuScrollable"
        Me._scrollableMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._scrollableMenuItem.Text = "Scrollable"
        Me._scrollableMenuItem.ToolTipText = StringTable.GetString(-2071415161)
        '
        '_separator4
        '
        Me._separator4.Name = "ToolStripSeparator4"
        Me._separator4.Size = New System.Drawing.Size(153, 6)
        '
        '_stretchMenuItem
        '
        Me._stretchMenuItem.Name = "mnuStretch"
        Me._stretchMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._stretchMenuItem.Text = "Stretch"
        Me._stretchMenuItem.ToolTipText = StringTable.GetString(-2071415280)
        '
        '_centerMenuItem
        '
        Me._centerMenuItem.Name = "mnuCenter"
        Me._centerMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._centerMenuItem.Text = "Align Center"
        Me._centerMenuItem.ToolTipText = StringTable.GetString(-2071414789)
        '
        '_reverseAlignMenuItem
        '
        Me._reverseAlignMenuItem.Name = "mnuReverseAlign"
        Me._reverseAlignMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._reverseAlignMenuItem.Text = "Reverse Display"
        Me._reverseAlignMenuItem.ToolTipText = StringTable.GetString(-2071414953)
        '
        '_separator5
        '
        Me._separator5.Name = "ToolStripSeparator5"
        Me._separator5.Size = New System.Drawing.Size(153, 6)
        '
        '_showBorderMenuItem
        '
        Me._showBorderMenuItem.Name = "mnuShowBorder"
        Me._showBorderMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._showBorderMenuItem.Text = "Show Border"
        Me._showBorderMenuItem.ToolTipText = StringTable.GetString(-2071418679)
        '
        '_separator8
        '
        Me._separator8.Name = "ToolStripSeparator8"
        Me._separator8.Size = New System.Drawing.Size(153, 6)
        '
        '_alwaysVisibleMenuItem
        '
        Me._alwaysVisibleMenuItem.Name = "mnuAlwaysVisible"
        Me._alwaysVisibleMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._alwaysVisibleMenuItem.Text = "Always Visible"
        Me._alwaysVisibleMenuItem.ToolTipText = "Display the toolbar when the mouse is away from the edge"
        '
        '_topmostMenuItem
        '
        Me._topmostMenuItem.Name = "mnuTopmost"
        Me._topmostMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._topmostMenuItem.Text = "Always On Top"
        Me._topmostMenuItem.ToolTipText = "Windows 7 Aero has issues with FadeIn/Out setting needs to be set in System Setti" & _
            "ngs"
        '
        '_separator9
        '
        Me._separator9.Name = "ToolStripSeparator9"
        Me._separator9.Size = New System.Drawing.Size(153, 6)
        '
        '_changeColorsMenuItem
        '
        Me._changeColorsMenuItem.Name = "mnuChangeColors"
        Me._changeColorsMenuItem.Size = New System.Drawing.Size(156, 22)
        Me._changeColorsMenuItem.Text = "Change Colors"
        '
        '_dockPositionMenuItem
        '
        Me._dockPositionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._dockLeftMenuItem, Me._dockTopMenuItem, Me._dockRightMenuItem, Me._dockBottomMenuItem})
        Me._dockPositionMenuItem.Name = "DockPositionToolStripMenuItem"
        Me._dockPositionMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._dockPositionMenuItem.Text = "Dock Position"
        '
        '_dockLeftMenuItem
        '
        Me._dockLeftMenuItem.Name = "mnuDockLeft"
        Me._dockLeftMenuItem.Size = New System.Drawing.Size(114, 22)
        Me._dockLeftMenuItem.Text = "Left"
        '
        '_dockTopMenuItem
        '
        Me._dockTopMenuItem.Name = "mnuDockTop"
        Me._dockTopMenuItem.Size = New System.Drawing.Size(114, 22)
        Me._dockTopMenuItem.Text = "Top"
        '
        '_dockRightMenuItem
        '
        Me._dockRightMenuItem.Name = "mnuDockRight"
        Me._dockRightMenuItem.Size = New System.Drawing.Size(114, 22)
        Me._dockRightMenuItem.Text = "Right"
        '
        '_dockBottomMenuItem
        '
        Me._dockBottomMenuItem.Name = "mnuDockBottom"
        Me._dockBottomMenuItem.Size = New System.Drawing.Size(114, 22)
        Me._dockBottomMenuItem.Text = "Bottom"
        '
        '_disableMenuItem
        '
        Me._disableMenuItem.Name = "mnuDisable"
        Me._disableMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._disableMenuItem.Text = "Disable Coolbar"
        Me._disableMenuItem.ToolTipText = "Disable Coolbar"
        '
        '_separator2
        '
        Me._separator2.Name = "ToolStripSeparator2"
        Me._separator2.Size = New System.Drawing.Size(168, 6)
        '
        '_debugInfoMenuItem
        '
        Me._debugInfoMenuItem.Name = "mnuDebugInfo"
        Me._debugInfoMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._debugInfoMenuItem.Text = "Coolbar Info"
        Me._debugInfoMenuItem.Visible = False
        '
        '_debugButtonSizeMenuItem
        '
        Me._debugButtonSizeMenuItem.Name = "mnuDebugButtonSize"
        Me._debugButtonSizeMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._debugButtonSizeMenuItem.Text = "Debug - Button Size"
        Me._debugButtonSizeMenuItem.Visible = False
        '
        '_exitMenuItem
        '
        Me._exitMenuItem.Name = "mnuExit"
        Me._exitMenuItem.Size = New System.Drawing.Size(171, 22)
        Me._exitMenuItem.Text = "Exit"
        '
        '_fadeInTimer
        '
        Me._fadeInTimer.Interval = 10
        '
        '_fadeOutTimer
        '
        Me._fadeOutTimer.Interval = 10
        '
        '_infoToolTip
        '
        Me._infoToolTip.ShowAlways = True
        '
        '_showDelayTimer
        '
        Me._showDelayTimer.Interval = 1
        '
        '_hideDelayTimer
        '
        Me._hideDelayTimer.Interval = 1
        '
        'Coolbar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(78, 262)
        Me.ContextMenuStrip = Me._contextMenu
        Me.ControlBox = False
        Me.Controls.Add(Me._flowPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Coolbar"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me._contextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _flowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _clearItemsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dockPositionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dockTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dockBottomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dockLeftMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _dockRightMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _arrangeItemsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fadeInTimer As System.Windows.Forms.Timer
    Friend WithEvents _fadeOutTimer As System.Windows.Forms.Timer
    Friend WithEvents _settingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _itemSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _removeItemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _editItemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _addItemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _infoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _debugInfoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _refreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _disableMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _debugButtonSizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _coolbarSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _largeIconsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _showTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _showBorderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _stretchMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _centerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reverseAlignMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _scrollableMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _changeColorsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _showDelayTimer As System.Windows.Forms.Timer
    Friend WithEvents _hideDelayTimer As System.Windows.Forms.Timer
    Friend WithEvents _browseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _alwaysVisibleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _browsePathMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _topmostMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _separator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _separator9 As System.Windows.Forms.ToolStripSeparator

    Friend _settings As SettingsStore
    Friend _layout As ShortcutStore
    Friend _areaWidth As Integer
    Friend _areaHeight As Integer
    Friend _areaLeft As Integer
    Friend _areaTop As Integer
    Private _dragIndex As Integer
    Private _isBusy As Boolean
    Private _maxButtonWidth As Integer
    Friend _dockPosition As Coolbar.DockPosition
    Friend _buttonStyle As CoolbarButton.ButtonStyles
    Friend _buttonSize As Size
    Friend _autoHide As Boolean
    Friend _isAlwaysVisible As Boolean
    Friend _pinnedOnTop As Boolean
    Friend PointerDistance As Integer
    Friend NeedsRepaint As Boolean
    Friend _layoutPending As Boolean
    Friend IsUpdating As Boolean
    Friend _isMenuOpen As Boolean
    Friend _isEditing As Boolean
    Friend _isAdding As Boolean
    Friend _alwaysVisible As Boolean
    Friend _isArranging As Boolean
    Friend _isStyling As Boolean
    Friend _shortcutsDirty As Boolean
    Friend _isPreviewing As Boolean
    Private Shared _coolbars As ArrayList = New ArrayList()
    Friend Shared _isClearingAlignBoxes As Boolean = False

End Class
