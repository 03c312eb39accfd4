' Handles the main form's ribbon commands for the drawing canvas, its language texts and a few
' panel events. View buttons forward to Canvas1 or its active document for zooming, panning and
' the angle/distance mode, and ControlStateRibbon switches these same buttons on or off together.
' The constructor fills the captions through ml_UpdateControls and subscribes that method to the
' runtime's language-changed event, which the Disposed handler unsubscribes again. Coordinates
' picked in the browser control are copied into the localisation panel.
Imports Dormeto.xDirectCad.DormeToCad.DirectCAD

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private _isLoaded As Boolean = False
    Private _scaleFactor As Double = 1
    Private _hoverTooltip As ToolTip = New ToolTip()
    Private _hasUnsavedChanges As Boolean = False

    ''' <summary>
    ''' The toggle's pressed state picks the canvas mode string: pressed gives "Distance", released
    ''' gives "Angle".
    ''' </summary>
    Private Sub RibbonToggleButtonDistanza_Click_1(sender As Object, e As EventArgs) Handles RibbonToggleButtonDistanza.Click
        If RibbonToggleButtonDistanza.Pressed Then
            Canvas1.AngleDistance = "Distance"
        Else
            Canvas1.AngleDistance = "Angle"
        End If

    End Sub

    Private Sub RibbonButtonPan_Click(sender As Object, e As EventArgs) Handles RibbonButtonPan.Click
        ' The field flips on each click and its new value is passed to Pan, so the first click
        ' passes True, the next False, and so on.
        _hasUnsavedChanges = Not _hasUnsavedChanges
        Canvas1.Pan(_hasUnsavedChanges)
    End Sub

    Private Sub RibbonButtonZoomP_Click_1(sender As Object, e As EventArgs) Handles RibbonButtonZoomP.Click
        Canvas1.ActiveDocument.Zoom(CmdViewing.ZoomExtents)
    End Sub


    Private Sub RibbonButtonM_Click_1(sender As Object, e As EventArgs) Handles RibbonButtonM.Click
        Canvas1.ActiveDocument.Zoom(CmdViewing.zoomRealTime)
    End Sub
    ''' <summary>
    ''' Enables or disables the seven view buttons (redraw, the zooms, pan and the distance toggle)
    ''' as one group; the file, calculation and print buttons are not touched.
    ''' </summary>
    Public Sub ControlStateRibbon(bb As Boolean)

        RibbonButtonRidisegna.Enabled = bb
        RibbonButtonZommT.Enabled = bb
        RibbonButtonZoomW.Enabled = bb
        RibbonButtonZoomP.Enabled = bb
        RibbonButtonM.Enabled = bb
        RibbonButtonPan.Enabled = bb
        RibbonToggleButtonDistanza.Enabled = bb

    End Sub
    Private Sub RibbonButtonZoomW_Click(sender As Object, e As EventArgs) Handles RibbonButtonZoomW.Click
        Canvas1.ZoomWindow()

    End Sub

    Private Sub RibbonButtonCalcolo_Click_1(sender As Object, e As EventArgs) Handles RibbonButtonCalcolo.Click
        ' Selecting index 3 moves the docking tab to its fourth page, and the tab's Click handler
        ' is then called directly so the same code runs as when the user clicks the tab.
        C1DockingTab1.SelectedIndex = 3
        C1DockingTab1_Click(sender, e)
    End Sub

#Region "Language"

    ''' <summary>
    ''' Updates the texts of the form's controls in the current language.
    ''' Called when the form is created and whenever the language changes.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()

        ' Every lookup here uses only the numeric id, because ml_string ignores its second
        ' argument, and an id missing from the resource table shows as the id itself, e.g. "8" for
        ' the caption. Ids repeat where controls share a text, such as 15 for the general-data tab
        ' page, ribbon button and group.
        Me.Text = MLString.ml_string(8, "$this.Text")

        BtnLoacalizza.Text = MLString.ml_string(46, "LocalizzaBtn")
        BtnLocalizzazione.Text = MLString.ml_string(43, "ImpostaLocalizzazione")
        ButtonHelpInLinea.Text = MLString.ml_string(34, "Aiuto")
        ButtonInfoProgramma.Text = MLString.ml_string(38, "InformazioniProgramma")
        ButtonRegistrazione.Text = MLString.ml_string(35, "Registrazione")

        'items on panel DATI GENERALI
        C1DockingTabPageDatiGenerali.CaptionText = MLString.ml_string(15, "Dati_Generali")
        C1DockingTabPageDatiGenerali.Text = MLString.ml_string(15, "Dati_Generali")

        'items on panel GEOMETRIA/Geometria
        C1DockingTabPageGeometria.CaptionText = MLString.ml_string(44, "Geometria")
        C1DockingTabPageGeometria.Text = MLString.ml_string(44, "Geometria")
        'items on panel RIEPILOGO/LOCALIZZAZIONE 
        C1DockingTabPageLOcalizzazione.CaptionText = MLString.ml_string(16, "Localizzaione")
        C1DockingTabPageLOcalizzazione.Text = MLString.ml_string(16, "Localizzaione")
        'items on panel CALCOLI
        C1DockingTabPageVerifiche.CaptionText = MLString.ml_string(45, "Calcoli")
        C1DockingTabPageVerifiche.Text = MLString.ml_string(45, "Calcoli")
        RibbonButton1.Text = MLString.ml_string(33, "Errata_corrige")
        RibbonButton2.Text = MLString.ml_string(18, "Visualizza_Input")
        RibbonButton3.Text = MLString.ml_string(16, "Localizzaione")
        RibbonButton4.Text = MLString.ml_string(32, "Valori_di_Calcolo")
        RibbonButtonCalcolo.Text = MLString.ml_string(27, "Calcolo")
        RibbonButtonCopy.Text = MLString.ml_string(30, "Copia")
        RibbonButtonDatiGenerali.Text = MLString.ml_string(15, "Dati_Generali")
        RibbonButtonGeometria.Text = MLString.ml_string(17, "Geometria")
        RibbonButtonM.Text = MLString.ml_string(24, "Riduci")
        RibbonButtonNewFile.Text = MLString.ml_string(11, "Nuovo")
        RibbonButtonOpen.Text = MLString.ml_string(12, "Apri")
        RibbonButtonPan.Text = MLString.ml_string(25, "Sposta")
        RibbonButtonPreview.Text = MLString.ml_string(29, "Anteprima")
        RibbonButtonRelazione.Text = MLString.ml_string(31, "Relazione")
        RibbonButtonRidisegna.Text = MLString.ml_string(20, "Trova")
        RibbonButtonSave.Text = MLString.ml_string(13, "Salva")
        RibbonButtonSaveAs.Text = MLString.ml_string(14, "SalvaCome")
        RibbonButtonSupporto.Text = MLString.ml_string(37, "InformazioniTecniche")
        RibbonButtonVersioneEControllo.Text = MLString.ml_string(36, "InformazioniVersione")
        RibbonButtonZommT.Text = MLString.ml_string(21, "tutto")
        RibbonButtonZoomP.Text = MLString.ml_string(23, "complete")
        RibbonButtonZoomW.Text = MLString.ml_string(22, "finestra")
        RibbonGroup1.Text = MLString.ml_string(10, "File")
        RibbonGroup2.Text = MLString.ml_string(15, "Dati_Generali")
        RibbonGroup3.Text = MLString.ml_string(19, "Strumenti")
        RibbonGroup4.Text = MLString.ml_string(28, "Stampa")
        RibbonGroup5.Text = MLString.ml_string(34, "Aiuto")
        RibbonGroup7.Text = MLString.ml_string(27, "Calcolo")
        RibbonLabelVersione.Text = MLString.ml_string(42, "ver_")
        RibbonQat1.ToolTip = MLString.ml_string(39, "Comandi_usati_spesso")
        RibbonTab1.Text = MLString.ml_string(9, "Home")
        RibbonTab2.Text = MLString.ml_string(34, "Aiuto")
        RibbonTextBoxCoordinate.KeyTip = MLString.ml_string(41, "inseriscicoordinata")
        RibbonTextBoxCoordinate.Label = MLString.ml_string(40, "Coordinata")
        RibbonToggleButtonDistanza.Text = MLString.ml_string(26, "Distanza")
        RibbonButtonSelectlanguage.Text = MLString.ml_string(201, "RibbonButtonSelectlanguage")

    End Sub

#End Region


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ml_UpdateControls()

        ' The event is shared, so it holds a reference to this form; the Disposed handler removes
        ' the same handler so a disposed form's controls are not updated on a later language
        ' change.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub MDI_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub RibbonButtonSelectlanguage_Click(sender As Object, e As EventArgs) Handles RibbonButtonSelectlanguage.Click
        ' The dialog is created for each click and disposed as soon as LoadSettingsAndShow
        ' returns.
        Dim sl As New SelectLanguage()
        sl.LoadSettingsAndShow(False)
        sl.Dispose()
    End Sub


    Private Sub PaneInformazioniVersioneWarning_Click(sender As Object, e As EventArgs) Handles PaneInformazioniVersioneWarning.Click
        Call ClassPub.Aggiornamenti.EseguiAggiornamentoGPA_WP()

    End Sub

    Private Sub ButtonHelpInLinea_Click_1(sender As Object, e As EventArgs) Handles ButtonHelpInLinea.Click
        Help.ShowHelp(Me.ParentForm, ClassPub.HelpFile, HelpNavigator.TableOfContents, Nothing)
    End Sub


    Private Sub GsControlWebBrowser1_InfoCoordinate(ByVal sender As Object, ByVal coord As Dormeto.WebBrowser.GSControlWebBrowser.EventCoord) Handles GsControlWebBrowser1.InfoCoordinate
        ' The zone description is cleared first so text from an earlier point is not left beside
        ' the new latitude and longitude taken from the event.
        UserControlLocalizzazione1.TbDescrizioneZona.Text = ""
        With coord
            UserControlLocalizzazione1.TbLatitudine.Text = .latitudine
            UserControlLocalizzazione1.TbLongitudine.Text = .longitudine
        End With
    End Sub

End Class
