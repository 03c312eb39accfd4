<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ParameterPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    Public _toolTip As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ModeRadioB = New System.Windows.Forms.RadioButton
        Me.ModeRadioA = New System.Windows.Forms.RadioButton
        Me.ModeGroup = New System.Windows.Forms.GroupBox
        Me.ModeTitleLabel = New System.Windows.Forms.Label
        Me.ValueCaptionLabel = New System.Windows.Forms.Label
        Me.ValueTextBox = New System.Windows.Forms.TextBox
        Me.ValueGroup = New System.Windows.Forms.GroupBox
        Me.InfoButton = New System.Windows.Forms.Button
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.RightUnitLabel = New System.Windows.Forms.Label
        Me.TagLabel = New System.Windows.Forms.Label
        Me.FirstNoteLabel = New System.Windows.Forms.Label
        Me.UnitLabelB = New System.Windows.Forms.Label
        Me.UnitLabelC = New System.Windows.Forms.Label
        Me.UnitLabelD = New System.Windows.Forms.Label
        Me.FieldCaptionLabel = New System.Windows.Forms.Label
        Me.InputBoxH = New System.Windows.Forms.TextBox
        Me.InputBoxG = New System.Windows.Forms.TextBox
        Me.InputBoxA = New System.Windows.Forms.TextBox
        Me.InputBoxB = New System.Windows.Forms.TextBox
        Me.ResultGroup = New System.Windows.Forms.GroupBox
        Me.ResultUnitLabel = New System.Windows.Forms.Label
        Me.ResultTitleLabel = New System.Windows.Forms.Label
        Me.ResultCaptionLabel = New System.Windows.Forms.Label
        Me.ResultUnitLabelB = New System.Windows.Forms.Label
        Me.ResultNameLabel = New System.Windows.Forms.Label
        Me.ResultUnitLabelC = New System.Windows.Forms.Label
        Me.ResultUnitLabelD = New System.Windows.Forms.Label
        Me.ResultCaptionLabelB = New System.Windows.Forms.Label
        Me.ComputeButton = New System.Windows.Forms.Button
        Me.InputBoxE = New System.Windows.Forms.TextBox
        Me.InputBoxF = New System.Windows.Forms.TextBox
        Me.InputBoxC = New System.Windows.Forms.TextBox
        Me.InputBoxD = New System.Windows.Forms.TextBox
        Me.OutputGroup = New System.Windows.Forms.GroupBox
        Me.OutputNoteLabel = New System.Windows.Forms.Label
        Me.OutputLabelA = New System.Windows.Forms.Label
        Me.OutputLabelB = New System.Windows.Forms.Label
        Me.OutputLabelC = New System.Windows.Forms.Label
        Me.OutputLabelD = New System.Windows.Forms.Label
        Me.OutputBoxA = New System.Windows.Forms.TextBox
        Me.OutputBoxB = New System.Windows.Forms.TextBox
        Me.OutputBoxC = New System.Windows.Forms.TextBox
        Me.OutputBoxD = New System.Windows.Forms.TextBox
        Me.OutputBoxE = New System.Windows.Forms.TextBox
        Me.SummaryGroup = New System.Windows.Forms.GroupBox
        Me.ResetButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.ModeGroup.SuspendLayout()
        Me.ValueGroup.SuspendLayout()
        Me.ResultGroup.SuspendLayout()
        Me.OutputGroup.SuspendLayout()
        Me.SummaryGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ModeRadioB
        '
        Me.ModeRadioB.AutoSize = True
        Me.ModeRadioB.BackColor = System.Drawing.SystemColors.Control
        Me.ModeRadioB.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeRadioB.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeRadioB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeRadioB.Location = New System.Drawing.Point(178, 18)
        Me.ModeRadioB.Name = ""
        Me.ModeRadioB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeRadioB.Size = New System.Drawing.Size(152, 17)
        Me.ModeRadioB.TabIndex = 1
        Me.ModeRadioB.TabStop = True
        Me.ModeRadioB.Tag = ""
        Me.ModeRadioB.Text = ""
        Me.ModeRadioB.UseVisualStyleBackColor = False
        '
        'ModeRadioA
        '
        Me.ModeRadioA.AutoSize = True
        Me.ModeRadioA.BackColor = System.Drawing.SystemColors.Control
        Me.ModeRadioA.Checked = True
        Me.ModeRadioA.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeRadioA.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeRadioA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeRadioA.Location = New System.Drawing.Point(23, 18)
        Me.ModeRadioA.Name = ""
        Me.ModeRadioA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeRadioA.Size = New System.Drawing.Size(123, 17)
        Me.ModeRadioA.TabIndex = 0
        Me.ModeRadioA.TabStop = True
        Me.ModeRadioA.Tag = ""
        Me.ModeRadioA.Text = ""
        Me.ModeRadioA.UseVisualStyleBackColor = False
        '
        'ModeGroup
        '
        Me.ModeGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ModeGroup.Controls.Add(Me.ModeRadioA)
        Me.ModeGroup.Controls.Add(Me.ModeRadioB)
        Me.ModeGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeGroup.Location = New System.Drawing.Point(3, 3)
        Me.ModeGroup.Name = ""
        Me.ModeGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ModeGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeGroup.Size = New System.Drawing.Size(360, 50)
        Me.ModeGroup.TabIndex = 57
        Me.ModeGroup.TabStop = False
        Me.ModeGroup.Tag = ""
        Me.ModeGroup.Text = ""
        '
        'ModeTitleLabel
        '
        Me.ModeTitleLabel.AutoSize = True
        Me.ModeTitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ModeTitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ModeTitleLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.ModeTitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeTitleLabel.Location = New System.Drawing.Point(20, 27)
        Me.ModeTitleLabel.Name = ""
        Me.ModeTitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeTitleLabel.Size = New System.Drawing.Size(79, 13)
        Me.ModeTitleLabel.TabIndex = 47
        Me.ModeTitleLabel.Tag = ""
        Me.ModeTitleLabel.Text = ""
        '
        'ValueCaptionLabel
        '
        Me.ValueCaptionLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ValueCaptionLabel.AutoSize = True
        Me.ValueCaptionLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ValueCaptionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ValueCaptionLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.ValueCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ValueCaptionLabel.Location = New System.Drawing.Point(207, 21)
        Me.ValueCaptionLabel.Name = ""
        Me.ValueCaptionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueCaptionLabel.Size = New System.Drawing.Size(44, 13)
        Me.ValueCaptionLabel.TabIndex = 48
        Me.ValueCaptionLabel.Text = ""
        '
        'ValueTextBox
        '
        Me.ValueTextBox.AcceptsReturn = True
        Me.ValueTextBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ValueTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ValueTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueTextBox.Font = New System.Drawing.Font("", 8.25!)
        Me.ValueTextBox.ForeColor = System.Drawing.Color.Black
        Me.ValueTextBox.Location = New System.Drawing.Point(262, 18)
        Me.ValueTextBox.MaxLength = 0
        Me.ValueTextBox.Name = ""
        Me.ValueTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueTextBox.Size = New System.Drawing.Size(55, 22)
        Me.ValueTextBox.TabIndex = 0
        Me.ValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueGroup
        '
        Me.ValueGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ValueGroup.Controls.Add(Me.ValueTextBox)
        Me.ValueGroup.Controls.Add(Me.ValueCaptionLabel)
        Me.ValueGroup.Controls.Add(Me.ModeTitleLabel)
        Me.ValueGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ValueGroup.Location = New System.Drawing.Point(3, 59)
        Me.ValueGroup.Name = ""
        Me.ValueGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ValueGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueGroup.Size = New System.Drawing.Size(360, 50)
        Me.ValueGroup.TabIndex = 56
        Me.ValueGroup.TabStop = False
        Me.ValueGroup.Tag = ""
        Me.ValueGroup.Text = ""
        '
        'InfoButton
        '
        Me.InfoButton.BackColor = System.Drawing.SystemColors.Control
        Me.InfoButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InfoButton.Location = New System.Drawing.Point(26, 575)
        Me.InfoButton.Name = ""
        Me.InfoButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoButton.Size = New System.Drawing.Size(65, 26)
        Me.InfoButton.TabIndex = 51
        Me.InfoButton.Text = ""
        Me.InfoButton.UseVisualStyleBackColor = True
        Me.InfoButton.Visible = False
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(20, 18)
        Me.TitleLabel.Name = ""
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(134, 13)
        Me.TitleLabel.TabIndex = 25
        Me.TitleLabel.Tag = ""
        Me.TitleLabel.Text = ""
        '
        'RightUnitLabel
        '
        Me.RightUnitLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.RightUnitLabel.AutoSize = True
        Me.RightUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RightUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightUnitLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.RightUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RightUnitLabel.Location = New System.Drawing.Point(313, 21)
        Me.RightUnitLabel.Name = ""
        Me.RightUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RightUnitLabel.Size = New System.Drawing.Size(22, 13)
        Me.RightUnitLabel.TabIndex = 26
        Me.RightUnitLabel.Text = ""
        '
        'TagLabel
        '
        Me.TagLabel.AutoSize = True
        Me.TagLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TagLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TagLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.TagLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TagLabel.Location = New System.Drawing.Point(20, 47)
        Me.TagLabel.Name = ""
        Me.TagLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TagLabel.Size = New System.Drawing.Size(124, 13)
        Me.TagLabel.TabIndex = 27
        Me.TagLabel.Tag = ""
        Me.TagLabel.Text = ""
        '
        'FirstNoteLabel
        '
        Me.FirstNoteLabel.AutoSize = True
        Me.FirstNoteLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirstNoteLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstNoteLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.FirstNoteLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstNoteLabel.Location = New System.Drawing.Point(20, 76)
        Me.FirstNoteLabel.Name = ""
        Me.FirstNoteLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstNoteLabel.Size = New System.Drawing.Size(108, 13)
        Me.FirstNoteLabel.TabIndex = 28
        Me.FirstNoteLabel.Tag = ""
        Me.FirstNoteLabel.Text = ""
        '
        'UnitLabelB
        '
        Me.UnitLabelB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.UnitLabelB.AutoSize = True
        Me.UnitLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelB.Font = New System.Drawing.Font("", 8.25!)
        Me.UnitLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelB.Location = New System.Drawing.Point(313, 79)
        Me.UnitLabelB.Name = ""
        Me.UnitLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelB.Size = New System.Drawing.Size(22, 13)
        Me.UnitLabelB.TabIndex = 29
        Me.UnitLabelB.Text = ""
        '
        'UnitLabelC
        '
        Me.UnitLabelC.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.UnitLabelC.AutoSize = True
        Me.UnitLabelC.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelC.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelC.Font = New System.Drawing.Font("", 8.25!)
        Me.UnitLabelC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelC.Location = New System.Drawing.Point(313, 50)
        Me.UnitLabelC.Name = ""
        Me.UnitLabelC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelC.Size = New System.Drawing.Size(22, 13)
        Me.UnitLabelC.TabIndex = 30
        Me.UnitLabelC.Text = ""
        '
        'UnitLabelD
        '
        Me.UnitLabelD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.UnitLabelD.AutoSize = True
        Me.UnitLabelD.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelD.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelD.Font = New System.Drawing.Font("", 8.25!)
        Me.UnitLabelD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelD.Location = New System.Drawing.Point(313, 108)
        Me.UnitLabelD.Name = ""
        Me.UnitLabelD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelD.Size = New System.Drawing.Size(25, 13)
        Me.UnitLabelD.TabIndex = 31
        Me.UnitLabelD.Text = ""
        '
        'FieldCaptionLabel
        '
        Me.FieldCaptionLabel.AutoSize = True
        Me.FieldCaptionLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FieldCaptionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FieldCaptionLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.FieldCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FieldCaptionLabel.Location = New System.Drawing.Point(20, 105)
        Me.FieldCaptionLabel.Name = ""
        Me.FieldCaptionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FieldCaptionLabel.Size = New System.Drawing.Size(168, 13)
        Me.FieldCaptionLabel.TabIndex = 32
        Me.FieldCaptionLabel.Tag = ""
        Me.FieldCaptionLabel.Text = ""
        '
        'InputBoxH
        '
        Me.InputBoxH.AcceptsReturn = True
        Me.InputBoxH.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxH.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxH.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxH.ForeColor = System.Drawing.Color.Black
        Me.InputBoxH.Location = New System.Drawing.Point(262, 76)
        Me.InputBoxH.MaxLength = 0
        Me.InputBoxH.Name = ""
        Me.InputBoxH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxH.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxH.TabIndex = 2
        Me.InputBoxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InputBoxG
        '
        Me.InputBoxG.AcceptsReturn = True
        Me.InputBoxG.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxG.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxG.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxG.ForeColor = System.Drawing.Color.Black
        Me.InputBoxG.Location = New System.Drawing.Point(262, 47)
        Me.InputBoxG.MaxLength = 0
        Me.InputBoxG.Name = ""
        Me.InputBoxG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxG.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxG.TabIndex = 1
        Me.InputBoxG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InputBoxA
        '
        Me.InputBoxA.AcceptsReturn = True
        Me.InputBoxA.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxA.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxA.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxA.ForeColor = System.Drawing.Color.Black
        Me.InputBoxA.Location = New System.Drawing.Point(262, 18)
        Me.InputBoxA.MaxLength = 0
        Me.InputBoxA.Name = ""
        Me.InputBoxA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxA.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxA.TabIndex = 0
        Me.InputBoxA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InputBoxB
        '
        Me.InputBoxB.AcceptsReturn = True
        Me.InputBoxB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxB.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxB.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxB.ForeColor = System.Drawing.Color.Black
        Me.InputBoxB.Location = New System.Drawing.Point(262, 105)
        Me.InputBoxB.MaxLength = 0
        Me.InputBoxB.Name = ""
        Me.InputBoxB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxB.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxB.TabIndex = 3
        Me.InputBoxB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ResultGroup
        '
        Me.ResultGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ResultGroup.Controls.Add(Me.InputBoxB)
        Me.ResultGroup.Controls.Add(Me.InputBoxA)
        Me.ResultGroup.Controls.Add(Me.InputBoxG)
        Me.ResultGroup.Controls.Add(Me.InputBoxH)
        Me.ResultGroup.Controls.Add(Me.FieldCaptionLabel)
        Me.ResultGroup.Controls.Add(Me.UnitLabelD)
        Me.ResultGroup.Controls.Add(Me.UnitLabelC)
        Me.ResultGroup.Controls.Add(Me.UnitLabelB)
        Me.ResultGroup.Controls.Add(Me.FirstNoteLabel)
        Me.ResultGroup.Controls.Add(Me.TagLabel)
        Me.ResultGroup.Controls.Add(Me.RightUnitLabel)
        Me.ResultGroup.Controls.Add(Me.TitleLabel)
        Me.ResultGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultGroup.Location = New System.Drawing.Point(3, 287)
        Me.ResultGroup.Name = ""
        Me.ResultGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ResultGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultGroup.Size = New System.Drawing.Size(360, 135)
        Me.ResultGroup.TabIndex = 53
        Me.ResultGroup.TabStop = False
        Me.ResultGroup.Tag = ""
        Me.ResultGroup.Text = ""
        '
        'ResultUnitLabel
        '
        Me.ResultUnitLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ResultUnitLabel.AutoSize = True
        Me.ResultUnitLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ResultUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultUnitLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultUnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultUnitLabel.Location = New System.Drawing.Point(313, 108)
        Me.ResultUnitLabel.Name = ""
        Me.ResultUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultUnitLabel.Size = New System.Drawing.Size(17, 13)
        Me.ResultUnitLabel.TabIndex = 33
        Me.ResultUnitLabel.Text = ""
        '
        'ResultTitleLabel
        '
        Me.ResultTitleLabel.AutoSize = True
        Me.ResultTitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ResultTitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultTitleLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultTitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultTitleLabel.Location = New System.Drawing.Point(20, 114)
        Me.ResultTitleLabel.Name = ""
        Me.ResultTitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultTitleLabel.Size = New System.Drawing.Size(136, 13)
        Me.ResultTitleLabel.TabIndex = 34
        Me.ResultTitleLabel.Tag = ""
        Me.ResultTitleLabel.Text = ""
        '
        'ResultCaptionLabel
        '
        Me.ResultCaptionLabel.AutoSize = True
        Me.ResultCaptionLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ResultCaptionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultCaptionLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultCaptionLabel.Location = New System.Drawing.Point(20, 85)
        Me.ResultCaptionLabel.Name = ""
        Me.ResultCaptionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultCaptionLabel.Size = New System.Drawing.Size(106, 13)
        Me.ResultCaptionLabel.TabIndex = 35
        Me.ResultCaptionLabel.Tag = ""
        Me.ResultCaptionLabel.Text = ""
        '
        'ResultUnitLabelB
        '
        Me.ResultUnitLabelB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ResultUnitLabelB.AutoSize = True
        Me.ResultUnitLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.ResultUnitLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultUnitLabelB.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultUnitLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultUnitLabelB.Location = New System.Drawing.Point(313, 76)
        Me.ResultUnitLabelB.Name = ""
        Me.ResultUnitLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultUnitLabelB.Size = New System.Drawing.Size(35, 13)
        Me.ResultUnitLabelB.TabIndex = 36
        Me.ResultUnitLabelB.Text = ""
        '
        'ResultNameLabel
        '
        Me.ResultNameLabel.AutoSize = True
        Me.ResultNameLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ResultNameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultNameLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultNameLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultNameLabel.Location = New System.Drawing.Point(20, 27)
        Me.ResultNameLabel.Name = ""
        Me.ResultNameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultNameLabel.Size = New System.Drawing.Size(158, 13)
        Me.ResultNameLabel.TabIndex = 37
        Me.ResultNameLabel.Tag = ""
        Me.ResultNameLabel.Text = ""
        '
        'ResultUnitLabelC
        '
        Me.ResultUnitLabelC.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ResultUnitLabelC.AutoSize = True
        Me.ResultUnitLabelC.BackColor = System.Drawing.SystemColors.Control
        Me.ResultUnitLabelC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultUnitLabelC.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultUnitLabelC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultUnitLabelC.Location = New System.Drawing.Point(313, 21)
        Me.ResultUnitLabelC.Name = ""
        Me.ResultUnitLabelC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultUnitLabelC.Size = New System.Drawing.Size(22, 13)
        Me.ResultUnitLabelC.TabIndex = 38
        Me.ResultUnitLabelC.Text = ""
        '
        'ResultUnitLabelD
        '
        Me.ResultUnitLabelD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ResultUnitLabelD.AutoSize = True
        Me.ResultUnitLabelD.BackColor = System.Drawing.SystemColors.Control
        Me.ResultUnitLabelD.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultUnitLabelD.Font = New System.Drawing.Font("", 8.25!)
        Me.ResultUnitLabelD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultUnitLabelD.Location = New System.Drawing.Point(313, 50)
        Me.ResultUnitLabelD.Name = ""
        Me.ResultUnitLabelD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultUnitLabelD.Size = New System.Drawing.Size(22, 13)
        Me.ResultUnitLabelD.TabIndex = 39
        Me.ResultUnitLabelD.Text = ""
        '
        'ResultCaptionLabelB
        '
        Me.ResultCaptionLabelB.AutoSize = True
        Me.ResultCaptionLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.ResultCaptionLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultCaptionLabelB.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultCaptionLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultCaptionLabelB.Location = New System.Drawing.Point(20, 56)
        Me.ResultCaptionLabelB.Name = ""
        Me.ResultCaptionLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultCaptionLabelB.Size = New System.Drawing.Size(26, 13)
        Me.ResultCaptionLabelB.TabIndex = 40
        Me.ResultCaptionLabelB.Tag = ""
        Me.ResultCaptionLabelB.Text = ""
        '
        'ComputeButton
        '
        Me.ComputeButton.BackColor = System.Drawing.SystemColors.Control
        Me.ComputeButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComputeButton.Font = New System.Drawing.Font("", 8.25!)
        Me.ComputeButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComputeButton.Location = New System.Drawing.Point(217, 105)
        Me.ComputeButton.Name = ""
        Me.ComputeButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComputeButton.Size = New System.Drawing.Size(34, 22)
        Me.ComputeButton.TabIndex = 17
        Me.ComputeButton.Tag = ""
        Me.ComputeButton.Text = ""
        Me.ComputeButton.UseVisualStyleBackColor = True
        '
        'InputBoxE
        '
        Me.InputBoxE.AcceptsReturn = True
        Me.InputBoxE.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxE.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxE.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxE.ForeColor = System.Drawing.Color.Black
        Me.InputBoxE.Location = New System.Drawing.Point(262, 105)
        Me.InputBoxE.MaxLength = 0
        Me.InputBoxE.Name = ""
        Me.InputBoxE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxE.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxE.TabIndex = 3
        Me.InputBoxE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InputBoxF
        '
        Me.InputBoxF.AcceptsReturn = True
        Me.InputBoxF.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxF.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxF.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxF.ForeColor = System.Drawing.Color.Black
        Me.InputBoxF.Location = New System.Drawing.Point(262, 76)
        Me.InputBoxF.MaxLength = 0
        Me.InputBoxF.Name = ""
        Me.InputBoxF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxF.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxF.TabIndex = 2
        Me.InputBoxF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InputBoxC
        '
        Me.InputBoxC.AcceptsReturn = True
        Me.InputBoxC.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxC.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxC.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxC.ForeColor = System.Drawing.Color.Black
        Me.InputBoxC.Location = New System.Drawing.Point(262, 18)
        Me.InputBoxC.MaxLength = 0
        Me.InputBoxC.Name = ""
        Me.InputBoxC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxC.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxC.TabIndex = 0
        Me.InputBoxC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InputBoxD
        '
        Me.InputBoxD.AcceptsReturn = True
        Me.InputBoxD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.InputBoxD.BackColor = System.Drawing.SystemColors.Window
        Me.InputBoxD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBoxD.Font = New System.Drawing.Font("", 8.25!)
        Me.InputBoxD.ForeColor = System.Drawing.Color.Black
        Me.InputBoxD.Location = New System.Drawing.Point(262, 47)
        Me.InputBoxD.MaxLength = 0
        Me.InputBoxD.Name = ""
        Me.InputBoxD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBoxD.Size = New System.Drawing.Size(50, 22)
        Me.InputBoxD.TabIndex = 1
        Me.InputBoxD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputGroup
        '
        Me.OutputGroup.BackColor = System.Drawing.SystemColors.Control
        Me.OutputGroup.Controls.Add(Me.InputBoxD)
        Me.OutputGroup.Controls.Add(Me.InputBoxC)
        Me.OutputGroup.Controls.Add(Me.InputBoxF)
        Me.OutputGroup.Controls.Add(Me.InputBoxE)
        Me.OutputGroup.Controls.Add(Me.ComputeButton)
        Me.OutputGroup.Controls.Add(Me.ResultCaptionLabelB)
        Me.OutputGroup.Controls.Add(Me.ResultUnitLabelD)
        Me.OutputGroup.Controls.Add(Me.ResultUnitLabelC)
        Me.OutputGroup.Controls.Add(Me.ResultNameLabel)
        Me.OutputGroup.Controls.Add(Me.ResultUnitLabelB)
        Me.OutputGroup.Controls.Add(Me.ResultCaptionLabel)
        Me.OutputGroup.Controls.Add(Me.ResultTitleLabel)
        Me.OutputGroup.Controls.Add(Me.ResultUnitLabel)
        Me.OutputGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputGroup.Location = New System.Drawing.Point(3, 428)
        Me.OutputGroup.Name = ""
        Me.OutputGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.OutputGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputGroup.Size = New System.Drawing.Size(360, 141)
        Me.OutputGroup.TabIndex = 54
        Me.OutputGroup.TabStop = False
        Me.OutputGroup.Tag = ""
        Me.OutputGroup.Text = ""
        '
        'OutputNoteLabel
        '
        Me.OutputNoteLabel.AutoSize = True
        Me.OutputNoteLabel.BackColor = System.Drawing.SystemColors.Control
        Me.OutputNoteLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutputNoteLabel.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputNoteLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputNoteLabel.Location = New System.Drawing.Point(20, 85)
        Me.OutputNoteLabel.Name = ""
        Me.OutputNoteLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputNoteLabel.Size = New System.Drawing.Size(132, 13)
        Me.OutputNoteLabel.TabIndex = 41
        Me.OutputNoteLabel.Tag = ""
        Me.OutputNoteLabel.Text = ""
        '
        'OutputLabelA
        '
        Me.OutputLabelA.AutoSize = True
        Me.OutputLabelA.BackColor = System.Drawing.SystemColors.Control
        Me.OutputLabelA.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutputLabelA.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputLabelA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputLabelA.Location = New System.Drawing.Point(20, 56)
        Me.OutputLabelA.Name = ""
        Me.OutputLabelA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputLabelA.Size = New System.Drawing.Size(69, 13)
        Me.OutputLabelA.TabIndex = 42
        Me.OutputLabelA.Tag = ""
        Me.OutputLabelA.Text = ""
        '
        'OutputLabelB
        '
        Me.OutputLabelB.AutoSize = True
        Me.OutputLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.OutputLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutputLabelB.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputLabelB.Location = New System.Drawing.Point(20, 27)
        Me.OutputLabelB.Name = ""
        Me.OutputLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputLabelB.Size = New System.Drawing.Size(76, 13)
        Me.OutputLabelB.TabIndex = 43
        Me.OutputLabelB.Tag = ""
        Me.OutputLabelB.Text = ""
        '
        'OutputLabelC
        '
        Me.OutputLabelC.AutoSize = True
        Me.OutputLabelC.BackColor = System.Drawing.SystemColors.Control
        Me.OutputLabelC.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutputLabelC.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputLabelC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputLabelC.Location = New System.Drawing.Point(20, 115)
        Me.OutputLabelC.Name = ""
        Me.OutputLabelC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputLabelC.Size = New System.Drawing.Size(181, 13)
        Me.OutputLabelC.TabIndex = 44
        Me.OutputLabelC.Tag = ""
        Me.OutputLabelC.Text = ""
        '
        'OutputLabelD
        '
        Me.OutputLabelD.AutoSize = True
        Me.OutputLabelD.BackColor = System.Drawing.SystemColors.Control
        Me.OutputLabelD.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutputLabelD.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputLabelD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutputLabelD.Location = New System.Drawing.Point(20, 144)
        Me.OutputLabelD.Name = ""
        Me.OutputLabelD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputLabelD.Size = New System.Drawing.Size(166, 13)
        Me.OutputLabelD.TabIndex = 45
        Me.OutputLabelD.Tag = ""
        Me.OutputLabelD.Text = ""
        '
        'OutputBoxA
        '
        Me.OutputBoxA.AcceptsReturn = True
        Me.OutputBoxA.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.OutputBoxA.BackColor = System.Drawing.SystemColors.Window
        Me.OutputBoxA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OutputBoxA.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputBoxA.ForeColor = System.Drawing.Color.Black
        Me.OutputBoxA.Location = New System.Drawing.Point(262, 76)
        Me.OutputBoxA.MaxLength = 0
        Me.OutputBoxA.Name = ""
        Me.OutputBoxA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputBoxA.Size = New System.Drawing.Size(50, 22)
        Me.OutputBoxA.TabIndex = 2
        Me.OutputBoxA.Text = ""
        Me.OutputBoxA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputBoxB
        '
        Me.OutputBoxB.AcceptsReturn = True
        Me.OutputBoxB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.OutputBoxB.BackColor = System.Drawing.SystemColors.Window
        Me.OutputBoxB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OutputBoxB.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputBoxB.ForeColor = System.Drawing.Color.Black
        Me.OutputBoxB.Location = New System.Drawing.Point(262, 47)
        Me.OutputBoxB.MaxLength = 0
        Me.OutputBoxB.Name = ""
        Me.OutputBoxB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputBoxB.Size = New System.Drawing.Size(50, 22)
        Me.OutputBoxB.TabIndex = 1
        Me.OutputBoxB.Text = ""
        Me.OutputBoxB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputBoxC
        '
        Me.OutputBoxC.AcceptsReturn = True
        Me.OutputBoxC.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.OutputBoxC.BackColor = System.Drawing.SystemColors.Window
        Me.OutputBoxC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OutputBoxC.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputBoxC.ForeColor = System.Drawing.Color.Black
        Me.OutputBoxC.Location = New System.Drawing.Point(262, 18)
        Me.OutputBoxC.MaxLength = 0
        Me.OutputBoxC.Name = ""
        Me.OutputBoxC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputBoxC.Size = New System.Drawing.Size(50, 22)
        Me.OutputBoxC.TabIndex = 0
        Me.OutputBoxC.Text = ""
        Me.OutputBoxC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputBoxD
        '
        Me.OutputBoxD.AcceptsReturn = True
        Me.OutputBoxD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.OutputBoxD.BackColor = System.Drawing.SystemColors.Window
        Me.OutputBoxD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OutputBoxD.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputBoxD.ForeColor = System.Drawing.Color.Black
        Me.OutputBoxD.Location = New System.Drawing.Point(262, 106)
        Me.OutputBoxD.MaxLength = 0
        Me.OutputBoxD.Name = ""
        Me.OutputBoxD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputBoxD.Size = New System.Drawing.Size(50, 22)
        Me.OutputBoxD.TabIndex = 3
        Me.OutputBoxD.Text = ""
        Me.OutputBoxD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputBoxE
        '
        Me.OutputBoxE.AcceptsReturn = True
        Me.OutputBoxE.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.OutputBoxE.BackColor = System.Drawing.SystemColors.Window
        Me.OutputBoxE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OutputBoxE.Font = New System.Drawing.Font("", 8.25!)
        Me.OutputBoxE.ForeColor = System.Drawing.Color.Black
        Me.OutputBoxE.Location = New System.Drawing.Point(262, 135)
        Me.OutputBoxE.MaxLength = 0
        Me.OutputBoxE.Name = ""
        Me.OutputBoxE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutputBoxE.Size = New System.Drawing.Size(50, 22)
        Me.OutputBoxE.TabIndex = 4
        Me.OutputBoxE.Text = ""
        Me.OutputBoxE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SummaryGroup
        '
        Me.SummaryGroup.BackColor = System.Drawing.SystemColors.Control
        Me.SummaryGroup.Controls.Add(Me.OutputBoxE)
        Me.SummaryGroup.Controls.Add(Me.OutputBoxD)
        Me.SummaryGroup.Controls.Add(Me.OutputBoxC)
        Me.SummaryGroup.Controls.Add(Me.OutputBoxB)
        Me.SummaryGroup.Controls.Add(Me.OutputBoxA)
        Me.SummaryGroup.Controls.Add(Me.OutputLabelD)
        Me.SummaryGroup.Controls.Add(Me.OutputLabelC)
        Me.SummaryGroup.Controls.Add(Me.OutputLabelB)
        Me.SummaryGroup.Controls.Add(Me.OutputLabelA)
        Me.SummaryGroup.Controls.Add(Me.OutputNoteLabel)
        Me.SummaryGroup.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SummaryGroup.Location = New System.Drawing.Point(3, 115)
        Me.SummaryGroup.Name = ""
        Me.SummaryGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.SummaryGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SummaryGroup.Size = New System.Drawing.Size(360, 170)
        Me.SummaryGroup.TabIndex = 55
        Me.SummaryGroup.TabStop = False
        Me.SummaryGroup.Tag = ""
        Me.SummaryGroup.Text = ""
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(196, 575)
        Me.ResetButton.Name = ""
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 2
        Me.ResetButton.Tag = ""
        Me.ResetButton.Text = ""
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(292, 575)
        Me.CloseButton.Name = ""
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(59, 26)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Tag = ""
        Me.CloseButton.Text = ""
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ParameterPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 30)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.SummaryGroup)
        Me.Controls.Add(Me.OutputGroup)
        Me.Controls.Add(Me.ResultGroup)
        Me.Controls.Add(Me.InfoButton)
        Me.Controls.Add(Me.ValueGroup)
        Me.Controls.Add(Me.ModeGroup)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ClassImpostazioneBox_Vista"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(370, 617)
        Me.ModeGroup.ResumeLayout(False)
        Me.ModeGroup.PerformLayout()
        Me.ValueGroup.ResumeLayout(False)
        Me.ValueGroup.PerformLayout()
        Me.ResultGroup.ResumeLayout(False)
        Me.ResultGroup.PerformLayout()
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputGroup.PerformLayout()
        Me.SummaryGroup.ResumeLayout(False)
        Me.SummaryGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#Region "Proprietà"
    Public WithEvents ModeRadioB As System.Windows.Forms.RadioButton
    Public WithEvents ModeRadioA As System.Windows.Forms.RadioButton
    Public WithEvents ModeGroup As System.Windows.Forms.GroupBox
    Public WithEvents ModeTitleLabel As System.Windows.Forms.Label
    Public WithEvents ValueCaptionLabel As System.Windows.Forms.Label
    Public WithEvents ValueTextBox As System.Windows.Forms.TextBox
    Public WithEvents ValueGroup As System.Windows.Forms.GroupBox
    Public WithEvents InfoButton As System.Windows.Forms.Button
    Public WithEvents TitleLabel As System.Windows.Forms.Label
    Public WithEvents RightUnitLabel As System.Windows.Forms.Label
    Public WithEvents TagLabel As System.Windows.Forms.Label
    Public WithEvents FirstNoteLabel As System.Windows.Forms.Label
    Public WithEvents UnitLabelB As System.Windows.Forms.Label
    Public WithEvents UnitLabelC As System.Windows.Forms.Label
    Public WithEvents UnitLabelD As System.Windows.Forms.Label
    Public WithEvents FieldCaptionLabel As System.Windows.Forms.Label
    Public WithEvents InputBoxH As System.Windows.Forms.TextBox
    Public WithEvents InputBoxG As System.Windows.Forms.TextBox
    Public WithEvents InputBoxA As System.Windows.Forms.TextBox
    Public WithEvents InputBoxB As System.Windows.Forms.TextBox
    Public WithEvents ResultGroup As System.Windows.Forms.GroupBox
    Public WithEvents ResultUnitLabel As System.Windows.Forms.Label
    Public WithEvents ResultTitleLabel As System.Windows.Forms.Label
    Public WithEvents ResultCaptionLabel As System.Windows.Forms.Label
    Public WithEvents ResultUnitLabelB As System.Windows.Forms.Label
    Public WithEvents ResultNameLabel As System.Windows.Forms.Label
    Public WithEvents ResultUnitLabelC As System.Windows.Forms.Label
    Public WithEvents ResultUnitLabelD As System.Windows.Forms.Label
    Public WithEvents ResultCaptionLabelB As System.Windows.Forms.Label
    Public WithEvents ComputeButton As System.Windows.Forms.Button
    Public WithEvents InputBoxE As System.Windows.Forms.TextBox
    Public WithEvents InputBoxF As System.Windows.Forms.TextBox
    Public WithEvents InputBoxC As System.Windows.Forms.TextBox
    Public WithEvents InputBoxD As System.Windows.Forms.TextBox
    Public WithEvents OutputGroup As System.Windows.Forms.GroupBox
    Public WithEvents OutputNoteLabel As System.Windows.Forms.Label
    Public WithEvents OutputLabelA As System.Windows.Forms.Label
    Public WithEvents OutputLabelB As System.Windows.Forms.Label
    Public WithEvents OutputLabelC As System.Windows.Forms.Label
    Public WithEvents OutputLabelD As System.Windows.Forms.Label
    Public WithEvents OutputBoxA As System.Windows.Forms.TextBox
    Public WithEvents OutputBoxB As System.Windows.Forms.TextBox
    Public WithEvents OutputBoxC As System.Windows.Forms.TextBox
    Public WithEvents OutputBoxD As System.Windows.Forms.TextBox
    Public WithEvents OutputBoxE As System.Windows.Forms.TextBox
    Public WithEvents SummaryGroup As System.Windows.Forms.GroupBox
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Public WithEvents CloseButton As System.Windows.Forms.Button
#End Region

End Class
