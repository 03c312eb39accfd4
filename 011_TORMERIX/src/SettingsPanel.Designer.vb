<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class SettingsPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsPanel))
        Me.HelpTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.FirstValueBox = New System.Windows.Forms.TextBox()
        Me.SecondValueBox = New System.Windows.Forms.TextBox()
        Me.ThirdValueBox = New System.Windows.Forms.TextBox()
        Me.FourthValueBox = New System.Windows.Forms.TextBox()
        Me.FifthValueBox = New System.Windows.Forms.TextBox()
        Me.SixthValueBox = New System.Windows.Forms.TextBox()
        Me.SeventhValueBox = New System.Windows.Forms.TextBox()
        Me.EighthValueBox = New System.Windows.Forms.TextBox()
        Me.NinthValueBox = New System.Windows.Forms.TextBox()
        Me.TenthValueBox = New System.Windows.Forms.TextBox()
        Me.EleventhValueBox = New System.Windows.Forms.TextBox()
        Me.TwelfthValueBox = New System.Windows.Forms.TextBox()
        Me.CaptionLabel1 = New System.Windows.Forms.Label()
        Me.CaptionLabel2 = New System.Windows.Forms.Label()
        Me.CaptionLabel3 = New System.Windows.Forms.Label()
        Me.CaptionLabel4 = New System.Windows.Forms.Label()
        Me.CaptionLabel5 = New System.Windows.Forms.Label()
        Me.CaptionLabel6 = New System.Windows.Forms.Label()
        Me.CaptionLabel7 = New System.Windows.Forms.Label()
        Me.CaptionLabel8 = New System.Windows.Forms.Label()
        Me.CaptionLabel9 = New System.Windows.Forms.Label()
        Me.CaptionLabel10 = New System.Windows.Forms.Label()
        Me.CaptionLabel11 = New System.Windows.Forms.Label()
        Me.CaptionLabel12 = New System.Windows.Forms.Label()
        Me.CaptionLabel13 = New System.Windows.Forms.Label()
        Me.CaptionLabel14 = New System.Windows.Forms.Label()
        Me.CaptionLabel15 = New System.Windows.Forms.Label()
        Me.CaptionLabel16 = New System.Windows.Forms.Label()
        Me.CaptionLabel17 = New System.Windows.Forms.Label()
        Me.CaptionLabel18 = New System.Windows.Forms.Label()
        Me.CaptionLabel19 = New System.Windows.Forms.Label()
        Me.CaptionLabel20 = New System.Windows.Forms.Label()
        Me.CaptionLabel21 = New System.Windows.Forms.Label()
        Me.CaptionLabel22 = New System.Windows.Forms.Label()
        Me.CaptionLabel23 = New System.Windows.Forms.Label()
        Me.CaptionLabel24 = New System.Windows.Forms.Label()
        Me.CaptionLabel25 = New System.Windows.Forms.Label()
        Me.CaptionLabel26 = New System.Windows.Forms.Label()
        Me.CaptionLabel27 = New System.Windows.Forms.Label()
        Me.CaptionLabel28 = New System.Windows.Forms.Label()
        Me.CaptionLabel29 = New System.Windows.Forms.Label()
        Me.CaptionLabel30 = New System.Windows.Forms.Label()
        Me.CaptionLabel31 = New System.Windows.Forms.Label()
        Me.CaptionLabel32 = New System.Windows.Forms.Label()
        Me.CaptionLabel33 = New System.Windows.Forms.Label()
        Me.CaptionLabel34 = New System.Windows.Forms.Label()
        Me.CaptionLabel35 = New System.Windows.Forms.Label()
        Me.CaptionLabel36 = New System.Windows.Forms.Label()
        Me.PrimaryButton = New System.Windows.Forms.Button()
        Me.SecondaryButton = New System.Windows.Forms.Button()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.FourthButton = New System.Windows.Forms.Button()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.FooterCaptionLabel = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.FooterTextBox = New System.Windows.Forms.TextBox()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FirstValueBox
        '
        Me.FirstValueBox.AcceptsReturn = True
        Me.FirstValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstValueBox.ForeColor = System.Drawing.Color.Black
        Me.FirstValueBox.Location = New System.Drawing.Point(249, 540)
        Me.FirstValueBox.MaxLength = 0
        Me.FirstValueBox.Name = ResourceStrings.LookupString(62786)
        Me.FirstValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstValueBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstValueBox.TabIndex = 11
        Me.FirstValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondValueBox
        '
        Me.SecondValueBox.AcceptsReturn = True
        Me.SecondValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondValueBox.ForeColor = System.Drawing.Color.Black
        Me.SecondValueBox.Location = New System.Drawing.Point(249, 510)
        Me.SecondValueBox.MaxLength = 0
        Me.SecondValueBox.Name = ResourceStrings.LookupString(62636)
        Me.SecondValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondValueBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondValueBox.TabIndex = 10
        Me.SecondValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdValueBox
        '
        Me.ThirdValueBox.AcceptsReturn = True
        Me.ThirdValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.ThirdValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThirdValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdValueBox.ForeColor = System.Drawing.Color.Black
        Me.ThirdValueBox.Location = New System.Drawing.Point(250, 482)
        Me.ThirdValueBox.MaxLength = 0
        Me.ThirdValueBox.Name = ResourceStrings.LookupString(62653)
        Me.ThirdValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdValueBox.Size = New System.Drawing.Size(50, 22)
        Me.ThirdValueBox.TabIndex = 9
        Me.ThirdValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FourthValueBox
        '
        Me.FourthValueBox.AcceptsReturn = True
        Me.FourthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.FourthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FourthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthValueBox.ForeColor = System.Drawing.Color.Black
        Me.FourthValueBox.Location = New System.Drawing.Point(250, 453)
        Me.FourthValueBox.MaxLength = 0
        Me.FourthValueBox.Name = ResourceStrings.LookupString(63233)
        Me.FourthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.FourthValueBox.TabIndex = 8
        Me.FourthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FifthValueBox
        '
        Me.FifthValueBox.AcceptsReturn = True
        Me.FifthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.FifthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FifthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthValueBox.ForeColor = System.Drawing.Color.Black
        Me.FifthValueBox.Location = New System.Drawing.Point(249, 424)
        Me.FifthValueBox.MaxLength = 0
        Me.FifthValueBox.Name = ResourceStrings.LookupString(63343)
        Me.FifthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FifthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.FifthValueBox.TabIndex = 7
        Me.FifthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SixthValueBox
        '
        Me.SixthValueBox.AcceptsReturn = True
        Me.SixthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.SixthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SixthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixthValueBox.ForeColor = System.Drawing.Color.Black
        Me.SixthValueBox.Location = New System.Drawing.Point(249, 395)
        Me.SixthValueBox.MaxLength = 0
        Me.SixthValueBox.Name = ResourceStrings.LookupString(64077)
        Me.SixthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SixthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.SixthValueBox.TabIndex = 6
        Me.SixthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SeventhValueBox
        '
        Me.SeventhValueBox.AcceptsReturn = True
        Me.SeventhValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.SeventhValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SeventhValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeventhValueBox.ForeColor = System.Drawing.Color.Black
        Me.SeventhValueBox.Location = New System.Drawing.Point(249, 366)
        Me.SeventhValueBox.MaxLength = 0
        Me.SeventhValueBox.Name = ResourceStrings.LookupString(62890)
        Me.SeventhValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SeventhValueBox.Size = New System.Drawing.Size(50, 22)
        Me.SeventhValueBox.TabIndex = 5
        Me.SeventhValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EighthValueBox
        '
        Me.EighthValueBox.AcceptsReturn = True
        Me.EighthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.EighthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EighthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EighthValueBox.ForeColor = System.Drawing.Color.Black
        Me.EighthValueBox.Location = New System.Drawing.Point(249, 337)
        Me.EighthValueBox.MaxLength = 0
        Me.EighthValueBox.Name = ResourceStrings.LookupString(62909)
        Me.EighthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EighthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.EighthValueBox.TabIndex = 4
        Me.EighthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NinthValueBox
        '
        Me.NinthValueBox.AcceptsReturn = True
        Me.NinthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.NinthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NinthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NinthValueBox.ForeColor = System.Drawing.Color.Black
        Me.NinthValueBox.Location = New System.Drawing.Point(250, 308)
        Me.NinthValueBox.MaxLength = 0
        Me.NinthValueBox.Name = ResourceStrings.LookupString(62972)
        Me.NinthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NinthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.NinthValueBox.TabIndex = 3
        Me.NinthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TenthValueBox
        '
        Me.TenthValueBox.AcceptsReturn = True
        Me.TenthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.TenthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TenthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TenthValueBox.ForeColor = System.Drawing.Color.Black
        Me.TenthValueBox.Location = New System.Drawing.Point(249, 279)
        Me.TenthValueBox.MaxLength = 0
        Me.TenthValueBox.Name = ResourceStrings.LookupString(62914)
        Me.TenthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TenthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.TenthValueBox.TabIndex = 2
        Me.TenthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EleventhValueBox
        '
        Me.EleventhValueBox.AcceptsReturn = True
        Me.EleventhValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.EleventhValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EleventhValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EleventhValueBox.ForeColor = System.Drawing.Color.Black
        Me.EleventhValueBox.Location = New System.Drawing.Point(249, 221)
        Me.EleventhValueBox.MaxLength = 0
        Me.EleventhValueBox.Name = ResourceStrings.LookupString(62762)
        Me.EleventhValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EleventhValueBox.Size = New System.Drawing.Size(50, 22)
        Me.EleventhValueBox.TabIndex = 0
        Me.EleventhValueBox.Text = ResourceStrings.LookupString(61869)
        Me.EleventhValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TwelfthValueBox
        '
        Me.TwelfthValueBox.AcceptsReturn = True
        Me.TwelfthValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.TwelfthValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TwelfthValueBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TwelfthValueBox.ForeColor = System.Drawing.Color.Black
        Me.TwelfthValueBox.Location = New System.Drawing.Point(250, 250)
        Me.TwelfthValueBox.MaxLength = 0
        Me.TwelfthValueBox.Name = ResourceStrings.LookupString(61856)
        Me.TwelfthValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TwelfthValueBox.Size = New System.Drawing.Size(50, 22)
        Me.TwelfthValueBox.TabIndex = 1
        Me.TwelfthValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CaptionLabel1
        '
        Me.CaptionLabel1.AutoSize = True
        Me.CaptionLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel1.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel1.Location = New System.Drawing.Point(13, 543)
        Me.CaptionLabel1.Name = ResourceStrings.LookupString(61834)
        Me.CaptionLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel1.Size = New System.Drawing.Size(164, 13)
        Me.CaptionLabel1.TabIndex = 55
        Me.CaptionLabel1.Tag = ResourceStrings.LookupString(61844)
        Me.CaptionLabel1.Text = ResourceStrings.LookupString(61928)
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.AutoSize = True
        Me.CaptionLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel2.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel2.Location = New System.Drawing.Point(305, 543)
        Me.CaptionLabel2.Name = ResourceStrings.LookupString(62659)
        Me.CaptionLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel2.Size = New System.Drawing.Size(17, 13)
        Me.CaptionLabel2.TabIndex = 54
        Me.CaptionLabel2.Text = ResourceStrings.LookupString(62683)
        '
        'CaptionLabel3
        '
        Me.CaptionLabel3.AutoSize = True
        Me.CaptionLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel3.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel3.Location = New System.Drawing.Point(217, 543)
        Me.CaptionLabel3.Name = ResourceStrings.LookupString(62686)
        Me.CaptionLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel3.Size = New System.Drawing.Size(28, 13)
        Me.CaptionLabel3.TabIndex = 53
        Me.CaptionLabel3.Text = ResourceStrings.LookupString(62672)
        '
        'CaptionLabel4
        '
        Me.CaptionLabel4.AutoSize = True
        Me.CaptionLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel4.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel4.Location = New System.Drawing.Point(214, 514)
        Me.CaptionLabel4.Name = ResourceStrings.LookupString(62676)
        Me.CaptionLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel4.Size = New System.Drawing.Size(27, 13)
        Me.CaptionLabel4.TabIndex = 52
        Me.CaptionLabel4.Text = ResourceStrings.LookupString(62508)
        '
        'CaptionLabel5
        '
        Me.CaptionLabel5.AutoSize = True
        Me.CaptionLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel5.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel5.Location = New System.Drawing.Point(202, 485)
        Me.CaptionLabel5.Name = ResourceStrings.LookupString(62875)
        Me.CaptionLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel5.Size = New System.Drawing.Size(42, 13)
        Me.CaptionLabel5.TabIndex = 51
        Me.CaptionLabel5.Text = ResourceStrings.LookupString(62867)
        '
        'CaptionLabel6
        '
        Me.CaptionLabel6.AutoSize = True
        Me.CaptionLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel6.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel6.Location = New System.Drawing.Point(209, 456)
        Me.CaptionLabel6.Name = ResourceStrings.LookupString(62869)
        Me.CaptionLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel6.Size = New System.Drawing.Size(36, 13)
        Me.CaptionLabel6.TabIndex = 50
        Me.CaptionLabel6.Text = ResourceStrings.LookupString(62957)
        '
        'CaptionLabel7
        '
        Me.CaptionLabel7.AutoSize = True
        Me.CaptionLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel7.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel7.Location = New System.Drawing.Point(212, 427)
        Me.CaptionLabel7.Name = ResourceStrings.LookupString(62944)
        Me.CaptionLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel7.Size = New System.Drawing.Size(31, 13)
        Me.CaptionLabel7.TabIndex = 49
        Me.CaptionLabel7.Text = ResourceStrings.LookupString(62969)
        '
        'CaptionLabel8
        '
        Me.CaptionLabel8.AutoSize = True
        Me.CaptionLabel8.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel8.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel8.Location = New System.Drawing.Point(217, 398)
        Me.CaptionLabel8.Name = ResourceStrings.LookupString(62829)
        Me.CaptionLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel8.Size = New System.Drawing.Size(27, 13)
        Me.CaptionLabel8.TabIndex = 48
        Me.CaptionLabel8.Text = ResourceStrings.LookupString(62822)
        '
        'CaptionLabel9
        '
        Me.CaptionLabel9.AutoSize = True
        Me.CaptionLabel9.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel9.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel9.Location = New System.Drawing.Point(214, 369)
        Me.CaptionLabel9.Name = ResourceStrings.LookupString(62842)
        Me.CaptionLabel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel9.Size = New System.Drawing.Size(28, 13)
        Me.CaptionLabel9.TabIndex = 47
        Me.CaptionLabel9.Text = ResourceStrings.LookupString(62835)
        '
        'CaptionLabel10
        '
        Me.CaptionLabel10.AutoSize = True
        Me.CaptionLabel10.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel10.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel10.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel10.Location = New System.Drawing.Point(204, 340)
        Me.CaptionLabel10.Name = ResourceStrings.LookupString(62838)
        Me.CaptionLabel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel10.Size = New System.Drawing.Size(39, 13)
        Me.CaptionLabel10.TabIndex = 46
        Me.CaptionLabel10.Text = ResourceStrings.LookupString(62799)
        '
        'CaptionLabel11
        '
        Me.CaptionLabel11.AutoSize = True
        Me.CaptionLabel11.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel11.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel11.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel11.Location = New System.Drawing.Point(213, 311)
        Me.CaptionLabel11.Name = ResourceStrings.LookupString(63276)
        Me.CaptionLabel11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel11.Size = New System.Drawing.Size(29, 13)
        Me.CaptionLabel11.TabIndex = 45
        Me.CaptionLabel11.Text = ResourceStrings.LookupString(63269)
        '
        'CaptionLabel12
        '
        Me.CaptionLabel12.AutoSize = True
        Me.CaptionLabel12.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel12.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel12.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel12.Location = New System.Drawing.Point(211, 282)
        Me.CaptionLabel12.Name = ResourceStrings.LookupString(63289)
        Me.CaptionLabel12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel12.Size = New System.Drawing.Size(34, 13)
        Me.CaptionLabel12.TabIndex = 44
        Me.CaptionLabel12.Text = ResourceStrings.LookupString(63282)
        '
        'CaptionLabel13
        '
        Me.CaptionLabel13.AutoSize = True
        Me.CaptionLabel13.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel13.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel13.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel13.Location = New System.Drawing.Point(212, 253)
        Me.CaptionLabel13.Name = ResourceStrings.LookupString(63285)
        Me.CaptionLabel13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel13.Size = New System.Drawing.Size(33, 13)
        Me.CaptionLabel13.TabIndex = 43
        Me.CaptionLabel13.Text = ResourceStrings.LookupString(63246)
        '
        'CaptionLabel14
        '
        Me.CaptionLabel14.AutoSize = True
        Me.CaptionLabel14.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel14.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel14.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel14.Location = New System.Drawing.Point(216, 224)
        Me.CaptionLabel14.Name = ResourceStrings.LookupString(63088)
        Me.CaptionLabel14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel14.Size = New System.Drawing.Size(27, 13)
        Me.CaptionLabel14.TabIndex = 42
        Me.CaptionLabel14.Text = ResourceStrings.LookupString(63049)
        '
        'CaptionLabel15
        '
        Me.CaptionLabel15.AutoSize = True
        Me.CaptionLabel15.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel15.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel15.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel15.Location = New System.Drawing.Point(305, 514)
        Me.CaptionLabel15.Name = ResourceStrings.LookupString(63053)
        Me.CaptionLabel15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel15.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel15.TabIndex = 41
        Me.CaptionLabel15.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel16
        '
        Me.CaptionLabel16.AutoSize = True
        Me.CaptionLabel16.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel16.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel16.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel16.Location = New System.Drawing.Point(13, 514)
        Me.CaptionLabel16.Name = ResourceStrings.LookupString(63046)
        Me.CaptionLabel16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel16.Size = New System.Drawing.Size(66, 13)
        Me.CaptionLabel16.TabIndex = 40
        Me.CaptionLabel16.Tag = ResourceStrings.LookupString(63070)
        Me.CaptionLabel16.Text = ResourceStrings.LookupString(63058)
        '
        'CaptionLabel17
        '
        Me.CaptionLabel17.AutoSize = True
        Me.CaptionLabel17.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel17.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel17.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel17.Location = New System.Drawing.Point(305, 485)
        Me.CaptionLabel17.Name = ResourceStrings.LookupString(63475)
        Me.CaptionLabel17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel17.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel17.TabIndex = 39
        Me.CaptionLabel17.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel18
        '
        Me.CaptionLabel18.AutoSize = True
        Me.CaptionLabel18.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel18.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel18.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel18.Location = New System.Drawing.Point(13, 485)
        Me.CaptionLabel18.Name = ResourceStrings.LookupString(63435)
        Me.CaptionLabel18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel18.Size = New System.Drawing.Size(95, 13)
        Me.CaptionLabel18.TabIndex = 38
        Me.CaptionLabel18.Tag = ResourceStrings.LookupString(63427)
        Me.CaptionLabel18.Text = ResourceStrings.LookupString(63431)
        '
        'CaptionLabel19
        '
        Me.CaptionLabel19.AutoSize = True
        Me.CaptionLabel19.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel19.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel19.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel19.Location = New System.Drawing.Point(13, 456)
        Me.CaptionLabel19.Name = ResourceStrings.LookupString(63444)
        Me.CaptionLabel19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel19.Size = New System.Drawing.Size(134, 13)
        Me.CaptionLabel19.TabIndex = 37
        Me.CaptionLabel19.Tag = ResourceStrings.LookupString(63142)
        Me.CaptionLabel19.Text = ResourceStrings.LookupString(63162)
        '
        'CaptionLabel20
        '
        Me.CaptionLabel20.AutoSize = True
        Me.CaptionLabel20.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel20.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel20.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel20.Location = New System.Drawing.Point(305, 456)
        Me.CaptionLabel20.Name = ResourceStrings.LookupString(63104)
        Me.CaptionLabel20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel20.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel20.TabIndex = 36
        Me.CaptionLabel20.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel21
        '
        Me.CaptionLabel21.AutoSize = True
        Me.CaptionLabel21.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel21.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel21.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel21.Location = New System.Drawing.Point(13, 427)
        Me.CaptionLabel21.Name = ResourceStrings.LookupString(63128)
        Me.CaptionLabel21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel21.Size = New System.Drawing.Size(123, 13)
        Me.CaptionLabel21.TabIndex = 35
        Me.CaptionLabel21.Tag = ResourceStrings.LookupString(63120)
        Me.CaptionLabel21.Text = ResourceStrings.LookupString(63124)
        '
        'CaptionLabel22
        '
        Me.CaptionLabel22.AutoSize = True
        Me.CaptionLabel22.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel22.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel22.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel22.Location = New System.Drawing.Point(305, 426)
        Me.CaptionLabel22.Name = ResourceStrings.LookupString(63306)
        Me.CaptionLabel22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel22.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel22.TabIndex = 34
        Me.CaptionLabel22.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel23
        '
        Me.CaptionLabel23.AutoSize = True
        Me.CaptionLabel23.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel23.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel23.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel23.Location = New System.Drawing.Point(13, 398)
        Me.CaptionLabel23.Name = ResourceStrings.LookupString(63298)
        Me.CaptionLabel23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel23.Size = New System.Drawing.Size(87, 13)
        Me.CaptionLabel23.TabIndex = 33
        Me.CaptionLabel23.Tag = ResourceStrings.LookupString(63322)
        Me.CaptionLabel23.Text = ResourceStrings.LookupString(63326)
        '
        'CaptionLabel24
        '
        Me.CaptionLabel24.AutoSize = True
        Me.CaptionLabel24.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel24.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel24.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel24.Location = New System.Drawing.Point(305, 398)
        Me.CaptionLabel24.Name = ResourceStrings.LookupString(63150)
        Me.CaptionLabel24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel24.Size = New System.Drawing.Size(17, 13)
        Me.CaptionLabel24.TabIndex = 32
        Me.CaptionLabel24.Text = ResourceStrings.LookupString(62683)
        '
        'CaptionLabel25
        '
        Me.CaptionLabel25.AutoSize = True
        Me.CaptionLabel25.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel25.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel25.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel25.Location = New System.Drawing.Point(13, 369)
        Me.CaptionLabel25.Name = ResourceStrings.LookupString(62496)
        Me.CaptionLabel25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel25.Size = New System.Drawing.Size(104, 13)
        Me.CaptionLabel25.TabIndex = 31
        Me.CaptionLabel25.Tag = ResourceStrings.LookupString(62520)
        Me.CaptionLabel25.Text = ResourceStrings.LookupString(62524)
        '
        'CaptionLabel26
        '
        Me.CaptionLabel26.AutoSize = True
        Me.CaptionLabel26.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel26.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel26.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel26.Location = New System.Drawing.Point(305, 369)
        Me.CaptionLabel26.Name = ResourceStrings.LookupString(62465)
        Me.CaptionLabel26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel26.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel26.TabIndex = 30
        Me.CaptionLabel26.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel27
        '
        Me.CaptionLabel27.AutoSize = True
        Me.CaptionLabel27.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel27.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel27.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel27.Location = New System.Drawing.Point(13, 340)
        Me.CaptionLabel27.Name = ResourceStrings.LookupString(62489)
        Me.CaptionLabel27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel27.Size = New System.Drawing.Size(144, 13)
        Me.CaptionLabel27.TabIndex = 29
        Me.CaptionLabel27.Tag = ResourceStrings.LookupString(62481)
        Me.CaptionLabel27.Text = ResourceStrings.LookupString(62485)
        '
        'CaptionLabel28
        '
        Me.CaptionLabel28.AutoSize = True
        Me.CaptionLabel28.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel28.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel28.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel28.Location = New System.Drawing.Point(305, 340)
        Me.CaptionLabel28.Name = ResourceStrings.LookupString(62609)
        Me.CaptionLabel28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel28.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel28.TabIndex = 28
        Me.CaptionLabel28.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel29
        '
        Me.CaptionLabel29.AutoSize = True
        Me.CaptionLabel29.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel29.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel29.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel29.Location = New System.Drawing.Point(13, 311)
        Me.CaptionLabel29.Name = ResourceStrings.LookupString(62697)
        Me.CaptionLabel29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel29.Size = New System.Drawing.Size(85, 13)
        Me.CaptionLabel29.TabIndex = 27
        Me.CaptionLabel29.Tag = ResourceStrings.LookupString(62689)
        Me.CaptionLabel29.Text = ResourceStrings.LookupString(62693)
        '
        'CaptionLabel30
        '
        Me.CaptionLabel30.AutoSize = True
        Me.CaptionLabel30.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel30.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel30.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel30.Location = New System.Drawing.Point(305, 311)
        Me.CaptionLabel30.Name = ResourceStrings.LookupString(62667)
        Me.CaptionLabel30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel30.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel30.TabIndex = 26
        Me.CaptionLabel30.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel31
        '
        Me.CaptionLabel31.AutoSize = True
        Me.CaptionLabel31.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel31.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel31.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel31.Location = New System.Drawing.Point(13, 282)
        Me.CaptionLabel31.Name = ResourceStrings.LookupString(62579)
        Me.CaptionLabel31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel31.Size = New System.Drawing.Size(127, 13)
        Me.CaptionLabel31.TabIndex = 25
        Me.CaptionLabel31.Tag = ResourceStrings.LookupString(62539)
        Me.CaptionLabel31.Text = ResourceStrings.LookupString(62543)
        '
        'CaptionLabel32
        '
        Me.CaptionLabel32.AutoSize = True
        Me.CaptionLabel32.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel32.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel32.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel32.Location = New System.Drawing.Point(305, 279)
        Me.CaptionLabel32.Name = ResourceStrings.LookupString(62544)
        Me.CaptionLabel32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel32.Size = New System.Drawing.Size(17, 13)
        Me.CaptionLabel32.TabIndex = 24
        Me.CaptionLabel32.Text = ResourceStrings.LookupString(62683)
        '
        'CaptionLabel33
        '
        Me.CaptionLabel33.AutoSize = True
        Me.CaptionLabel33.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel33.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel33.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel33.Location = New System.Drawing.Point(13, 224)
        Me.CaptionLabel33.Name = ResourceStrings.LookupString(63400)
        Me.CaptionLabel33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel33.Size = New System.Drawing.Size(149, 13)
        Me.CaptionLabel33.TabIndex = 23
        Me.CaptionLabel33.Tag = ResourceStrings.LookupString(63015)
        Me.CaptionLabel33.Text = ResourceStrings.LookupString(63035)
        '
        'CaptionLabel34
        '
        Me.CaptionLabel34.AutoSize = True
        Me.CaptionLabel34.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel34.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel34.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel34.Location = New System.Drawing.Point(305, 224)
        Me.CaptionLabel34.Name = ResourceStrings.LookupString(62977)
        Me.CaptionLabel34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel34.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel34.TabIndex = 22
        Me.CaptionLabel34.Text = ResourceStrings.LookupString(62730)
        '
        'CaptionLabel35
        '
        Me.CaptionLabel35.AutoSize = True
        Me.CaptionLabel35.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel35.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel35.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel35.Location = New System.Drawing.Point(13, 253)
        Me.CaptionLabel35.Name = ResourceStrings.LookupString(63001)
        Me.CaptionLabel35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel35.Size = New System.Drawing.Size(156, 13)
        Me.CaptionLabel35.TabIndex = 21
        Me.CaptionLabel35.Tag = ResourceStrings.LookupString(62993)
        Me.CaptionLabel35.Text = ResourceStrings.LookupString(62997)
        '
        'CaptionLabel36
        '
        Me.CaptionLabel36.AutoSize = True
        Me.CaptionLabel36.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel36.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel36.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel36.Location = New System.Drawing.Point(305, 253)
        Me.CaptionLabel36.Name = ResourceStrings.LookupString(62770)
        Me.CaptionLabel36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel36.Size = New System.Drawing.Size(22, 13)
        Me.CaptionLabel36.TabIndex = 20
        Me.CaptionLabel36.Text = ResourceStrings.LookupString(62730)
        '
        'PrimaryButton
        '
        Me.PrimaryButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrimaryButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrimaryButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(62734), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrimaryButton.Location = New System.Drawing.Point(28, 1008)
        Me.PrimaryButton.Name = ResourceStrings.LookupString(62720)
        Me.PrimaryButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrimaryButton.Size = New System.Drawing.Size(137, 46)
        Me.PrimaryButton.TabIndex = 1
        Me.PrimaryButton.Text = ResourceStrings.LookupString(62750)
        Me.PrimaryButton.UseVisualStyleBackColor = False
        Me.PrimaryButton.Visible = False
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondaryButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondaryButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondaryButton.Location = New System.Drawing.Point(16, 604)
        Me.SecondaryButton.Name = ResourceStrings.LookupString(62743)
        Me.SecondaryButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondaryButton.Size = New System.Drawing.Size(50, 25)
        Me.SecondaryButton.TabIndex = 14
        Me.SecondaryButton.Text = ResourceStrings.LookupString(62831)
        Me.SecondaryButton.UseVisualStyleBackColor = True
        Me.SecondaryButton.Visible = False
        '
        'ThirdButton
        '
        Me.ThirdButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdButton.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdButton.Location = New System.Drawing.Point(164, 604)
        Me.ThirdButton.Name = ResourceStrings.LookupString(63230)
        Me.ThirdButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdButton.Size = New System.Drawing.Size(70, 25)
        Me.ThirdButton.TabIndex = 0
        Me.ThirdButton.Tag = ResourceStrings.LookupString(63179)
        Me.ThirdButton.Text = ResourceStrings.LookupString(63183)
        Me.ThirdButton.UseVisualStyleBackColor = True
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.SystemColors.Window
        Me.LogoPictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.LogoPictureBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(62734), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoPictureBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LogoPictureBox.Image = CType(resources.GetObject(ResourceStrings.LookupString(63175)), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(4, 3)
        Me.LogoPictureBox.Name = ResourceStrings.LookupString(63184)
        Me.LogoPictureBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LogoPictureBox.Size = New System.Drawing.Size(330, 205)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LogoPictureBox.TabIndex = 6
        Me.LogoPictureBox.TabStop = False
        '
        'FourthButton
        '
        Me.FourthButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthButton.BackColor = System.Drawing.SystemColors.Control
        Me.FourthButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FourthButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthButton.Location = New System.Drawing.Point(240, 604)
        Me.FourthButton.Name = ResourceStrings.LookupString(63023)
        Me.FourthButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthButton.Size = New System.Drawing.Size(60, 25)
        Me.FourthButton.TabIndex = 1
        Me.FourthButton.Tag = ResourceStrings.LookupString(62596)
        Me.FourthButton.Text = ResourceStrings.LookupString(62616)
        Me.FourthButton.UseVisualStyleBackColor = True
        '
        'MainPanel
        '
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Controls.Add(Me.FooterCaptionLabel)
        Me.MainPanel.Controls.Add(Me.SecondaryButton)
        Me.MainPanel.Controls.Add(Me.FourthButton)
        Me.MainPanel.Controls.Add(Me.ThirdButton)
        Me.MainPanel.Controls.Add(Me.LogoPictureBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel33)
        Me.MainPanel.Controls.Add(Me.CaptionLabel25)
        Me.MainPanel.Controls.Add(Me.CaptionLabel26)
        Me.MainPanel.Controls.Add(Me.FirstValueBox)
        Me.MainPanel.Controls.Add(Me.FooterLabel)
        Me.MainPanel.Controls.Add(Me.CaptionLabel12)
        Me.MainPanel.Controls.Add(Me.TwelfthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel24)
        Me.MainPanel.Controls.Add(Me.CaptionLabel13)
        Me.MainPanel.Controls.Add(Me.CaptionLabel27)
        Me.MainPanel.Controls.Add(Me.SecondValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel1)
        Me.MainPanel.Controls.Add(Me.CaptionLabel11)
        Me.MainPanel.Controls.Add(Me.EleventhValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel23)
        Me.MainPanel.Controls.Add(Me.CaptionLabel14)
        Me.MainPanel.Controls.Add(Me.CaptionLabel28)
        Me.MainPanel.Controls.Add(Me.ThirdValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel2)
        Me.MainPanel.Controls.Add(Me.CaptionLabel10)
        Me.MainPanel.Controls.Add(Me.TenthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel15)
        Me.MainPanel.Controls.Add(Me.CaptionLabel22)
        Me.MainPanel.Controls.Add(Me.FourthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel29)
        Me.MainPanel.Controls.Add(Me.CaptionLabel9)
        Me.MainPanel.Controls.Add(Me.CaptionLabel3)
        Me.MainPanel.Controls.Add(Me.CaptionLabel36)
        Me.MainPanel.Controls.Add(Me.NinthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel16)
        Me.MainPanel.Controls.Add(Me.CaptionLabel21)
        Me.MainPanel.Controls.Add(Me.FooterTextBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel30)
        Me.MainPanel.Controls.Add(Me.CaptionLabel8)
        Me.MainPanel.Controls.Add(Me.CaptionLabel4)
        Me.MainPanel.Controls.Add(Me.CaptionLabel35)
        Me.MainPanel.Controls.Add(Me.EighthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel17)
        Me.MainPanel.Controls.Add(Me.CaptionLabel20)
        Me.MainPanel.Controls.Add(Me.FifthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel31)
        Me.MainPanel.Controls.Add(Me.CaptionLabel7)
        Me.MainPanel.Controls.Add(Me.CaptionLabel5)
        Me.MainPanel.Controls.Add(Me.CaptionLabel34)
        Me.MainPanel.Controls.Add(Me.SeventhValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel18)
        Me.MainPanel.Controls.Add(Me.CaptionLabel19)
        Me.MainPanel.Controls.Add(Me.SixthValueBox)
        Me.MainPanel.Controls.Add(Me.CaptionLabel32)
        Me.MainPanel.Controls.Add(Me.CaptionLabel6)
        Me.MainPanel.Location = New System.Drawing.Point(12, 12)
        Me.MainPanel.Name = ResourceStrings.LookupString(64116)
        Me.MainPanel.Size = New System.Drawing.Size(347, 654)
        Me.MainPanel.TabIndex = 15
        '
        'FooterCaptionLabel
        '
        Me.FooterCaptionLabel.AutoSize = True
        Me.FooterCaptionLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FooterCaptionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterCaptionLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(64083), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterCaptionLabel.Location = New System.Drawing.Point(306, 574)
        Me.FooterCaptionLabel.Name = ResourceStrings.LookupString(63392)
        Me.FooterCaptionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FooterCaptionLabel.Size = New System.Drawing.Size(17, 13)
        Me.FooterCaptionLabel.TabIndex = 59
        Me.FooterCaptionLabel.Text = ResourceStrings.LookupString(62683)
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FooterLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(63416), 8.25!)
        Me.FooterLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterLabel.Location = New System.Drawing.Point(13, 569)
        Me.FooterLabel.Name = ResourceStrings.LookupString(63409)
        Me.FooterLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FooterLabel.Size = New System.Drawing.Size(138, 13)
        Me.FooterLabel.TabIndex = 57
        Me.FooterLabel.Tag = ResourceStrings.LookupString(63388)
        Me.FooterLabel.Text = ResourceStrings.LookupString(63376)
        Me.FooterLabel.Visible = False
        '
        'FooterTextBox
        '
        Me.FooterTextBox.AcceptsReturn = True
        Me.FooterTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FooterTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FooterTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(63416), 8.25!)
        Me.FooterTextBox.ForeColor = System.Drawing.Color.Black
        Me.FooterTextBox.Location = New System.Drawing.Point(249, 568)
        Me.FooterTextBox.MaxLength = 0
        Me.FooterTextBox.Name = ResourceStrings.LookupString(61899)
        Me.FooterTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FooterTextBox.Size = New System.Drawing.Size(50, 21)
        Me.FooterTextBox.TabIndex = 56
        Me.FooterTextBox.Text = ResourceStrings.LookupString(61909)
        Me.FooterTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FooterTextBox.Visible = False
        '
        'SettingsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(0, 30)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.PrimaryButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(63416), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(368, 221)
        Me.Name = ResourceStrings.LookupString(61736)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(354, 664)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public HelpTips As System.Windows.Forms.ToolTip
    Public WithEvents FirstValueBox As System.Windows.Forms.TextBox
    Public WithEvents SecondValueBox As System.Windows.Forms.TextBox
    Public WithEvents ThirdValueBox As System.Windows.Forms.TextBox
    Public WithEvents FourthValueBox As System.Windows.Forms.TextBox
    Public WithEvents FifthValueBox As System.Windows.Forms.TextBox
    Public WithEvents SixthValueBox As System.Windows.Forms.TextBox
    Public WithEvents SeventhValueBox As System.Windows.Forms.TextBox
    Public WithEvents EighthValueBox As System.Windows.Forms.TextBox
    Public WithEvents NinthValueBox As System.Windows.Forms.TextBox
    Public WithEvents TenthValueBox As System.Windows.Forms.TextBox
    Public WithEvents EleventhValueBox As System.Windows.Forms.TextBox
    Public WithEvents TwelfthValueBox As System.Windows.Forms.TextBox
    Public WithEvents CaptionLabel1 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel2 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel3 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel4 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel5 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel6 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel7 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel8 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel9 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel10 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel11 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel12 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel13 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel14 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel15 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel16 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel17 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel18 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel19 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel20 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel21 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel22 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel23 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel24 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel25 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel26 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel27 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel28 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel29 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel30 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel31 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel32 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel33 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel34 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel35 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel36 As System.Windows.Forms.Label
    Public WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents PrimaryButton As System.Windows.Forms.Button
    Public WithEvents SecondaryButton As System.Windows.Forms.Button
    Public WithEvents ThirdButton As System.Windows.Forms.Button
    Public WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Public WithEvents FooterLabel As System.Windows.Forms.Label
    Public WithEvents FooterTextBox As System.Windows.Forms.TextBox
    Public WithEvents FooterCaptionLabel As System.Windows.Forms.Label
End Class
