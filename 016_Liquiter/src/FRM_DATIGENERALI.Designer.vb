<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FRM_DATIGENERALI
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'UserControl overrides dispose to clean up the component list.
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
	Public WithEvents PushButtonOK As System.Windows.Forms.Button
	Public WithEvents PushButton1 As System.Windows.Forms.Button
	Public WithEvents IndividuaZona As System.Windows.Forms.Button
	Public WithEvents TextBox_TitoloLavoro As System.Windows.Forms.TextBox
	Public WithEvents TextBox_CodiceIdentificativo As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Data As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Indirizzo As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Note As System.Windows.Forms.TextBox
	Public WithEvents Combo_MagnitudoW As System.Windows.Forms.ComboBox
	Public WithEvents TextBox_Cliente As System.Windows.Forms.TextBox
	Public WithEvents Combo_CoefficientePoisson As System.Windows.Forms.ComboBox
	Public WithEvents TextBox_PGA As System.Windows.Forms.TextBox
	Public WithEvents Combo_AccelerazioneBedRock As System.Windows.Forms.ComboBox
	Public WithEvents TextBox_BaseFondazione As System.Windows.Forms.TextBox
	Public WithEvents TextBox_LunghezzaFondazione As System.Windows.Forms.TextBox
	Public WithEvents TextBox_CaricoFondazione As System.Windows.Forms.TextBox
	Public WithEvents TextBox_FattoreSicurezzaImposto As System.Windows.Forms.TextBox
	Public WithEvents TextBox_DistanzaEpicentrrale As System.Windows.Forms.TextBox
	Public WithEvents ComboBox_Normativa As System.Windows.Forms.ComboBox
	Public WithEvents ComboBox_Morfologia As System.Windows.Forms.ComboBox
	Public WithEvents Combo_CalcoloStatoTensionale As System.Windows.Forms.ComboBox
	Public WithEvents Combo_TipoSuolo As System.Windows.Forms.ComboBox
	Public WithEvents TextBox_AmplificazioneSpettraleF0 As System.Windows.Forms.TextBox
	Public WithEvents TextBox_FattoreS As System.Windows.Forms.TextBox
	Public WithEvents TextBox_FattoreST As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Longitudine As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Latitudine As System.Windows.Forms.TextBox
	Public WithEvents TextBox_ProfonditaFalda As System.Windows.Forms.TextBox
	Public WithEvents Label23_panel As System.Windows.Forms.Label
	Public WithEvents _Label8_3 As System.Windows.Forms.Label
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents LabelF0 As System.Windows.Forms.Label
	Public WithEvents LabelFattoreAmplificazione As System.Windows.Forms.Label
	Public WithEvents Label41 As System.Windows.Forms.Label
	Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Label37 As System.Windows.Forms.Label
	Public WithEvents Image1 As Windows.Forms.PictureBox
	Public WithEvents _Label8_8 As System.Windows.Forms.Label
	Public WithEvents _Label8_7 As System.Windows.Forms.Label
	Public WithEvents _Label8_6 As System.Windows.Forms.Label
	Public WithEvents _Label8_5 As System.Windows.Forms.Label
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents LabelFondazioneBaseLunghezza As System.Windows.Forms.Label
	Public WithEvents Label31_panel As System.Windows.Forms.Label
    Public WithEvents Label30_panel As System.Windows.Forms.Label
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents _Label8_2 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents _Label8_1 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents Label36 As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Picture4 As System.Windows.Forms.Panel
    Public WithEvents PushButtonCancel As System.Windows.Forms.Button
    Public WithEvents PushButtonHelp As System.Windows.Forms.Button
    Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents LinkLabelLocalizza As System.Windows.Forms.LinkLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_DATIGENERALI))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.IndividuaZona = New System.Windows.Forms.Button()
        Me.PushButtonOK = New System.Windows.Forms.Button()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.LinkLabelLocalizza = New System.Windows.Forms.LinkLabel()
        Me.BtnService = New System.Windows.Forms.Button()
        Me.PushButton1 = New System.Windows.Forms.Button()
        Me.TextBox_TitoloLavoro = New System.Windows.Forms.TextBox()
        Me.TextBox_CodiceIdentificativo = New System.Windows.Forms.TextBox()
        Me.TextBox_Data = New System.Windows.Forms.TextBox()
        Me.TextBox_Indirizzo = New System.Windows.Forms.TextBox()
        Me.TextBox_Note = New System.Windows.Forms.TextBox()
        Me.Combo_MagnitudoW = New System.Windows.Forms.ComboBox()
        Me.TextBox_Cliente = New System.Windows.Forms.TextBox()
        Me.Combo_CoefficientePoisson = New System.Windows.Forms.ComboBox()
        Me.TextBox_PGA = New System.Windows.Forms.TextBox()
        Me.Combo_AccelerazioneBedRock = New System.Windows.Forms.ComboBox()
        Me.TextBox_BaseFondazione = New System.Windows.Forms.TextBox()
        Me.TextBox_LunghezzaFondazione = New System.Windows.Forms.TextBox()
        Me.TextBox_CaricoFondazione = New System.Windows.Forms.TextBox()
        Me.TextBox_FattoreSicurezzaImposto = New System.Windows.Forms.TextBox()
        Me.TextBox_DistanzaEpicentrrale = New System.Windows.Forms.TextBox()
        Me.ComboBox_Normativa = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Morfologia = New System.Windows.Forms.ComboBox()
        Me.Combo_CalcoloStatoTensionale = New System.Windows.Forms.ComboBox()
        Me.Combo_TipoSuolo = New System.Windows.Forms.ComboBox()
        Me.TextBox_AmplificazioneSpettraleF0 = New System.Windows.Forms.TextBox()
        Me.TextBox_FattoreS = New System.Windows.Forms.TextBox()
        Me.TextBox_FattoreST = New System.Windows.Forms.TextBox()
        Me.TextBox_Longitudine = New System.Windows.Forms.TextBox()
        Me.TextBox_Latitudine = New System.Windows.Forms.TextBox()
        Me.TextBox_ProfonditaFalda = New System.Windows.Forms.TextBox()
        Me.Label23_panel = New System.Windows.Forms.Label()
        Me._Label8_3 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LabelF0 = New System.Windows.Forms.Label()
        Me.LabelFattoreAmplificazione = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me._Label8_8 = New System.Windows.Forms.Label()
        Me._Label8_7 = New System.Windows.Forms.Label()
        Me._Label8_6 = New System.Windows.Forms.Label()
        Me._Label8_5 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LabelFondazioneBaseLunghezza = New System.Windows.Forms.Label()
        Me.Label31_panel = New System.Windows.Forms.Label()
        Me.Label30_panel = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me._Label8_2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._Label8_1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PushButtonCancel = New System.Windows.Forms.Button()
        Me.PushButtonHelp = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Picture4.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IndividuaZona
        '
        Me.IndividuaZona.BackColor = System.Drawing.SystemColors.Control
        Me.IndividuaZona.Cursor = System.Windows.Forms.Cursors.Default
        Me.IndividuaZona.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndividuaZona.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IndividuaZona.Location = New System.Drawing.Point(966, 175)
        Me.IndividuaZona.Name = "IndividuaZona"
        Me.IndividuaZona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IndividuaZona.Size = New System.Drawing.Size(22, 22)
        Me.IndividuaZona.TabIndex = 2
        Me.IndividuaZona.Text = "..."
        Me.ToolTip1.SetToolTip(Me.IndividuaZona, "View Location")
        Me.IndividuaZona.UseVisualStyleBackColor = False
        Me.IndividuaZona.Visible = False
        '
        'PushButtonOK
        '
        Me.PushButtonOK.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonOK.Location = New System.Drawing.Point(774, 550)
        Me.PushButtonOK.Name = "PushButtonOK"
        Me.PushButtonOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonOK.Size = New System.Drawing.Size(75, 24)
        Me.PushButtonOK.TabIndex = 59
        Me.PushButtonOK.Text = "Ok"
        Me.PushButtonOK.UseVisualStyleBackColor = False
        Me.PushButtonOK.Visible = False
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.Color.White
        Me.Picture4.Controls.Add(Me.LinkLabelLocalizza)
        Me.Picture4.Controls.Add(Me.BtnService)
        Me.Picture4.Controls.Add(Me.PushButton1)
        Me.Picture4.Controls.Add(Me.IndividuaZona)
        Me.Picture4.Controls.Add(Me.TextBox_TitoloLavoro)
        Me.Picture4.Controls.Add(Me.TextBox_CodiceIdentificativo)
        Me.Picture4.Controls.Add(Me.TextBox_Data)
        Me.Picture4.Controls.Add(Me.TextBox_Indirizzo)
        Me.Picture4.Controls.Add(Me.TextBox_Note)
        Me.Picture4.Controls.Add(Me.Combo_MagnitudoW)
        Me.Picture4.Controls.Add(Me.TextBox_Cliente)
        Me.Picture4.Controls.Add(Me.Combo_CoefficientePoisson)
        Me.Picture4.Controls.Add(Me.TextBox_PGA)
        Me.Picture4.Controls.Add(Me.Combo_AccelerazioneBedRock)
        Me.Picture4.Controls.Add(Me.TextBox_BaseFondazione)
        Me.Picture4.Controls.Add(Me.TextBox_LunghezzaFondazione)
        Me.Picture4.Controls.Add(Me.TextBox_CaricoFondazione)
        Me.Picture4.Controls.Add(Me.TextBox_FattoreSicurezzaImposto)
        Me.Picture4.Controls.Add(Me.TextBox_DistanzaEpicentrrale)
        Me.Picture4.Controls.Add(Me.ComboBox_Normativa)
        Me.Picture4.Controls.Add(Me.ComboBox_Morfologia)
        Me.Picture4.Controls.Add(Me.Combo_CalcoloStatoTensionale)
        Me.Picture4.Controls.Add(Me.Combo_TipoSuolo)
        Me.Picture4.Controls.Add(Me.TextBox_AmplificazioneSpettraleF0)
        Me.Picture4.Controls.Add(Me.TextBox_FattoreS)
        Me.Picture4.Controls.Add(Me.TextBox_FattoreST)
        Me.Picture4.Controls.Add(Me.TextBox_Longitudine)
        Me.Picture4.Controls.Add(Me.TextBox_Latitudine)
        Me.Picture4.Controls.Add(Me.TextBox_ProfonditaFalda)
        Me.Picture4.Controls.Add(Me.Label23_panel)
        Me.Picture4.Controls.Add(Me._Label8_3)
        Me.Picture4.Controls.Add(Me.Label32)
        Me.Picture4.Controls.Add(Me.LabelF0)
        Me.Picture4.Controls.Add(Me.LabelFattoreAmplificazione)
        Me.Picture4.Controls.Add(Me.Label41)
        Me.Picture4.Controls.Add(Me.Label40)
        Me.Picture4.Controls.Add(Me.Label27)
        Me.Picture4.Controls.Add(Me.Label37)
        Me.Picture4.Controls.Add(Me.Image1)
        Me.Picture4.Controls.Add(Me._Label8_8)
        Me.Picture4.Controls.Add(Me._Label8_7)
        Me.Picture4.Controls.Add(Me._Label8_6)
        Me.Picture4.Controls.Add(Me._Label8_5)
        Me.Picture4.Controls.Add(Me.Label34)
        Me.Picture4.Controls.Add(Me.Label33)
        Me.Picture4.Controls.Add(Me.LabelFondazioneBaseLunghezza)
        Me.Picture4.Controls.Add(Me.Label31_panel)
        Me.Picture4.Controls.Add(Me.Label30_panel)
        Me.Picture4.Controls.Add(Me.Label29)
        Me.Picture4.Controls.Add(Me.Label28)
        Me.Picture4.Controls.Add(Me.Label26)
        Me.Picture4.Controls.Add(Me.Label24)
        Me.Picture4.Controls.Add(Me._Label8_2)
        Me.Picture4.Controls.Add(Me.Label18)
        Me.Picture4.Controls.Add(Me.Label21)
        Me.Picture4.Controls.Add(Me.Label20)
        Me.Picture4.Controls.Add(Me.Label19)
        Me.Picture4.Controls.Add(Me._Label8_1)
        Me.Picture4.Controls.Add(Me.Label17)
        Me.Picture4.Controls.Add(Me.Label16)
        Me.Picture4.Controls.Add(Me.Label38)
        Me.Picture4.Controls.Add(Me.Label35)
        Me.Picture4.Controls.Add(Me.Label36)
        Me.Picture4.Controls.Add(Me.Label39)
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture4.Location = New System.Drawing.Point(19, 18)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(999, 525)
        Me.Picture4.TabIndex = 0
        Me.Picture4.TabStop = True
        '
        'LinkLabelLocalizza
        '
        Me.LinkLabelLocalizza.AutoSize = True
        Me.LinkLabelLocalizza.Enabled = False
        Me.LinkLabelLocalizza.Location = New System.Drawing.Point(642, 180)
        Me.LinkLabelLocalizza.Name = "LinkLabelLocalizza"
        Me.LinkLabelLocalizza.Size = New System.Drawing.Size(109, 14)
        Me.LinkLabelLocalizza.TabIndex = 69
        Me.LinkLabelLocalizza.TabStop = True
        Me.LinkLabelLocalizza.Text = "WGS84 (LONG, LAT)"
        '
        'BtnService
        '
        Me.BtnService.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnService.Location = New System.Drawing.Point(540, 407)
        Me.BtnService.Name = "BtnService"
        Me.BtnService.Size = New System.Drawing.Size(75, 23)
        Me.BtnService.TabIndex = 68
        Me.BtnService.Text = "Individua"
        Me.BtnService.UseVisualStyleBackColor = True
        '
        'PushButton1
        '
        Me.PushButton1.BackColor = System.Drawing.SystemColors.Control
        Me.PushButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PushButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButton1.Location = New System.Drawing.Point(746, 494)
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButton1.Size = New System.Drawing.Size(29, 18)
        Me.PushButton1.TabIndex = 53
        Me.PushButton1.Text = "..."
        Me.PushButton1.UseVisualStyleBackColor = False
        '
        'TextBox_TitoloLavoro
        '
        Me.TextBox_TitoloLavoro.AcceptsReturn = True
        Me.TextBox_TitoloLavoro.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_TitoloLavoro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_TitoloLavoro.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_TitoloLavoro.ForeColor = System.Drawing.Color.Black
        Me.TextBox_TitoloLavoro.Location = New System.Drawing.Point(265, 91)
        Me.TextBox_TitoloLavoro.MaxLength = 0
        Me.TextBox_TitoloLavoro.Name = "TextBox_TitoloLavoro"
        Me.TextBox_TitoloLavoro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_TitoloLavoro.Size = New System.Drawing.Size(695, 22)
        Me.TextBox_TitoloLavoro.TabIndex = 3
        Me.TextBox_TitoloLavoro.Text = "FlatEdit1"
        '
        'TextBox_CodiceIdentificativo
        '
        Me.TextBox_CodiceIdentificativo.AcceptsReturn = True
        Me.TextBox_CodiceIdentificativo.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_CodiceIdentificativo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_CodiceIdentificativo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_CodiceIdentificativo.ForeColor = System.Drawing.Color.Black
        Me.TextBox_CodiceIdentificativo.Location = New System.Drawing.Point(265, 119)
        Me.TextBox_CodiceIdentificativo.MaxLength = 0
        Me.TextBox_CodiceIdentificativo.Name = "TextBox_CodiceIdentificativo"
        Me.TextBox_CodiceIdentificativo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_CodiceIdentificativo.Size = New System.Drawing.Size(695, 22)
        Me.TextBox_CodiceIdentificativo.TabIndex = 4
        Me.TextBox_CodiceIdentificativo.Text = "FlatEdit1"
        '
        'TextBox_Data
        '
        Me.TextBox_Data.AcceptsReturn = True
        Me.TextBox_Data.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Data.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_Data.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Data.ForeColor = System.Drawing.Color.Black
        Me.TextBox_Data.Location = New System.Drawing.Point(265, 202)
        Me.TextBox_Data.MaxLength = 0
        Me.TextBox_Data.Name = "TextBox_Data"
        Me.TextBox_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Data.Size = New System.Drawing.Size(355, 22)
        Me.TextBox_Data.TabIndex = 9
        Me.TextBox_Data.Text = "FlatEdit1"
        '
        'TextBox_Indirizzo
        '
        Me.TextBox_Indirizzo.AcceptsReturn = True
        Me.TextBox_Indirizzo.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Indirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_Indirizzo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Indirizzo.ForeColor = System.Drawing.Color.Black
        Me.TextBox_Indirizzo.Location = New System.Drawing.Point(265, 175)
        Me.TextBox_Indirizzo.MaxLength = 0
        Me.TextBox_Indirizzo.Name = "TextBox_Indirizzo"
        Me.TextBox_Indirizzo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Indirizzo.Size = New System.Drawing.Size(355, 22)
        Me.TextBox_Indirizzo.TabIndex = 6
        Me.TextBox_Indirizzo.Text = "FlatEdit1"
        '
        'TextBox_Note
        '
        Me.TextBox_Note.AcceptsReturn = True
        Me.TextBox_Note.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Note.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_Note.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Note.ForeColor = System.Drawing.Color.Black
        Me.TextBox_Note.Location = New System.Drawing.Point(729, 202)
        Me.TextBox_Note.MaxLength = 0
        Me.TextBox_Note.Name = "TextBox_Note"
        Me.TextBox_Note.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Note.Size = New System.Drawing.Size(231, 22)
        Me.TextBox_Note.TabIndex = 10
        Me.TextBox_Note.Text = "FlatEdit1"
        '
        'Combo_MagnitudoW
        '
        Me.Combo_MagnitudoW.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_MagnitudoW.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_MagnitudoW.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_MagnitudoW.ForeColor = System.Drawing.Color.Black
        Me.Combo_MagnitudoW.Location = New System.Drawing.Point(265, 492)
        Me.Combo_MagnitudoW.Name = "Combo_MagnitudoW"
        Me.Combo_MagnitudoW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_MagnitudoW.Size = New System.Drawing.Size(95, 22)
        Me.Combo_MagnitudoW.TabIndex = 56
        Me.Combo_MagnitudoW.Text = "ComboBox1"
        '
        'TextBox_Cliente
        '
        Me.TextBox_Cliente.AcceptsReturn = True
        Me.TextBox_Cliente.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Cliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_Cliente.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Cliente.ForeColor = System.Drawing.Color.Black
        Me.TextBox_Cliente.Location = New System.Drawing.Point(265, 148)
        Me.TextBox_Cliente.MaxLength = 0
        Me.TextBox_Cliente.Name = "TextBox_Cliente"
        Me.TextBox_Cliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Cliente.Size = New System.Drawing.Size(695, 22)
        Me.TextBox_Cliente.TabIndex = 5
        Me.TextBox_Cliente.Text = "FlatEdit1"
        '
        'Combo_CoefficientePoisson
        '
        Me.Combo_CoefficientePoisson.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_CoefficientePoisson.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_CoefficientePoisson.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_CoefficientePoisson.ForeColor = System.Drawing.Color.Black
        Me.Combo_CoefficientePoisson.Location = New System.Drawing.Point(816, 347)
        Me.Combo_CoefficientePoisson.Name = "Combo_CoefficientePoisson"
        Me.Combo_CoefficientePoisson.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_CoefficientePoisson.Size = New System.Drawing.Size(95, 22)
        Me.Combo_CoefficientePoisson.TabIndex = 17
        Me.Combo_CoefficientePoisson.Text = "ComboBox1"
        '
        'TextBox_PGA
        '
        Me.TextBox_PGA.AcceptsReturn = True
        Me.TextBox_PGA.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_PGA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_PGA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_PGA.ForeColor = System.Drawing.Color.Black
        Me.TextBox_PGA.Location = New System.Drawing.Point(658, 492)
        Me.TextBox_PGA.MaxLength = 0
        Me.TextBox_PGA.Name = "TextBox_PGA"
        Me.TextBox_PGA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_PGA.Size = New System.Drawing.Size(82, 22)
        Me.TextBox_PGA.TabIndex = 58
        Me.TextBox_PGA.Text = "FlatEdit1"
        '
        'Combo_AccelerazioneBedRock
        '
        Me.Combo_AccelerazioneBedRock.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_AccelerazioneBedRock.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_AccelerazioneBedRock.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_AccelerazioneBedRock.ForeColor = System.Drawing.Color.Black
        Me.Combo_AccelerazioneBedRock.Location = New System.Drawing.Point(265, 407)
        Me.Combo_AccelerazioneBedRock.Name = "Combo_AccelerazioneBedRock"
        Me.Combo_AccelerazioneBedRock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_AccelerazioneBedRock.Size = New System.Drawing.Size(271, 22)
        Me.Combo_AccelerazioneBedRock.TabIndex = 18
        Me.Combo_AccelerazioneBedRock.Text = "ComboBox1"
        '
        'TextBox_BaseFondazione
        '
        Me.TextBox_BaseFondazione.AcceptsReturn = True
        Me.TextBox_BaseFondazione.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_BaseFondazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_BaseFondazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_BaseFondazione.ForeColor = System.Drawing.Color.Black
        Me.TextBox_BaseFondazione.Location = New System.Drawing.Point(265, 317)
        Me.TextBox_BaseFondazione.MaxLength = 0
        Me.TextBox_BaseFondazione.Name = "TextBox_BaseFondazione"
        Me.TextBox_BaseFondazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_BaseFondazione.Size = New System.Drawing.Size(93, 22)
        Me.TextBox_BaseFondazione.TabIndex = 13
        Me.TextBox_BaseFondazione.Text = "FlatEdit1"
        Me.TextBox_BaseFondazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_LunghezzaFondazione
        '
        Me.TextBox_LunghezzaFondazione.AcceptsReturn = True
        Me.TextBox_LunghezzaFondazione.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_LunghezzaFondazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_LunghezzaFondazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_LunghezzaFondazione.ForeColor = System.Drawing.Color.Black
        Me.TextBox_LunghezzaFondazione.Location = New System.Drawing.Point(369, 317)
        Me.TextBox_LunghezzaFondazione.MaxLength = 0
        Me.TextBox_LunghezzaFondazione.Name = "TextBox_LunghezzaFondazione"
        Me.TextBox_LunghezzaFondazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_LunghezzaFondazione.Size = New System.Drawing.Size(93, 22)
        Me.TextBox_LunghezzaFondazione.TabIndex = 14
        Me.TextBox_LunghezzaFondazione.Text = "FlatEdit1"
        Me.TextBox_LunghezzaFondazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_CaricoFondazione
        '
        Me.TextBox_CaricoFondazione.AcceptsReturn = True
        Me.TextBox_CaricoFondazione.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_CaricoFondazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_CaricoFondazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_CaricoFondazione.ForeColor = System.Drawing.Color.Black
        Me.TextBox_CaricoFondazione.Location = New System.Drawing.Point(816, 317)
        Me.TextBox_CaricoFondazione.MaxLength = 0
        Me.TextBox_CaricoFondazione.Name = "TextBox_CaricoFondazione"
        Me.TextBox_CaricoFondazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_CaricoFondazione.Size = New System.Drawing.Size(95, 22)
        Me.TextBox_CaricoFondazione.TabIndex = 16
        Me.TextBox_CaricoFondazione.Text = "FlatEdit1"
        Me.TextBox_CaricoFondazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_FattoreSicurezzaImposto
        '
        Me.TextBox_FattoreSicurezzaImposto.AcceptsReturn = True
        Me.TextBox_FattoreSicurezzaImposto.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_FattoreSicurezzaImposto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_FattoreSicurezzaImposto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_FattoreSicurezzaImposto.ForeColor = System.Drawing.Color.Black
        Me.TextBox_FattoreSicurezzaImposto.Location = New System.Drawing.Point(864, 230)
        Me.TextBox_FattoreSicurezzaImposto.MaxLength = 0
        Me.TextBox_FattoreSicurezzaImposto.Name = "TextBox_FattoreSicurezzaImposto"
        Me.TextBox_FattoreSicurezzaImposto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_FattoreSicurezzaImposto.Size = New System.Drawing.Size(96, 22)
        Me.TextBox_FattoreSicurezzaImposto.TabIndex = 12
        Me.TextBox_FattoreSicurezzaImposto.Text = "FlatEdit1"
        Me.TextBox_FattoreSicurezzaImposto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_DistanzaEpicentrrale
        '
        Me.TextBox_DistanzaEpicentrrale.AcceptsReturn = True
        Me.TextBox_DistanzaEpicentrrale.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_DistanzaEpicentrrale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_DistanzaEpicentrrale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_DistanzaEpicentrrale.ForeColor = System.Drawing.Color.Black
        Me.TextBox_DistanzaEpicentrrale.Location = New System.Drawing.Point(540, 492)
        Me.TextBox_DistanzaEpicentrrale.MaxLength = 0
        Me.TextBox_DistanzaEpicentrrale.Name = "TextBox_DistanzaEpicentrrale"
        Me.TextBox_DistanzaEpicentrrale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_DistanzaEpicentrrale.Size = New System.Drawing.Size(56, 22)
        Me.TextBox_DistanzaEpicentrrale.TabIndex = 57
        Me.TextBox_DistanzaEpicentrrale.Text = "FlatEdit1"
        Me.TextBox_DistanzaEpicentrrale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_Normativa
        '
        Me.ComboBox_Normativa.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox_Normativa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox_Normativa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Normativa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Normativa.ForeColor = System.Drawing.Color.Black
        Me.ComboBox_Normativa.Location = New System.Drawing.Point(265, 230)
        Me.ComboBox_Normativa.Name = "ComboBox_Normativa"
        Me.ComboBox_Normativa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox_Normativa.Size = New System.Drawing.Size(355, 22)
        Me.ComboBox_Normativa.TabIndex = 11
        '
        'ComboBox_Morfologia
        '
        Me.ComboBox_Morfologia.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox_Morfologia.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox_Morfologia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Morfologia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Morfologia.ForeColor = System.Drawing.Color.Black
        Me.ComboBox_Morfologia.Location = New System.Drawing.Point(265, 464)
        Me.ComboBox_Morfologia.Name = "ComboBox_Morfologia"
        Me.ComboBox_Morfologia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox_Morfologia.Size = New System.Drawing.Size(510, 22)
        Me.ComboBox_Morfologia.TabIndex = 54
        '
        'Combo_CalcoloStatoTensionale
        '
        Me.Combo_CalcoloStatoTensionale.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_CalcoloStatoTensionale.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_CalcoloStatoTensionale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_CalcoloStatoTensionale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_CalcoloStatoTensionale.ForeColor = System.Drawing.Color.Black
        Me.Combo_CalcoloStatoTensionale.Location = New System.Drawing.Point(265, 347)
        Me.Combo_CalcoloStatoTensionale.Name = "Combo_CalcoloStatoTensionale"
        Me.Combo_CalcoloStatoTensionale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_CalcoloStatoTensionale.Size = New System.Drawing.Size(271, 22)
        Me.Combo_CalcoloStatoTensionale.TabIndex = 15
        '
        'Combo_TipoSuolo
        '
        Me.Combo_TipoSuolo.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_TipoSuolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_TipoSuolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_TipoSuolo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo_TipoSuolo.ForeColor = System.Drawing.Color.Black
        Me.Combo_TipoSuolo.Location = New System.Drawing.Point(265, 436)
        Me.Combo_TipoSuolo.Name = "Combo_TipoSuolo"
        Me.Combo_TipoSuolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_TipoSuolo.Size = New System.Drawing.Size(510, 22)
        Me.Combo_TipoSuolo.TabIndex = 50
        '
        'TextBox_AmplificazioneSpettraleF0
        '
        Me.TextBox_AmplificazioneSpettraleF0.AcceptsReturn = True
        Me.TextBox_AmplificazioneSpettraleF0.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_AmplificazioneSpettraleF0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_AmplificazioneSpettraleF0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_AmplificazioneSpettraleF0.ForeColor = System.Drawing.Color.Black
        Me.TextBox_AmplificazioneSpettraleF0.Location = New System.Drawing.Point(816, 407)
        Me.TextBox_AmplificazioneSpettraleF0.MaxLength = 0
        Me.TextBox_AmplificazioneSpettraleF0.Name = "TextBox_AmplificazioneSpettraleF0"
        Me.TextBox_AmplificazioneSpettraleF0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_AmplificazioneSpettraleF0.Size = New System.Drawing.Size(143, 22)
        Me.TextBox_AmplificazioneSpettraleF0.TabIndex = 48
        Me.TextBox_AmplificazioneSpettraleF0.Text = "FlatEdit1"
        Me.TextBox_AmplificazioneSpettraleF0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_FattoreS
        '
        Me.TextBox_FattoreS.AcceptsReturn = True
        Me.TextBox_FattoreS.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_FattoreS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_FattoreS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_FattoreS.ForeColor = System.Drawing.Color.Black
        Me.TextBox_FattoreS.Location = New System.Drawing.Point(816, 436)
        Me.TextBox_FattoreS.MaxLength = 0
        Me.TextBox_FattoreS.Name = "TextBox_FattoreS"
        Me.TextBox_FattoreS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_FattoreS.Size = New System.Drawing.Size(143, 22)
        Me.TextBox_FattoreS.TabIndex = 52
        Me.TextBox_FattoreS.Text = "FlatEdit1"
        Me.TextBox_FattoreS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_FattoreST
        '
        Me.TextBox_FattoreST.AcceptsReturn = True
        Me.TextBox_FattoreST.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_FattoreST.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_FattoreST.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_FattoreST.ForeColor = System.Drawing.Color.Black
        Me.TextBox_FattoreST.Location = New System.Drawing.Point(816, 464)
        Me.TextBox_FattoreST.MaxLength = 0
        Me.TextBox_FattoreST.Name = "TextBox_FattoreST"
        Me.TextBox_FattoreST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_FattoreST.Size = New System.Drawing.Size(143, 22)
        Me.TextBox_FattoreST.TabIndex = 55
        Me.TextBox_FattoreST.Text = "FlatEdit1"
        Me.TextBox_FattoreST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Longitudine
        '
        Me.TextBox_Longitudine.AcceptsReturn = True
        Me.TextBox_Longitudine.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Longitudine.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_Longitudine.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Longitudine.ForeColor = System.Drawing.Color.Black
        Me.TextBox_Longitudine.Location = New System.Drawing.Point(771, 175)
        Me.TextBox_Longitudine.MaxLength = 0
        Me.TextBox_Longitudine.Name = "TextBox_Longitudine"
        Me.TextBox_Longitudine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Longitudine.Size = New System.Drawing.Size(92, 22)
        Me.TextBox_Longitudine.TabIndex = 7
        Me.TextBox_Longitudine.Text = "FlatEdit1"
        Me.TextBox_Longitudine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Latitudine
        '
        Me.TextBox_Latitudine.AcceptsReturn = True
        Me.TextBox_Latitudine.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_Latitudine.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_Latitudine.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Latitudine.ForeColor = System.Drawing.Color.Black
        Me.TextBox_Latitudine.Location = New System.Drawing.Point(869, 175)
        Me.TextBox_Latitudine.MaxLength = 0
        Me.TextBox_Latitudine.Name = "TextBox_Latitudine"
        Me.TextBox_Latitudine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Latitudine.Size = New System.Drawing.Size(92, 22)
        Me.TextBox_Latitudine.TabIndex = 8
        Me.TextBox_Latitudine.Text = "FlatEdit1"
        Me.TextBox_Latitudine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_ProfonditaFalda
        '
        Me.TextBox_ProfonditaFalda.AcceptsReturn = True
        Me.TextBox_ProfonditaFalda.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_ProfonditaFalda.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox_ProfonditaFalda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_ProfonditaFalda.ForeColor = System.Drawing.Color.Black
        Me.TextBox_ProfonditaFalda.Location = New System.Drawing.Point(265, 258)
        Me.TextBox_ProfonditaFalda.MaxLength = 0
        Me.TextBox_ProfonditaFalda.Name = "TextBox_ProfonditaFalda"
        Me.TextBox_ProfonditaFalda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_ProfonditaFalda.Size = New System.Drawing.Size(355, 22)
        Me.TextBox_ProfonditaFalda.TabIndex = 63
        Me.TextBox_ProfonditaFalda.Text = "FlatEdit1"
        Me.TextBox_ProfonditaFalda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23_panel
        '
        Me.Label23_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label23_panel.Location = New System.Drawing.Point(0, 58)
        Me.Label23_panel.Name = "Label23_panel"
        Me.Label23_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23_panel.Size = New System.Drawing.Size(1000, 22)
        Me.Label23_panel.TabIndex = 66
        Me.Label23_panel.Tag = "169"
        Me.Label23_panel.Text = "PROGETTO E LOCALIZZAZIONE"
        '
        '_Label8_3
        '
        Me._Label8_3.AutoSize = True
        Me._Label8_3.BackColor = System.Drawing.Color.Transparent
        Me._Label8_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_3.Location = New System.Drawing.Point(22, 266)
        Me._Label8_3.Name = "_Label8_3"
        Me._Label8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_3.Size = New System.Drawing.Size(123, 14)
        Me._Label8_3.TabIndex = 65
        Me._Label8_3.Tag = "179"
        Me._Label8_3.Text = "Profondità falda idrica"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(627, 262)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(17, 14)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "m"
        '
        'LabelF0
        '
        Me.LabelF0.AutoSize = True
        Me.LabelF0.BackColor = System.Drawing.Color.Transparent
        Me.LabelF0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelF0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelF0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelF0.Location = New System.Drawing.Point(797, 415)
        Me.LabelF0.Name = "LabelF0"
        Me.LabelF0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelF0.Size = New System.Drawing.Size(20, 14)
        Me.LabelF0.TabIndex = 51
        Me.LabelF0.Text = "F0"
        '
        'LabelFattoreAmplificazione
        '
        Me.LabelFattoreAmplificazione.AutoSize = True
        Me.LabelFattoreAmplificazione.BackColor = System.Drawing.Color.Transparent
        Me.LabelFattoreAmplificazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFattoreAmplificazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFattoreAmplificazione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFattoreAmplificazione.Location = New System.Drawing.Point(642, 415)
        Me.LabelFattoreAmplificazione.Name = "LabelFattoreAmplificazione"
        Me.LabelFattoreAmplificazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFattoreAmplificazione.Size = New System.Drawing.Size(124, 14)
        Me.LabelFattoreAmplificazione.TabIndex = 49
        Me.LabelFattoreAmplificazione.Tag = "188"
        Me.LabelFattoreAmplificazione.Text = "Fattore amplificazione"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(233, 496)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(26, 14)
        Me.Label41.TabIndex = 47
        Me.Label41.Text = "Mw"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(642, 238)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(169, 14)
        Me.Label40.TabIndex = 46
        Me.Label40.Tag = "177"
        Me.Label40.Text = "Fattore sicurezza normativa"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(23, 238)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(61, 14)
        Me.Label27.TabIndex = 45
        Me.Label27.Tag = "176"
        Me.Label27.Text = "Normativa"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(23, 444)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(76, 14)
        Me.Label37.TabIndex = 44
        Me.Label37.Tag = "189"
        Me.Label37.Text = "Tipo Suolo"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(31, 12)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 67
        Me.Image1.TabStop = False
        '
        '_Label8_8
        '
        Me._Label8_8.AutoSize = True
        Me._Label8_8.BackColor = System.Drawing.Color.Transparent
        Me._Label8_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_8.Location = New System.Drawing.Point(642, 355)
        Me._Label8_8.Name = "_Label8_8"
        Me._Label8_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_8.Size = New System.Drawing.Size(129, 14)
        Me._Label8_8.TabIndex = 43
        Me._Label8_8.Tag = "185"
        Me._Label8_8.Text = "Coefficiente di Poisson"
        '
        '_Label8_7
        '
        Me._Label8_7.AutoSize = True
        Me._Label8_7.BackColor = System.Drawing.Color.Transparent
        Me._Label8_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_7.Location = New System.Drawing.Point(22, 355)
        Me._Label8_7.Name = "_Label8_7"
        Me._Label8_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_7.Size = New System.Drawing.Size(180, 14)
        Me._Label8_7.TabIndex = 42
        Me._Label8_7.Tag = "184"
        Me._Label8_7.Text = "Metodo calcolo stato tensionale"
        '
        '_Label8_6
        '
        Me._Label8_6.AutoSize = True
        Me._Label8_6.BackColor = System.Drawing.Color.Transparent
        Me._Label8_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_6.Location = New System.Drawing.Point(914, 322)
        Me._Label8_6.Name = "_Label8_6"
        Me._Label8_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_6.Size = New System.Drawing.Size(27, 14)
        Me._Label8_6.TabIndex = 41
        Me._Label8_6.Text = "KPa"
        '
        '_Label8_5
        '
        Me._Label8_5.AutoSize = True
        Me._Label8_5.BackColor = System.Drawing.Color.Transparent
        Me._Label8_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_5.Location = New System.Drawing.Point(642, 325)
        Me._Label8_5.Name = "_Label8_5"
        Me._Label8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_5.Size = New System.Drawing.Size(107, 14)
        Me._Label8_5.TabIndex = 40
        Me._Label8_5.Tag = "183"
        Me._Label8_5.Text = "Carico in superficie"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(362, 325)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(11, 14)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = ","
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(247, 325)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(17, 14)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "m"
        '
        'LabelFondazioneBaseLunghezza
        '
        Me.LabelFondazioneBaseLunghezza.AutoSize = True
        Me.LabelFondazioneBaseLunghezza.BackColor = System.Drawing.Color.Transparent
        Me.LabelFondazioneBaseLunghezza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFondazioneBaseLunghezza.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFondazioneBaseLunghezza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFondazioneBaseLunghezza.Location = New System.Drawing.Point(22, 325)
        Me.LabelFondazioneBaseLunghezza.Name = "LabelFondazioneBaseLunghezza"
        Me.LabelFondazioneBaseLunghezza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFondazioneBaseLunghezza.Size = New System.Drawing.Size(97, 14)
        Me.LabelFondazioneBaseLunghezza.TabIndex = 37
        Me.LabelFondazioneBaseLunghezza.Text = "Base, Lunghezza"
        '
        'Label31_panel
        '
        Me.Label31_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label31_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label31_panel.Location = New System.Drawing.Point(0, 288)
        Me.Label31_panel.Name = "Label31_panel"
        Me.Label31_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31_panel.Size = New System.Drawing.Size(1000, 22)
        Me.Label31_panel.TabIndex = 36
        Me.Label31_panel.Tag = "180"
        Me.Label31_panel.Text = "CARICHI SUL PIANO CAMPAGNA"
        '
        'Label30_panel
        '
        Me.Label30_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label30_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label30_panel.Location = New System.Drawing.Point(0, 375)
        Me.Label30_panel.Name = "Label30_panel"
        Me.Label30_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30_panel.Size = New System.Drawing.Size(1000, 22)
        Me.Label30_panel.TabIndex = 35
        Me.Label30_panel.Tag = "186"
        Me.Label30_panel.Text = "DATI SIMICI"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(622, 495)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(30, 14)
        Me.Label29.TabIndex = 34
        Me.Label29.Text = "PGA"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(512, 496)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(24, 14)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "Km"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(383, 495)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(107, 14)
        Me.Label26.TabIndex = 32
        Me.Label26.Tag = "194"
        Me.Label26.Text = "Distanza epicentro"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(23, 500)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(162, 14)
        Me.Label24.TabIndex = 31
        Me.Label24.Tag = "193"
        Me.Label24.Text = "Magnitudo momento sismico"
        '
        '_Label8_2
        '
        Me._Label8_2.AutoSize = True
        Me._Label8_2.BackColor = System.Drawing.Color.Transparent
        Me._Label8_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_2.Location = New System.Drawing.Point(23, 472)
        Me._Label8_2.Name = "_Label8_2"
        Me._Label8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_2.Size = New System.Drawing.Size(62, 14)
        Me._Label8_2.TabIndex = 30
        Me._Label8_2.Tag = "190"
        Me._Label8_2.Text = "Morfologia"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(642, 210)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(54, 14)
        Me.Label18.TabIndex = 29
        Me.Label18.Tag = "175"
        Me.Label18.Text = "Note"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(617, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(123, 14)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "WGS84 (LONG, LAT)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(23, 183)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(117, 14)
        Me.Label20.TabIndex = 27
        Me.Label20.Tag = "173"
        Me.Label20.Text = "Indirizzo, Coordinate"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(23, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(76, 14)
        Me.Label19.TabIndex = 26
        Me.Label19.Tag = "174"
        Me.Label19.Text = "Data"
        '
        '_Label8_1
        '
        Me._Label8_1.BackColor = System.Drawing.Color.Transparent
        Me._Label8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_1.Location = New System.Drawing.Point(23, 99)
        Me._Label8_1.Name = "_Label8_1"
        Me._Label8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_1.Size = New System.Drawing.Size(76, 14)
        Me._Label8_1.TabIndex = 25
        Me._Label8_1.Tag = "170"
        Me._Label8_1.Text = "Titolo lavoro"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(23, 156)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(76, 14)
        Me.Label17.TabIndex = 24
        Me.Label17.Tag = "172"
        Me.Label17.Text = "Cliente"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(23, 127)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(115, 14)
        Me.Label16.TabIndex = 23
        Me.Label16.Tag = "171"
        Me.Label16.Text = "Codice identificativo"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(795, 470)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(22, 14)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "ST"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(803, 442)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(14, 14)
        Me.Label35.TabIndex = 21
        Me.Label35.Text = "S"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(23, 415)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(129, 14)
        Me.Label36.TabIndex = 20
        Me.Label36.Tag = "187"
        Me.Label36.Text = "Accelerazione Bedrock"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label39.Location = New System.Drawing.Point(72, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(291, 25)
        Me.Label39.TabIndex = 19
        Me.Label39.Tag = "168"
        Me.Label39.Text = "Dati generali"
        '
        'PushButtonCancel
        '
        Me.PushButtonCancel.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonCancel.Location = New System.Drawing.Point(855, 550)
        Me.PushButtonCancel.Name = "PushButtonCancel"
        Me.PushButtonCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonCancel.Size = New System.Drawing.Size(75, 24)
        Me.PushButtonCancel.TabIndex = 60
        Me.PushButtonCancel.Tag = "138"
        Me.PushButtonCancel.Text = "Annulla"
        Me.PushButtonCancel.UseVisualStyleBackColor = False
        Me.PushButtonCancel.Visible = False
        '
        'PushButtonHelp
        '
        Me.PushButtonHelp.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonHelp.Location = New System.Drawing.Point(936, 550)
        Me.PushButtonHelp.Name = "PushButtonHelp"
        Me.PushButtonHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonHelp.Size = New System.Drawing.Size(34, 24)
        Me.PushButtonHelp.TabIndex = 1
        Me.PushButtonHelp.Text = "?"
        Me.PushButtonHelp.UseVisualStyleBackColor = False
        Me.PushButtonHelp.Visible = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(16, 583)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(2000, 22)
        Me.Label22.TabIndex = 62
        Me.Label22.Tag = "178"
        Me.Label22.Text = "FALDA"
        Me.Label22.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(519, 569)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(132, 14)
        Me.Label25.TabIndex = 61
        Me.Label25.Tag = "195"
        Me.Label25.Text = "Peak ground acceleration "
        Me.Label25.Visible = False
        '
        'FRM_DATIGENERALI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PushButtonOK)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.PushButtonCancel)
        Me.Controls.Add(Me.PushButtonHelp)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label25)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_DATIGENERALI"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1042, 623)
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
