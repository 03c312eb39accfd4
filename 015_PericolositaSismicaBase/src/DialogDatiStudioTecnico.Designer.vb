<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogDatiStudioTecnico
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.C1Button3 = New C1.Win.C1Input.C1Button()
        Me.C1Button4 = New C1.Win.C1Input.C1Button()
        Me.TxtDatiIntestazione = New C1.Win.C1Input.C1TextBox()
        Me.TxtVia = New C1.Win.C1Input.C1TextBox()
        Me.TxtComune = New C1.Win.C1Input.C1TextBox()
        Me.TxtProvincia = New C1.Win.C1Input.C1TextBox()
        Me.TxtCap = New C1.Win.C1Input.C1TextBox()
        Me.TxtTelFisso = New C1.Win.C1Input.C1TextBox()
        Me.TxtFAX = New C1.Win.C1Input.C1TextBox()
        Me.TxtTelMobile = New C1.Win.C1Input.C1TextBox()
        Me.TxtEmail = New C1.Win.C1Input.C1TextBox()
        Me.TxtCodicefisc = New C1.Win.C1Input.C1TextBox()
        Me.TxtPiva = New C1.Win.C1Input.C1TextBox()
        Me.C1Button2 = New C1.Win.C1Input.C1Button()
        Me.C1Button1 = New C1.Win.C1Input.C1Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtWEB = New C1.Win.C1Input.C1TextBox()
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.TxtDatiIntestazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtComune, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtProvincia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTelFisso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTelMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCodicefisc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPiva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtWEB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.C1Button3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.C1Button4, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(356, 318)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.TableLayoutPanel1, "(default)")
        '
        'C1Button3
        '
        Me.C1Button3.Location = New System.Drawing.Point(3, 3)
        Me.C1Button3.Name = "C1Button3"
        Me.C1Button3.Size = New System.Drawing.Size(67, 23)
        Me.C1Button3.TabIndex = 0
        Me.C1Button3.Tag = "1400"
        Me.C1Button3.Text = "Ok"
        Me.C1ThemeController1.SetTheme(Me.C1Button3, "(default)")
        Me.C1Button3.UseVisualStyleBackColor = True
        Me.C1Button3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1Button4
        '
        Me.C1Button4.Location = New System.Drawing.Point(76, 3)
        Me.C1Button4.Name = "C1Button4"
        Me.C1Button4.Size = New System.Drawing.Size(67, 23)
        Me.C1Button4.TabIndex = 1
        Me.C1Button4.Tag = "1401"
        Me.C1Button4.Text = "Annulla"
        Me.C1ThemeController1.SetTheme(Me.C1Button4, "(default)")
        Me.C1Button4.UseVisualStyleBackColor = True
        Me.C1Button4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtDatiIntestazione
        '
        Me.TxtDatiIntestazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDatiIntestazione.Location = New System.Drawing.Point(133, 7)
        Me.TxtDatiIntestazione.Multiline = True
        Me.TxtDatiIntestazione.Name = "TxtDatiIntestazione"
        Me.TxtDatiIntestazione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDatiIntestazione.Size = New System.Drawing.Size(369, 40)
        Me.TxtDatiIntestazione.TabIndex = 2
        Me.TxtDatiIntestazione.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtDatiIntestazione, "(default)")
        Me.TxtDatiIntestazione.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtVia
        '
        Me.TxtVia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVia.Location = New System.Drawing.Point(133, 53)
        Me.TxtVia.Name = "TxtVia"
        Me.TxtVia.Size = New System.Drawing.Size(369, 18)
        Me.TxtVia.TabIndex = 4
        Me.TxtVia.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtVia, "(default)")
        Me.TxtVia.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtComune
        '
        Me.TxtComune.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtComune.Location = New System.Drawing.Point(133, 79)
        Me.TxtComune.Name = "TxtComune"
        Me.TxtComune.Size = New System.Drawing.Size(369, 18)
        Me.TxtComune.TabIndex = 6
        Me.TxtComune.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtComune, "(default)")
        Me.TxtComune.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtProvincia
        '
        Me.TxtProvincia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProvincia.Location = New System.Drawing.Point(133, 105)
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(133, 18)
        Me.TxtProvincia.TabIndex = 8
        Me.TxtProvincia.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtProvincia, "(default)")
        Me.TxtProvincia.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtCap
        '
        Me.TxtCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCap.Location = New System.Drawing.Point(369, 105)
        Me.TxtCap.Name = "TxtCap"
        Me.TxtCap.Size = New System.Drawing.Size(133, 18)
        Me.TxtCap.TabIndex = 9
        Me.TxtCap.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtCap, "(default)")
        Me.TxtCap.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtTelFisso
        '
        Me.TxtTelFisso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTelFisso.Location = New System.Drawing.Point(133, 131)
        Me.TxtTelFisso.Name = "TxtTelFisso"
        Me.TxtTelFisso.Size = New System.Drawing.Size(133, 18)
        Me.TxtTelFisso.TabIndex = 12
        Me.TxtTelFisso.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtTelFisso, "(default)")
        Me.TxtTelFisso.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtFAX
        '
        Me.TxtFAX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFAX.Location = New System.Drawing.Point(369, 131)
        Me.TxtFAX.Name = "TxtFAX"
        Me.TxtFAX.Size = New System.Drawing.Size(133, 18)
        Me.TxtFAX.TabIndex = 13
        Me.TxtFAX.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtFAX, "(default)")
        Me.TxtFAX.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtTelMobile
        '
        Me.TxtTelMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTelMobile.Location = New System.Drawing.Point(133, 157)
        Me.TxtTelMobile.Name = "TxtTelMobile"
        Me.TxtTelMobile.Size = New System.Drawing.Size(133, 18)
        Me.TxtTelMobile.TabIndex = 16
        Me.TxtTelMobile.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtTelMobile, "(default)")
        Me.TxtTelMobile.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtEmail
        '
        Me.TxtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmail.Location = New System.Drawing.Point(369, 157)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(133, 18)
        Me.TxtEmail.TabIndex = 18
        Me.TxtEmail.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtEmail, "(default)")
        Me.TxtEmail.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtCodicefisc
        '
        Me.TxtCodicefisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCodicefisc.Location = New System.Drawing.Point(133, 183)
        Me.TxtCodicefisc.Name = "TxtCodicefisc"
        Me.TxtCodicefisc.Size = New System.Drawing.Size(133, 18)
        Me.TxtCodicefisc.TabIndex = 20
        Me.TxtCodicefisc.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtCodicefisc, "(default)")
        Me.TxtCodicefisc.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'TxtPiva
        '
        Me.TxtPiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPiva.Location = New System.Drawing.Point(369, 183)
        Me.TxtPiva.Name = "TxtPiva"
        Me.TxtPiva.Size = New System.Drawing.Size(133, 18)
        Me.TxtPiva.TabIndex = 23
        Me.TxtPiva.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtPiva, "(default)")
        Me.TxtPiva.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1Button2
        '
        Me.C1Button2.Location = New System.Drawing.Point(70, 283)
        Me.C1Button2.Name = "C1Button2"
        Me.C1Button2.Size = New System.Drawing.Size(27, 23)
        Me.C1Button2.TabIndex = 27
        Me.C1Button2.Text = "..."
        Me.C1ThemeController1.SetTheme(Me.C1Button2, "(default)")
        Me.C1Button2.UseVisualStyleBackColor = True
        Me.C1Button2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1Button1
        '
        Me.C1Button1.Image = My.Resources.Resources.Delete
        Me.C1Button1.Location = New System.Drawing.Point(36, 283)
        Me.C1Button1.Name = "C1Button1"
        Me.C1Button1.Size = New System.Drawing.Size(27, 23)
        Me.C1Button1.TabIndex = 26
        Me.C1ThemeController1.SetTheme(Me.C1Button1, "(default)")
        Me.C1Button1.UseVisualStyleBackColor = True
        Me.C1Button1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(133, 231)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(369, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Tag = "2702"
        Me.Label1.Text = "Dati intestazione"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Tag = "2703"
        Me.Label2.Text = "Via"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Tag = "2704"
        Me.Label3.Text = "Comune"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Tag = "2705"
        Me.Label4.Text = "Provincia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(275, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Tag = "2711"
        Me.Label5.Text = "CAP"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Tag = "2706"
        Me.Label6.Text = "Telefono fisso"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(275, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Tag = "2712"
        Me.Label7.Text = "FAX"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Tag = "2707"
        Me.Label8.Text = "Telefono mobile"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(275, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Tag = "2713"
        Me.Label9.Text = "e-mail"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Tag = "2708"
        Me.Label10.Text = "Codice fiscale"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(275, 185)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Tag = "2714"
        Me.Label11.Text = "P. IVA"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(8, 230)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Tag = "2710"
        Me.Label12.Text = "Logo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Tag = "2709"
        Me.Label13.Text = "WEB"
        '
        'TxtWEB
        '
        Me.TxtWEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWEB.Location = New System.Drawing.Point(133, 207)
        Me.TxtWEB.Name = "TxtWEB"
        Me.TxtWEB.Size = New System.Drawing.Size(369, 18)
        Me.TxtWEB.TabIndex = 24
        Me.TxtWEB.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.TxtWEB, "(default)")
        Me.TxtWEB.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'DialogDatiStudioTecnico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 359)
        Me.Controls.Add(Me.TxtWEB)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1Button2)
        Me.Controls.Add(Me.C1Button1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtPiva)
        Me.Controls.Add(Me.TxtCodicefisc)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.TxtTelMobile)
        Me.Controls.Add(Me.TxtFAX)
        Me.Controls.Add(Me.TxtTelFisso)
        Me.Controls.Add(Me.TxtCap)
        Me.Controls.Add(Me.TxtProvincia)
        Me.Controls.Add(Me.TxtComune)
        Me.Controls.Add(Me.TxtVia)
        Me.Controls.Add(Me.TxtDatiIntestazione)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogDatiStudioTecnico"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "2701"
        Me.Text = "Dati Studio tecnico"
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Custom
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.TxtDatiIntestazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtComune, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtProvincia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTelFisso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTelMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCodicefisc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPiva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtWEB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TxtDatiIntestazione As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtVia As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtComune As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtProvincia As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtCap As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtTelFisso As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtFAX As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtTelMobile As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtEmail As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtCodicefisc As C1.Win.C1Input.C1TextBox
    Friend WithEvents TxtPiva As C1.Win.C1Input.C1TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents C1Button1 As C1.Win.C1Input.C1Button
    Friend WithEvents C1Button2 As C1.Win.C1Input.C1Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents C1Button3 As C1.Win.C1Input.C1Button
    Friend WithEvents C1Button4 As C1.Win.C1Input.C1Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtWEB As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
End Class
