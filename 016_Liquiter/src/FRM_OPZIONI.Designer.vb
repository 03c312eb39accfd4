<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_OPZIONI
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public WithEvents ChkStratigrafia As System.Windows.Forms.CheckBox
    Public WithEvents ComboBoxFontGenerale As System.Windows.Forms.ComboBox
    Public WithEvents ComboBoxFiledSize As System.Windows.Forms.ComboBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents TBoxField1 As System.Windows.Forms.TextBox
    Public WithEvents TBoxField2 As System.Windows.Forms.TextBox
    Public WithEvents TBoxField3 As System.Windows.Forms.TextBox
    Public WithEvents TxtRiga1 As System.Windows.Forms.TextBox
    Public WithEvents TxtRiga2 As System.Windows.Forms.TextBox
    Public WithEvents TxtRiga3 As System.Windows.Forms.TextBox
    Public WithEvents TxtLogoFileName As System.Windows.Forms.TextBox
    Public WithEvents TxtRiga4 As System.Windows.Forms.TextBox
    Public WithEvents ComboBoxPosLogo As System.Windows.Forms.ComboBox
    Public WithEvents ComboBoxDatiSocietaFontSize As System.Windows.Forms.ComboBox
    Public WithEvents ComboBoxColonnaStraTigraficaFontSize As System.Windows.Forms.ComboBox
    Public WithEvents ComboBoxTestGraficiFontSize As System.Windows.Forms.ComboBox
    Public WithEvents ComboBoxEtichetteValori As System.Windows.Forms.ComboBox
    Public WithEvents TBoxField4 As System.Windows.Forms.TextBox
    Public WithEvents CheckBoxTabelleBordo As System.Windows.Forms.CheckBox
    Public WithEvents CheckBoxInclusioneTeoria As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents PushButtonVerifica As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.TextBox
    Public WithEvents CmbEtichetteProfondita As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2_panel As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Lbcolor1 As System.Windows.Forms.Label
    Public WithEvents Label11_panel As System.Windows.Forms.Label
    Public WithEvents Label8_panel As System.Windows.Forms.Label
    Public WithEvents Label23_panel As System.Windows.Forms.Label
    Public WithEvents LabelRiga4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LabelRiga3 As System.Windows.Forms.Label
    Public WithEvents LabelRiga2 As System.Windows.Forms.Label
    Public WithEvents LabelRiga1 As System.Windows.Forms.Label
    ' NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_OPZIONI))
        Me.ChkStratigrafia = New System.Windows.Forms.CheckBox()
        Me.ComboBoxFontGenerale = New System.Windows.Forms.ComboBox()
        Me.ComboBoxFiledSize = New System.Windows.Forms.ComboBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.TBoxField1 = New System.Windows.Forms.TextBox()
        Me.TBoxField2 = New System.Windows.Forms.TextBox()
        Me.TBoxField3 = New System.Windows.Forms.TextBox()
        Me.TxtRiga1 = New System.Windows.Forms.TextBox()
        Me.TxtRiga2 = New System.Windows.Forms.TextBox()
        Me.TxtRiga3 = New System.Windows.Forms.TextBox()
        Me.TxtLogoFileName = New System.Windows.Forms.TextBox()
        Me.TxtRiga4 = New System.Windows.Forms.TextBox()
        Me.ComboBoxPosLogo = New System.Windows.Forms.ComboBox()
        Me.ComboBoxDatiSocietaFontSize = New System.Windows.Forms.ComboBox()
        Me.ComboBoxColonnaStraTigraficaFontSize = New System.Windows.Forms.ComboBox()
        Me.ComboBoxTestGraficiFontSize = New System.Windows.Forms.ComboBox()
        Me.ComboBoxEtichetteValori = New System.Windows.Forms.ComboBox()
        Me.TBoxField4 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ColorPickerTabelle = New C1.Win.C1Input.C1ColorPicker()
        Me.CheckBoxTabelleBordo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxInclusioneTeoria = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PushButtonVerifica = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.TextBox()
        Me.CmbEtichetteProfondita = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2_panel = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Lbcolor1 = New System.Windows.Forms.Label()
        Me.Label11_panel = New System.Windows.Forms.Label()
        Me.Label8_panel = New System.Windows.Forms.Label()
        Me.Label23_panel = New System.Windows.Forms.Label()
        Me.LabelRiga4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelRiga3 = New System.Windows.Forms.Label()
        Me.LabelRiga2 = New System.Windows.Forms.Label()
        Me.LabelRiga1 = New System.Windows.Forms.Label()
        Me.ComboBoxIntestazioneGraficiFontSize = New System.Windows.Forms.ComboBox()
        Me.PickColorIntestazioneGrafici = New C1.Win.C1Input.C1ColorPicker()
        Me.PickColorDatiSocieta = New C1.Win.C1Input.C1ColorPicker()
        Me.PickColorCampi = New C1.Win.C1Input.C1ColorPicker()
        Me.PickColorBordo = New C1.Win.C1Input.C1ColorPicker()
        Me.PickColorRiempimento = New C1.Win.C1Input.C1ColorPicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ColorPickerTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PickColorIntestazioneGrafici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PickColorDatiSocieta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PickColorCampi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PickColorBordo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PickColorRiempimento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkStratigrafia
        '
        Me.ChkStratigrafia.BackColor = System.Drawing.Color.White
        Me.ChkStratigrafia.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkStratigrafia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkStratigrafia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkStratigrafia.Location = New System.Drawing.Point(465, 512)
        Me.ChkStratigrafia.Name = "ChkStratigrafia"
        Me.ChkStratigrafia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkStratigrafia.Size = New System.Drawing.Size(226, 23)
        Me.ChkStratigrafia.TabIndex = 45
        Me.ChkStratigrafia.Tag = "508"
        Me.ChkStratigrafia.Text = "Nascondi stratigrafia nei grafici"
        Me.ChkStratigrafia.UseVisualStyleBackColor = False
        '
        'ComboBoxFontGenerale
        '
        Me.ComboBoxFontGenerale.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxFontGenerale.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxFontGenerale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFontGenerale.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxFontGenerale.Location = New System.Drawing.Point(83, 39)
        Me.ComboBoxFontGenerale.Name = "ComboBoxFontGenerale"
        Me.ComboBoxFontGenerale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxFontGenerale.Size = New System.Drawing.Size(685, 22)
        Me.ComboBoxFontGenerale.TabIndex = 23
        Me.ComboBoxFontGenerale.Text = "ComboBox1"
        '
        'ComboBoxFiledSize
        '
        Me.ComboBoxFiledSize.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxFiledSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxFiledSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFiledSize.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxFiledSize.Location = New System.Drawing.Point(83, 248)
        Me.ComboBoxFiledSize.Name = "ComboBoxFiledSize"
        Me.ComboBoxFiledSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxFiledSize.Size = New System.Drawing.Size(421, 22)
        Me.ComboBoxFiledSize.TabIndex = 22
        Me.ComboBoxFiledSize.Text = "ComboBox1"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(664, 183)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(26, 21)
        Me.Command1.TabIndex = 4
        Me.Command1.Text = "..."
        Me.Command1.UseVisualStyleBackColor = False
        '
        'TBoxField1
        '
        Me.TBoxField1.AcceptsReturn = True
        Me.TBoxField1.BackColor = System.Drawing.SystemColors.Window
        Me.TBoxField1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBoxField1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxField1.ForeColor = System.Drawing.Color.Black
        Me.TBoxField1.Location = New System.Drawing.Point(83, 276)
        Me.TBoxField1.MaxLength = 0
        Me.TBoxField1.Name = "TBoxField1"
        Me.TBoxField1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBoxField1.Size = New System.Drawing.Size(468, 22)
        Me.TBoxField1.TabIndex = 13
        Me.TBoxField1.Text = "<FIELD1>"
        '
        'TBoxField2
        '
        Me.TBoxField2.AcceptsReturn = True
        Me.TBoxField2.BackColor = System.Drawing.SystemColors.Window
        Me.TBoxField2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBoxField2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxField2.ForeColor = System.Drawing.Color.Black
        Me.TBoxField2.Location = New System.Drawing.Point(83, 302)
        Me.TBoxField2.MaxLength = 0
        Me.TBoxField2.Name = "TBoxField2"
        Me.TBoxField2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBoxField2.Size = New System.Drawing.Size(468, 22)
        Me.TBoxField2.TabIndex = 14
        Me.TBoxField2.Text = "<FIELD2>"
        '
        'TBoxField3
        '
        Me.TBoxField3.AcceptsReturn = True
        Me.TBoxField3.BackColor = System.Drawing.SystemColors.Window
        Me.TBoxField3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBoxField3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxField3.ForeColor = System.Drawing.Color.Black
        Me.TBoxField3.Location = New System.Drawing.Point(83, 328)
        Me.TBoxField3.MaxLength = 0
        Me.TBoxField3.Name = "TBoxField3"
        Me.TBoxField3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBoxField3.Size = New System.Drawing.Size(468, 22)
        Me.TBoxField3.TabIndex = 15
        Me.TBoxField3.Text = "<FIELD3>"
        '
        'TxtRiga1
        '
        Me.TxtRiga1.AcceptsReturn = True
        Me.TxtRiga1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRiga1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRiga1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRiga1.ForeColor = System.Drawing.Color.Black
        Me.TxtRiga1.Location = New System.Drawing.Point(83, 101)
        Me.TxtRiga1.MaxLength = 0
        Me.TxtRiga1.Name = "TxtRiga1"
        Me.TxtRiga1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRiga1.Size = New System.Drawing.Size(388, 22)
        Me.TxtRiga1.TabIndex = 0
        '
        'TxtRiga2
        '
        Me.TxtRiga2.AcceptsReturn = True
        Me.TxtRiga2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRiga2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRiga2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRiga2.ForeColor = System.Drawing.Color.Black
        Me.TxtRiga2.Location = New System.Drawing.Point(83, 129)
        Me.TxtRiga2.MaxLength = 0
        Me.TxtRiga2.Name = "TxtRiga2"
        Me.TxtRiga2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRiga2.Size = New System.Drawing.Size(685, 22)
        Me.TxtRiga2.TabIndex = 1
        '
        'TxtRiga3
        '
        Me.TxtRiga3.AcceptsReturn = True
        Me.TxtRiga3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRiga3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRiga3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRiga3.ForeColor = System.Drawing.Color.Black
        Me.TxtRiga3.Location = New System.Drawing.Point(83, 155)
        Me.TxtRiga3.MaxLength = 0
        Me.TxtRiga3.Name = "TxtRiga3"
        Me.TxtRiga3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRiga3.Size = New System.Drawing.Size(685, 22)
        Me.TxtRiga3.TabIndex = 2
        '
        'TxtLogoFileName
        '
        Me.TxtLogoFileName.AcceptsReturn = True
        Me.TxtLogoFileName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLogoFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLogoFileName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLogoFileName.ForeColor = System.Drawing.Color.Black
        Me.TxtLogoFileName.Location = New System.Drawing.Point(481, 183)
        Me.TxtLogoFileName.MaxLength = 0
        Me.TxtLogoFileName.Name = "TxtLogoFileName"
        Me.TxtLogoFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLogoFileName.Size = New System.Drawing.Size(176, 22)
        Me.TxtLogoFileName.TabIndex = 3
        '
        'TxtRiga4
        '
        Me.TxtRiga4.AcceptsReturn = True
        Me.TxtRiga4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRiga4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRiga4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRiga4.ForeColor = System.Drawing.Color.Black
        Me.TxtRiga4.Location = New System.Drawing.Point(83, 183)
        Me.TxtRiga4.MaxLength = 0
        Me.TxtRiga4.Name = "TxtRiga4"
        Me.TxtRiga4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRiga4.Size = New System.Drawing.Size(336, 22)
        Me.TxtRiga4.TabIndex = 9
        '
        'ComboBoxPosLogo
        '
        Me.ComboBoxPosLogo.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxPosLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxPosLogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPosLogo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPosLogo.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxPosLogo.Location = New System.Drawing.Point(694, 183)
        Me.ComboBoxPosLogo.Name = "ComboBoxPosLogo"
        Me.ComboBoxPosLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxPosLogo.Size = New System.Drawing.Size(75, 22)
        Me.ComboBoxPosLogo.TabIndex = 21
        '
        'ComboBoxDatiSocietaFontSize
        '
        Me.ComboBoxDatiSocietaFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxDatiSocietaFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxDatiSocietaFontSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDatiSocietaFontSize.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxDatiSocietaFontSize.Location = New System.Drawing.Point(479, 100)
        Me.ComboBoxDatiSocietaFontSize.Name = "ComboBoxDatiSocietaFontSize"
        Me.ComboBoxDatiSocietaFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxDatiSocietaFontSize.Size = New System.Drawing.Size(74, 22)
        Me.ComboBoxDatiSocietaFontSize.TabIndex = 25
        Me.ComboBoxDatiSocietaFontSize.Text = "ComboBox1"
        '
        'ComboBoxColonnaStraTigraficaFontSize
        '
        Me.ComboBoxColonnaStraTigraficaFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxColonnaStraTigraficaFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxColonnaStraTigraficaFontSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxColonnaStraTigraficaFontSize.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxColonnaStraTigraficaFontSize.Location = New System.Drawing.Point(368, 478)
        Me.ComboBoxColonnaStraTigraficaFontSize.Name = "ComboBoxColonnaStraTigraficaFontSize"
        Me.ComboBoxColonnaStraTigraficaFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxColonnaStraTigraficaFontSize.Size = New System.Drawing.Size(89, 22)
        Me.ComboBoxColonnaStraTigraficaFontSize.TabIndex = 31
        Me.ComboBoxColonnaStraTigraficaFontSize.Text = "ComboBox1"
        '
        'ComboBoxTestGraficiFontSize
        '
        Me.ComboBoxTestGraficiFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxTestGraficiFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxTestGraficiFontSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxTestGraficiFontSize.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxTestGraficiFontSize.Location = New System.Drawing.Point(465, 478)
        Me.ComboBoxTestGraficiFontSize.Name = "ComboBoxTestGraficiFontSize"
        Me.ComboBoxTestGraficiFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxTestGraficiFontSize.Size = New System.Drawing.Size(130, 22)
        Me.ComboBoxTestGraficiFontSize.TabIndex = 33
        Me.ComboBoxTestGraficiFontSize.Text = "ComboBox1"
        '
        'ComboBoxEtichetteValori
        '
        Me.ComboBoxEtichetteValori.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEtichetteValori.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxEtichetteValori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEtichetteValori.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEtichetteValori.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxEtichetteValori.Location = New System.Drawing.Point(604, 478)
        Me.ComboBoxEtichetteValori.Name = "ComboBoxEtichetteValori"
        Me.ComboBoxEtichetteValori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxEtichetteValori.Size = New System.Drawing.Size(94, 22)
        Me.ComboBoxEtichetteValori.TabIndex = 34
        '
        'TBoxField4
        '
        Me.TBoxField4.AcceptsReturn = True
        Me.TBoxField4.BackColor = System.Drawing.SystemColors.Window
        Me.TBoxField4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBoxField4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBoxField4.ForeColor = System.Drawing.Color.Black
        Me.TBoxField4.Location = New System.Drawing.Point(83, 355)
        Me.TBoxField4.MaxLength = 0
        Me.TBoxField4.Name = "TBoxField4"
        Me.TBoxField4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBoxField4.Size = New System.Drawing.Size(468, 22)
        Me.TBoxField4.TabIndex = 35
        Me.TBoxField4.Text = "<FIELD4>"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ColorPickerTabelle)
        Me.GroupBox1.Controls.Add(Me.CheckBoxTabelleBordo)
        Me.GroupBox1.Controls.Add(Me.CheckBoxInclusioneTeoria)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(708, 421)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(196, 85)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "145"
        Me.GroupBox1.Text = "Report"
        '
        'ColorPickerTabelle
        '
        Me.ColorPickerTabelle.AllowEmpty = False
        Me.ColorPickerTabelle.Color = System.Drawing.Color.Transparent
        Me.ColorPickerTabelle.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ColorPickerTabelle.Location = New System.Drawing.Point(143, 17)
        Me.ColorPickerTabelle.Name = "ColorPickerTabelle"
        Me.ColorPickerTabelle.Size = New System.Drawing.Size(41, 20)
        Me.ColorPickerTabelle.TabIndex = 51
        Me.ColorPickerTabelle.Tag = Nothing
        '
        'CheckBoxTabelleBordo
        '
        Me.CheckBoxTabelleBordo.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxTabelleBordo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBoxTabelleBordo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTabelleBordo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxTabelleBordo.Location = New System.Drawing.Point(15, 39)
        Me.CheckBoxTabelleBordo.Name = "CheckBoxTabelleBordo"
        Me.CheckBoxTabelleBordo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxTabelleBordo.Size = New System.Drawing.Size(74, 16)
        Me.CheckBoxTabelleBordo.TabIndex = 39
        Me.CheckBoxTabelleBordo.Tag = "457"
        Me.CheckBoxTabelleBordo.Text = "Bordo"
        Me.CheckBoxTabelleBordo.UseVisualStyleBackColor = False
        '
        'CheckBoxInclusioneTeoria
        '
        Me.CheckBoxInclusioneTeoria.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxInclusioneTeoria.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBoxInclusioneTeoria.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxInclusioneTeoria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBoxInclusioneTeoria.Location = New System.Drawing.Point(15, 61)
        Me.CheckBoxInclusioneTeoria.Name = "CheckBoxInclusioneTeoria"
        Me.CheckBoxInclusioneTeoria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBoxInclusioneTeoria.Size = New System.Drawing.Size(160, 16)
        Me.CheckBoxInclusioneTeoria.TabIndex = 42
        Me.CheckBoxInclusioneTeoria.Tag = "458"
        Me.CheckBoxInclusioneTeoria.Text = "Inclusione teoria "
        Me.CheckBoxInclusioneTeoria.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(123, 14)
        Me.Label3.TabIndex = 38
        Me.Label3.Tag = "460"
        Me.Label3.Text = "Colore testata tabella"
        '
        'PushButtonVerifica
        '
        Me.PushButtonVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonVerifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonVerifica.Location = New System.Drawing.Point(911, 426)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonVerifica.Size = New System.Drawing.Size(67, 72)
        Me.PushButtonVerifica.TabIndex = 40
        Me.PushButtonVerifica.Tag = "459"
        Me.PushButtonVerifica.Text = "Salva style"
        Me.PushButtonVerifica.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AcceptsReturn = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(561, 276)
        Me.Label14.MaxLength = 0
        Me.Label14.Multiline = True
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label14.Size = New System.Drawing.Size(371, 100)
        Me.Label14.TabIndex = 41
        '
        'CmbEtichetteProfondita
        '
        Me.CmbEtichetteProfondita.BackColor = System.Drawing.SystemColors.Window
        Me.CmbEtichetteProfondita.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbEtichetteProfondita.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEtichetteProfondita.ForeColor = System.Drawing.Color.Black
        Me.CmbEtichetteProfondita.Location = New System.Drawing.Point(368, 512)
        Me.CmbEtichetteProfondita.Name = "CmbEtichetteProfondita"
        Me.CmbEtichetteProfondita.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbEtichetteProfondita.Size = New System.Drawing.Size(89, 22)
        Me.CmbEtichetteProfondita.TabIndex = 44
        Me.CmbEtichetteProfondita.Text = "ComboBox1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(83, 520)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(145, 14)
        Me.Label1.TabIndex = 43
        Me.Label1.Tag = "507"
        Me.Label1.Text = "Etichette profondità ogni"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(83, 486)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(233, 14)
        Me.Label13.TabIndex = 32
        Me.Label13.Tag = "453"
        Me.Label13.Text = "Dimensione carattere: Stratigrafia, Grafici "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(83, 428)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(194, 14)
        Me.Label5.TabIndex = 29
        Me.Label5.Tag = "451"
        Me.Label5.Text = "Dimensione carattere titolo grafici "
        '
        'Label2_panel
        '
        Me.Label2_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2_panel.Location = New System.Drawing.Point(7, 7)
        Me.Label2_panel.Name = "Label2_panel"
        Me.Label2_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_panel.Size = New System.Drawing.Size(967, 24)
        Me.Label2_panel.TabIndex = 24
        Me.Label2_panel.Tag = "132"
        Me.Label2_panel.Text = "FONT"
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(851, 37)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 46
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(856, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(133, 14)
        Me.Label12.TabIndex = 20
        Me.Label12.Tag = "445"
        Me.Label12.Text = "Opzioni grafici e Report"
        Me.Label12.Visible = False
        '
        'Lbcolor1
        '
        Me.Lbcolor1.AutoSize = True
        Me.Lbcolor1.BackColor = System.Drawing.Color.White
        Me.Lbcolor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbcolor1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbcolor1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbcolor1.Location = New System.Drawing.Point(83, 456)
        Me.Lbcolor1.Name = "Lbcolor1"
        Me.Lbcolor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbcolor1.Size = New System.Drawing.Size(157, 14)
        Me.Lbcolor1.TabIndex = 18
        Me.Lbcolor1.Tag = "452"
        Me.Lbcolor1.Text = "Colore bordo, riempimento "
        '
        'Label11_panel
        '
        Me.Label11_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label11_panel.Location = New System.Drawing.Point(7, 387)
        Me.Label11_panel.Name = "Label11_panel"
        Me.Label11_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_panel.Size = New System.Drawing.Size(967, 24)
        Me.Label11_panel.TabIndex = 17
        Me.Label11_panel.Tag = "450"
        Me.Label11_panel.Text = "STILE GRAFICI"
        '
        'Label8_panel
        '
        Me.Label8_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8_panel.Location = New System.Drawing.Point(7, 215)
        Me.Label8_panel.Name = "Label8_panel"
        Me.Label8_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8_panel.Size = New System.Drawing.Size(967, 24)
        Me.Label8_panel.TabIndex = 12
        Me.Label8_panel.Tag = "448"
        Me.Label8_panel.Text = "CAMPI"
        '
        'Label23_panel
        '
        Me.Label23_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label23_panel.Location = New System.Drawing.Point(7, 68)
        Me.Label23_panel.Name = "Label23_panel"
        Me.Label23_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23_panel.Size = New System.Drawing.Size(967, 24)
        Me.Label23_panel.TabIndex = 11
        Me.Label23_panel.Tag = "446"
        Me.Label23_panel.Text = "DATI SOCIETA'"
        '
        'LabelRiga4
        '
        Me.LabelRiga4.AutoSize = True
        Me.LabelRiga4.BackColor = System.Drawing.Color.White
        Me.LabelRiga4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRiga4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiga4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRiga4.Location = New System.Drawing.Point(31, 191)
        Me.LabelRiga4.Name = "LabelRiga4"
        Me.LabelRiga4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRiga4.Size = New System.Drawing.Size(40, 14)
        Me.LabelRiga4.TabIndex = 10
        Me.LabelRiga4.Text = "Riga 4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(431, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(34, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Tag = "449"
        Me.Label6.Text = "Logo"
        '
        'LabelRiga3
        '
        Me.LabelRiga3.AutoSize = True
        Me.LabelRiga3.BackColor = System.Drawing.Color.White
        Me.LabelRiga3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRiga3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiga3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRiga3.Location = New System.Drawing.Point(31, 160)
        Me.LabelRiga3.Name = "LabelRiga3"
        Me.LabelRiga3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRiga3.Size = New System.Drawing.Size(40, 14)
        Me.LabelRiga3.TabIndex = 7
        Me.LabelRiga3.Text = "Riga 3"
        '
        'LabelRiga2
        '
        Me.LabelRiga2.AutoSize = True
        Me.LabelRiga2.BackColor = System.Drawing.Color.White
        Me.LabelRiga2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRiga2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiga2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRiga2.Location = New System.Drawing.Point(31, 134)
        Me.LabelRiga2.Name = "LabelRiga2"
        Me.LabelRiga2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRiga2.Size = New System.Drawing.Size(40, 14)
        Me.LabelRiga2.TabIndex = 6
        Me.LabelRiga2.Text = "Riga 2"
        '
        'LabelRiga1
        '
        Me.LabelRiga1.AutoSize = True
        Me.LabelRiga1.BackColor = System.Drawing.Color.White
        Me.LabelRiga1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRiga1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiga1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRiga1.Location = New System.Drawing.Point(31, 108)
        Me.LabelRiga1.Name = "LabelRiga1"
        Me.LabelRiga1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRiga1.Size = New System.Drawing.Size(40, 14)
        Me.LabelRiga1.TabIndex = 5
        Me.LabelRiga1.Text = "Riga 1"
        '
        'ComboBoxIntestazioneGraficiFontSize
        '
        Me.ComboBoxIntestazioneGraficiFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxIntestazioneGraficiFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxIntestazioneGraficiFontSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxIntestazioneGraficiFontSize.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxIntestazioneGraficiFontSize.Location = New System.Drawing.Point(368, 420)
        Me.ComboBoxIntestazioneGraficiFontSize.Name = "ComboBoxIntestazioneGraficiFontSize"
        Me.ComboBoxIntestazioneGraficiFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxIntestazioneGraficiFontSize.Size = New System.Drawing.Size(227, 22)
        Me.ComboBoxIntestazioneGraficiFontSize.TabIndex = 47
        '
        'PickColorIntestazioneGrafici
        '
        Me.PickColorIntestazioneGrafici.AllowEmpty = False
        Me.PickColorIntestazioneGrafici.Color = System.Drawing.Color.Transparent
        Me.PickColorIntestazioneGrafici.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.PickColorIntestazioneGrafici.Location = New System.Drawing.Point(604, 421)
        Me.PickColorIntestazioneGrafici.Name = "PickColorIntestazioneGrafici"
        Me.PickColorIntestazioneGrafici.Size = New System.Drawing.Size(94, 19)
        Me.PickColorIntestazioneGrafici.TabIndex = 48
        Me.PickColorIntestazioneGrafici.Tag = Nothing
        '
        'PickColorDatiSocieta
        '
        Me.PickColorDatiSocieta.AllowEmpty = False
        Me.PickColorDatiSocieta.Color = System.Drawing.Color.Transparent
        Me.PickColorDatiSocieta.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.PickColorDatiSocieta.Location = New System.Drawing.Point(561, 104)
        Me.PickColorDatiSocieta.Name = "PickColorDatiSocieta"
        Me.PickColorDatiSocieta.Size = New System.Drawing.Size(171, 19)
        Me.PickColorDatiSocieta.TabIndex = 49
        Me.PickColorDatiSocieta.Tag = Nothing
        '
        'PickColorCampi
        '
        Me.PickColorCampi.AllowEmpty = False
        Me.PickColorCampi.Color = System.Drawing.Color.Transparent
        Me.PickColorCampi.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.PickColorCampi.Location = New System.Drawing.Point(510, 251)
        Me.PickColorCampi.Name = "PickColorCampi"
        Me.PickColorCampi.Size = New System.Drawing.Size(222, 19)
        Me.PickColorCampi.TabIndex = 50
        Me.PickColorCampi.Tag = Nothing
        '
        'PickColorBordo
        '
        Me.PickColorBordo.AllowEmpty = False
        Me.PickColorBordo.Color = System.Drawing.Color.Transparent
        Me.PickColorBordo.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.PickColorBordo.Location = New System.Drawing.Point(368, 451)
        Me.PickColorBordo.Name = "PickColorBordo"
        Me.PickColorBordo.Size = New System.Drawing.Size(89, 19)
        Me.PickColorBordo.TabIndex = 51
        Me.PickColorBordo.Tag = Nothing
        '
        'PickColorRiempimento
        '
        Me.PickColorRiempimento.AllowEmpty = False
        Me.PickColorRiempimento.Color = System.Drawing.Color.Transparent
        Me.PickColorRiempimento.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.PickColorRiempimento.Location = New System.Drawing.Point(465, 451)
        Me.PickColorRiempimento.Name = "PickColorRiempimento"
        Me.PickColorRiempimento.Size = New System.Drawing.Size(130, 19)
        Me.PickColorRiempimento.TabIndex = 52
        Me.PickColorRiempimento.Tag = Nothing
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(993, 426)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(67, 72)
        Me.Button1.TabIndex = 53
        Me.Button1.Tag = "520"
        Me.Button1.Text = "Importa style"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'FRM_OPZIONI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PickColorRiempimento)
        Me.Controls.Add(Me.PickColorBordo)
        Me.Controls.Add(Me.PickColorCampi)
        Me.Controls.Add(Me.PickColorDatiSocieta)
        Me.Controls.Add(Me.PickColorIntestazioneGrafici)
        Me.Controls.Add(Me.ComboBoxIntestazioneGraficiFontSize)
        Me.Controls.Add(Me.ChkStratigrafia)
        Me.Controls.Add(Me.ComboBoxFontGenerale)
        Me.Controls.Add(Me.ComboBoxFiledSize)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.TBoxField1)
        Me.Controls.Add(Me.TBoxField2)
        Me.Controls.Add(Me.TBoxField3)
        Me.Controls.Add(Me.TxtRiga1)
        Me.Controls.Add(Me.TxtRiga2)
        Me.Controls.Add(Me.TxtRiga3)
        Me.Controls.Add(Me.TxtLogoFileName)
        Me.Controls.Add(Me.TxtRiga4)
        Me.Controls.Add(Me.ComboBoxPosLogo)
        Me.Controls.Add(Me.ComboBoxDatiSocietaFontSize)
        Me.Controls.Add(Me.ComboBoxColonnaStraTigraficaFontSize)
        Me.Controls.Add(Me.ComboBoxTestGraficiFontSize)
        Me.Controls.Add(Me.ComboBoxEtichetteValori)
        Me.Controls.Add(Me.TBoxField4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PushButtonVerifica)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.CmbEtichetteProfondita)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2_panel)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Lbcolor1)
        Me.Controls.Add(Me.Label11_panel)
        Me.Controls.Add(Me.Label8_panel)
        Me.Controls.Add(Me.Label23_panel)
        Me.Controls.Add(Me.LabelRiga4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelRiga3)
        Me.Controls.Add(Me.LabelRiga2)
        Me.Controls.Add(Me.LabelRiga1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(10, 32)
        Me.Name = "FRM_OPZIONI"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1218, 572)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ColorPickerTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PickColorIntestazioneGrafici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PickColorDatiSocieta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PickColorCampi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PickColorBordo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PickColorRiempimento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ComboBoxIntestazioneGraficiFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents PickColorIntestazioneGrafici As C1.Win.C1Input.C1ColorPicker
    Friend WithEvents PickColorDatiSocieta As C1.Win.C1Input.C1ColorPicker
    Friend WithEvents PickColorCampi As C1.Win.C1Input.C1ColorPicker
    Friend WithEvents ColorPickerTabelle As C1.Win.C1Input.C1ColorPicker
    Friend WithEvents PickColorBordo As C1.Win.C1Input.C1ColorPicker
    Friend WithEvents PickColorRiempimento As C1.Win.C1Input.C1ColorPicker
    Public WithEvents Button1 As System.Windows.Forms.Button

End Class
