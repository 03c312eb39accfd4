<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_OPZIONI_ANALISI
	Inherits System.Windows.Forms.UserControl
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
	Public WithEvents ComboBoxProfCritica As System.Windows.Forms.ComboBox
	Public WithEvents lblM As System.Windows.Forms.Label
	Public WithEvents lblProfonditàCritica As System.Windows.Forms.Label
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents RadioButtonMSFAssegnato As System.Windows.Forms.RadioButton
	Public WithEvents CheckBoxAssegnaMSFAutomaticamente As System.Windows.Forms.CheckBox
	Public WithEvents FlatEditMSFAssegnato As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents LabelMSFAssegnato As System.Windows.Forms.Label
	Public WithEvents LblUtente As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents CheckBox_Seed As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Acce As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Gran As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_M As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Falda As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_N160 As System.Windows.Forms.CheckBox
	Public WithEvents TextBox_ProfonditaFalda As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Accelerazione As System.Windows.Forms.TextBox
	Public WithEvents CheckBox_EC8_SPT As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Robert As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Corte As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Finn As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Toki As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Iwasa As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_EC8_VS As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_EC8_CPT As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_NTC As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox_Boulanger As System.Windows.Forms.CheckBox
	Public WithEvents TextBox_N160 As System.Windows.Forms.TextBox
	Public WithEvents CheckBox_Qc1N As System.Windows.Forms.CheckBox
	Public WithEvents TextBox_Qc1 As System.Windows.Forms.TextBox
	Public WithEvents TextBox_Magnitude As System.Windows.Forms.TextBox
	Public WithEvents CheckBox_Andrus As System.Windows.Forms.CheckBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents Label23_panel As System.Windows.Forms.Label
	Public WithEvents Label1_panel As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents PushButtonOK As System.Windows.Forms.Button
    Public WithEvents PushButtonCancel As System.Windows.Forms.Button
    Public WithEvents PushButtonHelp As System.Windows.Forms.Button
    Public WithEvents CheckBox_Cinese As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox_DistEp As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox_Yould As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox_Francese As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_OPZIONI_ANALISI))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Picture1 = New System.Windows.Forms.Panel()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.RadSonmez2003 = New System.Windows.Forms.RadioButton()
		Me.RadIwasaki1982 = New System.Windows.Forms.RadioButton()
		Me.ComboBoxProfCritica = New System.Windows.Forms.ComboBox()
		Me.lblM = New System.Windows.Forms.Label()
		Me.lblProfonditàCritica = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.RadioButtonMSFBoulanger = New System.Windows.Forms.RadioButton()
		Me.RadioButtonMSFAssegnato = New System.Windows.Forms.RadioButton()
		Me.RadioButtonMSFAndruss = New System.Windows.Forms.RadioButton()
		Me.CheckBoxAssegnaMSFAutomaticamente = New System.Windows.Forms.CheckBox()
		Me.RadioButtonMSFIdriss = New System.Windows.Forms.RadioButton()
		Me.FlatEditMSFAssegnato = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.LabelMSFAssegnato = New System.Windows.Forms.Label()
		Me.LblUtente = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Image2 = New System.Windows.Forms.PictureBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.CheckBox_Seed = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Acce = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Gran = New System.Windows.Forms.CheckBox()
		Me.CheckBox_M = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Falda = New System.Windows.Forms.CheckBox()
		Me.CheckBox_N160 = New System.Windows.Forms.CheckBox()
		Me.TextBox_ProfonditaFalda = New System.Windows.Forms.TextBox()
		Me.TextBox_Accelerazione = New System.Windows.Forms.TextBox()
		Me.CheckBox_EC8_SPT = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Robert = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Corte = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Finn = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Toki = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Iwasa = New System.Windows.Forms.CheckBox()
		Me.CheckBox_EC8_VS = New System.Windows.Forms.CheckBox()
		Me.CheckBox_EC8_CPT = New System.Windows.Forms.CheckBox()
		Me.CheckBox_NTC = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Boulanger = New System.Windows.Forms.CheckBox()
		Me.TextBox_N160 = New System.Windows.Forms.TextBox()
		Me.CheckBox_Qc1N = New System.Windows.Forms.CheckBox()
		Me.TextBox_Qc1 = New System.Windows.Forms.TextBox()
		Me.TextBox_Magnitude = New System.Windows.Forms.TextBox()
		Me.CheckBox_Andrus = New System.Windows.Forms.CheckBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me.Label39 = New System.Windows.Forms.Label()
		Me.Label23_panel = New System.Windows.Forms.Label()
		Me.Label1_panel = New System.Windows.Forms.Label()
		Me.PushButtonOK = New System.Windows.Forms.Button()
		Me.PushButtonCancel = New System.Windows.Forms.Button()
		Me.PushButtonHelp = New System.Windows.Forms.Button()
		Me.CheckBox_Cinese = New System.Windows.Forms.CheckBox()
		Me.CheckBox_DistEp = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Yould = New System.Windows.Forms.CheckBox()
		Me.CheckBox_Francese = New System.Windows.Forms.CheckBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Picture1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.Controls.Add(Me.GroupBox2)
		Me.Picture1.Controls.Add(Me.GroupBox1)
		Me.Picture1.Controls.Add(Me.CheckBox_Seed)
		Me.Picture1.Controls.Add(Me.CheckBox_Acce)
		Me.Picture1.Controls.Add(Me.CheckBox_Gran)
		Me.Picture1.Controls.Add(Me.CheckBox_M)
		Me.Picture1.Controls.Add(Me.CheckBox_Falda)
		Me.Picture1.Controls.Add(Me.CheckBox_N160)
		Me.Picture1.Controls.Add(Me.TextBox_ProfonditaFalda)
		Me.Picture1.Controls.Add(Me.TextBox_Accelerazione)
		Me.Picture1.Controls.Add(Me.CheckBox_EC8_SPT)
		Me.Picture1.Controls.Add(Me.CheckBox_Robert)
		Me.Picture1.Controls.Add(Me.CheckBox_Corte)
		Me.Picture1.Controls.Add(Me.CheckBox_Finn)
		Me.Picture1.Controls.Add(Me.CheckBox_Toki)
		Me.Picture1.Controls.Add(Me.CheckBox_Iwasa)
		Me.Picture1.Controls.Add(Me.CheckBox_EC8_VS)
		Me.Picture1.Controls.Add(Me.CheckBox_EC8_CPT)
		Me.Picture1.Controls.Add(Me.CheckBox_NTC)
		Me.Picture1.Controls.Add(Me.CheckBox_Boulanger)
		Me.Picture1.Controls.Add(Me.TextBox_N160)
		Me.Picture1.Controls.Add(Me.CheckBox_Qc1N)
		Me.Picture1.Controls.Add(Me.TextBox_Qc1)
		Me.Picture1.Controls.Add(Me.TextBox_Magnitude)
		Me.Picture1.Controls.Add(Me.CheckBox_Andrus)
		Me.Picture1.Controls.Add(Me.Label19)
		Me.Picture1.Controls.Add(Me.Label6)
		Me.Picture1.Controls.Add(Me.Label18)
		Me.Picture1.Controls.Add(Me.Label17)
		Me.Picture1.Controls.Add(Me.Label5)
		Me.Picture1.Controls.Add(Me.Image1)
		Me.Picture1.Controls.Add(Me.Label39)
		Me.Picture1.Controls.Add(Me.Label23_panel)
		Me.Picture1.Controls.Add(Me.Label1_panel)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(26, 21)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(998, 569)
		Me.Picture1.TabIndex = 3
		Me.Picture1.TabStop = True
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox2.Controls.Add(Me.RadSonmez2003)
		Me.GroupBox2.Controls.Add(Me.RadIwasaki1982)
		Me.GroupBox2.Controls.Add(Me.ComboBoxProfCritica)
		Me.GroupBox2.Controls.Add(Me.lblM)
		Me.GroupBox2.Controls.Add(Me.lblProfonditàCritica)
		Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Location = New System.Drawing.Point(553, 481)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(347, 76)
		Me.GroupBox2.TabIndex = 53
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Tag = "147"
		Me.GroupBox2.Text = "Potenziale liquefazione"
		'
		'RadSonmez2003
		'
		Me.RadSonmez2003.AutoSize = True
		Me.RadSonmez2003.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadSonmez2003.Location = New System.Drawing.Point(140, 21)
		Me.RadSonmez2003.Name = "RadSonmez2003"
		Me.RadSonmez2003.Size = New System.Drawing.Size(110, 18)
		Me.RadSonmez2003.TabIndex = 51
		Me.RadSonmez2003.TabStop = True
		Me.RadSonmez2003.Text = "Sonmez (2003)"
		Me.RadSonmez2003.UseVisualStyleBackColor = True
		'
		'RadIwasaki1982
		'
		Me.RadIwasaki1982.AutoSize = True
		Me.RadIwasaki1982.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadIwasaki1982.Location = New System.Drawing.Point(28, 20)
		Me.RadIwasaki1982.Name = "RadIwasaki1982"
		Me.RadIwasaki1982.Size = New System.Drawing.Size(106, 18)
		Me.RadIwasaki1982.TabIndex = 50
		Me.RadIwasaki1982.TabStop = True
		Me.RadIwasaki1982.Text = "Iwasaki (1982)"
		Me.RadIwasaki1982.UseVisualStyleBackColor = True
		'
		'ComboBoxProfCritica
		'
		Me.ComboBoxProfCritica.BackColor = System.Drawing.SystemColors.Window
		Me.ComboBoxProfCritica.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComboBoxProfCritica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxProfCritica.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComboBoxProfCritica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
		Me.ComboBoxProfCritica.Location = New System.Drawing.Point(140, 45)
		Me.ComboBoxProfCritica.Name = "ComboBoxProfCritica"
		Me.ComboBoxProfCritica.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComboBoxProfCritica.Size = New System.Drawing.Size(61, 22)
		Me.ComboBoxProfCritica.TabIndex = 57
		'
		'lblM
		'
		Me.lblM.AutoSize = True
		Me.lblM.BackColor = System.Drawing.Color.Transparent
		Me.lblM.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblM.Location = New System.Drawing.Point(205, 48)
		Me.lblM.Name = "lblM"
		Me.lblM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblM.Size = New System.Drawing.Size(17, 14)
		Me.lblM.TabIndex = 58
		Me.lblM.Text = "m"
		'
		'lblProfonditàCritica
		'
		Me.lblProfonditàCritica.AutoSize = True
		Me.lblProfonditàCritica.BackColor = System.Drawing.Color.Transparent
		Me.lblProfonditàCritica.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProfonditàCritica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProfonditàCritica.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProfonditàCritica.Location = New System.Drawing.Point(26, 53)
		Me.lblProfonditàCritica.Name = "lblProfonditàCritica"
		Me.lblProfonditàCritica.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProfonditàCritica.Size = New System.Drawing.Size(98, 14)
		Me.lblProfonditàCritica.TabIndex = 56
		Me.lblProfonditàCritica.Tag = "505"
		Me.lblProfonditàCritica.Text = "Profondità critica"
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox1.Controls.Add(Me.RadioButtonMSFBoulanger)
		Me.GroupBox1.Controls.Add(Me.RadioButtonMSFAssegnato)
		Me.GroupBox1.Controls.Add(Me.RadioButtonMSFAndruss)
		Me.GroupBox1.Controls.Add(Me.CheckBoxAssegnaMSFAutomaticamente)
		Me.GroupBox1.Controls.Add(Me.RadioButtonMSFIdriss)
		Me.GroupBox1.Controls.Add(Me.FlatEditMSFAssegnato)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.LabelMSFAssegnato)
		Me.GroupBox1.Controls.Add(Me.LblUtente)
		Me.GroupBox1.Controls.Add(Me.Label20)
		Me.GroupBox1.Controls.Add(Me.Image2)
		Me.GroupBox1.Controls.Add(Me.Label16)
		Me.GroupBox1.Controls.Add(Me.Label15)
		Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(553, 260)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(347, 220)
		Me.GroupBox1.TabIndex = 32
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "MSF: CRRM=CRR7.5*MSF. "
		'
		'RadioButtonMSFBoulanger
		'
		Me.RadioButtonMSFBoulanger.AutoSize = True
		Me.RadioButtonMSFBoulanger.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButtonMSFBoulanger.Location = New System.Drawing.Point(9, 101)
		Me.RadioButtonMSFBoulanger.Name = "RadioButtonMSFBoulanger"
		Me.RadioButtonMSFBoulanger.Size = New System.Drawing.Size(310, 18)
		Me.RadioButtonMSFBoulanger.TabIndex = 51
		Me.RadioButtonMSFBoulanger.TabStop = True
		Me.RadioButtonMSFBoulanger.Text = "MSF=6.9 * Exp(-Mw / 4) - 0.058 (Boulanger, 2008)"
		Me.RadioButtonMSFBoulanger.UseVisualStyleBackColor = True
		'
		'RadioButtonMSFAssegnato
		'
		Me.RadioButtonMSFAssegnato.AutoSize = True
		Me.RadioButtonMSFAssegnato.BackColor = System.Drawing.Color.Transparent
		Me.RadioButtonMSFAssegnato.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButtonMSFAssegnato.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButtonMSFAssegnato.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButtonMSFAssegnato.Location = New System.Drawing.Point(10, 135)
		Me.RadioButtonMSFAssegnato.Name = "RadioButtonMSFAssegnato"
		Me.RadioButtonMSFAssegnato.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButtonMSFAssegnato.Size = New System.Drawing.Size(64, 18)
		Me.RadioButtonMSFAssegnato.TabIndex = 52
		Me.RadioButtonMSFAssegnato.TabStop = True
		Me.RadioButtonMSFAssegnato.Tag = "504"
		Me.RadioButtonMSFAssegnato.Text = "Utente"
		Me.RadioButtonMSFAssegnato.UseVisualStyleBackColor = False
		'
		'RadioButtonMSFAndruss
		'
		Me.RadioButtonMSFAndruss.AutoSize = True
		Me.RadioButtonMSFAndruss.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButtonMSFAndruss.Location = New System.Drawing.Point(9, 77)
		Me.RadioButtonMSFAndruss.Name = "RadioButtonMSFAndruss"
		Me.RadioButtonMSFAndruss.Size = New System.Drawing.Size(267, 18)
		Me.RadioButtonMSFAndruss.TabIndex = 50
		Me.RadioButtonMSFAndruss.TabStop = True
		Me.RadioButtonMSFAndruss.Text = "MSF=(M/7.5)^-2.56 (Andrus Stokoe, 1997)"
		Me.RadioButtonMSFAndruss.UseVisualStyleBackColor = True
		'
		'CheckBoxAssegnaMSFAutomaticamente
		'
		Me.CheckBoxAssegnaMSFAutomaticamente.BackColor = System.Drawing.Color.Transparent
		Me.CheckBoxAssegnaMSFAutomaticamente.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBoxAssegnaMSFAutomaticamente.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBoxAssegnaMSFAutomaticamente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBoxAssegnaMSFAutomaticamente.Location = New System.Drawing.Point(10, 160)
		Me.CheckBoxAssegnaMSFAutomaticamente.Name = "CheckBoxAssegnaMSFAutomaticamente"
		Me.CheckBoxAssegnaMSFAutomaticamente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBoxAssegnaMSFAutomaticamente.Size = New System.Drawing.Size(306, 17)
		Me.CheckBoxAssegnaMSFAutomaticamente.TabIndex = 37
		Me.CheckBoxAssegnaMSFAutomaticamente.Tag = "260"
		Me.CheckBoxAssegnaMSFAutomaticamente.Text = "Seleziona il metodo in base all'autore"
		Me.CheckBoxAssegnaMSFAutomaticamente.UseVisualStyleBackColor = False
		'
		'RadioButtonMSFIdriss
		'
		Me.RadioButtonMSFIdriss.AutoSize = True
		Me.RadioButtonMSFIdriss.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButtonMSFIdriss.Location = New System.Drawing.Point(9, 50)
		Me.RadioButtonMSFIdriss.Name = "RadioButtonMSFIdriss"
		Me.RadioButtonMSFIdriss.Size = New System.Drawing.Size(237, 18)
		Me.RadioButtonMSFIdriss.TabIndex = 49
		Me.RadioButtonMSFIdriss.TabStop = True
		Me.RadioButtonMSFIdriss.Text = "MSF=10^2.24 / M^2.56 (Idriss, 1990)"
		Me.RadioButtonMSFIdriss.UseVisualStyleBackColor = True
		'
		'FlatEditMSFAssegnato
		'
		Me.FlatEditMSFAssegnato.AcceptsReturn = True
		Me.FlatEditMSFAssegnato.BackColor = System.Drawing.SystemColors.Window
		Me.FlatEditMSFAssegnato.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FlatEditMSFAssegnato.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FlatEditMSFAssegnato.ForeColor = System.Drawing.Color.Black
		Me.FlatEditMSFAssegnato.Location = New System.Drawing.Point(157, 132)
		Me.FlatEditMSFAssegnato.MaxLength = 0
		Me.FlatEditMSFAssegnato.Name = "FlatEditMSFAssegnato"
		Me.FlatEditMSFAssegnato.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FlatEditMSFAssegnato.Size = New System.Drawing.Size(45, 20)
		Me.FlatEditMSFAssegnato.TabIndex = 49
		Me.FlatEditMSFAssegnato.Text = "1"
		Me.FlatEditMSFAssegnato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(10, 180)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(302, 33)
		Me.Label1.TabIndex = 59
		Me.Label1.Tag = "506"
		Me.Label1.Text = "* Nel metodo di Boulanger 2014 MSF è calcolata automaticamente."
		'
		'LabelMSFAssegnato
		'
		Me.LabelMSFAssegnato.AutoSize = True
		Me.LabelMSFAssegnato.BackColor = System.Drawing.Color.White
		Me.LabelMSFAssegnato.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelMSFAssegnato.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelMSFAssegnato.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelMSFAssegnato.Location = New System.Drawing.Point(125, 133)
		Me.LabelMSFAssegnato.Name = "LabelMSFAssegnato"
		Me.LabelMSFAssegnato.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelMSFAssegnato.Size = New System.Drawing.Size(36, 14)
		Me.LabelMSFAssegnato.TabIndex = 51
		Me.LabelMSFAssegnato.Text = "MSF:"
		'
		'LblUtente
		'
		Me.LblUtente.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtente.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtente.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblUtente.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblUtente.Location = New System.Drawing.Point(257, 160)
		Me.LblUtente.Name = "LblUtente"
		Me.LblUtente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtente.Size = New System.Drawing.Size(72, 17)
		Me.LblUtente.TabIndex = 50
		Me.LblUtente.Tag = "504"
		Me.LblUtente.Text = "Utente"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(29, 24)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(171, 14)
		Me.Label20.TabIndex = 42
		Me.Label20.Tag = "259"
		Me.Label20.Text = "Equazioni suggerite dal NCEER"
		'
		'Image2
		'
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(9, 24)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(16, 16)
		Me.Image2.TabIndex = 60
		Me.Image2.TabStop = False
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.Color.White
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(281, 54)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(62, 14)
		Me.Label16.TabIndex = 36
		Me.Label16.Text = "Mw>=7.5"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.Color.White
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(281, 80)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(62, 14)
		Me.Label15.TabIndex = 35
		Me.Label15.Text = "Mw<=7.5"
		'
		'CheckBox_Seed
		'
		Me.CheckBox_Seed.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Seed.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Seed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Seed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Seed.Location = New System.Drawing.Point(34, 256)
		Me.CheckBox_Seed.Name = "CheckBox_Seed"
		Me.CheckBox_Seed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Seed.Size = New System.Drawing.Size(488, 22)
		Me.CheckBox_Seed.TabIndex = 4
		Me.CheckBox_Seed.Text = "Seed Idriss (1982). SPT (Standard Penetration Test)"
		Me.CheckBox_Seed.UseVisualStyleBackColor = False
		'
		'CheckBox_Acce
		'
		Me.CheckBox_Acce.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Acce.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Acce.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Acce.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Acce.Location = New System.Drawing.Point(38, 80)
		Me.CheckBox_Acce.Name = "CheckBox_Acce"
		Me.CheckBox_Acce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Acce.Size = New System.Drawing.Size(510, 22)
		Me.CheckBox_Acce.TabIndex = 5
		Me.CheckBox_Acce.Tag = "253"
		Me.CheckBox_Acce.Text = "Accelerazioni max attese in superficie in condizioni free field minori di "
		Me.CheckBox_Acce.UseVisualStyleBackColor = False
		'
		'CheckBox_Gran
		'
		Me.CheckBox_Gran.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Gran.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Gran.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Gran.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Gran.Location = New System.Drawing.Point(38, 193)
		Me.CheckBox_Gran.Name = "CheckBox_Gran"
		Me.CheckBox_Gran.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Gran.Size = New System.Drawing.Size(433, 22)
		Me.CheckBox_Gran.TabIndex = 6
		Me.CheckBox_Gran.Tag = "257"
		Me.CheckBox_Gran.Text = "Distribuzione granulometrica esterna alle zone indicate (Tsuchida,1970)."
		Me.CheckBox_Gran.UseVisualStyleBackColor = False
		'
		'CheckBox_M
		'
		Me.CheckBox_M.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_M.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_M.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_M.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_M.Location = New System.Drawing.Point(38, 103)
		Me.CheckBox_M.Name = "CheckBox_M"
		Me.CheckBox_M.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_M.Size = New System.Drawing.Size(406, 22)
		Me.CheckBox_M.TabIndex = 7
		Me.CheckBox_M.Tag = "254"
		Me.CheckBox_M.Text = "Magnitudo inferiore a "
		Me.CheckBox_M.UseVisualStyleBackColor = False
		'
		'CheckBox_Falda
		'
		Me.CheckBox_Falda.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Falda.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Falda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Falda.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Falda.Location = New System.Drawing.Point(38, 125)
		Me.CheckBox_Falda.Name = "CheckBox_Falda"
		Me.CheckBox_Falda.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Falda.Size = New System.Drawing.Size(406, 22)
		Me.CheckBox_Falda.TabIndex = 8
		Me.CheckBox_Falda.Tag = "255"
		Me.CheckBox_Falda.Text = "Profondità media stagionale della falda maggiore di "
		Me.CheckBox_Falda.UseVisualStyleBackColor = False
		'
		'CheckBox_N160
		'
		Me.CheckBox_N160.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_N160.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_N160.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_N160.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_N160.Location = New System.Drawing.Point(38, 148)
		Me.CheckBox_N160.Name = "CheckBox_N160"
		Me.CheckBox_N160.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_N160.Size = New System.Drawing.Size(406, 22)
		Me.CheckBox_N160.TabIndex = 9
		Me.CheckBox_N160.Tag = "256"
		Me.CheckBox_N160.Text = "Sabbie pulite"
		Me.CheckBox_N160.UseVisualStyleBackColor = False
		'
		'TextBox_ProfonditaFalda
		'
		Me.TextBox_ProfonditaFalda.AcceptsReturn = True
		Me.TextBox_ProfonditaFalda.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox_ProfonditaFalda.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox_ProfonditaFalda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox_ProfonditaFalda.ForeColor = System.Drawing.Color.Black
		Me.TextBox_ProfonditaFalda.Location = New System.Drawing.Point(619, 126)
		Me.TextBox_ProfonditaFalda.MaxLength = 0
		Me.TextBox_ProfonditaFalda.Name = "TextBox_ProfonditaFalda"
		Me.TextBox_ProfonditaFalda.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox_ProfonditaFalda.Size = New System.Drawing.Size(87, 22)
		Me.TextBox_ProfonditaFalda.TabIndex = 10
		Me.TextBox_ProfonditaFalda.Text = "15"
		Me.TextBox_ProfonditaFalda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBox_Accelerazione
		'
		Me.TextBox_Accelerazione.AcceptsReturn = True
		Me.TextBox_Accelerazione.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox_Accelerazione.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox_Accelerazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox_Accelerazione.ForeColor = System.Drawing.Color.Black
		Me.TextBox_Accelerazione.Location = New System.Drawing.Point(619, 80)
		Me.TextBox_Accelerazione.MaxLength = 0
		Me.TextBox_Accelerazione.Name = "TextBox_Accelerazione"
		Me.TextBox_Accelerazione.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox_Accelerazione.Size = New System.Drawing.Size(87, 22)
		Me.TextBox_Accelerazione.TabIndex = 11
		Me.TextBox_Accelerazione.Text = "0.1-0.15"
		Me.TextBox_Accelerazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CheckBox_EC8_SPT
		'
		Me.CheckBox_EC8_SPT.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_EC8_SPT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_EC8_SPT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_EC8_SPT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_EC8_SPT.Location = New System.Drawing.Point(34, 415)
		Me.CheckBox_EC8_SPT.Name = "CheckBox_EC8_SPT"
		Me.CheckBox_EC8_SPT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_EC8_SPT.Size = New System.Drawing.Size(489, 22)
		Me.CheckBox_EC8_SPT.TabIndex = 12
		Me.CheckBox_EC8_SPT.Text = "EC8 (ENV 1998-5). CRR Blake, (1997) N160 Youd-Idriss (1997) NCEER. SPT"
		Me.CheckBox_EC8_SPT.UseVisualStyleBackColor = False
		'
		'CheckBox_Robert
		'
		Me.CheckBox_Robert.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Robert.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Robert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Robert.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Robert.Location = New System.Drawing.Point(34, 369)
		Me.CheckBox_Robert.Name = "CheckBox_Robert"
		Me.CheckBox_Robert.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Robert.Size = New System.Drawing.Size(482, 22)
		Me.CheckBox_Robert.TabIndex = 13
		Me.CheckBox_Robert.Text = "Robertson.Wride (1997). CPT (Cone Penetration Test)"
		Me.CheckBox_Robert.UseVisualStyleBackColor = False
		'
		'CheckBox_Corte
		'
		Me.CheckBox_Corte.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Corte.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Corte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Corte.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Corte.Location = New System.Drawing.Point(34, 347)
		Me.CheckBox_Corte.Name = "CheckBox_Corte"
		Me.CheckBox_Corte.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Corte.Size = New System.Drawing.Size(484, 22)
		Me.CheckBox_Corte.TabIndex = 14
		Me.CheckBox_Corte.Text = "Cortè (1985). SPT (Standard Penetration Test), D50"
		Me.CheckBox_Corte.UseVisualStyleBackColor = False
		'
		'CheckBox_Finn
		'
		Me.CheckBox_Finn.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Finn.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Finn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Finn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Finn.Location = New System.Drawing.Point(34, 324)
		Me.CheckBox_Finn.Name = "CheckBox_Finn"
		Me.CheckBox_Finn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Finn.Size = New System.Drawing.Size(500, 22)
		Me.CheckBox_Finn.TabIndex = 15
		Me.CheckBox_Finn.Text = "Finn (1985). SPT(Standard Penetration Test), Mw"
		Me.CheckBox_Finn.UseVisualStyleBackColor = False
		'
		'CheckBox_Toki
		'
		Me.CheckBox_Toki.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Toki.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Toki.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Toki.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Toki.Location = New System.Drawing.Point(34, 301)
		Me.CheckBox_Toki.Name = "CheckBox_Toki"
		Me.CheckBox_Toki.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Toki.Size = New System.Drawing.Size(496, 22)
		Me.CheckBox_Toki.TabIndex = 16
		Me.CheckBox_Toki.Text = "Tokimatsu-Yoshimi (1983). SPT (Standard Penetration Test)"
		Me.CheckBox_Toki.UseVisualStyleBackColor = False
		'
		'CheckBox_Iwasa
		'
		Me.CheckBox_Iwasa.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Iwasa.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Iwasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Iwasa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Iwasa.Location = New System.Drawing.Point(34, 279)
		Me.CheckBox_Iwasa.Name = "CheckBox_Iwasa"
		Me.CheckBox_Iwasa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Iwasa.Size = New System.Drawing.Size(458, 22)
		Me.CheckBox_Iwasa.TabIndex = 17
		Me.CheckBox_Iwasa.Text = "Iwasaki et alii (1978-1984). SPT (Standard Penetration Test), D50"
		Me.CheckBox_Iwasa.UseVisualStyleBackColor = False
		'
		'CheckBox_EC8_VS
		'
		Me.CheckBox_EC8_VS.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_EC8_VS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_EC8_VS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_EC8_VS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_EC8_VS.Location = New System.Drawing.Point(34, 460)
		Me.CheckBox_EC8_VS.Name = "CheckBox_EC8_VS"
		Me.CheckBox_EC8_VS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_EC8_VS.Size = New System.Drawing.Size(496, 22)
		Me.CheckBox_EC8_VS.TabIndex = 18
		Me.CheckBox_EC8_VS.Text = "EC8 (ENV 1998-5) Andrus-Stokoe. Vs (Shear Wave Velocity)"
		Me.CheckBox_EC8_VS.UseVisualStyleBackColor = False
		'
		'CheckBox_EC8_CPT
		'
		Me.CheckBox_EC8_CPT.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_EC8_CPT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_EC8_CPT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_EC8_CPT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_EC8_CPT.Location = New System.Drawing.Point(34, 437)
		Me.CheckBox_EC8_CPT.Name = "CheckBox_EC8_CPT"
		Me.CheckBox_EC8_CPT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_EC8_CPT.Size = New System.Drawing.Size(492, 22)
		Me.CheckBox_EC8_CPT.TabIndex = 19
		Me.CheckBox_EC8_CPT.Text = "EC8 (ENV 1998-5). CPT (Cone Penetration Test)"
		Me.CheckBox_EC8_CPT.UseVisualStyleBackColor = False
		'
		'CheckBox_NTC
		'
		Me.CheckBox_NTC.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_NTC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_NTC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_NTC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_NTC.Location = New System.Drawing.Point(34, 483)
		Me.CheckBox_NTC.Name = "CheckBox_NTC"
		Me.CheckBox_NTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_NTC.Size = New System.Drawing.Size(503, 22)
		Me.CheckBox_NTC.TabIndex = 20
		Me.CheckBox_NTC.Text = "NCEER - Youd & Idriss"
		Me.CheckBox_NTC.UseVisualStyleBackColor = False
		'
		'CheckBox_Boulanger
		'
		Me.CheckBox_Boulanger.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Boulanger.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Boulanger.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Boulanger.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Boulanger.Location = New System.Drawing.Point(35, 506)
		Me.CheckBox_Boulanger.Name = "CheckBox_Boulanger"
		Me.CheckBox_Boulanger.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Boulanger.Size = New System.Drawing.Size(310, 37)
		Me.CheckBox_Boulanger.TabIndex = 21
		Me.CheckBox_Boulanger.Text = "Idriss Boulanger. CPT (Cone Penetration Test),  NSPT"
		Me.CheckBox_Boulanger.UseVisualStyleBackColor = False
		'
		'TextBox_N160
		'
		Me.TextBox_N160.AcceptsReturn = True
		Me.TextBox_N160.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox_N160.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox_N160.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox_N160.ForeColor = System.Drawing.Color.Black
		Me.TextBox_N160.Location = New System.Drawing.Point(619, 149)
		Me.TextBox_N160.MaxLength = 0
		Me.TextBox_N160.Name = "TextBox_N160"
		Me.TextBox_N160.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox_N160.Size = New System.Drawing.Size(87, 22)
		Me.TextBox_N160.TabIndex = 22
		Me.TextBox_N160.Text = "30"
		Me.TextBox_N160.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CheckBox_Qc1N
		'
		Me.CheckBox_Qc1N.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Qc1N.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Qc1N.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Qc1N.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Qc1N.Location = New System.Drawing.Point(38, 171)
		Me.CheckBox_Qc1N.Name = "CheckBox_Qc1N"
		Me.CheckBox_Qc1N.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Qc1N.Size = New System.Drawing.Size(406, 22)
		Me.CheckBox_Qc1N.TabIndex = 23
		Me.CheckBox_Qc1N.Tag = "256"
		Me.CheckBox_Qc1N.Text = "Sabbie pulite "
		Me.CheckBox_Qc1N.UseVisualStyleBackColor = False
		'
		'TextBox_Qc1
		'
		Me.TextBox_Qc1.AcceptsReturn = True
		Me.TextBox_Qc1.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox_Qc1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox_Qc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox_Qc1.ForeColor = System.Drawing.Color.Black
		Me.TextBox_Qc1.Location = New System.Drawing.Point(619, 172)
		Me.TextBox_Qc1.MaxLength = 0
		Me.TextBox_Qc1.Name = "TextBox_Qc1"
		Me.TextBox_Qc1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox_Qc1.Size = New System.Drawing.Size(87, 22)
		Me.TextBox_Qc1.TabIndex = 24
		Me.TextBox_Qc1.Text = "180"
		Me.TextBox_Qc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBox_Magnitude
		'
		Me.TextBox_Magnitude.AcceptsReturn = True
		Me.TextBox_Magnitude.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox_Magnitude.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox_Magnitude.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox_Magnitude.ForeColor = System.Drawing.Color.Black
		Me.TextBox_Magnitude.Location = New System.Drawing.Point(619, 103)
		Me.TextBox_Magnitude.MaxLength = 0
		Me.TextBox_Magnitude.Name = "TextBox_Magnitude"
		Me.TextBox_Magnitude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox_Magnitude.Size = New System.Drawing.Size(87, 22)
		Me.TextBox_Magnitude.TabIndex = 25
		Me.TextBox_Magnitude.Text = "5"
		Me.TextBox_Magnitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CheckBox_Andrus
		'
		Me.CheckBox_Andrus.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_Andrus.CausesValidation = False
		Me.CheckBox_Andrus.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Andrus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Andrus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Andrus.Location = New System.Drawing.Point(34, 392)
		Me.CheckBox_Andrus.Name = "CheckBox_Andrus"
		Me.CheckBox_Andrus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Andrus.Size = New System.Drawing.Size(483, 22)
		Me.CheckBox_Andrus.TabIndex = 30
		Me.CheckBox_Andrus.Text = "Andrus-Stokoe (1998). Vs (Shear Wave Velocity)"
		Me.CheckBox_Andrus.UseVisualStyleBackColor = False
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(557, 84)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(52, 14)
		Me.Label19.TabIndex = 41
		Me.Label19.Text = "amax"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(557, 109)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(52, 14)
		Me.Label6.TabIndex = 40
		Me.Label6.Text = "Mw<"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(572, 175)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(44, 14)
		Me.Label18.TabIndex = 39
		Me.Label18.Text = "qc1N>"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(557, 152)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(59, 14)
		Me.Label17.TabIndex = 38
		Me.Label17.Text = " (N1)60>"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(710, 82)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(14, 14)
		Me.Label5.TabIndex = 29
		Me.Label5.Text = "g"
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(0, 10)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(32, 32)
		Me.Image1.TabIndex = 54
		Me.Image1.TabStop = False
		'
		'Label39
		'
		Me.Label39.BackColor = System.Drawing.Color.Transparent
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label39.Location = New System.Drawing.Point(54, 17)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(291, 25)
		Me.Label39.TabIndex = 28
		Me.Label39.Tag = "251"
		Me.Label39.Text = "Opzioni di analisi"
		'
		'Label23_panel
		'
		Me.Label23_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label23_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label23_panel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label23_panel.Location = New System.Drawing.Point(0, 51)
		Me.Label23_panel.Name = "Label23_panel"
		Me.Label23_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23_panel.Size = New System.Drawing.Size(980, 22)
		Me.Label23_panel.TabIndex = 27
		Me.Label23_panel.Tag = "252"
		Me.Label23_panel.Text = "CONDIZIONI DI ESCLUSIONE DELLA VERIFICA A LIQUEFAZIONE"
		'
		'Label1_panel
		'
		Me.Label1_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label1_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label1_panel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label1_panel.Location = New System.Drawing.Point(0, 229)
		Me.Label1_panel.Name = "Label1_panel"
		Me.Label1_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1_panel.Size = New System.Drawing.Size(980, 22)
		Me.Label1_panel.TabIndex = 26
		Me.Label1_panel.Tag = "258"
		Me.Label1_panel.Text = "METODI SEMPLIFICATI"
		'
		'PushButtonOK
		'
		Me.PushButtonOK.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonOK.Location = New System.Drawing.Point(722, 498)
		Me.PushButtonOK.Name = "PushButtonOK"
		Me.PushButtonOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonOK.Size = New System.Drawing.Size(75, 25)
		Me.PushButtonOK.TabIndex = 0
		Me.PushButtonOK.Text = "Ok"
		Me.PushButtonOK.UseVisualStyleBackColor = False
		Me.PushButtonOK.Visible = False
		'
		'PushButtonCancel
		'
		Me.PushButtonCancel.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonCancel.Location = New System.Drawing.Point(803, 498)
		Me.PushButtonCancel.Name = "PushButtonCancel"
		Me.PushButtonCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonCancel.Size = New System.Drawing.Size(75, 25)
		Me.PushButtonCancel.TabIndex = 1
		Me.PushButtonCancel.Tag = "138"
		Me.PushButtonCancel.Text = "Annulla"
		Me.PushButtonCancel.UseVisualStyleBackColor = False
		Me.PushButtonCancel.Visible = False
		'
		'PushButtonHelp
		'
		Me.PushButtonHelp.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonHelp.Location = New System.Drawing.Point(883, 498)
		Me.PushButtonHelp.Name = "PushButtonHelp"
		Me.PushButtonHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonHelp.Size = New System.Drawing.Size(34, 22)
		Me.PushButtonHelp.TabIndex = 2
		Me.PushButtonHelp.Text = "?"
		Me.PushButtonHelp.UseVisualStyleBackColor = False
		Me.PushButtonHelp.Visible = False
		'
		'CheckBox_Cinese
		'
		Me.CheckBox_Cinese.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox_Cinese.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Cinese.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Cinese.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Cinese.Location = New System.Drawing.Point(50, 824)
		Me.CheckBox_Cinese.Name = "CheckBox_Cinese"
		Me.CheckBox_Cinese.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Cinese.Size = New System.Drawing.Size(568, 17)
		Me.CheckBox_Cinese.TabIndex = 44
		Me.CheckBox_Cinese.Text = "Normativa Cinese"
		Me.CheckBox_Cinese.UseVisualStyleBackColor = False
		Me.CheckBox_Cinese.Visible = False
		'
		'CheckBox_DistEp
		'
		Me.CheckBox_DistEp.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox_DistEp.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_DistEp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_DistEp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_DistEp.Location = New System.Drawing.Point(50, 892)
		Me.CheckBox_DistEp.Name = "CheckBox_DistEp"
		Me.CheckBox_DistEp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_DistEp.Size = New System.Drawing.Size(568, 17)
		Me.CheckBox_DistEp.TabIndex = 45
		Me.CheckBox_DistEp.Text = "Basati sulla distanza epicentrale"
		Me.CheckBox_DistEp.UseVisualStyleBackColor = False
		Me.CheckBox_DistEp.Visible = False
		'
		'CheckBox_Yould
		'
		Me.CheckBox_Yould.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox_Yould.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Yould.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Yould.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Yould.Location = New System.Drawing.Point(50, 869)
		Me.CheckBox_Yould.Name = "CheckBox_Yould"
		Me.CheckBox_Yould.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Yould.Size = New System.Drawing.Size(568, 17)
		Me.CheckBox_Yould.TabIndex = 46
		Me.CheckBox_Yould.Text = "Youd e Perkins"
		Me.CheckBox_Yould.UseVisualStyleBackColor = False
		Me.CheckBox_Yould.Visible = False
		'
		'CheckBox_Francese
		'
		Me.CheckBox_Francese.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox_Francese.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox_Francese.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox_Francese.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox_Francese.Location = New System.Drawing.Point(50, 847)
		Me.CheckBox_Francese.Name = "CheckBox_Francese"
		Me.CheckBox_Francese.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox_Francese.Size = New System.Drawing.Size(568, 17)
		Me.CheckBox_Francese.TabIndex = 47
		Me.CheckBox_Francese.Text = "Normativa Francese"
		Me.CheckBox_Francese.UseVisualStyleBackColor = False
		Me.CheckBox_Francese.Visible = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(16, 790)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(956, 24)
		Me.Label4.TabIndex = 48
		Me.Label4.Tag = "301"
		Me.Label4.Text = "CRITERI EMPIRICI"
		Me.Label4.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(1107, 72)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(348, 17)
		Me.Label2.TabIndex = 31
		'
		'FRM_OPZIONI_ANALISI
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.PushButtonOK)
		Me.Controls.Add(Me.PushButtonCancel)
		Me.Controls.Add(Me.PushButtonHelp)
		Me.Controls.Add(Me.CheckBox_Cinese)
		Me.Controls.Add(Me.CheckBox_DistEp)
		Me.Controls.Add(Me.CheckBox_Yould)
		Me.Controls.Add(Me.CheckBox_Francese)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "FRM_OPZIONI_ANALISI"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Size = New System.Drawing.Size(1367, 678)
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents RadioButtonMSFBoulanger As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButtonMSFAndruss As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButtonMSFIdriss As System.Windows.Forms.RadioButton
	Friend WithEvents RadSonmez2003 As System.Windows.Forms.RadioButton
	Friend WithEvents RadIwasaki1982 As System.Windows.Forms.RadioButton
#End Region
End Class
