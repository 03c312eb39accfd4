<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Public HintProvider As System.Windows.Forms.ToolTip
    Public WithEvents NetValueBox As System.Windows.Forms.TextBox
    Public WithEvents CoefficientBox As System.Windows.Forms.TextBox
    Public WithEvents RatioBox As System.Windows.Forms.TextBox
    Public WithEvents MaxLevelBox As System.Windows.Forms.TextBox
    Public WithEvents MinLevelBox As System.Windows.Forms.TextBox
    Public WithEvents RateBox As System.Windows.Forms.TextBox
    Public WithEvents LimitBox As System.Windows.Forms.TextBox
    Public WithEvents UnitLabelA As System.Windows.Forms.Label
    Public WithEvents NetValueCaption As System.Windows.Forms.Label
    Public WithEvents CoefficientCaption As System.Windows.Forms.Label
    Public WithEvents RatioUnitLabel As System.Windows.Forms.Label
    Public WithEvents MaxLevelUnitLabel As System.Windows.Forms.Label
    Public WithEvents MaxLevelCaption As System.Windows.Forms.Label
    Public WithEvents RateCaption As System.Windows.Forms.Label
    Public WithEvents RateUnitLabel As System.Windows.Forms.Label
    Public WithEvents LimitCaption As System.Windows.Forms.Label
    Public WithEvents LimitUnitLabel As System.Windows.Forms.Label
    Public WithEvents LimitValueLabel As System.Windows.Forms.Label
    Public WithEvents MinLevelCaption As System.Windows.Forms.Label
    Public WithEvents MinLevelUnitLabel As System.Windows.Forms.Label
    Public WithEvents ExtraLabel As System.Windows.Forms.Label
    Public WithEvents LimitsGroup As System.Windows.Forms.GroupBox
    Public WithEvents TopValueBox As System.Windows.Forms.TextBox
    Public WithEvents ThresholdBox As System.Windows.Forms.TextBox
    Public WithEvents ScaleBox As System.Windows.Forms.TextBox
    Public WithEvents PercentBox As System.Windows.Forms.TextBox
    Public WithEvents FactorBox As System.Windows.Forms.TextBox
    Public WithEvents OffsetBox As System.Windows.Forms.TextBox
    Public WithEvents PrimaryBox As System.Windows.Forms.TextBox
    Public WithEvents BrowseButton As System.Windows.Forms.Button
    Public WithEvents PrimaryUnitLabel As System.Windows.Forms.Label
    Public WithEvents OptionsCaption As System.Windows.Forms.Label
    Public WithEvents ThresholdCaption As System.Windows.Forms.Label
    Public WithEvents ScaleCaption As System.Windows.Forms.Label
    Public WithEvents PercentCaption As System.Windows.Forms.Label
    Public WithEvents FactorUnitLabel As System.Windows.Forms.Label
    Public WithEvents OffsetCaption As System.Windows.Forms.Label
    Public WithEvents PrimaryCaption As System.Windows.Forms.Label
    Public WithEvents ScaleUnitLabel As System.Windows.Forms.Label
    Public WithEvents FactorCaption As System.Windows.Forms.Label
    Public WithEvents OffsetUnitLabel As System.Windows.Forms.Label
    Public WithEvents PercentUnitLabel As System.Windows.Forms.Label
    Public WithEvents ThresholdUnitLabel As System.Windows.Forms.Label
    Public WithEvents OptionsUnitLabel As System.Windows.Forms.Label
    Public WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Public WithEvents SaveButton As System.Windows.Forms.Button
    Public WithEvents HelpButton As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HintProvider = New System.Windows.Forms.ToolTip(Me.components)
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.LimitsGroup = New System.Windows.Forms.GroupBox()
        Me.NetValueBox = New System.Windows.Forms.TextBox()
        Me.CoefficientBox = New System.Windows.Forms.TextBox()
        Me.RatioBox = New System.Windows.Forms.TextBox()
        Me.MaxLevelBox = New System.Windows.Forms.TextBox()
        Me.MinLevelBox = New System.Windows.Forms.TextBox()
        Me.RateBox = New System.Windows.Forms.TextBox()
        Me.LimitBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelA = New System.Windows.Forms.Label()
        Me.NetValueCaption = New System.Windows.Forms.Label()
        Me.CoefficientCaption = New System.Windows.Forms.Label()
        Me.RatioUnitLabel = New System.Windows.Forms.Label()
        Me.MaxLevelUnitLabel = New System.Windows.Forms.Label()
        Me.MaxLevelCaption = New System.Windows.Forms.Label()
        Me.RateCaption = New System.Windows.Forms.Label()
        Me.RateUnitLabel = New System.Windows.Forms.Label()
        Me.LimitCaption = New System.Windows.Forms.Label()
        Me.LimitUnitLabel = New System.Windows.Forms.Label()
        Me.LimitValueLabel = New System.Windows.Forms.Label()
        Me.MinLevelCaption = New System.Windows.Forms.Label()
        Me.MinLevelUnitLabel = New System.Windows.Forms.Label()
        Me.ExtraLabel = New System.Windows.Forms.Label()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.TopValueBox = New System.Windows.Forms.TextBox()
        Me.ThresholdBox = New System.Windows.Forms.TextBox()
        Me.ScaleBox = New System.Windows.Forms.TextBox()
        Me.PercentBox = New System.Windows.Forms.TextBox()
        Me.FactorBox = New System.Windows.Forms.TextBox()
        Me.OffsetBox = New System.Windows.Forms.TextBox()
        Me.PrimaryBox = New System.Windows.Forms.TextBox()
        Me.PrimaryUnitLabel = New System.Windows.Forms.Label()
        Me.OptionsCaption = New System.Windows.Forms.Label()
        Me.ThresholdCaption = New System.Windows.Forms.Label()
        Me.ScaleCaption = New System.Windows.Forms.Label()
        Me.PercentCaption = New System.Windows.Forms.Label()
        Me.FactorUnitLabel = New System.Windows.Forms.Label()
        Me.OffsetCaption = New System.Windows.Forms.Label()
        Me.PrimaryCaption = New System.Windows.Forms.Label()
        Me.ScaleUnitLabel = New System.Windows.Forms.Label()
        Me.FactorCaption = New System.Windows.Forms.Label()
        Me.OffsetUnitLabel = New System.Windows.Forms.Label()
        Me.PercentUnitLabel = New System.Windows.Forms.Label()
        Me.ThresholdUnitLabel = New System.Windows.Forms.Label()
        Me.OptionsUnitLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.LimitsGroup.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BrowseButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(307, 48)
        Me.BrowseButton.Name = ResourceStrings.LookupString(6591)
        Me.BrowseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BrowseButton.Size = New System.Drawing.Size(25, 22)
        Me.BrowseButton.TabIndex = 57
        Me.BrowseButton.Text = ResourceStrings.LookupString(6553)
        Me.HintProvider.SetToolTip(Me.BrowseButton, ResourceStrings.LookupString(7800))
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'LimitsGroup
        '
        Me.LimitsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.LimitsGroup.Controls.Add(Me.NetValueBox)
        Me.LimitsGroup.Controls.Add(Me.CoefficientBox)
        Me.LimitsGroup.Controls.Add(Me.RatioBox)
        Me.LimitsGroup.Controls.Add(Me.MaxLevelBox)
        Me.LimitsGroup.Controls.Add(Me.MinLevelBox)
        Me.LimitsGroup.Controls.Add(Me.RateBox)
        Me.LimitsGroup.Controls.Add(Me.LimitBox)
        Me.LimitsGroup.Controls.Add(Me.UnitLabelA)
        Me.LimitsGroup.Controls.Add(Me.NetValueCaption)
        Me.LimitsGroup.Controls.Add(Me.CoefficientCaption)
        Me.LimitsGroup.Controls.Add(Me.RatioUnitLabel)
        Me.LimitsGroup.Controls.Add(Me.MaxLevelUnitLabel)
        Me.LimitsGroup.Controls.Add(Me.MaxLevelCaption)
        Me.LimitsGroup.Controls.Add(Me.RateCaption)
        Me.LimitsGroup.Controls.Add(Me.RateUnitLabel)
        Me.LimitsGroup.Controls.Add(Me.LimitCaption)
        Me.LimitsGroup.Controls.Add(Me.LimitUnitLabel)
        Me.LimitsGroup.Controls.Add(Me.LimitValueLabel)
        Me.LimitsGroup.Controls.Add(Me.MinLevelCaption)
        Me.LimitsGroup.Controls.Add(Me.MinLevelUnitLabel)
        Me.LimitsGroup.Controls.Add(Me.ExtraLabel)
        Me.LimitsGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(8170), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LimitsGroup.Location = New System.Drawing.Point(8, 220)
        Me.LimitsGroup.Name = ResourceStrings.LookupString(8172)
        Me.LimitsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.LimitsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitsGroup.Size = New System.Drawing.Size(449, 195)
        Me.LimitsGroup.TabIndex = 15
        Me.LimitsGroup.TabStop = False
        '
        'NetValueBox
        '
        Me.NetValueBox.AcceptsReturn = True
        Me.NetValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.NetValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NetValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetValueBox.ForeColor = System.Drawing.Color.Black
        Me.NetValueBox.Location = New System.Drawing.Point(338, 161)
        Me.NetValueBox.MaxLength = 0
        Me.NetValueBox.Name = ResourceStrings.LookupString(8186)
        Me.NetValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NetValueBox.Size = New System.Drawing.Size(60, 22)
        Me.NetValueBox.TabIndex = 14
        '
        'CoefficientBox
        '
        Me.CoefficientBox.AcceptsReturn = True
        Me.CoefficientBox.BackColor = System.Drawing.SystemColors.Window
        Me.CoefficientBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CoefficientBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoefficientBox.ForeColor = System.Drawing.Color.Black
        Me.CoefficientBox.Location = New System.Drawing.Point(338, 137)
        Me.CoefficientBox.MaxLength = 0
        Me.CoefficientBox.Name = ResourceStrings.LookupString(8140)
        Me.CoefficientBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoefficientBox.Size = New System.Drawing.Size(60, 22)
        Me.CoefficientBox.TabIndex = 13
        '
        'RatioBox
        '
        Me.RatioBox.AcceptsReturn = True
        Me.RatioBox.BackColor = System.Drawing.SystemColors.Window
        Me.RatioBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RatioBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioBox.ForeColor = System.Drawing.Color.Black
        Me.RatioBox.Location = New System.Drawing.Point(338, 113)
        Me.RatioBox.MaxLength = 0
        Me.RatioBox.Name = ResourceStrings.LookupString(7977)
        Me.RatioBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RatioBox.Size = New System.Drawing.Size(60, 22)
        Me.RatioBox.TabIndex = 12
        '
        'MaxLevelBox
        '
        Me.MaxLevelBox.AcceptsReturn = True
        Me.MaxLevelBox.BackColor = System.Drawing.SystemColors.Window
        Me.MaxLevelBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MaxLevelBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLevelBox.ForeColor = System.Drawing.Color.Black
        Me.MaxLevelBox.Location = New System.Drawing.Point(338, 90)
        Me.MaxLevelBox.MaxLength = 0
        Me.MaxLevelBox.Name = ResourceStrings.LookupString(7345)
        Me.MaxLevelBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxLevelBox.Size = New System.Drawing.Size(60, 22)
        Me.MaxLevelBox.TabIndex = 11
        '
        'MinLevelBox
        '
        Me.MinLevelBox.AcceptsReturn = True
        Me.MinLevelBox.BackColor = System.Drawing.SystemColors.Window
        Me.MinLevelBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MinLevelBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLevelBox.ForeColor = System.Drawing.Color.Black
        Me.MinLevelBox.Location = New System.Drawing.Point(338, 66)
        Me.MinLevelBox.MaxLength = 0
        Me.MinLevelBox.Name = ResourceStrings.LookupString(7327)
        Me.MinLevelBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinLevelBox.Size = New System.Drawing.Size(60, 22)
        Me.MinLevelBox.TabIndex = 10
        '
        'RateBox
        '
        Me.RateBox.AcceptsReturn = True
        Me.RateBox.BackColor = System.Drawing.SystemColors.Window
        Me.RateBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RateBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateBox.ForeColor = System.Drawing.Color.Black
        Me.RateBox.Location = New System.Drawing.Point(338, 41)
        Me.RateBox.MaxLength = 0
        Me.RateBox.Name = ResourceStrings.LookupString(7417)
        Me.RateBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RateBox.Size = New System.Drawing.Size(60, 22)
        Me.RateBox.TabIndex = 9
        Me.RateBox.Text = ResourceStrings.LookupString(25338)
        '
        'LimitBox
        '
        Me.LimitBox.AcceptsReturn = True
        Me.LimitBox.BackColor = System.Drawing.SystemColors.Window
        Me.LimitBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LimitBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitBox.ForeColor = System.Drawing.Color.Black
        Me.LimitBox.Location = New System.Drawing.Point(338, 16)
        Me.LimitBox.MaxLength = 0
        Me.LimitBox.Name = ResourceStrings.LookupString(7710)
        Me.LimitBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitBox.Size = New System.Drawing.Size(60, 22)
        Me.LimitBox.TabIndex = 8
        Me.LimitBox.Text = ResourceStrings.LookupString(25338)
        '
        'UnitLabelA
        '
        Me.UnitLabelA.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelA.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelA.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabelA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelA.Location = New System.Drawing.Point(410, 22)
        Me.UnitLabelA.Name = ResourceStrings.LookupString(7776)
        Me.UnitLabelA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelA.Size = New System.Drawing.Size(28, 16)
        Me.UnitLabelA.TabIndex = 50
        Me.UnitLabelA.Text = ResourceStrings.LookupString(7583)
        '
        'NetValueCaption
        '
        Me.NetValueCaption.AutoSize = True
        Me.NetValueCaption.BackColor = System.Drawing.SystemColors.Control
        Me.NetValueCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.NetValueCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetValueCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NetValueCaption.Location = New System.Drawing.Point(16, 25)
        Me.NetValueCaption.Name = ResourceStrings.LookupString(25133)
        Me.NetValueCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NetValueCaption.Size = New System.Drawing.Size(110, 13)
        Me.NetValueCaption.TabIndex = 49
        Me.NetValueCaption.Tag = ResourceStrings.LookupString(25125)
        Me.NetValueCaption.Text = ResourceStrings.LookupString(25145)
        '
        'CoefficientCaption
        '
        Me.CoefficientCaption.AutoSize = True
        Me.CoefficientCaption.BackColor = System.Drawing.SystemColors.Control
        Me.CoefficientCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoefficientCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoefficientCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoefficientCaption.Location = New System.Drawing.Point(16, 50)
        Me.CoefficientCaption.Name = ResourceStrings.LookupString(25089)
        Me.CoefficientCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoefficientCaption.Size = New System.Drawing.Size(139, 13)
        Me.CoefficientCaption.TabIndex = 48
        Me.CoefficientCaption.Tag = ResourceStrings.LookupString(25113)
        Me.CoefficientCaption.Text = ResourceStrings.LookupString(25117)
        '
        'RatioUnitLabel
        '
        Me.RatioUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RatioUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.RatioUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RatioUnitLabel.Location = New System.Drawing.Point(410, 47)
        Me.RatioUnitLabel.Name = ResourceStrings.LookupString(8013)
        Me.RatioUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RatioUnitLabel.Size = New System.Drawing.Size(28, 16)
        Me.RatioUnitLabel.TabIndex = 47
        Me.RatioUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'MaxLevelUnitLabel
        '
        Me.MaxLevelUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MaxLevelUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaxLevelUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLevelUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaxLevelUnitLabel.Location = New System.Drawing.Point(410, 96)
        Me.MaxLevelUnitLabel.Name = ResourceStrings.LookupString(8005)
        Me.MaxLevelUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxLevelUnitLabel.Size = New System.Drawing.Size(28, 16)
        Me.MaxLevelUnitLabel.TabIndex = 46
        Me.MaxLevelUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'MaxLevelCaption
        '
        Me.MaxLevelCaption.AutoSize = True
        Me.MaxLevelCaption.BackColor = System.Drawing.SystemColors.Control
        Me.MaxLevelCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaxLevelCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLevelCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaxLevelCaption.Location = New System.Drawing.Point(16, 99)
        Me.MaxLevelCaption.Name = ResourceStrings.LookupString(8029)
        Me.MaxLevelCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MaxLevelCaption.Size = New System.Drawing.Size(177, 13)
        Me.MaxLevelCaption.TabIndex = 45
        Me.MaxLevelCaption.Tag = ResourceStrings.LookupString(8021)
        Me.MaxLevelCaption.Text = ResourceStrings.LookupString(7849)
        '
        'RateCaption
        '
        Me.RateCaption.AutoSize = True
        Me.RateCaption.BackColor = System.Drawing.SystemColors.Control
        Me.RateCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.RateCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RateCaption.Location = New System.Drawing.Point(16, 170)
        Me.RateCaption.Name = ResourceStrings.LookupString(7571)
        Me.RateCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RateCaption.Size = New System.Drawing.Size(187, 13)
        Me.RateCaption.TabIndex = 44
        Me.RateCaption.Tag = ResourceStrings.LookupString(7659)
        Me.RateCaption.Text = ResourceStrings.LookupString(7663)
        '
        'RateUnitLabel
        '
        Me.RateUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RateUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.RateUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RateUnitLabel.Location = New System.Drawing.Point(410, 167)
        Me.RateUnitLabel.Name = ResourceStrings.LookupString(7618)
        Me.RateUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RateUnitLabel.Size = New System.Drawing.Size(28, 16)
        Me.RateUnitLabel.TabIndex = 43
        Me.RateUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'LimitCaption
        '
        Me.LimitCaption.AutoSize = True
        Me.LimitCaption.BackColor = System.Drawing.SystemColors.Control
        Me.LimitCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.LimitCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LimitCaption.Location = New System.Drawing.Point(16, 122)
        Me.LimitCaption.Name = ResourceStrings.LookupString(7366)
        Me.LimitCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitCaption.Size = New System.Drawing.Size(140, 13)
        Me.LimitCaption.TabIndex = 42
        Me.LimitCaption.Tag = ResourceStrings.LookupString(7390)
        Me.LimitCaption.Text = ResourceStrings.LookupString(7378)
        '
        'LimitUnitLabel
        '
        Me.LimitUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.LimitUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LimitUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LimitUnitLabel.Location = New System.Drawing.Point(410, 119)
        Me.LimitUnitLabel.Name = ResourceStrings.LookupString(7226)
        Me.LimitUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitUnitLabel.Size = New System.Drawing.Size(28, 16)
        Me.LimitUnitLabel.TabIndex = 41
        Me.LimitUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'LimitValueLabel
        '
        Me.LimitValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.LimitValueLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LimitValueLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LimitValueLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LimitValueLabel.Location = New System.Drawing.Point(410, 143)
        Me.LimitValueLabel.Name = ResourceStrings.LookupString(7218)
        Me.LimitValueLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LimitValueLabel.Size = New System.Drawing.Size(28, 16)
        Me.LimitValueLabel.TabIndex = 40
        Me.LimitValueLabel.Text = ResourceStrings.LookupString(7583)
        '
        'MinLevelCaption
        '
        Me.MinLevelCaption.AutoSize = True
        Me.MinLevelCaption.BackColor = System.Drawing.SystemColors.Control
        Me.MinLevelCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinLevelCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLevelCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MinLevelCaption.Location = New System.Drawing.Point(16, 146)
        Me.MinLevelCaption.Name = ResourceStrings.LookupString(7450)
        Me.MinLevelCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinLevelCaption.Size = New System.Drawing.Size(181, 13)
        Me.MinLevelCaption.TabIndex = 39
        Me.MinLevelCaption.Tag = ResourceStrings.LookupString(7442)
        Me.MinLevelCaption.Text = ResourceStrings.LookupString(7446)
        '
        'MinLevelUnitLabel
        '
        Me.MinLevelUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.MinLevelUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinLevelUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLevelUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MinLevelUnitLabel.Location = New System.Drawing.Point(410, 72)
        Me.MinLevelUnitLabel.Name = ResourceStrings.LookupString(7499)
        Me.MinLevelUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinLevelUnitLabel.Size = New System.Drawing.Size(28, 16)
        Me.MinLevelUnitLabel.TabIndex = 38
        Me.MinLevelUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'ExtraLabel
        '
        Me.ExtraLabel.AutoSize = True
        Me.ExtraLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ExtraLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExtraLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtraLabel.Location = New System.Drawing.Point(16, 75)
        Me.ExtraLabel.Name = ResourceStrings.LookupString(8094)
        Me.ExtraLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExtraLabel.Size = New System.Drawing.Size(154, 13)
        Me.ExtraLabel.TabIndex = 37
        Me.ExtraLabel.Tag = ResourceStrings.LookupString(8086)
        Me.ExtraLabel.Text = ResourceStrings.LookupString(8115)
        '
        'OptionsGroup
        '
        Me.OptionsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsGroup.Controls.Add(Me.TopValueBox)
        Me.OptionsGroup.Controls.Add(Me.ThresholdBox)
        Me.OptionsGroup.Controls.Add(Me.ScaleBox)
        Me.OptionsGroup.Controls.Add(Me.PercentBox)
        Me.OptionsGroup.Controls.Add(Me.FactorBox)
        Me.OptionsGroup.Controls.Add(Me.OffsetBox)
        Me.OptionsGroup.Controls.Add(Me.PrimaryBox)
        Me.OptionsGroup.Controls.Add(Me.BrowseButton)
        Me.OptionsGroup.Controls.Add(Me.PrimaryUnitLabel)
        Me.OptionsGroup.Controls.Add(Me.OptionsCaption)
        Me.OptionsGroup.Controls.Add(Me.ThresholdCaption)
        Me.OptionsGroup.Controls.Add(Me.ScaleCaption)
        Me.OptionsGroup.Controls.Add(Me.PercentCaption)
        Me.OptionsGroup.Controls.Add(Me.FactorUnitLabel)
        Me.OptionsGroup.Controls.Add(Me.OffsetCaption)
        Me.OptionsGroup.Controls.Add(Me.PrimaryCaption)
        Me.OptionsGroup.Controls.Add(Me.ScaleUnitLabel)
        Me.OptionsGroup.Controls.Add(Me.FactorCaption)
        Me.OptionsGroup.Controls.Add(Me.OffsetUnitLabel)
        Me.OptionsGroup.Controls.Add(Me.PercentUnitLabel)
        Me.OptionsGroup.Controls.Add(Me.ThresholdUnitLabel)
        Me.OptionsGroup.Controls.Add(Me.OptionsUnitLabel)
        Me.OptionsGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsGroup.Location = New System.Drawing.Point(8, 12)
        Me.OptionsGroup.Name = ResourceStrings.LookupString(7900)
        Me.OptionsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.OptionsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsGroup.Size = New System.Drawing.Size(449, 202)
        Me.OptionsGroup.TabIndex = 16
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Tag = ResourceStrings.LookupString(7722)
        Me.OptionsGroup.Text = ResourceStrings.LookupString(7726)
        '
        'TopValueBox
        '
        Me.TopValueBox.AcceptsReturn = True
        Me.TopValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.TopValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TopValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopValueBox.ForeColor = System.Drawing.Color.Black
        Me.TopValueBox.Location = New System.Drawing.Point(338, 72)
        Me.TopValueBox.MaxLength = 0
        Me.TopValueBox.Name = ResourceStrings.LookupString(7729)
        Me.TopValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopValueBox.Size = New System.Drawing.Size(60, 22)
        Me.TopValueBox.TabIndex = 3
        Me.TopValueBox.Text = ResourceStrings.LookupString(25338)
        Me.TopValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThresholdBox
        '
        Me.ThresholdBox.AcceptsReturn = True
        Me.ThresholdBox.BackColor = System.Drawing.SystemColors.Window
        Me.ThresholdBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThresholdBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThresholdBox.ForeColor = System.Drawing.Color.Black
        Me.ThresholdBox.Location = New System.Drawing.Point(338, 48)
        Me.ThresholdBox.MaxLength = 0
        Me.ThresholdBox.Name = ResourceStrings.LookupString(25335)
        Me.ThresholdBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThresholdBox.Size = New System.Drawing.Size(60, 22)
        Me.ThresholdBox.TabIndex = 2
        Me.ThresholdBox.Text = ResourceStrings.LookupString(25338)
        Me.ThresholdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ScaleBox
        '
        Me.ScaleBox.AcceptsReturn = True
        Me.ScaleBox.BackColor = System.Drawing.SystemColors.Window
        Me.ScaleBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ScaleBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScaleBox.ForeColor = System.Drawing.Color.Black
        Me.ScaleBox.Location = New System.Drawing.Point(338, 167)
        Me.ScaleBox.MaxLength = 0
        Me.ScaleBox.Name = ResourceStrings.LookupString(25307)
        Me.ScaleBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleBox.Size = New System.Drawing.Size(60, 22)
        Me.ScaleBox.TabIndex = 7
        Me.ScaleBox.Text = ResourceStrings.LookupString(25338)
        Me.ScaleBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PercentBox
        '
        Me.PercentBox.AcceptsReturn = True
        Me.PercentBox.BackColor = System.Drawing.SystemColors.Window
        Me.PercentBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PercentBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentBox.ForeColor = System.Drawing.Color.Black
        Me.PercentBox.Location = New System.Drawing.Point(338, 95)
        Me.PercentBox.MaxLength = 0
        Me.PercentBox.Name = ResourceStrings.LookupString(7984)
        Me.PercentBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PercentBox.Size = New System.Drawing.Size(60, 22)
        Me.PercentBox.TabIndex = 4
        Me.PercentBox.Text = ResourceStrings.LookupString(25338)
        Me.PercentBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FactorBox
        '
        Me.FactorBox.AcceptsReturn = True
        Me.FactorBox.BackColor = System.Drawing.SystemColors.Window
        Me.FactorBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FactorBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FactorBox.ForeColor = System.Drawing.Color.Black
        Me.FactorBox.Location = New System.Drawing.Point(338, 119)
        Me.FactorBox.MaxLength = 0
        Me.FactorBox.Name = ResourceStrings.LookupString(7961)
        Me.FactorBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FactorBox.Size = New System.Drawing.Size(60, 22)
        Me.FactorBox.TabIndex = 5
        Me.FactorBox.Text = ResourceStrings.LookupString(25338)
        Me.FactorBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OffsetBox
        '
        Me.OffsetBox.AcceptsReturn = True
        Me.OffsetBox.BackColor = System.Drawing.SystemColors.Window
        Me.OffsetBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OffsetBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffsetBox.ForeColor = System.Drawing.Color.Black
        Me.OffsetBox.Location = New System.Drawing.Point(338, 143)
        Me.OffsetBox.MaxLength = 0
        Me.OffsetBox.Name = ResourceStrings.LookupString(7178)
        Me.OffsetBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OffsetBox.Size = New System.Drawing.Size(60, 22)
        Me.OffsetBox.TabIndex = 6
        Me.OffsetBox.Text = ResourceStrings.LookupString(25338)
        Me.OffsetBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrimaryBox
        '
        Me.PrimaryBox.AcceptsReturn = True
        Me.PrimaryBox.BackColor = System.Drawing.SystemColors.Window
        Me.PrimaryBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrimaryBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryBox.ForeColor = System.Drawing.Color.Black
        Me.PrimaryBox.Location = New System.Drawing.Point(338, 23)
        Me.PrimaryBox.MaxLength = 0
        Me.PrimaryBox.Name = ResourceStrings.LookupString(7193)
        Me.PrimaryBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrimaryBox.Size = New System.Drawing.Size(60, 22)
        Me.PrimaryBox.TabIndex = 1
        Me.PrimaryBox.Text = ResourceStrings.LookupString(25338)
        Me.PrimaryBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrimaryUnitLabel
        '
        Me.PrimaryUnitLabel.AutoSize = True
        Me.PrimaryUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PrimaryUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrimaryUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrimaryUnitLabel.Location = New System.Drawing.Point(410, 72)
        Me.PrimaryUnitLabel.Name = ResourceStrings.LookupString(7642)
        Me.PrimaryUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrimaryUnitLabel.Size = New System.Drawing.Size(22, 13)
        Me.PrimaryUnitLabel.TabIndex = 56
        Me.PrimaryUnitLabel.Text = ResourceStrings.LookupString(7635)
        '
        'OptionsCaption
        '
        Me.OptionsCaption.AutoSize = True
        Me.OptionsCaption.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionsCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsCaption.Location = New System.Drawing.Point(16, 81)
        Me.OptionsCaption.Name = ResourceStrings.LookupString(7639)
        Me.OptionsCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsCaption.Size = New System.Drawing.Size(112, 13)
        Me.OptionsCaption.TabIndex = 55
        Me.OptionsCaption.Tag = ResourceStrings.LookupString(7484)
        Me.OptionsCaption.Text = ResourceStrings.LookupString(7479)
        '
        'ThresholdCaption
        '
        Me.ThresholdCaption.BackColor = System.Drawing.SystemColors.Control
        Me.ThresholdCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThresholdCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThresholdCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThresholdCaption.Location = New System.Drawing.Point(410, 48)
        Me.ThresholdCaption.Name = ResourceStrings.LookupString(7821)
        Me.ThresholdCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThresholdCaption.Size = New System.Drawing.Size(27, 16)
        Me.ThresholdCaption.TabIndex = 53
        Me.ThresholdCaption.Text = ResourceStrings.LookupString(7814)
        '
        'ScaleCaption
        '
        Me.ScaleCaption.AutoSize = True
        Me.ScaleCaption.BackColor = System.Drawing.SystemColors.Control
        Me.ScaleCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScaleCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ScaleCaption.Location = New System.Drawing.Point(16, 57)
        Me.ScaleCaption.Name = ResourceStrings.LookupString(7834)
        Me.ScaleCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleCaption.Size = New System.Drawing.Size(97, 13)
        Me.ScaleCaption.TabIndex = 52
        Me.ScaleCaption.Tag = ResourceStrings.LookupString(7918)
        Me.ScaleCaption.Text = ResourceStrings.LookupString(7905)
        '
        'PercentCaption
        '
        Me.PercentCaption.AutoSize = True
        Me.PercentCaption.BackColor = System.Drawing.SystemColors.Control
        Me.PercentCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.PercentCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PercentCaption.Location = New System.Drawing.Point(16, 32)
        Me.PercentCaption.Name = ResourceStrings.LookupString(7927)
        Me.PercentCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PercentCaption.Size = New System.Drawing.Size(153, 13)
        Me.PercentCaption.TabIndex = 26
        Me.PercentCaption.Tag = ResourceStrings.LookupString(7491)
        Me.PercentCaption.Text = ResourceStrings.LookupString(7495)
        '
        'FactorUnitLabel
        '
        Me.FactorUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FactorUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FactorUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FactorUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FactorUnitLabel.Location = New System.Drawing.Point(410, 167)
        Me.FactorUnitLabel.Name = ResourceStrings.LookupString(7341)
        Me.FactorUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FactorUnitLabel.Size = New System.Drawing.Size(27, 16)
        Me.FactorUnitLabel.TabIndex = 25
        Me.FactorUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'OffsetCaption
        '
        Me.OffsetCaption.AutoSize = True
        Me.OffsetCaption.BackColor = System.Drawing.SystemColors.Control
        Me.OffsetCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.OffsetCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffsetCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OffsetCaption.Location = New System.Drawing.Point(16, 176)
        Me.OffsetCaption.Name = ResourceStrings.LookupString(7333)
        Me.OffsetCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OffsetCaption.Size = New System.Drawing.Size(120, 13)
        Me.OffsetCaption.TabIndex = 24
        Me.OffsetCaption.Tag = ResourceStrings.LookupString(7357)
        Me.OffsetCaption.Text = ResourceStrings.LookupString(25210)
        '
        'PrimaryCaption
        '
        Me.PrimaryCaption.AutoSize = True
        Me.PrimaryCaption.BackColor = System.Drawing.SystemColors.Control
        Me.PrimaryCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrimaryCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrimaryCaption.Location = New System.Drawing.Point(16, 104)
        Me.PrimaryCaption.Name = ResourceStrings.LookupString(25154)
        Me.PrimaryCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrimaryCaption.Size = New System.Drawing.Size(171, 13)
        Me.PrimaryCaption.TabIndex = 23
        Me.PrimaryCaption.Tag = ResourceStrings.LookupString(7587)
        Me.PrimaryCaption.Text = ResourceStrings.LookupString(7591)
        '
        'ScaleUnitLabel
        '
        Me.ScaleUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ScaleUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScaleUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScaleUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ScaleUnitLabel.Location = New System.Drawing.Point(410, 95)
        Me.ScaleUnitLabel.Name = ResourceStrings.LookupString(7558)
        Me.ScaleUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ScaleUnitLabel.Size = New System.Drawing.Size(27, 16)
        Me.ScaleUnitLabel.TabIndex = 22
        Me.ScaleUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'FactorCaption
        '
        Me.FactorCaption.BackColor = System.Drawing.SystemColors.Control
        Me.FactorCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.FactorCaption.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FactorCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FactorCaption.Location = New System.Drawing.Point(410, 119)
        Me.FactorCaption.Name = ResourceStrings.LookupString(7270)
        Me.FactorCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FactorCaption.Size = New System.Drawing.Size(27, 16)
        Me.FactorCaption.TabIndex = 21
        Me.FactorCaption.Text = ResourceStrings.LookupString(7583)
        '
        'OffsetUnitLabel
        '
        Me.OffsetUnitLabel.AutoSize = True
        Me.OffsetUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.OffsetUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OffsetUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffsetUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OffsetUnitLabel.Location = New System.Drawing.Point(16, 128)
        Me.OffsetUnitLabel.Name = ResourceStrings.LookupString(7295)
        Me.OffsetUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OffsetUnitLabel.Size = New System.Drawing.Size(76, 13)
        Me.OffsetUnitLabel.TabIndex = 20
        Me.OffsetUnitLabel.Tag = ResourceStrings.LookupString(7280)
        Me.OffsetUnitLabel.Text = ResourceStrings.LookupString(7284)
        '
        'PercentUnitLabel
        '
        Me.PercentUnitLabel.AutoSize = True
        Me.PercentUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PercentUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PercentUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PercentUnitLabel.Location = New System.Drawing.Point(16, 152)
        Me.PercentUnitLabel.Name = ResourceStrings.LookupString(7236)
        Me.PercentUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PercentUnitLabel.Size = New System.Drawing.Size(80, 13)
        Me.PercentUnitLabel.TabIndex = 19
        Me.PercentUnitLabel.Tag = ResourceStrings.LookupString(8047)
        Me.PercentUnitLabel.Text = ResourceStrings.LookupString(8035)
        '
        'ThresholdUnitLabel
        '
        Me.ThresholdUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ThresholdUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThresholdUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThresholdUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThresholdUnitLabel.Location = New System.Drawing.Point(410, 143)
        Me.ThresholdUnitLabel.Name = ResourceStrings.LookupString(8060)
        Me.ThresholdUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThresholdUnitLabel.Size = New System.Drawing.Size(27, 16)
        Me.ThresholdUnitLabel.TabIndex = 18
        Me.ThresholdUnitLabel.Text = ResourceStrings.LookupString(7583)
        '
        'OptionsUnitLabel
        '
        Me.OptionsUnitLabel.AutoSize = True
        Me.OptionsUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionsUnitLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsUnitLabel.Location = New System.Drawing.Point(410, 23)
        Me.OptionsUnitLabel.Name = ResourceStrings.LookupString(8052)
        Me.OptionsUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsUnitLabel.Size = New System.Drawing.Size(22, 13)
        Me.OptionsUnitLabel.TabIndex = 17
        Me.OptionsUnitLabel.Text = ResourceStrings.LookupString(7635)
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SaveButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(369, 421)
        Me.SaveButton.Name = ResourceStrings.LookupString(7260)
        Me.SaveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveButton.Size = New System.Drawing.Size(88, 25)
        Me.SaveButton.TabIndex = 13
        Me.SaveButton.Tag = ResourceStrings.LookupString(8105)
        Me.SaveButton.Text = ResourceStrings.LookupString(8109)
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(39, 428)
        Me.HelpButton.Name = ResourceStrings.LookupString(8101)
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(65, 25)
        Me.HelpButton.TabIndex = 14
        Me.HelpButton.Text = ResourceStrings.LookupString(8125)
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(469, 462)
        Me.Controls.Add(Me.LimitsGroup)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(25336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(418, 298)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.LookupString(6557)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ResourceStrings.LookupString(6629)
        Me.Text = ResourceStrings.LookupString(7726)
        Me.TopMost = True
        Me.LimitsGroup.ResumeLayout(False)
        Me.LimitsGroup.PerformLayout()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
