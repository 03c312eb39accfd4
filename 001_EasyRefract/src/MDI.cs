/*
 * Holds part of the main ribbon form: a most-recent-first list of project paths, the
 * application-menu pane that shows it, and the extents that the pick data of the loaded project
 * covers. AggiornaRecenti moves a path to the front of _ListaRecenti, trims the list and calls
 * CaricaRecenti, which rebuilds the right pane of ribbonApplicationMenu1 with one clickable entry
 * per path that still exists on disk. Clicking an entry runs Rbi_Click, which stores the path in
 * ClassPub.ActiveFile and passes it to Open. setMinMax scans ClassPub.Progetto.pick and writes
 * _minx, _maxx, _maxy and _miny, which the form shares as drawing limits.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using C1.Win.C1Chart;
using C1.Win.C1Ribbon;
using Dormeto.WebBrowser;
using System.Threading;
using C1.Win.C1Command;
using Microsoft.VisualBasic.FileIO;
using System.Xml.Serialization;
using C1.Win.C1FlexGrid;
using System.Collections.Specialized;
using System.Net.Mail;
using C1.Win.C1Input;

namespace EasyRefract
{
    public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
    {
        const string labDidascalia = "blkDida";
        private Dormeto.xDirectCad.GCadPrint.GCadPrintSettings printSettings;
        private GeoDropBoxLogin.ControlsManager geodropbox;
        /// <summary>
        /// Project paths with the most recent at index 0; AggiornaRecenti reorders and trims it and
        /// CaricaRecenti reads it to build the menu, so it must be non-null before either runs.
        /// </summary>
        private StringCollection _ListaRecenti;
        int _indexSel;
        bool _fileModificato;
        bool _saltaEventi;
        /// <summary>
        /// Drawing extents written only by setMinMax in the code here: X bounds come from node X
        /// values and source positions, _maxy from node times, and _miny is always reset to 0.
        /// </summary>
        private double _minx, _miny, _maxx, _maxy;
        bool _panAttivo;
        int _xMovePix, _yMovePix;
        private double _xOldBlocco;
        private double _yOldBlocco;
        /// <summary>
        /// Starts at EContesto.Dromo; the form keeps this value until something assigns a new one.
        /// </summary>
        EContesto _contesto = EContesto.Dromo;
        /// <summary>
        /// Default values held in fields so they can be changed at run time instead of being fixed
        /// in code.
        /// </summary>
        double _durataFinestraAutopick = 0.0001;
        double _tMaxAutopick = 0.4;
        int _xstart, _ystart, _xend, _yend, _xins, _yins;
        int _indexPrint;
        private int counter;

        /// <summary>
        /// The fields from here on hold the form's controls, ribbon items and components; of these,
        /// the methods shown here use only ribbonApplicationMenu1, whose right pane lists the
        /// recent projects.
        /// </summary>
        private System.Windows.Forms.SplitContainer splitContainer1;
        private C1.Win.C1FlexGrid.C1FlexGrid c1FlexGrid1;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.CheckBox checkBox1;
        private C1.Win.C1Command.C1CommandHolder c1CommandHolder1;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink2;
        private C1.Win.C1Command.C1Command c1Command1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink3;
        private C1.Win.C1Command.C1Command c1Command2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink1;
        private C1.Win.C1Command.C1Command c1Command3;
        private C1.Win.C1Command.C1CommandLink c1CommandLink4;
        private C1.Win.C1Command.C1Command c1Command4;
        private System.Windows.Forms.Button button4;
        private System.Windows.Forms.TextBox textBoxPosizioneSorgente;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox comboBoxStratoID;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.Button button5;
        private System.Windows.Forms.ComboBox comboBoxStratoIniziale;
        private System.Windows.Forms.Label labelStratoIniziale;
        private C1.Win.C1Command.C1CommandLink c1CommandLink5;
        private C1.Win.C1Command.C1Command c1Command5;
        private C1.Win.C1Command.C1CommandLink c1CommandLink6;
        private C1.Win.C1Command.C1Command c1Command6;
        private System.Windows.Forms.Button button6;
        private C1.Win.C1Ribbon.C1Ribbon c1Ribbon1;
        /// <summary>
        /// Its RightPaneItems collection is cleared and filled again by CaricaRecenti each time the
        /// recent list changes.
        /// </summary>
        private C1.Win.C1Ribbon.RibbonApplicationMenu ribbonApplicationMenu1;
        private C1.Win.C1Ribbon.RibbonConfigToolBar ribbonConfigToolBar1;
        private C1.Win.C1Ribbon.RibbonQat ribbonQat1;
        private C1.Win.C1Ribbon.RibbonTab ribbonTab1;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup1;
        private C1.Win.C1Ribbon.RibbonButton New;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator1;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonApri;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator2;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonSalva;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonSalvaConNome;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator3;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup2;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonTrasporta;
        private C1.Win.C1Command.C1DockingTab c1DockingTab1;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPageInputDati;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPageGrm;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonPosizioneGeofoni;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroupVisualizza;
        private C1.Win.C1Ribbon.RibbonCheckBox ribbonCheckBoxDromocroneTraslate;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup4;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonOpzioniScoppi;
        private C1.Win.C1Ribbon.RibbonComboBox ribbonComboBoxBattute;
        private C1.Win.C1Ribbon.RibbonComboBox ribbonComboBoxTipoDromocrone;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private C1.Win.C1Command.C1Command c1CommandAdd;
        private C1.Win.C1Command.C1Command c1CommandRemove;
        private C1.Win.C1Command.C1Command c1Command7;
        private C1.Win.C1Command.C1Command c1CommandImportaTracce;
        private C1.Win.C1Command.C1Command c1Command8;
        private C1.Win.C1Command.C1Command c1CommandAssegna;
        private C1.Win.C1Command.C1Command c1CommandSposta;
        private C1.Win.C1Command.C1Command c1CommandElimina;
        private C1.Win.C1Command.C1ToolBar c1ToolBar1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink7;
        private C1.Win.C1Command.C1CommandLink c1CommandLink8;
        private C1.Win.C1Command.C1CommandLink c1CommandLink9;
        private C1.Win.C1Command.C1CommandLink c1CommandLink11;
        private C1.Win.C1Command.C1CommandLink c1CommandLink12;
        private C1.Win.C1Command.C1CommandLink c1CommandLink13;
        private C1.Win.C1Command.C1CommandLink c1CommandLink14;
        private System.Windows.Forms.SplitContainer splitContainer2;
        private C1.Win.C1Chart.C1Chart c1ChartTV;
        private System.Windows.Forms.NumericUpDown numericUpDownXYVel;
        private C1.Win.C1Input.C1Button c1ButtonXY;
        private C1.Win.C1Chart.C1Chart c1ChartTG;
        private C1.Win.C1Command.C1DockingTab c1DockingTabTvTg;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPageFunzVel;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPageFunzTP;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage5;
        private C1.Win.C1FlexGrid.C1FlexGrid c1FlexGridRis;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label label6;
        private C1.Win.C1Command.C1DockingTab c1DockingTabScoppi;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage6;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage7;
        private C1.Win.C1Ribbon.C1StatusBar c1StatusBar1;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroupTracce;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxAmplTracce;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxTimeZoom;
        private C1.Win.C1Command.C1Command c1CommandFiltro;
        private C1.Win.C1Command.C1CommandLink c1CommandLink15;
        private C1.Win.C1Command.C1CommandControl c1CommandControl1;
        private C1.Win.C1List.C1Combo c1ComboVisTracce;
        private C1.Win.C1Command.C1CommandLink c1CommandLink17;
        private C1.Win.C1Command.C1CommandLink c1CommandLink16;
        private C1.Win.C1Ribbon.RibbonLabel ribbonLabelDesc;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPageDatiGenerali;
        private System.Windows.Forms.SplitContainer splitContainer3;
        private C1.Win.C1Input.C1Button c1ButtonDatiGeneraliApplica;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.TextBox tbvia;
        private System.Windows.Forms.Label label55;
        private System.Windows.Forms.Label label70;
        private System.Windows.Forms.TextBox TbAltitudine;
        private System.Windows.Forms.Label label67;
        private System.Windows.Forms.TextBox TbLongitudine;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.TextBox TbLatitudine;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.DateTimePicker dateTimePicker1;
        private System.Windows.Forms.TextBox TbDescrizione;
        private System.Windows.Forms.Label label66;
        private C1.Win.C1SuperTooltip.C1SuperTooltip c1SuperTooltip1;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBox1;
        private C1.Win.C1Ribbon.RibbonTab ribbonTab2;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonRegistrazione;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup6;
        private C1.Win.C1Ribbon.RibbonButton ribbonButton1;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator5;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonRSS;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator4;
        private C1.Win.C1Ribbon.RibbonButton RibbonButtonVersioneEControllo;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator6;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonFaq;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator7;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonOnline;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonHelp1;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonInformazioni;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox TBResponsabile;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox TBOperatore;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox TBCantiere;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox TBCommittente;
        private System.Windows.Forms.Label label1;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink18;
        private C1.Win.C1Command.C1Command c1Command9;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup8;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonImgCopy;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup9;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonEsportaImmagine;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonEsportaDXF;
        private C1.Win.C1Ribbon.RibbonButton RibbonLabelVersione;
        private C1.Win.C1Ribbon.RibbonButton RibbonButtonAggiornamento;
        private C1.Win.C1Command.C1DockingTab c1DockingTabtracceDromocrone;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage1;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage2;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonRTF;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonExit2;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonNuovo1;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator8;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonApri1;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator9;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonSalva1;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonSalaConnome1;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator10;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonAnteprima;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonAnteprima1;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator12;
        private C1.Win.C1Ribbon.RibbonTab ribbonTabDisegno;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroupZoomTutto;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonZoomPiu;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonZoomMeno;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonTutto;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonZoomWindow;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonPan;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonRidisegna;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonColori;
        private C1.Win.C1Command.C1Command c1Command10;
        private C1.Win.C1Command.C1CommandLink c1CommandLink19;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup3;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonDatiStudioTecnico;
        private C1.Win.C1Input.C1Button c1ButtonEliminaAllegaFoto;
        private C1.Win.C1Input.C1Button c1ButtonAllegaFoto;
        private System.Windows.Forms.Label label10;
        private C1.Win.C1Command.C1CommandLink c1CommandLink20;
        private C1.Win.C1Command.C1Command c1Command11;
        private C1.Win.C1Command.C1CommandLink c1CommandLink21;
        private C1.Win.C1Command.C1Command c1CommandRidisegna;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxTempoMaxVisualizzazioneTracce;
        private C1.Win.C1Ribbon.RibbonComboBox ribbonComboBoxVisualizzaTraccia;
        private C1.Win.C1Ribbon.RibbonComboBox ribbonComboBoxEvidenziaOnda;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator14;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxAngoloSemicerchio;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxAltezzaTesto;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator13;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxSpessoreMax;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxScalaX;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxScalaY;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonTesto;
        private C1.Win.C1Command.C1Command c1Command12;
        private C1.Win.C1Command.C1Command c1Command13;
        private C1.Win.C1Command.C1CommandLink c1CommandLink23;
        private C1.Win.C1Command.C1CommandLink c1CommandLink22;
        private C1.Win.C1Command.C1Command c1CommandRicaricaOriginali;
        private C1.Win.C1Command.C1CommandLink c1CommandLink24;
        private C1.Win.C1Command.C1CommandLink c1CommandLink25;
        private C1.Win.C1Command.C1Command c1CommandSep;
        private C1.Win.C1Command.C1CommandLink c1CommandLink26;
        private C1.Win.C1Command.C1Command c1CommandEscludiSorgente;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonAmplificazioneTracceSingole;
        private C1.Win.C1Command.C1CommandMenu c1Command14;
        private C1.Win.C1Command.C1CommandLink c1CommandLink29;
        private C1.Win.C1Command.C1Command c1CommandCalcoloAutomatrico2Strati;
        private C1.Win.C1Command.C1CommandLink c1CommandCalcoloAutomatrico3Strati_;
        private C1.Win.C1Command.C1Command c1CommandCalcoloAutomatrico3Strati;
        private C1.Win.C1Command.C1CommandLink c1CommandLink30;
        private C1.Win.C1Command.C1Command c1CommandCalcoloAutomatrico4Strati;
        private C1.Win.C1Command.C1CommandLink c1CommandLink31;
        private C1.Win.C1Command.C1Command c1CommandCalcoloAutomatrico5Strati;
        private C1.Win.C1Command.C1CommandLink c1CommandLinkSelezioneAutomaticaDromocrone;
        private C1.Win.C1Chart.C1Chart c1ChartDromocrone;
        private System.Windows.Forms.SplitContainer splitContainer4;
        private C1.Win.C1Chart.C1Chart c1ChartTracce;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.NumericUpDown numericUpDown1;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.NumericUpDown numericUpDown2;
        private System.Windows.Forms.CheckBox checkBoxAmplificazioneUnica;
        private System.Windows.Forms.CheckBox checkBoxTroncaTracce;
        private System.Windows.Forms.SplitContainer splitContainer5;
        private C1.Win.C1FlexGrid.C1FlexGrid c1FlexGridModuli;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonApriMainFolder;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonEsporta;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonInviaEmail;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonEsportaAltriSoftware;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator15;
        private System.Windows.Forms.Button button1;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup10;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonLingua;
        private System.Windows.Forms.Button button2;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator16;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxTmaxPick;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxLarghezzaFinestraPick;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonPickingAutomatico;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator17;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonEsportaASCII;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonDromocrone;
        private C1.Win.C1Command.C1ContextMenu c1ContextMenu3;
        private C1.Win.C1Command.C1CommandLink c1CommandLink27;
        private C1.Win.C1Command.C1Command c1CommandDensitaAutomatica;
        private C1.Win.C1Command.C1Command c1Command15;
        private C1.Win.C1Command.C1CommandMenu c1CommandImportaTracceVs;
        private C1.Win.C1Command.C1CommandLink c1CommandLink32;
        private C1.Win.C1Command.C1Command c1CommandImportaTracceVs2;
        private C1.Win.C1Command.C1CommandLink c1CommandLinkImportaVs;
        private C1.Win.C1Ribbon.RibbonComboBox ribbonComboBoxTipoOnde;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonVp;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonVs;
        private C1.Win.C1Command.C1CommandLink c1CommandLink10;
        private C1.Win.C1Command.C1Command c1CommandImportaTracceVs1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink28;
        private C1.Win.C1Command.C1Command c1CommandImportaTracceVP;
        private C1.Win.C1Command.C1DockingTabPage c1DockingTabPage3;
        private C1.Win.C1Chart3D.C1Chart3D c1Chart3D1;
        private C1.Win.C1Themes.C1ThemeController c1ThemeController1;
        private C1.Win.C1Command.C1CommandLink c1CommandLink34;
        private C1.Win.C1Command.C1Command c1CommandAssegna2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink35;
        private C1.Win.C1Command.C1Command c1CommandSposta2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink36;
        private C1.Win.C1Command.C1Command c1CommandElimina2;
        private C1.Win.C1Command.C1CommandLink c1CommandLink33;
        private C1.Win.C1Command.C1Command c1CommandSep2;
        private C1.Win.C1Ribbon.RibbonTab ribbonTabTracce;
        private C1.Win.C1Ribbon.RibbonTab ribbonTabDromocrone;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator11;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator18;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonZoomFilestraSeparata;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator19;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator20;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator21;
        private C1.Win.C1Ribbon.RibbonButton StatusButtonLanguage;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonShot;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonDromo;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonVelocita;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator22;
        private System.Windows.Forms.NotifyIcon notifyIcon1;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator23;
        private System.Windows.Forms.HelpProvider helpProvider1;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonCSV;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonEsportaCSV;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator24;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup5;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxMaxX;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxMinX;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator25;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxMaxY;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxMinY;
        private C1.Win.C1Ribbon.RibbonGroup ribbonGroup7;
        private C1.Win.C1Ribbon.RibbonColorPicker ribbonColorPickerRaggio;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxRaggio;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.TextBox textBoxPosizioneSorgenteZ;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator26;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxDidascaliaAsseX;
        private C1.Win.C1Ribbon.RibbonTextBox ribbonTextBoxDidascaliaAsseY;
        private C1.Win.C1Command.C1Command c1CommandSpostasopra;
        private C1.Win.C1Command.C1Command c1CommandSpostaSotto;
        private C1.Win.C1Ribbon.RibbonComboBox ribbonComboBoxCriticalDistance;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonAnnulla;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonRipristina;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator27;
        private C1.Win.C1Command.C1CommandLink c1CommandLink37;
        private C1.Win.C1Command.C1Command c1CommandInvertiPolaritaTraccia;
        private C1.Win.C1Command.C1CommandLink c1CommandLink38;
        private C1.Win.C1Command.C1Command c1Command16;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxXmin;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxXMax;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator28;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxMinXDromocrone;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxMaxXDromocrone;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxstepXDromocrone;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxMinYDromocrone;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxMaxYDromocrone;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericBoxstepYDromocrone;
        private C1.Win.C1Ribbon.RibbonTrackBar ribbonTrackBarTrasparenza;
        private C1.Win.C1Ribbon.RibbonToolBar ribbonToolBar1;
        private C1.Win.C1Ribbon.RibbonColorPicker ribbonColorPickerSemionda;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator29;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator30;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator31;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonGrigliaTracce;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonGrigliaDromocrone;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonGrigliaProfilo;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonPosizioneTracce;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator32;
        private C1.Win.C1Ribbon.RibbonButton ribbonButtonInfoErrors;
        private C1.Win.C1Ribbon.RibbonNumericBox ribbonNumericDurataAcquisizione;
        private Dormeto.WebBrowser.GSControlWebBrowser WebBrowser2;
        private UserControl1 userControl11;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator33;
        private C1.Win.C1Ribbon.RibbonToggleButton ribbonToggleButtonEffettiVisivi;
        private Dormeto.WebBrowser.GSControlWebBrowser WebBrowser1;
        private C1.Win.C1Ribbon.RibbonBottomToolBar ribbonBottomToolBar1;
        private C1.Win.C1Ribbon.RibbonTopToolBar ribbonTopToolBar1;
        private C1.Win.C1Ribbon.RibbonLabel ribbonLabelCount;
        private System.Windows.Forms.Timer timerdemo;
        private C1.Win.C1Ribbon.RibbonButton ribbonButton2;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator34;
        private C1.Win.C1Ribbon.RibbonButton rb_geodropbox;
        private C1.Win.C1Command.C1CommandLink CmdPreviewCad;
        private C1.Win.C1Command.C1Command c1CommandPreviewCad;
        private C1.Win.C1Ribbon.RibbonSeparator ribbonSeparator35;

        /// <summary>
        /// Rounds the magnitude of n to a multiple of target and keeps the sign of n, so greater
        /// rounds away from zero and false rounds toward zero; for example n = -7.3 and target = 2
        /// give -8 with greater and -6 without it. A target of zero yields NaN, because the
        /// division gives infinity or NaN and multiplying that by zero gives NaN.
        /// </summary>
        private double NearestToTarget(double n, double target, bool greater = true)
        {
            // The sign is taken apart here so that Ceiling and Floor work on the absolute value;
            // applying them straight to a negative number would reverse the direction of rounding.
            bool neg = n < 0;

            if (greater)
            {
                // Example: n = 7.3, target = 2 gives 7.3 / 2 = 3.65, Ceiling gives 4 and the
                // result is 8; with n = 6 the quotient is exactly 3 and 6 is returned unchanged.
                return (neg ? -1 : 1) * Math.Ceiling(Math.Abs(n) / target) * target;
            }
            else
            {
                // Example: n = 7.3, target = 2 gives Floor(3.65) = 3 and the result is 6; any |n|
                // smaller than target gives 0 whatever the sign.
                return (neg ? -1 : 1) * Math.Floor(Math.Abs(n) / target) * target;
            }



        }


        /// <summary>
        /// Records fname as the most recently used project and refreshes the menu. Each call moves
        /// the path to index 0, so reopening a file that is already in the list changes its
        /// position but does not add it a second time.
        /// </summary>
        void AggiornaRecenti(string fname)
        {
            // StringCollection.Remove removes only the first match and does nothing when the path
            // is absent, so a new path just falls through to the insert.
            _ListaRecenti.Remove(fname);
            // Inserting at index 0 makes the newest path come first; CaricaRecenti keeps this
            // order, so the newest entry appears at the top of the menu.
            _ListaRecenti.Insert(0, fname);
            // Trimming happens only once the list is longer than ten; the copy below keeps indices
            // 0 through 10, so a list of 12 is cut to 11 entries and a list that reaches 11 stays
            // at 11.
            if (_ListaRecenti.Count > 10)
            {
                StringCollection sc = new StringCollection();
                // Copying into a new collection in index order keeps the newest-first order and
                // drops everything after index 10.
                for (int i = 0; i <= 10; i++)
                {
                    sc.Add(_ListaRecenti[i]);
                }
                // The field is replaced rather than edited in place, so a reference to the old
                // collection held elsewhere would still see the longer list.
                _ListaRecenti = sc;
                sc = null;
            }
            // Called after the list is final, so the menu always shows the trimmed, reordered
            // list.
            CaricaRecenti();
        }

        /// <summary>
        /// aggiorna la lista dei progetti recenti dall'oggetto in _ListaRecenti
        /// </summary>
        void CaricaRecenti()
        {
            // Clearing first stops entries from piling up across repeated calls; the pane is
            // rebuilt entirely from _ListaRecenti each time.
            ribbonApplicationMenu1.RightPaneItems.Clear();
            RibbonListItem Rbi;
            RibbonLabel Labl;

            // Entries are added in list order, so index 0, the newest path, becomes the first item
            // in the pane.
            foreach (string s in _ListaRecenti)
            {
                // Paths whose file no longer exists are skipped in the menu but stay in
                // _ListaRecenti, so they take up places among the eleven kept entries and reappear
                // if the file comes back.
                if (System.IO.File.Exists(s))
                {
                    Rbi = new RibbonListItem();
                    // Every item gets the same handler; Rbi_Click tells them apart by the Tag set
                    // just below, not by the label text.
                    Rbi.Click += new EventHandler(Rbi_Click);
                    // Only the file name is shown, so two projects with the same name in different
                    // folders appear as identical labels even though their Tags differ.
                    string strStandard = System.IO.Path.GetFileName(s);
                    // The full path goes into Tag because the label holds only the file name, and
                    // Rbi_Click needs the complete path to open the file.
                    Rbi.Tag = s;
                    ribbonApplicationMenu1.RightPaneItems.Add(Rbi);
                    // The label is a child of the list item, so clicking the text raises the
                    // item's Click event with the item as sender.
                    Labl = new RibbonLabel(strStandard);
                    Rbi.Items.Add(Labl);

                }

            }
        }
        /// <summary>
        /// Handles a click on a recent-project entry built by CaricaRecenti. The casts assume the
        /// sender is a RibbonListItem whose Tag is a string path; that holds for the items created
        /// there, which are the only ones wired to this handler in the code shown.
        /// </summary>
        void Rbi_Click(object sender, EventArgs e)
        {
            // The file was present when the menu was built, but it could have been removed since
            // then; no check is made again here.
            string percorso = (string)((RibbonListItem)sender).Tag;
            // The active-file path is stored on ClassPub before Open runs, so the path is already
            // in place when Open starts.
            ClassPub.ActiveFile = percorso;
            // The second argument is an empty string; what Open does with it is not visible here.
            Open(ClassPub.ActiveFile, "");
        }

        /// <summary>
        /// per calcolo limiti per disegnare le tacce nel giusto riquadro
        /// </summary>
        private void setMinMax()
        {
            // Sentinel start values: the first node's X replaces both X bounds and the first time
            // replaces _maxy. With no nodes at all the bounds stay inverted (_minx 10000, _maxx
            // -10000), and X values that are all above 10000 leave _minx at 10000.
            _minx = 10000;
            _maxx = -10000;
            // Only the largest node Time is tracked; the smallest is not, because _miny is set to
            // 0 at the end.
            _maxy = -10000;

            // Every pick of the loaded project is scanned, so the limits cover all picks together,
            // not one pick at a time.
            foreach (ClassPick ws in ClassPub.Progetto.pick)
            {
                // A pick with an empty List adds nothing, not even its source position, because
                // the source checks sit inside this loop.
                foreach (Node n in ws.List)
                {
                    /// calcolo il max di y solo per posizionare i bottoni moveUp/moveDown
                    if (n.Time > _maxy)
                    {
                        _maxy = n.Time;
                    }
                    /// calcolo min e max di x per posizionare gli utlimi due bottoni di moveUp/moveDown sull'ultimo
                    /// geofono e sorgente
                    if (n.X < _minx)
                    {
                        _minx = n.X;
                    }
                    if (n.X > _maxx)
                    {
                        _maxx = n.X;
                    }
                    // The source position widens the X range too, so a source beyond the last node
                    // still falls inside the limits. Example: node X values 0 to 115 with the
                    // source at -5 give _minx = -5 and _maxx = 115. The same comparison is
                    // repeated for each node of the pick, which leaves the result the same.
                    if (ws.PosizioneSorgente < _minx)
                    {
                        _minx = ws.PosizioneSorgente;
                    }
                    if (ws.PosizioneSorgente > _maxx)
                    {
                        _maxx = ws.PosizioneSorgente;
                    }
                }
            }
            // The Y range always starts at zero time, whatever times the nodes hold, so _miny to
            // _maxy runs from 0 up to the latest pick.
            _miny = 0;
        }




    }
}
