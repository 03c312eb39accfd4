<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParametersPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public _helpToolTip As System.Windows.Forms.ToolTip
    Public WithEvents LogoBox As System.Windows.Forms.PictureBox
    Public WithEvents ModeOneButton As System.Windows.Forms.Button
    Public WithEvents ModeTwoButton As System.Windows.Forms.Button
    Public WithEvents ModeThreeButton As System.Windows.Forms.Button
    Public WithEvents ModeGroup As System.Windows.Forms.GroupBox
    Public WithEvents SecondaryButton As System.Windows.Forms.Button
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Public WithEvents TotalTextBox As System.Windows.Forms.TextBox
    Public WithEvents MinValueTextBox As System.Windows.Forms.TextBox
    Public WithEvents MaxValueTextBox As System.Windows.Forms.TextBox
    Public WithEvents EnableCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents NameTextBox As System.Windows.Forms.TextBox
    Public WithEvents NameLabel As System.Windows.Forms.Label
    Public WithEvents TitleLabel As System.Windows.Forms.Label
    Public WithEvents NameGroup As System.Windows.Forms.GroupBox
    Public WithEvents ValueTextBox As System.Windows.Forms.TextBox
    Public WithEvents ValueUnitLabel As System.Windows.Forms.Label
    Public WithEvents SecondLabel As System.Windows.Forms.Label
    Public WithEvents FirstLabel As System.Windows.Forms.Label
    Public WithEvents CodeLabel As System.Windows.Forms.Label
    Public WithEvents ThresholdLabel As System.Windows.Forms.Label
    Public WithEvents DescriptionLabel As System.Windows.Forms.Label
    Public WithEvents HintLabel As System.Windows.Forms.Label
    Public WithEvents SettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DetailGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents MainGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CloseButton As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParametersPanel))
        Me._helpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ModeOneButton = New System.Windows.Forms.Button()
        Me.ModeGroup = New System.Windows.Forms.GroupBox()
        Me.ModeTwoButton = New System.Windows.Forms.Button()
        Me.ModeThreeButton = New System.Windows.Forms.Button()
        Me.SecondaryButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.SettingsGroup = New System.Windows.Forms.GroupBox()
        Me.MainGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.DetailGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.MinValueTextBox = New System.Windows.Forms.TextBox()
        Me.MaxValueTextBox = New System.Windows.Forms.TextBox()
        Me.ValueTextBox = New System.Windows.Forms.TextBox()
        Me.ValueUnitLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ThresholdLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.NameGroup = New System.Windows.Forms.GroupBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.ModeGroup.SuspendLayout()
        Me.SettingsGroup.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NameGroup.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ModeOneButton
        '
        Me.ModeOneButton.BackColor = System.Drawing.SystemColors.Control
        Me.ModeOneButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeOneButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62448), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeOneButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeOneButton.Location = New System.Drawing.Point(16, 21)
        Me.ModeOneButton.Name = ResourceStrings.LookupString(62127)
        Me.ModeOneButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeOneButton.Size = New System.Drawing.Size(48, 28)
        Me.ModeOneButton.TabIndex = 1
        Me.ModeOneButton.Text = ResourceStrings.LookupString(62117)
        Me.ModeOneButton.UseVisualStyleBackColor = False
        Me.ModeOneButton.Visible = False
        '
        'ModeGroup
        '
        Me.ModeGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ModeGroup.Controls.Add(Me.ModeTwoButton)
        Me.ModeGroup.Controls.Add(Me.ModeThreeButton)
        Me.ModeGroup.Controls.Add(Me.ModeOneButton)
        Me.ModeGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(62448), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeGroup.Location = New System.Drawing.Point(72, 670)
        Me.ModeGroup.Name = ResourceStrings.LookupString(62410)
        Me.ModeGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ModeGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeGroup.Size = New System.Drawing.Size(245, 65)
        Me.ModeGroup.TabIndex = 0
        Me.ModeGroup.TabStop = False
        Me.ModeGroup.Text = ResourceStrings.LookupString(62406)
        Me.ModeGroup.Visible = False
        '
        'ModeTwoButton
        '
        Me.ModeTwoButton.BackColor = System.Drawing.SystemColors.Control
        Me.ModeTwoButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeTwoButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62448), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeTwoButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeTwoButton.Location = New System.Drawing.Point(147, 25)
        Me.ModeTwoButton.Name = ResourceStrings.LookupString(60905)
        Me.ModeTwoButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeTwoButton.Size = New System.Drawing.Size(67, 24)
        Me.ModeTwoButton.TabIndex = 4
        Me.ModeTwoButton.Text = ResourceStrings.LookupString(60901)
        Me.ModeTwoButton.UseVisualStyleBackColor = False
        '
        'ModeThreeButton
        '
        Me.ModeThreeButton.BackColor = System.Drawing.SystemColors.Control
        Me.ModeThreeButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeThreeButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62448), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeThreeButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeThreeButton.Location = New System.Drawing.Point(71, 25)
        Me.ModeThreeButton.Name = ResourceStrings.LookupString(60925)
        Me.ModeThreeButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeThreeButton.Size = New System.Drawing.Size(67, 24)
        Me.ModeThreeButton.TabIndex = 3
        Me.ModeThreeButton.Text = ResourceStrings.LookupString(62302)
        Me.ModeThreeButton.UseVisualStyleBackColor = False
        '
        'SecondaryButton
        '
        Me.SecondaryButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondaryButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondaryButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.SecondaryButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondaryButton.Location = New System.Drawing.Point(31, 695)
        Me.SecondaryButton.Name = ResourceStrings.LookupString(62289)
        Me.SecondaryButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondaryButton.Size = New System.Drawing.Size(25, 25)
        Me.SecondaryButton.TabIndex = 10
        Me.SecondaryButton.Text = ResourceStrings.LookupString(62121)
        Me.SecondaryButton.UseVisualStyleBackColor = True
        Me.SecondaryButton.Visible = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(222, 574)
        Me.ResetButton.Name = ResourceStrings.LookupString(60653)
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(70, 25)
        Me.ResetButton.TabIndex = 0
        Me.ResetButton.Tag = ResourceStrings.LookupString(60649)
        Me.ResetButton.Text = ResourceStrings.LookupString(60901)
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'SettingsGroup
        '
        Me.SettingsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.SettingsGroup.Controls.Add(Me.MainGrid)
        Me.SettingsGroup.Controls.Add(Me.TotalTextBox)
        Me.SettingsGroup.Controls.Add(Me.DetailGrid)
        Me.SettingsGroup.Controls.Add(Me.MinValueTextBox)
        Me.SettingsGroup.Controls.Add(Me.MaxValueTextBox)
        Me.SettingsGroup.Controls.Add(Me.ValueTextBox)
        Me.SettingsGroup.Controls.Add(Me.ValueUnitLabel)
        Me.SettingsGroup.Controls.Add(Me.SecondLabel)
        Me.SettingsGroup.Controls.Add(Me.FirstLabel)
        Me.SettingsGroup.Controls.Add(Me.CodeLabel)
        Me.SettingsGroup.Controls.Add(Me.ThresholdLabel)
        Me.SettingsGroup.Controls.Add(Me.DescriptionLabel)
        Me.SettingsGroup.Controls.Add(Me.HintLabel)
        Me.SettingsGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(62171), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SettingsGroup.Location = New System.Drawing.Point(6, 112)
        Me.SettingsGroup.Name = ResourceStrings.LookupString(60438)
        Me.SettingsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.SettingsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SettingsGroup.Size = New System.Drawing.Size(360, 399)
        Me.SettingsGroup.TabIndex = 5
        Me.SettingsGroup.TabStop = False
        Me.SettingsGroup.Tag = ResourceStrings.LookupString(60524)
        '
        'MainGrid
        '
        Me.MainGrid.AutoResize = True
        Me.MainGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.MainGrid.ColumnInfo = ResourceStrings.LookupString(60512)
        Me.MainGrid.ContextMenuStrip = Me.GridContextMenu
        Me.MainGrid.ExtendLastCol = True
        Me.MainGrid.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.MainGrid.Location = New System.Drawing.Point(11, 154)
        Me.MainGrid.Name = ResourceStrings.LookupString(62385)
        Me.MainGrid.Rows.DefaultSize = 19
        Me.MainGrid.Size = New System.Drawing.Size(341, 110)
        Me.MainGrid.StyleInfo = resources.GetString(ResourceStrings.LookupString(62342))
        Me.MainGrid.TabIndex = 2
        '
        'GridContextMenu
        '
        Me.GridContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem, Me.FirstSeparator, Me.ResetMenuItem, Me.SecondSeparator, Me.ExportMenuItem, Me.ImportMenuItem})
        Me.GridContextMenu.Name = ResourceStrings.LookupString(62456)
        Me.GridContextMenu.Size = New System.Drawing.Size(171, 126)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = ResourceStrings.LookupString(61505)
        Me.CopyMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CopyMenuItem.Text = ResourceStrings.LookupString(61519)
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = ResourceStrings.LookupString(62378)
        Me.PasteMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.PasteMenuItem.Tag = ResourceStrings.LookupString(61338)
        Me.PasteMenuItem.Text = ResourceStrings.LookupString(61340)
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = ResourceStrings.LookupString(61332)
        Me.FirstSeparator.Size = New System.Drawing.Size(167, 6)
        '
        'ResetMenuItem
        '
        Me.ResetMenuItem.Name = ResourceStrings.LookupString(61433)
        Me.ResetMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ResetMenuItem.Tag = ResourceStrings.LookupString(61403)
        Me.ResetMenuItem.Text = ResourceStrings.LookupString(61407)
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = ResourceStrings.LookupString(61225)
        Me.SecondSeparator.Size = New System.Drawing.Size(167, 6)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = ResourceStrings.LookupString(61246)
        Me.ExportMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ExportMenuItem.Tag = ResourceStrings.LookupString(61203)
        Me.ExportMenuItem.Text = ResourceStrings.LookupString(61207)
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Name = ResourceStrings.LookupString(61284)
        Me.ImportMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ImportMenuItem.Tag = ResourceStrings.LookupString(61253)
        Me.ImportMenuItem.Text = ResourceStrings.LookupString(61273)
        '
        'TotalTextBox
        '
        Me.TotalTextBox.AcceptsReturn = True
        Me.TotalTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TotalTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TotalTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.TotalTextBox.ForeColor = System.Drawing.Color.Black
        Me.TotalTextBox.Location = New System.Drawing.Point(237, 337)
        Me.TotalTextBox.MaxLength = 0
        Me.TotalTextBox.Name = ResourceStrings.LookupString(60679)
        Me.TotalTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalTextBox.Size = New System.Drawing.Size(50, 22)
        Me.TotalTextBox.TabIndex = 2
        Me.TotalTextBox.Text = ResourceStrings.LookupString(62422)
        Me.TotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.DetailGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DetailGrid.ColumnInfo = ResourceStrings.LookupString(60777)
        Me.DetailGrid.ContextMenuStrip = Me.GridContextMenu
        Me.DetailGrid.ExtendLastCol = True
        Me.DetailGrid.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.DetailGrid.Location = New System.Drawing.Point(11, 20)
        Me.DetailGrid.Name = ResourceStrings.LookupString(60916)
        Me.DetailGrid.Rows.DefaultSize = 19
        Me.DetailGrid.Size = New System.Drawing.Size(341, 128)
        Me.DetailGrid.StyleInfo = resources.GetString(ResourceStrings.LookupString(60892))
        Me.DetailGrid.TabIndex = 1
        '
        'MinValueTextBox
        '
        Me.MinValueTextBox.AcceptsReturn = True
        Me.MinValueTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MinValueTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinValueTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.MinValueTextBox.ForeColor = System.Drawing.Color.Black
        Me.MinValueTextBox.Location = New System.Drawing.Point(237, 308)
        Me.MinValueTextBox.MaxLength = 0
        Me.MinValueTextBox.Name = ResourceStrings.LookupString(60722)
        Me.MinValueTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinValueTextBox.Size = New System.Drawing.Size(50, 22)
        Me.MinValueTextBox.TabIndex = 1
        Me.MinValueTextBox.Text = ResourceStrings.LookupString(62422)
        Me.MinValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaxValueTextBox
        '
        Me.MaxValueTextBox.AcceptsReturn = True
        Me.MaxValueTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MaxValueTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxValueTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.MaxValueTextBox.ForeColor = System.Drawing.Color.Black
        Me.MaxValueTextBox.Location = New System.Drawing.Point(237, 366)
        Me.MaxValueTextBox.MaxLength = 0
        Me.MaxValueTextBox.Name = ResourceStrings.LookupString(62097)
        Me.MaxValueTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxValueTextBox.Size = New System.Drawing.Size(50, 22)
        Me.MaxValueTextBox.TabIndex = 3
        Me.MaxValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueTextBox
        '
        Me.ValueTextBox.AcceptsReturn = True
        Me.ValueTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ValueTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.ValueTextBox.ForeColor = System.Drawing.Color.Black
        Me.ValueTextBox.Location = New System.Drawing.Point(237, 279)
        Me.ValueTextBox.MaxLength = 0
        Me.ValueTextBox.Name = ResourceStrings.LookupString(62429)
        Me.ValueTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueTextBox.Size = New System.Drawing.Size(50, 22)
        Me.ValueTextBox.TabIndex = 0
        Me.ValueTextBox.Text = ResourceStrings.LookupString(62422)
        Me.ValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueUnitLabel
        '
        Me.ValueUnitLabel.AutoSize = True
        Me.ValueUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ValueUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ValueUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.ValueUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ValueUnitLabel.Location = New System.Drawing.Point(294, 312)
        Me.ValueUnitLabel.Name = ResourceStrings.LookupString(62249)
        Me.ValueUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueUnitLabel.Size = New System.Drawing.Size(22, 13)
        Me.ValueUnitLabel.TabIndex = 24
        Me.ValueUnitLabel.Text = ResourceStrings.LookupString(62042)
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SecondLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.SecondLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondLabel.Location = New System.Drawing.Point(294, 341)
        Me.SecondLabel.Name = ResourceStrings.LookupString(62046)
        Me.SecondLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondLabel.Size = New System.Drawing.Size(22, 13)
        Me.SecondLabel.TabIndex = 23
        Me.SecondLabel.Text = ResourceStrings.LookupString(62042)
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirstLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.FirstLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstLabel.Location = New System.Drawing.Point(12, 341)
        Me.FirstLabel.Name = ResourceStrings.LookupString(62039)
        Me.FirstLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstLabel.Size = New System.Drawing.Size(105, 13)
        Me.FirstLabel.TabIndex = 22
        Me.FirstLabel.Tag = ResourceStrings.LookupString(60857)
        Me.FirstLabel.Text = ResourceStrings.LookupString(60860)
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CodeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CodeLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.CodeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CodeLabel.Location = New System.Drawing.Point(13, 312)
        Me.CodeLabel.Name = ResourceStrings.LookupString(60801)
        Me.CodeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CodeLabel.Size = New System.Drawing.Size(92, 13)
        Me.CodeLabel.TabIndex = 21
        Me.CodeLabel.Tag = ResourceStrings.LookupString(60822)
        Me.CodeLabel.Text = ResourceStrings.LookupString(62195)
        '
        'ThresholdLabel
        '
        Me.ThresholdLabel.AutoSize = True
        Me.ThresholdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ThresholdLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThresholdLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.ThresholdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThresholdLabel.Location = New System.Drawing.Point(294, 369)
        Me.ThresholdLabel.Name = ResourceStrings.LookupString(62147)
        Me.ThresholdLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThresholdLabel.Size = New System.Drawing.Size(17, 13)
        Me.ThresholdLabel.TabIndex = 20
        Me.ThresholdLabel.Text = ResourceStrings.LookupString(62242)
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DescriptionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescriptionLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.DescriptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DescriptionLabel.Location = New System.Drawing.Point(13, 369)
        Me.DescriptionLabel.Name = ResourceStrings.LookupString(61985)
        Me.DescriptionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DescriptionLabel.Size = New System.Drawing.Size(164, 13)
        Me.DescriptionLabel.TabIndex = 19
        Me.DescriptionLabel.Tag = ResourceStrings.LookupString(61955)
        Me.DescriptionLabel.Text = ResourceStrings.LookupString(61959)
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.BackColor = System.Drawing.SystemColors.Control
        Me.HintLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HintLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(13, 282)
        Me.HintLabel.Name = ResourceStrings.LookupString(62050)
        Me.HintLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HintLabel.Size = New System.Drawing.Size(152, 13)
        Me.HintLabel.TabIndex = 8
        Me.HintLabel.Tag = ResourceStrings.LookupString(62075)
        Me.HintLabel.Text = ResourceStrings.LookupString(62079)
        '
        'NameGroup
        '
        Me.NameGroup.BackColor = System.Drawing.SystemColors.Control
        Me.NameGroup.Controls.Add(Me.NameTextBox)
        Me.NameGroup.Controls.Add(Me.NameLabel)
        Me.NameGroup.Controls.Add(Me.TitleLabel)
        Me.NameGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameGroup.Location = New System.Drawing.Point(6, 514)
        Me.NameGroup.Name = ResourceStrings.LookupString(62311)
        Me.NameGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.NameGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameGroup.Size = New System.Drawing.Size(360, 54)
        Me.NameGroup.TabIndex = 14
        Me.NameGroup.TabStop = False
        Me.NameGroup.Tag = ResourceStrings.LookupString(62325)
        Me.NameGroup.Text = ResourceStrings.LookupString(62286)
        '
        'NameTextBox
        '
        Me.NameTextBox.AcceptsReturn = True
        Me.NameTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.NameTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NameTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.ForeColor = System.Drawing.Color.Black
        Me.NameTextBox.Location = New System.Drawing.Point(237, 16)
        Me.NameTextBox.MaxLength = 0
        Me.NameTextBox.Name = ResourceStrings.LookupString(62142)
        Me.NameTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameTextBox.Size = New System.Drawing.Size(50, 22)
        Me.NameTextBox.TabIndex = 0
        Me.NameTextBox.Text = ResourceStrings.LookupString(62422)
        Me.NameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.SystemColors.Control
        Me.NameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NameLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameLabel.Location = New System.Drawing.Point(294, 19)
        Me.NameLabel.Name = ResourceStrings.LookupString(62104)
        Me.NameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameLabel.Size = New System.Drawing.Size(17, 13)
        Me.NameLabel.TabIndex = 18
        Me.NameLabel.Text = ResourceStrings.LookupString(62242)
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(13, 19)
        Me.TitleLabel.Name = ResourceStrings.LookupString(62245)
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(152, 13)
        Me.TitleLabel.TabIndex = 16
        Me.TitleLabel.Tag = ResourceStrings.LookupString(62208)
        Me.TitleLabel.Text = ResourceStrings.LookupString(62212)
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.EnableCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableCheckBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnableCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnableCheckBox.Location = New System.Drawing.Point(6, 630)
        Me.EnableCheckBox.Name = ResourceStrings.LookupString(60639)
        Me.EnableCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EnableCheckBox.Size = New System.Drawing.Size(190, 17)
        Me.EnableCheckBox.TabIndex = 8
        Me.EnableCheckBox.Tag = ResourceStrings.LookupString(60455)
        Me.EnableCheckBox.Text = ResourceStrings.LookupString(60472)
        Me.EnableCheckBox.UseVisualStyleBackColor = False
        Me.EnableCheckBox.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62433), 8.25!)
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(298, 574)
        Me.CloseButton.Name = ResourceStrings.LookupString(60446)
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(60, 25)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Tag = ResourceStrings.LookupString(60666)
        Me.CloseButton.Text = ResourceStrings.LookupString(60670)
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'LogoBox
        '
        Me.LogoBox.BackColor = System.Drawing.SystemColors.Window
        Me.LogoBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.LogoBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62448), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LogoBox.Image = CType(resources.GetObject(ResourceStrings.LookupString(60663)), System.Drawing.Image)
        Me.LogoBox.Location = New System.Drawing.Point(6, 8)
        Me.LogoBox.Name = ResourceStrings.LookupString(60608)
        Me.LogoBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LogoBox.Size = New System.Drawing.Size(360, 97)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LogoBox.TabIndex = 2
        Me.LogoBox.TabStop = False
        '
        'ParametersPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(0, 30)
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 30)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.EnableCheckBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.LogoBox)
        Me.Controls.Add(Me.ModeGroup)
        Me.Controls.Add(Me.NameGroup)
        Me.Controls.Add(Me.SecondaryButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.SettingsGroup)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(62171), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(970, 5)
        Me.Name = ResourceStrings.LookupString(62172)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(370, 787)
        Me.ModeGroup.ResumeLayout(False)
        Me.SettingsGroup.ResumeLayout(False)
        Me.SettingsGroup.PerformLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NameGroup.ResumeLayout(False)
        Me.NameGroup.PerformLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
