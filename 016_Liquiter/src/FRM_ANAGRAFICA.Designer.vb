<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_ANAGRAFICA
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents FlatEditCognomeRagioneSociale As System.Windows.Forms.TextBox
	Public WithEvents FlatEditNome As System.Windows.Forms.TextBox
	Public WithEvents FlatEditTitolo As System.Windows.Forms.TextBox
	Public WithEvents FlatEditPIVA As System.Windows.Forms.TextBox
	Public WithEvents FlatEditIndirizzo As System.Windows.Forms.TextBox
	Public WithEvents FlatEditCitta As System.Windows.Forms.TextBox
	Public WithEvents FlatEditCAP As System.Windows.Forms.TextBox
	Public WithEvents FlatEditPROV As System.Windows.Forms.TextBox
	Public WithEvents FlatEditTEL As System.Windows.Forms.TextBox
	Public WithEvents FlatEditCell As System.Windows.Forms.TextBox
	Public WithEvents FlatEditFax As System.Windows.Forms.TextBox
	Public WithEvents FlatEditAlbo As System.Windows.Forms.TextBox
	Public WithEvents FlatEditAlbonr As System.Windows.Forms.TextBox
	Public WithEvents FlatEditAlboCert As System.Windows.Forms.TextBox
	Public WithEvents FlatEditAlboCertificatoriNr As System.Windows.Forms.TextBox
	Public WithEvents FlatEditEmail As System.Windows.Forms.TextBox
	Public WithEvents FlatEditSkype As System.Windows.Forms.TextBox
	Public WithEvents FlatEditSito As System.Windows.Forms.TextBox
	Public WithEvents FlatEditNote As System.Windows.Forms.TextBox
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents ImageLogo As System.Windows.Forms.PictureBox
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents PushButtonOk As System.Windows.Forms.Button
	Public WithEvents PushButtonAnnulla As System.Windows.Forms.Button
	Public WithEvents PushButtonStampa As System.Windows.Forms.Button
	Public WithEvents FlatEdit1 As System.Windows.Forms.TextBox
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_ANAGRAFICA))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.FlatEditCognomeRagioneSociale = New System.Windows.Forms.TextBox()
        Me.FlatEditNome = New System.Windows.Forms.TextBox()
        Me.FlatEditTitolo = New System.Windows.Forms.TextBox()
        Me.FlatEditPIVA = New System.Windows.Forms.TextBox()
        Me.FlatEditIndirizzo = New System.Windows.Forms.TextBox()
        Me.FlatEditCitta = New System.Windows.Forms.TextBox()
        Me.FlatEditCAP = New System.Windows.Forms.TextBox()
        Me.FlatEditPROV = New System.Windows.Forms.TextBox()
        Me.FlatEditTEL = New System.Windows.Forms.TextBox()
        Me.FlatEditCell = New System.Windows.Forms.TextBox()
        Me.FlatEditFax = New System.Windows.Forms.TextBox()
        Me.FlatEditAlbo = New System.Windows.Forms.TextBox()
        Me.FlatEditAlbonr = New System.Windows.Forms.TextBox()
        Me.FlatEditAlboCert = New System.Windows.Forms.TextBox()
        Me.FlatEditAlboCertificatoriNr = New System.Windows.Forms.TextBox()
        Me.FlatEditEmail = New System.Windows.Forms.TextBox()
        Me.FlatEditSkype = New System.Windows.Forms.TextBox()
        Me.FlatEditSito = New System.Windows.Forms.TextBox()
        Me.FlatEditNote = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageLogo = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PushButtonOk = New System.Windows.Forms.Button()
        Me.PushButtonAnnulla = New System.Windows.Forms.Button()
        Me.PushButtonStampa = New System.Windows.Forms.Button()
        Me.FlatEdit1 = New System.Windows.Forms.TextBox()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.Picture1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.Controls.Add(Me.FlatEditCognomeRagioneSociale)
        Me.Picture1.Controls.Add(Me.FlatEditNome)
        Me.Picture1.Controls.Add(Me.FlatEditTitolo)
        Me.Picture1.Controls.Add(Me.FlatEditPIVA)
        Me.Picture1.Controls.Add(Me.FlatEditIndirizzo)
        Me.Picture1.Controls.Add(Me.FlatEditCitta)
        Me.Picture1.Controls.Add(Me.FlatEditCAP)
        Me.Picture1.Controls.Add(Me.FlatEditPROV)
        Me.Picture1.Controls.Add(Me.FlatEditTEL)
        Me.Picture1.Controls.Add(Me.FlatEditCell)
        Me.Picture1.Controls.Add(Me.FlatEditFax)
        Me.Picture1.Controls.Add(Me.FlatEditAlbo)
        Me.Picture1.Controls.Add(Me.FlatEditAlbonr)
        Me.Picture1.Controls.Add(Me.FlatEditAlboCert)
        Me.Picture1.Controls.Add(Me.FlatEditAlboCertificatoriNr)
        Me.Picture1.Controls.Add(Me.FlatEditEmail)
        Me.Picture1.Controls.Add(Me.FlatEditSkype)
        Me.Picture1.Controls.Add(Me.FlatEditSito)
        Me.Picture1.Controls.Add(Me.FlatEditNote)
        Me.Picture1.Controls.Add(Me.Label23)
        Me.Picture1.Controls.Add(Me.Label39)
        Me.Picture1.Controls.Add(Me.Image1)
        Me.Picture1.Controls.Add(Me.Label19)
        Me.Picture1.Controls.Add(Me.Label13)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label18)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.ImageLogo)
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Controls.Add(Me.Label14)
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Controls.Add(Me.Label10)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(13, 10)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(808, 509)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = True
        '
        'FlatEditCognomeRagioneSociale
        '
        Me.FlatEditCognomeRagioneSociale.AcceptsReturn = True
        Me.FlatEditCognomeRagioneSociale.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditCognomeRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditCognomeRagioneSociale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditCognomeRagioneSociale.ForeColor = System.Drawing.Color.Black
        Me.FlatEditCognomeRagioneSociale.Location = New System.Drawing.Point(192, 94)
        Me.FlatEditCognomeRagioneSociale.MaxLength = 0
        Me.FlatEditCognomeRagioneSociale.Name = "FlatEditCognomeRagioneSociale"
        Me.FlatEditCognomeRagioneSociale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditCognomeRagioneSociale.Size = New System.Drawing.Size(408, 22)
        Me.FlatEditCognomeRagioneSociale.TabIndex = 8
        '
        'FlatEditNome
        '
        Me.FlatEditNome.AcceptsReturn = True
        Me.FlatEditNome.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditNome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditNome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditNome.ForeColor = System.Drawing.Color.Black
        Me.FlatEditNome.Location = New System.Drawing.Point(126, 122)
        Me.FlatEditNome.MaxLength = 0
        Me.FlatEditNome.Name = "FlatEditNome"
        Me.FlatEditNome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditNome.Size = New System.Drawing.Size(474, 22)
        Me.FlatEditNome.TabIndex = 9
        '
        'FlatEditTitolo
        '
        Me.FlatEditTitolo.AcceptsReturn = True
        Me.FlatEditTitolo.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditTitolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditTitolo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditTitolo.ForeColor = System.Drawing.Color.Black
        Me.FlatEditTitolo.Location = New System.Drawing.Point(126, 150)
        Me.FlatEditTitolo.MaxLength = 0
        Me.FlatEditTitolo.Name = "FlatEditTitolo"
        Me.FlatEditTitolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditTitolo.Size = New System.Drawing.Size(92, 22)
        Me.FlatEditTitolo.TabIndex = 10
        '
        'FlatEditPIVA
        '
        Me.FlatEditPIVA.AcceptsReturn = True
        Me.FlatEditPIVA.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditPIVA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditPIVA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditPIVA.ForeColor = System.Drawing.Color.Black
        Me.FlatEditPIVA.Location = New System.Drawing.Point(273, 150)
        Me.FlatEditPIVA.MaxLength = 0
        Me.FlatEditPIVA.Name = "FlatEditPIVA"
        Me.FlatEditPIVA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditPIVA.Size = New System.Drawing.Size(327, 22)
        Me.FlatEditPIVA.TabIndex = 11
        '
        'FlatEditIndirizzo
        '
        Me.FlatEditIndirizzo.AcceptsReturn = True
        Me.FlatEditIndirizzo.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditIndirizzo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditIndirizzo.ForeColor = System.Drawing.Color.Black
        Me.FlatEditIndirizzo.Location = New System.Drawing.Point(126, 179)
        Me.FlatEditIndirizzo.MaxLength = 0
        Me.FlatEditIndirizzo.Name = "FlatEditIndirizzo"
        Me.FlatEditIndirizzo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditIndirizzo.Size = New System.Drawing.Size(661, 22)
        Me.FlatEditIndirizzo.TabIndex = 12
        '
        'FlatEditCitta
        '
        Me.FlatEditCitta.AcceptsReturn = True
        Me.FlatEditCitta.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditCitta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditCitta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditCitta.ForeColor = System.Drawing.Color.Black
        Me.FlatEditCitta.Location = New System.Drawing.Point(126, 207)
        Me.FlatEditCitta.MaxLength = 0
        Me.FlatEditCitta.Name = "FlatEditCitta"
        Me.FlatEditCitta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditCitta.Size = New System.Drawing.Size(352, 22)
        Me.FlatEditCitta.TabIndex = 13
        '
        'FlatEditCAP
        '
        Me.FlatEditCAP.AcceptsReturn = True
        Me.FlatEditCAP.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditCAP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditCAP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditCAP.ForeColor = System.Drawing.Color.Black
        Me.FlatEditCAP.Location = New System.Drawing.Point(578, 206)
        Me.FlatEditCAP.MaxLength = 0
        Me.FlatEditCAP.Name = "FlatEditCAP"
        Me.FlatEditCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditCAP.Size = New System.Drawing.Size(42, 22)
        Me.FlatEditCAP.TabIndex = 14
        '
        'FlatEditPROV
        '
        Me.FlatEditPROV.AcceptsReturn = True
        Me.FlatEditPROV.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditPROV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditPROV.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditPROV.ForeColor = System.Drawing.Color.Black
        Me.FlatEditPROV.Location = New System.Drawing.Point(703, 206)
        Me.FlatEditPROV.MaxLength = 0
        Me.FlatEditPROV.Name = "FlatEditPROV"
        Me.FlatEditPROV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditPROV.Size = New System.Drawing.Size(83, 22)
        Me.FlatEditPROV.TabIndex = 15
        '
        'FlatEditTEL
        '
        Me.FlatEditTEL.AcceptsReturn = True
        Me.FlatEditTEL.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditTEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditTEL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditTEL.ForeColor = System.Drawing.Color.Black
        Me.FlatEditTEL.Location = New System.Drawing.Point(126, 234)
        Me.FlatEditTEL.MaxLength = 0
        Me.FlatEditTEL.Name = "FlatEditTEL"
        Me.FlatEditTEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditTEL.Size = New System.Drawing.Size(185, 22)
        Me.FlatEditTEL.TabIndex = 16
        '
        'FlatEditCell
        '
        Me.FlatEditCell.AcceptsReturn = True
        Me.FlatEditCell.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditCell.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditCell.ForeColor = System.Drawing.Color.Black
        Me.FlatEditCell.Location = New System.Drawing.Point(374, 234)
        Me.FlatEditCell.MaxLength = 0
        Me.FlatEditCell.Name = "FlatEditCell"
        Me.FlatEditCell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditCell.Size = New System.Drawing.Size(104, 22)
        Me.FlatEditCell.TabIndex = 17
        '
        'FlatEditFax
        '
        Me.FlatEditFax.AcceptsReturn = True
        Me.FlatEditFax.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditFax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditFax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditFax.ForeColor = System.Drawing.Color.Black
        Me.FlatEditFax.Location = New System.Drawing.Point(562, 233)
        Me.FlatEditFax.MaxLength = 0
        Me.FlatEditFax.Name = "FlatEditFax"
        Me.FlatEditFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditFax.Size = New System.Drawing.Size(225, 22)
        Me.FlatEditFax.TabIndex = 18
        '
        'FlatEditAlbo
        '
        Me.FlatEditAlbo.AcceptsReturn = True
        Me.FlatEditAlbo.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditAlbo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditAlbo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditAlbo.ForeColor = System.Drawing.Color.Black
        Me.FlatEditAlbo.Location = New System.Drawing.Point(126, 262)
        Me.FlatEditAlbo.MaxLength = 0
        Me.FlatEditAlbo.Name = "FlatEditAlbo"
        Me.FlatEditAlbo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditAlbo.Size = New System.Drawing.Size(352, 22)
        Me.FlatEditAlbo.TabIndex = 19
        '
        'FlatEditAlbonr
        '
        Me.FlatEditAlbonr.AcceptsReturn = True
        Me.FlatEditAlbonr.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditAlbonr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditAlbonr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditAlbonr.ForeColor = System.Drawing.Color.Black
        Me.FlatEditAlbonr.Location = New System.Drawing.Point(562, 261)
        Me.FlatEditAlbonr.MaxLength = 0
        Me.FlatEditAlbonr.Name = "FlatEditAlbonr"
        Me.FlatEditAlbonr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditAlbonr.Size = New System.Drawing.Size(225, 22)
        Me.FlatEditAlbonr.TabIndex = 20
        '
        'FlatEditAlboCert
        '
        Me.FlatEditAlboCert.AcceptsReturn = True
        Me.FlatEditAlboCert.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditAlboCert.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditAlboCert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditAlboCert.ForeColor = System.Drawing.Color.Black
        Me.FlatEditAlboCert.Location = New System.Drawing.Point(126, 291)
        Me.FlatEditAlboCert.MaxLength = 0
        Me.FlatEditAlboCert.Name = "FlatEditAlboCert"
        Me.FlatEditAlboCert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditAlboCert.Size = New System.Drawing.Size(352, 22)
        Me.FlatEditAlboCert.TabIndex = 21
        '
        'FlatEditAlboCertificatoriNr
        '
        Me.FlatEditAlboCertificatoriNr.AcceptsReturn = True
        Me.FlatEditAlboCertificatoriNr.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditAlboCertificatoriNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditAlboCertificatoriNr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditAlboCertificatoriNr.ForeColor = System.Drawing.Color.Black
        Me.FlatEditAlboCertificatoriNr.Location = New System.Drawing.Point(562, 290)
        Me.FlatEditAlboCertificatoriNr.MaxLength = 0
        Me.FlatEditAlboCertificatoriNr.Name = "FlatEditAlboCertificatoriNr"
        Me.FlatEditAlboCertificatoriNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditAlboCertificatoriNr.Size = New System.Drawing.Size(225, 22)
        Me.FlatEditAlboCertificatoriNr.TabIndex = 22
        '
        'FlatEditEmail
        '
        Me.FlatEditEmail.AcceptsReturn = True
        Me.FlatEditEmail.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditEmail.ForeColor = System.Drawing.Color.Black
        Me.FlatEditEmail.Location = New System.Drawing.Point(126, 319)
        Me.FlatEditEmail.MaxLength = 0
        Me.FlatEditEmail.Name = "FlatEditEmail"
        Me.FlatEditEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditEmail.Size = New System.Drawing.Size(661, 22)
        Me.FlatEditEmail.TabIndex = 23
        '
        'FlatEditSkype
        '
        Me.FlatEditSkype.AcceptsReturn = True
        Me.FlatEditSkype.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditSkype.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditSkype.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditSkype.ForeColor = System.Drawing.Color.Black
        Me.FlatEditSkype.Location = New System.Drawing.Point(126, 347)
        Me.FlatEditSkype.MaxLength = 0
        Me.FlatEditSkype.Name = "FlatEditSkype"
        Me.FlatEditSkype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditSkype.Size = New System.Drawing.Size(661, 22)
        Me.FlatEditSkype.TabIndex = 24
        '
        'FlatEditSito
        '
        Me.FlatEditSito.AcceptsReturn = True
        Me.FlatEditSito.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditSito.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditSito.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditSito.ForeColor = System.Drawing.Color.Black
        Me.FlatEditSito.Location = New System.Drawing.Point(126, 377)
        Me.FlatEditSito.MaxLength = 0
        Me.FlatEditSito.Name = "FlatEditSito"
        Me.FlatEditSito.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditSito.Size = New System.Drawing.Size(661, 22)
        Me.FlatEditSito.TabIndex = 25
        '
        'FlatEditNote
        '
        Me.FlatEditNote.AcceptsReturn = True
        Me.FlatEditNote.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEditNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEditNote.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEditNote.ForeColor = System.Drawing.Color.Black
        Me.FlatEditNote.Location = New System.Drawing.Point(126, 406)
        Me.FlatEditNote.MaxLength = 0
        Me.FlatEditNote.Name = "FlatEditNote"
        Me.FlatEditNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEditNote.Size = New System.Drawing.Size(661, 22)
        Me.FlatEditNote.TabIndex = 26
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(1, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(967, 24)
        Me.Label23.TabIndex = 40
        Me.Label23.Tag = "9"
        Me.Label23.Text = "ANAGRAFICA STUDIO SOCIETA'"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label39.Location = New System.Drawing.Point(57, 13)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(291, 25)
        Me.Label39.TabIndex = 39
        Me.Label39.Tag = "8"
        Me.Label39.Text = "Anagrafica"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(18, 8)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 41
        Me.Image1.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(23, 298)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(95, 14)
        Me.Label19.TabIndex = 38
        Me.Label19.Tag = "23"
        Me.Label19.Text = "Albo certificatori"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(628, 210)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(53, 14)
        Me.Label13.TabIndex = 37
        Me.Label13.Tag = "17"
        Me.Label13.Text = "Province"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(492, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(69, 14)
        Me.Label3.TabIndex = 36
        Me.Label3.Tag = "16"
        Me.Label3.Text = "Poste code"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(492, 294)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(50, 14)
        Me.Label18.TabIndex = 35
        Me.Label18.Tag = "22"
        Me.Label18.Text = "Numero"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(23, 354)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(40, 14)
        Me.Label16.TabIndex = 34
        Me.Label16.Tag = "26"
        Me.Label16.Text = "Skype"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(23, 241)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(56, 14)
        Me.Label12.TabIndex = 33
        Me.Label12.Tag = "18"
        Me.Label12.Text = "Telefono"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(322, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(51, 14)
        Me.Label11.TabIndex = 32
        Me.Label11.Tag = "19"
        Me.Label11.Text = "Cellulare"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(492, 268)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(50, 14)
        Me.Label9.TabIndex = 31
        Me.Label9.Tag = "22"
        Me.Label9.Text = "Numero"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(224, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(44, 14)
        Me.Label7.TabIndex = 30
        Me.Label7.Tag = "13"
        Me.Label7.Text = "CF IVA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(23, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(50, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Tag = "14"
        Me.Label6.Text = "Indirizzo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(492, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(25, 14)
        Me.Label4.TabIndex = 28
        Me.Label4.Tag = "20"
        Me.Label4.Text = "Fax"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(155, 14)
        Me.Label1.TabIndex = 27
        Me.Label1.Tag = "10"
        Me.Label1.Text = "Cognome/Reagione Sociale"
        '
        'ImageLogo
        '
        Me.ImageLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageLogo.Image = CType(resources.GetObject("ImageLogo.Image"), System.Drawing.Image)
        Me.ImageLogo.Location = New System.Drawing.Point(642, 99)
        Me.ImageLogo.Name = "ImageLogo"
        Me.ImageLogo.Size = New System.Drawing.Size(64, 64)
        Me.ImageLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImageLogo.TabIndex = 42
        Me.ImageLogo.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(23, 384)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(58, 14)
        Me.Label15.TabIndex = 7
        Me.Label15.Tag = "27"
        Me.Label15.Text = "Sito Web"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(23, 326)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(34, 14)
        Me.Label17.TabIndex = 6
        Me.Label17.Tag = "25"
        Me.Label17.Text = "Email"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(23, 406)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(34, 14)
        Me.Label14.TabIndex = 5
        Me.Label14.Tag = "28"
        Me.Label14.Text = "Note"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(23, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(38, 14)
        Me.Label8.TabIndex = 4
        Me.Label8.Tag = "12"
        Me.Label8.Text = "Titolo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(23, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Tag = "15"
        Me.Label5.Text = "Città"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(23, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(39, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "11"
        Me.Label2.Text = "Nome"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(23, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(31, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Tag = "21"
        Me.Label10.Text = "Albo"
        '
        'PushButtonOk
        '
        Me.PushButtonOk.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonOk.Location = New System.Drawing.Point(653, 532)
        Me.PushButtonOk.Name = "PushButtonOk"
        Me.PushButtonOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonOk.Size = New System.Drawing.Size(71, 25)
        Me.PushButtonOk.TabIndex = 41
        Me.PushButtonOk.Text = "Ok"
        Me.PushButtonOk.UseVisualStyleBackColor = False
        '
        'PushButtonAnnulla
        '
        Me.PushButtonAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonAnnulla.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonAnnulla.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonAnnulla.Location = New System.Drawing.Point(729, 532)
        Me.PushButtonAnnulla.Name = "PushButtonAnnulla"
        Me.PushButtonAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonAnnulla.Size = New System.Drawing.Size(71, 25)
        Me.PushButtonAnnulla.TabIndex = 42
        Me.PushButtonAnnulla.Tag = "30"
        Me.PushButtonAnnulla.Text = "Annulla"
        Me.PushButtonAnnulla.UseVisualStyleBackColor = False
        '
        'PushButtonStampa
        '
        Me.PushButtonStampa.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonStampa.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonStampa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonStampa.Location = New System.Drawing.Point(13, 530)
        Me.PushButtonStampa.Name = "PushButtonStampa"
        Me.PushButtonStampa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonStampa.Size = New System.Drawing.Size(71, 25)
        Me.PushButtonStampa.TabIndex = 43
        Me.PushButtonStampa.Tag = "29"
        Me.PushButtonStampa.Text = "Stampa"
        Me.PushButtonStampa.UseVisualStyleBackColor = False
        Me.PushButtonStampa.Visible = False
        '
        'FlatEdit1
        '
        Me.FlatEdit1.AcceptsReturn = True
        Me.FlatEdit1.BackColor = System.Drawing.SystemColors.Window
        Me.FlatEdit1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlatEdit1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatEdit1.ForeColor = System.Drawing.Color.Black
        Me.FlatEdit1.Location = New System.Drawing.Point(3, 572)
        Me.FlatEdit1.MaxLength = 0
        Me.FlatEdit1.Multiline = True
        Me.FlatEdit1.Name = "FlatEdit1"
        Me.FlatEdit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlatEdit1.Size = New System.Drawing.Size(743, 127)
        Me.FlatEdit1.TabIndex = 44
        Me.FlatEdit1.Text = "FlatEdit1"
        '
        'FRM_ANAGRAFICA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(834, 569)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PushButtonOk)
        Me.Controls.Add(Me.PushButtonAnnulla)
        Me.Controls.Add(Me.PushButtonStampa)
        Me.Controls.Add(Me.FlatEdit1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_ANAGRAFICA"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "8"
        Me.Text = "Anagrafica"
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
