<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CacheSettingsPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public _toolTip As System.Windows.Forms.ToolTip
    Public WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents MaxPagesBox As System.Windows.Forms.TextBox
    Public WithEvents BrowseButton As System.Windows.Forms.Button
    Public WithEvents MinSizeBox As System.Windows.Forms.TextBox
    Public WithEvents MaxSizeBox As System.Windows.Forms.TextBox
    Public WithEvents TimeoutBox As System.Windows.Forms.TextBox
    Public WithEvents RetryBox As System.Windows.Forms.TextBox
    Public WithEvents ExpiryBox As System.Windows.Forms.TextBox
    Public WithEvents CapacityBox As System.Windows.Forms.TextBox
    Public WithEvents SmallRadio As System.Windows.Forms.RadioButton
    Public WithEvents LargeRadio As System.Windows.Forms.RadioButton
    Public WithEvents SizeGroup As System.Windows.Forms.GroupBox
    Public WithEvents MemoryRadio As System.Windows.Forms.RadioButton
    Public WithEvents DiskRadio As System.Windows.Forms.RadioButton
    Public WithEvents StorageGroup As System.Windows.Forms.GroupBox
    Public WithEvents MaxPagesLabel As System.Windows.Forms.Label
    Public WithEvents BrowseLabel As System.Windows.Forms.Label
    Public WithEvents MaxSizeLabel As System.Windows.Forms.Label
    Public WithEvents TimeoutLabel As System.Windows.Forms.Label
    Public WithEvents PathLabel As System.Windows.Forms.Label
    Public WithEvents NameLabel As System.Windows.Forms.Label
    Public WithEvents SizeLabel As System.Windows.Forms.Label
    Public WithEvents FolderLabel As System.Windows.Forms.Label
    Public WithEvents UnitLabel As System.Windows.Forms.Label
    Public WithEvents CapacityLabel As System.Windows.Forms.Label
    Public WithEvents RetryLabel As System.Windows.Forms.Label
    Public WithEvents ExpiryLabel As System.Windows.Forms.Label
    Public WithEvents ThresholdLabel As System.Windows.Forms.Label
    Public WithEvents CompressLabel As System.Windows.Forms.Label
    Public WithEvents IntervalLabel As System.Windows.Forms.Label
    Public WithEvents MinSizeLabel As System.Windows.Forms.Label
    Public WithEvents CountLabel As System.Windows.Forms.Label
    Public WithEvents ModeLabel As System.Windows.Forms.Label
    Public WithEvents PrefixLabel As System.Windows.Forms.Label
    Public WithEvents TitleLabel As System.Windows.Forms.Label
    Public WithEvents MainGroup As System.Windows.Forms.GroupBox
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents OptionsTabs As System.Windows.Forms.TabControl
    Friend WithEvents FileTab As System.Windows.Forms.TabPage
    Friend WithEvents MemoryTab As System.Windows.Forms.TabPage
    Public WithEvents PolicyCombo As System.Windows.Forms.ComboBox
    Public WithEvents PolicyLabel As System.Windows.Forms.Label
    Public WithEvents LimitBox As System.Windows.Forms.TextBox
    Public WithEvents LimitUnitLabel As System.Windows.Forms.Label
    Public WithEvents MbLabel As System.Windows.Forms.Label
    Public WithEvents MemLabel As System.Windows.Forms.Label
    Public WithEvents TtlBox As System.Windows.Forms.TextBox
    Public WithEvents ItemsBox As System.Windows.Forms.TextBox
    Public WithEvents ItemsLabel As System.Windows.Forms.Label
    Public WithEvents TtlLabel As System.Windows.Forms.Label
    Public WithEvents HeaderLabel As System.Windows.Forms.Label
    Public WithEvents CloseButton As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.BrowseLabel = New System.Windows.Forms.Label
        Me.FolderLabel = New System.Windows.Forms.Label
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.MainGroup = New System.Windows.Forms.GroupBox
        Me.OptionsTabs = New System.Windows.Forms.TabControl
        Me.FileTab = New System.Windows.Forms.TabPage
        Me.PolicyCombo = New System.Windows.Forms.ComboBox
        Me.PolicyLabel = New System.Windows.Forms.Label
        Me.LimitBox = New System.Windows.Forms.TextBox
        Me.LimitUnitLabel = New System.Windows.Forms.Label
        Me.MbLabel = New System.Windows.Forms.Label
        Me.MemoryTab = New System.Windows.Forms.TabPage
        Me.MemLabel = New System.Windows.Forms.Label
        Me.TtlBox = New System.Windows.Forms.TextBox
        Me.ItemsBox = New System.Windows.Forms.TextBox
        Me.ItemsLabel = New System.Windows.Forms.Label
        Me.TtlLabel = New System.Windows.Forms.Label
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.MaxPagesBox = New System.Windows.Forms.TextBox
        Me.MinSizeBox = New System.Windows.Forms.TextBox
        Me.MaxSizeBox = New System.Windows.Forms.TextBox
        Me.TimeoutBox = New System.Windows.Forms.TextBox
        Me.RetryBox = New System.Windows.Forms.TextBox
        Me.ExpiryBox = New System.Windows.Forms.TextBox
        Me.CapacityBox = New System.Windows.Forms.TextBox
        Me.SizeGroup = New System.Windows.Forms.GroupBox
        Me.SmallRadio = New System.Windows.Forms.RadioButton
        Me.LargeRadio = New System.Windows.Forms.RadioButton
        Me.StorageGroup = New System.Windows.Forms.GroupBox
        Me.MemoryRadio = New System.Windows.Forms.RadioButton
        Me.DiskRadio = New System.Windows.Forms.RadioButton
        Me.MaxPagesLabel = New System.Windows.Forms.Label
        Me.MaxSizeLabel = New System.Windows.Forms.Label
        Me.TimeoutLabel = New System.Windows.Forms.Label
        Me.PathLabel = New System.Windows.Forms.Label
        Me.NameLabel = New System.Windows.Forms.Label
        Me.SizeLabel = New System.Windows.Forms.Label
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.CapacityLabel = New System.Windows.Forms.Label
        Me.RetryLabel = New System.Windows.Forms.Label
        Me.ExpiryLabel = New System.Windows.Forms.Label
        Me.ThresholdLabel = New System.Windows.Forms.Label
        Me.CompressLabel = New System.Windows.Forms.Label
        Me.IntervalLabel = New System.Windows.Forms.Label
        Me.MinSizeLabel = New System.Windows.Forms.Label
        Me.CountLabel = New System.Windows.Forms.Label
        Me.ModeLabel = New System.Windows.Forms.Label
        Me.PrefixLabel = New System.Windows.Forms.Label
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.ResetButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.MainGroup.SuspendLayout()
        Me.OptionsTabs.SuspendLayout()
        Me.FileTab.SuspendLayout()
        Me.MemoryTab.SuspendLayout()
        Me.SizeGroup.SuspendLayout()
        Me.StorageGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BrowseButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(168, 184)
        Me.BrowseButton.Name = ResourceStrings.LookupString(58534)
        Me.BrowseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BrowseButton.Size = New System.Drawing.Size(51, 23)
        Me.BrowseButton.TabIndex = 8
        Me.BrowseButton.Text = ResourceStrings.LookupString(58523)
        Me._toolTip.SetToolTip(Me.BrowseButton, ResourceStrings.LookupString(58525))
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'BrowseLabel
        '
        Me.BrowseLabel.AutoSize = True
        Me.BrowseLabel.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.BrowseLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseLabel.Location = New System.Drawing.Point(12, 76)
        Me.BrowseLabel.Name = ResourceStrings.LookupString(58573)
        Me.BrowseLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BrowseLabel.Size = New System.Drawing.Size(61, 13)
        Me.BrowseLabel.TabIndex = 43
        Me.BrowseLabel.Tag = ResourceStrings.LookupString(58578)
        Me.BrowseLabel.Text = ResourceStrings.LookupString(58581)
        Me._toolTip.SetToolTip(Me.BrowseLabel, ResourceStrings.LookupString(60281))
        '
        'FolderLabel
        '
        Me.FolderLabel.AutoSize = True
        Me.FolderLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FolderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FolderLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FolderLabel.Location = New System.Drawing.Point(12, 48)
        Me.FolderLabel.Name = ResourceStrings.LookupString(60165)
        Me.FolderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FolderLabel.Size = New System.Drawing.Size(61, 13)
        Me.FolderLabel.TabIndex = 36
        Me.FolderLabel.Tag = ResourceStrings.LookupString(60266)
        Me.FolderLabel.Text = ResourceStrings.LookupString(60269)
        Me._toolTip.SetToolTip(Me.FolderLabel, ResourceStrings.LookupString(60281))
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(216, 478)
        Me.ApplyButton.Name = ResourceStrings.LookupString(60069)
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(70, 25)
        Me.ApplyButton.TabIndex = 17
        Me.ApplyButton.Tag = ResourceStrings.LookupString(60081)
        Me.ApplyButton.Text = ResourceStrings.LookupString(60085)
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'MainGroup
        '
        Me.MainGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGroup.BackColor = System.Drawing.SystemColors.Control
        Me.MainGroup.Controls.Add(Me.OptionsTabs)
        Me.MainGroup.Controls.Add(Me.MaxPagesBox)
        Me.MainGroup.Controls.Add(Me.BrowseButton)
        Me.MainGroup.Controls.Add(Me.MinSizeBox)
        Me.MainGroup.Controls.Add(Me.MaxSizeBox)
        Me.MainGroup.Controls.Add(Me.TimeoutBox)
        Me.MainGroup.Controls.Add(Me.RetryBox)
        Me.MainGroup.Controls.Add(Me.ExpiryBox)
        Me.MainGroup.Controls.Add(Me.CapacityBox)
        Me.MainGroup.Controls.Add(Me.SizeGroup)
        Me.MainGroup.Controls.Add(Me.StorageGroup)
        Me.MainGroup.Controls.Add(Me.MaxPagesLabel)
        Me.MainGroup.Controls.Add(Me.BrowseLabel)
        Me.MainGroup.Controls.Add(Me.MaxSizeLabel)
        Me.MainGroup.Controls.Add(Me.TimeoutLabel)
        Me.MainGroup.Controls.Add(Me.PathLabel)
        Me.MainGroup.Controls.Add(Me.NameLabel)
        Me.MainGroup.Controls.Add(Me.SizeLabel)
        Me.MainGroup.Controls.Add(Me.FolderLabel)
        Me.MainGroup.Controls.Add(Me.UnitLabel)
        Me.MainGroup.Controls.Add(Me.CapacityLabel)
        Me.MainGroup.Controls.Add(Me.RetryLabel)
        Me.MainGroup.Controls.Add(Me.ExpiryLabel)
        Me.MainGroup.Controls.Add(Me.ThresholdLabel)
        Me.MainGroup.Controls.Add(Me.CompressLabel)
        Me.MainGroup.Controls.Add(Me.IntervalLabel)
        Me.MainGroup.Controls.Add(Me.MinSizeLabel)
        Me.MainGroup.Controls.Add(Me.CountLabel)
        Me.MainGroup.Controls.Add(Me.ModeLabel)
        Me.MainGroup.Controls.Add(Me.PrefixLabel)
        Me.MainGroup.Controls.Add(Me.TitleLabel)
        Me.MainGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(58541), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MainGroup.Location = New System.Drawing.Point(8, 8)
        Me.MainGroup.Name = ResourceStrings.LookupString(58707)
        Me.MainGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.MainGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MainGroup.Size = New System.Drawing.Size(351, 464)
        Me.MainGroup.TabIndex = 19
        Me.MainGroup.TabStop = False
        '
        'OptionsTabs
        '
        Me.OptionsTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsTabs.Controls.Add(Me.FileTab)
        Me.OptionsTabs.Controls.Add(Me.MemoryTab)
        Me.OptionsTabs.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsTabs.Location = New System.Drawing.Point(15, 213)
        Me.OptionsTabs.Name = ResourceStrings.LookupString(58416)
        Me.OptionsTabs.SelectedIndex = 0
        Me.OptionsTabs.Size = New System.Drawing.Size(329, 97)
        Me.OptionsTabs.TabIndex = 45
        '
        'FileTab
        '
        Me.FileTab.Controls.Add(Me.PolicyCombo)
        Me.FileTab.Controls.Add(Me.PolicyLabel)
        Me.FileTab.Controls.Add(Me.LimitBox)
        Me.FileTab.Controls.Add(Me.LimitUnitLabel)
        Me.FileTab.Controls.Add(Me.MbLabel)
        Me.FileTab.Location = New System.Drawing.Point(4, 22)
        Me.FileTab.Name = ResourceStrings.LookupString(58401)
        Me.FileTab.Padding = New System.Windows.Forms.Padding(3)
        Me.FileTab.Size = New System.Drawing.Size(321, 71)
        Me.FileTab.TabIndex = 0
        Me.FileTab.Text = ResourceStrings.LookupString(58424)
        Me.FileTab.UseVisualStyleBackColor = True
        '
        'PolicyCombo
        '
        Me.PolicyCombo.BackColor = System.Drawing.SystemColors.Window
        Me.PolicyCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PolicyCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PolicyCombo.Font = New System.Drawing.Font(ResourceStrings.LookupString(60000), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PolicyCombo.ForeColor = System.Drawing.Color.Black
        Me.PolicyCombo.Location = New System.Drawing.Point(106, 10)
        Me.PolicyCombo.Name = ResourceStrings.LookupString(59163)
        Me.PolicyCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PolicyCombo.Size = New System.Drawing.Size(162, 22)
        Me.PolicyCombo.TabIndex = 9
        '
        'PolicyLabel
        '
        Me.PolicyLabel.AutoSize = True
        Me.PolicyLabel.BackColor = System.Drawing.Color.Transparent
        Me.PolicyLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PolicyLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PolicyLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PolicyLabel.Location = New System.Drawing.Point(6, 17)
        Me.PolicyLabel.Name = ResourceStrings.LookupString(59241)
        Me.PolicyLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PolicyLabel.Size = New System.Drawing.Size(80, 13)
        Me.PolicyLabel.TabIndex = 25
        Me.PolicyLabel.Tag = ResourceStrings.LookupString(59263)
        Me.PolicyLabel.Text = ResourceStrings.LookupString(59250)
        '
        'LimitBox
        '
        Me.LimitBox.AcceptsReturn = True
        Me.LimitBox.BackColor = System.Drawing.SystemColors.Window
        Me.LimitBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LimitBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(60000), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitBox.ForeColor = System.Drawing.Color.Black
        Me.LimitBox.Location = New System.Drawing.Point(218, 38)
        Me.LimitBox.MaxLength = 0
        Me.LimitBox.Name = ResourceStrings.LookupString(59203)
        Me.LimitBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitBox.Size = New System.Drawing.Size(50, 20)
        Me.LimitBox.TabIndex = 10
        Me.LimitBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LimitUnitLabel
        '
        Me.LimitUnitLabel.AutoSize = True
        Me.LimitUnitLabel.BackColor = System.Drawing.Color.Transparent
        Me.LimitUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LimitUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LimitUnitLabel.Location = New System.Drawing.Point(6, 45)
        Me.LimitUnitLabel.Name = ResourceStrings.LookupString(59049)
        Me.LimitUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitUnitLabel.Size = New System.Drawing.Size(143, 13)
        Me.LimitUnitLabel.TabIndex = 26
        Me.LimitUnitLabel.Tag = ResourceStrings.LookupString(59063)
        Me.LimitUnitLabel.Text = ResourceStrings.LookupString(59018)
        '
        'MbLabel
        '
        Me.MbLabel.AutoSize = True
        Me.MbLabel.BackColor = System.Drawing.Color.Transparent
        Me.MbLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MbLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MbLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MbLabel.Location = New System.Drawing.Point(270, 41)
        Me.MbLabel.Name = ResourceStrings.LookupString(59031)
        Me.MbLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MbLabel.Size = New System.Drawing.Size(47, 13)
        Me.MbLabel.TabIndex = 27
        Me.MbLabel.Text = ResourceStrings.LookupString(59112)
        '
        'MemoryTab
        '
        Me.MemoryTab.Controls.Add(Me.MemLabel)
        Me.MemoryTab.Controls.Add(Me.TtlBox)
        Me.MemoryTab.Controls.Add(Me.ItemsBox)
        Me.MemoryTab.Controls.Add(Me.ItemsLabel)
        Me.MemoryTab.Controls.Add(Me.TtlLabel)
        Me.MemoryTab.Controls.Add(Me.HeaderLabel)
        Me.MemoryTab.Location = New System.Drawing.Point(4, 22)
        Me.MemoryTab.Name = ResourceStrings.LookupString(59111)
        Me.MemoryTab.Padding = New System.Windows.Forms.Padding(3)
        Me.MemoryTab.Size = New System.Drawing.Size(321, 71)
        Me.MemoryTab.TabIndex = 1
        Me.MemoryTab.Text = ResourceStrings.LookupString(59927)
        Me.MemoryTab.UseVisualStyleBackColor = True
        '
        'MemLabel
        '
        Me.MemLabel.AutoSize = True
        Me.MemLabel.BackColor = System.Drawing.Color.Transparent
        Me.MemLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MemLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MemLabel.Location = New System.Drawing.Point(274, 39)
        Me.MemLabel.Name = ResourceStrings.LookupString(60008)
        Me.MemLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MemLabel.Size = New System.Drawing.Size(22, 13)
        Me.MemLabel.TabIndex = 31
        Me.MemLabel.Text = ResourceStrings.LookupString(59443)
        '
        'TtlBox
        '
        Me.TtlBox.AcceptsReturn = True
        Me.TtlBox.BackColor = System.Drawing.SystemColors.Window
        Me.TtlBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TtlBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(60000), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TtlBox.ForeColor = System.Drawing.Color.Black
        Me.TtlBox.Location = New System.Drawing.Point(218, 36)
        Me.TtlBox.MaxLength = 0
        Me.TtlBox.Name = ResourceStrings.LookupString(60026)
        Me.TtlBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TtlBox.Size = New System.Drawing.Size(50, 20)
        Me.TtlBox.TabIndex = 30
        Me.TtlBox.Text = ResourceStrings.LookupString(59979)
        Me.TtlBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ItemsBox
        '
        Me.ItemsBox.AcceptsReturn = True
        Me.ItemsBox.BackColor = System.Drawing.SystemColors.Window
        Me.ItemsBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ItemsBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(60000), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsBox.ForeColor = System.Drawing.Color.Black
        Me.ItemsBox.Location = New System.Drawing.Point(218, 7)
        Me.ItemsBox.MaxLength = 0
        Me.ItemsBox.Name = ResourceStrings.LookupString(59326)
        Me.ItemsBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ItemsBox.Size = New System.Drawing.Size(50, 20)
        Me.ItemsBox.TabIndex = 29
        Me.ItemsBox.Text = ResourceStrings.LookupString(59317)
        Me.ItemsBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ItemsLabel
        '
        Me.ItemsLabel.AutoSize = True
        Me.ItemsLabel.BackColor = System.Drawing.Color.Transparent
        Me.ItemsLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ItemsLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ItemsLabel.Location = New System.Drawing.Point(178, 39)
        Me.ItemsLabel.Name = ResourceStrings.LookupString(59274)
        Me.ItemsLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ItemsLabel.Size = New System.Drawing.Size(25, 13)
        Me.ItemsLabel.TabIndex = 28
        Me.ItemsLabel.Tag = ""
        Me.ItemsLabel.Text = ResourceStrings.LookupString(59266)
        '
        'TtlLabel
        '
        Me.TtlLabel.AutoSize = True
        Me.TtlLabel.BackColor = System.Drawing.Color.Transparent
        Me.TtlLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TtlLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TtlLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TtlLabel.Location = New System.Drawing.Point(6, 39)
        Me.TtlLabel.Name = ResourceStrings.LookupString(59270)
        Me.TtlLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TtlLabel.Size = New System.Drawing.Size(73, 13)
        Me.TtlLabel.TabIndex = 27
        Me.TtlLabel.Tag = ResourceStrings.LookupString(58805)
        Me.TtlLabel.Text = ResourceStrings.LookupString(58760)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeaderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderLabel.Location = New System.Drawing.Point(6, 10)
        Me.HeaderLabel.Name = ResourceStrings.LookupString(58756)
        Me.HeaderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderLabel.Size = New System.Drawing.Size(132, 13)
        Me.HeaderLabel.TabIndex = 26
        Me.HeaderLabel.Tag = ResourceStrings.LookupString(58850)
        Me.HeaderLabel.Text = ResourceStrings.LookupString(58853)
        '
        'MaxPagesBox
        '
        Me.MaxPagesBox.AcceptsReturn = True
        Me.MaxPagesBox.BackColor = System.Drawing.SystemColors.Window
        Me.MaxPagesBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxPagesBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxPagesBox.ForeColor = System.Drawing.Color.Black
        Me.MaxPagesBox.Location = New System.Drawing.Point(237, 73)
        Me.MaxPagesBox.MaxLength = 0
        Me.MaxPagesBox.Name = ResourceStrings.LookupString(58828)
        Me.MaxPagesBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxPagesBox.Size = New System.Drawing.Size(50, 22)
        Me.MaxPagesBox.TabIndex = 3
        Me.MaxPagesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MinSizeBox
        '
        Me.MinSizeBox.AcceptsReturn = True
        Me.MinSizeBox.BackColor = System.Drawing.SystemColors.Window
        Me.MinSizeBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinSizeBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinSizeBox.ForeColor = System.Drawing.Color.Black
        Me.MinSizeBox.Location = New System.Drawing.Point(237, 17)
        Me.MinSizeBox.MaxLength = 0
        Me.MinSizeBox.Name = ResourceStrings.LookupString(58833)
        Me.MinSizeBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinSizeBox.Size = New System.Drawing.Size(50, 22)
        Me.MinSizeBox.TabIndex = 1
        Me.MinSizeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaxSizeBox
        '
        Me.MaxSizeBox.AcceptsReturn = True
        Me.MaxSizeBox.BackColor = System.Drawing.SystemColors.Window
        Me.MaxSizeBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxSizeBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxSizeBox.ForeColor = System.Drawing.Color.Black
        Me.MaxSizeBox.Location = New System.Drawing.Point(237, 45)
        Me.MaxSizeBox.MaxLength = 0
        Me.MaxSizeBox.Name = ResourceStrings.LookupString(58660)
        Me.MaxSizeBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxSizeBox.Size = New System.Drawing.Size(50, 22)
        Me.MaxSizeBox.TabIndex = 2
        Me.MaxSizeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TimeoutBox
        '
        Me.TimeoutBox.AcceptsReturn = True
        Me.TimeoutBox.BackColor = System.Drawing.SystemColors.Window
        Me.TimeoutBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TimeoutBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeoutBox.ForeColor = System.Drawing.Color.Black
        Me.TimeoutBox.Location = New System.Drawing.Point(237, 101)
        Me.TimeoutBox.MaxLength = 0
        Me.TimeoutBox.Name = ResourceStrings.LookupString(58634)
        Me.TimeoutBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeoutBox.Size = New System.Drawing.Size(50, 22)
        Me.TimeoutBox.TabIndex = 4
        Me.TimeoutBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RetryBox
        '
        Me.RetryBox.AcceptsReturn = True
        Me.RetryBox.BackColor = System.Drawing.SystemColors.Window
        Me.RetryBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RetryBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RetryBox.ForeColor = System.Drawing.Color.Black
        Me.RetryBox.Location = New System.Drawing.Point(237, 129)
        Me.RetryBox.MaxLength = 0
        Me.RetryBox.Name = ResourceStrings.LookupString(58649)
        Me.RetryBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RetryBox.Size = New System.Drawing.Size(50, 22)
        Me.RetryBox.TabIndex = 5
        Me.RetryBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExpiryBox
        '
        Me.ExpiryBox.AcceptsReturn = True
        Me.ExpiryBox.BackColor = System.Drawing.SystemColors.Window
        Me.ExpiryBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ExpiryBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryBox.ForeColor = System.Drawing.Color.Black
        Me.ExpiryBox.Location = New System.Drawing.Point(237, 157)
        Me.ExpiryBox.MaxLength = 0
        Me.ExpiryBox.Name = ResourceStrings.LookupString(58721)
        Me.ExpiryBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpiryBox.Size = New System.Drawing.Size(50, 22)
        Me.ExpiryBox.TabIndex = 6
        Me.ExpiryBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CapacityBox
        '
        Me.CapacityBox.AcceptsReturn = True
        Me.CapacityBox.BackColor = System.Drawing.SystemColors.Window
        Me.CapacityBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CapacityBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapacityBox.ForeColor = System.Drawing.Color.Black
        Me.CapacityBox.Location = New System.Drawing.Point(237, 185)
        Me.CapacityBox.MaxLength = 0
        Me.CapacityBox.Name = ResourceStrings.LookupString(59468)
        Me.CapacityBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CapacityBox.Size = New System.Drawing.Size(50, 22)
        Me.CapacityBox.TabIndex = 7
        Me.CapacityBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SizeGroup
        '
        Me.SizeGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SizeGroup.BackColor = System.Drawing.SystemColors.Control
        Me.SizeGroup.Controls.Add(Me.SmallRadio)
        Me.SizeGroup.Controls.Add(Me.LargeRadio)
        Me.SizeGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SizeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeGroup.Location = New System.Drawing.Point(8, 320)
        Me.SizeGroup.Name = ResourceStrings.LookupString(60334)
        Me.SizeGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.SizeGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGroup.Size = New System.Drawing.Size(336, 65)
        Me.SizeGroup.TabIndex = 34
        Me.SizeGroup.TabStop = False
        Me.SizeGroup.Tag = ResourceStrings.LookupString(60336)
        Me.SizeGroup.Text = ResourceStrings.LookupString(60299)
        '
        'SmallRadio
        '
        Me.SmallRadio.AutoSize = True
        Me.SmallRadio.BackColor = System.Drawing.SystemColors.Control
        Me.SmallRadio.Checked = True
        Me.SmallRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SmallRadio.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmallRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SmallRadio.Location = New System.Drawing.Point(4, 20)
        Me.SmallRadio.Name = ResourceStrings.LookupString(58393)
        Me.SmallRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SmallRadio.Size = New System.Drawing.Size(124, 17)
        Me.SmallRadio.TabIndex = 12
        Me.SmallRadio.TabStop = True
        Me.SmallRadio.Tag = ResourceStrings.LookupString(58467)
        Me.SmallRadio.Text = ResourceStrings.LookupString(58470)
        Me.SmallRadio.UseVisualStyleBackColor = False
        '
        'LargeRadio
        '
        Me.LargeRadio.AutoSize = True
        Me.LargeRadio.BackColor = System.Drawing.SystemColors.Control
        Me.LargeRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LargeRadio.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LargeRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LargeRadio.Location = New System.Drawing.Point(4, 44)
        Me.LargeRadio.Name = ResourceStrings.LookupString(58443)
        Me.LargeRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LargeRadio.Size = New System.Drawing.Size(148, 17)
        Me.LargeRadio.TabIndex = 13
        Me.LargeRadio.TabStop = True
        Me.LargeRadio.Tag = ResourceStrings.LookupString(58450)
        Me.LargeRadio.Text = ResourceStrings.LookupString(58453)
        Me.LargeRadio.UseVisualStyleBackColor = False
        '
        'StorageGroup
        '
        Me.StorageGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StorageGroup.BackColor = System.Drawing.SystemColors.Control
        Me.StorageGroup.Controls.Add(Me.MemoryRadio)
        Me.StorageGroup.Controls.Add(Me.DiskRadio)
        Me.StorageGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StorageGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StorageGroup.Location = New System.Drawing.Point(8, 392)
        Me.StorageGroup.Name = ResourceStrings.LookupString(59280)
        Me.StorageGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.StorageGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StorageGroup.Size = New System.Drawing.Size(336, 65)
        Me.StorageGroup.TabIndex = 41
        Me.StorageGroup.TabStop = False
        Me.StorageGroup.Tag = ResourceStrings.LookupString(59386)
        Me.StorageGroup.Text = ResourceStrings.LookupString(59389)
        '
        'MemoryRadio
        '
        Me.MemoryRadio.AutoSize = True
        Me.MemoryRadio.BackColor = System.Drawing.SystemColors.Control
        Me.MemoryRadio.Checked = True
        Me.MemoryRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.MemoryRadio.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoryRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MemoryRadio.Location = New System.Drawing.Point(4, 20)
        Me.MemoryRadio.Name = ResourceStrings.LookupString(59335)
        Me.MemoryRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MemoryRadio.Size = New System.Drawing.Size(194, 17)
        Me.MemoryRadio.TabIndex = 14
        Me.MemoryRadio.TabStop = True
        Me.MemoryRadio.Tag = ResourceStrings.LookupString(59180)
        Me.MemoryRadio.Text = ResourceStrings.LookupString(59175)
        Me.MemoryRadio.UseVisualStyleBackColor = False
        '
        'DiskRadio
        '
        Me.DiskRadio.AutoSize = True
        Me.DiskRadio.BackColor = System.Drawing.SystemColors.Control
        Me.DiskRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.DiskRadio.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiskRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DiskRadio.Location = New System.Drawing.Point(4, 44)
        Me.DiskRadio.Name = ResourceStrings.LookupString(60312)
        Me.DiskRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DiskRadio.Size = New System.Drawing.Size(211, 17)
        Me.DiskRadio.TabIndex = 15
        Me.DiskRadio.TabStop = True
        Me.DiskRadio.Tag = ResourceStrings.LookupString(60410)
        Me.DiskRadio.Text = ResourceStrings.LookupString(60413)
        Me.DiskRadio.UseVisualStyleBackColor = False
        '
        'MaxPagesLabel
        '
        Me.MaxPagesLabel.AutoSize = True
        Me.MaxPagesLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MaxPagesLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaxPagesLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxPagesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaxPagesLabel.Location = New System.Drawing.Point(205, 76)
        Me.MaxPagesLabel.Name = ResourceStrings.LookupString(60374)
        Me.MaxPagesLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxPagesLabel.Size = New System.Drawing.Size(23, 13)
        Me.MaxPagesLabel.TabIndex = 44
        Me.MaxPagesLabel.Text = ResourceStrings.LookupString(60206)
        '
        'MaxSizeLabel
        '
        Me.MaxSizeLabel.AutoSize = True
        Me.MaxSizeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MaxSizeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaxSizeLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxSizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaxSizeLabel.Location = New System.Drawing.Point(293, 76)
        Me.MaxSizeLabel.Name = ResourceStrings.LookupString(60194)
        Me.MaxSizeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxSizeLabel.Size = New System.Drawing.Size(22, 13)
        Me.MaxSizeLabel.TabIndex = 42
        Me.MaxSizeLabel.Text = ResourceStrings.LookupString(59443)
        '
        'TimeoutLabel
        '
        Me.TimeoutLabel.AutoSize = True
        Me.TimeoutLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TimeoutLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeoutLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeoutLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TimeoutLabel.Location = New System.Drawing.Point(293, 20)
        Me.TimeoutLabel.Name = ResourceStrings.LookupString(59976)
        Me.TimeoutLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeoutLabel.Size = New System.Drawing.Size(22, 13)
        Me.TimeoutLabel.TabIndex = 40
        Me.TimeoutLabel.Text = ResourceStrings.LookupString(59443)
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PathLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PathLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PathLabel.Location = New System.Drawing.Point(12, 20)
        Me.PathLabel.Name = ResourceStrings.LookupString(59968)
        Me.PathLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PathLabel.Size = New System.Drawing.Size(124, 13)
        Me.PathLabel.TabIndex = 39
        Me.PathLabel.Tag = ResourceStrings.LookupString(58795)
        Me.PathLabel.Text = ResourceStrings.LookupString(58798)
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.SystemColors.Control
        Me.NameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NameLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameLabel.Location = New System.Drawing.Point(202, 20)
        Me.NameLabel.Name = ResourceStrings.LookupString(60045)
        Me.NameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameLabel.Size = New System.Drawing.Size(26, 13)
        Me.NameLabel.TabIndex = 38
        Me.NameLabel.Text = ResourceStrings.LookupString(60038)
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SizeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SizeLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeLabel.Location = New System.Drawing.Point(293, 48)
        Me.SizeLabel.Name = ResourceStrings.LookupString(60058)
        Me.SizeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeLabel.Size = New System.Drawing.Size(22, 13)
        Me.SizeLabel.TabIndex = 37
        Me.SizeLabel.Text = ResourceStrings.LookupString(59443)
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabel.Location = New System.Drawing.Point(204, 48)
        Me.UnitLabel.Name = ResourceStrings.LookupString(60051)
        Me.UnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabel.Size = New System.Drawing.Size(23, 13)
        Me.UnitLabel.TabIndex = 35
        Me.UnitLabel.Text = ResourceStrings.LookupString(60052)
        '
        'CapacityLabel
        '
        Me.CapacityLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CapacityLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CapacityLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapacityLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CapacityLabel.Location = New System.Drawing.Point(206, 160)
        Me.CapacityLabel.Name = ResourceStrings.LookupString(58743)
        Me.CapacityLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CapacityLabel.Size = New System.Drawing.Size(13, 13)
        Me.CapacityLabel.TabIndex = 33
        Me.CapacityLabel.Text = ResourceStrings.LookupString(58697)
        '
        'RetryLabel
        '
        Me.RetryLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RetryLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.RetryLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RetryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RetryLabel.Location = New System.Drawing.Point(206, 132)
        Me.RetryLabel.Name = ResourceStrings.LookupString(58701)
        Me.RetryLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RetryLabel.Size = New System.Drawing.Size(13, 13)
        Me.RetryLabel.TabIndex = 32
        Me.RetryLabel.Text = ResourceStrings.LookupString(58695)
        '
        'ExpiryLabel
        '
        Me.ExpiryLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpiryLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpiryLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExpiryLabel.Location = New System.Drawing.Point(206, 104)
        Me.ExpiryLabel.Name = ResourceStrings.LookupString(58692)
        Me.ExpiryLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpiryLabel.Size = New System.Drawing.Size(13, 13)
        Me.ExpiryLabel.TabIndex = 31
        Me.ExpiryLabel.Text = ResourceStrings.LookupString(58718)
        '
        'ThresholdLabel
        '
        Me.ThresholdLabel.AutoSize = True
        Me.ThresholdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ThresholdLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThresholdLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThresholdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThresholdLabel.Location = New System.Drawing.Point(12, 104)
        Me.ThresholdLabel.Name = ResourceStrings.LookupString(60136)
        Me.ThresholdLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThresholdLabel.Size = New System.Drawing.Size(54, 13)
        Me.ThresholdLabel.TabIndex = 30
        Me.ThresholdLabel.Tag = ResourceStrings.LookupString(60155)
        Me.ThresholdLabel.Text = ResourceStrings.LookupString(60158)
        '
        'CompressLabel
        '
        Me.CompressLabel.AutoSize = True
        Me.CompressLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CompressLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CompressLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompressLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CompressLabel.Location = New System.Drawing.Point(12, 132)
        Me.CompressLabel.Name = ResourceStrings.LookupString(60149)
        Me.CompressLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CompressLabel.Size = New System.Drawing.Size(98, 13)
        Me.CompressLabel.TabIndex = 29
        Me.CompressLabel.Tag = ResourceStrings.LookupString(60127)
        Me.CompressLabel.Text = ResourceStrings.LookupString(60114)
        '
        'IntervalLabel
        '
        Me.IntervalLabel.AutoSize = True
        Me.IntervalLabel.BackColor = System.Drawing.SystemColors.Control
        Me.IntervalLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntervalLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntervalLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IntervalLabel.Location = New System.Drawing.Point(12, 160)
        Me.IntervalLabel.Name = ResourceStrings.LookupString(59942)
        Me.IntervalLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IntervalLabel.Size = New System.Drawing.Size(62, 13)
        Me.IntervalLabel.TabIndex = 28
        Me.IntervalLabel.Tag = ResourceStrings.LookupString(59956)
        Me.IntervalLabel.Text = ResourceStrings.LookupString(59919)
        '
        'MinSizeLabel
        '
        Me.MinSizeLabel.AutoSize = True
        Me.MinSizeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MinSizeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinSizeLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinSizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MinSizeLabel.Location = New System.Drawing.Point(293, 104)
        Me.MinSizeLabel.Name = ResourceStrings.LookupString(59909)
        Me.MinSizeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinSizeLabel.Size = New System.Drawing.Size(22, 13)
        Me.MinSizeLabel.TabIndex = 27
        Me.MinSizeLabel.Text = ResourceStrings.LookupString(59443)
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CountLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CountLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CountLabel.Location = New System.Drawing.Point(293, 132)
        Me.CountLabel.Name = ResourceStrings.LookupString(59934)
        Me.CountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CountLabel.Size = New System.Drawing.Size(22, 13)
        Me.CountLabel.TabIndex = 26
        Me.CountLabel.Text = ResourceStrings.LookupString(59443)
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = True
        Me.ModeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ModeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeLabel.Location = New System.Drawing.Point(293, 160)
        Me.ModeLabel.Name = ResourceStrings.LookupString(59450)
        Me.ModeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeLabel.Size = New System.Drawing.Size(22, 13)
        Me.ModeLabel.TabIndex = 25
        Me.ModeLabel.Text = ResourceStrings.LookupString(59443)
        '
        'PrefixLabel
        '
        Me.PrefixLabel.AutoSize = True
        Me.PrefixLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PrefixLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrefixLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrefixLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrefixLabel.Location = New System.Drawing.Point(293, 188)
        Me.PrefixLabel.Name = ResourceStrings.LookupString(59406)
        Me.PrefixLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrefixLabel.Size = New System.Drawing.Size(36, 13)
        Me.PrefixLabel.TabIndex = 24
        Me.PrefixLabel.Text = ResourceStrings.LookupString(59399)
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(12, 188)
        Me.TitleLabel.Name = ResourceStrings.LookupString(59417)
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(102, 13)
        Me.TitleLabel.TabIndex = 23
        Me.TitleLabel.Tag = ResourceStrings.LookupString(59493)
        Me.TitleLabel.Text = ResourceStrings.LookupString(59512)
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(36, 478)
        Me.ResetButton.Name = ResourceStrings.LookupString(60219)
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(50, 25)
        Me.ResetButton.TabIndex = 18
        Me.ResetButton.Text = ResourceStrings.LookupString(60210)
        Me.ResetButton.UseVisualStyleBackColor = True
        Me.ResetButton.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(59447), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(292, 478)
        Me.CloseButton.Name = ResourceStrings.LookupString(60208)
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(60, 25)
        Me.CloseButton.TabIndex = 54
        Me.CloseButton.Tag = ResourceStrings.LookupString(60168)
        Me.CloseButton.Text = ResourceStrings.LookupString(60172)
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'CacheSettingsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.MainGroup)
        Me.Controls.Add(Me.ResetButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(58541), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = ResourceStrings.LookupString(59134)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(370, 520)
        Me.MainGroup.ResumeLayout(False)
        Me.MainGroup.PerformLayout()
        Me.OptionsTabs.ResumeLayout(False)
        Me.FileTab.ResumeLayout(False)
        Me.FileTab.PerformLayout()
        Me.MemoryTab.ResumeLayout(False)
        Me.MemoryTab.PerformLayout()
        Me.SizeGroup.ResumeLayout(False)
        Me.SizeGroup.PerformLayout()
        Me.StorageGroup.ResumeLayout(False)
        Me.StorageGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
