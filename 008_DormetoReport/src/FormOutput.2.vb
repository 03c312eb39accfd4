Partial Friend Class FormOutput
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOutput))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.RulerBar1 = New TXTextControl.RulerBar()
        Me.RulerBar2 = New TXTextControl.RulerBar()
        Me.StatusBar1 = New TXTextControl.StatusBar()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.C1ContextMenu1 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink()
        Me.MenuButtonTaglia = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink()
        Me.MenuCopia = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink()
        Me.MenuIncolla = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink()
        Me.MenuElenchiPuntati = New C1.Win.C1Command.C1Command()
        Me.C1ContextMenu2 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandBold = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink12 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandItalic = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLeft = New C1.Win.C1Command.C1Command()
        Me.C1Command1 = New C1.Win.C1Command.C1CommandControl()
        Me.C1CommandControl1 = New C1.Win.C1Command.C1CommandControl()
        Me.ComboBoxFontH = New System.Windows.Forms.ComboBox()
        Me.C1CommandControl2 = New C1.Win.C1Command.C1CommandControl()
        Me.ComboBoxFont = New System.Windows.Forms.ComboBox()
        Me.C1CommandCenter = New C1.Win.C1Command.C1Command()
        Me.C1CommandRight = New C1.Win.C1Command.C1Command()
        Me.C1Command7 = New C1.Win.C1Command.C1Command()
        Me.C1Command8 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink11 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLinkCenter = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLinkRight = New C1.Win.C1Command.C1CommandLink()
        Me.C1Commandbullet = New C1.Win.C1Command.C1CommandLink()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TagliaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ParagrafoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.TrovaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ribbon = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.ButtonClose = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonNuovo = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonApri = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSalva = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator6 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMenu1 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonWord = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonRTF = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonPDF = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator7 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonAnteprima = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonStampa = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonBottomToolBar1 = New C1.Win.C1Ribbon.RibbonBottomToolBar()
        Me.RibbonConfigToolBar1 = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.RibbonQat1 = New C1.Win.C1Ribbon.RibbonQat()
        Me.RibbonButtonSalva = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonAnnulla = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonRipeti = New C1.Win.C1Ribbon.RibbonButton()
        Me.TabTable = New C1.Win.C1Ribbon.RibbonTab()
        Me.GroupAppunti = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonNuovo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonApri = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator9 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonSplitButtonSalva = New C1.Win.C1Ribbon.RibbonSplitButton()
        Me.RibbonButtonSalvaConNome = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator10 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonStampa = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator11 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonGroup7 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonCopia = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonIncolla = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonTaglia = New C1.Win.C1Ribbon.RibbonButton()
        Me.GroupCarattere = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonToolBar1 = New C1.Win.C1Ribbon.RibbonToolBar()
        Me.ComboFont = New C1.Win.C1Ribbon.RibbonFontComboBox()
        Me.ComboFontSize = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.RibbonToolBar2 = New C1.Win.C1Ribbon.RibbonToolBar()
        Me.ToggleBold = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ToggleItalic = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ToggleUnderline = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ColorText = New C1.Win.C1Ribbon.RibbonColorPicker()
        Me.ColorBack = New C1.Win.C1Ribbon.RibbonColorPicker()
        Me.RibbonGroup8 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonToolBar5 = New C1.Win.C1Ribbon.RibbonToolBar()
        Me.RibbonButtonElencoPuntato = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonElencoNumerato = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonToolBar4 = New C1.Win.C1Ribbon.RibbonToolBar()
        Me.ToggleTextLeft = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ToggleTextCenter = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ToggletextRight = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ToggleTextGiust = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.GroupModifica = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonTrova = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonsegnalibro = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonSostituisci = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonElimina = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSplitButtonSeleziona = New C1.Win.C1Ribbon.RibbonSplitButton()
        Me.RibbonSelezionaTutto = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSelezionaOggetto = New C1.Win.C1Ribbon.RibbonButton()
        Me.GruopInserisci = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSplitButtonTabella = New C1.Win.C1Ribbon.RibbonSplitButton()
        Me.RibbonInserisciTabella = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonInserisciRiga = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonInserisciColonna = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSelezioneTabella = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonCancellaTabella = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonPriprietaTabella = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTableGrid = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup9 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup12 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonMargini = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMarginSup = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonMarginInf = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonSeparator8 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMarginSin = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonMarginDx = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonGroup13 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonLabel3 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonRientroSin = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonRientroDx = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonSeparator12 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonLabel4 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonspaziaturaSup = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonspaziaturaInf = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonTab2 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup10 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonPaginaIntera = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ButtonLayStampa = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.ButtonIntestazionePiepagina = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonFooter = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup11 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonBarraDiStato = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.RibbonRighello = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonZoom100 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator4 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonZoom = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator5 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonToolBar3 = New C1.Win.C1Ribbon.RibbonToolBar()
        Me.ZoomTracker = New C1.Win.C1Ribbon.RibbonTrackBar()
        Me.TabTabella_ = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup2 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonSelTabella = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonSelRiga = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonSelCella = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup3 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonEliminaTabella = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonEliminaRiga = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonEliminaColonna = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup4 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonInsColonnaSx = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonInsColonnaDx = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.ButtonInsRigaUP = New C1.Win.C1Ribbon.RibbonButton()
        Me.ButtonInsertRigaDown = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonGroup5 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ToggleGriglia = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.RibbonGroup6 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTopToolBar1 = New C1.Win.C1Ribbon.RibbonTopToolBar()
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.RibbonLabelPage = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabelLanguage = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLayout = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonBozza = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonWeb = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabelZoom = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonZoomTracker = New C1.Win.C1Ribbon.RibbonTrackBar()
        Me.RibbonSeparator13 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton4 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator3 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.C1ToolBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1ToolBar1.SuspendLayout()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.Ribbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(111, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem1.Tag = "148"
        Me.ToolStripMenuItem1.Text = "Vai a ..."
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.White
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TreeView1.LineColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.TreeView1.Location = New System.Drawing.Point(-3, 103)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(357, 158)
        Me.TreeView1.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.TreeView1, "(default)")
        '
        'TextControl1
        '
        Me.TextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextControl1.Location = New System.Drawing.Point(0, 0)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.PageMargins.Bottom = 79
        Me.TextControl1.PageMargins.Left = 79
        Me.TextControl1.PageMargins.Right = 79
        Me.TextControl1.PageMargins.Top = 79
        Me.TextControl1.Size = New System.Drawing.Size(871, 482)
        Me.TextControl1.TabIndex = 12
        Me.TextControl1.ViewMode = TXTextControl.ViewMode.PageView
        '
        'RulerBar1
        '
        Me.RulerBar1.Alignment = TXTextControl.RulerBarAlignment.Left
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RulerBar1.Location = New System.Drawing.Point(0, 171)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(25, 482)
        Me.RulerBar1.TabIndex = 14
        Me.RulerBar1.Text = "RulerBar1"
        '
        'RulerBar2
        '
        Me.RulerBar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar2.Location = New System.Drawing.Point(0, 146)
        Me.RulerBar2.Name = "RulerBar2"
        Me.RulerBar2.Size = New System.Drawing.Size(1257, 25)
        Me.RulerBar2.TabIndex = 11
        Me.RulerBar2.Text = "RulerBar2"
        '
        'StatusBar1
        '
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar1.Location = New System.Drawing.Point(0, 653)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(1257, 19)
        Me.StatusBar1.TabIndex = 15
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.SplitContainer1.Location = New System.Drawing.Point(25, 171)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.C1ToolBar1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1232, 482)
        Me.SplitContainer1.SplitterDistance = 871
        Me.SplitContainer1.TabIndex = 18
        Me.C1ThemeController1.SetTheme(Me.SplitContainer1, "(default)")
        '
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleName = "Tool Bar"
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink8, Me.C1CommandLink7, Me.C1CommandLink9, Me.C1CommandLink10, Me.C1CommandLink11, Me.C1CommandLinkCenter, Me.C1CommandLinkRight, Me.C1Commandbullet})
        Me.C1ToolBar1.Controls.Add(Me.ComboBoxFont)
        Me.C1ToolBar1.Controls.Add(Me.ComboBoxFontH)
        Me.C1ToolBar1.Location = New System.Drawing.Point(29, 308)
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.Size = New System.Drawing.Size(269, 29)
        Me.C1ToolBar1.Text = "C1ToolBar1"
        Me.C1ThemeController1.SetTheme(Me.C1ToolBar1, "(default)")
        Me.C1ToolBar1.Visible = False
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenu1)
        Me.C1CommandHolder1.Commands.Add(Me.MenuButtonTaglia)
        Me.C1CommandHolder1.Commands.Add(Me.MenuCopia)
        Me.C1CommandHolder1.Commands.Add(Me.MenuIncolla)
        Me.C1CommandHolder1.Commands.Add(Me.MenuElenchiPuntati)
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenu2)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command1)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandControl1)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandControl2)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandBold)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandItalic)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandLeft)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandCenter)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandRight)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command7)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command8)
        Me.C1CommandHolder1.Owner = Me
        '
        'C1ContextMenu1
        '
        Me.C1ContextMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2, Me.C1CommandLink3, Me.C1CommandLink4, Me.C1CommandLink5})
        Me.C1ContextMenu1.Name = "C1ContextMenu1"
        Me.C1ContextMenu1.ShortcutText = ""
        Me.C1ThemeController1.SetTheme(Me.C1ContextMenu1, "(default)")
        Me.C1ContextMenu1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1ContextMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.MenuButtonTaglia
        '
        'MenuButtonTaglia
        '
        Me.MenuButtonTaglia.Icon = CType(resources.GetObject("MenuButtonTaglia.Icon"), System.Drawing.Icon)
        Me.MenuButtonTaglia.Name = "MenuButtonTaglia"
        Me.MenuButtonTaglia.ShortcutText = ""
        Me.MenuButtonTaglia.Text = "Taglia"
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Command = Me.MenuCopia
        Me.C1CommandLink3.SortOrder = 1
        '
        'MenuCopia
        '
        Me.MenuCopia.Icon = CType(resources.GetObject("MenuCopia.Icon"), System.Drawing.Icon)
        Me.MenuCopia.Name = "MenuCopia"
        Me.MenuCopia.ShortcutText = ""
        Me.MenuCopia.Text = "Copia"
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.Command = Me.MenuIncolla
        Me.C1CommandLink4.SortOrder = 2
        '
        'MenuIncolla
        '
        Me.MenuIncolla.Icon = CType(resources.GetObject("MenuIncolla.Icon"), System.Drawing.Icon)
        Me.MenuIncolla.Name = "MenuIncolla"
        Me.MenuIncolla.ShortcutText = ""
        Me.MenuIncolla.Text = "Incolla"
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.Command = Me.MenuElenchiPuntati
        Me.C1CommandLink5.SortOrder = 3
        '
        'MenuElenchiPuntati
        '
        Me.MenuElenchiPuntati.Icon = CType(resources.GetObject("MenuElenchiPuntati.Icon"), System.Drawing.Icon)
        Me.MenuElenchiPuntati.Name = "MenuElenchiPuntati"
        Me.MenuElenchiPuntati.ShortcutText = ""
        Me.MenuElenchiPuntati.Text = "Elenchi puntati"
        '
        'C1ContextMenu2
        '
        Me.C1ContextMenu2.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink12, Me.C1CommandLink6})
        Me.C1ContextMenu2.Name = "C1ContextMenu2"
        Me.C1ContextMenu2.ShortcutText = ""
        Me.C1ThemeController1.SetTheme(Me.C1ContextMenu2, "(default)")
        Me.C1ContextMenu2.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.C1ContextMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink1.Command = Me.C1CommandBold
        '
        'C1CommandBold
        '
        Me.C1CommandBold.Icon = CType(resources.GetObject("C1CommandBold.Icon"), System.Drawing.Icon)
        Me.C1CommandBold.Name = "C1CommandBold"
        Me.C1CommandBold.ShortcutText = ""
        Me.C1CommandBold.Text = "New Command"
        '
        'C1CommandLink12
        '
        Me.C1CommandLink12.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink12.Command = Me.C1CommandItalic
        Me.C1CommandLink12.NewColumn = True
        Me.C1CommandLink12.SortOrder = 1
        '
        'C1CommandItalic
        '
        Me.C1CommandItalic.Icon = CType(resources.GetObject("C1CommandItalic.Icon"), System.Drawing.Icon)
        Me.C1CommandItalic.Name = "C1CommandItalic"
        Me.C1CommandItalic.ShortcutText = ""
        Me.C1CommandItalic.Text = "New Command"
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.ButtonLook = C1.Win.C1Command.ButtonLookFlags.Image
        Me.C1CommandLink6.Command = Me.C1CommandLeft
        Me.C1CommandLink6.NewColumn = True
        Me.C1CommandLink6.SortOrder = 2
        '
        'C1CommandLeft
        '
        Me.C1CommandLeft.Icon = CType(resources.GetObject("C1CommandLeft.Icon"), System.Drawing.Icon)
        Me.C1CommandLeft.Name = "C1CommandLeft"
        Me.C1CommandLeft.ShortcutText = ""
        Me.C1CommandLeft.Text = "New Command"
        '
        'C1Command1
        '
        Me.C1Command1.Name = "C1Command1"
        Me.C1Command1.ShortcutText = ""
        '
        'C1CommandControl1
        '
        Me.C1CommandControl1.Control = Me.ComboBoxFontH
        Me.C1CommandControl1.Name = "C1CommandControl1"
        Me.C1CommandControl1.ShortcutText = ""
        '
        'ComboBoxFontH
        '
        Me.ComboBoxFontH.BackColor = System.Drawing.Color.White
        Me.ComboBoxFontH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFontH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxFontH.FormattingEnabled = True
        Me.ComboBoxFontH.Location = New System.Drawing.Point(77, 4)
        Me.ComboBoxFontH.Name = "ComboBoxFontH"
        Me.ComboBoxFontH.Size = New System.Drawing.Size(46, 21)
        Me.ComboBoxFontH.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.ComboBoxFontH, "(default)")
        '
        'C1CommandControl2
        '
        Me.C1CommandControl2.Control = Me.ComboBoxFont
        Me.C1CommandControl2.Name = "C1CommandControl2"
        Me.C1CommandControl2.ShortcutText = ""
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.BackColor = System.Drawing.Color.White
        Me.ComboBoxFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxFont.FormattingEnabled = True
        Me.ComboBoxFont.Location = New System.Drawing.Point(2, 4)
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.Size = New System.Drawing.Size(73, 21)
        Me.ComboBoxFont.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.ComboBoxFont, "(default)")
        '
        'C1CommandCenter
        '
        Me.C1CommandCenter.Icon = CType(resources.GetObject("C1CommandCenter.Icon"), System.Drawing.Icon)
        Me.C1CommandCenter.Name = "C1CommandCenter"
        Me.C1CommandCenter.ShortcutText = ""
        Me.C1CommandCenter.Text = "New Command"
        '
        'C1CommandRight
        '
        Me.C1CommandRight.Icon = CType(resources.GetObject("C1CommandRight.Icon"), System.Drawing.Icon)
        Me.C1CommandRight.Name = "C1CommandRight"
        Me.C1CommandRight.ShortcutText = ""
        Me.C1CommandRight.Text = "New Command"
        '
        'C1Command7
        '
        Me.C1Command7.Name = "C1Command7"
        Me.C1Command7.ShortcutText = ""
        Me.C1Command7.Text = "New Command"
        '
        'C1Command8
        '
        Me.C1Command8.Icon = CType(resources.GetObject("C1Command8.Icon"), System.Drawing.Icon)
        Me.C1Command8.Name = "C1Command8"
        Me.C1Command8.ShortcutText = ""
        Me.C1Command8.Text = "New Command"
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.C1CommandControl2
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.C1CommandControl1
        Me.C1CommandLink7.SortOrder = 1
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.Command = Me.C1CommandBold
        Me.C1CommandLink9.SortOrder = 2
        '
        'C1CommandLink10
        '
        Me.C1CommandLink10.Command = Me.C1CommandItalic
        Me.C1CommandLink10.SortOrder = 3
        '
        'C1CommandLink11
        '
        Me.C1CommandLink11.Command = Me.C1CommandLeft
        Me.C1CommandLink11.SortOrder = 4
        '
        'C1CommandLinkCenter
        '
        Me.C1CommandLinkCenter.Command = Me.C1CommandCenter
        Me.C1CommandLinkCenter.SortOrder = 5
        '
        'C1CommandLinkRight
        '
        Me.C1CommandLinkRight.Command = Me.C1CommandRight
        Me.C1CommandLinkRight.SortOrder = 6
        '
        'C1Commandbullet
        '
        Me.C1Commandbullet.Command = Me.C1Command8
        Me.C1Commandbullet.SortOrder = 7
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TagliaToolStripMenuItem1, Me.CopiaToolStripMenuItem1, Me.IncollaToolStripMenuItem1, Me.ToolStripMenuItem21, Me.ParagrafoToolStripMenuItem1, Me.ToolStripMenuItem22, Me.TrovaToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(135, 126)
        '
        'TagliaToolStripMenuItem1
        '
        Me.TagliaToolStripMenuItem1.Name = "TagliaToolStripMenuItem1"
        Me.TagliaToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.TagliaToolStripMenuItem1.Tag = "102"
        Me.TagliaToolStripMenuItem1.Text = "Taglia"
        '
        'CopiaToolStripMenuItem1
        '
        Me.CopiaToolStripMenuItem1.Name = "CopiaToolStripMenuItem1"
        Me.CopiaToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.CopiaToolStripMenuItem1.Tag = "103"
        Me.CopiaToolStripMenuItem1.Text = "Copia"
        '
        'IncollaToolStripMenuItem1
        '
        Me.IncollaToolStripMenuItem1.Name = "IncollaToolStripMenuItem1"
        Me.IncollaToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.IncollaToolStripMenuItem1.Tag = "101"
        Me.IncollaToolStripMenuItem1.Text = "Incolla"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(131, 6)
        '
        'ParagrafoToolStripMenuItem1
        '
        Me.ParagrafoToolStripMenuItem1.Name = "ParagrafoToolStripMenuItem1"
        Me.ParagrafoToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.ParagrafoToolStripMenuItem1.Tag = "149"
        Me.ParagrafoToolStripMenuItem1.Text = "Paragrafo..."
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(131, 6)
        '
        'TrovaToolStripMenuItem1
        '
        Me.TrovaToolStripMenuItem1.Name = "TrovaToolStripMenuItem1"
        Me.TrovaToolStripMenuItem1.Size = New System.Drawing.Size(134, 22)
        Me.TrovaToolStripMenuItem1.Tag = "106"
        Me.TrovaToolStripMenuItem1.Text = "Trova"
        '
        'Ribbon
        '
        Me.Ribbon.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.Ribbon.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.Ribbon.BottomToolBarHolder = Me.RibbonBottomToolBar1
        Me.Ribbon.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.Ribbon.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon.Name = "Ribbon"
        Me.Ribbon.QatHolder = Me.RibbonQat1
        Me.Ribbon.Size = New System.Drawing.Size(1257, 146)
        Me.Ribbon.Tabs.Add(Me.TabTable)
        Me.Ribbon.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon.Tabs.Add(Me.TabTabella_)
        Me.C1ThemeController1.SetTheme(Me.Ribbon, "(default)")
        Me.Ribbon.TopToolBarHolder = Me.RibbonTopToolBar1
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.BottomPaneItems.Add(Me.ButtonClose)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonNuovo)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.ButtonApri)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSalva)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator6)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonMenu1)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator7)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonAnteprima)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonStampa)
        Me.RibbonApplicationMenu1.Name = "RibbonApplicationMenu1"
        Me.RibbonApplicationMenu1.Text = "File"
        '
        'ButtonClose
        '
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.SmallImage = CType(resources.GetObject("ButtonClose.SmallImage"), System.Drawing.Image)
        Me.ButtonClose.Tag = "8"
        Me.ButtonClose.Text = "Chiudi"
        '
        'RibbonNuovo
        '
        Me.RibbonNuovo.LargeImage = My.Resources.Resources.FileNew
        Me.RibbonNuovo.Name = "RibbonNuovo"
        Me.RibbonNuovo.Tag = "3"
        Me.RibbonNuovo.Text = "Nuovo"
        '
        'ButtonApri
        '
        Me.ButtonApri.LargeImage = My.Resources.Resources.GroupContentTypeWorkflowsEdit
        Me.ButtonApri.Name = "ButtonApri"
        Me.ButtonApri.Tag = "4"
        Me.ButtonApri.Text = "Apri"
        '
        'RibbonSalva
        '
        Me.RibbonSalva.LargeImage = My.Resources.Resources.SaveBusinessDataCatalogModel
        Me.RibbonSalva.Name = "RibbonSalva"
        Me.RibbonSalva.Tag = "6"
        Me.RibbonSalva.Text = "Salva"
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.Name = "RibbonSeparator6"
        '
        'RibbonMenu1
        '
        Me.RibbonMenu1.Items.Add(Me.RibbonWord)
        Me.RibbonMenu1.Items.Add(Me.RibbonRTF)
        Me.RibbonMenu1.Items.Add(Me.RibbonPDF)
        Me.RibbonMenu1.LargeImage = My.Resources.Resources.SaveObjectAs
        Me.RibbonMenu1.Name = "RibbonMenu1"
        Me.RibbonMenu1.Tag = "5"
        Me.RibbonMenu1.Text = "Salva con nome"
        '
        'RibbonWord
        '
        Me.RibbonWord.LargeImage = My.Resources.Resources.DropCapOptionsDialog
        Me.RibbonWord.Name = "RibbonWord"
        Me.RibbonWord.Tag = "50"
        Me.RibbonWord.Text = "Esporta documento word docx"
        '
        'RibbonRTF
        '
        Me.RibbonRTF.LargeImage = My.Resources.Resources.EsportaRTF2
        Me.RibbonRTF.Name = "RibbonRTF"
        Me.RibbonRTF.Tag = "51"
        Me.RibbonRTF.Text = "Button"
        '
        'RibbonPDF
        '
        Me.RibbonPDF.LargeImage = My.Resources.Resources.SendAsPdfAttachment
        Me.RibbonPDF.Name = "RibbonPDF"
        Me.RibbonPDF.Tag = "52"
        Me.RibbonPDF.Text = "Button"
        '
        'RibbonSeparator7
        '
        Me.RibbonSeparator7.Name = "RibbonSeparator7"
        '
        'RibbonAnteprima
        '
        Me.RibbonAnteprima.LargeImage = CType(resources.GetObject("RibbonAnteprima.LargeImage"), System.Drawing.Image)
        Me.RibbonAnteprima.Name = "RibbonAnteprima"
        Me.RibbonAnteprima.Tag = "7"
        Me.RibbonAnteprima.Text = "Anteprima di stampa"
        Me.RibbonAnteprima.Visible = False
        '
        'RibbonStampa
        '
        Me.RibbonStampa.LargeImage = My.Resources.Resources.PrintAttach
        Me.RibbonStampa.Name = "RibbonStampa"
        Me.RibbonStampa.Tag = "7"
        Me.RibbonStampa.Text = "Stampa"
        '
        'RibbonBottomToolBar1
        '
        Me.RibbonBottomToolBar1.Name = "RibbonBottomToolBar1"
        '
        'RibbonConfigToolBar1
        '
        Me.RibbonConfigToolBar1.Name = "RibbonConfigToolBar1"
        '
        'RibbonQat1
        '
        Me.RibbonQat1.ItemLinks.Add(Me.RibbonButtonSalva)
        Me.RibbonQat1.ItemLinks.Add(Me.ButtonAnnulla)
        Me.RibbonQat1.ItemLinks.Add(Me.ButtonRipeti)
        Me.RibbonQat1.Name = "RibbonQat1"
        '
        'RibbonButtonSalva
        '
        Me.RibbonButtonSalva.Name = "RibbonButtonSalva"
        Me.RibbonButtonSalva.SmallImage = My.Resources.Resources.SaveBusinessDataCatalogModel
        Me.RibbonButtonSalva.Tag = "6"
        Me.RibbonButtonSalva.Text = "Salva"
        '
        'ButtonAnnulla
        '
        Me.ButtonAnnulla.LargeImage = My.Resources.Resources.Undo
        Me.ButtonAnnulla.Name = "ButtonAnnulla"
        Me.ButtonAnnulla.SmallImage = My.Resources.Resources.UndoCompressMedia
        Me.ButtonAnnulla.Tag = "45"
        Me.ButtonAnnulla.Text = "Annulla"
        '
        'ButtonRipeti
        '
        Me.ButtonRipeti.LargeImage = My.Resources.Resources.RedoButton1
        Me.ButtonRipeti.Name = "ButtonRipeti"
        Me.ButtonRipeti.SmallImage = My.Resources.Resources.RedoButton
        Me.ButtonRipeti.Tag = "46"
        Me.ButtonRipeti.Text = "Ripeti"
        '
        'TabTable
        '
        Me.TabTable.Groups.Add(Me.GroupAppunti)
        Me.TabTable.Groups.Add(Me.RibbonGroup7)
        Me.TabTable.Groups.Add(Me.GroupCarattere)
        Me.TabTable.Groups.Add(Me.RibbonGroup8)
        Me.TabTable.Groups.Add(Me.GroupModifica)
        Me.TabTable.Groups.Add(Me.GruopInserisci)
        Me.TabTable.Groups.Add(Me.RibbonGroup9)
        Me.TabTable.Name = "TabTable"
        Me.TabTable.Tag = "0"
        Me.TabTable.Text = "Home"
        '
        'GroupAppunti
        '
        Me.GroupAppunti.Items.Add(Me.RibbonButtonNuovo)
        Me.GroupAppunti.Items.Add(Me.RibbonButtonApri)
        Me.GroupAppunti.Items.Add(Me.RibbonSeparator9)
        Me.GroupAppunti.Items.Add(Me.RibbonSplitButtonSalva)
        Me.GroupAppunti.Items.Add(Me.RibbonSeparator10)
        Me.GroupAppunti.Items.Add(Me.RibbonButtonStampa)
        Me.GroupAppunti.Items.Add(Me.RibbonSeparator11)
        Me.GroupAppunti.Items.Add(Me.ButtonAnnulla)
        Me.GroupAppunti.Items.Add(Me.ButtonRipeti)
        Me.GroupAppunti.Name = "GroupAppunti"
        Me.GroupAppunti.Tag = "100"
        Me.GroupAppunti.Text = "File"
        '
        'RibbonButtonNuovo
        '
        Me.RibbonButtonNuovo.LargeImage = My.Resources.Resources.FileNew
        Me.RibbonButtonNuovo.Name = "RibbonButtonNuovo"
        Me.RibbonButtonNuovo.Tag = "3"
        Me.RibbonButtonNuovo.Text = "Nuovo"
        '
        'RibbonButtonApri
        '
        Me.RibbonButtonApri.LargeImage = My.Resources.Resources.GroupContentTypeWorkflowsEdit
        Me.RibbonButtonApri.Name = "RibbonButtonApri"
        Me.RibbonButtonApri.Tag = "4"
        Me.RibbonButtonApri.Text = "Apri"
        '
        'RibbonSeparator9
        '
        Me.RibbonSeparator9.Name = "RibbonSeparator9"
        '
        'RibbonSplitButtonSalva
        '
        Me.RibbonSplitButtonSalva.Items.Add(Me.RibbonButtonSalva)
        Me.RibbonSplitButtonSalva.Items.Add(Me.RibbonButtonSalvaConNome)
        Me.RibbonSplitButtonSalva.LargeImage = My.Resources.Resources.SaveBusinessDataCatalogModel
        Me.RibbonSplitButtonSalva.Name = "RibbonSplitButtonSalva"
        Me.RibbonSplitButtonSalva.Tag = "6"
        Me.RibbonSplitButtonSalva.Text = "Salva"
        '
        'RibbonButtonSalvaConNome
        '
        Me.RibbonButtonSalvaConNome.Name = "RibbonButtonSalvaConNome"
        Me.RibbonButtonSalvaConNome.SmallImage = My.Resources.Resources.SaveAsPub
        Me.RibbonButtonSalvaConNome.Tag = "5"
        Me.RibbonButtonSalvaConNome.Text = "Salva con nome"
        '
        'RibbonSeparator10
        '
        Me.RibbonSeparator10.Name = "RibbonSeparator10"
        '
        'RibbonButtonStampa
        '
        Me.RibbonButtonStampa.LargeImage = My.Resources.Resources.PrintAttach
        Me.RibbonButtonStampa.Name = "RibbonButtonStampa"
        Me.RibbonButtonStampa.Tag = "7"
        Me.RibbonButtonStampa.Text = "Stampa"
        '
        'RibbonSeparator11
        '
        Me.RibbonSeparator11.Name = "RibbonSeparator11"
        '
        'RibbonGroup7
        '
        Me.RibbonGroup7.Items.Add(Me.ButtonCopia)
        Me.RibbonGroup7.Items.Add(Me.ButtonIncolla)
        Me.RibbonGroup7.Items.Add(Me.ButtonTaglia)
        Me.RibbonGroup7.Name = "RibbonGroup7"
        Me.RibbonGroup7.Text = "Clipboard"
        '
        'ButtonCopia
        '
        Me.ButtonCopia.LargeImage = My.Resources.Resources.Copy
        Me.ButtonCopia.Name = "ButtonCopia"
        Me.ButtonCopia.Tag = "9"
        Me.ButtonCopia.Text = "Copia"
        '
        'ButtonIncolla
        '
        Me.ButtonIncolla.LargeImage = My.Resources.Resources.Paste
        Me.ButtonIncolla.Name = "ButtonIncolla"
        Me.ButtonIncolla.Tag = "25"
        Me.ButtonIncolla.Text = "Incolla"
        '
        'ButtonTaglia
        '
        Me.ButtonTaglia.LargeImage = My.Resources.Resources.Cut
        Me.ButtonTaglia.Name = "ButtonTaglia"
        Me.ButtonTaglia.Tag = "26"
        Me.ButtonTaglia.Text = "Taglia"
        '
        'GroupCarattere
        '
        Me.GroupCarattere.HasLauncherButton = True
        Me.GroupCarattere.Items.Add(Me.RibbonToolBar1)
        Me.GroupCarattere.Items.Add(Me.RibbonToolBar2)
        Me.GroupCarattere.Name = "GroupCarattere"
        Me.GroupCarattere.Tag = "24"
        Me.GroupCarattere.Text = "Carattere"
        '
        'RibbonToolBar1
        '
        Me.RibbonToolBar1.Items.Add(Me.ComboFont)
        Me.RibbonToolBar1.Items.Add(Me.ComboFontSize)
        Me.RibbonToolBar1.Name = "RibbonToolBar1"
        '
        'ComboFont
        '
        Me.ComboFont.Name = "ComboFont"
        Me.ComboFont.TextAreaWidth = 180
        '
        'ComboFontSize
        '
        Me.ComboFontSize.Name = "ComboFontSize"
        Me.ComboFontSize.TextAreaWidth = 30
        '
        'RibbonToolBar2
        '
        Me.RibbonToolBar2.Items.Add(Me.ToggleBold)
        Me.RibbonToolBar2.Items.Add(Me.ToggleItalic)
        Me.RibbonToolBar2.Items.Add(Me.ToggleUnderline)
        Me.RibbonToolBar2.Items.Add(Me.RibbonSeparator2)
        Me.RibbonToolBar2.Items.Add(Me.ColorText)
        Me.RibbonToolBar2.Items.Add(Me.ColorBack)
        Me.RibbonToolBar2.Name = "RibbonToolBar2"
        '
        'ToggleBold
        '
        Me.ToggleBold.Name = "ToggleBold"
        Me.ToggleBold.SmallImage = My.Resources.Resources.Bold
        '
        'ToggleItalic
        '
        Me.ToggleItalic.Name = "ToggleItalic"
        Me.ToggleItalic.SmallImage = My.Resources.Resources.Italic
        '
        'ToggleUnderline
        '
        Me.ToggleUnderline.Name = "ToggleUnderline"
        Me.ToggleUnderline.SmallImage = My.Resources.Resources.Underline
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        '
        'ColorText
        '
        Me.ColorText.DefaultColor = System.Drawing.Color.Black
        Me.ColorText.Name = "ColorText"
        Me.ColorText.ShowAutomaticColor = True
        Me.ColorText.SmallImage = My.Resources.Resources.A_color
        '
        'ColorBack
        '
        Me.ColorBack.AutomaticColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ColorBack.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ColorBack.DefaultColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ColorBack.Name = "ColorBack"
        Me.ColorBack.ShowAutomaticColor = True
        Me.ColorBack.SmallImage = My.Resources.Resources.ColorPickerTable
        '
        'RibbonGroup8
        '
        Me.RibbonGroup8.Items.Add(Me.RibbonToolBar5)
        Me.RibbonGroup8.Items.Add(Me.RibbonToolBar4)
        Me.RibbonGroup8.Name = "RibbonGroup8"
        Me.RibbonGroup8.Tag = "60"
        Me.RibbonGroup8.Text = "Paragrafo"
        '
        'RibbonToolBar5
        '
        Me.RibbonToolBar5.Items.Add(Me.RibbonButtonElencoPuntato)
        Me.RibbonToolBar5.Items.Add(Me.RibbonButtonElencoNumerato)
        Me.RibbonToolBar5.Name = "RibbonToolBar5"
        '
        'RibbonButtonElencoPuntato
        '
        Me.RibbonButtonElencoPuntato.Name = "RibbonButtonElencoPuntato"
        Me.RibbonButtonElencoPuntato.SmallImage = My.Resources.Resources.Bullets
        '
        'RibbonButtonElencoNumerato
        '
        Me.RibbonButtonElencoNumerato.Name = "RibbonButtonElencoNumerato"
        Me.RibbonButtonElencoNumerato.SmallImage = My.Resources.Resources.ListSetNumberingValue
        '
        'RibbonToolBar4
        '
        Me.RibbonToolBar4.Items.Add(Me.ToggleTextLeft)
        Me.RibbonToolBar4.Items.Add(Me.ToggleTextCenter)
        Me.RibbonToolBar4.Items.Add(Me.ToggletextRight)
        Me.RibbonToolBar4.Items.Add(Me.ToggleTextGiust)
        Me.RibbonToolBar4.Name = "RibbonToolBar4"
        '
        'ToggleTextLeft
        '
        Me.ToggleTextLeft.Name = "ToggleTextLeft"
        Me.ToggleTextLeft.SmallImage = My.Resources.Resources.AlignLeft
        '
        'ToggleTextCenter
        '
        Me.ToggleTextCenter.Name = "ToggleTextCenter"
        Me.ToggleTextCenter.SmallImage = My.Resources.Resources.AlignCenter
        '
        'ToggletextRight
        '
        Me.ToggletextRight.Name = "ToggletextRight"
        Me.ToggletextRight.SmallImage = My.Resources.Resources.AlignRight
        '
        'ToggleTextGiust
        '
        Me.ToggleTextGiust.Name = "ToggleTextGiust"
        Me.ToggleTextGiust.SmallImage = My.Resources.Resources.AlignJustify
        '
        'GroupModifica
        '
        Me.GroupModifica.Items.Add(Me.ButtonTrova)
        Me.GroupModifica.Items.Add(Me.RibbonButtonsegnalibro)
        Me.GroupModifica.Items.Add(Me.ButtonSostituisci)
        Me.GroupModifica.Items.Add(Me.ButtonElimina)
        Me.GroupModifica.Items.Add(Me.RibbonSplitButtonSeleziona)
        Me.GroupModifica.Name = "GroupModifica"
        Me.GroupModifica.Tag = "16"
        Me.GroupModifica.Text = "Trova"
        '
        'ButtonTrova
        '
        Me.ButtonTrova.LargeImage = My.Resources.Resources.FindDialog
        Me.ButtonTrova.Name = "ButtonTrova"
        Me.ButtonTrova.Tag = "16"
        Me.ButtonTrova.Text = "Trova"
        '
        'RibbonButtonsegnalibro
        '
        Me.RibbonButtonsegnalibro.LargeImage = My.Resources.Resources.BookmarkInsert
        Me.RibbonButtonsegnalibro.Name = "RibbonButtonsegnalibro"
        Me.RibbonButtonsegnalibro.Tag = "53"
        Me.RibbonButtonsegnalibro.Text = "Segnalibro"
        '
        'ButtonSostituisci
        '
        Me.ButtonSostituisci.Name = "ButtonSostituisci"
        Me.ButtonSostituisci.SmallImage = My.Resources.Resources.FontsReplaceFonts
        Me.ButtonSostituisci.SupportedGroupSizing = C1.Win.C1Ribbon.SupportedGroupSizing.TextAlwaysVisible
        Me.ButtonSostituisci.Tag = "17"
        Me.ButtonSostituisci.Text = "Trova e sostituisci"
        '
        'ButtonElimina
        '
        Me.ButtonElimina.Name = "ButtonElimina"
        Me.ButtonElimina.SmallImage = CType(resources.GetObject("ButtonElimina.SmallImage"), System.Drawing.Image)
        Me.ButtonElimina.Tag = "108"
        Me.ButtonElimina.Text = "Elimina"
        Me.ButtonElimina.Visible = False
        '
        'RibbonSplitButtonSeleziona
        '
        Me.RibbonSplitButtonSeleziona.Items.Add(Me.RibbonSelezionaTutto)
        Me.RibbonSplitButtonSeleziona.Items.Add(Me.RibbonSelezionaOggetto)
        Me.RibbonSplitButtonSeleziona.Name = "RibbonSplitButtonSeleziona"
        Me.RibbonSplitButtonSeleziona.SmallImage = My.Resources.Resources.SelectMenuAccess
        Me.RibbonSplitButtonSeleziona.SupportedGroupSizing = C1.Win.C1Ribbon.SupportedGroupSizing.TextAlwaysVisible
        Me.RibbonSplitButtonSeleziona.Tag = "21"
        Me.RibbonSplitButtonSeleziona.Text = "Seleziona"
        '
        'RibbonSelezionaTutto
        '
        Me.RibbonSelezionaTutto.Name = "RibbonSelezionaTutto"
        Me.RibbonSelezionaTutto.SmallImage = My.Resources.Resources.SelectAllRecords
        Me.RibbonSelezionaTutto.Tag = "22"
        Me.RibbonSelezionaTutto.Text = "Seleziona tutto"
        '
        'RibbonSelezionaOggetto
        '
        Me.RibbonSelezionaOggetto.Name = "RibbonSelezionaOggetto"
        Me.RibbonSelezionaOggetto.SmallImage = My.Resources.Resources.SelectedTaskGoTo
        Me.RibbonSelezionaOggetto.Text = "Seleziona oggetto"
        '
        'GruopInserisci
        '
        Me.GruopInserisci.Items.Add(Me.RibbonButton2)
        Me.GruopInserisci.Items.Add(Me.RibbonSplitButtonTabella)
        Me.GruopInserisci.Name = "GruopInserisci"
        Me.GruopInserisci.Tag = "34"
        Me.GruopInserisci.Text = "Inserisci"
        '
        'RibbonButton2
        '
        Me.RibbonButton2.Name = "RibbonButton2"
        Me.RibbonButton2.Tag = "114"
        Me.RibbonButton2.Text = "Interruzione di pagina"
        Me.RibbonButton2.Visible = False
        '
        'RibbonSplitButtonTabella
        '
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonInserisciTabella)
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonInserisciRiga)
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonInserisciColonna)
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonSelezioneTabella)
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonCancellaTabella)
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonPriprietaTabella)
        Me.RibbonSplitButtonTabella.Items.Add(Me.RibbonTableGrid)
        Me.RibbonSplitButtonTabella.LargeImage = My.Resources.Resources.TableInsert
        Me.RibbonSplitButtonTabella.Name = "RibbonSplitButtonTabella"
        Me.RibbonSplitButtonTabella.Tag = "34"
        Me.RibbonSplitButtonTabella.Text = "Tabella"
        '
        'RibbonInserisciTabella
        '
        Me.RibbonInserisciTabella.Name = "RibbonInserisciTabella"
        Me.RibbonInserisciTabella.SmallImage = My.Resources.Resources.TableInsertDialogWord
        Me.RibbonInserisciTabella.Tag = "35"
        Me.RibbonInserisciTabella.Text = "Inserisci tabella"
        '
        'RibbonInserisciRiga
        '
        Me.RibbonInserisciRiga.Name = "RibbonInserisciRiga"
        Me.RibbonInserisciRiga.SmallImage = My.Resources.Resources.TableInsertColumnsLeft
        Me.RibbonInserisciRiga.Tag = "36"
        Me.RibbonInserisciRiga.Text = "Inserisci riga"
        '
        'RibbonInserisciColonna
        '
        Me.RibbonInserisciColonna.Name = "RibbonInserisciColonna"
        Me.RibbonInserisciColonna.SmallImage = My.Resources.Resources.TableInsertRowsAbove
        Me.RibbonInserisciColonna.Tag = "37"
        Me.RibbonInserisciColonna.Text = "Inserisci colonna"
        '
        'RibbonSelezioneTabella
        '
        Me.RibbonSelezioneTabella.Name = "RibbonSelezioneTabella"
        Me.RibbonSelezioneTabella.SmallImage = My.Resources.Resources.TableSelectTableInfoPath
        Me.RibbonSelezioneTabella.Tag = "38"
        Me.RibbonSelezioneTabella.Text = "Selezione tabella"
        '
        'RibbonCancellaTabella
        '
        Me.RibbonCancellaTabella.Name = "RibbonCancellaTabella"
        Me.RibbonCancellaTabella.SmallImage = My.Resources.Resources.TableDelete
        Me.RibbonCancellaTabella.Tag = "39"
        Me.RibbonCancellaTabella.Text = "Cancella tabella"
        '
        'RibbonPriprietaTabella
        '
        Me.RibbonPriprietaTabella.Name = "RibbonPriprietaTabella"
        Me.RibbonPriprietaTabella.SmallImage = My.Resources.Resources.TablePropertiesDialog
        Me.RibbonPriprietaTabella.Tag = "49"
        Me.RibbonPriprietaTabella.Text = "Proprietà"
        '
        'RibbonTableGrid
        '
        Me.RibbonTableGrid.Name = "RibbonTableGrid"
        Me.RibbonTableGrid.SmallImage = My.Resources.Resources.GridShowHide
        Me.RibbonTableGrid.Tag = "79"
        Me.RibbonTableGrid.Text = "Griglia"
        '
        'RibbonGroup9
        '
        Me.RibbonGroup9.Items.Add(Me.RibbonButton1)
        Me.RibbonGroup9.Name = "RibbonGroup9"
        Me.RibbonGroup9.Tag = "48"
        Me.RibbonGroup9.Text = "Immagine"
        '
        'RibbonButton1
        '
        Me.RibbonButton1.LargeImage = My.Resources.Resources.TableBackgroundPictureFill
        Me.RibbonButton1.Name = "RibbonButton1"
        Me.RibbonButton1.Tag = "48"
        Me.RibbonButton1.Text = "Immagine"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup12)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup13)
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Tag = "55"
        Me.RibbonTab1.Text = "Layout di pagina"
        '
        'RibbonGroup12
        '
        Me.RibbonGroup12.Items.Add(Me.RibbonMargini)
        Me.RibbonGroup12.Items.Add(Me.RibbonSeparator1)
        Me.RibbonGroup12.Items.Add(Me.RibbonMarginSup)
        Me.RibbonGroup12.Items.Add(Me.RibbonMarginInf)
        Me.RibbonGroup12.Items.Add(Me.RibbonSeparator8)
        Me.RibbonGroup12.Items.Add(Me.RibbonMarginSin)
        Me.RibbonGroup12.Items.Add(Me.RibbonMarginDx)
        Me.RibbonGroup12.Name = "RibbonGroup12"
        Me.RibbonGroup12.Tag = "56"
        Me.RibbonGroup12.Text = "Imposta pagina"
        '
        'RibbonMargini
        '
        Me.RibbonMargini.LargeImage = My.Resources.Resources.PrintSetupDialog
        Me.RibbonMargini.Name = "RibbonMargini"
        Me.RibbonMargini.Tag = "57"
        Me.RibbonMargini.Text = "Margini"
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.Name = "RibbonSeparator1"
        '
        'RibbonMarginSup
        '
        Me.RibbonMarginSup.DecimalPlaces = 1
        Me.RibbonMarginSup.Format = "0.0 cm"
        Me.RibbonMarginSup.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RibbonMarginSup.Label = "Superiore"
        Me.RibbonMarginSup.LabelWidth = 50
        Me.RibbonMarginSup.Name = "RibbonMarginSup"
        Me.RibbonMarginSup.Tag = "58"
        Me.RibbonMarginSup.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RibbonMarginInf
        '
        Me.RibbonMarginInf.DecimalPlaces = 1
        Me.RibbonMarginInf.Format = "0.0 cm"
        Me.RibbonMarginInf.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RibbonMarginInf.Label = "Inferiore"
        Me.RibbonMarginInf.LabelWidth = 50
        Me.RibbonMarginInf.Name = "RibbonMarginInf"
        Me.RibbonMarginInf.Tag = "59"
        Me.RibbonMarginInf.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RibbonSeparator8
        '
        Me.RibbonSeparator8.Name = "RibbonSeparator8"
        '
        'RibbonMarginSin
        '
        Me.RibbonMarginSin.DecimalPlaces = 1
        Me.RibbonMarginSin.Format = "0.0 cm"
        Me.RibbonMarginSin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RibbonMarginSin.Label = "Sinistro"
        Me.RibbonMarginSin.LabelWidth = 50
        Me.RibbonMarginSin.Name = "RibbonMarginSin"
        Me.RibbonMarginSin.Tag = "62"
        Me.RibbonMarginSin.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RibbonMarginDx
        '
        Me.RibbonMarginDx.DecimalPlaces = 1
        Me.RibbonMarginDx.Format = "0.0 cm"
        Me.RibbonMarginDx.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.RibbonMarginDx.Label = "Destro"
        Me.RibbonMarginDx.LabelWidth = 50
        Me.RibbonMarginDx.Name = "RibbonMarginDx"
        Me.RibbonMarginDx.Tag = "63"
        Me.RibbonMarginDx.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'RibbonGroup13
        '
        Me.RibbonGroup13.Items.Add(Me.RibbonLabel3)
        Me.RibbonGroup13.Items.Add(Me.RibbonRientroSin)
        Me.RibbonGroup13.Items.Add(Me.RibbonRientroDx)
        Me.RibbonGroup13.Items.Add(Me.RibbonSeparator12)
        Me.RibbonGroup13.Items.Add(Me.RibbonLabel4)
        Me.RibbonGroup13.Items.Add(Me.RibbonspaziaturaSup)
        Me.RibbonGroup13.Items.Add(Me.RibbonspaziaturaInf)
        Me.RibbonGroup13.Name = "RibbonGroup13"
        Me.RibbonGroup13.Tag = "60"
        Me.RibbonGroup13.Text = "Paragrafo"
        '
        'RibbonLabel3
        '
        Me.RibbonLabel3.Name = "RibbonLabel3"
        Me.RibbonLabel3.Tag = "64"
        Me.RibbonLabel3.Text = "Spaziatura"
        '
        'RibbonRientroSin
        '
        Me.RibbonRientroSin.Format = "0 mm"
        Me.RibbonRientroSin.Label = "Sinistra"
        Me.RibbonRientroSin.LabelWidth = 50
        Me.RibbonRientroSin.Name = "RibbonRientroSin"
        Me.RibbonRientroSin.SmallImage = My.Resources.Resources.ParagraphIndentLeft
        Me.RibbonRientroSin.Tag = "62"
        Me.RibbonRientroSin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'RibbonRientroDx
        '
        Me.RibbonRientroDx.Format = "0 mm"
        Me.RibbonRientroDx.Label = "Destra"
        Me.RibbonRientroDx.LabelWidth = 50
        Me.RibbonRientroDx.Name = "RibbonRientroDx"
        Me.RibbonRientroDx.SmallImage = My.Resources.Resources.ParagraphIndentRight
        Me.RibbonRientroDx.Tag = "63"
        Me.RibbonRientroDx.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'RibbonSeparator12
        '
        Me.RibbonSeparator12.Name = "RibbonSeparator12"
        '
        'RibbonLabel4
        '
        Me.RibbonLabel4.Name = "RibbonLabel4"
        Me.RibbonLabel4.Tag = "61"
        Me.RibbonLabel4.Text = "Rientro"
        '
        'RibbonspaziaturaSup
        '
        Me.RibbonspaziaturaSup.Format = "0 mm"
        Me.RibbonspaziaturaSup.Label = "Prima"
        Me.RibbonspaziaturaSup.LabelWidth = 50
        Me.RibbonspaziaturaSup.Name = "RibbonspaziaturaSup"
        Me.RibbonspaziaturaSup.SmallImage = My.Resources.Resources.ParagraphSpacingBefore
        Me.RibbonspaziaturaSup.Tag = "65"
        Me.RibbonspaziaturaSup.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'RibbonspaziaturaInf
        '
        Me.RibbonspaziaturaInf.Format = "0 mm"
        Me.RibbonspaziaturaInf.Label = "Dopo"
        Me.RibbonspaziaturaInf.LabelWidth = 50
        Me.RibbonspaziaturaInf.Name = "RibbonspaziaturaInf"
        Me.RibbonspaziaturaInf.SmallImage = My.Resources.Resources.paragraph_after
        Me.RibbonspaziaturaInf.Tag = "66"
        Me.RibbonspaziaturaInf.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup10)
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup11)
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup1)
        Me.RibbonTab2.Name = "RibbonTab2"
        Me.RibbonTab2.Tag = "40"
        Me.RibbonTab2.Text = "Visualizza"
        '
        'RibbonGroup10
        '
        Me.RibbonGroup10.Items.Add(Me.ButtonPaginaIntera)
        Me.RibbonGroup10.Items.Add(Me.ButtonLayStampa)
        Me.RibbonGroup10.Items.Add(Me.ButtonIntestazionePiepagina)
        Me.RibbonGroup10.Items.Add(Me.ButtonFooter)
        Me.RibbonGroup10.Name = "RibbonGroup10"
        Me.RibbonGroup10.Tag = "10"
        Me.RibbonGroup10.Text = "Documento"
        '
        'ButtonPaginaIntera
        '
        Me.ButtonPaginaIntera.LargeImage = My.Resources.Resources.ViewDraftView
        Me.ButtonPaginaIntera.Name = "ButtonPaginaIntera"
        Me.ButtonPaginaIntera.Tag = "12"
        Me.ButtonPaginaIntera.Text = "Bozza"
        '
        'ButtonLayStampa
        '
        Me.ButtonLayStampa.LargeImage = My.Resources.Resources.PrintPreviewWholePage
        Me.ButtonLayStampa.Name = "ButtonLayStampa"
        Me.ButtonLayStampa.Tag = "55"
        Me.ButtonLayStampa.Text = "Layout di stampa"
        '
        'ButtonIntestazionePiepagina
        '
        Me.ButtonIntestazionePiepagina.LargeImage = CType(resources.GetObject("ButtonIntestazionePiepagina.LargeImage"), System.Drawing.Image)
        Me.ButtonIntestazionePiepagina.Name = "ButtonIntestazionePiepagina"
        Me.ButtonIntestazionePiepagina.Tag = "77"
        Me.ButtonIntestazionePiepagina.Text = "Intestazione"
        '
        'ButtonFooter
        '
        Me.ButtonFooter.LargeImage = CType(resources.GetObject("ButtonFooter.LargeImage"), System.Drawing.Image)
        Me.ButtonFooter.Name = "ButtonFooter"
        Me.ButtonFooter.Tag = "78"
        Me.ButtonFooter.Text = "Piè di pagina"
        '
        'RibbonGroup11
        '
        Me.RibbonGroup11.Items.Add(Me.RibbonBarraDiStato)
        Me.RibbonGroup11.Items.Add(Me.RibbonRighello)
        Me.RibbonGroup11.Name = "RibbonGroup11"
        Me.RibbonGroup11.Tag = "15"
        Me.RibbonGroup11.Text = "Mostra nascondi"
        '
        'RibbonBarraDiStato
        '
        Me.RibbonBarraDiStato.Name = "RibbonBarraDiStato"
        Me.RibbonBarraDiStato.Tag = "14"
        Me.RibbonBarraDiStato.Text = "Barra di stato"
        '
        'RibbonRighello
        '
        Me.RibbonRighello.Checked = True
        Me.RibbonRighello.Name = "RibbonRighello"
        Me.RibbonRighello.Tag = "13"
        Me.RibbonRighello.Text = "Righello"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.RibbonZoom100)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator4)
        Me.RibbonGroup1.Items.Add(Me.RibbonZoom)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator5)
        Me.RibbonGroup1.Items.Add(Me.RibbonToolBar3)
        Me.RibbonGroup1.Items.Add(Me.ZoomTracker)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Tag = "40"
        Me.RibbonGroup1.Text = "Visualizza"
        '
        'RibbonZoom100
        '
        Me.RibbonZoom100.LargeImage = My.Resources.Resources.ZoomOptionsMenu
        Me.RibbonZoom100.Name = "RibbonZoom100"
        Me.RibbonZoom100.Tag = "42"
        Me.RibbonZoom100.Text = "100%"
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.Name = "RibbonSeparator4"
        '
        'RibbonZoom
        '
        Me.RibbonZoom.LargeImage = My.Resources.Resources.ZoomCurrent100
        Me.RibbonZoom.Name = "RibbonZoom"
        Me.RibbonZoom.Tag = "41"
        Me.RibbonZoom.Text = "100%"
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.Name = "RibbonSeparator5"
        '
        'RibbonToolBar3
        '
        Me.RibbonToolBar3.Name = "RibbonToolBar3"
        '
        'ZoomTracker
        '
        Me.ZoomTracker.Maximum = 400
        Me.ZoomTracker.Minimum = 10
        Me.ZoomTracker.Name = "ZoomTracker"
        Me.ZoomTracker.Value = 100
        '
        'TabTabella_
        '
        Me.TabTabella_.Groups.Add(Me.RibbonGroup2)
        Me.TabTabella_.Groups.Add(Me.RibbonGroup3)
        Me.TabTabella_.Groups.Add(Me.RibbonGroup4)
        Me.TabTabella_.Groups.Add(Me.RibbonGroup5)
        Me.TabTabella_.Groups.Add(Me.RibbonGroup6)
        Me.TabTabella_.Name = "TabTabella_"
        Me.TabTabella_.Tag = "123"
        Me.TabTabella_.Text = "Tabella"
        Me.TabTabella_.Visible = False
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Items.Add(Me.ButtonSelTabella)
        Me.RibbonGroup2.Items.Add(Me.ButtonSelRiga)
        Me.RibbonGroup2.Items.Add(Me.ButtonSelCella)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.Tag = "127"
        Me.RibbonGroup2.Text = "Seleziona"
        '
        'ButtonSelTabella
        '
        Me.ButtonSelTabella.Name = "ButtonSelTabella"
        Me.ButtonSelTabella.SmallImage = CType(resources.GetObject("ButtonSelTabella.SmallImage"), System.Drawing.Image)
        Me.ButtonSelTabella.Tag = "124"
        Me.ButtonSelTabella.Text = "Seleziona tabella"
        '
        'ButtonSelRiga
        '
        Me.ButtonSelRiga.Name = "ButtonSelRiga"
        Me.ButtonSelRiga.SmallImage = CType(resources.GetObject("ButtonSelRiga.SmallImage"), System.Drawing.Image)
        Me.ButtonSelRiga.Text = "Seleziona riga"
        '
        'ButtonSelCella
        '
        Me.ButtonSelCella.Name = "ButtonSelCella"
        Me.ButtonSelCella.SmallImage = CType(resources.GetObject("ButtonSelCella.SmallImage"), System.Drawing.Image)
        Me.ButtonSelCella.Tag = "126"
        Me.ButtonSelCella.Text = "Seleziona cella"
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.Items.Add(Me.ButtonEliminaTabella)
        Me.RibbonGroup3.Items.Add(Me.ButtonEliminaRiga)
        Me.RibbonGroup3.Items.Add(Me.ButtonEliminaColonna)
        Me.RibbonGroup3.Name = "RibbonGroup3"
        Me.RibbonGroup3.Tag = "108"
        Me.RibbonGroup3.Text = "Elimna"
        '
        'ButtonEliminaTabella
        '
        Me.ButtonEliminaTabella.Name = "ButtonEliminaTabella"
        Me.ButtonEliminaTabella.SmallImage = CType(resources.GetObject("ButtonEliminaTabella.SmallImage"), System.Drawing.Image)
        Me.ButtonEliminaTabella.Tag = "129"
        Me.ButtonEliminaTabella.Text = "Elimina tabella"
        '
        'ButtonEliminaRiga
        '
        Me.ButtonEliminaRiga.Name = "ButtonEliminaRiga"
        Me.ButtonEliminaRiga.SmallImage = CType(resources.GetObject("ButtonEliminaRiga.SmallImage"), System.Drawing.Image)
        Me.ButtonEliminaRiga.Tag = "130"
        Me.ButtonEliminaRiga.Text = "Elimna riga"
        '
        'ButtonEliminaColonna
        '
        Me.ButtonEliminaColonna.Name = "ButtonEliminaColonna"
        Me.ButtonEliminaColonna.SmallImage = CType(resources.GetObject("ButtonEliminaColonna.SmallImage"), System.Drawing.Image)
        Me.ButtonEliminaColonna.Tag = "131"
        Me.ButtonEliminaColonna.Text = "Elimina colonna"
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.Items.Add(Me.ButtonInsColonnaSx)
        Me.RibbonGroup4.Items.Add(Me.ButtonInsColonnaDx)
        Me.RibbonGroup4.Items.Add(Me.RibbonLabel1)
        Me.RibbonGroup4.Items.Add(Me.ButtonInsRigaUP)
        Me.RibbonGroup4.Items.Add(Me.ButtonInsertRigaDown)
        Me.RibbonGroup4.Items.Add(Me.RibbonLabel2)
        Me.RibbonGroup4.Name = "RibbonGroup4"
        Me.RibbonGroup4.Tag = "132"
        Me.RibbonGroup4.Text = "Inserisci"
        '
        'ButtonInsColonnaSx
        '
        Me.ButtonInsColonnaSx.Name = "ButtonInsColonnaSx"
        Me.ButtonInsColonnaSx.SmallImage = CType(resources.GetObject("ButtonInsColonnaSx.SmallImage"), System.Drawing.Image)
        Me.ButtonInsColonnaSx.Tag = "133"
        Me.ButtonInsColonnaSx.Text = "Inserisci colonna a sinistra"
        '
        'ButtonInsColonnaDx
        '
        Me.ButtonInsColonnaDx.Name = "ButtonInsColonnaDx"
        Me.ButtonInsColonnaDx.SmallImage = CType(resources.GetObject("ButtonInsColonnaDx.SmallImage"), System.Drawing.Image)
        Me.ButtonInsColonnaDx.Tag = "134"
        Me.ButtonInsColonnaDx.Text = "Inserisci colonna a destra"
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.Name = "RibbonLabel1"
        '
        'ButtonInsRigaUP
        '
        Me.ButtonInsRigaUP.Name = "ButtonInsRigaUP"
        Me.ButtonInsRigaUP.SmallImage = CType(resources.GetObject("ButtonInsRigaUP.SmallImage"), System.Drawing.Image)
        Me.ButtonInsRigaUP.Tag = "135"
        Me.ButtonInsRigaUP.Text = "Inserisci riga sopra"
        '
        'ButtonInsertRigaDown
        '
        Me.ButtonInsertRigaDown.Name = "ButtonInsertRigaDown"
        Me.ButtonInsertRigaDown.SmallImage = CType(resources.GetObject("ButtonInsertRigaDown.SmallImage"), System.Drawing.Image)
        Me.ButtonInsertRigaDown.Tag = "136"
        Me.ButtonInsertRigaDown.Text = "Inserisci riga sotto"
        '
        'RibbonLabel2
        '
        Me.RibbonLabel2.Name = "RibbonLabel2"
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Items.Add(Me.ToggleGriglia)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.Tag = "137"
        Me.RibbonGroup5.Text = "Vista"
        '
        'ToggleGriglia
        '
        Me.ToggleGriglia.LargeImage = CType(resources.GetObject("ToggleGriglia.LargeImage"), System.Drawing.Image)
        Me.ToggleGriglia.Name = "ToggleGriglia"
        Me.ToggleGriglia.Tag = "138"
        Me.ToggleGriglia.Text = "Griglia"
        '
        'RibbonGroup6
        '
        Me.RibbonGroup6.Items.Add(Me.RibbonButton3)
        Me.RibbonGroup6.Name = "RibbonGroup6"
        Me.RibbonGroup6.Tag = "139"
        Me.RibbonGroup6.Text = "Proprietà"
        '
        'RibbonButton3
        '
        Me.RibbonButton3.LargeImage = CType(resources.GetObject("RibbonButton3.LargeImage"), System.Drawing.Image)
        Me.RibbonButton3.Name = "RibbonButton3"
        Me.RibbonButton3.Tag = "140"
        Me.RibbonButton3.Text = "Proprietà tabella"
        '
        'RibbonTopToolBar1
        '
        Me.RibbonTopToolBar1.Name = "RibbonTopToolBar1"
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.C1SuperTooltip1.RightToLeft = System.Windows.Forms.RightToLeft.Inherit
        Me.C1ThemeController1.SetTheme(Me.C1SuperTooltip1, "(default)")
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelPage)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelLanguage)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 672)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLayout)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonBozza)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonWeb)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabelZoom)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonZoomTracker)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonSeparator13)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton4)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonSeparator3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(1257, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "(default)")
        '
        'RibbonLabelPage
        '
        Me.RibbonLabelPage.MaxTextWidth = 15
        Me.RibbonLabelPage.MinTextWidth = 15
        Me.RibbonLabelPage.Name = "RibbonLabelPage"
        Me.RibbonLabelPage.Text = "1"
        '
        'RibbonLabelLanguage
        '
        Me.RibbonLabelLanguage.MaxTextWidth = 15
        Me.RibbonLabelLanguage.MinTextWidth = 15
        Me.RibbonLabelLanguage.Name = "RibbonLabelLanguage"
        Me.RibbonLabelLanguage.Text = "IT"
        '
        'RibbonLayout
        '
        Me.RibbonLayout.Name = "RibbonLayout"
        Me.RibbonLayout.SmallImage = My.Resources.Resources.Print_Lay
        Me.RibbonLayout.Text = "     "
        '
        'RibbonBozza
        '
        Me.RibbonBozza.Name = "RibbonBozza"
        Me.RibbonBozza.SmallImage = My.Resources.Resources.full_scree_reading
        Me.RibbonBozza.Text = "     "
        '
        'RibbonWeb
        '
        Me.RibbonWeb.Name = "RibbonWeb"
        Me.RibbonWeb.SmallImage = My.Resources.Resources.web_layout
        Me.RibbonWeb.Text = "     "
        '
        'RibbonLabelZoom
        '
        Me.RibbonLabelZoom.Name = "RibbonLabelZoom"
        Me.RibbonLabelZoom.Text = "100%"
        '
        'RibbonZoomTracker
        '
        Me.RibbonZoomTracker.Maximum = 400
        Me.RibbonZoomTracker.Minimum = 10
        Me.RibbonZoomTracker.Name = "RibbonZoomTracker"
        Me.RibbonZoomTracker.Value = 100
        '
        'RibbonSeparator13
        '
        Me.RibbonSeparator13.Name = "RibbonSeparator13"
        '
        'RibbonButton4
        '
        Me.RibbonButton4.Name = "RibbonButton4"
        Me.RibbonButton4.SmallImage = CType(resources.GetObject("RibbonButton4.SmallImage"), System.Drawing.Image)
        Me.RibbonButton4.Text = "DORMETO"
        '
        'RibbonSeparator3
        '
        Me.RibbonSeparator3.Name = "RibbonSeparator3"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Visible = True
        '
        'FormOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1257, 694)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.RulerBar2)
        Me.Controls.Add(Me.Ribbon)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormOutput"
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Custom
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.C1ToolBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1ToolBar1.ResumeLayout(False)
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.Ribbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
