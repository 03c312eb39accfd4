Partial Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.C1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.RibbonBottomToolBar1 = New C1.Win.C1Ribbon.RibbonBottomToolBar()
        Me.RibbonConfigToolBar1 = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.RibbonQat1 = New C1.Win.C1Ribbon.RibbonQat()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonNewFile = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonOpen = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator3 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonSaveAs = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton5 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonPreview = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup2 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator411 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonDatiGenerali = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator4 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonGeometria = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator41 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup3 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonRidisegna = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator51 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonZommT = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonZoomW = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator5 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonZoomP = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButtonM = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator6 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonPan = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator511 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonToggleButtonDistanza = New C1.Win.C1Ribbon.RibbonToggleButton()
        Me.RibbonGroup7 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonCalcolo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup4 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonCopy = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator7 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonRelazione = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator9 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton4 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator91 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab2 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup5 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButtonSelectlanguage = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1241 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ButtonRegistrazione = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator123 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonVersioneEControllo = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator122 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButtonSupporto = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator121 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ButtonHelpInLinea = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator124 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ButtonInfoProgramma = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTopToolBar1 = New C1.Win.C1Ribbon.RibbonTopToolBar()
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.RibbonTextBoxCoordinate = New C1.Win.C1Ribbon.RibbonTextBox()
        Me.RibbonSeparator8 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonTextBox1 = New C1.Win.C1Ribbon.RibbonTextBox()
        Me.RibbonLabelVersione = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator10 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.PaneInformazioniVersioneWarning = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator11 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPageLOcalizzazione = New C1.Win.C1Command.C1DockingTabPage()
        Me.BtnLocalizzazione = New System.Windows.Forms.Button()
        Me.UserControlLocalizzazione1 = New ESD.UserControlLocalizzazione()
        Me.C1DockingTabPageDatiGenerali = New C1.Win.C1Command.C1DockingTabPage()
        Me.UserControlDatiGenerali2 = New ESD.UserControlDatiGenerali()
        Me.C1DockingTabPageGeometria = New C1.Win.C1Command.C1DockingTabPage()
        Me.UserControlGeometria2 = New ESD.UserControlGeometria()
        Me.C1DockingTabPageVerifiche = New C1.Win.C1Command.C1DockingTabPage()
        Me.UserControlVerifiche1 = New ESD.UserControlVerifiche()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GsControlWebBrowser1 = New Dormeto.WebBrowser.GSControlWebBrowser()
        Me.Canvas1 = New Dormeto.xDirectCad.Canvas()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.BtnLoacalizza = New System.Windows.Forms.Button()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me._components)
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPageLOcalizzazione.SuspendLayout()
        Me.C1DockingTabPageDatiGenerali.SuspendLayout()
        Me.C1DockingTabPageGeometria.SuspendLayout()
        Me.C1DockingTabPageVerifiche.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.C1Ribbon1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1Ribbon1.BottomToolBarHolder = Me.RibbonBottomToolBar1
        Me.C1Ribbon1.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.C1Ribbon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.C1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.C1Ribbon1.Name = "C1Ribbon1"
        Me.C1Ribbon1.QatHolder = Me.RibbonQat1
        Me.C1Ribbon1.Size = New System.Drawing.Size(1225, 143)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.C1Ribbon1.TopToolBarHolder = Me.RibbonTopToolBar1
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.Name = "RibbonApplicationMenu1"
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
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup1)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup2)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup3)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup7)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup4)
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Text = "Home"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.RibbonButtonNewFile)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator1)
        Me.RibbonGroup1.Items.Add(Me.RibbonButtonOpen)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator2)
        Me.RibbonGroup1.Items.Add(Me.RibbonButtonSave)
        Me.RibbonGroup1.Items.Add(Me.RibbonSeparator3)
        Me.RibbonGroup1.Items.Add(Me.RibbonButtonSaveAs)
        Me.RibbonGroup1.Items.Add(Me.RibbonButton5)
        Me.RibbonGroup1.Items.Add(Me.RibbonButtonPreview)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Text = "Project"
        '
        'RibbonButtonNewFile
        '
        Me.RibbonButtonNewFile.LargeImage = CType(resources.GetObject("RibbonButtonNewFile.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonNewFile.Name = "RibbonButtonNewFile"
        Me.RibbonButtonNewFile.SmallImage = CType(resources.GetObject("RibbonButtonNewFile.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonNewFile.Text = "New"
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.Name = "RibbonSeparator1"
        '
        'RibbonButtonOpen
        '
        Me.RibbonButtonOpen.LargeImage = CType(resources.GetObject("RibbonButtonOpen.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonOpen.Name = "RibbonButtonOpen"
        Me.RibbonButtonOpen.SmallImage = CType(resources.GetObject("RibbonButtonOpen.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonOpen.Text = "Open"
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        '
        'RibbonButtonSave
        '
        Me.RibbonButtonSave.LargeImage = CType(resources.GetObject("RibbonButtonSave.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonSave.Name = "RibbonButtonSave"
        Me.RibbonButtonSave.SmallImage = CType(resources.GetObject("RibbonButtonSave.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonSave.Text = "Save"
        '
        'RibbonSeparator3
        '
        Me.RibbonSeparator3.Name = "RibbonSeparator3"
        '
        'RibbonButtonSaveAs
        '
        Me.RibbonButtonSaveAs.LargeImage = CType(resources.GetObject("RibbonButtonSaveAs.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonSaveAs.Name = "RibbonButtonSaveAs"
        Me.RibbonButtonSaveAs.SmallImage = My.Resources.Resources.SaveSelectionToHeaderGallery
        Me.RibbonButtonSaveAs.Text = "Save-as"
        '
        'RibbonButton5
        '
        Me.RibbonButton5.LargeImage = My.Resources.Resources.gdbico__4_
        Me.RibbonButton5.Name = "RibbonButton5"
        Me.RibbonButton5.Text = "Xdirect8"
        '
        'RibbonButtonPreview
        '
        Me.RibbonButtonPreview.Enabled = False
        Me.RibbonButtonPreview.LargeImage = My.Resources.Resources.PrintPreviewFullScreen
        Me.RibbonButtonPreview.Name = "RibbonButtonPreview"
        Me.RibbonButtonPreview.SmallImage = CType(resources.GetObject("RibbonButtonPreview.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonPreview.Text = "Preview"
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Items.Add(Me.RibbonButton3)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator411)
        Me.RibbonGroup2.Items.Add(Me.RibbonButtonDatiGenerali)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator4)
        Me.RibbonGroup2.Items.Add(Me.RibbonButtonGeometria)
        Me.RibbonGroup2.Items.Add(Me.RibbonSeparator41)
        Me.RibbonGroup2.Items.Add(Me.RibbonButton2)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.Text = "Drawings"
        '
        'RibbonButton3
        '
        Me.RibbonButton3.LargeImage = CType(resources.GetObject("RibbonButton3.LargeImage"), System.Drawing.Image)
        Me.RibbonButton3.Name = "RibbonButton3"
        Me.RibbonButton3.SmallImage = CType(resources.GetObject("RibbonButton3.SmallImage"), System.Drawing.Image)
        Me.RibbonButton3.Text = "Localization"
        '
        'RibbonSeparator411
        '
        Me.RibbonSeparator411.Name = "RibbonSeparator411"
        '
        'RibbonButtonDatiGenerali
        '
        Me.RibbonButtonDatiGenerali.LargeImage = CType(resources.GetObject("RibbonButtonDatiGenerali.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonDatiGenerali.Name = "RibbonButtonDatiGenerali"
        Me.RibbonButtonDatiGenerali.SmallImage = CType(resources.GetObject("RibbonButtonDatiGenerali.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonDatiGenerali.Text = "Drawings"
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.Name = "RibbonSeparator4"
        '
        'RibbonButtonGeometria
        '
        Me.RibbonButtonGeometria.LargeImage = CType(resources.GetObject("RibbonButtonGeometria.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonGeometria.Name = "RibbonButtonGeometria"
        Me.RibbonButtonGeometria.SmallImage = CType(resources.GetObject("RibbonButtonGeometria.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonGeometria.Text = "Geometry"
        '
        'RibbonSeparator41
        '
        Me.RibbonSeparator41.Name = "RibbonSeparator41"
        '
        'RibbonButton2
        '
        Me.RibbonButton2.LargeImage = My.Resources.Resources.stratigrafia_3D
        Me.RibbonButton2.Name = "RibbonButton2"
        Me.RibbonButton2.SmallImage = CType(resources.GetObject("RibbonButton2.SmallImage"), System.Drawing.Image)
        Me.RibbonButton2.Text = "Stratigraphy"
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonRidisegna)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator51)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonZommT)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonZoomW)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator5)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonZoomP)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonM)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator6)
        Me.RibbonGroup3.Items.Add(Me.RibbonButtonPan)
        Me.RibbonGroup3.Items.Add(Me.RibbonSeparator511)
        Me.RibbonGroup3.Items.Add(Me.RibbonToggleButtonDistanza)
        Me.RibbonGroup3.Name = "RibbonGroup3"
        Me.RibbonGroup3.Text = "Zoom"
        '
        'RibbonButtonRidisegna
        '
        Me.RibbonButtonRidisegna.LargeImage = CType(resources.GetObject("RibbonButtonRidisegna.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonRidisegna.Name = "RibbonButtonRidisegna"
        Me.RibbonButtonRidisegna.SmallImage = CType(resources.GetObject("RibbonButtonRidisegna.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonRidisegna.Text = "Redraw"
        '
        'RibbonSeparator51
        '
        Me.RibbonSeparator51.Name = "RibbonSeparator51"
        '
        'RibbonButtonZommT
        '
        Me.RibbonButtonZommT.LargeImage = CType(resources.GetObject("RibbonButtonZommT.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonZommT.Name = "RibbonButtonZommT"
        Me.RibbonButtonZommT.SmallImage = CType(resources.GetObject("RibbonButtonZommT.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonZommT.Text = "Zoom-all"
        '
        'RibbonButtonZoomW
        '
        Me.RibbonButtonZoomW.LargeImage = CType(resources.GetObject("RibbonButtonZoomW.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonZoomW.Name = "RibbonButtonZoomW"
        Me.RibbonButtonZoomW.SmallImage = CType(resources.GetObject("RibbonButtonZoomW.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonZoomW.Text = "Zoom window"
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.Name = "RibbonSeparator5"
        '
        'RibbonButtonZoomP
        '
        Me.RibbonButtonZoomP.LargeImage = CType(resources.GetObject("RibbonButtonZoomP.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonZoomP.Name = "RibbonButtonZoomP"
        Me.RibbonButtonZoomP.SmallImage = CType(resources.GetObject("RibbonButtonZoomP.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonZoomP.Text = "Zoom+"
        '
        'RibbonButtonM
        '
        Me.RibbonButtonM.LargeImage = CType(resources.GetObject("RibbonButtonM.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonM.Name = "RibbonButtonM"
        Me.RibbonButtonM.SmallImage = CType(resources.GetObject("RibbonButtonM.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonM.Text = "Zoom-"
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.Name = "RibbonSeparator6"
        '
        'RibbonButtonPan
        '
        Me.RibbonButtonPan.LargeImage = CType(resources.GetObject("RibbonButtonPan.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonPan.Name = "RibbonButtonPan"
        Me.RibbonButtonPan.SmallImage = CType(resources.GetObject("RibbonButtonPan.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonPan.Text = "Pan"
        '
        'RibbonSeparator511
        '
        Me.RibbonSeparator511.Name = "RibbonSeparator511"
        '
        'RibbonToggleButtonDistanza
        '
        Me.RibbonToggleButtonDistanza.LargeImage = CType(resources.GetObject("RibbonToggleButtonDistanza.LargeImage"), System.Drawing.Image)
        Me.RibbonToggleButtonDistanza.Name = "RibbonToggleButtonDistanza"
        Me.RibbonToggleButtonDistanza.SmallImage = My.Resources.Resources.Distanza
        Me.RibbonToggleButtonDistanza.Text = "Distance"
        '
        'RibbonGroup7
        '
        Me.RibbonGroup7.Items.Add(Me.RibbonButtonCalcolo)
        Me.RibbonGroup7.Name = "RibbonGroup7"
        Me.RibbonGroup7.Text = "Calculation"
        '
        'RibbonButtonCalcolo
        '
        Me.RibbonButtonCalcolo.LargeImage = My.Resources.Resources.opzioni_analisi
        Me.RibbonButtonCalcolo.Name = "RibbonButtonCalcolo"
        Me.RibbonButtonCalcolo.SmallImage = CType(resources.GetObject("RibbonButtonCalcolo.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonCalcolo.Text = "Calculation"
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.Items.Add(Me.RibbonButtonCopy)
        Me.RibbonGroup4.Items.Add(Me.RibbonSeparator7)
        Me.RibbonGroup4.Items.Add(Me.RibbonButtonRelazione)
        Me.RibbonGroup4.Items.Add(Me.RibbonSeparator9)
        Me.RibbonGroup4.Items.Add(Me.RibbonButton4)
        Me.RibbonGroup4.Items.Add(Me.RibbonSeparator91)
        Me.RibbonGroup4.Items.Add(Me.RibbonButton1)
        Me.RibbonGroup4.Name = "RibbonGroup4"
        Me.RibbonGroup4.Text = "Report"
        '
        'RibbonButtonCopy
        '
        Me.RibbonButtonCopy.LargeImage = CType(resources.GetObject("RibbonButtonCopy.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonCopy.Name = "RibbonButtonCopy"
        Me.RibbonButtonCopy.SmallImage = CType(resources.GetObject("RibbonButtonCopy.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonCopy.Text = "Copy"
        '
        'RibbonSeparator7
        '
        Me.RibbonSeparator7.Name = "RibbonSeparator7"
        '
        'RibbonButtonRelazione
        '
        Me.RibbonButtonRelazione.LargeImage = My.Resources.Resources.DropCapOptionsDialog
        Me.RibbonButtonRelazione.Name = "RibbonButtonRelazione"
        Me.RibbonButtonRelazione.SmallImage = CType(resources.GetObject("RibbonButtonRelazione.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonRelazione.Text = "Report choice"
        '
        'RibbonSeparator9
        '
        Me.RibbonSeparator9.Name = "RibbonSeparator9"
        '
        'RibbonButton4
        '
        Me.RibbonButton4.LargeImage = My.Resources.Resources._699602_icon_93_document_file_dxf_1281
        Me.RibbonButton4.Name = "RibbonButton4"
        Me.RibbonButton4.SmallImage = CType(resources.GetObject("RibbonButton4.SmallImage"), System.Drawing.Image)
        Me.RibbonButton4.Text = "Dxf 2D export"
        '
        'RibbonSeparator91
        '
        Me.RibbonSeparator91.Name = "RibbonSeparator91"
        '
        'RibbonButton1
        '
        Me.RibbonButton1.LargeImage = My.Resources.Resources.to_slope
        Me.RibbonButton1.Name = "RibbonButton1"
        Me.RibbonButton1.SmallImage = CType(resources.GetObject("RibbonButton1.SmallImage"), System.Drawing.Image)
        Me.RibbonButton1.Text = "Elast. coeffic."
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Groups.Add(Me.RibbonGroup5)
        Me.RibbonTab2.Name = "RibbonTab2"
        Me.RibbonTab2.Text = "Others"
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.Items.Add(Me.RibbonButtonSelectlanguage)
        Me.RibbonGroup5.Items.Add(Me.RibbonSeparator1241)
        Me.RibbonGroup5.Items.Add(Me.ButtonRegistrazione)
        Me.RibbonGroup5.Items.Add(Me.RibbonSeparator123)
        Me.RibbonGroup5.Items.Add(Me.RibbonButtonVersioneEControllo)
        Me.RibbonGroup5.Items.Add(Me.RibbonSeparator122)
        Me.RibbonGroup5.Items.Add(Me.RibbonButtonSupporto)
        Me.RibbonGroup5.Items.Add(Me.RibbonSeparator121)
        Me.RibbonGroup5.Items.Add(Me.ButtonHelpInLinea)
        Me.RibbonGroup5.Items.Add(Me.RibbonSeparator124)
        Me.RibbonGroup5.Items.Add(Me.ButtonInfoProgramma)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.Text = "Others"
        '
        'RibbonButtonSelectlanguage
        '
        Me.RibbonButtonSelectlanguage.LargeImage = My.Resources.Resources.Impostazioni_internazionali
        Me.RibbonButtonSelectlanguage.Name = "RibbonButtonSelectlanguage"
        Me.RibbonButtonSelectlanguage.SmallImage = CType(resources.GetObject("RibbonButtonSelectlanguage.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonSelectlanguage.Text = "Select language"
        '
        'RibbonSeparator1241
        '
        Me.RibbonSeparator1241.Name = "RibbonSeparator1241"
        '
        'ButtonRegistrazione
        '
        Me.ButtonRegistrazione.LargeImage = CType(resources.GetObject("ButtonRegistrazione.LargeImage"), System.Drawing.Image)
        Me.ButtonRegistrazione.Name = "ButtonRegistrazione"
        Me.ButtonRegistrazione.SmallImage = CType(resources.GetObject("ButtonRegistrazione.SmallImage"), System.Drawing.Image)
        Me.ButtonRegistrazione.Text = "Registration"
        '
        'RibbonSeparator123
        '
        Me.RibbonSeparator123.Name = "RibbonSeparator123"
        '
        'RibbonButtonVersioneEControllo
        '
        Me.RibbonButtonVersioneEControllo.LargeImage = CType(resources.GetObject("RibbonButtonVersioneEControllo.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonVersioneEControllo.Name = "RibbonButtonVersioneEControllo"
        Me.RibbonButtonVersioneEControllo.SmallImage = CType(resources.GetObject("RibbonButtonVersioneEControllo.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonVersioneEControllo.Text = "Version"
        '
        'RibbonSeparator122
        '
        Me.RibbonSeparator122.Name = "RibbonSeparator122"
        '
        'RibbonButtonSupporto
        '
        Me.RibbonButtonSupporto.LargeImage = CType(resources.GetObject("RibbonButtonSupporto.LargeImage"), System.Drawing.Image)
        Me.RibbonButtonSupporto.Name = "RibbonButtonSupporto"
        Me.RibbonButtonSupporto.SmallImage = CType(resources.GetObject("RibbonButtonSupporto.SmallImage"), System.Drawing.Image)
        Me.RibbonButtonSupporto.Text = "Support"
        '
        'RibbonSeparator121
        '
        Me.RibbonSeparator121.Name = "RibbonSeparator121"
        '
        'ButtonHelpInLinea
        '
        Me.ButtonHelpInLinea.LargeImage = CType(resources.GetObject("ButtonHelpInLinea.LargeImage"), System.Drawing.Image)
        Me.ButtonHelpInLinea.Name = "ButtonHelpInLinea"
        Me.ButtonHelpInLinea.SmallImage = CType(resources.GetObject("ButtonHelpInLinea.SmallImage"), System.Drawing.Image)
        Me.ButtonHelpInLinea.Text = "Others"
        '
        'RibbonSeparator124
        '
        Me.RibbonSeparator124.Name = "RibbonSeparator124"
        '
        'ButtonInfoProgramma
        '
        Me.ButtonInfoProgramma.LargeImage = CType(resources.GetObject("ButtonInfoProgramma.LargeImage"), System.Drawing.Image)
        Me.ButtonInfoProgramma.Name = "ButtonInfoProgramma"
        Me.ButtonInfoProgramma.SmallImage = CType(resources.GetObject("ButtonInfoProgramma.SmallImage"), System.Drawing.Image)
        Me.ButtonInfoProgramma.Text = "Program info"
        '
        'RibbonTopToolBar1
        '
        Me.RibbonTopToolBar1.Name = "RibbonTopToolBar1"
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonTextBoxCoordinate)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonSeparator8)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonTextBox1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelVersione)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonSeparator10)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.PaneInformazioniVersioneWarning)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonSeparator11)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 748)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.Size = New System.Drawing.Size(1225, 22)
        '
        'RibbonTextBoxCoordinate
        '
        Me.RibbonTextBoxCoordinate.KeyTip = "TC"
        Me.RibbonTextBoxCoordinate.Label = "Coordinate"
        Me.RibbonTextBoxCoordinate.Name = "RibbonTextBoxCoordinate"
        Me.RibbonTextBoxCoordinate.TextAreaWidth = 130
        '
        'RibbonSeparator8
        '
        Me.RibbonSeparator8.Name = "RibbonSeparator8"
        '
        'RibbonTextBox1
        '
        Me.RibbonTextBox1.Name = "RibbonTextBox1"
        Me.RibbonTextBox1.TextAreaWidth = 400
        '
        'RibbonLabelVersione
        '
        Me.RibbonLabelVersione.Name = "RibbonLabelVersione"
        Me.RibbonLabelVersione.Text = "Nessun aggiornamento"
        '
        'RibbonSeparator10
        '
        Me.RibbonSeparator10.Name = "RibbonSeparator10"
        '
        'PaneInformazioniVersioneWarning
        '
        Me.PaneInformazioniVersioneWarning.Name = "PaneInformazioniVersioneWarning"
        Me.PaneInformazioniVersioneWarning.Text = "Pannello Per informazioni Versione"
        '
        'RibbonSeparator11
        '
        Me.RibbonSeparator11.Name = "RibbonSeparator11"
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.C1DockingTab1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageLOcalizzazione)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageDatiGenerali)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageGeometria)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPageVerifiche)
        Me.C1DockingTab1.Location = New System.Drawing.Point(20, 15)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 3
        Me.C1DockingTab1.Size = New System.Drawing.Size(440, 463)
        Me.C1DockingTab1.TabIndex = 0
        Me.C1DockingTab1.TabsSpacing = -1
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPageLOcalizzazione
        '
        Me.C1DockingTabPageLOcalizzazione.Controls.Add(Me.BtnLocalizzazione)
        Me.C1DockingTabPageLOcalizzazione.Controls.Add(Me.UserControlLocalizzazione1)
        Me.C1DockingTabPageLOcalizzazione.Location = New System.Drawing.Point(24, 0)
        Me.C1DockingTabPageLOcalizzazione.Name = "C1DockingTabPageLOcalizzazione"
        Me.C1DockingTabPageLOcalizzazione.Size = New System.Drawing.Size(416, 463)
        Me.C1DockingTabPageLOcalizzazione.TabIndex = 0
        Me.C1DockingTabPageLOcalizzazione.Text = "Localization"
        '
        'BtnLocalizzazione
        '
        Me.BtnLocalizzazione.Image = My.Resources.Resources.placeholder
        Me.BtnLocalizzazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLocalizzazione.Location = New System.Drawing.Point(273, 348)
        Me.BtnLocalizzazione.Name = "BtnLocalizzazione"
        Me.BtnLocalizzazione.Padding = New System.Windows.Forms.Padding(2)
        Me.BtnLocalizzazione.Size = New System.Drawing.Size(127, 29)
        Me.BtnLocalizzazione.TabIndex = 1
        Me.BtnLocalizzazione.Text = "Localization"
        Me.BtnLocalizzazione.UseVisualStyleBackColor = True
        '
        'UserControlLocalizzazione1
        '
        Me.UserControlLocalizzazione1.BackColor = System.Drawing.Color.Transparent
        Me.UserControlLocalizzazione1.Location = New System.Drawing.Point(10, 10)
        Me.UserControlLocalizzazione1.Name = "UserControlLocalizzazione1"
        Me.UserControlLocalizzazione1.Size = New System.Drawing.Size(403, 548)
        Me.UserControlLocalizzazione1.TabIndex = 0
        '
        'C1DockingTabPageDatiGenerali
        '
        Me.C1DockingTabPageDatiGenerali.Controls.Add(Me.UserControlDatiGenerali2)
        Me.C1DockingTabPageDatiGenerali.Location = New System.Drawing.Point(24, 0)
        Me.C1DockingTabPageDatiGenerali.Name = "C1DockingTabPageDatiGenerali"
        Me.C1DockingTabPageDatiGenerali.Size = New System.Drawing.Size(416, 463)
        Me.C1DockingTabPageDatiGenerali.TabIndex = 1
        Me.C1DockingTabPageDatiGenerali.Text = "Drawings"
        '
        'UserControlDatiGenerali2
        '
        Me.UserControlDatiGenerali2.BackColor = System.Drawing.Color.Transparent
        Me.UserControlDatiGenerali2.Location = New System.Drawing.Point(3, 12)
        Me.UserControlDatiGenerali2.Name = "UserControlDatiGenerali2"
        Me.UserControlDatiGenerali2.Size = New System.Drawing.Size(420, 558)
        Me.UserControlDatiGenerali2.TabIndex = 0
        '
        'C1DockingTabPageGeometria
        '
        Me.C1DockingTabPageGeometria.CaptionText = "Drawing"
        Me.C1DockingTabPageGeometria.Controls.Add(Me.UserControlGeometria2)
        Me.C1DockingTabPageGeometria.Location = New System.Drawing.Point(24, 0)
        Me.C1DockingTabPageGeometria.Name = "C1DockingTabPageGeometria"
        Me.C1DockingTabPageGeometria.Size = New System.Drawing.Size(416, 463)
        Me.C1DockingTabPageGeometria.TabIndex = 2
        Me.C1DockingTabPageGeometria.Text = "Drawing"
        '
        'UserControlGeometria2
        '
        Me.UserControlGeometria2.BackColor = System.Drawing.Color.Transparent
        Me.UserControlGeometria2.Location = New System.Drawing.Point(10, 10)
        Me.UserControlGeometria2.Name = "UserControlGeometria2"
        Me.UserControlGeometria2.Size = New System.Drawing.Size(417, 631)
        Me.UserControlGeometria2.TabIndex = 0
        '
        'C1DockingTabPageVerifiche
        '
        Me.C1DockingTabPageVerifiche.Controls.Add(Me.UserControlVerifiche1)
        Me.C1DockingTabPageVerifiche.Location = New System.Drawing.Point(24, 0)
        Me.C1DockingTabPageVerifiche.Name = "C1DockingTabPageVerifiche"
        Me.C1DockingTabPageVerifiche.Size = New System.Drawing.Size(416, 463)
        Me.C1DockingTabPageVerifiche.TabIndex = 3
        Me.C1DockingTabPageVerifiche.Text = "Checks"
        '
        'UserControlVerifiche1
        '
        Me.UserControlVerifiche1.AutoScroll = True
        Me.UserControlVerifiche1.Location = New System.Drawing.Point(3, 3)
        Me.UserControlVerifiche1.Name = "UserControlVerifiche1"
        Me.UserControlVerifiche1.Size = New System.Drawing.Size(420, 714)
        Me.UserControlVerifiche1.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(44, 171)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1DockingTab1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GsControlWebBrowser1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Canvas1)
        Me.SplitContainer1.Size = New System.Drawing.Size(960, 532)
        Me.SplitContainer1.SplitterDistance = 458
        Me.SplitContainer1.TabIndex = 14
        '
        'GsControlWebBrowser1
        '
        Me.GsControlWebBrowser1.BackColor = System.Drawing.Color.White
        Me.GsControlWebBrowser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GsControlWebBrowser1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.GsControlWebBrowser1.Location = New System.Drawing.Point(298, 26)
        Me.GsControlWebBrowser1.Name = "GsControlWebBrowser1"
        Me.GsControlWebBrowser1.SelectedLanguage = "IT"
        Me.GsControlWebBrowser1.Size = New System.Drawing.Size(200, 366)
        Me.GsControlWebBrowser1.TabIndex = 11
        '
        'Canvas1
        '
        Me.Canvas1.AllowMouseFunct = True
        Me.Canvas1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Canvas1.AngleDistance = "°"
        Me.Canvas1.BackColor = System.Drawing.Color.White
        Me.Canvas1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Canvas1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Canvas1.DrawColor = System.Drawing.Color.Black
        Me.Canvas1.DrawSmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.Canvas1.DrawStyle = Dormeto.xDirectCad.DrawStyle.STYLE_DEFAULT
        Me.Canvas1.ForeColor = System.Drawing.Color.Black
        Me.Canvas1.GuideLines = False
        Me.Canvas1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Canvas1.License = "YOUR_LICENSE_KEY"
        Me.Canvas1.Location = New System.Drawing.Point(18, 47)
        Me.Canvas1.Name = "Canvas1"
        Me.Canvas1.Size = New System.Drawing.Size(228, 232)
        Me.Canvas1.TabIndex = 10
        Me.Canvas1.Trial = False
        Me.Canvas1.ZoomRWindow = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'BtnLoacalizza
        '
        Me.BtnLoacalizza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLoacalizza.Location = New System.Drawing.Point(204, 490)
        Me.BtnLoacalizza.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnLoacalizza.Name = "BtnLoacalizza"
        Me.BtnLoacalizza.Size = New System.Drawing.Size(106, 23)
        Me.BtnLoacalizza.TabIndex = 16
        Me.BtnLoacalizza.Text = "Localization"
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Times New Roman", 8.0!)
        Me.C1SuperTooltip1.RightToLeft = System.Windows.Forms.RightToLeft.Inherit
        '
        'MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1225, 770)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Name = "MDI"
        Me.Text = "ESD Pro v.2017  - Geotecnical Studio"
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Custom
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPageLOcalizzazione.ResumeLayout(False)
        Me.C1DockingTabPageDatiGenerali.ResumeLayout(False)
        Me.C1DockingTabPageGeometria.ResumeLayout(False)
        Me.C1DockingTabPageVerifiche.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
