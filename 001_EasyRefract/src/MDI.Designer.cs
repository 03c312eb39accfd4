namespace EasyRefract
{
    public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
    {
        /// <summary>
        /// Variabile di progettazione necessaria.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        #region Codice generato da Progettazione Windows Form

        /// <summary>
        /// Metodo necessario per il supporto della finestra di progettazione. Non modificare
        /// il contenuto del metodo con l'editor di codice.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MDI));
            this.splitContainer1 = new System.Windows.Forms.SplitContainer();
            this.button2 = new System.Windows.Forms.Button();
            this.c1FlexGrid1 = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.c1DockingTabScoppi = new C1.Win.C1Command.C1DockingTab();
            this.c1DockingTabPage6 = new C1.Win.C1Command.C1DockingTabPage();
            this.c1DockingTabPage7 = new C1.Win.C1Command.C1DockingTabPage();
            this.c1ToolBar1 = new C1.Win.C1Command.C1ToolBar();
            this.c1CommandHolder1 = new C1.Win.C1Command.C1CommandHolder();
            this.c1ContextMenu1 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink5 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command5 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink6 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command6 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink37 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandInvertiPolaritaTraccia = new C1.Win.C1Command.C1Command();
            this.c1CommandLink38 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command16 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink1 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command3 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink4 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command4 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink2 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command1 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink3 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command2 = new C1.Win.C1Command.C1Command();
            this.c1CommandAdd = new C1.Win.C1Command.C1Command();
            this.c1CommandRemove = new C1.Win.C1Command.C1Command();
            this.c1Command7 = new C1.Win.C1Command.C1Command();
            this.c1CommandImportaTracce = new C1.Win.C1Command.C1Command();
            this.c1Command8 = new C1.Win.C1Command.C1Command();
            this.c1CommandAssegna = new C1.Win.C1Command.C1Command();
            this.c1CommandSposta = new C1.Win.C1Command.C1Command();
            this.c1CommandElimina = new C1.Win.C1Command.C1Command();
            this.c1CommandFiltro = new C1.Win.C1Command.C1Command();
            this.c1CommandControl1 = new C1.Win.C1Command.C1CommandControl();
            this.c1ComboVisTracce = new C1.Win.C1List.C1Combo();
            this.c1CommandAssegna2 = new C1.Win.C1Command.C1Command();
            this.c1CommandSposta2 = new C1.Win.C1Command.C1Command();
            this.c1CommandElimina2 = new C1.Win.C1Command.C1Command();
            this.c1Command9 = new C1.Win.C1Command.C1Command();
            this.c1CommandRidisegna = new C1.Win.C1Command.C1Command();
            this.c1ContextMenu2 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink34 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink35 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink36 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink33 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandSep2 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink18 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink20 = new C1.Win.C1Command.C1CommandLink();
            this.c1Command11 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink21 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink25 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandSep = new C1.Win.C1Command.C1Command();
            this.c1CommandLink26 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandEscludiSorgente = new C1.Win.C1Command.C1Command();
            this.CmdPreviewCad = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandPreviewCad = new C1.Win.C1Command.C1Command();
            this.c1Command10 = new C1.Win.C1Command.C1Command();
            this.c1Command12 = new C1.Win.C1Command.C1Command();
            this.c1Command13 = new C1.Win.C1Command.C1Command();
            this.c1CommandRicaricaOriginali = new C1.Win.C1Command.C1Command();
            this.c1Command14 = new C1.Win.C1Command.C1CommandMenu();
            this.c1CommandLink29 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandCalcoloAutomatrico2Strati = new C1.Win.C1Command.C1Command();
            this.c1CommandCalcoloAutomatrico3Strati_ = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandCalcoloAutomatrico3Strati = new C1.Win.C1Command.C1Command();
            this.c1CommandLink30 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandCalcoloAutomatrico4Strati = new C1.Win.C1Command.C1Command();
            this.c1CommandLink31 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandCalcoloAutomatrico5Strati = new C1.Win.C1Command.C1Command();
            this.c1ContextMenu3 = new C1.Win.C1Command.C1ContextMenu();
            this.c1CommandLink27 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandDensitaAutomatica = new C1.Win.C1Command.C1Command();
            this.c1Command15 = new C1.Win.C1Command.C1Command();
            this.c1CommandImportaTracceVs = new C1.Win.C1Command.C1CommandMenu();
            this.c1CommandLink28 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandImportaTracceVP = new C1.Win.C1Command.C1Command();
            this.c1CommandLink10 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandImportaTracceVs1 = new C1.Win.C1Command.C1Command();
            this.c1CommandLink32 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandImportaTracceVs2 = new C1.Win.C1Command.C1Command();
            this.c1CommandSpostasopra = new C1.Win.C1Command.C1Command();
            this.c1CommandSpostaSotto = new C1.Win.C1Command.C1Command();
            this.c1ChartTV = new C1.Win.C1Chart.C1Chart();
            this.c1ChartTG = new C1.Win.C1Chart.C1Chart();
            this.c1DockingTabPage5 = new C1.Win.C1Command.C1DockingTabPage();
            this.c1ChartDromocrone = new C1.Win.C1Chart.C1Chart();
            this.c1ChartTracce = new C1.Win.C1Chart.C1Chart();
            this.c1FlexGridModuli = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.c1Chart3D1 = new C1.Win.C1Chart3D.C1Chart3D();
            this.c1CommandLink7 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink8 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink9 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLinkImportaVs = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink23 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink22 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink15 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink24 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink17 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink11 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink12 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink13 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink14 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLink19 = new C1.Win.C1Command.C1CommandLink();
            this.c1CommandLinkSelezioneAutomaticaDromocrone = new C1.Win.C1Command.C1CommandLink();
            this.panel1 = new System.Windows.Forms.Panel();
            this.label13 = new System.Windows.Forms.Label();
            this.textBoxPosizioneSorgenteZ = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.comboBoxStratoIniziale = new System.Windows.Forms.ComboBox();
            this.labelStratoIniziale = new System.Windows.Forms.Label();
            this.button1 = new System.Windows.Forms.Button();
            this.textBoxPosizioneSorgente = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.c1DockingTabtracceDromocrone = new C1.Win.C1Command.C1DockingTab();
            this.c1DockingTabPage1 = new C1.Win.C1Command.C1DockingTabPage();
            this.splitContainer4 = new System.Windows.Forms.SplitContainer();
            this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.label11 = new System.Windows.Forms.Label();
            this.numericUpDown1 = new System.Windows.Forms.NumericUpDown();
            this.label12 = new System.Windows.Forms.Label();
            this.numericUpDown2 = new System.Windows.Forms.NumericUpDown();
            this.checkBoxTroncaTracce = new System.Windows.Forms.CheckBox();
            this.checkBoxAmplificazioneUnica = new System.Windows.Forms.CheckBox();
            this.c1DockingTabPage2 = new C1.Win.C1Command.C1DockingTabPage();
            this.comboBoxStratoID = new System.Windows.Forms.ComboBox();
            this.checkBox1 = new System.Windows.Forms.CheckBox();
            this.button6 = new System.Windows.Forms.Button();
            this.button5 = new System.Windows.Forms.Button();
            this.button4 = new System.Windows.Forms.Button();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.c1Ribbon1 = new C1.Win.C1Ribbon.C1Ribbon();
            this.ribbonApplicationMenu1 = new C1.Win.C1Ribbon.RibbonApplicationMenu();
            this.ribbonButtonExit2 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonNuovo1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonApri1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonSalva1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonSalaConnome1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator8 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonApriMainFolder = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator9 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonEsporta = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonCSV = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator10 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonAnteprima1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator12 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonInviaEmail = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonBottomToolBar1 = new C1.Win.C1Ribbon.RibbonBottomToolBar();
            this.ribbonConfigToolBar1 = new C1.Win.C1Ribbon.RibbonConfigToolBar();
            this.ribbonQat1 = new C1.Win.C1Ribbon.RibbonQat();
            this.ribbonTab1 = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonGroup1 = new C1.Win.C1Ribbon.RibbonGroup();
            this.New = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator1 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonApri = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator2 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonSalva = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonSalvaConNome = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator35 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.rb_geodropbox = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator3 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonAnteprima = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonGroup8 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonAnnulla = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonRipristina = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator27 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonImgCopy = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonColori = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonComboBoxTipoOnde = new C1.Win.C1Ribbon.RibbonComboBox();
            this.ribbonButtonVp = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonVs = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonComboBoxCriticalDistance = new C1.Win.C1Ribbon.RibbonComboBox();
            this.ribbonGroup2 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonPosizioneGeofoni = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonTrasporta = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator23 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonPosizioneTracce = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator32 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonToggleButtonDromocrone = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonGroup4 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonOpzioniScoppi = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonGroup3 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonDatiStudioTecnico = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonGroup9 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonEsportaAltriSoftware = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator15 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonEsportaImmagine = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonEsportaDXF = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonRTF = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator17 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonEsportaASCII = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator24 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonEsportaCSV = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonTabTracce = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonGroupTracce = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonNumericBoxAmplTracce = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonToggleButtonZoomFilestraSeparata = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonSeparator19 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonNumericDurataAcquisizione = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxTempoMaxVisualizzazioneTracce = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxTimeZoom = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonSeparator11 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonComboBoxEvidenziaOnda = new C1.Win.C1Ribbon.RibbonComboBox();
            this.ribbonComboBoxVisualizzaTraccia = new C1.Win.C1Ribbon.RibbonComboBox();
            this.ribbonToolBar1 = new C1.Win.C1Ribbon.RibbonToolBar();
            this.ribbonColorPickerSemionda = new C1.Win.C1Ribbon.RibbonColorPicker();
            this.ribbonTrackBarTrasparenza = new C1.Win.C1Ribbon.RibbonTrackBar();
            this.ribbonSeparator18 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonAmplificazioneTracceSingole = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonNumericBoxXmin = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxXMax = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonSeparator16 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonTextBoxTmaxPick = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonTextBoxLarghezzaFinestraPick = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonButtonPickingAutomatico = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator29 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonToggleButtonGrigliaTracce = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonTabDromocrone = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonGroupVisualizza = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonCheckBoxDromocroneTraslate = new C1.Win.C1Ribbon.RibbonCheckBox();
            this.ribbonToggleButtonShot = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonToggleButtonDromo = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonToggleButtonVelocita = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonSeparator22 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonComboBoxBattute = new C1.Win.C1Ribbon.RibbonComboBox();
            this.ribbonComboBoxTipoDromocrone = new C1.Win.C1Ribbon.RibbonComboBox();
            this.ribbonSeparator28 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonNumericBoxMinXDromocrone = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxMaxXDromocrone = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxstepXDromocrone = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxMinYDromocrone = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxMaxYDromocrone = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxstepYDromocrone = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonSeparator30 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonToggleButtonGrigliaDromocrone = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonSeparator33 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonToggleButtonEffettiVisivi = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonTabDisegno = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonGroupZoomTutto = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonTutto = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonZoomPiu = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonZoomMeno = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonZoomWindow = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonPan = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonRidisegna = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator14 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonNumericBoxAngoloSemicerchio = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxAltezzaTesto = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxSpessoreMax = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonSeparator13 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonNumericBoxScalaX = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonNumericBoxScalaY = new C1.Win.C1Ribbon.RibbonNumericBox();
            this.ribbonButtonTesto = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator26 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonTextBoxDidascaliaAsseX = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonTextBoxDidascaliaAsseY = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonSeparator31 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonToggleButtonGrigliaProfilo = new C1.Win.C1Ribbon.RibbonToggleButton();
            this.ribbonGroup5 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonTextBoxMinX = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonTextBoxMaxX = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonSeparator25 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonTextBoxMinY = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonTextBoxMaxY = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonGroup7 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonColorPickerRaggio = new C1.Win.C1Ribbon.RibbonColorPicker();
            this.ribbonTextBoxRaggio = new C1.Win.C1Ribbon.RibbonTextBox();
            this.ribbonTab2 = new C1.Win.C1Ribbon.RibbonTab();
            this.ribbonGroup10 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonLingua = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator6 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButton2 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator34 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonHelp1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator5 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonFaq = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator7 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.RibbonButtonVersioneEControllo = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator4 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButton1 = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator20 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonInformazioni = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonSeparator21 = new C1.Win.C1Ribbon.RibbonSeparator();
            this.ribbonButtonRegistrazione = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonGroup6 = new C1.Win.C1Ribbon.RibbonGroup();
            this.ribbonButtonRSS = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonOnline = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonTopToolBar1 = new C1.Win.C1Ribbon.RibbonTopToolBar();
            this.c1DockingTab1 = new C1.Win.C1Command.C1DockingTab();
            this.c1DockingTabPageDatiGenerali = new C1.Win.C1Command.C1DockingTabPage();
            this.splitContainer3 = new System.Windows.Forms.SplitContainer();
            this.c1ButtonEliminaAllegaFoto = new C1.Win.C1Input.C1Button();
            this.c1ButtonAllegaFoto = new C1.Win.C1Input.C1Button();
            this.label10 = new System.Windows.Forms.Label();
            this.c1ButtonDatiGeneraliApplica = new C1.Win.C1Input.C1Button();
            this.groupBox6 = new System.Windows.Forms.GroupBox();
            this.tbvia = new System.Windows.Forms.TextBox();
            this.label55 = new System.Windows.Forms.Label();
            this.label70 = new System.Windows.Forms.Label();
            this.TbAltitudine = new System.Windows.Forms.TextBox();
            this.label67 = new System.Windows.Forms.Label();
            this.TbLongitudine = new System.Windows.Forms.TextBox();
            this.label21 = new System.Windows.Forms.Label();
            this.TbLatitudine = new System.Windows.Forms.TextBox();
            this.label20 = new System.Windows.Forms.Label();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.label9 = new System.Windows.Forms.Label();
            this.TBResponsabile = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.TBOperatore = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.TBCantiere = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.TBCommittente = new System.Windows.Forms.TextBox();
            this.label1 = new System.Windows.Forms.Label();
            this.dateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            this.TbDescrizione = new System.Windows.Forms.TextBox();
            this.label66 = new System.Windows.Forms.Label();
            this.WebBrowser1 = new Dormeto.WebBrowser.GSControlWebBrowser();
            this.c1DockingTabPageInputDati = new C1.Win.C1Command.C1DockingTabPage();
            this.c1DockingTabPageGrm = new C1.Win.C1Command.C1DockingTabPage();
            this.splitContainer2 = new System.Windows.Forms.SplitContainer();
            this.splitContainer5 = new System.Windows.Forms.SplitContainer();
            this.c1FlexGridRis = new C1.Win.C1FlexGrid.C1FlexGrid();
            this.panel2 = new System.Windows.Forms.Panel();
            this.label6 = new System.Windows.Forms.Label();
            this.c1ButtonXY = new C1.Win.C1Input.C1Button();
            this.numericUpDownXYVel = new System.Windows.Forms.NumericUpDown();
            this.c1DockingTabTvTg = new C1.Win.C1Command.C1DockingTab();
            this.c1DockingTabPageFunzVel = new C1.Win.C1Command.C1DockingTabPage();
            this.c1DockingTabPageFunzTP = new C1.Win.C1Command.C1DockingTabPage();
            this.c1DockingTabPage3 = new C1.Win.C1Command.C1DockingTabPage();
            this.c1StatusBar1 = new C1.Win.C1Ribbon.C1StatusBar();
            this.ribbonLabelCount = new C1.Win.C1Ribbon.RibbonLabel();
            this.ribbonLabelDesc = new C1.Win.C1Ribbon.RibbonLabel();
            this.ribbonTextBox1 = new C1.Win.C1Ribbon.RibbonTextBox();
            this.RibbonLabelVersione = new C1.Win.C1Ribbon.RibbonButton();
            this.StatusButtonLanguage = new C1.Win.C1Ribbon.RibbonButton();
            this.RibbonButtonAggiornamento = new C1.Win.C1Ribbon.RibbonButton();
            this.ribbonButtonInfoErrors = new C1.Win.C1Ribbon.RibbonButton();
            this.c1CommandLink16 = new C1.Win.C1Command.C1CommandLink();
            this.c1SuperTooltip1 = new C1.Win.C1SuperTooltip.C1SuperTooltip(this.components);
            this.c1ThemeController1 = new C1.Win.C1Themes.C1ThemeController();
            this.notifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.helpProvider1 = new System.Windows.Forms.HelpProvider();
            this.timerdemo = new System.Windows.Forms.Timer(this.components);
            this.userControl11 = new UserControl1();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer1)).BeginInit();
            this.splitContainer1.Panel1.SuspendLayout();
            this.splitContainer1.Panel2.SuspendLayout();
            this.splitContainer1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1FlexGrid1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1DockingTabScoppi)).BeginInit();
            this.c1DockingTabScoppi.SuspendLayout();
            this.c1ToolBar1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1CommandHolder1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ComboVisTracce)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ChartTV)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ChartTG)).BeginInit();
            this.c1DockingTabPage5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1ChartDromocrone)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ChartTracce)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1FlexGridModuli)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1Chart3D1)).BeginInit();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1DockingTabtracceDromocrone)).BeginInit();
            this.c1DockingTabtracceDromocrone.SuspendLayout();
            this.c1DockingTabPage1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer4)).BeginInit();
            this.splitContainer4.Panel1.SuspendLayout();
            this.splitContainer4.Panel2.SuspendLayout();
            this.splitContainer4.SuspendLayout();
            this.flowLayoutPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDown1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDown2)).BeginInit();
            this.c1DockingTabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1Ribbon1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1DockingTab1)).BeginInit();
            this.c1DockingTab1.SuspendLayout();
            this.c1DockingTabPageDatiGenerali.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer3)).BeginInit();
            this.splitContainer3.Panel1.SuspendLayout();
            this.splitContainer3.Panel2.SuspendLayout();
            this.splitContainer3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1ButtonEliminaAllegaFoto)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ButtonAllegaFoto)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ButtonDatiGeneraliApplica)).BeginInit();
            this.groupBox6.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.c1DockingTabPageInputDati.SuspendLayout();
            this.c1DockingTabPageGrm.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer2)).BeginInit();
            this.splitContainer2.Panel1.SuspendLayout();
            this.splitContainer2.Panel2.SuspendLayout();
            this.splitContainer2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer5)).BeginInit();
            this.splitContainer5.Panel1.SuspendLayout();
            this.splitContainer5.Panel2.SuspendLayout();
            this.splitContainer5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1FlexGridRis)).BeginInit();
            this.panel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1ButtonXY)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numericUpDownXYVel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1DockingTabTvTg)).BeginInit();
            this.c1DockingTabTvTg.SuspendLayout();
            this.c1DockingTabPageFunzVel.SuspendLayout();
            this.c1DockingTabPageFunzTP.SuspendLayout();
            this.c1DockingTabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.c1StatusBar1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ThemeController1)).BeginInit();
            this.SuspendLayout();
            // 
            // splitContainer1
            // 
            this.splitContainer1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
            this.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            this.splitContainer1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.splitContainer1.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
            this.splitContainer1.Location = new System.Drawing.Point(0, 0);
            this.splitContainer1.Name = "splitContainer1";
            // 
            // splitContainer1.Panel1
            // 
            this.splitContainer1.Panel1.Controls.Add(this.button2);
            this.splitContainer1.Panel1.Controls.Add(this.c1FlexGrid1);
            this.splitContainer1.Panel1.Controls.Add(this.c1DockingTabScoppi);
            this.splitContainer1.Panel1.Controls.Add(this.c1ToolBar1);
            this.splitContainer1.Panel1.Controls.Add(this.panel1);
            // 
            // splitContainer1.Panel2
            // 
            this.splitContainer1.Panel2.Controls.Add(this.c1DockingTabtracceDromocrone);
            this.splitContainer1.Panel2.Controls.Add(this.comboBoxStratoID);
            this.splitContainer1.Panel2.Controls.Add(this.checkBox1);
            this.splitContainer1.Panel2.Controls.Add(this.button6);
            this.splitContainer1.Panel2.Controls.Add(this.button5);
            this.splitContainer1.Panel2.Controls.Add(this.button4);
            this.splitContainer1.Size = new System.Drawing.Size(1352, 554);
            this.splitContainer1.SplitterDistance = 363;
            this.splitContainer1.SplitterWidth = 8;
            this.splitContainer1.TabIndex = 1;
            this.c1ThemeController1.SetTheme(this.splitContainer1, "(default)");
            // 
            // button2
            // 
            this.button2.BackColor = System.Drawing.Color.Transparent;
            this.button2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button2.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
            this.button2.Location = new System.Drawing.Point(170, 95);
            this.button2.Name = "button2";
            this.button2.Size = new System.Drawing.Size(81, 20);
            this.button2.TabIndex = 21;
            this.button2.Text = "Autopicking";
            this.c1ThemeController1.SetTheme(this.button2, "(default)");
            this.button2.UseVisualStyleBackColor = true;
            this.button2.Visible = false;
            this.button2.Click += new System.EventHandler(this.button2_Click_1);
            // 
            // c1FlexGrid1
            // 
            this.c1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None;
            this.c1FlexGrid1.BackColor = System.Drawing.Color.White;
            this.c1FlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.ThemedFixed;
            this.c1CommandHolder1.SetC1ContextMenu(this.c1FlexGrid1, this.c1ContextMenu1);
            this.c1FlexGrid1.ColumnInfo = resources.GetString("c1FlexGrid1.ColumnInfo");
            this.c1FlexGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.c1FlexGrid1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.c1FlexGrid1.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
            this.c1FlexGrid1.Location = new System.Drawing.Point(0, 117);
            this.c1FlexGrid1.Name = "c1FlexGrid1";
            this.c1FlexGrid1.Rows.DefaultSize = 20;
            this.c1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.MultiRange;
            this.c1FlexGrid1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Always;
            this.c1FlexGrid1.Size = new System.Drawing.Size(363, 437);
            this.c1FlexGrid1.StyleInfo = resources.GetString("c1FlexGrid1.StyleInfo");
            this.c1FlexGrid1.TabIndex = 1;
            this.c1ThemeController1.SetTheme(this.c1FlexGrid1, "(default)");
            this.c1FlexGrid1.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.c1FlexGrid1_AfterEdit);
            this.c1FlexGrid1.Click += new System.EventHandler(this.c1FlexGrid1_Click);
            this.c1FlexGrid1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.c1FlexGrid1_KeyDown);
            // 
            // c1DockingTabScoppi
            // 
            this.c1DockingTabScoppi.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
            this.c1DockingTabScoppi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.c1DockingTabScoppi.Controls.Add(this.c1DockingTabPage6);
            this.c1DockingTabScoppi.Controls.Add(this.c1DockingTabPage7);
            this.c1DockingTabScoppi.Dock = System.Windows.Forms.DockStyle.Top;
            this.c1DockingTabScoppi.HotTrack = true;
            this.c1DockingTabScoppi.Location = new System.Drawing.Point(0, 89);
            this.c1DockingTabScoppi.Name = "c1DockingTabScoppi";
            this.c1DockingTabScoppi.SelectedIndex = 1;
            this.c1DockingTabScoppi.Size = new System.Drawing.Size(363, 28);
            this.c1DockingTabScoppi.TabIndex = 3;
            this.c1DockingTabScoppi.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Stretch;
            this.c1DockingTabScoppi.TabsShowFocusCues = false;
            this.c1DockingTabScoppi.TabsSpacing = 2;
            this.c1DockingTabScoppi.TabStyle = C1.Win.C1Command.TabStyleEnum.Browsable;
            this.c1ThemeController1.SetTheme(this.c1DockingTabScoppi, "(default)");
            this.c1DockingTabScoppi.SelectedIndexChanging += new C1.Win.C1Command.SelectedIndexChangingEventHandler(this.c1DockingTabScoppi_SelectedIndexChanging);
            this.c1DockingTabScoppi.SelectedIndexChanged += new System.EventHandler(this.c1DockingTabScoppi_SelectedIndexChanged);
            // 
            // c1DockingTabPage6
            // 
            this.c1DockingTabPage6.Location = new System.Drawing.Point(1, 24);
            this.c1DockingTabPage6.Name = "c1DockingTabPage6";
            this.c1DockingTabPage6.Size = new System.Drawing.Size(361, 3);
            this.c1DockingTabPage6.TabIndex = 0;
            this.c1DockingTabPage6.Text = "Page6";
            // 
            // c1DockingTabPage7
            // 
            this.c1DockingTabPage7.Location = new System.Drawing.Point(1, 24);
            this.c1DockingTabPage7.Name = "c1DockingTabPage7";
            this.c1DockingTabPage7.Size = new System.Drawing.Size(361, 3);
            this.c1DockingTabPage7.TabIndex = 1;
            this.c1DockingTabPage7.Text = "Page7";
            // 
            // c1ToolBar1
            // 
            this.c1ToolBar1.AccessibleName = "Tool Bar";
            this.c1ToolBar1.AutoSize = false;
            this.c1ToolBar1.CommandHolder = this.c1CommandHolder1;
            this.c1ToolBar1.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink7,
            this.c1CommandLink8,
            this.c1CommandLink9,
            this.c1CommandLinkImportaVs,
            this.c1CommandLink23,
            this.c1CommandLink22,
            this.c1CommandLink15,
            this.c1CommandLink24,
            this.c1CommandLink17,
            this.c1CommandLink11,
            this.c1CommandLink12,
            this.c1CommandLink13,
            this.c1CommandLink14,
            this.c1CommandLink19,
            this.c1CommandLinkSelezioneAutomaticaDromocrone});
            this.c1ToolBar1.Controls.Add(this.c1ComboVisTracce);
            this.c1ToolBar1.Dock = System.Windows.Forms.DockStyle.Top;
            this.c1ToolBar1.Location = new System.Drawing.Point(0, 61);
            this.c1ToolBar1.Movable = false;
            this.c1ToolBar1.Name = "c1ToolBar1";
            this.c1ToolBar1.Size = new System.Drawing.Size(363, 28);
            this.c1ToolBar1.Text = "c1ToolBar1";
            this.c1ThemeController1.SetTheme(this.c1ToolBar1, "(default)");
            // 
            // c1CommandHolder1
            // 
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu1);
            this.c1CommandHolder1.Commands.Add(this.c1Command1);
            this.c1CommandHolder1.Commands.Add(this.c1Command2);
            this.c1CommandHolder1.Commands.Add(this.c1Command3);
            this.c1CommandHolder1.Commands.Add(this.c1Command4);
            this.c1CommandHolder1.Commands.Add(this.c1Command5);
            this.c1CommandHolder1.Commands.Add(this.c1Command6);
            this.c1CommandHolder1.Commands.Add(this.c1CommandAdd);
            this.c1CommandHolder1.Commands.Add(this.c1CommandRemove);
            this.c1CommandHolder1.Commands.Add(this.c1Command7);
            this.c1CommandHolder1.Commands.Add(this.c1CommandImportaTracce);
            this.c1CommandHolder1.Commands.Add(this.c1Command8);
            this.c1CommandHolder1.Commands.Add(this.c1CommandAssegna);
            this.c1CommandHolder1.Commands.Add(this.c1CommandSposta);
            this.c1CommandHolder1.Commands.Add(this.c1CommandElimina);
            this.c1CommandHolder1.Commands.Add(this.c1CommandFiltro);
            this.c1CommandHolder1.Commands.Add(this.c1CommandControl1);
            this.c1CommandHolder1.Commands.Add(this.c1CommandAssegna2);
            this.c1CommandHolder1.Commands.Add(this.c1CommandSposta2);
            this.c1CommandHolder1.Commands.Add(this.c1CommandElimina2);
            this.c1CommandHolder1.Commands.Add(this.c1Command9);
            this.c1CommandHolder1.Commands.Add(this.c1CommandRidisegna);
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu2);
            this.c1CommandHolder1.Commands.Add(this.c1Command10);
            this.c1CommandHolder1.Commands.Add(this.c1Command11);
            this.c1CommandHolder1.Commands.Add(this.c1Command12);
            this.c1CommandHolder1.Commands.Add(this.c1Command13);
            this.c1CommandHolder1.Commands.Add(this.c1CommandRicaricaOriginali);
            this.c1CommandHolder1.Commands.Add(this.c1CommandSep);
            this.c1CommandHolder1.Commands.Add(this.c1CommandEscludiSorgente);
            this.c1CommandHolder1.Commands.Add(this.c1Command14);
            this.c1CommandHolder1.Commands.Add(this.c1CommandCalcoloAutomatrico3Strati);
            this.c1CommandHolder1.Commands.Add(this.c1CommandCalcoloAutomatrico2Strati);
            this.c1CommandHolder1.Commands.Add(this.c1CommandCalcoloAutomatrico4Strati);
            this.c1CommandHolder1.Commands.Add(this.c1CommandCalcoloAutomatrico5Strati);
            this.c1CommandHolder1.Commands.Add(this.c1ContextMenu3);
            this.c1CommandHolder1.Commands.Add(this.c1CommandDensitaAutomatica);
            this.c1CommandHolder1.Commands.Add(this.c1Command15);
            this.c1CommandHolder1.Commands.Add(this.c1CommandImportaTracceVs);
            this.c1CommandHolder1.Commands.Add(this.c1CommandImportaTracceVs2);
            this.c1CommandHolder1.Commands.Add(this.c1CommandImportaTracceVs1);
            this.c1CommandHolder1.Commands.Add(this.c1CommandImportaTracceVP);
            this.c1CommandHolder1.Commands.Add(this.c1CommandSep2);
            this.c1CommandHolder1.Commands.Add(this.c1CommandSpostasopra);
            this.c1CommandHolder1.Commands.Add(this.c1CommandSpostaSotto);
            this.c1CommandHolder1.Commands.Add(this.c1CommandInvertiPolaritaTraccia);
            this.c1CommandHolder1.Commands.Add(this.c1Command16);
            this.c1CommandHolder1.Commands.Add(this.c1CommandPreviewCad);
            this.c1CommandHolder1.Owner = this;
            // 
            // c1ContextMenu1
            // 
            this.c1ContextMenu1.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink5,
            this.c1CommandLink6,
            this.c1CommandLink37,
            this.c1CommandLink38,
            this.c1CommandLink1,
            this.c1CommandLink4,
            this.c1CommandLink2,
            this.c1CommandLink3});
            this.c1ContextMenu1.Name = "c1ContextMenu1";
            this.c1ContextMenu1.ShortcutText = "";
            this.c1ThemeController1.SetTheme(this.c1ContextMenu1, "(default)");
            this.c1ContextMenu1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom;
            this.c1ContextMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            this.c1ContextMenu1.Popup += new System.EventHandler(this.c1ContextMenu1_Popup);
            // 
            // c1CommandLink5
            // 
            this.c1CommandLink5.Command = this.c1Command5;
            this.c1CommandLink5.Text = "5098 Importa tracce...";
            this.c1CommandLink5.ToolTipText = "5098 Importa tracce...";
            // 
            // c1Command5
            // 
            this.c1Command5.Name = "c1Command5";
            this.c1Command5.ShortcutText = "";
            this.c1Command5.Text = "5098 Importa tracce...";
            this.c1Command5.ToolTipText = "5098 Importa tracce...";
            this.c1Command5.Click += new C1.Win.C1Command.ClickEventHandler(this.c1Command5_Click);
            // 
            // c1CommandLink6
            // 
            this.c1CommandLink6.Command = this.c1Command6;
            this.c1CommandLink6.SortOrder = 1;
            // 
            // c1Command6
            // 
            this.c1Command6.Name = "c1Command6";
            this.c1Command6.ShortcutText = "";
            this.c1Command6.Text = "-";
            // 
            // c1CommandLink37
            // 
            this.c1CommandLink37.Command = this.c1CommandInvertiPolaritaTraccia;
            this.c1CommandLink37.SortOrder = 2;
            this.c1CommandLink37.Text = "5146Inverti polarità traccia";
            // 
            // c1CommandInvertiPolaritaTraccia
            // 
            this.c1CommandInvertiPolaritaTraccia.Name = "c1CommandInvertiPolaritaTraccia";
            this.c1CommandInvertiPolaritaTraccia.ShortcutText = "";
            this.c1CommandInvertiPolaritaTraccia.Text = "5146Inverti polarità traccia";
            this.c1CommandInvertiPolaritaTraccia.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandInvertiPolaritaTraccia_Click);
            // 
            // c1CommandLink38
            // 
            this.c1CommandLink38.Command = this.c1Command16;
            this.c1CommandLink38.SortOrder = 3;
            // 
            // c1Command16
            // 
            this.c1Command16.Name = "c1Command16";
            this.c1Command16.ShortcutText = "";
            this.c1Command16.Text = "-";
            // 
            // c1CommandLink1
            // 
            this.c1CommandLink1.Command = this.c1Command3;
            this.c1CommandLink1.SortOrder = 4;
            this.c1CommandLink1.Text = "281 Seleziona tutto";
            this.c1CommandLink1.ToolTipText = "281 Seleziona tutto";
            // 
            // c1Command3
            // 
            this.c1Command3.Name = "c1Command3";
            this.c1Command3.ShortcutText = "";
            this.c1Command3.Text = "281 Seleziona tutto";
            this.c1Command3.ToolTipText = "281 Seleziona tutto";
            this.c1Command3.Click += new C1.Win.C1Command.ClickEventHandler(this.c1Command3_Click);
            // 
            // c1CommandLink4
            // 
            this.c1CommandLink4.Command = this.c1Command4;
            this.c1CommandLink4.SortOrder = 5;
            // 
            // c1Command4
            // 
            this.c1Command4.Name = "c1Command4";
            this.c1Command4.ShortcutText = "";
            this.c1Command4.Text = "-";
            // 
            // c1CommandLink2
            // 
            this.c1CommandLink2.Command = this.c1Command1;
            this.c1CommandLink2.SortOrder = 6;
            this.c1CommandLink2.Text = "275 Copia";
            this.c1CommandLink2.ToolTipText = "275 Copia";
            // 
            // c1Command1
            // 
            this.c1Command1.Image = global::EasyRefract.Properties.Resources.Copy1;
            this.c1Command1.Name = "c1Command1";
            this.c1Command1.ShortcutText = "";
            this.c1Command1.Text = "275 Copia";
            this.c1Command1.ToolTipText = "275 Copia";
            this.c1Command1.Click += new C1.Win.C1Command.ClickEventHandler(this.c1Command1_Click);
            // 
            // c1CommandLink3
            // 
            this.c1CommandLink3.Command = this.c1Command2;
            this.c1CommandLink3.SortOrder = 7;
            this.c1CommandLink3.Text = "277 Incolla";
            this.c1CommandLink3.ToolTipText = "277 Incolla";
            // 
            // c1Command2
            // 
            this.c1Command2.Image = global::EasyRefract.Properties.Resources.Paste1;
            this.c1Command2.Name = "c1Command2";
            this.c1Command2.ShortcutText = "";
            this.c1Command2.Text = "277 Incolla";
            this.c1Command2.ToolTipText = "277 Incolla";
            this.c1Command2.Click += new C1.Win.C1Command.ClickEventHandler(this.c1Command2_Click);
            // 
            // c1CommandAdd
            // 
            this.c1CommandAdd.Image = global::EasyRefract.Properties.Resources.AddAccount;
            this.c1CommandAdd.Name = "c1CommandAdd";
            this.c1CommandAdd.ShortcutText = "";
            this.c1CommandAdd.Text = "5024Aggiungi battuta";
            this.c1CommandAdd.ToolTipText = "5024Aggiungi battuta";
            this.c1CommandAdd.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandAdd_Click);
            // 
            // c1CommandRemove
            // 
            this.c1CommandRemove.Image = global::EasyRefract.Properties.Resources.remove;
            this.c1CommandRemove.Name = "c1CommandRemove";
            this.c1CommandRemove.ShortcutText = "";
            this.c1CommandRemove.Text = "5025Rimuovi battuta";
            this.c1CommandRemove.ToolTipText = "5025Rimuovi battuta";
            this.c1CommandRemove.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandRemove_Click);
            // 
            // c1Command7
            // 
            this.c1Command7.Name = "c1Command7";
            this.c1Command7.ShortcutText = "";
            this.c1Command7.Text = "-";
            // 
            // c1CommandImportaTracce
            // 
            this.c1CommandImportaTracce.Name = "c1CommandImportaTracce";
            this.c1CommandImportaTracce.ShortcutText = "";
            this.c1CommandImportaTracce.Text = "5026Importa tracce...";
            this.c1CommandImportaTracce.ToolTipText = "5026Importa tracce...";
            this.c1CommandImportaTracce.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandImportaTracce_Click);
            // 
            // c1Command8
            // 
            this.c1Command8.Name = "c1Command8";
            this.c1Command8.ShortcutText = "";
            this.c1Command8.Text = "-";
            // 
            // c1CommandAssegna
            // 
            this.c1CommandAssegna.Image = global::EasyRefract.Properties.Resources.OutlookTaskMarkComplete;
            this.c1CommandAssegna.Name = "c1CommandAssegna";
            this.c1CommandAssegna.ShortcutText = "";
            this.c1CommandAssegna.Text = "5030 Assegna";
            this.c1CommandAssegna.ToolTipText = "5030 Assegna";
            this.c1CommandAssegna.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandAssegna_Click);
            // 
            // c1CommandSposta
            // 
            this.c1CommandSposta.Image = global::EasyRefract.Properties.Resources.AutomaticResize;
            this.c1CommandSposta.Name = "c1CommandSposta";
            this.c1CommandSposta.ShortcutText = "";
            this.c1CommandSposta.Text = "5031 Sposta";
            this.c1CommandSposta.ToolTipText = "5031 Sposta";
            this.c1CommandSposta.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandSposta_Click);
            // 
            // c1CommandElimina
            // 
            this.c1CommandElimina.Image = global::EasyRefract.Properties.Resources.AdpDiagramDeleteTable;
            this.c1CommandElimina.Name = "c1CommandElimina";
            this.c1CommandElimina.ShortcutText = "";
            this.c1CommandElimina.Text = "5032 Elimina";
            this.c1CommandElimina.ToolTipText = "5032 Elimina";
            this.c1CommandElimina.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandElimina_Click);
            // 
            // c1CommandFiltro
            // 
            this.c1CommandFiltro.Image = global::EasyRefract.Properties.Resources.AutoFilterClassic;
            this.c1CommandFiltro.Name = "c1CommandFiltro";
            this.c1CommandFiltro.ShortcutText = "";
            this.c1CommandFiltro.Text = "5028Filtra";
            this.c1CommandFiltro.ToolTipText = "5028Filtra";
            this.c1CommandFiltro.Visible = false;
            this.c1CommandFiltro.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandFiltro_Click);
            // 
            // c1CommandControl1
            // 
            this.c1CommandControl1.Control = this.c1ComboVisTracce;
            this.c1CommandControl1.Name = "c1CommandControl1";
            this.c1CommandControl1.ShortcutText = "";
            this.c1CommandControl1.Visible = false;
            this.c1CommandControl1.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandControl1_Click);
            this.c1CommandControl1.TextChanged += new System.EventHandler(this.c1CommandControl1_TextChanged);
            // 
            // c1ComboVisTracce
            // 
            this.c1ComboVisTracce.AddItemSeparator = ';';
            this.c1ComboVisTracce.Caption = "";
            this.c1ComboVisTracce.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal;
            this.c1ComboVisTracce.ColumnHeaders = false;
            this.c1ComboVisTracce.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList;
            this.c1ComboVisTracce.DataMode = C1.Win.C1List.DataModeEnum.AddItem;
            this.c1ComboVisTracce.DeadAreaBackColor = System.Drawing.Color.Empty;
            this.c1ComboVisTracce.EditorBackColor = System.Drawing.SystemColors.Window;
            this.c1ComboVisTracce.EditorFont = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.c1ComboVisTracce.EditorForeColor = System.Drawing.SystemColors.WindowText;
            this.c1ComboVisTracce.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.c1ComboVisTracce.Images.Add(((System.Drawing.Image)(resources.GetObject("c1ComboVisTracce.Images"))));
            this.c1ComboVisTracce.Location = new System.Drawing.Point(171, 4);
            this.c1ComboVisTracce.MatchEntryTimeout = ((long)(2000));
            this.c1ComboVisTracce.MaxDropDownItems = ((short)(5));
            this.c1ComboVisTracce.MaxLength = 32767;
            this.c1ComboVisTracce.MouseCursor = System.Windows.Forms.Cursors.Default;
            this.c1ComboVisTracce.Name = "c1ComboVisTracce";
            this.c1ComboVisTracce.RowSubDividerColor = System.Drawing.Color.DarkGray;
            this.c1ComboVisTracce.Size = new System.Drawing.Size(121, 21);
            this.c1ComboVisTracce.TabIndex = 0;
            this.c1ComboVisTracce.Text = "c1Combo1";
            this.c1ComboVisTracce.Visible = false;
            this.c1ComboVisTracce.TextChanged += new System.EventHandler(this.c1ComboVisTracce_TextChanged);
            this.c1ComboVisTracce.PropBag = resources.GetString("c1ComboVisTracce.PropBag");
            // 
            // c1CommandAssegna2
            // 
            this.c1CommandAssegna2.Image = global::EasyRefract.Properties.Resources.OutlookTaskMarkComplete;
            this.c1CommandAssegna2.Name = "c1CommandAssegna2";
            this.c1CommandAssegna2.ShortcutText = "";
            this.c1CommandAssegna2.Text = "5030 Assegna";
            this.c1CommandAssegna2.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandAssegna_Click);
            // 
            // c1CommandSposta2
            // 
            this.c1CommandSposta2.Image = global::EasyRefract.Properties.Resources.AutomaticResize;
            this.c1CommandSposta2.Name = "c1CommandSposta2";
            this.c1CommandSposta2.ShortcutText = "";
            this.c1CommandSposta2.Text = "5031 Sposta";
            this.c1CommandSposta2.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandSposta_Click);
            // 
            // c1CommandElimina2
            // 
            this.c1CommandElimina2.Image = global::EasyRefract.Properties.Resources.AdpDiagramDeleteTable;
            this.c1CommandElimina2.Name = "c1CommandElimina2";
            this.c1CommandElimina2.ShortcutText = "";
            this.c1CommandElimina2.Text = "5032 Elimina";
            this.c1CommandElimina2.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandElimina_Click);
            // 
            // c1Command9
            // 
            this.c1Command9.Image = global::EasyRefract.Properties.Resources.Copy1;
            this.c1Command9.Name = "c1Command9";
            this.c1Command9.ShortcutText = "";
            this.c1Command9.Text = "275 Copia";
            this.c1Command9.ToolTipText = "275 Copia";
            this.c1Command9.Click += new C1.Win.C1Command.ClickEventHandler(this.c1Command9_Click_2);
            // 
            // c1CommandRidisegna
            // 
            this.c1CommandRidisegna.Image = global::EasyRefract.Properties.Resources.IconPencilTool1;
            this.c1CommandRidisegna.Name = "c1CommandRidisegna";
            this.c1CommandRidisegna.ShortcutText = "";
            this.c1CommandRidisegna.Text = "428 Ridisegna";
            this.c1CommandRidisegna.ToolTipText = "428 Ridisegna";
            this.c1CommandRidisegna.Click += new C1.Win.C1Command.ClickEventHandler(this.c1CommandRidisegna_Click);
            // 
            // c1ContextMenu2
            // 
            this.c1ContextMenu2.CommandLinks.AddRange(new C1.Win.C1Command.C1CommandLink[] {
            this.c1CommandLink34,
            this.c1CommandLink35,
            this.c1CommandLink36,
            this.c1CommandLink33,
            this.c1CommandLink18,
            this.c1CommandLink20,
            this.c1CommandLink21,
            this.c1CommandLink25,
            this.c1CommandLink26,
            this.CmdPreviewCad});
            this.c1ContextMenu2.Name = "c1ContextMenu2";
            this.c1ContextMenu2.ShortcutText = "";
            this.c1ThemeController1.SetTheme(this.c1ContextMenu2, "(default)");
            this.c1ContextMenu2.VisualStyle = C1.Win.C1Command.VisualStyle.Custom;
            this.c1ContextMenu2.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue;
            this.c1ContextMenu2.Popup += new System.EventHandler(this.c1ContextMenu2_Popup);
            // 
            // c1CommandLink34
            // 
            this.c1CommandLink34.Command = this.c1CommandAssegna2;
            this.c1CommandLink34.Text = "5030 Assegna";
            // 
            // c1CommandLink35
            // 
            this.c1CommandLink35.Command = this.c1CommandSposta2;
            this.c1CommandLink35.SortOrder = 1;
            this.c1CommandLink35.Text = "5031 Sposta";
            // 
            // c1CommandLink36
            // 
            this.c1CommandLink36.Command = this.c1CommandElimina2;
            this.c1CommandLink36.SortOrder = 2;
            this.c1CommandLink36.Text = "5032 Elimina";
            // 
            // c1CommandLink33
            // 
            this.c1CommandLink33.Command = this.c1CommandSep2;
            this.c1CommandLink33.SortOrder = 3;
            // 
            // c1CommandSep2
            // 
            this.c1CommandSep2.Name = "c1CommandSep2";
            this.c1CommandSep2.ShortcutText = "";
            this.c1CommandSep2.Text = "-";
            // 
            // c1CommandLink18
            // 
            this.c1CommandLink18.Command = this.c1Command9;
            this.c1CommandLink18.SortOrder = 4;
            this.c1CommandLink18.Text = "275 Copia";
            this.c1CommandLink18.ToolTipText = "275 Copia";
            // 
            // c1CommandLink20
            // 
            this.c1CommandLink20.Command = this.c1Command11;
            this.c1CommandLink20.SortOrder = 5;
            // 
            // c1Command11
            // 
            this.c1Command11.Name = "c1Command11";
            this.InitializeComponentPart2();
            this.InitializeComponentPart3();
            this.InitializeComponentPart4();
            this.InitializeComponentPart5();
        }

        #endregion
    }
}
