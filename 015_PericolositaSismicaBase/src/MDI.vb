' Declares the fields of a C1 ribbon form: a handful of plain private fields for form-wide state
' (a service object, a project object, a version checker, proxy settings and an island value) and
' a long run of Friend WithEvents control fields for the ribbon, docking tabs, inputs, grids,
' charts, timers and tray icon. None of the fields has an initializer, so each one is Nothing,
' False or its enum's zero value until something assigns it. The DesignerGenerated attribute marks
' the class as managed by the Visual Studio forms designer. The Imports line lets types from the
' GeoDropBoxLogin namespace be named without qualification.
Imports GeoDropBoxLogin

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    Private cm As ControlsManager
#Region "Variables"
    ''' <summary>
    ''' Dim at class level is Private, the same access as the neighbouring Private fields; the
    ''' string is Nothing until assigned, so code that reads it early must allow for Nothing.
    ''' </summary>
    Dim _descVitaNominale As String
    ''' <summary>
    ''' Not declared WithEvents, so a Handles clause cannot bind to this object's events; only
    ''' AddHandler can.
    ''' </summary>
    Private _service As com.dormeto.www.Service
    ''' <summary>
    ''' Holds a single project object for the form; it is Nothing until one is created or loaded.
    ''' </summary>
    Dim _prj As ClassProgetto
    ''' <summary>
    ''' Version-check helper held for the form's lifetime once assigned; like the other state fields
    ''' it starts as Nothing.
    ''' </summary>
    Dim checkUpd As ClassCheckVersion
#End Region
    ''' <summary>
    ''' Starts as False, so no proxy is in use until this flag is set.
    ''' </summary>
    Private _useProxy As Boolean
    ''' <summary>
    ''' The proxy credentials start as Nothing rather than as empty text.
    ''' </summary>
    Private _usernameProxy As String
    Private _passwordProxy As String
    ''' <summary>
    ''' Kept apart from the ribbon check box of similar name declared further down; the declaration
    ''' alone does not keep the two values in step.
    ''' </summary>
    Private _expect100 As Boolean
    ''' <summary>
    ''' An enum field defaults to the underlying value zero, which may or may not match a named
    ''' member of the enum.
    ''' </summary>
    Private _indexIsola As com.dormeto.www.EIsola

    ''' <summary>
    ''' Standard designer container for non-visual components; it stays Nothing until created, so
    ''' disposal code has to test it before calling Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' From here on, each WithEvents field lets procedures subscribe with Handles clauses;
    ''' assigning a new instance to one of these fields moves those subscriptions from the old
    ''' object to the new one.
    ''' </summary>
    Friend WithEvents C1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Friend WithEvents RibbonConfigToolBar1 As C1.Win.C1Ribbon.RibbonConfigToolBar
    Friend WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents C1ButtonCercaZona As C1.Win.C1Input.C1Button
    Friend WithEvents groupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDatum As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents label55 As System.Windows.Forms.Label
    Friend WithEvents label70 As System.Windows.Forms.Label
    Friend WithEvents label67 As System.Windows.Forms.Label
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1TextBoxCu As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxLngCalcolo As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1TextBoxLatCalcolo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInterpolazione As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVitaNominale As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxClasseUso As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxAlt As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1TextBoxLng As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1TextBoxLat As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1TextBoxVia As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1ButtonCalcola As C1.Win.C1Input.C1Button
    ''' <summary>
    ''' This grid and the other two flex grids further down are separate controls, so formatting or
    ''' data set on one does not carry over to the others.
    ''' </summary>
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1TextBoxPeriodoRiferimentoAzioneSismica As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RibbonButtonEsportaRtf As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents RibbonGroup2 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents ButtonRegistrazione As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator1 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButton4 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator3 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonVersioneEControllo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator4 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButton7 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator5 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButton6 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator6 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ButtonDormeToOnline As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator7 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ButtonHelpInLinea As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator9 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ButtonInfoProgramma As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup3 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonNuovo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator8 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonApri As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonSalva As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonSalvaConNome As C1.Win.C1Ribbon.RibbonButton
    ''' <summary>
    ''' Two color pickers, one for the first row and one for the body; each holds its own selected
    ''' color, independent of the other.
    ''' </summary>
    Friend WithEvents RibbonColorPickerColorePrimaRiga As C1.Win.C1Ribbon.RibbonColorPicker
    Friend WithEvents RibbonColorPickerColoreCorpo As C1.Win.C1Ribbon.RibbonColorPicker
    Friend WithEvents RibbonSeparator11 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RibbonButtonRNuovo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator12 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonRApri As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator13 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonRSalva As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonRSalvaConNome As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator14 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonREsportaRtf As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonREsci As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator15 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonEsci As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents C1DockingTabPageParametriSismiciSito As C1.Win.C1Command.C1DockingTabPage
    ''' <summary>
    ''' The chart fields are independent controls, and each keeps its own series and axes.
    ''' </summary>
    Friend WithEvents C1WebChartVER As C1.Win.C1Chart.C1Chart
    Friend WithEvents C1WebChartHOR As C1.Win.C1Chart.C1Chart
    Friend WithEvents LabelSmorz As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxEta As C1.Win.C1Input.C1TextBox
    Friend WithEvents LabelEta As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxSmorz As C1.Win.C1Input.C1TextBox
    Friend WithEvents ComboBoxCategoriaTopografica As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCategoriaSottosuolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGridSsCcSt As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxStatoLimiteProgetto As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxQV As C1.Win.C1Input.C1TextBox
    Friend WithEvents LabelEtaV As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxEtaV As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxQH As C1.Win.C1Input.C1TextBox
    Friend WithEvents LabelEtaH As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxEtaH As C1.Win.C1Input.C1TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage6 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1FlexGridSpettriProgetto As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Command links connect the commands held by the command holder to the context menus; a
    ''' command with no link does not appear in any menu.
    ''' </summary>
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents RibbonApplicationMenu1 As C1.Win.C1Ribbon.RibbonApplicationMenu
    Friend WithEvents RibbonQat1 As C1.Win.C1Ribbon.RibbonQat
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents RibbonTab2 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents C1ContextMenu1 As C1.Win.C1Command.C1ContextMenu
    ''' <summary>
    ''' These commands raise their own Click events, apart from any control, so one handler can
    ''' serve every menu that links to the command.
    ''' </summary>
    Friend WithEvents C1CommandSelezionaTutto As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandCopia As C1.Win.C1Command.C1Command
    Friend WithEvents RibbonGroup6 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonCarattereTitolo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonCarattereTesti As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonTestConnessione As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator16 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonTab1 As C1.Win.C1Ribbon.RibbonTab
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is True, so its
    ''' handler may touch controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The sizer lays out its child controls by its own grid, so a child added without its layout
    ''' settings may not land where expected.
    ''' </summary>
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents RibbonButtonEsportaSpettro As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonComboBoxPosizioneLegenda As C1.Win.C1Ribbon.RibbonComboBox
    Friend WithEvents C1ContextMenuGrafici As C1.Win.C1Command.C1ContextMenu
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    ''' <summary>
    ''' Radio buttons that share a parent container clear each other when AutoCheck is on, so
    ''' exactly one of them can be checked at a time.
    ''' </summary>
    Friend WithEvents RadioButtonIsole As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonReticolo As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Paired with the radio buttons above by layout only; nothing in these declarations enables or
    ''' disables it.
    ''' </summary>
    Friend WithEvents ComboBoxIsola As System.Windows.Forms.ComboBox
    Friend WithEvents RibbonGroup7 As C1.Win.C1Ribbon.RibbonGroup
    ''' <summary>
    ''' The check box's state lives in the ribbon control itself, apart from the Boolean field
    ''' declared near the top of the class.
    ''' </summary>
    Friend WithEvents RibbonCheckBoxEcpect100Continue As C1.Win.C1Ribbon.RibbonCheckBox
    Friend WithEvents RibbonSeparator10 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonApriCartellaPrincipale As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator17 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonInvioEmail As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonProxy As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonCheckBox1 As C1.Win.C1Ribbon.RibbonCheckBox
    Friend WithEvents RibbonSeparator18 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel only raises LinkClicked; opening whatever the link refers to is left to the
    ''' event handler.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The theme controller applies a theme to the controls registered with it, so a control left
    ''' unregistered keeps its default look.
    ''' </summary>
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    ''' <summary>
    ''' A NotifyIcon stays in the system tray until it is hidden or disposed, so it needs to be
    ''' cleaned up when the form closes.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents RibbonButtonSuggerimento As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator19 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonBottomToolBar1 As C1.Win.C1Ribbon.RibbonBottomToolBar
    Friend WithEvents RibbonTopToolBar1 As C1.Win.C1Ribbon.RibbonTopToolBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RibbonTextBox1 As C1.Win.C1Ribbon.RibbonTextBox
    Friend WithEvents MDILabelDescrizione As C1.Win.C1Ribbon.RibbonLabel
    ''' <summary>
    ''' The status bar holds ribbon items such as the version label, not standard Windows Forms
    ''' controls.
    ''' </summary>
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents RibbonLabelVersione As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButtonHelp As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents C1WebChartProgettoH As C1.Win.C1Chart.C1Chart
    Friend WithEvents C1WebChartProgettoV As C1.Win.C1Chart.C1Chart
    ''' <summary>
    ''' These three check boxes are independent of one another, so any combination of them can be
    ''' checked at once.
    ''' </summary>
    Friend WithEvents CheckBoxMuriDiSostegno2018 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFrontiscavoRilevati As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxParatie2018 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A second timer with its own Enabled state and Interval; starting or stopping one timer has
    ''' no effect on the other.
    ''' </summary>
    Friend WithEvents TimerDemo As System.Windows.Forms.Timer
    ''' <summary>
    ''' The button is typed as a ribbon button, so it fires the ribbon's Click event rather than a
    ''' Windows Forms button click.
    ''' </summary>
    Friend WithEvents Rbt_Geodropbox As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator20 As C1.Win.C1Ribbon.RibbonSeparator
End Class
