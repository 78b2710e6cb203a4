<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArrange
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419453))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419436))
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419419))
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419402))
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419513))
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419512))
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419495))
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(StringTable.GetString(-2071419478))
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArrange))
        Me.ButtonList = New System.Windows.Forms.ListView
        Me.NameColumn = New System.Windows.Forms.ColumnHeader
        Me.ShortcutColumn = New System.Windows.Forms.ColumnHeader
        Me.TargetColumn = New System.Windows.Forms.ColumnHeader
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.ResetButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.MoveButtonPanel = New System.Windows.Forms.Panel
        Me.MoveBottomButton = New System.Windows.Forms.Button
        Me.MoveTopButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.MoveDownButton = New System.Windows.Forms.Button
        Me.MoveUpButton = New System.Windows.Forms.Button
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.InfoIcon = New System.Windows.Forms.PictureBox
        Me.InfoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonPanel.SuspendLayout()
        Me.MoveButtonPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.InfoIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonList
        '
        Me.ButtonList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.ShortcutColumn, Me.TargetColumn})
        Me.ButtonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonList.FullRowSelect = True
        Me.ButtonList.GridLines = True
        Me.ButtonList.HideSelection = False
        Me.ButtonList.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.ButtonList.Location = New System.Drawing.Point(27, 50)
        Me.ButtonList.Name = StringTable.GetString(-2071419461)
        Me.ButtonList.ShowItemToolTips = True
        Me.ButtonList.Size = New System.Drawing.Size(457, 263)
        Me.ButtonList.SmallImageList = Me.IconList
        Me.ButtonList.TabIndex = 0
        Me.ButtonList.UseCompatibleStateImageBehavior = False
        Me.ButtonList.View = System.Windows.Forms.View.Details
        '
        'NameColumn
        '
        Me.NameColumn.Text = StringTable.GetString(-2071419574)
        Me.NameColumn.Width = 140
        '
        'ShortcutColumn
        '
        Me.ShortcutColumn.Text = StringTable.GetString(-2071419547)
        Me.ShortcutColumn.Width = 140
        '
        'TargetColumn
        '
        Me.TargetColumn.Text = StringTable.GetString(-2071419530)
        Me.TargetColumn.Width = 140
        '
        'IconList
        '
        Me.IconList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IconList.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.ResetButton)
        Me.ButtonPanel.Controls.Add(Me.OkButton)
        Me.ButtonPanel.Controls.Add(Me.CancelButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 313)
        Me.ButtonPanel.Name = StringTable.GetString(-2071419728)
        Me.ButtonPanel.Size = New System.Drawing.Size(484, 49)
        Me.ButtonPanel.TabIndex = 103
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Location = New System.Drawing.Point(12, 12)
        Me.ResetButton.Name = StringTable.GetString(-2071419527)
        Me.ResetButton.Size = New System.Drawing.Size(75, 26)
        Me.ResetButton.TabIndex = 6
        Me.ResetButton.Text = StringTable.GetString(-2071419638)
        Me.InfoToolTip.SetToolTip(Me.ResetButton, StringTable.GetString(-2071419619))
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(317, 12)
        Me.OkButton.Name = StringTable.GetString(-2071419185)
        Me.OkButton.Size = New System.Drawing.Size(75, 26)
        Me.OkButton.TabIndex = 9
        Me.OkButton.Text = StringTable.GetString(-2071419181)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(398, 12)
        Me.CancelButton.Name = StringTable.GetString(-2071419161)
        Me.CancelButton.Size = New System.Drawing.Size(75, 26)
        Me.CancelButton.TabIndex = 10
        Me.CancelButton.Text = StringTable.GetString(-2071419145)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'MoveButtonPanel
        '
        Me.MoveButtonPanel.Controls.Add(Me.MoveBottomButton)
        Me.MoveButtonPanel.Controls.Add(Me.MoveTopButton)
        Me.MoveButtonPanel.Controls.Add(Me.DeleteButton)
        Me.MoveButtonPanel.Controls.Add(Me.MoveDownButton)
        Me.MoveButtonPanel.Controls.Add(Me.MoveUpButton)
        Me.MoveButtonPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.MoveButtonPanel.Location = New System.Drawing.Point(0, 50)
        Me.MoveButtonPanel.Name = StringTable.GetString(-2071419143)
        Me.MoveButtonPanel.Size = New System.Drawing.Size(27, 263)
        Me.MoveButtonPanel.TabIndex = 105
        '
        'MoveBottomButton
        '
        Me.MoveBottomButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MoveBottomButton.Image = AppResources.arrow_double_down_sm
        Me.MoveBottomButton.Location = New System.Drawing.Point(2, 77)
        Me.MoveBottomButton.Name = StringTable.GetString(-2071419252)
        Me.MoveBottomButton.Size = New System.Drawing.Size(23, 23)
        Me.MoveBottomButton.TabIndex = 4
        Me.InfoToolTip.SetToolTip(Me.MoveBottomButton, StringTable.GetString(-2071419240))
        Me.MoveBottomButton.UseVisualStyleBackColor = True
        '
        'MoveTopButton
        '
        Me.MoveTopButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MoveTopButton.Image = AppResources.arrow_double_up_sm
        Me.MoveTopButton.Location = New System.Drawing.Point(2, 0)
        Me.MoveTopButton.Name = StringTable.GetString(-2071419305)
        Me.MoveTopButton.Size = New System.Drawing.Size(23, 24)
        Me.MoveTopButton.TabIndex = 1
        Me.InfoToolTip.SetToolTip(Me.MoveTopButton, StringTable.GetString(-2071419290))
        Me.MoveTopButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.Image = AppResources.cross_sm
        Me.DeleteButton.Location = New System.Drawing.Point(2, 106)
        Me.DeleteButton.Name = StringTable.GetString(-2071419384)
        Me.DeleteButton.Size = New System.Drawing.Size(23, 23)
        Me.DeleteButton.TabIndex = 5
        Me.InfoToolTip.SetToolTip(Me.DeleteButton, StringTable.GetString(-2071419368))
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'MoveDownButton
        '
        Me.MoveDownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MoveDownButton.Image = AppResources.arrow_down_sm
        Me.MoveDownButton.Location = New System.Drawing.Point(2, 54)
        Me.MoveDownButton.Name = StringTable.GetString(-2071418931)
        Me.MoveDownButton.Size = New System.Drawing.Size(23, 23)
        Me.MoveDownButton.TabIndex = 3
        Me.InfoToolTip.SetToolTip(Me.MoveDownButton, StringTable.GetString(-2071418917))
        Me.MoveDownButton.UseVisualStyleBackColor = True
        '
        'MoveUpButton
        '
        Me.MoveUpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MoveUpButton.Image = AppResources.arrow_up_sm
        Me.MoveUpButton.Location = New System.Drawing.Point(2, 24)
        Me.MoveUpButton.Name = StringTable.GetString(-2071419006)
        Me.MoveUpButton.Size = New System.Drawing.Size(23, 24)
        Me.MoveUpButton.TabIndex = 2
        Me.InfoToolTip.SetToolTip(Me.MoveUpButton, StringTable.GetString(-2071418990))
        Me.MoveUpButton.UseVisualStyleBackColor = True
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.InfoLabel)
        Me.HeaderPanel.Controls.Add(Me.InfoIcon)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = StringTable.GetString(-2071418949)
        Me.HeaderPanel.Size = New System.Drawing.Size(484, 50)
        Me.HeaderPanel.TabIndex = 106
        '
        'InfoLabel
        '
        Me.InfoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLabel.Location = New System.Drawing.Point(28, 5)
        Me.InfoLabel.Name = StringTable.GetString(-2071419058)
        Me.InfoLabel.Size = New System.Drawing.Size(445, 48)
        Me.InfoLabel.TabIndex = 1
        Me.InfoLabel.Text = resources.GetString(StringTable.GetString(-2071419056))
        '
        'InfoIcon
        '
        Me.InfoIcon.Image = AppResources.information_sm
        Me.InfoIcon.Location = New System.Drawing.Point(6, 7)
        Me.InfoIcon.Name = StringTable.GetString(-2071420144)
        Me.InfoIcon.Size = New System.Drawing.Size(16, 16)
        Me.InfoIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoIcon.TabIndex = 0
        Me.InfoIcon.TabStop = False
        '
        'InfoToolTip
        '
        Me.InfoToolTip.IsBalloon = True
        Me.InfoToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.InfoToolTip.ToolTipTitle = StringTable.GetString(-2071419027)
        '
        'frmArrange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 362)
        Me.Controls.Add(Me.ButtonList)
        Me.Controls.Add(Me.MoveButtonPanel)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = StringTable.GetString(-2071419013)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(-2071419126)
        Me.ButtonPanel.ResumeLayout(False)
        Me.MoveButtonPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.InfoIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonList As System.Windows.Forms.ListView
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents MoveButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents MoveDownButton As System.Windows.Forms.Button
    Friend WithEvents MoveUpButton As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents ShortcutColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TargetColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents InfoIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MoveBottomButton As System.Windows.Forms.Button
    Friend WithEvents MoveTopButton As System.Windows.Forms.Button
    Friend WithEvents InfoToolTip As System.Windows.Forms.ToolTip
End Class
