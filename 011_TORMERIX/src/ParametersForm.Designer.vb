<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParametersForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public ToolTipHints As System.Windows.Forms.ToolTip
    Public WithEvents FirstPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents SecondPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents ThirdPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents CalculateButton As System.Windows.Forms.Button
    Public WithEvents FirstValueBox As System.Windows.Forms.TextBox
    Public WithEvents SecondValueBox As System.Windows.Forms.TextBox
    Public WithEvents FirstLabel As System.Windows.Forms.Label
    Public WithEvents SecondLabel As System.Windows.Forms.Label
    Public WithEvents ThirdLabel As System.Windows.Forms.Label
    Public WithEvents FourthLabel As System.Windows.Forms.Label
    Public WithEvents FifthLabel As System.Windows.Forms.Label
    Public WithEvents SixthLabel As System.Windows.Forms.Label
    Public WithEvents TopGroup As System.Windows.Forms.GroupBox
    Public WithEvents TopValueBox As System.Windows.Forms.TextBox
    Public WithEvents TopLabelA As System.Windows.Forms.Label
    Public WithEvents TopLabelB As System.Windows.Forms.Label
    Public WithEvents TopLabelC As System.Windows.Forms.Label
    Public WithEvents MiddleGroup As System.Windows.Forms.GroupBox
    Public WithEvents MiddleFirstBox As System.Windows.Forms.TextBox
    Public WithEvents MiddleSecondBox As System.Windows.Forms.TextBox
    Public WithEvents BottomLabelA As System.Windows.Forms.Label
    Public WithEvents BottomLabelB As System.Windows.Forms.Label
    Public WithEvents BottomLabelC As System.Windows.Forms.Label
    Public WithEvents BottomLabelD As System.Windows.Forms.Label
    Public WithEvents BottomLabelE As System.Windows.Forms.Label
    Public WithEvents BottomLabelF As System.Windows.Forms.Label
    Public WithEvents BottomGroup As System.Windows.Forms.GroupBox
    Public WithEvents ExitButton As System.Windows.Forms.Button
    Public Shadows WithEvents HelpButton As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParametersForm))
        Me.ToolTipHints = New System.Windows.Forms.ToolTip(Me.components)
        Me.FirstPictureBox = New System.Windows.Forms.PictureBox()
        Me.SecondPictureBox = New System.Windows.Forms.PictureBox()
        Me.ThirdPictureBox = New System.Windows.Forms.PictureBox()
        Me.CalculateButton = New System.Windows.Forms.Button()
        Me.TopGroup = New System.Windows.Forms.GroupBox()
        Me.FirstValueBox = New System.Windows.Forms.TextBox()
        Me.SecondValueBox = New System.Windows.Forms.TextBox()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.SixthLabel = New System.Windows.Forms.Label()
        Me.MiddleGroup = New System.Windows.Forms.GroupBox()
        Me.TopValueBox = New System.Windows.Forms.TextBox()
        Me.TopLabelA = New System.Windows.Forms.Label()
        Me.TopLabelB = New System.Windows.Forms.Label()
        Me.TopLabelC = New System.Windows.Forms.Label()
        Me.BottomGroup = New System.Windows.Forms.GroupBox()
        Me.MiddleFirstBox = New System.Windows.Forms.TextBox()
        Me.MiddleSecondBox = New System.Windows.Forms.TextBox()
        Me.BottomLabelA = New System.Windows.Forms.Label()
        Me.BottomLabelB = New System.Windows.Forms.Label()
        Me.BottomLabelC = New System.Windows.Forms.Label()
        Me.BottomLabelD = New System.Windows.Forms.Label()
        Me.BottomLabelE = New System.Windows.Forms.Label()
        Me.BottomLabelF = New System.Windows.Forms.Label()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        CType(Me.FirstPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThirdPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopGroup.SuspendLayout()
        Me.MiddleGroup.SuspendLayout()
        Me.BottomGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'FirstPictureBox
        '
        Me.FirstPictureBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstPictureBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(32477), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstPictureBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FirstPictureBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.FirstPictureBox.Location = New System.Drawing.Point(8, 500)
        Me.FirstPictureBox.Name = "FirstPictureBox"
        Me.FirstPictureBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstPictureBox.Size = New System.Drawing.Size(317, 237)
        Me.FirstPictureBox.TabIndex = 28
        Me.FirstPictureBox.TabStop = False
        '
        'SecondPictureBox
        '
        Me.SecondPictureBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondPictureBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(32477), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondPictureBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SecondPictureBox.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.SecondPictureBox.Location = New System.Drawing.Point(316, 476)
        Me.SecondPictureBox.Name = "SecondPictureBox"
        Me.SecondPictureBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondPictureBox.Size = New System.Drawing.Size(317, 237)
        Me.SecondPictureBox.TabIndex = 27
        Me.SecondPictureBox.TabStop = False
        '
        'ThirdPictureBox
        '
        Me.ThirdPictureBox.BackColor = System.Drawing.SystemColors.Window
        Me.ThirdPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdPictureBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(32477), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdPictureBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThirdPictureBox.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.ThirdPictureBox.Location = New System.Drawing.Point(384, 20)
        Me.ThirdPictureBox.Name = "ThirdPictureBox"
        Me.ThirdPictureBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdPictureBox.Size = New System.Drawing.Size(317, 237)
        Me.ThirdPictureBox.TabIndex = 26
        Me.ThirdPictureBox.TabStop = False
        '
        'CalculateButton
        '
        Me.CalculateButton.BackColor = System.Drawing.SystemColors.Control
        Me.CalculateButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CalculateButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CalculateButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculateButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CalculateButton.Location = New System.Drawing.Point(138, 250)
        Me.CalculateButton.Name = "CalculateButton"
        Me.CalculateButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalculateButton.Size = New System.Drawing.Size(73, 25)
        Me.CalculateButton.TabIndex = 7
        Me.CalculateButton.Tag = ResourceStrings.LookupString(31024)
        Me.CalculateButton.Text = "Reset"
        Me.CalculateButton.UseVisualStyleBackColor = False
        '
        'TopGroup
        '
        Me.TopGroup.BackColor = System.Drawing.SystemColors.Control
        Me.TopGroup.Controls.Add(Me.FirstValueBox)
        Me.TopGroup.Controls.Add(Me.SecondValueBox)
        Me.TopGroup.Controls.Add(Me.FirstLabel)
        Me.TopGroup.Controls.Add(Me.SecondLabel)
        Me.TopGroup.Controls.Add(Me.ThirdLabel)
        Me.TopGroup.Controls.Add(Me.FourthLabel)
        Me.TopGroup.Controls.Add(Me.FifthLabel)
        Me.TopGroup.Controls.Add(Me.SixthLabel)
        Me.TopGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopGroup.Location = New System.Drawing.Point(8, 8)
        Me.TopGroup.Name = "TopGroup"
        Me.TopGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.TopGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopGroup.Size = New System.Drawing.Size(278, 91)
        Me.TopGroup.TabIndex = 0
        Me.TopGroup.TabStop = False
        Me.TopGroup.Tag = ResourceStrings.LookupString(30924)
        Me.TopGroup.Text = "Largh. Tamponi "
        '
        'FirstValueBox
        '
        Me.FirstValueBox.AcceptsReturn = True
        Me.FirstValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstValueBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstValueBox.ForeColor = System.Drawing.Color.Black
        Me.FirstValueBox.Location = New System.Drawing.Point(171, 49)
        Me.FirstValueBox.MaxLength = 0
        Me.FirstValueBox.Name = "FirstValueBox"
        Me.FirstValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstValueBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstValueBox.TabIndex = 3
        Me.FirstValueBox.Text = "2"
        Me.FirstValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondValueBox
        '
        Me.SecondValueBox.AcceptsReturn = True
        Me.SecondValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondValueBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondValueBox.ForeColor = System.Drawing.Color.Black
        Me.SecondValueBox.Location = New System.Drawing.Point(171, 21)
        Me.SecondValueBox.MaxLength = 0
        Me.SecondValueBox.Name = "SecondValueBox"
        Me.SecondValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondValueBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondValueBox.TabIndex = 2
        Me.SecondValueBox.Text = "16"
        Me.SecondValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirstLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstLabel.Location = New System.Drawing.Point(136, 52)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstLabel.Size = New System.Drawing.Size(14, 13)
        Me.FirstLabel.TabIndex = 14
        Me.FirstLabel.Text = ResourceStrings.LookupString(30779)
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SecondLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondLabel.Location = New System.Drawing.Point(224, 52)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondLabel.Size = New System.Drawing.Size(31, 13)
        Me.SecondLabel.TabIndex = 13
        Me.SecondLabel.Text = ResourceStrings.LookupString(32739)
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdLabel.Location = New System.Drawing.Point(8, 58)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdLabel.Size = New System.Drawing.Size(100, 13)
        Me.ThirdLabel.TabIndex = 12
        Me.ThirdLabel.Tag = ResourceStrings.LookupString(32567)
        Me.ThirdLabel.Text = "Disanza da asse ->"
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FourthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FourthLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthLabel.Location = New System.Drawing.Point(136, 24)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthLabel.Size = New System.Drawing.Size(24, 13)
        Me.FourthLabel.TabIndex = 11
        Me.FourthLabel.Text = "cm."
        '
        'FifthLabel
        '
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FifthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FifthLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FifthLabel.Location = New System.Drawing.Point(224, 24)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FifthLabel.Size = New System.Drawing.Size(31, 13)
        Me.FifthLabel.TabIndex = 10
        Me.FifthLabel.Text = ResourceStrings.LookupString(32739)
        '
        'SixthLabel
        '
        Me.SixthLabel.AutoSize = True
        Me.SixthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SixthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SixthLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixthLabel.Location = New System.Drawing.Point(8, 30)
        Me.SixthLabel.Name = "SixthLabel"
        Me.SixthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SixthLabel.Size = New System.Drawing.Size(96, 13)
        Me.SixthLabel.TabIndex = 1
        Me.SixthLabel.Tag = ResourceStrings.LookupString(32705)
        Me.SixthLabel.Text = ResourceStrings.LookupString(32708)
        '
        'MiddleGroup
        '
        Me.MiddleGroup.BackColor = System.Drawing.SystemColors.Control
        Me.MiddleGroup.Controls.Add(Me.TopValueBox)
        Me.MiddleGroup.Controls.Add(Me.TopLabelA)
        Me.MiddleGroup.Controls.Add(Me.TopLabelB)
        Me.MiddleGroup.Controls.Add(Me.TopLabelC)
        Me.MiddleGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MiddleGroup.Location = New System.Drawing.Point(8, 105)
        Me.MiddleGroup.Name = "MiddleGroup"
        Me.MiddleGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.MiddleGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MiddleGroup.Size = New System.Drawing.Size(278, 53)
        Me.MiddleGroup.TabIndex = 15
        Me.MiddleGroup.TabStop = False
        Me.MiddleGroup.Tag = ResourceStrings.LookupString(32335)
        Me.MiddleGroup.Text = "Freq. tamponi passi di DX e SX   (n°)"
        '
        'TopValueBox
        '
        Me.TopValueBox.AcceptsReturn = True
        Me.TopValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.TopValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TopValueBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopValueBox.ForeColor = System.Drawing.Color.Black
        Me.TopValueBox.Location = New System.Drawing.Point(171, 18)
        Me.TopValueBox.MaxLength = 0
        Me.TopValueBox.Name = "TopValueBox"
        Me.TopValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopValueBox.Size = New System.Drawing.Size(50, 22)
        Me.TopValueBox.TabIndex = 4
        Me.TopValueBox.Text = "3"
        Me.TopValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TopLabelA
        '
        Me.TopLabelA.AutoSize = True
        Me.TopLabelA.BackColor = System.Drawing.SystemColors.Control
        Me.TopLabelA.Cursor = System.Windows.Forms.Cursors.Default
        Me.TopLabelA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabelA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopLabelA.Location = New System.Drawing.Point(8, 27)
        Me.TopLabelA.Name = "TopLabelA"
        Me.TopLabelA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopLabelA.Size = New System.Drawing.Size(115, 13)
        Me.TopLabelA.TabIndex = 18
        Me.TopLabelA.Tag = ResourceStrings.LookupString(32263)
        Me.TopLabelA.Text = "Distanza da Asse"
        '
        'TopLabelB
        '
        Me.TopLabelB.AutoSize = True
        Me.TopLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.TopLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.TopLabelB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopLabelB.Location = New System.Drawing.Point(225, 21)
        Me.TopLabelB.Name = "TopLabelB"
        Me.TopLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopLabelB.Size = New System.Drawing.Size(44, 13)
        Me.TopLabelB.TabIndex = 17
        Me.TopLabelB.Text = "Passi DX"
        '
        'TopLabelC
        '
        Me.TopLabelC.AutoSize = True
        Me.TopLabelC.BackColor = System.Drawing.SystemColors.Control
        Me.TopLabelC.Cursor = System.Windows.Forms.Cursors.Default
        Me.TopLabelC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabelC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopLabelC.Location = New System.Drawing.Point(136, 24)
        Me.TopLabelC.Name = "TopLabelC"
        Me.TopLabelC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TopLabelC.Size = New System.Drawing.Size(19, 13)
        Me.TopLabelC.TabIndex = 16
        Me.TopLabelC.Text = ResourceStrings.LookupString(32419)
        '
        'BottomGroup
        '
        Me.BottomGroup.BackColor = System.Drawing.SystemColors.Control
        Me.BottomGroup.Controls.Add(Me.MiddleFirstBox)
        Me.BottomGroup.Controls.Add(Me.MiddleSecondBox)
        Me.BottomGroup.Controls.Add(Me.BottomLabelA)
        Me.BottomGroup.Controls.Add(Me.BottomLabelB)
        Me.BottomGroup.Controls.Add(Me.BottomLabelC)
        Me.BottomGroup.Controls.Add(Me.BottomLabelD)
        Me.BottomGroup.Controls.Add(Me.BottomLabelE)
        Me.BottomGroup.Controls.Add(Me.BottomLabelF)
        Me.BottomGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomGroup.Location = New System.Drawing.Point(8, 164)
        Me.BottomGroup.Name = "BottomGroup"
        Me.BottomGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.BottomGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomGroup.Size = New System.Drawing.Size(278, 80)
        Me.BottomGroup.TabIndex = 19
        Me.BottomGroup.TabStop = False
        Me.BottomGroup.Tag = ResourceStrings.LookupString(31176)
        Me.BottomGroup.Text = ResourceStrings.LookupString(31171)
        '
        'MiddleFirstBox
        '
        Me.MiddleFirstBox.AcceptsReturn = True
        Me.MiddleFirstBox.BackColor = System.Drawing.SystemColors.Window
        Me.MiddleFirstBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MiddleFirstBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleFirstBox.ForeColor = System.Drawing.Color.Black
        Me.MiddleFirstBox.Location = New System.Drawing.Point(171, 49)
        Me.MiddleFirstBox.MaxLength = 0
        Me.MiddleFirstBox.Name = "MiddleFirstBox"
        Me.MiddleFirstBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MiddleFirstBox.Size = New System.Drawing.Size(50, 22)
        Me.MiddleFirstBox.TabIndex = 6
        Me.MiddleFirstBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MiddleSecondBox
        '
        Me.MiddleSecondBox.AcceptsReturn = True
        Me.MiddleSecondBox.BackColor = System.Drawing.SystemColors.Window
        Me.MiddleSecondBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MiddleSecondBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MiddleSecondBox.ForeColor = System.Drawing.Color.Black
        Me.MiddleSecondBox.Location = New System.Drawing.Point(171, 21)
        Me.MiddleSecondBox.MaxLength = 0
        Me.MiddleSecondBox.Name = "MiddleSecondBox"
        Me.MiddleSecondBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MiddleSecondBox.Size = New System.Drawing.Size(50, 22)
        Me.MiddleSecondBox.TabIndex = 5
        Me.MiddleSecondBox.Text = "20"
        Me.MiddleSecondBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BottomLabelA
        '
        Me.BottomLabelA.AutoSize = True
        Me.BottomLabelA.BackColor = System.Drawing.SystemColors.Control
        Me.BottomLabelA.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomLabelA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabelA.Location = New System.Drawing.Point(136, 47)
        Me.BottomLabelA.Name = "BottomLabelA"
        Me.BottomLabelA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomLabelA.Size = New System.Drawing.Size(25, 13)
        Me.BottomLabelA.TabIndex = 25
        Me.BottomLabelA.Text = ResourceStrings.LookupString(30905)
        '
        'BottomLabelB
        '
        Me.BottomLabelB.AutoSize = True
        Me.BottomLabelB.BackColor = System.Drawing.SystemColors.Control
        Me.BottomLabelB.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomLabelB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabelB.Location = New System.Drawing.Point(228, 52)
        Me.BottomLabelB.Name = "BottomLabelB"
        Me.BottomLabelB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomLabelB.Size = New System.Drawing.Size(39, 13)
        Me.BottomLabelB.TabIndex = 24
        Me.BottomLabelB.Text = ResourceStrings.LookupString(32446)
        '
        'BottomLabelC
        '
        Me.BottomLabelC.AutoSize = True
        Me.BottomLabelC.BackColor = System.Drawing.SystemColors.Control
        Me.BottomLabelC.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomLabelC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabelC.Location = New System.Drawing.Point(8, 52)
        Me.BottomLabelC.Name = "BottomLabelC"
        Me.BottomLabelC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomLabelC.Size = New System.Drawing.Size(103, 13)
        Me.BottomLabelC.TabIndex = 23
        Me.BottomLabelC.Tag = "Agg. Tamp"
        Me.BottomLabelC.Text = "Ogni N° Passi"
        '
        'BottomLabelD
        '
        Me.BottomLabelD.AutoSize = True
        Me.BottomLabelD.BackColor = System.Drawing.SystemColors.Control
        Me.BottomLabelD.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomLabelD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabelD.Location = New System.Drawing.Point(136, 24)
        Me.BottomLabelD.Name = "BottomLabelD"
        Me.BottomLabelD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomLabelD.Size = New System.Drawing.Size(18, 13)
        Me.BottomLabelD.TabIndex = 22
        Me.BottomLabelD.Text = ResourceStrings.LookupString(30935)
        '
        'BottomLabelE
        '
        Me.BottomLabelE.AutoSize = True
        Me.BottomLabelE.BackColor = System.Drawing.SystemColors.Control
        Me.BottomLabelE.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomLabelE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabelE.Location = New System.Drawing.Point(228, 24)
        Me.BottomLabelE.Name = "BottomLabelE"
        Me.BottomLabelE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomLabelE.Size = New System.Drawing.Size(27, 13)
        Me.BottomLabelE.TabIndex = 21
        Me.BottomLabelE.Text = ResourceStrings.LookupString(32407)
        '
        'BottomLabelF
        '
        Me.BottomLabelF.AutoSize = True
        Me.BottomLabelF.BackColor = System.Drawing.SystemColors.Control
        Me.BottomLabelF.Cursor = System.Windows.Forms.Cursors.Default
        Me.BottomLabelF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomLabelF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabelF.Location = New System.Drawing.Point(8, 30)
        Me.BottomLabelF.Name = "BottomLabelF"
        Me.BottomLabelF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BottomLabelF.Size = New System.Drawing.Size(86, 13)
        Me.BottomLabelF.TabIndex = 20
        Me.BottomLabelF.Tag = ResourceStrings.LookupString(32483)
        Me.BottomLabelF.Text = "Distanza ASSE"
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ExitButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitButton.Location = New System.Drawing.Point(217, 250)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitButton.Size = New System.Drawing.Size(60, 25)
        Me.ExitButton.TabIndex = 8
        Me.ExitButton.Tag = ResourceStrings.LookupString(30851)
        Me.ExitButton.Text = "OK"
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(8, 279)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(50, 25)
        Me.HelpButton.TabIndex = 9
        Me.HelpButton.Text = "Esci"
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'ParametersForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.HelpButton
        Me.ClientSize = New System.Drawing.Size(296, 290)
        Me.Controls.Add(Me.FirstPictureBox)
        Me.Controls.Add(Me.SecondPictureBox)
        Me.Controls.Add(Me.ThirdPictureBox)
        Me.Controls.Add(Me.CalculateButton)
        Me.Controls.Add(Me.TopGroup)
        Me.Controls.Add(Me.MiddleGroup)
        Me.Controls.Add(Me.BottomGroup)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(601, 713)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParametersForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "83535"
        Me.Text = "Definisci Tamponi a Interasse Variabile"
        CType(Me.FirstPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThirdPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopGroup.ResumeLayout(False)
        Me.TopGroup.PerformLayout()
        Me.MiddleGroup.ResumeLayout(False)
        Me.MiddleGroup.PerformLayout()
        Me.BottomGroup.ResumeLayout(False)
        Me.BottomGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
