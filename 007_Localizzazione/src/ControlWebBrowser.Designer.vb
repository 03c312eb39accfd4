Namespace Global.Dormeto.WebBrowser
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSControlWebBrowser
    Inherits System.Windows.Forms.UserControl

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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GSControlWebBrowser))
        Me.WebBrowser1 = New BrowserMappa
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.C1CommandDock1 = New C1.Win.C1Command.C1CommandDock
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.Seleziona = New C1.Win.C1Command.C1Command
        Me.Cerchio = New C1.Win.C1Command.C1Command
        Me.Linea = New C1.Win.C1Command.C1Command
        Me.Rettangolo = New C1.Win.C1Command.C1Command
        Me.C1Command1 = New C1.Win.C1Command.C1Command
        Me.C1Command2 = New C1.Win.C1Command.C1Command
        Me.Elimina = New C1.Win.C1Command.C1Command
        Me.CmdColoreLinea = New C1.Win.C1Command.C1CommandControl
        Me.PictureBoxColoreLinea = New System.Windows.Forms.PictureBox
        Me.CmdColoreSfondo = New C1.Win.C1Command.C1CommandControl
        Me.PictureBoxColoreSfondo = New System.Windows.Forms.PictureBox
        Me.CmdCatturaVista = New C1.Win.C1Command.C1Command
        Me.C1Command3 = New C1.Win.C1Command.C1Command
        Me.C1Command4 = New C1.Win.C1Command.C1Command
        Me.Testo = New C1.Win.C1Command.C1Command
        Me.C1CommandControl11 = New C1.Win.C1Command.C1CommandControl
        Me.ComboBoxFont = New C1.Win.C1List.C1Combo
        Me.C1CommandControl9 = New C1.Win.C1Command.C1CommandControl
        Me.ComboBoxHFont = New C1.Win.C1List.C1Combo
        Me.C1CommandControl8 = New C1.Win.C1Command.C1CommandControl
        Me.ComboBoxspessoreLinea = New C1.Win.C1List.C1Combo
        Me.C1CommandControl1 = New C1.Win.C1Command.C1CommandControl
        Me.ComboBox1 = New C1.Win.C1List.C1Combo
        Me.C1Command5 = New C1.Win.C1Command.C1CommandControl
        Me.C1Command6 = New C1.Win.C1Command.C1Command
        Me.C1Command7 = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink25 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink26 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink12 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink32 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink24 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink27 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink34 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink35 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink17 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink20 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink36 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink14 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink16 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink18 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink13 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink21 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink23 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink28 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink30 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink33 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink29 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink31 = New C1.Win.C1Command.C1CommandLink
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDock1.SuspendLayout()
        Me.C1ToolBar1.SuspendLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxColoreLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxColoreSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxHFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxspessoreLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(928, 525)
        Me.WebBrowser1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.C1CommandDock1)
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 525)
        Me.Panel1.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.Panel1, "(default)")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(928, 493)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'C1CommandDock1
        '
        Me.C1CommandDock1.BackColor = System.Drawing.Color.White
        Me.C1CommandDock1.Controls.Add(Me.C1ToolBar1)
        Me.C1CommandDock1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CommandDock1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1CommandDock1.Id = 1
        Me.C1CommandDock1.Location = New System.Drawing.Point(0, 0)
        Me.C1CommandDock1.Name = "C1CommandDock1"
        Me.C1CommandDock1.Size = New System.Drawing.Size(928, 32)
        Me.C1ThemeController1.SetTheme(Me.C1CommandDock1, "(default)")
        '
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleName = "Tool Bar"
        Me.C1ToolBar1.AutoSize = False
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink25, Me.C1CommandLink26, Me.C1CommandLink1, Me.C1CommandLink12, Me.C1CommandLink5, Me.C1CommandLink3, Me.C1CommandLink2, Me.C1CommandLink4, Me.C1CommandLink32, Me.C1CommandLink6, Me.C1CommandLink24, Me.C1CommandLink27, Me.C1CommandLink34, Me.C1CommandLink35, Me.C1CommandLink17, Me.C1CommandLink20, Me.C1CommandLink36})
        Me.C1ToolBar1.Controls.Add(Me.ComboBoxspessoreLinea)
        Me.C1ToolBar1.Controls.Add(Me.ComboBoxHFont)
        Me.C1ToolBar1.Controls.Add(Me.ComboBoxFont)
        Me.C1ToolBar1.Controls.Add(Me.PictureBoxColoreLinea)
        Me.C1ToolBar1.Controls.Add(Me.PictureBoxColoreSfondo)
        Me.C1ToolBar1.Controls.Add(Me.ComboBox1)
        Me.C1ToolBar1.CustomizeButton = True
        Me.C1ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.C1ToolBar1.Movable = False
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.Size = New System.Drawing.Size(925, 29)
        Me.C1ToolBar1.Text = "Opzioni grafico"
        Me.C1ThemeController1.SetTheme(Me.C1ToolBar1, "(default)")
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.Seleziona)
        Me.C1CommandHolder1.Commands.Add(Me.Cerchio)
        Me.C1CommandHolder1.Commands.Add(Me.Linea)
        Me.C1CommandHolder1.Commands.Add(Me.Rettangolo)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command1)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command2)
        Me.C1CommandHolder1.Commands.Add(Me.Elimina)
        Me.C1CommandHolder1.Commands.Add(Me.CmdColoreLinea)
        Me.C1CommandHolder1.Commands.Add(Me.CmdColoreSfondo)
        Me.C1CommandHolder1.Commands.Add(Me.CmdCatturaVista)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command4)
        Me.C1CommandHolder1.Commands.Add(Me.Testo)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandControl11)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandControl9)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandControl8)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandControl1)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command5)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command6)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command7)
        Me.C1CommandHolder1.Owner = Me
        '
        'Seleziona
        '
        Me.Seleziona.Image = My.Resources.Resources.Immagine
        Me.Seleziona.Name = "Seleziona"
        Me.Seleziona.Pressed = True
        Me.Seleziona.ShortcutText = ""
        Me.Seleziona.Text = "Seleziona"
        '
        'Cerchio
        '
        Me.Cerchio.Image = My.Resources.Resources.cerchio
        Me.Cerchio.Name = "Cerchio"
        Me.Cerchio.ShortcutText = ""
        Me.Cerchio.Text = "Cerchio"
        '
        'Linea
        '
        Me.Linea.Image = My.Resources.Resources.linea
        Me.Linea.Name = "Linea"
        Me.Linea.ShortcutText = ""
        Me.Linea.Text = "Linea"
        '
        'Rettangolo
        '
        Me.Rettangolo.Image = My.Resources.Resources.rettangolo
        Me.Rettangolo.Name = "Rettangolo"
        Me.Rettangolo.ShortcutText = ""
        Me.Rettangolo.Text = "Rettangolo"
        '
        'C1Command1
        '
        Me.C1Command1.Name = "C1Command1"
        Me.C1Command1.ShortcutText = ""
        Me.C1Command1.Text = "-"
        '
        'C1Command2
        '
        Me.C1Command2.Name = "C1Command2"
        Me.C1Command2.ShortcutText = ""
        Me.C1Command2.Text = "-"
        '
        'Elimina
        '
        Me.Elimina.Image = My.Resources.Resources._Erase
        Me.Elimina.Name = "Elimina"
        Me.Elimina.ShortcutText = ""
        Me.Elimina.Text = "Elimina"
        '
        'CmdColoreLinea
        '
        Me.CmdColoreLinea.CommandActive = True
        Me.CmdColoreLinea.Control = Me.PictureBoxColoreLinea
        Me.CmdColoreLinea.Name = "CmdColoreLinea"
        Me.CmdColoreLinea.ShortcutText = ""
        '
        'PictureBoxColoreLinea
        '
        Me.PictureBoxColoreLinea.BackColor = System.Drawing.Color.Black
        Me.PictureBoxColoreLinea.Location = New System.Drawing.Point(651, 6)
        Me.PictureBoxColoreLinea.Name = "PictureBoxColoreLinea"
        Me.PictureBoxColoreLinea.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxColoreLinea.TabIndex = 3
        Me.PictureBoxColoreLinea.TabStop = False
        '
        'CmdColoreSfondo
        '
        Me.CmdColoreSfondo.CommandActive = True
        Me.CmdColoreSfondo.Control = Me.PictureBoxColoreSfondo
        Me.CmdColoreSfondo.Name = "CmdColoreSfondo"
        Me.CmdColoreSfondo.ShortcutText = ""
        '
        'PictureBoxColoreSfondo
        '
        Me.PictureBoxColoreSfondo.BackColor = System.Drawing.Color.Red
        Me.PictureBoxColoreSfondo.Location = New System.Drawing.Point(752, 6)
        Me.PictureBoxColoreSfondo.Name = "PictureBoxColoreSfondo"
        Me.PictureBoxColoreSfondo.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxColoreSfondo.TabIndex = 5
        Me.PictureBoxColoreSfondo.TabStop = False
        '
        'CmdCatturaVista
        '
        Me.CmdCatturaVista.Name = "CmdCatturaVista"
        Me.CmdCatturaVista.ShortcutText = ""
        Me.CmdCatturaVista.Text = "Cattura vista"
        '
        'C1Command3
        '
        Me.C1Command3.Name = "C1Command3"
        Me.C1Command3.ShortcutText = ""
        Me.C1Command3.Text = "-"
        '
        'C1Command4
        '
        Me.C1Command4.Name = "C1Command4"
        Me.C1Command4.ShortcutText = ""
        Me.C1Command4.Text = "-"
        '
        'Testo
        '
        Me.Testo.Image = My.Resources.Resources.carattere
        Me.Testo.Name = "Testo"
        Me.Testo.ShortcutText = ""
        Me.Testo.Text = "Testo"
        '
        'C1CommandControl11
        '
        Me.C1CommandControl11.Control = Me.ComboBoxFont
        Me.C1CommandControl11.Name = "C1CommandControl11"
        Me.C1CommandControl11.ShortcutText = ""
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ComboBoxFont.Caption = ""
        Me.ComboBoxFont.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ComboBoxFont.ColumnHeaders = False
        Me.ComboBoxFont.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ComboBoxFont.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ComboBoxFont.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ComboBoxFont.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxFont.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFont.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFont.Images.Add(CType(resources.GetObject("ComboBoxFont.Images"), System.Drawing.Image))
        Me.ComboBoxFont.Location = New System.Drawing.Point(393, 4)
        Me.ComboBoxFont.MatchEntryTimeout = CType(2000, Long)
        Me.ComboBoxFont.MaxDropDownItems = CType(5, Short)
        Me.ComboBoxFont.MaxLength = 32767
        Me.ComboBoxFont.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ComboBoxFont.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFont.TabIndex = 8
        Me.ComboBoxFont.Text = "C1Combo1"
        Me.C1ThemeController1.SetTheme(Me.ComboBoxFont, "(default)")
        Me.ComboBoxFont.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ComboBoxFont.PropBag = resources.GetString("ComboBoxFont.PropBag")
        '
        'C1CommandControl9
        '
        Me.C1CommandControl9.Control = Me.ComboBoxHFont
        Me.C1CommandControl9.Name = "C1CommandControl9"
        Me.C1CommandControl9.ShortcutText = ""
        '
        'ComboBoxHFont
        '
        Me.ComboBoxHFont.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ComboBoxHFont.Caption = ""
        Me.ComboBoxHFont.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ComboBoxHFont.ColumnHeaders = False
        Me.ComboBoxHFont.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ComboBoxHFont.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ComboBoxHFont.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ComboBoxHFont.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxHFont.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxHFont.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxHFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxHFont.Images.Add(CType(resources.GetObject("ComboBoxHFont.Images"), System.Drawing.Image))
        Me.ComboBoxHFont.Location = New System.Drawing.Point(516, 4)
        Me.ComboBoxHFont.MatchEntryTimeout = CType(2000, Long)
        Me.ComboBoxHFont.MaxDropDownItems = CType(5, Short)
        Me.ComboBoxHFont.MaxLength = 32767
        Me.ComboBoxHFont.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxHFont.Name = "ComboBoxHFont"
        Me.ComboBoxHFont.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ComboBoxHFont.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxHFont.TabIndex = 9
        Me.ComboBoxHFont.Text = "C1Combo1"
        Me.C1ThemeController1.SetTheme(Me.ComboBoxHFont, "(default)")
        Me.ComboBoxHFont.PropBag = resources.GetString("ComboBoxHFont.PropBag")
        '
        'C1CommandControl8
        '
        Me.C1CommandControl8.Control = Me.ComboBoxspessoreLinea
        Me.C1CommandControl8.Name = "C1CommandControl8"
        Me.C1CommandControl8.ShortcutText = ""
        '
        'ComboBoxspessoreLinea
        '
        Me.ComboBoxspessoreLinea.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ComboBoxspessoreLinea.Caption = ""
        Me.ComboBoxspessoreLinea.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ComboBoxspessoreLinea.ColumnHeaders = False
        Me.ComboBoxspessoreLinea.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ComboBoxspessoreLinea.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ComboBoxspessoreLinea.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ComboBoxspessoreLinea.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxspessoreLinea.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxspessoreLinea.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxspessoreLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxspessoreLinea.Images.Add(CType(resources.GetObject("ComboBoxspessoreLinea.Images"), System.Drawing.Image))
        Me.ComboBoxspessoreLinea.Location = New System.Drawing.Point(325, 4)
        Me.ComboBoxspessoreLinea.MatchEntryTimeout = CType(2000, Long)
        Me.ComboBoxspessoreLinea.MaxDropDownItems = CType(5, Short)
        Me.ComboBoxspessoreLinea.MaxLength = 32767
        Me.ComboBoxspessoreLinea.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxspessoreLinea.Name = "ComboBoxspessoreLinea"
        Me.ComboBoxspessoreLinea.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ComboBoxspessoreLinea.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxspessoreLinea.TabIndex = 11
        Me.ComboBoxspessoreLinea.Text = "C1Combo1"
        Me.C1ThemeController1.SetTheme(Me.ComboBoxspessoreLinea, "(default)")
        Me.ComboBoxspessoreLinea.PropBag = resources.GetString("ComboBoxspessoreLinea.PropBag")
        '
        'C1CommandControl1
        '
        Me.C1CommandControl1.Control = Me.ComboBox1
        Me.C1CommandControl1.Name = "C1CommandControl1"
        Me.C1CommandControl1.ShortcutText = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.ComboBox1.Caption = ""
        Me.ComboBox1.CaptionVisible = False
        Me.ComboBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ComboBox1.ColumnHeaders = False
        Me.ComboBox1.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.ComboBox1.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.ComboBox1.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.ComboBox1.EditorBackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.Images.Add(CType(resources.GetObject("ComboBox1.Images"), System.Drawing.Image))
        Me.ComboBox1.Location = New System.Drawing.Point(846, 4)
        Me.ComboBox1.MatchEntryTimeout = CType(2000, Long)
        Me.ComboBox1.MaxDropDownItems = CType(5, Short)
        Me.ComboBox1.MaxLength = 32767
        Me.ComboBox1.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox1.TabIndex = 10
        Me.ComboBox1.Text = "C1Combo1"
        Me.C1ThemeController1.SetTheme(Me.ComboBox1, "(default)")
        Me.ComboBox1.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.ComboBox1.PropBag = resources.GetString("ComboBox1.PropBag")
        '
        'C1Command5
        '
        Me.C1Command5.Name = "C1Command5"
        Me.C1Command5.ShortcutText = ""
        Me.C1Command5.Text = "New Command"
        '
        'C1Command6
        '
        Me.C1Command6.Name = "C1Command6"
        Me.C1Command6.ShortcutText = ""
        Me.C1Command6.Text = "New Command"
        '
        'C1Command7
        '
        Me.C1Command7.HideNonRecentLinks = False
        Me.C1Command7.Image = My.Resources.Resources.Colori
        Me.C1Command7.Name = "C1Command7"
        Me.C1Command7.ShortcutText = ""
        Me.C1Command7.ShowToolTips = True
        Me.C1ThemeController1.SetTheme(Me.C1Command7, "(default)")
        Me.C1Command7.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1Command7.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink25
        '
        Me.C1CommandLink25.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink25.Command = Me.CmdCatturaVista
        Me.C1CommandLink25.Text = "Cattura vista"
        '
        'C1CommandLink26
        '
        Me.C1CommandLink26.Command = Me.C1Command3
        Me.C1CommandLink26.SortOrder = 1
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink1.Command = Me.Seleziona
        Me.C1CommandLink1.SortOrder = 2
        '
        'C1CommandLink12
        '
        Me.C1CommandLink12.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink12.Command = Me.Elimina
        Me.C1CommandLink12.SortOrder = 3
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.Command = Me.C1Command1
        Me.C1CommandLink5.SortOrder = 4
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink3.Command = Me.Linea
        Me.C1CommandLink3.SortOrder = 5
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink2.Command = Me.Cerchio
        Me.C1CommandLink2.SortOrder = 6
        Me.C1CommandLink2.Text = "Ellisse"
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink4.Command = Me.Rettangolo
        Me.C1CommandLink4.SortOrder = 7
        '
        'C1CommandLink32
        '
        Me.C1CommandLink32.Command = Me.Testo
        Me.C1CommandLink32.SortOrder = 8
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.Command = Me.C1Command2
        Me.C1CommandLink6.SortOrder = 9
        '
        'C1CommandLink24
        '
        Me.C1CommandLink24.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink24.Command = Me.C1CommandControl8
        Me.C1CommandLink24.SortOrder = 10
        Me.C1CommandLink24.Text = "Spessore linea"
        '
        'C1CommandLink27
        '
        Me.C1CommandLink27.Command = Me.C1Command4
        Me.C1CommandLink27.SortOrder = 11
        '
        'C1CommandLink34
        '
        Me.C1CommandLink34.Command = Me.C1CommandControl11
        Me.C1CommandLink34.SortOrder = 12
        '
        'C1CommandLink35
        '
        Me.C1CommandLink35.Command = Me.C1CommandControl9
        Me.C1CommandLink35.SortOrder = 13
        '
        'C1CommandLink17
        '
        Me.C1CommandLink17.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink17.Command = Me.CmdColoreLinea
        Me.C1CommandLink17.SortOrder = 14
        Me.C1CommandLink17.Text = "Colore linea"
        '
        'C1CommandLink20
        '
        Me.C1CommandLink20.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink20.Command = Me.CmdColoreSfondo
        Me.C1CommandLink20.SortOrder = 15
        Me.C1CommandLink20.Text = "Colore sfondo"
        '
        'C1CommandLink36
        '
        Me.C1CommandLink36.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Text
        Me.C1CommandLink36.Command = Me.C1CommandControl1
        Me.C1CommandLink36.SortOrder = 16
        Me.C1CommandLink36.Text = "Trasparenza"
        '
        'ControlWebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Name = "ControlWebBrowser"
        Me.Size = New System.Drawing.Size(928, 525)
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDock1.ResumeLayout(False)
        Me.C1ToolBar1.ResumeLayout(False)
        Me.C1ToolBar1.PerformLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxColoreLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxColoreSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxHFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxspessoreLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents Seleziona As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents Cerchio As C1.Win.C1Command.C1Command
    Friend WithEvents Linea As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents Rettangolo As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command1 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command2 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink10 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents Elimina As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink12 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink14 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents CmdColoreLinea As C1.Win.C1Command.C1CommandControl
    Friend WithEvents PictureBoxColoreLinea As System.Windows.Forms.PictureBox
    Friend WithEvents CmdColoreSfondo As C1.Win.C1Command.C1CommandControl
    Friend WithEvents PictureBoxColoreSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents C1CommandLink17 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink20 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink16 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink18 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink13 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink21 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink23 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents CmdCatturaVista As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink25 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command3 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink26 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command4 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink27 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink28 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink30 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents Testo As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink32 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandDock1 As C1.Win.C1Command.C1CommandDock
    Friend WithEvents C1CommandControl11 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents ComboBoxFont As C1.Win.C1List.C1Combo
    Friend WithEvents C1CommandControl9 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents ComboBoxHFont As C1.Win.C1List.C1Combo
    Friend WithEvents C1CommandLink34 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink35 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink33 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink29 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents ComboBox1 As C1.Win.C1List.C1Combo
    Friend WithEvents C1CommandLink31 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandControl8 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents ComboBoxspessoreLinea As C1.Win.C1List.C1Combo
    Friend WithEvents C1CommandLink24 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandControl1 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents C1CommandLink36 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command5 As C1.Win.C1Command.C1CommandControl
    Friend WithEvents C1Command6 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command7 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser1 As BrowserMappa
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController

End Class
End Namespace
