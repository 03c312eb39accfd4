Partial Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.C1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.RibbonButtonREsci = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonRNuovo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator12 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonRApri = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator10 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonApriCartellaPrincipale = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator13 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonRSalva = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonRSalvaConNome = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator17 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonInvioEmail = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator14 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonREsportaRtf = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonBottomToolBar1 = New C1.Win.C1Ribbon.RibbonBottomToolBar()
        Me.RibbonConfigToolBar1 = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.RibbonQat1 = New C1.Win.C1Ribbon.RibbonQat()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup3 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonNuovo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator8 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonApri = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator16 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonSalva = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonSalvaConNome = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator15 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonEsci = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator20 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.Rbt_Geodropbox = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup4 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonDatiGenerali = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonDatiStudioTecnico = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup6 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonCarattereTitolo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonCarattereTesti = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonComboBoxPosizioneLegenda = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonColorPickerColorePrimaRiga = New C1.Win.C1Ribbon.RibbonColorPicker()
        Me.RibbonColorPickerColoreCorpo = New C1.Win.C1Ribbon.RibbonColorPicker()
        Me.RibbonSeparator11 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonCheckBoxIncludiRelazione = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.RibbonCheckBox1 = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.RibbonSeparator18 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonEsportaRtf = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup5 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonEsportaAltriSoftware = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonEsportaSpettro = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup7 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonTestConnessione = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonProxy = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonCheckBoxEcpect100Continue = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.RibbonTab2 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup2 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ButtonHelpInLinea = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator3 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton7 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator4 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonVersioneEControllo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator5 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton6 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator7 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ButtonDormeToOnline = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator6 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonSuggerimento = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator19 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ButtonInfoProgramma = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator9 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ButtonRegistrazione = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton4 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTopToolBar1 = New C1.Win.C1Ribbon.RibbonTopToolBar()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.C1ButtonCalcola = New C1.Win.C1Input.C1Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica = New C1.Win.C1Input.C1TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxClasseUso = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxVitaNominale = New System.Windows.Forms.ComboBox()
        Me.C1TextBoxCu = New C1.Win.C1Input.C1TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxInterpolazione = New System.Windows.Forms.ComboBox()
        Me.C1TextBoxLngCalcolo = New C1.Win.C1Input.C1TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.C1TextBoxLatCalcolo = New C1.Win.C1Input.C1TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.groupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RadioButtonIsole = New System.Windows.Forms.RadioButton()
        Me.RadioButtonReticolo = New System.Windows.Forms.RadioButton()
        Me.C1TextBoxAlt = New C1.Win.C1Input.C1TextBox()
        Me.C1TextBoxLng = New C1.Win.C1Input.C1TextBox()
        Me.C1TextBoxLat = New C1.Win.C1Input.C1TextBox()
        Me.C1TextBoxVia = New C1.Win.C1Input.C1TextBox()
        Me.ComboBoxDatum = New System.Windows.Forms.ComboBox()
        Me.C1ButtonCercaZona = New C1.Win.C1Input.C1Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label55 = New System.Windows.Forms.Label()
        Me.label70 = New System.Windows.Forms.Label()
        Me.label67 = New System.Windows.Forms.Label()
        Me.label21 = New System.Windows.Forms.Label()
        Me.label20 = New System.Windows.Forms.Label()
        Me.ComboBoxIsola = New System.Windows.Forms.ComboBox()
        Me.C1DockingTabPageParametriSismiciSito = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1FlexGridSsCcSt = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.C1ButtonVisualizzaSpettri = New C1.Win.C1Input.C1Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CheckBoxParatie2018 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMuriDiSostegno = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFrontiscavoRilevati = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMuriDiSostegno2018 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CheckBoxStabilitaPendiiFondazioni = New System.Windows.Forms.CheckBox()
        Me.CheckBoxParatie = New System.Windows.Forms.CheckBox()
        Me.C1TextBoxHParatia = New C1.Win.C1Input.C1TextBox()
        Me.C1TextBoxUs = New C1.Win.C1Input.C1TextBox()
        Me.CheckBoxMuriSostegnoNoSpostamenti = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ComboBoxCategoriaSottosuolo = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBoxCategoriaTopografica = New System.Windows.Forms.ComboBox()
        Me.C1DockingTabPageSpettri = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.C1TextBoxSpettriNote = New C1.Win.C1Input.C1TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGridSpettriProgetto = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1Button1 = New C1.Win.C1Input.C1Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.C1TextBoxkv = New C1.Win.C1Input.C1TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.C1TextBoxkHi = New C1.Win.C1Input.C1TextBox()
        Me.C1ButtonStimaT = New C1.Win.C1Input.C1Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.C1TextBoxPeriodoRiferimento = New C1.Win.C1Input.C1TextBox()
        Me.ComboBoxStatoLimiteProgetto = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.C1TextBoxQV = New C1.Win.C1Input.C1TextBox()
        Me.LabelEtaV = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.C1TextBoxEtaV = New C1.Win.C1Input.C1TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.C1TextBoxQH = New C1.Win.C1Input.C1TextBox()
        Me.LabelEtaH = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.C1TextBoxEtaH = New C1.Win.C1Input.C1TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelEta = New System.Windows.Forms.Label()
        Me.LabelSmorz = New System.Windows.Forms.Label()
        Me.C1TextBoxSmorz = New C1.Win.C1Input.C1TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C1TextBoxEta = New C1.Win.C1Input.C1TextBox()
        Me.C1DockingTabPageStoriaSismica = New C1.Win.C1Command.C1DockingTabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.C1TextBoxDesc = New C1.Win.C1Input.C1TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C1TextBoxLink = New C1.Win.C1Input.C1TextBox()
        Me.C1ButtonVisualizzaStoriaSismica = New C1.Win.C1Input.C1Button()
        Me.CheckBoxIncludiRelazione = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.C1DockingTabStoriaSismica = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1DockingTabPage4 = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1DockingTabPage5 = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.C1FlexGridRisProgetto = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGridRisSpettroV = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGridRisSpettroH = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1DockingTab2 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1WebChartProgettoH = New C1.Win.C1Chart.C1Chart()
        Me.C1DockingTabPage6 = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1WebChartProgettoV = New C1.Win.C1Chart.C1Chart()
        Me.C1WebChartVER = New C1.Win.C1Chart.C1Chart()
        Me.C1WebChartHOR = New C1.Win.C1Chart.C1Chart()
        Me.ControlWebBrowser2 = New Dormeto.WebBrowser.GSControlWebBrowser()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.C1ContextMenu1 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandSelezionaTutto = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandCopia = New C1.Win.C1Command.C1Command()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.C1ContextMenuGrafici = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.MDILabelDescrizione = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonTextBox1 = New C1.Win.C1Ribbon.RibbonTextBox()
        Me.RibbonLabelVersione = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButtonHelp = New C1.Win.C1Ribbon.RibbonButton()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerDemo = New System.Windows.Forms.Timer(Me.components)
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.C1ButtonCalcola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxPeriodoRiferimentoAzioneSismica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.C1TextBoxCu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxLngCalcolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxLatCalcolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox6.SuspendLayout()
        CType(Me.C1TextBoxAlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxLng, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxLat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxVia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ButtonCercaZona, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPageParametriSismiciSito.SuspendLayout()
        CType(Me.C1FlexGridSsCcSt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.C1ButtonVisualizzaSpettri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.C1TextBoxHParatia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxUs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPageSpettri.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.C1TextBoxSpettriNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.C1FlexGridSpettriProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Button1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxkv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxkHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ButtonStimaT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxPeriodoRiferimento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxQV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxEtaV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxQH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxEtaH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1TextBoxSmorz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxEta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPageStoriaSismica.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.C1TextBoxDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ButtonVisualizzaStoriaSismica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTabStoriaSismica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabStoriaSismica.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        CType(Me.C1FlexGridRisProgetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridRisSpettroV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGridRisSpettroH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab2.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        CType(Me.C1WebChartProgettoH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage6.SuspendLayout()
        CType(Me.C1WebChartProgettoV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1WebChartVER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1WebChartHOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.C1Ribbon1.AutoSizeElement = CType(1, C1.Framework.AutoSizeElement)
        Me.C1Ribbon1.BottomToolBarHolder = Me.RibbonBottomToolBar1
        Me.C1Ribbon1.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.C1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.C1Ribbon1.Name = "C1Ribbon1"
        Me.C1Ribbon1.QatHolder = Me.RibbonQat1
        Me.C1Ribbon1.Size = New System.Drawing.Size(1366, 146)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.C1ThemeController1.SetTheme(Me.C1Ribbon1, "(default)")
        Me.C1Ribbon1.TopToolBarHolder = Me.RibbonTopToolBar1
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.BottomPaneItems.Add(Me.RibbonButtonREsci)
        Me.RibbonApplicationMenu1.LargeImage = My.Resources.Resources.Parametrisismici_24x24
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonRNuovo)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator12)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonRApri)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator10)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonApriCartellaPrincipale)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator13)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonRSalva)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonRSalvaConNome)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator17)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonInvioEmail)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator14)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonREsportaRtf)
        Me.RibbonApplicationMenu1.Name = "RibbonApplicationMenu1"
        Me.RibbonApplicationMenu1.Text = "File"
        '
        'RibbonButtonREsci
        '
        Me.RibbonButtonREsci.Name = "RibbonButtonREsci"
        Me.RibbonButtonREsci.SmallImage = My.Resources.Resources.FileExit1
        Me.RibbonButtonREsci.Text = "Esci"
        '
        'RibbonButtonRNuovo
        '
        Me.RibbonButtonRNuovo.LargeImage = CType(resources.GetObject("RibbonButtonRNuovo.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonRNuovo.Name = "RibbonButtonRNuovo"
        Me.RibbonButtonRNuovo.Text = "Nuovo"
        '
        'RibbonSeparator12
        '
        Me.RibbonSeparator12.Name = "RibbonSeparator12"
        '
        'RibbonButtonRApri
        '
        Me.RibbonButtonRApri.LargeImage = My.Resources.Resources.GroupContentTypeWorkflowsEdit
        Me.RibbonButtonRApri.Name = "RibbonButtonRApri"
        Me.RibbonButtonRApri.Text = "Apri"
        '
        'RibbonSeparator10
        '
        Me.RibbonSeparator10.Name = "RibbonSeparator10"
        '
        'RibbonButtonApriCartellaPrincipale
        '
        Me.RibbonButtonApriCartellaPrincipale.LargeImage = My.Resources.Resources.OpenMainFolder
        Me.RibbonButtonApriCartellaPrincipale.Name = "RibbonButtonApriCartellaPrincipale"
        Me.RibbonButtonApriCartellaPrincipale.Text = "Apri cartella principale..."
        '
        'RibbonSeparator13
        '
        Me.RibbonSeparator13.Name = "RibbonSeparator13"
        '
        'RibbonButtonRSalva
        '
        Me.RibbonButtonRSalva.LargeImage = My.Resources.Resources.SaveBusinessDataCatalogModel
        Me.RibbonButtonRSalva.Name = "RibbonButtonRSalva"
        Me.RibbonButtonRSalva.Text = "Salva"
        '
        'RibbonButtonRSalvaConNome
        '
        Me.RibbonButtonRSalvaConNome.LargeImage = My.Resources.Resources.SaveAttachAs
        Me.RibbonButtonRSalvaConNome.Name = "RibbonButtonRSalvaConNome"
        Me.RibbonButtonRSalvaConNome.Text = "Salva con nome..."
        '
        'RibbonSeparator17
        '
        Me.RibbonSeparator17.Name = "RibbonSeparator17"
        '
        'RibbonButtonInvioEmail
        '
        Me.RibbonButtonInvioEmail.LargeImage = My.Resources.Resources.SendNotesAsAttachment
        Me.RibbonButtonInvioEmail.Name = "RibbonButtonInvioEmail"
        Me.RibbonButtonInvioEmail.Text = "Invia email..."
        '
        'RibbonSeparator14
        '
        Me.RibbonSeparator14.Name = "RibbonSeparator14"
        '
        'RibbonButtonREsportaRtf
        '
        Me.RibbonButtonREsportaRtf.LargeImage = My.Resources.Resources.DropCapOptionsDialog
        Me.RibbonButtonREsportaRtf.Name = "RibbonButtonREsportaRtf"
        Me.RibbonButtonREsportaRtf.Text = "Genera relazione..."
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
        Me.RibbonQat1.Name = "RibbonQat1"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup3)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup4)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup6)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup1)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup5)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup7)
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Text = "Home"
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonNuovo)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator8)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonApri)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator16)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonSalva)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonSalvaConNome)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator15)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonEsci)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator20)
        Me.RibbonGroup3.Items.Add(Me.Rbt_Geodropbox)
        Me.RibbonGroup3.Name = "RibbonGroup3"
        Me.RibbonGroup3.Text = "File"
        '
        'RibbonButtonNuovo
        '
        Me.RibbonButtonNuovo.LargeImage = My.Resources.Resources.FileNew
        Me.RibbonButtonNuovo.Name = "RibbonButtonNuovo"
        Me.RibbonButtonNuovo.Text = "Nuovo"
        '
        'RibbonSeparator8
        '
        Me.RibbonSeparator8.Name = "RibbonSeparator8"
        '
        'RibbonButtonApri
        '
        Me.RibbonButtonApri.LargeImage = My.Resources.Resources.GroupContentTypeWorkflowsEdit
        Me.RibbonButtonApri.Name = "RibbonButtonApri"
        Me.RibbonButtonApri.Text = "Apri"
        '
        'RibbonSeparator16
        '
        Me.RibbonSeparator16.Name = "RibbonSeparator16"
        '
        'RibbonButtonSalva
        '
        Me.RibbonButtonSalva.LargeImage = My.Resources.Resources.SaveBusinessDataCatalogModel
        Me.RibbonButtonSalva.Name = "RibbonButtonSalva"
        Me.RibbonButtonSalva.SmallImage = My.Resources.Resources.SaveBusinessDataCatalogModel1
        Me.RibbonButtonSalva.Text = "Salva"
        '
        'RibbonButtonSalvaConNome
        '
        Me.RibbonButtonSalvaConNome.LargeImage = My.Resources.Resources.SaveObjectAs
        Me.RibbonButtonSalvaConNome.Name = "RibbonButtonSalvaConNome"
        Me.RibbonButtonSalvaConNome.Text = "Salva con nome..."
        '
        'RibbonSeparator15
        '
        Me.RibbonSeparator15.Name = "RibbonSeparator15"
        Me.RibbonSeparator15.Visible = False
        '
        'RibbonButtonEsci
        '
        Me.RibbonButtonEsci.LargeImage = CType(resources.GetObject("RibbonButtonEsci.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonEsci.Name = "RibbonButtonEsci"
        Me.RibbonButtonEsci.Text = "Esci"
        Me.RibbonButtonEsci.Visible = False
        '
        'RibbonSeparator20
        '
        Me.RibbonSeparator20.Name = "RibbonSeparator20"
        '
        'Rbt_Geodropbox
        '
        Me.Rbt_Geodropbox.LargeImage = My.Resources.Resources.gdbico__4_
        Me.Rbt_Geodropbox.Name = "Rbt_Geodropbox"
        Me.Rbt_Geodropbox.SmallImage = CType(resources.GetObject("Rbt_Geodropbox.SmallImage"), System.Drawing.Image)
        Me.Rbt_Geodropbox.Text = "Geodropbox"
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.Items.Add(Me.RibbonButtonDatiGenerali)
        Me.RibbonGroup4.Items.Add(Me.RibbonButtonDatiStudioTecnico)
        Me.RibbonGroup4.Name = "RibbonGroup4"
        Me.RibbonGroup4.Text = "Dati generali"
        '
        'RibbonButtonDatiGenerali
        '
        Me.RibbonButtonDatiGenerali.LargeImage = My.Resources.Resources.GroupPivotTableLayout
        Me.RibbonButtonDatiGenerali.Name = "RibbonButtonDatiGenerali"
        Me.RibbonButtonDatiGenerali.Text = "Dati generali"
        '
        'RibbonButtonDatiStudioTecnico
        '
        Me.RibbonButtonDatiStudioTecnico.LargeImage = My.Resources.Resources.AddUserToPermissionGroup
        Me.RibbonButtonDatiStudioTecnico.Name = "RibbonButtonDatiStudioTecnico"
        Me.RibbonButtonDatiStudioTecnico.Text = "Dati studio tecnico"
        '
        'RibbonGroup6
        '
        Me.RibbonGroup6.Items.Add(Me.RibbonButtonCarattereTitolo)
        Me.RibbonGroup6.Items.Add(Me.RibbonButtonCarattereTesti)
        Me.RibbonGroup6.Items.Add(Me.RibbonComboBoxPosizioneLegenda)
        Me.RibbonGroup6.Name = "RibbonGroup6"
        Me.RibbonGroup6.Text = "Formato"
        '
        'RibbonButtonCarattereTitolo
        '
        Me.RibbonButtonCarattereTitolo.Name = "RibbonButtonCarattereTitolo"
        Me.RibbonButtonCarattereTitolo.SmallImage = My.Resources.Resources.FontSchemes
        Me.RibbonButtonCarattereTitolo.Text = "Carattere titolo grafico"
        '
        'RibbonButtonCarattereTesti
        '
        Me.RibbonButtonCarattereTesti.Name = "RibbonButtonCarattereTesti"
        Me.RibbonButtonCarattereTesti.SmallImage = My.Resources.Resources.FontSchemes
        Me.RibbonButtonCarattereTesti.Text = "CarattereTesti"
        '
        'RibbonComboBoxPosizioneLegenda
        '
        Me.RibbonComboBoxPosizioneLegenda.DropDownStyle = CType(1, C1.Win.C1Ribbon.RibbonComboBoxStyle)
        Me.RibbonComboBoxPosizioneLegenda.Label = "Posizione legenda"
        Me.RibbonComboBoxPosizioneLegenda.MaxDropDownItems = 4
        Me.RibbonComboBoxPosizioneLegenda.Name = "RibbonComboBoxPosizioneLegenda"
        Me.RibbonComboBoxPosizioneLegenda.SupportedGroupSizing = CType(1, C1.Win.C1Ribbon.SupportedGroupSizing)
        Me.RibbonComboBoxPosizioneLegenda.TextAreaWidth = 40
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.RibbonColorPickerColorePrimaRiga)
        Me.RibbonGroup1.Items.Add(Me.RibbonColorPickerColoreCorpo)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator11)
        Me.RibbonGroup1.Items.Add(Me.RibbonCheckBoxIncludiRelazione)
        Me.RibbonGroup1.Items.Add(Me.RibbonCheckBox1)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator18)
        Me.RibbonGroup1.Items.Add(Me.RibbonButtonEsportaRtf)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Text = "Relazione"
        '
        'RibbonColorPickerColorePrimaRiga
        '
        Me.RibbonColorPickerColorePrimaRiga.Name = "RibbonColorPickerColorePrimaRiga"
        Me.RibbonColorPickerColorePrimaRiga.SmallImage = My.Resources.Resources.TableStyleRowHeaders
        Me.RibbonColorPickerColorePrimaRiga.Text = "Colore intestazione tabelle"
        '
        'RibbonColorPickerColoreCorpo
        '
        Me.RibbonColorPickerColoreCorpo.Name = "RibbonColorPickerColoreCorpo"
        Me.RibbonColorPickerColoreCorpo.SmallImage = My.Resources.Resources.DataTypeText
        Me.RibbonColorPickerColoreCorpo.Text = "Colore tabelle"
        '
        'RibbonSeparator11
        '
        Me.RibbonSeparator11.Name = "RibbonSeparator11"
        '
        'RibbonCheckBoxIncludiRelazione
        '
        Me.RibbonCheckBoxIncludiRelazione.Checked = True
        Me.RibbonCheckBoxIncludiRelazione.Name = "RibbonCheckBoxIncludiRelazione"
        Me.RibbonCheckBoxIncludiRelazione.Text = "Stampa relazione teorica"
        '
        'RibbonCheckBox1
        '
        Me.RibbonCheckBox1.Checked = True
        Me.RibbonCheckBox1.Name = "RibbonCheckBox1"
        Me.RibbonCheckBox1.Text = "Intestazione e piè di pagina"
        '
        'RibbonSeparator18
        '
        Me.RibbonSeparator18.Name = "RibbonSeparator18"
        '
        'RibbonButtonEsportaRtf
        '
        Me.RibbonButtonEsportaRtf.LargeImage = My.Resources.Resources.DropCapOptionsDialog
        Me.RibbonButtonEsportaRtf.Name = "RibbonButtonEsportaRtf"
        Me.RibbonButtonEsportaRtf.Text = "Genera relazione..."
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Items.Add(Me.RibbonButtonEsportaAltriSoftware)
        Me.RibbonGroup5.Items.Add(Me.RibbonButtonEsportaSpettro)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.Text = "Esporta"
        '
        'RibbonButtonEsportaAltriSoftware
        '
        Me.RibbonButtonEsportaAltriSoftware.LargeImage = My.Resources.Resources.CopyToFolder
        Me.RibbonButtonEsportaAltriSoftware.Name = "RibbonButtonEsportaAltriSoftware"
        Me.RibbonButtonEsportaAltriSoftware.Text = "Esporta per altri software Contoso"
        '
        'RibbonButtonEsportaSpettro
        '
        Me.RibbonButtonEsportaSpettro.LargeImage = My.Resources.Resources.ButtonTaskOfficeDiagnostic
        Me.RibbonButtonEsportaSpettro.Name = "RibbonButtonEsportaSpettro"
        Me.RibbonButtonEsportaSpettro.Text = "Esporta spettro..."
        '
        'RibbonGroup7
        '
        Me.RibbonGroup7.Items.Add(Me.RibbonButtonTestConnessione)
        Me.RibbonGroup7.Items.Add(Me.RibbonButtonProxy)
        Me.RibbonGroup7.Items.Add(Me.RibbonCheckBoxEcpect100Continue)
        Me.RibbonGroup7.Name = "RibbonGroup7"
        Me.RibbonGroup7.Text = "Connessione"
        '
        'RibbonButtonTestConnessione
        '
        Me.RibbonButtonTestConnessione.LargeImage = My.Resources.Resources.OutlookGlobe
        Me.RibbonButtonTestConnessione.Name = "RibbonButtonTestConnessione"
        Me.RibbonButtonTestConnessione.Text = "Test connessione"
        '
        'RibbonButtonProxy
        '
        Me.RibbonButtonProxy.LargeImage = My.Resources.Resources.Connections
        Me.RibbonButtonProxy.Name = "RibbonButtonProxy"
        Me.RibbonButtonProxy.Text = "Impostazioni proxy..."
        '
        'RibbonCheckBoxEcpect100Continue
        '
        Me.RibbonCheckBoxEcpect100Continue.Name = "RibbonCheckBoxEcpect100Continue"
        Me.RibbonCheckBoxEcpect100Continue.Text = "Expect Continue"
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup2)
        Me.RibbonTab2.Name = "RibbonTab2"
        Me.RibbonTab2.Text = "Help"
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Items.Add(Me.ButtonHelpInLinea)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator3)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton7)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator4)
        Me.RibbonGroup2.Items.Add(Me.RibbonButtonVersioneEControllo)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator5)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton6)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator7)
        Me.RibbonGroup2.Items.Add(Me.ButtonDormeToOnline)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator6)
        Me.RibbonGroup2.Items.Add(Me.RibbonButtonSuggerimento)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator19)
        Me.RibbonGroup2.Items.Add(Me.ButtonInfoProgramma)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator9)
        Me.RibbonGroup2.Items.Add(Me.ButtonRegistrazione)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator1)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton3)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator2)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton4)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.Text = "Help"
        '
        'ButtonHelpInLinea
        '
        Me.ButtonHelpInLinea.LargeImage = My.Resources.Resources.CLViewDialogHelpID
        Me.ButtonHelpInLinea.Name = "ButtonHelpInLinea"
        Me.ButtonHelpInLinea.Text = "Help"
        '
        'RibbonSeparator3
        '
        Me.RibbonSeparator3.Name = "RibbonSeparator3"
        '
        'RibbonButton7
        '
        Me.RibbonButton7.LargeImage = My.Resources.Resources.SuggestPivot
        Me.RibbonButton7.Name = "RibbonButton7"
        Me.RibbonButton7.Text = "F.A.Q."
        Me.RibbonButton7.Visible = False
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.Name = "RibbonSeparator4"
        Me.RibbonSeparator4.Visible = False
        '
        'RibbonButtonVersioneEControllo
        '
        Me.RibbonButtonVersioneEControllo.Enabled = False
        Me.RibbonButtonVersioneEControllo.LargeImage = My.Resources.Resources.OpenTargetURL
        Me.RibbonButtonVersioneEControllo.Name = "RibbonButtonVersioneEControllo"
        Me.RibbonButtonVersioneEControllo.Text = "Versione e controllo aggiornamento"
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.Name = "RibbonSeparator5"
        '
        'RibbonButton6
        '
        Me.RibbonButton6.LargeImage = My.Resources.Resources.ContactCardShareNow
        Me.RibbonButton6.Name = "RibbonButton6"
        Me.RibbonButton6.Text = "Supporto"
        '
        'RibbonSeparator7
        '
        Me.RibbonSeparator7.Name = "RibbonSeparator7"
        '
        'ButtonDormeToOnline
        '
        Me.ButtonDormeToOnline.LargeImage = My.Resources.Resources.Dormeto_online
        Me.ButtonDormeToOnline.Name = "ButtonDormeToOnline"
        Me.ButtonDormeToOnline.Text = "Contoso online"
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.Name = "RibbonSeparator6"
        '
        'RibbonButtonSuggerimento
        '
        Me.RibbonButtonSuggerimento.LargeImage = My.Resources.Resources.Suggerimento___QuickSearchHasIMAddress
        Me.RibbonButtonSuggerimento.Name = "RibbonButtonSuggerimento"
        Me.RibbonButtonSuggerimento.Text = "Suggerimento"
        '
        'RibbonSeparator19
        '
        Me.RibbonSeparator19.Name = "RibbonSeparator19"
        '
        'ButtonInfoProgramma
        '
        Me.ButtonInfoProgramma.LargeImage = My.Resources.Resources.OutOfDateInvitation
        Me.ButtonInfoProgramma.Name = "ButtonInfoProgramma"
        Me.ButtonInfoProgramma.Text = "Informazioni sul programma"
        '
        'RibbonSeparator9
        '
        Me.RibbonSeparator9.Name = "RibbonSeparator9"
        '
        'ButtonRegistrazione
        '
        Me.ButtonRegistrazione.LargeImage = My.Resources.Resources.ContainerLock
        Me.ButtonRegistrazione.Name = "ButtonRegistrazione"
        Me.ButtonRegistrazione.Text = "Registrazione"
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.Name = "RibbonSeparator1"
        Me.RibbonSeparator1.Visible = False
        '
        'RibbonButton3
        '
        Me.RibbonButton3.LargeImage = My.Resources.Resources.contattaci
        Me.RibbonButton3.Name = "RibbonButton3"
        Me.RibbonButton3.Text = "Contattaci"
        Me.RibbonButton3.Visible = False
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        Me.RibbonSeparator2.Visible = False
        '
        'RibbonButton4
        '
        Me.RibbonButton4.LargeImage = My.Resources.Resources.Updates
        Me.RibbonButton4.Name = "RibbonButton4"
        Me.RibbonButton4.Text = "RSS"
        Me.RibbonButton4.Visible = False
        '
        'RibbonTopToolBar1
        '
        Me.RibbonTopToolBar1.Name = "RibbonTopToolBar1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 188)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1DockingTab1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(6)
        Me.SplitContainer1.Panel1MinSize = 358
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.C1Sizer1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ControlWebBrowser2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1312, 552)
        Me.SplitContainer1.SplitterDistance = 438
        Me.SplitContainer1.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.SplitContainer1, "(default)")
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.C1DockingTab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.C1DockingTab1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageParametriSismiciSito)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageSpettri)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageStoriaSismica)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.HotTrack = True
        Me.C1DockingTab1.Location = New System.Drawing.Point(6, 6)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.Size = New System.Drawing.Size(426, 540)
        Me.C1DockingTab1.TabIndex = 1
        Me.C1DockingTab1.TabSizeMode = CType(1, C1.Win.C1Command.TabSizeModeEnum)
        Me.C1DockingTab1.TabsShowFocusCues = False
        Me.C1DockingTab1.TabsSpacing = 2
        Me.C1DockingTab1.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1ThemeController1.SetTheme(Me.C1DockingTab1, "(default)")
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.GroupBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.groupBox6)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(24, 1)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(401, 538)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "Parametri sismici"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid1)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(401, 413)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parametri sismici"
        Me.C1ThemeController1.SetTheme(Me.GroupBox1, "(default)")
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1FlexGrid1.Location = New System.Drawing.Point(3, 151)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 21
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.ShowThemedHeaders = CType(1, C1.Win.C1FlexGrid.ShowThemedHeadersEnum)
        Me.C1FlexGrid1.Size = New System.Drawing.Size(395, 205)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 66
        Me.C1ThemeController1.SetTheme(Me.C1FlexGrid1, "(default)")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel2.Controls.Add(Me.C1ButtonCalcola)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.C1TextBoxPeriodoRiferimentoAzioneSismica)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(3, 356)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(395, 54)
        Me.Panel2.TabIndex = 70
        Me.C1ThemeController1.SetTheme(Me.Panel2, "(default)")
        '
        'C1ButtonCalcola
        '
        Me.C1ButtonCalcola.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.C1ButtonCalcola.Location = New System.Drawing.Point(288, 28)
        Me.C1ButtonCalcola.Name = "C1ButtonCalcola"
        Me.C1ButtonCalcola.Size = New System.Drawing.Size(75, 23)
        Me.C1ButtonCalcola.TabIndex = 65
        Me.C1ButtonCalcola.Text = "Calcola"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonCalcola, "(default)")
        Me.C1ButtonCalcola.UseVisualStyleBackColor = True
        Me.C1ButtonCalcola.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(37, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Periodo riferimento azione sismica"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'C1TextBoxPeriodoRiferimentoAzioneSismica
        '
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.Location = New System.Drawing.Point(288, 5)
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.Name = "C1TextBoxPeriodoRiferimentoAzioneSismica"
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.ReadOnly = True
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.Size = New System.Drawing.Size(73, 18)
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.TabIndex = 68
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.Tag = Nothing
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxPeriodoRiferimentoAzioneSismica, "(default)")
        Me.C1TextBoxPeriodoRiferimentoAzioneSismica.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBoxClasseUso)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ComboBoxVitaNominale)
        Me.Panel1.Controls.Add(Me.C1TextBoxCu)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.ComboBoxInterpolazione)
        Me.Panel1.Controls.Add(Me.C1TextBoxLngCalcolo)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.C1TextBoxLatCalcolo)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(395, 135)
        Me.Panel1.TabIndex = 69
        Me.C1ThemeController1.SetTheme(Me.Panel1, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(4, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Lat. (ED50)"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Classe dell'edificio"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'ComboBoxClasseUso
        '
        Me.ComboBoxClasseUso.BackColor = System.Drawing.Color.White
        Me.ComboBoxClasseUso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxClasseUso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxClasseUso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxClasseUso.FormattingEnabled = True
        Me.ComboBoxClasseUso.Location = New System.Drawing.Point(133, 29)
        Me.ComboBoxClasseUso.Name = "ComboBoxClasseUso"
        Me.ComboBoxClasseUso.Size = New System.Drawing.Size(207, 21)
        Me.ComboBoxClasseUso.TabIndex = 39
        Me.C1ThemeController1.SetTheme(Me.ComboBoxClasseUso, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(4, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Vita nominale"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'ComboBoxVitaNominale
        '
        Me.ComboBoxVitaNominale.BackColor = System.Drawing.Color.White
        Me.ComboBoxVitaNominale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVitaNominale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxVitaNominale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxVitaNominale.FormattingEnabled = True
        Me.ComboBoxVitaNominale.Location = New System.Drawing.Point(200, 77)
        Me.ComboBoxVitaNominale.Name = "ComboBoxVitaNominale"
        Me.ComboBoxVitaNominale.Size = New System.Drawing.Size(109, 21)
        Me.ComboBoxVitaNominale.TabIndex = 41
        Me.C1ThemeController1.SetTheme(Me.ComboBoxVitaNominale, "(default)")
        '
        'C1TextBoxCu
        '
        Me.C1TextBoxCu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxCu.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxCu.Location = New System.Drawing.Point(236, 53)
        Me.C1TextBoxCu.Name = "C1TextBoxCu"
        Me.C1TextBoxCu.ReadOnly = True
        Me.C1TextBoxCu.Size = New System.Drawing.Size(73, 18)
        Me.C1TextBoxCu.TabIndex = 64
        Me.C1TextBoxCu.Tag = Nothing
        Me.C1TextBoxCu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxCu, "(default)")
        Me.C1TextBoxCu.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(4, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Interpolazione"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(4, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 13)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "Coefficiente d'uso Cu"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'ComboBoxInterpolazione
        '
        Me.ComboBoxInterpolazione.BackColor = System.Drawing.Color.White
        Me.ComboBoxInterpolazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInterpolazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxInterpolazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxInterpolazione.FormattingEnabled = True
        Me.ComboBoxInterpolazione.Location = New System.Drawing.Point(200, 104)
        Me.ComboBoxInterpolazione.Name = "ComboBoxInterpolazione"
        Me.ComboBoxInterpolazione.Size = New System.Drawing.Size(109, 21)
        Me.ComboBoxInterpolazione.TabIndex = 43
        Me.C1ThemeController1.SetTheme(Me.ComboBoxInterpolazione, "(default)")
        '
        'C1TextBoxLngCalcolo
        '
        Me.C1TextBoxLngCalcolo.BackColor = System.Drawing.Color.White
        Me.C1TextBoxLngCalcolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxLngCalcolo.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxLngCalcolo.Location = New System.Drawing.Point(250, 3)
        Me.C1TextBoxLngCalcolo.Name = "C1TextBoxLngCalcolo"
        Me.C1TextBoxLngCalcolo.Size = New System.Drawing.Size(73, 18)
        Me.C1TextBoxLngCalcolo.TabIndex = 62
        Me.C1TextBoxLngCalcolo.Tag = Nothing
        Me.C1TextBoxLngCalcolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxLngCalcolo, "(default)")
        Me.C1TextBoxLngCalcolo.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(313, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "anni"
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'C1TextBoxLatCalcolo
        '
        Me.C1TextBoxLatCalcolo.BackColor = System.Drawing.Color.White
        Me.C1TextBoxLatCalcolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxLatCalcolo.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxLatCalcolo.Location = New System.Drawing.Point(91, 3)
        Me.C1TextBoxLatCalcolo.Name = "C1TextBoxLatCalcolo"
        Me.C1TextBoxLatCalcolo.Size = New System.Drawing.Size(73, 18)
        Me.C1TextBoxLatCalcolo.TabIndex = 61
        Me.C1TextBoxLatCalcolo.Tag = Nothing
        Me.C1TextBoxLatCalcolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxLatCalcolo, "(default)")
        Me.C1TextBoxLatCalcolo.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(163, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Long.(ED50)"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
        '
        'groupBox6
        '
        Me.groupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.groupBox6.Controls.Add(Me.Button1)
        Me.groupBox6.Controls.Add(Me.RadioButtonIsole)
        Me.groupBox6.Controls.Add(Me.RadioButtonReticolo)
        Me.groupBox6.Controls.Add(Me.C1TextBoxAlt)
        Me.groupBox6.Controls.Add(Me.C1TextBoxLng)
        Me.groupBox6.Controls.Add(Me.C1TextBoxLat)
        Me.groupBox6.Controls.Add(Me.C1TextBoxVia)
        Me.groupBox6.Controls.Add(Me.ComboBoxDatum)
        Me.groupBox6.Controls.Add(Me.C1ButtonCercaZona)
        Me.groupBox6.Controls.Add(Me.Label1)
        Me.groupBox6.Controls.Add(Me.label55)
        Me.groupBox6.Controls.Add(Me.label70)
        Me.groupBox6.Controls.Add(Me.label67)
        Me.groupBox6.Controls.Add(Me.label21)
        Me.groupBox6.Controls.Add(Me.label20)
        Me.groupBox6.Controls.Add(Me.ComboBoxIsola)
        Me.groupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.groupBox6.Location = New System.Drawing.Point(0, 0)
        Me.groupBox6.Margin = New System.Windows.Forms.Padding(8)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(401, 125)
        Me.groupBox6.TabIndex = 58
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "Coordinate"
        Me.C1ThemeController1.SetTheme(Me.groupBox6, "(default)")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(319, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 66
        Me.Button1.Text = "Button1"
        Me.C1ThemeController1.SetTheme(Me.Button1, "(default)")
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'RadioButtonIsole
        '
        Me.RadioButtonIsole.AutoSize = True
        Me.RadioButtonIsole.BackColor = System.Drawing.Color.Transparent
        Me.RadioButtonIsole.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonIsole.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.RadioButtonIsole.Location = New System.Drawing.Point(219, 13)
        Me.RadioButtonIsole.Name = "RadioButtonIsole"
        Me.RadioButtonIsole.Size = New System.Drawing.Size(47, 17)
        Me.RadioButtonIsole.TabIndex = 64
        Me.RadioButtonIsole.Text = "Isole"
        Me.C1ThemeController1.SetTheme(Me.RadioButtonIsole, "(default)")
        Me.RadioButtonIsole.UseVisualStyleBackColor = False
        '
        'RadioButtonReticolo
        '
        Me.RadioButtonReticolo.AutoSize = True
        Me.RadioButtonReticolo.BackColor = System.Drawing.Color.Transparent
        Me.RadioButtonReticolo.Checked = True
        Me.RadioButtonReticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonReticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.RadioButtonReticolo.Location = New System.Drawing.Point(11, 13)
        Me.RadioButtonReticolo.Name = "RadioButtonReticolo"
        Me.RadioButtonReticolo.Size = New System.Drawing.Size(152, 17)
        Me.RadioButtonReticolo.TabIndex = 63
        Me.RadioButtonReticolo.TabStop = True
        Me.RadioButtonReticolo.Text = "Reticolo territorio nazionale"
        Me.C1ThemeController1.SetTheme(Me.RadioButtonReticolo, "(default)")
        Me.RadioButtonReticolo.UseVisualStyleBackColor = False
        '
        'C1TextBoxAlt
        '
        Me.C1TextBoxAlt.BackColor = System.Drawing.Color.White
        Me.C1TextBoxAlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxAlt.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxAlt.Location = New System.Drawing.Point(278, 67)
        Me.C1TextBoxAlt.Name = "C1TextBoxAlt"
        Me.C1TextBoxAlt.Size = New System.Drawing.Size(48, 18)
        Me.C1TextBoxAlt.TabIndex = 62
        Me.C1TextBoxAlt.Tag = Nothing
        Me.C1TextBoxAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxAlt, "(default)")
        Me.C1TextBoxAlt.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1TextBoxLng
        '
        Me.C1TextBoxLng.BackColor = System.Drawing.Color.White
        Me.C1TextBoxLng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxLng.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxLng.Location = New System.Drawing.Point(165, 66)
        Me.C1TextBoxLng.Name = "C1TextBoxLng"
        Me.C1TextBoxLng.Size = New System.Drawing.Size(73, 18)
        Me.C1TextBoxLng.TabIndex = 61
        Me.C1TextBoxLng.Tag = Nothing
        Me.C1TextBoxLng.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxLng, "(default)")
        Me.C1TextBoxLng.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1TextBoxLat
        '
        Me.C1TextBoxLat.BackColor = System.Drawing.Color.White
        Me.C1TextBoxLat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxLat.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxLat.Location = New System.Drawing.Point(50, 66)
        Me.C1TextBoxLat.Name = "C1TextBoxLat"
        Me.C1TextBoxLat.Size = New System.Drawing.Size(73, 18)
        Me.C1TextBoxLat.TabIndex = 60
        Me.C1TextBoxLat.Tag = Nothing
        Me.C1TextBoxLat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxLat, "(default)")
        Me.C1TextBoxLat.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1TextBoxVia
        '
        Me.C1TextBoxVia.BackColor = System.Drawing.Color.White
        Me.C1TextBoxVia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxVia.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxVia.Location = New System.Drawing.Point(51, 40)
        Me.C1TextBoxVia.Name = "C1TextBoxVia"
        Me.C1TextBoxVia.Size = New System.Drawing.Size(296, 18)
        Me.C1TextBoxVia.TabIndex = 49
        Me.C1TextBoxVia.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxVia, "(default)")
        Me.C1TextBoxVia.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'ComboBoxDatum
        '
        Me.ComboBoxDatum.BackColor = System.Drawing.Color.White
        Me.ComboBoxDatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDatum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxDatum.FormattingEnabled = True
        Me.ComboBoxDatum.Location = New System.Drawing.Point(51, 91)
        Me.ComboBoxDatum.Name = "ComboBoxDatum"
        Me.ComboBoxDatum.Size = New System.Drawing.Size(72, 21)
        Me.ComboBoxDatum.TabIndex = 37
        Me.C1ThemeController1.SetTheme(Me.ComboBoxDatum, "(default)")
        '
        'C1ButtonCercaZona
        '
        Me.C1ButtonCercaZona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1ButtonCercaZona.Location = New System.Drawing.Point(279, 91)
        Me.C1ButtonCercaZona.Name = "C1ButtonCercaZona"
        Me.C1ButtonCercaZona.Size = New System.Drawing.Size(115, 23)
        Me.C1ButtonCercaZona.TabIndex = 59
        Me.C1ButtonCercaZona.Text = "Cerca zona.."
        Me.C1ThemeController1.SetTheme(Me.C1ButtonCercaZona, "(default)")
        Me.C1ButtonCercaZona.UseVisualStyleBackColor = True
        Me.C1ButtonCercaZona.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Datum"
        Me.C1ThemeController1.SetTheme(Me.Label1, "(default)")
        '
        'label55
        '
        Me.label55.AutoSize = True
        Me.label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.label55.Location = New System.Drawing.Point(7, 42)
        Me.label55.Name = "label55"
        Me.label55.Size = New System.Drawing.Size(22, 13)
        Me.label55.TabIndex = 33
        Me.label55.Text = "Via"
        Me.C1ThemeController1.SetTheme(Me.label55, "(default)")
        '
        'label70
        '
        Me.label70.AutoSize = True
        Me.label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.label70.Location = New System.Drawing.Point(332, 69)
        Me.label70.Name = "label70"
        Me.label70.Size = New System.Drawing.Size(15, 13)
        Me.label70.TabIndex = 32
        Me.label70.Text = "m"
        Me.C1ThemeController1.SetTheme(Me.label70, "(default)")
        '
        'label67
        '
        Me.label67.AutoSize = True
        Me.label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.label67.Location = New System.Drawing.Point(250, 69)
        Me.label67.Name = "label67"
        Me.label67.Size = New System.Drawing.Size(22, 13)
        Me.label67.TabIndex = 30
        Me.label67.Text = "Alt."
        Me.C1ThemeController1.SetTheme(Me.label67, "(default)")
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.label21.Location = New System.Drawing.Point(125, 68)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(34, 13)
        Me.label21.TabIndex = 28
        Me.label21.Text = "Long."
        Me.C1ThemeController1.SetTheme(Me.label21, "(default)")
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.label20.Location = New System.Drawing.Point(7, 68)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(25, 13)
        Me.label20.TabIndex = 26
        Me.label20.Text = "Lat."
        Me.C1ThemeController1.SetTheme(Me.label20, "(default)")
        '
        'ComboBoxIsola
        '
        Me.ComboBoxIsola.BackColor = System.Drawing.Color.White
        Me.ComboBoxIsola.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxIsola.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxIsola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxIsola.FormattingEnabled = True
        Me.ComboBoxIsola.Location = New System.Drawing.Point(165, 91)
        Me.ComboBoxIsola.Name = "ComboBoxIsola"
        Me.ComboBoxIsola.Size = New System.Drawing.Size(111, 21)
        Me.ComboBoxIsola.TabIndex = 65
        Me.C1ThemeController1.SetTheme(Me.ComboBoxIsola, "(default)")
        Me.ComboBoxIsola.Visible = False
        '
        'C1DockingTabPageParametriSismiciSito
        '
        Me.C1DockingTabPageParametriSismiciSito.Controls.Add(Me.C1FlexGridSsCcSt)
        Me.C1DockingTabPageParametriSismiciSito.Controls.Add(Me.Panel3)
        Me.C1DockingTabPageParametriSismiciSito.Controls.Add(Me.Panel4)
        Me.C1DockingTabPageParametriSismiciSito.Location = New System.Drawing.Point(24, 1)
        Me.C1DockingTabPageParametriSismiciSito.Name = "C1DockingTabPageParametriSismiciSito"
        Me.C1DockingTabPageParametriSismiciSito.Padding = New System.Windows.Forms.Padding(6)
        Me.C1DockingTabPageParametriSismiciSito.Size = New System.Drawing.Size(401, 538)
        Me.C1DockingTabPageParametriSismiciSito.TabIndex = 2
        Me.C1DockingTabPageParametriSismiciSito.Text = "Parametri sismici sito"
        '
        'C1FlexGridSsCcSt
        '
        Me.C1FlexGridSsCcSt.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridSsCcSt.BackColor = System.Drawing.Color.White
        Me.C1FlexGridSsCcSt.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.C1FlexGridSsCcSt.ColumnInfo = resources.GetString("C1FlexGridSsCcSt.ColumnInfo")
        Me.C1FlexGridSsCcSt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridSsCcSt.ExtendLastCol = True
        Me.C1FlexGridSsCcSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridSsCcSt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1FlexGridSsCcSt.Location = New System.Drawing.Point(6, 208)
        Me.C1FlexGridSsCcSt.Name = "C1FlexGridSsCcSt"
        Me.C1FlexGridSsCcSt.Rows.DefaultSize = 20
        Me.C1FlexGridSsCcSt.ShowThemedHeaders = CType(1, C1.Win.C1FlexGrid.ShowThemedHeadersEnum)
        Me.C1FlexGridSsCcSt.Size = New System.Drawing.Size(389, 291)
        Me.C1FlexGridSsCcSt.StyleInfo = resources.GetString("C1FlexGridSsCcSt.StyleInfo")
        Me.C1FlexGridSsCcSt.TabIndex = 46
        Me.C1ThemeController1.SetTheme(Me.C1FlexGridSsCcSt, "(default)")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel3.Controls.Add(Me.C1ButtonVisualizzaSpettri)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(6, 499)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(389, 33)
        Me.Panel3.TabIndex = 72
        Me.C1ThemeController1.SetTheme(Me.Panel3, "(default)")
        '
        'C1ButtonVisualizzaSpettri
        '
        Me.C1ButtonVisualizzaSpettri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1ButtonVisualizzaSpettri.Location = New System.Drawing.Point(276, 6)
        Me.C1ButtonVisualizzaSpettri.Name = "C1ButtonVisualizzaSpettri"
        Me.C1ButtonVisualizzaSpettri.Size = New System.Drawing.Size(110, 23)
        Me.C1ButtonVisualizzaSpettri.TabIndex = 54
        Me.C1ButtonVisualizzaSpettri.Text = "Calcola"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonVisualizzaSpettri, "(default)")
        Me.C1ButtonVisualizzaSpettri.UseVisualStyleBackColor = True
        Me.C1ButtonVisualizzaSpettri.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel4.Controls.Add(Me.CheckBoxParatie2018)
        Me.Panel4.Controls.Add(Me.CheckBoxMuriDiSostegno)
        Me.Panel4.Controls.Add(Me.CheckBoxFrontiscavoRilevati)
        Me.Panel4.Controls.Add(Me.CheckBoxMuriDiSostegno2018)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.CheckBoxStabilitaPendiiFondazioni)
        Me.Panel4.Controls.Add(Me.CheckBoxParatie)
        Me.Panel4.Controls.Add(Me.C1TextBoxHParatia)
        Me.Panel4.Controls.Add(Me.C1TextBoxUs)
        Me.Panel4.Controls.Add(Me.CheckBoxMuriSostegnoNoSpostamenti)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.ComboBoxCategoriaSottosuolo)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.ComboBoxCategoriaTopografica)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(6, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(389, 202)
        Me.Panel4.TabIndex = 71
        Me.C1ThemeController1.SetTheme(Me.Panel4, "(default)")
        '
        'CheckBoxParatie2018
        '
        Me.CheckBoxParatie2018.AutoSize = True
        Me.CheckBoxParatie2018.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxParatie2018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxParatie2018.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxParatie2018.Location = New System.Drawing.Point(15, 111)
        Me.CheckBoxParatie2018.Name = "CheckBoxParatie2018"
        Me.CheckBoxParatie2018.Size = New System.Drawing.Size(59, 17)
        Me.CheckBoxParatie2018.TabIndex = 79
        Me.CheckBoxParatie2018.Text = "Paratie"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxParatie2018, "(default)")
        Me.CheckBoxParatie2018.UseVisualStyleBackColor = False
        '
        'CheckBoxMuriDiSostegno
        '
        Me.CheckBoxMuriDiSostegno.AutoSize = True
        Me.CheckBoxMuriDiSostegno.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxMuriDiSostegno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMuriDiSostegno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxMuriDiSostegno.Location = New System.Drawing.Point(142, 14)
        Me.CheckBoxMuriDiSostegno.Name = "CheckBoxMuriDiSostegno"
        Me.CheckBoxMuriDiSostegno.Size = New System.Drawing.Size(130, 17)
        Me.CheckBoxMuriDiSostegno.TabIndex = 71
        Me.CheckBoxMuriDiSostegno.Text = "Muri di sostegno 2008"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxMuriDiSostegno, "(default)")
        Me.CheckBoxMuriDiSostegno.UseVisualStyleBackColor = False
        Me.CheckBoxMuriDiSostegno.Visible = False
        '
        'CheckBoxFrontiscavoRilevati
        '
        Me.CheckBoxFrontiscavoRilevati.AutoSize = True
        Me.CheckBoxFrontiscavoRilevati.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxFrontiscavoRilevati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFrontiscavoRilevati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxFrontiscavoRilevati.Location = New System.Drawing.Point(192, 175)
        Me.CheckBoxFrontiscavoRilevati.Name = "CheckBoxFrontiscavoRilevati"
        Me.CheckBoxFrontiscavoRilevati.Size = New System.Drawing.Size(129, 17)
        Me.CheckBoxFrontiscavoRilevati.TabIndex = 78
        Me.CheckBoxFrontiscavoRilevati.Text = "Fronti scavo e rilevati "
        Me.C1ThemeController1.SetTheme(Me.CheckBoxFrontiscavoRilevati, "(default)")
        Me.CheckBoxFrontiscavoRilevati.UseVisualStyleBackColor = False
        '
        'CheckBoxMuriDiSostegno2018
        '
        Me.CheckBoxMuriDiSostegno2018.AutoSize = True
        Me.CheckBoxMuriDiSostegno2018.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxMuriDiSostegno2018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMuriDiSostegno2018.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxMuriDiSostegno2018.Location = New System.Drawing.Point(15, 66)
        Me.CheckBoxMuriDiSostegno2018.Name = "CheckBoxMuriDiSostegno2018"
        Me.CheckBoxMuriDiSostegno2018.Size = New System.Drawing.Size(103, 17)
        Me.CheckBoxMuriDiSostegno2018.TabIndex = 77
        Me.CheckBoxMuriDiSostegno2018.Text = "Muri di sostegno"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxMuriDiSostegno2018, "(default)")
        Me.CheckBoxMuriDiSostegno2018.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(354, 156)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 76
        Me.Label11.Tag = "2715"
        Me.Label11.Text = "[m]"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(354, 132)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Tag = "2715"
        Me.Label10.Text = "[m]"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(33, 132)
        Me.Label36.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 13)
        Me.Label36.TabIndex = 63
        Me.Label36.Tag = "2715"
        Me.Label36.Text = "Altezza paratia"
        Me.C1ThemeController1.SetTheme(Me.Label36, "(default)")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(33, 156)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(124, 13)
        Me.Label39.TabIndex = 67
        Me.Label39.Tag = "2715"
        Me.Label39.Text = "Spostamento ammissibile"
        Me.C1ThemeController1.SetTheme(Me.Label39, "(default)")
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(254, 132)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 13)
        Me.Label35.TabIndex = 65
        Me.Label35.Tag = "2715"
        Me.Label35.Text = "H:"
        Me.C1ThemeController1.SetTheme(Me.Label35, "(default)")
        '
        'CheckBoxStabilitaPendiiFondazioni
        '
        Me.CheckBoxStabilitaPendiiFondazioni.AutoSize = True
        Me.CheckBoxStabilitaPendiiFondazioni.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxStabilitaPendiiFondazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxStabilitaPendiiFondazioni.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxStabilitaPendiiFondazioni.Location = New System.Drawing.Point(15, 175)
        Me.CheckBoxStabilitaPendiiFondazioni.Name = "CheckBoxStabilitaPendiiFondazioni"
        Me.CheckBoxStabilitaPendiiFondazioni.Size = New System.Drawing.Size(171, 17)
        Me.CheckBoxStabilitaPendiiFondazioni.TabIndex = 74
        Me.CheckBoxStabilitaPendiiFondazioni.Text = "Stabilità dei pendii e fondazioni"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxStabilitaPendiiFondazioni, "(default)")
        Me.CheckBoxStabilitaPendiiFondazioni.UseVisualStyleBackColor = False
        '
        'CheckBoxParatie
        '
        Me.CheckBoxParatie.AutoSize = True
        Me.CheckBoxParatie.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxParatie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxParatie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxParatie.Location = New System.Drawing.Point(142, 39)
        Me.CheckBoxParatie.Name = "CheckBoxParatie"
        Me.CheckBoxParatie.Size = New System.Drawing.Size(86, 17)
        Me.CheckBoxParatie.TabIndex = 73
        Me.CheckBoxParatie.Text = "Paratie 2008"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxParatie, "(default)")
        Me.CheckBoxParatie.UseVisualStyleBackColor = False
        Me.CheckBoxParatie.Visible = False
        '
        'C1TextBoxHParatia
        '
        Me.C1TextBoxHParatia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxHParatia.BackColor = System.Drawing.Color.White
        Me.C1TextBoxHParatia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxHParatia.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxHParatia.Location = New System.Drawing.Point(277, 130)
        Me.C1TextBoxHParatia.Name = "C1TextBoxHParatia"
        Me.C1TextBoxHParatia.Size = New System.Drawing.Size(71, 18)
        Me.C1TextBoxHParatia.TabIndex = 64
        Me.C1TextBoxHParatia.Tag = Nothing
        Me.C1TextBoxHParatia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxHParatia, "(default)")
        Me.C1TextBoxHParatia.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1TextBoxUs
        '
        Me.C1TextBoxUs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxUs.BackColor = System.Drawing.Color.White
        Me.C1TextBoxUs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxUs.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxUs.Location = New System.Drawing.Point(277, 154)
        Me.C1TextBoxUs.Name = "C1TextBoxUs"
        Me.C1TextBoxUs.Size = New System.Drawing.Size(71, 18)
        Me.C1TextBoxUs.TabIndex = 68
        Me.C1TextBoxUs.Tag = Nothing
        Me.C1TextBoxUs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxUs, "(default)")
        Me.C1TextBoxUs.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'CheckBoxMuriSostegnoNoSpostamenti
        '
        Me.CheckBoxMuriSostegnoNoSpostamenti.AutoSize = True
        Me.CheckBoxMuriSostegnoNoSpostamenti.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxMuriSostegnoNoSpostamenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMuriSostegnoNoSpostamenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxMuriSostegnoNoSpostamenti.Location = New System.Drawing.Point(15, 89)
        Me.CheckBoxMuriSostegnoNoSpostamenti.Name = "CheckBoxMuriSostegnoNoSpostamenti"
        Me.CheckBoxMuriSostegnoNoSpostamenti.Size = New System.Drawing.Size(313, 17)
        Me.CheckBoxMuriSostegnoNoSpostamenti.TabIndex = 72
        Me.CheckBoxMuriSostegnoNoSpostamenti.Text = "Muri di sostegno che non sono in grado di subire spostamenti"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxMuriSostegnoNoSpostamenti, "(default)")
        Me.CheckBoxMuriSostegnoNoSpostamenti.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(12, 13)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 42
        Me.Label19.Tag = "2715"
        Me.Label19.Text = "Categoria sottosuolo"
        Me.C1ThemeController1.SetTheme(Me.Label19, "(default)")
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(254, 156)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(21, 13)
        Me.Label38.TabIndex = 69
        Me.Label38.Tag = "2715"
        Me.Label38.Text = "us:"
        Me.C1ThemeController1.SetTheme(Me.Label38, "(default)")
        '
        'ComboBoxCategoriaSottosuolo
        '
        Me.ComboBoxCategoriaSottosuolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxCategoriaSottosuolo.BackColor = System.Drawing.Color.White
        Me.ComboBoxCategoriaSottosuolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCategoriaSottosuolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCategoriaSottosuolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxCategoriaSottosuolo.FormattingEnabled = True
        Me.ComboBoxCategoriaSottosuolo.Location = New System.Drawing.Point(277, 10)
        Me.ComboBoxCategoriaSottosuolo.Name = "ComboBoxCategoriaSottosuolo"
        Me.ComboBoxCategoriaSottosuolo.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxCategoriaSottosuolo.TabIndex = 43
        Me.C1ThemeController1.SetTheme(Me.ComboBoxCategoriaSottosuolo, "(default)")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(12, 40)
        Me.Label23.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(108, 13)
        Me.Label23.TabIndex = 44
        Me.Label23.Tag = "2715"
        Me.Label23.Text = "Categoria topografica"
        Me.C1ThemeController1.SetTheme(Me.Label23, "(default)")
        '
        'ComboBoxCategoriaTopografica
        '
        Me.ComboBoxCategoriaTopografica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxCategoriaTopografica.BackColor = System.Drawing.Color.White
        Me.ComboBoxCategoriaTopografica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCategoriaTopografica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCategoriaTopografica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxCategoriaTopografica.FormattingEnabled = True
        Me.ComboBoxCategoriaTopografica.Location = New System.Drawing.Point(277, 37)
        Me.ComboBoxCategoriaTopografica.Name = "ComboBoxCategoriaTopografica"
        Me.ComboBoxCategoriaTopografica.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxCategoriaTopografica.TabIndex = 45
        Me.C1ThemeController1.SetTheme(Me.ComboBoxCategoriaTopografica, "(default)")
        '
        'C1DockingTabPageSpettri
        '
        Me.C1DockingTabPageSpettri.Controls.Add(Me.GroupBox4)
        Me.C1DockingTabPageSpettri.Controls.Add(Me.GroupBox3)
        Me.C1DockingTabPageSpettri.Controls.Add(Me.GroupBox2)
        Me.C1DockingTabPageSpettri.Location = New System.Drawing.Point(24, 1)
        Me.C1DockingTabPageSpettri.Name = "C1DockingTabPageSpettri"
        Me.C1DockingTabPageSpettri.Size = New System.Drawing.Size(401, 538)
        Me.C1DockingTabPageSpettri.TabIndex = 3
        Me.C1DockingTabPageSpettri.Text = "Spettri"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.C1TextBoxSpettriNote)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 306)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(401, 100)
        Me.GroupBox4.TabIndex = 56
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Note"
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'C1TextBoxSpettriNote
        '
        Me.C1TextBoxSpettriNote.BackColor = System.Drawing.Color.White
        Me.C1TextBoxSpettriNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxSpettriNote.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxSpettriNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxSpettriNote.Location = New System.Drawing.Point(3, 16)
        Me.C1TextBoxSpettriNote.Multiline = True
        Me.C1TextBoxSpettriNote.Name = "C1TextBoxSpettriNote"
        Me.C1TextBoxSpettriNote.Size = New System.Drawing.Size(395, 81)
        Me.C1TextBoxSpettriNote.TabIndex = 39
        Me.C1TextBoxSpettriNote.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxSpettriNote, "(default)")
        Me.C1TextBoxSpettriNote.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.C1FlexGridSpettriProgetto)
        Me.GroupBox3.Controls.Add(Me.C1Button1)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxkv)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxkHi)
        Me.GroupBox3.Controls.Add(Me.C1ButtonStimaT)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxPeriodoRiferimento)
        Me.GroupBox3.Controls.Add(Me.ComboBoxStatoLimiteProgetto)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxQV)
        Me.GroupBox3.Controls.Add(Me.LabelEtaV)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxEtaV)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxQH)
        Me.GroupBox3.Controls.Add(Me.LabelEtaH)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.C1TextBoxEtaH)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(401, 226)
        Me.GroupBox3.TabIndex = 53
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Spettro di progetto"
        Me.C1ThemeController1.SetTheme(Me.GroupBox3, "(default)")
        '
        'C1FlexGridSpettriProgetto
        '
        Me.C1FlexGridSpettriProgetto.AllowEditing = False
        Me.C1FlexGridSpettriProgetto.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridSpettriProgetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1FlexGridSpettriProgetto.BackColor = System.Drawing.Color.White
        Me.C1FlexGridSpettriProgetto.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.C1FlexGridSpettriProgetto.ColumnInfo = resources.GetString("C1FlexGridSpettriProgetto.ColumnInfo")
        Me.C1FlexGridSpettriProgetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridSpettriProgetto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1FlexGridSpettriProgetto.Location = New System.Drawing.Point(49, 99)
        Me.C1FlexGridSpettriProgetto.Name = "C1FlexGridSpettriProgetto"
        Me.C1FlexGridSpettriProgetto.Rows.Count = 3
        Me.C1FlexGridSpettriProgetto.Rows.DefaultSize = 20
        Me.C1FlexGridSpettriProgetto.ShowThemedHeaders = CType(1, C1.Win.C1FlexGrid.ShowThemedHeadersEnum)
        Me.C1FlexGridSpettriProgetto.Size = New System.Drawing.Size(344, 90)
        Me.C1FlexGridSpettriProgetto.StyleInfo = resources.GetString("C1FlexGridSpettriProgetto.StyleInfo")
        Me.C1FlexGridSpettriProgetto.TabIndex = 69
        Me.C1ThemeController1.SetTheme(Me.C1FlexGridSpettriProgetto, "(default)")
        '
        'C1Button1
        '
        Me.C1Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Button1.Location = New System.Drawing.Point(274, 197)
        Me.C1Button1.Name = "C1Button1"
        Me.C1Button1.Size = New System.Drawing.Size(110, 23)
        Me.C1Button1.TabIndex = 55
        Me.C1Button1.Text = "Calcola..."
        Me.C1ThemeController1.SetTheme(Me.C1Button1, "(default)")
        Me.C1Button1.UseVisualStyleBackColor = True
        Me.C1Button1.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(217, 144)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 13)
        Me.Label13.TabIndex = 68
        Me.Label13.Tag = "2715"
        Me.Label13.Text = "kv:"
        Me.C1ThemeController1.SetTheme(Me.Label13, "(default)")
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(215, 119)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 67
        Me.Label12.Tag = "2715"
        Me.Label12.Text = "khi:"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        Me.Label12.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(6, 143)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(101, 13)
        Me.Label33.TabIndex = 65
        Me.Label33.Tag = "2715"
        Me.Label33.Text = "kv = Se(T) Verticale"
        Me.C1ThemeController1.SetTheme(Me.Label33, "(default)")
        Me.Label33.Visible = False
        '
        'C1TextBoxkv
        '
        Me.C1TextBoxkv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxkv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxkv.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxkv.Location = New System.Drawing.Point(281, 141)
        Me.C1TextBoxkv.Name = "C1TextBoxkv"
        Me.C1TextBoxkv.ReadOnly = True
        Me.C1TextBoxkv.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxkv.TabIndex = 66
        Me.C1TextBoxkv.Tag = Nothing
        Me.C1TextBoxkv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxkv, "(default)")
        Me.C1TextBoxkv.Visible = False
        Me.C1TextBoxkv.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(6, 119)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(114, 13)
        Me.Label32.TabIndex = 63
        Me.Label32.Tag = "2715"
        Me.Label32.Text = "khi = Se(T) Orizzontale"
        Me.C1ThemeController1.SetTheme(Me.Label32, "(default)")
        Me.Label32.Visible = False
        '
        'C1TextBoxkHi
        '
        Me.C1TextBoxkHi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxkHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxkHi.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxkHi.Location = New System.Drawing.Point(281, 117)
        Me.C1TextBoxkHi.Name = "C1TextBoxkHi"
        Me.C1TextBoxkHi.ReadOnly = True
        Me.C1TextBoxkHi.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxkHi.TabIndex = 64
        Me.C1TextBoxkHi.Tag = Nothing
        Me.C1TextBoxkHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxkHi, "(default)")
        Me.C1TextBoxkHi.Visible = False
        Me.C1TextBoxkHi.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1ButtonStimaT
        '
        Me.C1ButtonStimaT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1ButtonStimaT.Location = New System.Drawing.Point(352, 63)
        Me.C1ButtonStimaT.Name = "C1ButtonStimaT"
        Me.C1ButtonStimaT.Size = New System.Drawing.Size(32, 23)
        Me.C1ButtonStimaT.TabIndex = 55
        Me.C1ButtonStimaT.Text = "..."
        Me.C1ThemeController1.SetTheme(Me.C1ButtonStimaT, "(default)")
        Me.C1ButtonStimaT.UseVisualStyleBackColor = True
        Me.C1ButtonStimaT.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(326, 68)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 13)
        Me.Label31.TabIndex = 62
        Me.Label31.Tag = "2715"
        Me.Label31.Text = "[s]"
        Me.C1ThemeController1.SetTheme(Me.Label31, "(default)")
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(258, 68)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(17, 13)
        Me.Label30.TabIndex = 61
        Me.Label30.Tag = "2715"
        Me.Label30.Text = "T:"
        Me.C1ThemeController1.SetTheme(Me.Label30, "(default)")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(6, 68)
        Me.Label29.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 13)
        Me.Label29.TabIndex = 59
        Me.Label29.Tag = "2715"
        Me.Label29.Text = "Periodo fondamentale"
        Me.C1ThemeController1.SetTheme(Me.Label29, "(default)")
        '
        'C1TextBoxPeriodoRiferimento
        '
        Me.C1TextBoxPeriodoRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxPeriodoRiferimento.BackColor = System.Drawing.Color.White
        Me.C1TextBoxPeriodoRiferimento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxPeriodoRiferimento.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxPeriodoRiferimento.Location = New System.Drawing.Point(281, 66)
        Me.C1TextBoxPeriodoRiferimento.Name = "C1TextBoxPeriodoRiferimento"
        Me.C1TextBoxPeriodoRiferimento.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxPeriodoRiferimento.TabIndex = 60
        Me.C1TextBoxPeriodoRiferimento.Tag = Nothing
        Me.C1TextBoxPeriodoRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxPeriodoRiferimento, "(default)")
        Me.C1TextBoxPeriodoRiferimento.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'ComboBoxStatoLimiteProgetto
        '
        Me.ComboBoxStatoLimiteProgetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxStatoLimiteProgetto.BackColor = System.Drawing.Color.White
        Me.ComboBoxStatoLimiteProgetto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatoLimiteProgetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxStatoLimiteProgetto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxStatoLimiteProgetto.FormattingEnabled = True
        Me.ComboBoxStatoLimiteProgetto.Items.AddRange(New Object() {"SLO", "SLD", "SLV", "SLC"})
        Me.ComboBoxStatoLimiteProgetto.Location = New System.Drawing.Point(172, 199)
        Me.ComboBoxStatoLimiteProgetto.Name = "ComboBoxStatoLimiteProgetto"
        Me.ComboBoxStatoLimiteProgetto.Size = New System.Drawing.Size(55, 21)
        Me.ComboBoxStatoLimiteProgetto.TabIndex = 58
        Me.C1ThemeController1.SetTheme(Me.ComboBoxStatoLimiteProgetto, "(default)")
        Me.ComboBoxStatoLimiteProgetto.Visible = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(58, 199)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 13)
        Me.Label27.TabIndex = 57
        Me.Label27.Tag = "2715"
        Me.Label27.Text = "Stato limite"
        Me.C1ThemeController1.SetTheme(Me.Label27, "(default)")
        Me.Label27.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(6, 43)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(170, 13)
        Me.Label26.TabIndex = 52
        Me.Label26.Tag = "2715"
        Me.Label26.Text = "Fattore di struttura spettro verticale"
        Me.C1ThemeController1.SetTheme(Me.Label26, "(default)")
        '
        'C1TextBoxQV
        '
        Me.C1TextBoxQV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxQV.BackColor = System.Drawing.Color.White
        Me.C1TextBoxQV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxQV.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxQV.Location = New System.Drawing.Point(281, 41)
        Me.C1TextBoxQV.Name = "C1TextBoxQV"
        Me.C1TextBoxQV.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxQV.TabIndex = 53
        Me.C1TextBoxQV.Tag = Nothing
        Me.C1TextBoxQV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxQV, "(default)")
        Me.C1TextBoxQV.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'LabelEtaV
        '
        Me.LabelEtaV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEtaV.AutoSize = True
        Me.LabelEtaV.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelEtaV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEtaV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.LabelEtaV.Location = New System.Drawing.Point(326, 43)
        Me.LabelEtaV.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LabelEtaV.Name = "LabelEtaV"
        Me.LabelEtaV.Size = New System.Drawing.Size(16, 13)
        Me.LabelEtaV.TabIndex = 56
        Me.LabelEtaV.Tag = "2715"
        Me.LabelEtaV.Text = "q:"
        Me.C1ThemeController1.SetTheme(Me.LabelEtaV, "(default)")
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(259, 43)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 13)
        Me.Label28.TabIndex = 54
        Me.Label28.Tag = "2715"
        Me.Label28.Text = "q:"
        Me.C1ThemeController1.SetTheme(Me.Label28, "(default)")
        '
        'C1TextBoxEtaV
        '
        Me.C1TextBoxEtaV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxEtaV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxEtaV.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxEtaV.Location = New System.Drawing.Point(348, 41)
        Me.C1TextBoxEtaV.Name = "C1TextBoxEtaV"
        Me.C1TextBoxEtaV.ReadOnly = True
        Me.C1TextBoxEtaV.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxEtaV.TabIndex = 55
        Me.C1TextBoxEtaV.Tag = Nothing
        Me.C1TextBoxEtaV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxEtaV, "(default)")
        Me.C1TextBoxEtaV.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(6, 19)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(180, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Tag = "2715"
        Me.Label25.Text = "Fattore di struttura spettro orizzontale"
        Me.C1ThemeController1.SetTheme(Me.Label25, "(default)")
        '
        'C1TextBoxQH
        '
        Me.C1TextBoxQH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxQH.BackColor = System.Drawing.Color.White
        Me.C1TextBoxQH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxQH.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxQH.Location = New System.Drawing.Point(281, 17)
        Me.C1TextBoxQH.Name = "C1TextBoxQH"
        Me.C1TextBoxQH.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxQH.TabIndex = 48
        Me.C1TextBoxQH.Tag = Nothing
        Me.C1TextBoxQH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxQH, "(default)")
        Me.C1TextBoxQH.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'LabelEtaH
        '
        Me.LabelEtaH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEtaH.AutoSize = True
        Me.LabelEtaH.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelEtaH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEtaH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.LabelEtaH.Location = New System.Drawing.Point(326, 19)
        Me.LabelEtaH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LabelEtaH.Name = "LabelEtaH"
        Me.LabelEtaH.Size = New System.Drawing.Size(16, 13)
        Me.LabelEtaH.TabIndex = 51
        Me.LabelEtaH.Tag = "2715"
        Me.LabelEtaH.Text = "q:"
        Me.C1ThemeController1.SetTheme(Me.LabelEtaH, "(default)")
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(259, 19)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 13)
        Me.Label24.TabIndex = 49
        Me.Label24.Tag = "2715"
        Me.Label24.Text = "q:"
        Me.C1ThemeController1.SetTheme(Me.Label24, "(default)")
        '
        'C1TextBoxEtaH
        '
        Me.C1TextBoxEtaH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxEtaH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxEtaH.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxEtaH.Location = New System.Drawing.Point(348, 17)
        Me.C1TextBoxEtaH.Name = "C1TextBoxEtaH"
        Me.C1TextBoxEtaH.ReadOnly = True
        Me.C1TextBoxEtaH.Size = New System.Drawing.Size(36, 18)
        Me.C1TextBoxEtaH.TabIndex = 50
        Me.C1TextBoxEtaH.Tag = Nothing
        Me.C1TextBoxEtaH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxEtaH, "(default)")
        Me.C1TextBoxEtaH.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.LabelEta)
        Me.GroupBox2.Controls.Add(Me.LabelSmorz)
        Me.GroupBox2.Controls.Add(Me.C1TextBoxSmorz)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.C1TextBoxEta)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(401, 80)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Spettro di risposta elastico in accelerazione"
        Me.C1ThemeController1.SetTheme(Me.GroupBox2, "(default)")
        '
        'LabelEta
        '
        Me.LabelEta.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelEta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.LabelEta.Location = New System.Drawing.Point(6, 43)
        Me.LabelEta.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LabelEta.Name = "LabelEta"
        Me.LabelEta.Size = New System.Drawing.Size(230, 36)
        Me.LabelEta.TabIndex = 40
        Me.LabelEta.Tag = "2715"
        Me.LabelEta.Text = "Fattore di alterazione dello spettro elastico"
        Me.C1ThemeController1.SetTheme(Me.LabelEta, "(default)")
        '
        'LabelSmorz
        '
        Me.LabelSmorz.AutoSize = True
        Me.LabelSmorz.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelSmorz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSmorz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.LabelSmorz.Location = New System.Drawing.Point(6, 19)
        Me.LabelSmorz.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LabelSmorz.Name = "LabelSmorz"
        Me.LabelSmorz.Size = New System.Drawing.Size(178, 13)
        Me.LabelSmorz.TabIndex = 37
        Me.LabelSmorz.Tag = "2715"
        Me.LabelSmorz.Text = "Coefficiente di smorzamento viscoso"
        Me.C1ThemeController1.SetTheme(Me.LabelSmorz, "(default)")
        '
        'C1TextBoxSmorz
        '
        Me.C1TextBoxSmorz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxSmorz.BackColor = System.Drawing.Color.White
        Me.C1TextBoxSmorz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxSmorz.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxSmorz.Location = New System.Drawing.Point(284, 17)
        Me.C1TextBoxSmorz.Name = "C1TextBoxSmorz"
        Me.C1TextBoxSmorz.Size = New System.Drawing.Size(75, 18)
        Me.C1TextBoxSmorz.TabIndex = 38
        Me.C1TextBoxSmorz.Tag = Nothing
        Me.C1TextBoxSmorz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxSmorz, "(default)")
        Me.C1TextBoxSmorz.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(367, 19)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Tag = "2715"
        Me.Label17.Text = "[%]"
        Me.C1ThemeController1.SetTheme(Me.Label17, "(default)")
        '
        'C1TextBoxEta
        '
        Me.C1TextBoxEta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1TextBoxEta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxEta.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxEta.Location = New System.Drawing.Point(284, 41)
        Me.C1TextBoxEta.Name = "C1TextBoxEta"
        Me.C1TextBoxEta.ReadOnly = True
        Me.C1TextBoxEta.Size = New System.Drawing.Size(75, 18)
        Me.C1TextBoxEta.TabIndex = 41
        Me.C1TextBoxEta.Tag = Nothing
        Me.C1TextBoxEta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxEta, "(default)")
        Me.C1TextBoxEta.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1DockingTabPageStoriaSismica
        '
        Me.C1DockingTabPageStoriaSismica.Controls.Add(Me.TableLayoutPanel1)
        Me.C1DockingTabPageStoriaSismica.Controls.Add(Me.C1DockingTabStoriaSismica)
        Me.C1DockingTabPageStoriaSismica.Location = New System.Drawing.Point(24, 1)
        Me.C1DockingTabPageStoriaSismica.Name = "C1DockingTabPageStoriaSismica"
        Me.C1DockingTabPageStoriaSismica.Padding = New System.Windows.Forms.Padding(6)
        Me.C1DockingTabPageStoriaSismica.Size = New System.Drawing.Size(401, 538)
        Me.C1DockingTabPageStoriaSismica.TabIndex = 4
        Me.C1DockingTabPageStoriaSismica.Text = "Storia sismica del sito"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 247.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 142.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.C1TextBoxDesc, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.C1TextBoxLink, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.C1ButtonVisualizzaStoriaSismica, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBoxIncludiRelazione, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel1, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(389, 497)
        Me.TableLayoutPanel1.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.TableLayoutPanel1, "(default)")
        '
        'C1TextBoxDesc
        '
        Me.C1TextBoxDesc.BackColor = System.Drawing.Color.White
        Me.C1TextBoxDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.C1TextBoxDesc, 2)
        Me.C1TextBoxDesc.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxDesc.Location = New System.Drawing.Point(3, 132)
        Me.C1TextBoxDesc.Multiline = True
        Me.C1TextBoxDesc.Name = "C1TextBoxDesc"
        Me.C1TextBoxDesc.Size = New System.Drawing.Size(383, 362)
        Me.C1TextBoxDesc.TabIndex = 2
        Me.C1TextBoxDesc.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxDesc, "(default)")
        Me.C1TextBoxDesc.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(3, 113)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Note:"
        Me.C1ThemeController1.SetTheme(Me.Label14, "(default)")
        '
        'C1TextBoxLink
        '
        Me.C1TextBoxLink.BackColor = System.Drawing.Color.White
        Me.C1TextBoxLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxLink.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.C1TextBoxLink.Location = New System.Drawing.Point(3, 33)
        Me.C1TextBoxLink.Name = "C1TextBoxLink"
        Me.C1TextBoxLink.Size = New System.Drawing.Size(241, 18)
        Me.C1TextBoxLink.TabIndex = 0
        Me.C1TextBoxLink.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxLink, "(default)")
        Me.C1TextBoxLink.Value = "http://www.contoso.example/geoapp/mappa-sismogenetica.aspx"
        Me.C1TextBoxLink.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1ButtonVisualizzaStoriaSismica
        '
        Me.C1ButtonVisualizzaStoriaSismica.Location = New System.Drawing.Point(250, 33)
        Me.C1ButtonVisualizzaStoriaSismica.Name = "C1ButtonVisualizzaStoriaSismica"
        Me.C1ButtonVisualizzaStoriaSismica.Size = New System.Drawing.Size(96, 23)
        Me.C1ButtonVisualizzaStoriaSismica.TabIndex = 1
        Me.C1ButtonVisualizzaStoriaSismica.Text = "Visualizza sito"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonVisualizzaStoriaSismica, "(default)")
        Me.C1ButtonVisualizzaStoriaSismica.UseVisualStyleBackColor = True
        Me.C1ButtonVisualizzaStoriaSismica.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'CheckBoxIncludiRelazione
        '
        Me.CheckBoxIncludiRelazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxIncludiRelazione.AutoSize = True
        Me.CheckBoxIncludiRelazione.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxIncludiRelazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIncludiRelazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxIncludiRelazione.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxIncludiRelazione.Name = "CheckBoxIncludiRelazione"
        Me.CheckBoxIncludiRelazione.Size = New System.Drawing.Size(127, 24)
        Me.CheckBoxIncludiRelazione.TabIndex = 5
        Me.CheckBoxIncludiRelazione.Text = "Includi nella relazione"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxIncludiRelazione, "(default)")
        Me.CheckBoxIncludiRelazione.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(3, 63)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(231, 39)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Attenzione: se si manifestano errori durante la navigazione è possibile aprire il " & _
            "link nel browser internet"
        Me.C1ThemeController1.SetTheme(Me.Label22, "(default)")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.IndianRed
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(250, 78)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(136, 13)
        Me.LinkLabel1.TabIndex = 10
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Avvia nel browser"
        Me.C1ThemeController1.SetTheme(Me.LinkLabel1, "(default)")
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.MediumOrchid
        '
        'C1DockingTabStoriaSismica
        '
        Me.C1DockingTabStoriaSismica.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.C1DockingTabStoriaSismica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1DockingTabStoriaSismica.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTabStoriaSismica.Controls.Add(Me.C1DockingTabPage4)
        Me.C1DockingTabStoriaSismica.Controls.Add(Me.C1DockingTabPage5)
        Me.C1DockingTabStoriaSismica.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1DockingTabStoriaSismica.HotTrack = True
        Me.C1DockingTabStoriaSismica.Location = New System.Drawing.Point(6, 6)
        Me.C1DockingTabStoriaSismica.Name = "C1DockingTabStoriaSismica"
        Me.C1DockingTabStoriaSismica.Size = New System.Drawing.Size(389, 29)
        Me.C1DockingTabStoriaSismica.TabIndex = 1
        Me.C1DockingTabStoriaSismica.TabSizeMode = CType(1, C1.Win.C1Command.TabSizeModeEnum)
        Me.C1DockingTabStoriaSismica.TabsShowFocusCues = False
        Me.C1DockingTabStoriaSismica.TabsSpacing = 2
        Me.C1DockingTabStoriaSismica.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1ThemeController1.SetTheme(Me.C1DockingTabStoriaSismica, "(default)")
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(387, 4)
        Me.C1DockingTabPage3.TabIndex = 0
        Me.C1DockingTabPage3.Text = "Mappa sismogenetica"
        '
        'C1DockingTabPage4
        '
        Me.C1DockingTabPage4.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage4.Name = "C1DockingTabPage4"
        Me.C1DockingTabPage4.Size = New System.Drawing.Size(387, 4)
        Me.C1DockingTabPage4.TabIndex = 1
        Me.C1DockingTabPage4.Text = "Pericolosità sismica del sito"
        '
        'C1DockingTabPage5
        '
        Me.C1DockingTabPage5.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage5.Name = "C1DockingTabPage5"
        Me.C1DockingTabPage5.Size = New System.Drawing.Size(387, 4)
        Me.C1DockingTabPage5.TabIndex = 2
        Me.C1DockingTabPage5.Text = "ISPRA"
        Me.C1DockingTabPage5.Visible = False
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.C1FlexGridRisProgetto)
        Me.C1Sizer1.Controls.Add(Me.C1FlexGridRisSpettroV)
        Me.C1Sizer1.Controls.Add(Me.C1FlexGridRisSpettroH)
        Me.C1Sizer1.Controls.Add(Me.C1DockingTab2)
        Me.C1Sizer1.Controls.Add(Me.C1WebChartVER)
        Me.C1Sizer1.Controls.Add(Me.C1WebChartHOR)
        Me.C1Sizer1.GridDefinition = "31.7380352644836:True:False;31.7380352644836:True:False;32.4937027707809:False:Fa" & _
            "lse;" & vbTab & "43.7810945273632:True:False;54.726368159204:False:False;"
        Me.C1Sizer1.Location = New System.Drawing.Point(16, 147)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(804, 397)
        Me.C1Sizer1.TabIndex = 4
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'C1FlexGridRisProgetto
        '
        Me.C1FlexGridRisProgetto.AllowEditing = False
        Me.C1FlexGridRisProgetto.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridRisProgetto.BackColor = System.Drawing.Color.White
        Me.C1FlexGridRisProgetto.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.C1CommandHolder1.SetC1ContextMenu(Me.C1FlexGridRisProgetto, Me.C1ContextMenu1)
        Me.C1FlexGridRisProgetto.ColumnInfo = resources.GetString("C1FlexGridRisProgetto.ColumnInfo")
        Me.C1FlexGridRisProgetto.ExtendLastCol = True
        Me.C1FlexGridRisProgetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridRisProgetto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1FlexGridRisProgetto.Location = New System.Drawing.Point(360, 264)
        Me.C1FlexGridRisProgetto.Name = "C1FlexGridRisProgetto"
        Me.C1FlexGridRisProgetto.Rows.DefaultSize = 20
        Me.C1FlexGridRisProgetto.ShowThemedHeaders = CType(1, C1.Win.C1FlexGrid.ShowThemedHeadersEnum)
        Me.C1FlexGridRisProgetto.Size = New System.Drawing.Size(440, 129)
        Me.C1FlexGridRisProgetto.StyleInfo = resources.GetString("C1FlexGridRisProgetto.StyleInfo")
        Me.C1FlexGridRisProgetto.TabIndex = 49
        Me.C1ThemeController1.SetTheme(Me.C1FlexGridRisProgetto, "(default)")
        '
        'C1FlexGridRisSpettroV
        '
        Me.C1FlexGridRisSpettroV.AllowEditing = False
        Me.C1FlexGridRisSpettroV.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridRisSpettroV.BackColor = System.Drawing.Color.White
        Me.C1FlexGridRisSpettroV.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.C1CommandHolder1.SetC1ContextMenu(Me.C1FlexGridRisSpettroV, Me.C1ContextMenu1)
        Me.C1FlexGridRisSpettroV.ColumnInfo = resources.GetString("C1FlexGridRisSpettroV.ColumnInfo")
        Me.C1FlexGridRisSpettroV.ExtendLastCol = True
        Me.C1FlexGridRisSpettroV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridRisSpettroV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1FlexGridRisSpettroV.Location = New System.Drawing.Point(360, 134)
        Me.C1FlexGridRisSpettroV.Name = "C1FlexGridRisSpettroV"
        Me.C1FlexGridRisSpettroV.Rows.DefaultSize = 20
        Me.C1FlexGridRisSpettroV.ShowThemedHeaders = CType(1, C1.Win.C1FlexGrid.ShowThemedHeadersEnum)
        Me.C1FlexGridRisSpettroV.Size = New System.Drawing.Size(440, 126)
        Me.C1FlexGridRisSpettroV.StyleInfo = resources.GetString("C1FlexGridRisSpettroV.StyleInfo")
        Me.C1FlexGridRisSpettroV.TabIndex = 48
        Me.C1ThemeController1.SetTheme(Me.C1FlexGridRisSpettroV, "(default)")
        '
        'C1FlexGridRisSpettroH
        '
        Me.C1FlexGridRisSpettroH.AllowEditing = False
        Me.C1FlexGridRisSpettroH.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGridRisSpettroH.BackColor = System.Drawing.Color.White
        Me.C1FlexGridRisSpettroH.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.C1CommandHolder1.SetC1ContextMenu(Me.C1FlexGridRisSpettroH, Me.C1ContextMenu1)
        Me.C1FlexGridRisSpettroH.ColumnInfo = resources.GetString("C1FlexGridRisSpettroH.ColumnInfo")
        Me.C1FlexGridRisSpettroH.ExtendLastCol = True
        Me.C1FlexGridRisSpettroH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridRisSpettroH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1FlexGridRisSpettroH.Location = New System.Drawing.Point(360, 4)
        Me.C1FlexGridRisSpettroH.Name = "C1FlexGridRisSpettroH"
        Me.C1FlexGridRisSpettroH.Rows.DefaultSize = 20
        Me.C1FlexGridRisSpettroH.ShowThemedHeaders = CType(1, C1.Win.C1FlexGrid.ShowThemedHeadersEnum)
        Me.C1FlexGridRisSpettroH.Size = New System.Drawing.Size(440, 126)
        Me.C1FlexGridRisSpettroH.StyleInfo = resources.GetString("C1FlexGridRisSpettroH.StyleInfo")
        Me.C1FlexGridRisSpettroH.TabIndex = 47
        Me.C1ThemeController1.SetTheme(Me.C1FlexGridRisSpettroH, "(default)")
        '
        'C1DockingTab2
        '
        Me.C1DockingTab2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.C1DockingTab2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1DockingTab2.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab2.Controls.Add(Me.C1DockingTabPage6)
        Me.C1DockingTab2.HotTrack = True
        Me.C1DockingTab2.Location = New System.Drawing.Point(4, 264)
        Me.C1DockingTab2.Name = "C1DockingTab2"
        Me.C1DockingTab2.Size = New System.Drawing.Size(352, 129)
        Me.C1DockingTab2.TabIndex = 50
        Me.C1DockingTab2.TabSizeMode = CType(1, C1.Win.C1Command.TabSizeModeEnum)
        Me.C1DockingTab2.TabsShowFocusCues = False
        Me.C1DockingTab2.TabsSpacing = 2
        Me.C1DockingTab2.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1ThemeController1.SetTheme(Me.C1DockingTab2, "(default)")
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.C1WebChartProgettoH)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(350, 104)
        Me.C1DockingTabPage2.TabIndex = 0
        Me.C1DockingTabPage2.Text = "Componenti orizzontali"
        '
        'C1WebChartProgettoH
        '
        Me.C1WebChartProgettoH.BackColor = System.Drawing.Color.Transparent
        Me.C1WebChartProgettoH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1WebChartProgettoH.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.C1WebChartProgettoH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1WebChartProgettoH.Location = New System.Drawing.Point(0, 0)
        Me.C1WebChartProgettoH.Name = "C1WebChartProgettoH"
        Me.C1WebChartProgettoH.PropBag = resources.GetString("C1WebChartProgettoH.PropBag")
        Me.C1WebChartProgettoH.Size = New System.Drawing.Size(350, 104)
        Me.C1WebChartProgettoH.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.C1WebChartProgettoH, "(default)")
        '
        'C1DockingTabPage6
        '
        Me.C1DockingTabPage6.Controls.Add(Me.C1WebChartProgettoV)
        Me.C1DockingTabPage6.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage6.Name = "C1DockingTabPage6"
        Me.C1DockingTabPage6.Size = New System.Drawing.Size(350, 104)
        Me.C1DockingTabPage6.TabIndex = 1
        Me.C1DockingTabPage6.Text = "Componenti verticali"
        '
        'C1WebChartProgettoV
        '
        Me.C1WebChartProgettoV.BackColor = System.Drawing.Color.Transparent
        Me.C1WebChartProgettoV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1WebChartProgettoV.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.C1WebChartProgettoV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1WebChartProgettoV.Location = New System.Drawing.Point(0, 0)
        Me.C1WebChartProgettoV.Name = "C1WebChartProgettoV"
        Me.C1WebChartProgettoV.PropBag = resources.GetString("C1WebChartProgettoV.PropBag")
        Me.C1WebChartProgettoV.Size = New System.Drawing.Size(350, 104)
        Me.C1WebChartProgettoV.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.C1WebChartProgettoV, "(default)")
        '
        'C1WebChartVER
        '
        Me.C1WebChartVER.BackColor = System.Drawing.Color.Transparent
        Me.C1WebChartVER.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.C1WebChartVER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1WebChartVER.Location = New System.Drawing.Point(4, 134)
        Me.C1WebChartVER.Name = "C1WebChartVER"
        Me.C1WebChartVER.PropBag = resources.GetString("C1WebChartVER.PropBag")
        Me.C1WebChartVER.Size = New System.Drawing.Size(352, 126)
        Me.C1WebChartVER.TabIndex = 1
        '
        'C1WebChartHOR
        '
        Me.C1WebChartHOR.BackColor = System.Drawing.Color.Transparent
        Me.C1WebChartHOR.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.C1WebChartHOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.C1WebChartHOR.Location = New System.Drawing.Point(4, 4)
        Me.C1WebChartHOR.Name = "C1WebChartHOR"
        Me.C1WebChartHOR.PropBag = resources.GetString("C1WebChartHOR.PropBag")
        Me.C1WebChartHOR.Size = New System.Drawing.Size(352, 126)
        Me.C1WebChartHOR.TabIndex = 0
        '
        'ControlWebBrowser2
        '
        Me.ControlWebBrowser2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ControlWebBrowser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ControlWebBrowser2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ControlWebBrowser2.Location = New System.Drawing.Point(158, 7)
        Me.ControlWebBrowser2.Name = "ControlWebBrowser2"
        Me.ControlWebBrowser2.SelectedLanguage = "IT"
        Me.ControlWebBrowser2.Size = New System.Drawing.Size(346, 134)
        Me.ControlWebBrowser2.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.ControlWebBrowser2, "(default)")
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.AutoPopDelay = 500
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.C1SuperTooltip1.HitTestVisible = True
        Me.C1SuperTooltip1.MaximumWidth = 500
        Me.C1SuperTooltip1.RightToLeft = System.Windows.Forms.RightToLeft.Inherit
        Me.C1ThemeController1.SetTheme(Me.C1SuperTooltip1, "(default)")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'C1ContextMenu1
        '
        Me.C1ContextMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2, Me.C1CommandLink3})
        Me.C1ContextMenu1.Name = "C1ContextMenu1"
        Me.C1ContextMenu1.ShortcutText = ""
        Me.C1ThemeController1.SetTheme(Me.C1ContextMenu1, "(default)")
        Me.C1ContextMenu1.VisualStyle = CType(0, C1.Win.C1Command.VisualStyle)
        Me.C1ContextMenu1.VisualStyleBase = CType(5, C1.Win.C1Command.VisualStyle)
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.C1CommandSelezionaTutto
        '
        'C1CommandSelezionaTutto
        '
        Me.C1CommandSelezionaTutto.Name = "C1CommandSelezionaTutto"
        Me.C1CommandSelezionaTutto.ShortcutText = ""
        Me.C1CommandSelezionaTutto.Text = "Seleziona tutto"
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Command = Me.C1CommandCopia
        Me.C1CommandLink3.SortOrder = 1
        '
        'C1CommandCopia
        '
        Me.C1CommandCopia.Icon = CType(resources.GetObject("C1CommandCopia.Icon"), System.Drawing.Icon)
        Me.C1CommandCopia.Name = "C1CommandCopia"
        Me.C1CommandCopia.ShortcutText = ""
        Me.C1CommandCopia.Text = "Copia"
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenu1)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandSelezionaTutto)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandCopia)
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenuGrafici)
        Me.C1CommandHolder1.Owner = Me
        '
        'C1ContextMenuGrafici
        '
        Me.C1ContextMenuGrafici.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1})
        Me.C1ContextMenuGrafici.Name = "C1ContextMenuGrafici"
        Me.C1ContextMenuGrafici.ShortcutText = ""
        Me.C1ThemeController1.SetTheme(Me.C1ContextMenuGrafici, "(default)")
        Me.C1ContextMenuGrafici.VisualStyle = CType(0, C1.Win.C1Command.VisualStyle)
        Me.C1ContextMenuGrafici.VisualStyleBase = CType(5, C1.Win.C1Command.VisualStyle)
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.Text = "New Command"
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = CType(1, C1.Framework.AutoSizeElement)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.MDILabelDescrizione)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonTextBox1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelVersione)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 740)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButtonHelp)
        Me.C1StatusBar1.RightPaneWidth = 100
        Me.C1StatusBar1.Size = New System.Drawing.Size(1366, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "(default)")
        '
        'MDILabelDescrizione
        '
        Me.MDILabelDescrizione.Name = "MDILabelDescrizione"
        Me.MDILabelDescrizione.Text = "*"
        '
        'RibbonTextBox1
        '
        Me.RibbonTextBox1.LabelWidth = 0
        Me.RibbonTextBox1.Name = "RibbonTextBox1"
        Me.RibbonTextBox1.Text = "Questa barra può essere usata come scorciatoia per eseguire alcuni comandi."
        Me.RibbonTextBox1.TextAreaWidth = 600
        '
        'RibbonLabelVersione
        '
        Me.RibbonLabelVersione.Name = "RibbonLabelVersione"
        Me.RibbonLabelVersione.Text = "Versione"
        '
        'RibbonButtonHelp
        '
        Me.RibbonButtonHelp.LargeImage = CType(resources.GetObject("RibbonButtonHelp.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonHelp.Name = "RibbonButtonHelp"
        Me.RibbonButtonHelp.SmallImage = CType(resources.GetObject("RibbonButtonHelp.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonHelp.Text = "Help"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'TimerDemo
        '
        Me.TimerDemo.Interval = 1000
        '
        'MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 762)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MDI"
        Me.Text = "Form1"
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.VisualStyleHolder = CType(0, C1.Win.C1Ribbon.VisualStyle)
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.C1ButtonCalcola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxPeriodoRiferimentoAzioneSismica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.C1TextBoxCu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxLngCalcolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxLatCalcolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox6.PerformLayout()
        CType(Me.C1TextBoxAlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxLng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxLat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxVia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ButtonCercaZona, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPageParametriSismiciSito.ResumeLayout(False)
        CType(Me.C1FlexGridSsCcSt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.C1ButtonVisualizzaSpettri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.C1TextBoxHParatia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxUs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPageSpettri.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.C1TextBoxSpettriNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.C1FlexGridSpettriProgetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Button1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxkv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxkHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ButtonStimaT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxPeriodoRiferimento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxQV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxEtaV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxQH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxEtaH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.C1TextBoxSmorz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxEta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPageStoriaSismica.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.C1TextBoxDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ButtonVisualizzaStoriaSismica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTabStoriaSismica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabStoriaSismica.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        CType(Me.C1FlexGridRisProgetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridRisSpettroV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridRisSpettroH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab2.ResumeLayout(False)
        Me.C1DockingTabPage2.ResumeLayout(False)
        CType(Me.C1WebChartProgettoH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage6.ResumeLayout(False)
        CType(Me.C1WebChartProgettoV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1WebChartVER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1WebChartHOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
