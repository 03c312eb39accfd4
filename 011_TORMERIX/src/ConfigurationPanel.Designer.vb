<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigurationPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public Tooltip As System.Windows.Forms.ToolTip
    Public WithEvents CopyButton As System.Windows.Forms.Button
    Public WithEvents CloseButton As System.Windows.Forms.Button
    Public WithEvents LeftMarginBox As System.Windows.Forms.TextBox
    Public WithEvents TopMarginBox As System.Windows.Forms.TextBox
    Public WithEvents BottomMarginBox As System.Windows.Forms.TextBox
    Public WithEvents RightMarginBox As System.Windows.Forms.TextBox
    Public WithEvents TitleBox As System.Windows.Forms.TextBox
    Public WithEvents GapBox As System.Windows.Forms.TextBox
    Public WithEvents FooterBox As System.Windows.Forms.TextBox
    Public WithEvents LeftMarginLabel As System.Windows.Forms.Label
    Public WithEvents TopMarginLabel As System.Windows.Forms.Label
    Public WithEvents BottomMarginLabel As System.Windows.Forms.Label
    Public WithEvents UnitLabelK As System.Windows.Forms.Label
    Public WithEvents RightMarginLabel As System.Windows.Forms.Label
    Public WithEvents UnitLabelL As System.Windows.Forms.Label
    Public WithEvents TitleLabel As System.Windows.Forms.Label
    Public WithEvents GapLabel As System.Windows.Forms.Label
    Public WithEvents FooterLabel As System.Windows.Forms.Label
    Public WithEvents UnitLabelA As System.Windows.Forms.Label
    Public WithEvents UnitLabelB As System.Windows.Forms.Label
    Public WithEvents UnitLabelC As System.Windows.Forms.Label
    Public WithEvents UnitLabelD As System.Windows.Forms.Label
    Public WithEvents UnitLabelE As System.Windows.Forms.Label
    Public WithEvents UnitLabelF As System.Windows.Forms.Label
    Public WithEvents UnitLabelG As System.Windows.Forms.Label
    Public WithEvents UnitLabelH As System.Windows.Forms.Label
    Public WithEvents UnitLabelI As System.Windows.Forms.Label
    Public WithEvents UnitLabelJ As System.Windows.Forms.Label
    Public WithEvents ValuesGroup As System.Windows.Forms.GroupBox
    Public WithEvents FirstModeRadio As System.Windows.Forms.RadioButton
    Public WithEvents SecondModeRadio As System.Windows.Forms.RadioButton
    Public WithEvents ThirdModeRadio As System.Windows.Forms.RadioButton
    Public WithEvents FourthModeRadio As System.Windows.Forms.RadioButton
    Public WithEvents ModeGroup As System.Windows.Forms.GroupBox
    Public WithEvents HelpButton As System.Windows.Forms.Button
    Public WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Public WithEvents CancelButton As System.Windows.Forms.Button
    'Da notare: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigurationPanel))
        Me.Tooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CopyButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ValuesGroup = New System.Windows.Forms.GroupBox()
        Me.LeftMarginBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelE = New System.Windows.Forms.Label()
        Me.UnitLabelB = New System.Windows.Forms.Label()
        Me.TopMarginBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelC = New System.Windows.Forms.Label()
        Me.UnitLabelA = New System.Windows.Forms.Label()
        Me.BottomMarginBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelD = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.RightMarginBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelF = New System.Windows.Forms.Label()
        Me.GapLabel = New System.Windows.Forms.Label()
        Me.TitleBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelG = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.GapBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelH = New System.Windows.Forms.Label()
        Me.UnitLabelL = New System.Windows.Forms.Label()
        Me.FooterBox = New System.Windows.Forms.TextBox()
        Me.UnitLabelI = New System.Windows.Forms.Label()
        Me.RightMarginLabel = New System.Windows.Forms.Label()
        Me.LeftMarginLabel = New System.Windows.Forms.Label()
        Me.UnitLabelJ = New System.Windows.Forms.Label()
        Me.UnitLabelK = New System.Windows.Forms.Label()
        Me.TopMarginLabel = New System.Windows.Forms.Label()
        Me.BottomMarginLabel = New System.Windows.Forms.Label()
        Me.ModeGroup = New System.Windows.Forms.GroupBox()
        Me.FirstModeRadio = New System.Windows.Forms.RadioButton()
        Me.ThirdModeRadio = New System.Windows.Forms.RadioButton()
        Me.SecondModeRadio = New System.Windows.Forms.RadioButton()
        Me.FourthModeRadio = New System.Windows.Forms.RadioButton()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.ValuesGroup.SuspendLayout()
        Me.ModeGroup.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CopyButton
        '
        Me.CopyButton.BackColor = System.Drawing.SystemColors.Control
        Me.CopyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyButton.Location = New System.Drawing.Point(39, 532)
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyButton.Size = New System.Drawing.Size(50, 25)
        Me.CopyButton.TabIndex = 32
        Me.CopyButton.Text = "OK"
        Me.CopyButton.UseVisualStyleBackColor = True
        Me.CopyButton.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(215, 465)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(70, 25)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Tag = "1500"
        Me.CloseButton.Text = "&OK"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ValuesGroup
        '
        Me.ValuesGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ValuesGroup.Controls.Add(Me.LeftMarginBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelE)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelB)
        Me.ValuesGroup.Controls.Add(Me.TopMarginBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelC)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelA)
        Me.ValuesGroup.Controls.Add(Me.BottomMarginBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelD)
        Me.ValuesGroup.Controls.Add(Me.FooterLabel)
        Me.ValuesGroup.Controls.Add(Me.RightMarginBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelF)
        Me.ValuesGroup.Controls.Add(Me.GapLabel)
        Me.ValuesGroup.Controls.Add(Me.TitleBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelG)
        Me.ValuesGroup.Controls.Add(Me.TitleLabel)
        Me.ValuesGroup.Controls.Add(Me.GapBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelH)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelL)
        Me.ValuesGroup.Controls.Add(Me.FooterBox)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelI)
        Me.ValuesGroup.Controls.Add(Me.RightMarginLabel)
        Me.ValuesGroup.Controls.Add(Me.LeftMarginLabel)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelJ)
        Me.ValuesGroup.Controls.Add(Me.UnitLabelK)
        Me.ValuesGroup.Controls.Add(Me.TopMarginLabel)
        Me.ValuesGroup.Controls.Add(Me.BottomMarginLabel)
        Me.ValuesGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValuesGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ValuesGroup.Location = New System.Drawing.Point(4, 223)
        Me.ValuesGroup.Name = "ValuesGroup"
        Me.ValuesGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ValuesGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValuesGroup.Size = New System.Drawing.Size(352, 236)
        Me.ValuesGroup.TabIndex = 19
        Me.ValuesGroup.TabStop = False
        Me.ValuesGroup.Tag = "2500"
        Me.ValuesGroup.Text = "In elevazione"
        '
        'LeftMarginBox
        '
        Me.LeftMarginBox.AcceptsReturn = True
        Me.LeftMarginBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LeftMarginBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.LeftMarginBox.ForeColor = System.Drawing.Color.Black
        Me.LeftMarginBox.Location = New System.Drawing.Point(244, 87)
        Me.LeftMarginBox.MaxLength = 0
        Me.LeftMarginBox.Name = "LeftMarginBox"
        Me.LeftMarginBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LeftMarginBox.Size = New System.Drawing.Size(50, 22)
        Me.LeftMarginBox.TabIndex = 2
        '
        'UnitLabelE
        '
        Me.UnitLabelE.AutoSize = True
        Me.UnitLabelE.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelE.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelE.Location = New System.Drawing.Point(15, 32)
        Me.UnitLabelE.Name = "UnitLabelE"
        Me.UnitLabelE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelE.Size = New System.Drawing.Size(113, 13)
        Me.UnitLabelE.TabIndex = 5
        Me.UnitLabelE.Tag = "1509"
        Me.UnitLabelE.Text = "Spazio tra le colonne "
        '
        'UnitLabelB
        '
        Me.UnitLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelB.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelB.Location = New System.Drawing.Point(301, 206)
        Me.UnitLabelB.Name = "UnitLabelB"
        Me.UnitLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelB.Size = New System.Drawing.Size(27, 14)
        Me.UnitLabelB.TabIndex = 30
        Me.UnitLabelB.Text = "(m)"
        '
        'TopMarginBox
        '
        Me.TopMarginBox.AcceptsReturn = True
        Me.TopMarginBox.BackColor = System.Drawing.SystemColors.Window
        Me.TopMarginBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TopMarginBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TopMarginBox.ForeColor = System.Drawing.Color.Black
        Me.TopMarginBox.Location = New System.Drawing.Point(244, 58)
        Me.TopMarginBox.MaxLength = 0
        Me.TopMarginBox.Name = "TopMarginBox"
        Me.TopMarginBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopMarginBox.Size = New System.Drawing.Size(50, 22)
        Me.TopMarginBox.TabIndex = 1
        Me.TopMarginBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabelC
        '
        Me.UnitLabelC.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelC.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelC.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelC.Location = New System.Drawing.Point(301, 177)
        Me.UnitLabelC.Name = "UnitLabelC"
        Me.UnitLabelC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelC.Size = New System.Drawing.Size(27, 14)
        Me.UnitLabelC.TabIndex = 27
        Me.UnitLabelC.Text = "(m)"
        '
        'UnitLabelA
        '
        Me.UnitLabelA.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelA.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelA.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelA.Location = New System.Drawing.Point(15, 206)
        Me.UnitLabelA.Name = "UnitLabelA"
        Me.UnitLabelA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelA.Size = New System.Drawing.Size(186, 20)
        Me.UnitLabelA.TabIndex = 28
        Me.UnitLabelA.Tag = "1520"
        Me.UnitLabelA.Text = "Numero di civici prima del terreno "
        '
        'BottomMarginBox
        '
        Me.BottomMarginBox.AcceptsReturn = True
        Me.BottomMarginBox.BackColor = System.Drawing.SystemColors.Window
        Me.BottomMarginBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BottomMarginBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BottomMarginBox.ForeColor = System.Drawing.Color.Black
        Me.BottomMarginBox.Location = New System.Drawing.Point(244, 203)
        Me.BottomMarginBox.MaxLength = 0
        Me.BottomMarginBox.Name = "BottomMarginBox"
        Me.BottomMarginBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomMarginBox.Size = New System.Drawing.Size(50, 22)
        Me.BottomMarginBox.TabIndex = 6
        Me.BottomMarginBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabelD
        '
        Me.UnitLabelD.AutoSize = True
        Me.UnitLabelD.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelD.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelD.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelD.Location = New System.Drawing.Point(15, 177)
        Me.UnitLabelD.Name = "UnitLabelD"
        Me.UnitLabelD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelD.Size = New System.Drawing.Size(119, 13)
        Me.UnitLabelD.TabIndex = 24
        Me.UnitLabelD.Tag = "1510"
        Me.UnitLabelD.Text = "Spostamento trasversale"
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FooterLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FooterLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterLabel.Location = New System.Drawing.Point(15, 61)
        Me.FooterLabel.Name = "FooterLabel"
        Me.FooterLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FooterLabel.Size = New System.Drawing.Size(150, 13)
        Me.FooterLabel.TabIndex = 9
        Me.FooterLabel.Tag = "1508|"
        Me.FooterLabel.Text = ResourceStrings.LookupString(65125)
        '
        'RightMarginBox
        '
        Me.RightMarginBox.AcceptsReturn = True
        Me.RightMarginBox.BackColor = System.Drawing.SystemColors.Window
        Me.RightMarginBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RightMarginBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.RightMarginBox.ForeColor = System.Drawing.Color.Black
        Me.RightMarginBox.Location = New System.Drawing.Point(244, 174)
        Me.RightMarginBox.MaxLength = 0
        Me.RightMarginBox.Name = "RightMarginBox"
        Me.RightMarginBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RightMarginBox.Size = New System.Drawing.Size(50, 22)
        Me.RightMarginBox.TabIndex = 5
        Me.RightMarginBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabelF
        '
        Me.UnitLabelF.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelF.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelF.Location = New System.Drawing.Point(301, 32)
        Me.UnitLabelF.Name = "UnitLabelF"
        Me.UnitLabelF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelF.Size = New System.Drawing.Size(27, 14)
        Me.UnitLabelF.TabIndex = 8
        Me.UnitLabelF.Text = "(m)"
        '
        'GapLabel
        '
        Me.GapLabel.BackColor = System.Drawing.SystemColors.Control
        Me.GapLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GapLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GapLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GapLabel.Location = New System.Drawing.Point(301, 61)
        Me.GapLabel.Name = "GapLabel"
        Me.GapLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GapLabel.Size = New System.Drawing.Size(27, 14)
        Me.GapLabel.TabIndex = 12
        Me.GapLabel.Text = "(m)"
        '
        'TitleBox
        '
        Me.TitleBox.AcceptsReturn = True
        Me.TitleBox.BackColor = System.Drawing.SystemColors.Window
        Me.TitleBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TitleBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TitleBox.ForeColor = System.Drawing.Color.Black
        Me.TitleBox.Location = New System.Drawing.Point(244, 29)
        Me.TitleBox.MaxLength = 0
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleBox.Size = New System.Drawing.Size(50, 22)
        Me.TitleBox.TabIndex = 0
        Me.TitleBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabelG
        '
        Me.UnitLabelG.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelG.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelG.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelG.Location = New System.Drawing.Point(301, 119)
        Me.UnitLabelG.Name = "UnitLabelG"
        Me.UnitLabelG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelG.Size = New System.Drawing.Size(27, 14)
        Me.UnitLabelG.TabIndex = 19
        Me.UnitLabelG.Text = "(m)"
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(15, 90)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(156, 13)
        Me.TitleLabel.TabIndex = 13
        Me.TitleLabel.Tag = "1511"
        Me.TitleLabel.Text = "Spostamento longitudinale "
        '
        'GapBox
        '
        Me.GapBox.AcceptsReturn = True
        Me.GapBox.BackColor = System.Drawing.SystemColors.Window
        Me.GapBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GapBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GapBox.ForeColor = System.Drawing.Color.Black
        Me.GapBox.Location = New System.Drawing.Point(244, 116)
        Me.GapBox.MaxLength = 0
        Me.GapBox.Name = "GapBox"
        Me.GapBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GapBox.Size = New System.Drawing.Size(50, 22)
        Me.GapBox.TabIndex = 3
        Me.GapBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabelH
        '
        Me.UnitLabelH.AutoSize = True
        Me.UnitLabelH.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelH.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelH.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelH.Location = New System.Drawing.Point(15, 120)
        Me.UnitLabelH.Name = "UnitLabelH"
        Me.UnitLabelH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelH.Size = New System.Drawing.Size(100, 13)
        Me.UnitLabelH.TabIndex = 16
        Me.UnitLabelH.Tag = "1512|"
        Me.UnitLabelH.Text = ResourceStrings.LookupString(63653)
        '
        'UnitLabelL
        '
        Me.UnitLabelL.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelL.Location = New System.Drawing.Point(301, 90)
        Me.UnitLabelL.Name = "UnitLabelL"
        Me.UnitLabelL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelL.Size = New System.Drawing.Size(27, 14)
        Me.UnitLabelL.TabIndex = 15
        Me.UnitLabelL.Text = "(m)"
        '
        'FooterBox
        '
        Me.FooterBox.AcceptsReturn = True
        Me.FooterBox.BackColor = System.Drawing.SystemColors.Window
        Me.FooterBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FooterBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FooterBox.ForeColor = System.Drawing.Color.Black
        Me.FooterBox.Location = New System.Drawing.Point(244, 145)
        Me.FooterBox.MaxLength = 0
        Me.FooterBox.Name = "FooterBox"
        Me.FooterBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FooterBox.Size = New System.Drawing.Size(50, 22)
        Me.FooterBox.TabIndex = 4
        Me.FooterBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitLabelI
        '
        Me.UnitLabelI.AutoSize = True
        Me.UnitLabelI.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelI.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelI.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelI.Location = New System.Drawing.Point(15, 150)
        Me.UnitLabelI.Name = "UnitLabelI"
        Me.UnitLabelI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelI.Size = New System.Drawing.Size(91, 13)
        Me.UnitLabelI.TabIndex = 20
        Me.UnitLabelI.Tag = "1513|"
        Me.UnitLabelI.Text = "Altezza edificio"
        '
        'RightMarginLabel
        '
        Me.RightMarginLabel.AutoSize = True
        Me.RightMarginLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RightMarginLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightMarginLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.RightMarginLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RightMarginLabel.Location = New System.Drawing.Point(207, 32)
        Me.RightMarginLabel.Name = "RightMarginLabel"
        Me.RightMarginLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RightMarginLabel.Size = New System.Drawing.Size(28, 13)
        Me.RightMarginLabel.TabIndex = 6
        Me.RightMarginLabel.Text = "Altro "
        '
        'LeftMarginLabel
        '
        Me.LeftMarginLabel.AutoSize = True
        Me.LeftMarginLabel.BackColor = System.Drawing.SystemColors.Control
        Me.LeftMarginLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LeftMarginLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.LeftMarginLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LeftMarginLabel.Location = New System.Drawing.Point(214, 177)
        Me.LeftMarginLabel.Name = "LeftMarginLabel"
        Me.LeftMarginLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LeftMarginLabel.Size = New System.Drawing.Size(19, 13)
        Me.LeftMarginLabel.TabIndex = 25
        Me.LeftMarginLabel.Text = "( o "
        '
        'UnitLabelJ
        '
        Me.UnitLabelJ.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelJ.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelJ.Location = New System.Drawing.Point(301, 148)
        Me.UnitLabelJ.Name = "UnitLabelJ"
        Me.UnitLabelJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelJ.Size = New System.Drawing.Size(27, 14)
        Me.UnitLabelJ.TabIndex = 23
        Me.UnitLabelJ.Text = "(m)"
        '
        'UnitLabelK
        '
        Me.UnitLabelK.AutoSize = True
        Me.UnitLabelK.BackColor = System.Drawing.SystemColors.Control
        Me.UnitLabelK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitLabelK.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitLabelK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabelK.Location = New System.Drawing.Point(217, 61)
        Me.UnitLabelK.Name = "UnitLabelK"
        Me.UnitLabelK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitLabelK.Size = New System.Drawing.Size(19, 13)
        Me.UnitLabelK.TabIndex = 10
        Me.UnitLabelK.Text = "kg/ "
        '
        'TopMarginLabel
        '
        Me.TopMarginLabel.AutoSize = True
        Me.TopMarginLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TopMarginLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TopMarginLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TopMarginLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopMarginLabel.Location = New System.Drawing.Point(211, 148)
        Me.TopMarginLabel.Name = "TopMarginLabel"
        Me.TopMarginLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopMarginLabel.Size = New System.Drawing.Size(22, 13)
        Me.TopMarginLabel.TabIndex = 21
        Me.TopMarginLabel.Text = "( n "
        '
        'BottomMarginLabel
        '
        Me.BottomMarginLabel.AutoSize = True
        Me.BottomMarginLabel.BackColor = System.Drawing.SystemColors.Control
        Me.BottomMarginLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomMarginLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BottomMarginLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomMarginLabel.Location = New System.Drawing.Point(216, 119)
        Me.BottomMarginLabel.Name = "BottomMarginLabel"
        Me.BottomMarginLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomMarginLabel.Size = New System.Drawing.Size(18, 13)
        Me.BottomMarginLabel.TabIndex = 17
        Me.BottomMarginLabel.Text = "%"
        '
        'ModeGroup
        '
        Me.ModeGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ModeGroup.Controls.Add(Me.FirstModeRadio)
        Me.ModeGroup.Controls.Add(Me.ThirdModeRadio)
        Me.ModeGroup.Controls.Add(Me.SecondModeRadio)
        Me.ModeGroup.Controls.Add(Me.FourthModeRadio)
        Me.ModeGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeGroup.Location = New System.Drawing.Point(4, 104)
        Me.ModeGroup.Name = "ModeGroup"
        Me.ModeGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ModeGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ModeGroup.Size = New System.Drawing.Size(352, 114)
        Me.ModeGroup.TabIndex = 17
        Me.ModeGroup.TabStop = False
        Me.ModeGroup.Tag = "2510"
        Me.ModeGroup.Text = "Controllo resistenza al taglio"
        '
        'FirstModeRadio
        '
        Me.FirstModeRadio.AutoSize = True
        Me.FirstModeRadio.BackColor = System.Drawing.SystemColors.Control
        Me.FirstModeRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstModeRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstModeRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstModeRadio.Location = New System.Drawing.Point(18, 63)
        Me.FirstModeRadio.Name = "FirstModeRadio"
        Me.FirstModeRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstModeRadio.Size = New System.Drawing.Size(230, 17)
        Me.FirstModeRadio.TabIndex = 3
        Me.FirstModeRadio.TabStop = True
        Me.FirstModeRadio.Tag = "1026"
        Me.FirstModeRadio.Text = "Taglio e compressione (il taglio riduce N)"
        Me.FirstModeRadio.UseVisualStyleBackColor = False
        '
        'ThirdModeRadio
        '
        Me.ThirdModeRadio.AutoSize = True
        Me.ThirdModeRadio.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdModeRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdModeRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdModeRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdModeRadio.Location = New System.Drawing.Point(18, 17)
        Me.ThirdModeRadio.Name = "ThirdModeRadio"
        Me.ThirdModeRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdModeRadio.Size = New System.Drawing.Size(219, 17)
        Me.ThirdModeRadio.TabIndex = 1
        Me.ThirdModeRadio.TabStop = True
        Me.ThirdModeRadio.Tag = "1024|"
        Me.ThirdModeRadio.Text = "Nessun controllo (50% resist.compres.) "
        Me.ThirdModeRadio.UseVisualStyleBackColor = False
        '
        'SecondModeRadio
        '
        Me.SecondModeRadio.AutoSize = True
        Me.SecondModeRadio.BackColor = System.Drawing.SystemColors.Control
        Me.SecondModeRadio.Checked = True
        Me.SecondModeRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondModeRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondModeRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondModeRadio.Location = New System.Drawing.Point(18, 83)
        Me.SecondModeRadio.Name = "SecondModeRadio"
        Me.SecondModeRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondModeRadio.Size = New System.Drawing.Size(173, 17)
        Me.SecondModeRadio.TabIndex = 4
        Me.SecondModeRadio.TabStop = True
        Me.SecondModeRadio.Tag = "1025"
        Me.SecondModeRadio.Text = "Taglio e compressione (D.M 2007)"
        Me.SecondModeRadio.UseVisualStyleBackColor = False
        '
        'FourthModeRadio
        '
        Me.FourthModeRadio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthModeRadio.AutoSize = True
        Me.FourthModeRadio.BackColor = System.Drawing.SystemColors.Control
        Me.FourthModeRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.FourthModeRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthModeRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthModeRadio.Location = New System.Drawing.Point(18, 40)
        Me.FourthModeRadio.Name = "FourthModeRadio"
        Me.FourthModeRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthModeRadio.Size = New System.Drawing.Size(205, 17)
        Me.FourthModeRadio.TabIndex = 2
        Me.FourthModeRadio.TabStop = True
        Me.FourthModeRadio.Tag = "1023"
        Me.FourthModeRadio.Text = "Solo compressione (esclude taglio) "
        Me.FourthModeRadio.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(219, 579)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(67, 24)
        Me.HelpButton.TabIndex = 16
        Me.HelpButton.Text = "OK"
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(85, 581)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(53, 17)
        Me.ApplyButton.TabIndex = 14
        Me.ApplyButton.Text = "OK"
        Me.ApplyButton.UseVisualStyleBackColor = False
        Me.ApplyButton.Visible = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(143, 579)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(67, 24)
        Me.ResetButton.TabIndex = 0
        Me.ResetButton.Text = "&OK"
        Me.ResetButton.UseVisualStyleBackColor = False
        Me.ResetButton.Visible = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(287, 465)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(60, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Tag = "1501"
        Me.CancelButton.Text = "Annulla"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.SystemColors.Window
        Me.LogoPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.LogoPictureBox.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoPictureBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LogoPictureBox.Image = CType(resources.GetObject("efi.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(3, 3)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LogoPictureBox.Size = New System.Drawing.Size(360, 90)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LogoPictureBox.TabIndex = 15
        Me.LogoPictureBox.TabStop = False
        '
        'ConfigurationPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(0, 30)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.CopyButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ValuesGroup)
        Me.Controls.Add(Me.ModeGroup)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Muratura"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(353, 555)
        Me.ValuesGroup.ResumeLayout(False)
        Me.ValuesGroup.PerformLayout()
        Me.ModeGroup.ResumeLayout(False)
        Me.ModeGroup.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
