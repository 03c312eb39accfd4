<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ConfigPanel
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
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

    'NOTE: il codice che segue è richiesto da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo mediante l'editor del codice.
    Public _toolTip As System.Windows.Forms.ToolTip
    Public WithEvents SecondaryButton As System.Windows.Forms.Button
    Public WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents FirstGroupValueBox As System.Windows.Forms.TextBox
    Public WithEvents FirstGroupSecondBox As System.Windows.Forms.TextBox
    Public WithEvents FirstGroupThirdBox As System.Windows.Forms.TextBox
    Public WithEvents FirstGroupLabelOne As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelTwo As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelThree As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelFour As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelFive As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelSix As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelSeven As System.Windows.Forms.Label
    Public WithEvents FirstGroupLabelEight As System.Windows.Forms.Label
    Public WithEvents FirstGroup As System.Windows.Forms.GroupBox
    Public WithEvents SecondGroupValueBox As System.Windows.Forms.TextBox
    Public WithEvents SecondGroupSecondBox As System.Windows.Forms.TextBox
    Public WithEvents SecondGroupThirdBox As System.Windows.Forms.TextBox
    Public WithEvents SecondGroupFourthBox As System.Windows.Forms.TextBox
    Public WithEvents SecondGroupLabelOne As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelTwo As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelThree As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelFour As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelFive As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelSix As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelSeven As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelEight As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelNine As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelTen As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelEleven As System.Windows.Forms.Label
    Public WithEvents SecondGroupLabelTwelve As System.Windows.Forms.Label
    Public WithEvents SecondGroup As System.Windows.Forms.GroupBox
    Public WithEvents CloseButton As System.Windows.Forms.Button
    Public WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Public WithEvents ExportButton As System.Windows.Forms.Button
    Public WithEvents HelpButton As System.Windows.Forms.Button
    Public WithEvents MainButton As System.Windows.Forms.Button

    'Richiesto da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigPanel))
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SecondaryButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.FirstGroup = New System.Windows.Forms.GroupBox()
        Me.FirstGroupValueBox = New System.Windows.Forms.TextBox()
        Me.FirstGroupSecondBox = New System.Windows.Forms.TextBox()
        Me.FirstGroupThirdBox = New System.Windows.Forms.TextBox()
        Me.FirstGroupLabelOne = New System.Windows.Forms.Label()
        Me.FirstGroupLabelTwo = New System.Windows.Forms.Label()
        Me.FirstGroupLabelThree = New System.Windows.Forms.Label()
        Me.FirstGroupLabelFour = New System.Windows.Forms.Label()
        Me.FirstGroupLabelFive = New System.Windows.Forms.Label()
        Me.FirstGroupLabelSix = New System.Windows.Forms.Label()
        Me.FirstGroupLabelSeven = New System.Windows.Forms.Label()
        Me.FirstGroupLabelEight = New System.Windows.Forms.Label()
        Me.SecondGroup = New System.Windows.Forms.GroupBox()
        Me.SecondGroupValueBox = New System.Windows.Forms.TextBox()
        Me.SecondGroupSecondBox = New System.Windows.Forms.TextBox()
        Me.SecondGroupThirdBox = New System.Windows.Forms.TextBox()
        Me.SecondGroupFourthBox = New System.Windows.Forms.TextBox()
        Me.SecondGroupLabelOne = New System.Windows.Forms.Label()
        Me.SecondGroupLabelTwo = New System.Windows.Forms.Label()
        Me.SecondGroupLabelThree = New System.Windows.Forms.Label()
        Me.SecondGroupLabelFour = New System.Windows.Forms.Label()
        Me.SecondGroupLabelFive = New System.Windows.Forms.Label()
        Me.SecondGroupLabelSix = New System.Windows.Forms.Label()
        Me.SecondGroupLabelSeven = New System.Windows.Forms.Label()
        Me.SecondGroupLabelEight = New System.Windows.Forms.Label()
        Me.SecondGroupLabelNine = New System.Windows.Forms.Label()
        Me.SecondGroupLabelTen = New System.Windows.Forms.Label()
        Me.SecondGroupLabelEleven = New System.Windows.Forms.Label()
        Me.SecondGroupLabelTwelve = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.MainButton = New System.Windows.Forms.Button()
        Me.FirstGroup.SuspendLayout()
        Me.SecondGroup.SuspendLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SecondaryButton
        '
        Me.SecondaryButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondaryButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondaryButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SecondaryButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondaryButton.Location = New System.Drawing.Point(4, 447)
        Me.SecondaryButton.Name = "SecondaryButton"
        Me.SecondaryButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondaryButton.Size = New System.Drawing.Size(50, 25)
        Me.SecondaryButton.TabIndex = 9
        Me.SecondaryButton.Text = "Base"
        Me.SecondaryButton.UseVisualStyleBackColor = False
        Me.SecondaryButton.Visible = False
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ApplyButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(155, 432)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(70, 25)
        Me.ApplyButton.TabIndex = 8
        Me.ApplyButton.Tag = ""
        Me.ApplyButton.Text = "Aggiorna"
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'FirstGroup
        '
        Me.FirstGroup.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroup.Controls.Add(Me.FirstGroupValueBox)
        Me.FirstGroup.Controls.Add(Me.FirstGroupSecondBox)
        Me.FirstGroup.Controls.Add(Me.FirstGroupThirdBox)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelOne)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelTwo)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelThree)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelFour)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelFive)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelSix)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelSeven)
        Me.FirstGroup.Controls.Add(Me.FirstGroupLabelEight)
        Me.FirstGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroup.Location = New System.Drawing.Point(4, 312)
        Me.FirstGroup.Name = "FirstGroup"
        Me.FirstGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.FirstGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroup.Size = New System.Drawing.Size(343, 114)
        Me.FirstGroup.TabIndex = 14
        Me.FirstGroup.TabStop = False
        Me.FirstGroup.Tag = "Sezione muro"
        Me.FirstGroup.Text = "Muro a gravità"
        '
        'FirstGroupValueBox
        '
        Me.FirstGroupValueBox.AcceptsReturn = True
        Me.FirstGroupValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstGroupValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstGroupValueBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupValueBox.ForeColor = System.Drawing.Color.Black
        Me.FirstGroupValueBox.Location = New System.Drawing.Point(237, 74)
        Me.FirstGroupValueBox.MaxLength = 0
        Me.FirstGroupValueBox.Name = "FirstGroupValueBox"
        Me.FirstGroupValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupValueBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstGroupValueBox.TabIndex = 7
        Me.FirstGroupValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstGroupSecondBox
        '
        Me.FirstGroupSecondBox.AcceptsReturn = True
        Me.FirstGroupSecondBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstGroupSecondBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstGroupSecondBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupSecondBox.ForeColor = System.Drawing.Color.Black
        Me.FirstGroupSecondBox.Location = New System.Drawing.Point(237, 45)
        Me.FirstGroupSecondBox.MaxLength = 0
        Me.FirstGroupSecondBox.Name = "FirstGroupSecondBox"
        Me.FirstGroupSecondBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupSecondBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstGroupSecondBox.TabIndex = 6
        Me.FirstGroupSecondBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstGroupThirdBox
        '
        Me.FirstGroupThirdBox.AcceptsReturn = True
        Me.FirstGroupThirdBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstGroupThirdBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstGroupThirdBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupThirdBox.ForeColor = System.Drawing.Color.Black
        Me.FirstGroupThirdBox.Location = New System.Drawing.Point(237, 16)
        Me.FirstGroupThirdBox.MaxLength = 0
        Me.FirstGroupThirdBox.Name = "FirstGroupThirdBox"
        Me.FirstGroupThirdBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupThirdBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstGroupThirdBox.TabIndex = 5
        Me.FirstGroupThirdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstGroupLabelOne
        '
        Me.FirstGroupLabelOne.AutoSize = True
        Me.FirstGroupLabelOne.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelOne.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelOne.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelOne.Location = New System.Drawing.Point(190, 48)
        Me.FirstGroupLabelOne.Name = "FirstGroupLabelOne"
        Me.FirstGroupLabelOne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelOne.Size = New System.Drawing.Size(27, 13)
        Me.FirstGroupLabelOne.TabIndex = 34
        Me.FirstGroupLabelOne.Text = "Tubo"
        '
        'FirstGroupLabelTwo
        '
        Me.FirstGroupLabelTwo.AutoSize = True
        Me.FirstGroupLabelTwo.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelTwo.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelTwo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelTwo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelTwo.Location = New System.Drawing.Point(192, 19)
        Me.FirstGroupLabelTwo.Name = "FirstGroupLabelTwo"
        Me.FirstGroupLabelTwo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelTwo.Size = New System.Drawing.Size(25, 13)
        Me.FirstGroupLabelTwo.TabIndex = 33
        Me.FirstGroupLabelTwo.Text = "L2"
        '
        'FirstGroupLabelThree
        '
        Me.FirstGroupLabelThree.AutoSize = True
        Me.FirstGroupLabelThree.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelThree.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelThree.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelThree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelThree.Location = New System.Drawing.Point(293, 77)
        Me.FirstGroupLabelThree.Name = "FirstGroupLabelThree"
        Me.FirstGroupLabelThree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelThree.Size = New System.Drawing.Size(22, 13)
        Me.FirstGroupLabelThree.TabIndex = 32
        Me.FirstGroupLabelThree.Text = "°) =>"
        '
        'FirstGroupLabelFour
        '
        Me.FirstGroupLabelFour.AutoSize = True
        Me.FirstGroupLabelFour.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelFour.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelFour.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelFour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelFour.Location = New System.Drawing.Point(9, 83)
        Me.FirstGroupLabelFour.Name = "FirstGroupLabelFour"
        Me.FirstGroupLabelFour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelFour.Size = New System.Drawing.Size(80, 13)
        Me.FirstGroupLabelFour.TabIndex = 31
        Me.FirstGroupLabelFour.Tag = "gabbia spina tubo lato tubo"
        Me.FirstGroupLabelFour.Text = "Tipo di armatura"
        '
        'FirstGroupLabelFive
        '
        Me.FirstGroupLabelFive.AutoSize = True
        Me.FirstGroupLabelFive.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelFive.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelFive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelFive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelFive.Location = New System.Drawing.Point(9, 54)
        Me.FirstGroupLabelFive.Name = "FirstGroupLabelFive"
        Me.FirstGroupLabelFive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelFive.Size = New System.Drawing.Size(113, 13)
        Me.FirstGroupLabelFive.TabIndex = 30
        Me.FirstGroupLabelFive.Tag = "Sezione muro"
        Me.FirstGroupLabelFive.Text = "Interasse tra i tubi (cm)"
        '
        'FirstGroupLabelSix
        '
        Me.FirstGroupLabelSix.AutoSize = True
        Me.FirstGroupLabelSix.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelSix.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelSix.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelSix.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelSix.Location = New System.Drawing.Point(293, 48)
        Me.FirstGroupLabelSix.Name = "FirstGroupLabelSix"
        Me.FirstGroupLabelSix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelSix.Size = New System.Drawing.Size(22, 13)
        Me.FirstGroupLabelSix.TabIndex = 29
        Me.FirstGroupLabelSix.Text = "°) =>"
        '
        'FirstGroupLabelSeven
        '
        Me.FirstGroupLabelSeven.AutoSize = True
        Me.FirstGroupLabelSeven.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelSeven.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelSeven.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelSeven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelSeven.Location = New System.Drawing.Point(9, 25)
        Me.FirstGroupLabelSeven.Name = "FirstGroupLabelSeven"
        Me.FirstGroupLabelSeven.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelSeven.Size = New System.Drawing.Size(98, 13)
        Me.FirstGroupLabelSeven.TabIndex = 28
        Me.FirstGroupLabelSeven.Tag = "Spessore muro a gravità (Me)"
        Me.FirstGroupLabelSeven.Text = "Spessore del muro Me (cm)"
        '
        'FirstGroupLabelEight
        '
        Me.FirstGroupLabelEight.AutoSize = True
        Me.FirstGroupLabelEight.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroupLabelEight.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstGroupLabelEight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroupLabelEight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupLabelEight.Location = New System.Drawing.Point(293, 19)
        Me.FirstGroupLabelEight.Name = "FirstGroupLabelEight"
        Me.FirstGroupLabelEight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroupLabelEight.Size = New System.Drawing.Size(22, 13)
        Me.FirstGroupLabelEight.TabIndex = 27
        Me.FirstGroupLabelEight.Text = "°) =>"
        '
        'SecondGroup
        '
        Me.SecondGroup.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroup.Controls.Add(Me.SecondGroupValueBox)
        Me.SecondGroup.Controls.Add(Me.SecondGroupSecondBox)
        Me.SecondGroup.Controls.Add(Me.SecondGroupThirdBox)
        Me.SecondGroup.Controls.Add(Me.SecondGroupFourthBox)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelOne)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelTwo)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelThree)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelFour)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelFive)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelSix)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelSeven)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelEight)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelNine)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelTen)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelEleven)
        Me.SecondGroup.Controls.Add(Me.SecondGroupLabelTwelve)
        Me.SecondGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroup.Location = New System.Drawing.Point(4, 176)
        Me.SecondGroup.Name = "SecondGroup"
        Me.SecondGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.SecondGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroup.Size = New System.Drawing.Size(343, 133)
        Me.SecondGroup.TabIndex = 13
        Me.SecondGroup.TabStop = False
        Me.SecondGroup.Tag = "Larghezza tacco/i"
        Me.SecondGroup.Text = "Tacco"
        '
        'SecondGroupValueBox
        '
        Me.SecondGroupValueBox.AcceptsReturn = True
        Me.SecondGroupValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondGroupValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondGroupValueBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupValueBox.ForeColor = System.Drawing.Color.Black
        Me.SecondGroupValueBox.Location = New System.Drawing.Point(237, 16)
        Me.SecondGroupValueBox.MaxLength = 0
        Me.SecondGroupValueBox.Name = "SecondGroupValueBox"
        Me.SecondGroupValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupValueBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondGroupValueBox.TabIndex = 1
        Me.SecondGroupValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondGroupSecondBox
        '
        Me.SecondGroupSecondBox.AcceptsReturn = True
        Me.SecondGroupSecondBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondGroupSecondBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondGroupSecondBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupSecondBox.ForeColor = System.Drawing.Color.Black
        Me.SecondGroupSecondBox.Location = New System.Drawing.Point(237, 44)
        Me.SecondGroupSecondBox.MaxLength = 0
        Me.SecondGroupSecondBox.Name = "SecondGroupSecondBox"
        Me.SecondGroupSecondBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupSecondBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondGroupSecondBox.TabIndex = 2
        Me.SecondGroupSecondBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondGroupThirdBox
        '
        Me.SecondGroupThirdBox.AcceptsReturn = True
        Me.SecondGroupThirdBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondGroupThirdBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondGroupThirdBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupThirdBox.ForeColor = System.Drawing.Color.Black
        Me.SecondGroupThirdBox.Location = New System.Drawing.Point(237, 73)
        Me.SecondGroupThirdBox.MaxLength = 0
        Me.SecondGroupThirdBox.Name = "SecondGroupThirdBox"
        Me.SecondGroupThirdBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupThirdBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondGroupThirdBox.TabIndex = 3
        Me.SecondGroupThirdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondGroupFourthBox
        '
        Me.SecondGroupFourthBox.AcceptsReturn = True
        Me.SecondGroupFourthBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondGroupFourthBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondGroupFourthBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupFourthBox.ForeColor = System.Drawing.Color.Black
        Me.SecondGroupFourthBox.Location = New System.Drawing.Point(237, 102)
        Me.SecondGroupFourthBox.MaxLength = 0
        Me.SecondGroupFourthBox.Name = "SecondGroupFourthBox"
        Me.SecondGroupFourthBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupFourthBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondGroupFourthBox.TabIndex = 4
        Me.SecondGroupFourthBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondGroupLabelOne
        '
        Me.SecondGroupLabelOne.AutoSize = True
        Me.SecondGroupLabelOne.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelOne.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelOne.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelOne.Location = New System.Drawing.Point(186, 106)
        Me.SecondGroupLabelOne.Name = "SecondGroupLabelOne"
        Me.SecondGroupLabelOne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelOne.Size = New System.Drawing.Size(31, 13)
        Me.SecondGroupLabelOne.TabIndex = 26
        Me.SecondGroupLabelOne.Text = "Top"
        '
        'SecondGroupLabelTwo
        '
        Me.SecondGroupLabelTwo.AutoSize = True
        Me.SecondGroupLabelTwo.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelTwo.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelTwo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelTwo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelTwo.Location = New System.Drawing.Point(188, 77)
        Me.SecondGroupLabelTwo.Name = "SecondGroupLabelTwo"
        Me.SecondGroupLabelTwo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelTwo.Size = New System.Drawing.Size(29, 13)
        Me.SecondGroupLabelTwo.TabIndex = 25
        Me.SecondGroupLabelTwo.Text = "Top"
        '
        'SecondGroupLabelThree
        '
        Me.SecondGroupLabelThree.AutoSize = True
        Me.SecondGroupLabelThree.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelThree.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelThree.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelThree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelThree.Location = New System.Drawing.Point(187, 48)
        Me.SecondGroupLabelThree.Name = "SecondGroupLabelThree"
        Me.SecondGroupLabelThree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelThree.Size = New System.Drawing.Size(30, 13)
        Me.SecondGroupLabelThree.TabIndex = 24
        Me.SecondGroupLabelThree.Text = "Base"
        '
        'SecondGroupLabelFour
        '
        Me.SecondGroupLabelFour.AutoSize = True
        Me.SecondGroupLabelFour.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelFour.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelFour.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelFour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelFour.Location = New System.Drawing.Point(184, 20)
        Me.SecondGroupLabelFour.Name = "SecondGroupLabelFour"
        Me.SecondGroupLabelFour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelFour.Size = New System.Drawing.Size(33, 13)
        Me.SecondGroupLabelFour.TabIndex = 23
        Me.SecondGroupLabelFour.Text = "o) =>"
        '
        'SecondGroupLabelFive
        '
        Me.SecondGroupLabelFive.AutoSize = True
        Me.SecondGroupLabelFive.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelFive.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelFive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelFive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelFive.Location = New System.Drawing.Point(8, 25)
        Me.SecondGroupLabelFive.Name = "SecondGroupLabelFive"
        Me.SecondGroupLabelFive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelFive.Size = New System.Drawing.Size(139, 13)
        Me.SecondGroupLabelFive.TabIndex = 22
        Me.SecondGroupLabelFive.Tag = "Spessore muro a gravità"
        Me.SecondGroupLabelFive.Text = "Larghezza"
        '
        'SecondGroupLabelSix
        '
        Me.SecondGroupLabelSix.AutoSize = True
        Me.SecondGroupLabelSix.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelSix.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelSix.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelSix.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelSix.Location = New System.Drawing.Point(293, 20)
        Me.SecondGroupLabelSix.Name = "SecondGroupLabelSix"
        Me.SecondGroupLabelSix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelSix.Size = New System.Drawing.Size(22, 13)
        Me.SecondGroupLabelSix.TabIndex = 21
        Me.SecondGroupLabelSix.Text = "°) =>"
        '
        'SecondGroupLabelSeven
        '
        Me.SecondGroupLabelSeven.AutoSize = True
        Me.SecondGroupLabelSeven.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelSeven.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelSeven.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelSeven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelSeven.Location = New System.Drawing.Point(8, 53)
        Me.SecondGroupLabelSeven.Name = "SecondGroupLabelSeven"
        Me.SecondGroupLabelSeven.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelSeven.Size = New System.Drawing.Size(137, 13)
        Me.SecondGroupLabelSeven.TabIndex = 20
        Me.SecondGroupLabelSeven.Tag = ""
        Me.SecondGroupLabelSeven.Text = ""
        '
        'SecondGroupLabelEight
        '
        Me.SecondGroupLabelEight.AutoSize = True
        Me.SecondGroupLabelEight.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelEight.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelEight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelEight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelEight.Location = New System.Drawing.Point(293, 49)
        Me.SecondGroupLabelEight.Name = "SecondGroupLabelEight"
        Me.SecondGroupLabelEight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelEight.Size = New System.Drawing.Size(22, 13)
        Me.SecondGroupLabelEight.TabIndex = 19
        Me.SecondGroupLabelEight.Text = "°) =>"
        '
        'SecondGroupLabelNine
        '
        Me.SecondGroupLabelNine.AutoSize = True
        Me.SecondGroupLabelNine.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelNine.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelNine.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelNine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelNine.Location = New System.Drawing.Point(8, 82)
        Me.SecondGroupLabelNine.Name = "SecondGroupLabelNine"
        Me.SecondGroupLabelNine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelNine.Size = New System.Drawing.Size(86, 13)
        Me.SecondGroupLabelNine.TabIndex = 18
        Me.SecondGroupLabelNine.Tag = ""
        Me.SecondGroupLabelNine.Text = ""
        '
        'SecondGroupLabelTen
        '
        Me.SecondGroupLabelTen.AutoSize = True
        Me.SecondGroupLabelTen.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelTen.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelTen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelTen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelTen.Location = New System.Drawing.Point(293, 78)
        Me.SecondGroupLabelTen.Name = "SecondGroupLabelTen"
        Me.SecondGroupLabelTen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelTen.Size = New System.Drawing.Size(22, 13)
        Me.SecondGroupLabelTen.TabIndex = 17
        Me.SecondGroupLabelTen.Text = "°) =>"
        '
        'SecondGroupLabelEleven
        '
        Me.SecondGroupLabelEleven.AutoSize = True
        Me.SecondGroupLabelEleven.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelEleven.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelEleven.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelEleven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelEleven.Location = New System.Drawing.Point(8, 111)
        Me.SecondGroupLabelEleven.Name = "SecondGroupLabelEleven"
        Me.SecondGroupLabelEleven.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelEleven.Size = New System.Drawing.Size(101, 13)
        Me.SecondGroupLabelEleven.TabIndex = 16
        Me.SecondGroupLabelEleven.Tag = ""
        Me.SecondGroupLabelEleven.Text = ""
        '
        'SecondGroupLabelTwelve
        '
        Me.SecondGroupLabelTwelve.AutoSize = True
        Me.SecondGroupLabelTwelve.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroupLabelTwelve.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondGroupLabelTwelve.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupLabelTwelve.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroupLabelTwelve.Location = New System.Drawing.Point(293, 107)
        Me.SecondGroupLabelTwelve.Name = "SecondGroupLabelTwelve"
        Me.SecondGroupLabelTwelve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroupLabelTwelve.Size = New System.Drawing.Size(22, 13)
        Me.SecondGroupLabelTwelve.TabIndex = 15
        Me.SecondGroupLabelTwelve.Text = "°) =>"
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(530, 355)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(67, 24)
        Me.CloseButton.TabIndex = 12
        Me.CloseButton.Text = "Salva"
        Me.CloseButton.UseVisualStyleBackColor = False
        Me.CloseButton.Visible = False
        '
        'ExportButton
        '
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportButton.Location = New System.Drawing.Point(408, 356)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExportButton.Size = New System.Drawing.Size(38, 21)
        Me.ExportButton.TabIndex = 10
        Me.ExportButton.Text = "Carica"
        Me.ExportButton.UseVisualStyleBackColor = False
        Me.ExportButton.Visible = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(458, 355)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(67, 24)
        Me.HelpButton.TabIndex = 0
        Me.HelpButton.Text = "Aggiorna"
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'LogoPicture
        '
        Me.LogoPicture.BackColor = System.Drawing.SystemColors.Window
        Me.LogoPicture.Cursor = System.Windows.Forms.Cursors.Default
        Me.LogoPicture.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoPicture.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LogoPicture.Image = CType(resources.GetObject("picturebox_sezione.Image"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(4, 4)
        Me.LogoPicture.Name = "LogoPicture"
        Me.LogoPicture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LogoPicture.Size = New System.Drawing.Size(364, 163)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LogoPicture.TabIndex = 11
        Me.LogoPicture.TabStop = False
        '
        'MainButton
        '
        Me.MainButton.BackColor = System.Drawing.SystemColors.Control
        Me.MainButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MainButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MainButton.Location = New System.Drawing.Point(231, 432)
        Me.MainButton.Name = "MainButton"
        Me.MainButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MainButton.Size = New System.Drawing.Size(60, 25)
        Me.MainButton.TabIndex = 17
        Me.MainButton.Text = "&Carica"
        Me.MainButton.UseVisualStyleBackColor = False
        '
        'ConfigPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.MainButton)
        Me.Controls.Add(Me.SecondaryButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.FirstGroup)
        Me.Controls.Add(Me.SecondGroup)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(248, 298)
        Me.Name = "ConfigPanel"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(368, 475)
        Me.FirstGroup.ResumeLayout(False)
        Me.FirstGroup.PerformLayout()
        Me.SecondGroup.ResumeLayout(False)
        Me.SecondGroup.PerformLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
