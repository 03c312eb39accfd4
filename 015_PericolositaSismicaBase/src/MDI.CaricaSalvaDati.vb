' Copies project data between `_prj` and the form's controls, places the seismic grid points on
' the embedded map page, and keeps ribbon and tab states in line with the project and the network.
' CaricaDati fills the controls from the project and calls CaricaDatiSpettri for the spectrum
' inputs. SalvaDati reads the controls back into the project. Between the two, the first drawing
' object is a Base64 JPEG string in the project and a Bitmap in the map control. AggiungiMarkers
' waits on `_documentComplete`, which the DocumentCompleted handler sets, before calling scripts
' in the page, and a timer re-evaluates enabled states on each tick.
Imports Dormeto.Report
Imports PericolositaSismicaBase.com.dormeto.www

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Fixed-size description arrays: upper bounds 3, 3 and 6 give four, four and seven slots.
    ''' </summary>
    Private _descClasseUso(3) As String
    Private _descCatTopografica(3) As String
    Private _descCatSuolo(6) As String
    ''' <summary>
    ''' Set by WebBrowser1_DocumentCompleted; AggiungiMarkers polls it before invoking page scripts.
    ''' </summary>
    Private _documentComplete As Boolean = False
    Private _fileModificato As Boolean = False
    ''' <summary>
    ''' Path handed to Salva by the save buttons; starts as an empty string.
    ''' </summary>
    Private _fileAperto As String = ""
    Private _sChiediSalvataggio As String = "Salvare il file prima di continuare?"
    ''' <summary>
    ''' Timer1_Tick writes this text to the status label while offline, and compares the label
    ''' against it to know when to clear it.
    ''' </summary>
    Private _sConnessioneMancante As String = "Il software non può elaborare i dati in mancanza della connessione ad internet." + vbNewLine + " Verificare le connessioni di rete e le impostazioni relative a software antivirus o firewall."
    Private _Csi As Integer = Val("&H3BE")
    Private _Eta As Integer = Val("&H3B7")
    Private _vistaStoriaSismica As EVistaStoriaSismica = EVistaStoriaSismica.None

    Private _tipoRicerca As ETipoRicerca = ETipoRicerca.Via

    ''' <summary>
    ''' Zoom level sent to the page's SetZoom script at the end of AggiungiMarkers.
    ''' </summary>
    Private _zoomLevel As Integer = 12
    ''' <summary>
    ''' Island mode: AggiungiMarkers skips coordinate conversion and push-pins, CaricaDati selects
    ''' the island combo, and Timer1_Tick disables coordinate and datum entry.
    ''' </summary>
    Private _isIsola As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Appends one table row per limit state (SLO, SLD, SLV, SLC, in that order) whose return
    ''' period lies strictly between min and max. Each row has five columns: name, Tr, Ag/div, F0
    ''' and Tc*, all centred. index is ByRef, so the caller gets the next free row. Example: min 0,
    ''' max 100, SLO.Tr 30, SLD.Tr 50, SLV.Tr 475, SLC.Tr 975 writes two rows and advances index by
    ''' 2. A Tr equal to min or max is excluded. The caller must size M and Align for the rows
    ''' written.
    ''' </summary>
    Private Sub AggiungiStatoLimiteStampa(ByRef M(,) As String, ByRef Align(,) As ClassPrintReport.EnumAlign, ByRef index As Integer, _
                                          div As Single, SLO As Nodo, SLD As Nodo, SLV As Nodo, SLC As Nodo, min As Integer, max As Integer)
        If SLO.Tr > min And SLO.Tr < max Then
            M(index, 0) = "SLO"
            Align(index, 0) = ClassPrintReport.EnumAlign.Center
            M(index, 1) = SLO.Tr.ToString
            Align(index, 1) = ClassPrintReport.EnumAlign.Center
            ' Ag is divided by div before formatting; Ag 0.5 with div 2 gives "0.250" (decimal
            ' separator from the current culture).
            M(index, 2) = (SLO.Ag / div).ToString("0.000")
            Align(index, 2) = ClassPrintReport.EnumAlign.Center
            M(index, 3) = SLO.F0.ToString("0.000")
            Align(index, 3) = ClassPrintReport.EnumAlign.Center
            M(index, 4) = SLO.Tc_star.ToString("0.000")
            Align(index, 4) = ClassPrintReport.EnumAlign.Center
            index += 1
        End If
        If SLD.Tr > min And SLD.Tr < max Then
            M(index, 0) = "SLD"
            Align(index, 0) = ClassPrintReport.EnumAlign.Center
            M(index, 1) = SLD.Tr.ToString
            Align(index, 1) = ClassPrintReport.EnumAlign.Center
            M(index, 2) = (SLD.Ag / div).ToString("0.000")
            Align(index, 2) = ClassPrintReport.EnumAlign.Center
            M(index, 3) = SLD.F0.ToString("0.000")
            Align(index, 3) = ClassPrintReport.EnumAlign.Center
            M(index, 4) = SLD.Tc_star.ToString("0.000")
            Align(index, 4) = ClassPrintReport.EnumAlign.Center
            index += 1
        End If
        If SLV.Tr > min And SLV.Tr < max Then
            M(index, 0) = "SLV"
            Align(index, 0) = ClassPrintReport.EnumAlign.Center
            M(index, 1) = SLV.Tr.ToString
            Align(index, 1) = ClassPrintReport.EnumAlign.Center
            M(index, 2) = (SLV.Ag / div).ToString("0.000")
            Align(index, 2) = ClassPrintReport.EnumAlign.Center
            M(index, 3) = SLV.F0.ToString("0.000")
            Align(index, 3) = ClassPrintReport.EnumAlign.Center
            M(index, 4) = SLV.Tc_star.ToString("0.000")
            Align(index, 4) = ClassPrintReport.EnumAlign.Center
            index += 1
        End If
        If SLC.Tr > min And SLC.Tr < max Then
            M(index, 0) = "SLC"
            Align(index, 0) = ClassPrintReport.EnumAlign.Center
            M(index, 1) = SLC.Tr.ToString
            Align(index, 1) = ClassPrintReport.EnumAlign.Center
            M(index, 2) = (SLC.Ag / div).ToString("0.000")
            Align(index, 2) = ClassPrintReport.EnumAlign.Center
            M(index, 3) = SLC.F0.ToString("0.000")
            Align(index, 3) = ClassPrintReport.EnumAlign.Center
            M(index, 4) = SLC.Tc_star.ToString("0.000")
            Align(index, 4) = ClassPrintReport.EnumAlign.Center
            index += 1
        End If
    End Sub

    ''' <summary>
    ''' Maps a return period to its limit-state label by exact equality, testing SLO, SLD, SLC, SLV
    ''' in that order, so the first match wins if two states share a Tr. Returns an empty string
    ''' when none match. With no declared return type, the result is typed Object.
    ''' </summary>
    Private Function getDesc(SLO As Nodo, SLD As Nodo, SLC As Nodo, SLV As Nodo, Tr As Double)
        'Stato Limite Progetto	
        If Tr = SLO.Tr Then
            Return "SLO"
        ElseIf Tr = SLD.Tr Then
            Return "SLD"
        ElseIf Tr = SLC.Tr Then
            Return "SLC"
        ElseIf Tr = SLV.Tr Then
            Return "SLV"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Pushes the loaded project into the UI: map image and drawing objects, table colours, site
    ''' and coordinate fields, combos, spectrum inputs, coefficient grid and calculation checkboxes.
    ''' If no stored map image exists, it finally navigates the map by coordinates or by address.
    ''' </summary>
    Private Sub CaricaDati()
        Dim b As Bitmap = _prj.ImmagineLocalizzazione
        If b IsNot Nothing Then
            ControlWebBrowser2.setImage(b)
        Else
            ' No stored image: bring the live browser forward; the navigation at the end of this
            ' method then loads the map.
            ControlWebBrowser2.getWebBrowser.BringToFront()
        End If
        If _prj.OggettiDisegno.Count > 0 Then
            ' Element 0 is expected as a Base64 string here and is replaced in place by the
            ' decoded Bitmap; SalvaDati turns it back into a JPEG Base64 string.
            _prj.OggettiDisegno(0) = (New System.Drawing.Bitmap(ClassDatiGenerali.ByteArrayToBitmap(Convert.FromBase64String(_prj.OggettiDisegno(0)))))
        End If
        ControlWebBrowser2.CaricaSelezione(_prj.OggettiDisegno)
        ControlWebBrowser2.Draw()


        RibbonColorPickerColorePrimaRiga.Color = _prj.ColorePrimaRiga
        ' Setting DefaultColor to the loaded value makes the picker's default match the project's
        ' colour.
        RibbonColorPickerColorePrimaRiga.DefaultColor = RibbonColorPickerColorePrimaRiga.Color

        RibbonColorPickerColoreCorpo.Color = _prj.ColoreCorpo
        RibbonColorPickerColoreCorpo.DefaultColor = RibbonColorPickerColoreCorpo.Color


        ' Arrays with upper bound 3 (four entries) are grown to upper bound 6 (seven entries).
        ' Preserve keeps the existing values, and the added slots take the element type's default
        ' value.
        If _prj.CoefficientiSismici.SLO_beta.GetUpperBound(0) = 3 Then
            Dim nr As Integer = 6
            ReDim Preserve _prj.CoefficientiSismici.SLO_beta(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLD_beta(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLV_beta(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLC_beta(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLO_kh(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLO_kv(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLD_kh(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLD_kv(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLV_kh(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLV_kv(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLC_kh(nr)
            ReDim Preserve _prj.CoefficientiSismici.SLC_kv(nr)
            ReDim Preserve _prj.CoefficientiSismici.CalcoloAbilitato(nr)
        End If
        If _prj.PuntoSismico IsNot Nothing Then
            C1TextBoxVia.Value = _prj.Via
            ComboBoxDatum.SelectedIndex = _prj.Datum
            ' Datum 0 shows the WGS84 coordinates; any other index shows the ED50 ones. The
            ' calculation fields below show ED50 either way.
            If (_prj.Datum = 0) Then
                C1TextBoxLat.Value = _prj.LatitudineWGS84
                C1TextBoxLng.Value = _prj.LongitudineWGS84
            Else
                C1TextBoxLat.Value = _prj.LatitudineED50
                C1TextBoxLng.Value = _prj.LongitudineED50
            End If


            C1TextBoxAlt.Value = _prj.Altitudine
            C1TextBoxLatCalcolo.Value = _prj.LatitudineED50
            C1TextBoxLngCalcolo.Value = _prj.LongitudineED50
            ' Each handler is detached while its index is set from the project, so loading doesn't
            ' run the change logic, and is reattached right after.
            RemoveHandler ComboBoxClasseUso.SelectedIndexChanged, AddressOf ComboBoxClasseUso_SelectedIndexChanged
            ' Stored class and nominal-life numbers are 1-based; combo indexes are 0-based, so
            ' class 2 selects index 1.
            ComboBoxClasseUso.SelectedIndex = _prj.PuntoSismico.ClasseNr - 1
            AddHandler ComboBoxClasseUso.SelectedIndexChanged, AddressOf ComboBoxClasseUso_SelectedIndexChanged
            RemoveHandler ComboBoxVitaNominale.SelectedIndexChanged, AddressOf ComboBoxVitaNominale_SelectedIndexChanged
            ComboBoxVitaNominale.SelectedIndex = _prj.PuntoSismico.Vn - 1
            AddHandler ComboBoxVitaNominale.SelectedIndexChanged, AddressOf ComboBoxVitaNominale_SelectedIndexChanged
            RemoveHandler ComboBoxInterpolazione.SelectedIndexChanged, AddressOf ComboBoxInterpolazione_SelectedIndexChanged
            ComboBoxInterpolazione.SelectedIndex = _prj.TipoInterpolazione
            AddHandler ComboBoxInterpolazione.SelectedIndexChanged, AddressOf ComboBoxInterpolazione_SelectedIndexChanged
            If _isIsola Then
                RadioButtonIsole.Checked = True
                RemoveHandler ComboBoxIsola.SelectedIndexChanged, AddressOf ComboBoxInterpolazione_SelectedIndexChanged
                ' Item 0 of the island combo is the "-- Seleziona --" placeholder added in
                ' CaricaComboIsole, hence the +1 offset.
                ComboBoxIsola.SelectedIndex = _indexIsola + 1
                AddHandler ComboBoxIsola.SelectedIndexChanged, AddressOf ComboBoxInterpolazione_SelectedIndexChanged
            End If

        End If
        CaricaDatiSpettri()
        ComboBoxCategoriaTopografica.SelectedIndex = _prj.CoefficientiSismici.CategoriaTopografica
        ComboBoxCategoriaSottosuolo.SelectedIndex = _prj.CoefficientiSismici.CategoriaSottosuolo
        setCu()
        toGrid()
        C1TextBoxHParatia.Value = _prj.CoefficientiSismici.H.ToString("0.0")
        C1TextBoxUs.Value = _prj.CoefficientiSismici.us.ToString("0.000")
        CheckBoxMuriDiSostegno.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.MuriSostegno)
        CheckBoxMuriSostegnoNoSpostamenti.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.MuriSostegnoNoSpostamenti)
        CheckBoxParatie.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.PAratie)
        CheckBoxStabilitaPendiiFondazioni.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.StabilitaPendiiFondazioni)

        CheckBoxMuriDiSostegno2018.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.MuriSostegno2018)
        CheckBoxFrontiscavoRilevati.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.FrontiScavoRilevati)
        CheckBoxParatie2018.Checked = _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.PAratie2018)

        ' Only when no image was stored: both coordinates must parse above zero to navigate by
        ' position; otherwise a non-empty address is used; with neither, the map is left as is.
        If b Is Nothing Then
            If Valr(C1TextBoxLat.Text.Trim) > 0 And Valr(C1TextBoxLng.Text.Trim) > 0 Then
                ControlWebBrowser2.Navigate(C1TextBoxLat.Text, C1TextBoxLng.Text, True, Nothing, False)
            ElseIf Len(C1TextBoxVia.Text) > 0 Then
                ControlWebBrowser2.Navigate(C1TextBoxVia.Text, True, Nothing, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the spectrum inputs (grid, behaviour factors, reference period, design limit state,
    ''' eta values, notes) from the project's coefficients.
    ''' </summary>
    Private Sub CaricaDatiSpettri()
        ' Damping is set to 5 on every load rather than read from the project; SalvaDati reads it
        ' back from this box.
        C1TextBoxSmorz.Value = 5

        toGridSsCcSt()
        C1TextBoxQH.Value = _prj.CoefficientiSismici.FattoreStrutturaQ_hor.ToString("0.0")
        C1TextBoxQV.Value = _prj.CoefficientiSismici.FattoreStrutturaQ_ver.ToString("0.0")
        C1TextBoxPeriodoRiferimento.Value = _prj.CoefficientiSismici.PeriodoRiferimento.ToString("0.0##")
        ComboBoxStatoLimiteProgetto.SelectedIndex = _prj.CoefficientiSismici.StatoLimiteProgetto
        C1TextBoxEtaH.Value = _prj.CoefficientiSismici.EtaHProgetto.ToString("0.000")
        C1TextBoxEtaV.Value = _prj.CoefficientiSismici.EtaVProgetto.ToString("0.000")
        ' A missing notes string becomes empty, both in the project and in the text box.
        If (_prj.SpettriNote Is Nothing) Then
            _prj.SpettriNote = ""
        End If
        C1TextBoxSpettriNote.Value = _prj.SpettriNote
    End Sub

    ''' <summary>
    ''' Reverse of CaricaDati: reads the map, colours, site, grid and spectrum inputs into `_prj`,
    ''' then saves the seismic history. With On Error Resume Next, a statement that raises an error
    ''' is skipped and saving continues with the next one.
    ''' </summary>
    Private Sub SalvaDati()
        On Error Resume Next
        _prj.ImmagineLocalizzazione = ControlWebBrowser2.Draw()
        _prj.OggettiDisegno.Clear()
        ' Container element 0 (the map bitmap) is stored as a Base64 JPEG string; the other
        ' elements are stored as they are.
        For i As Integer = 0 To ControlWebBrowser2.Container.Count - 1
            If (i = 0) Then
                _prj.OggettiDisegno.Add(Convert.ToBase64String(ClassDatiGenerali.BitmapToByteArray(ControlWebBrowser2.Container(i), System.Drawing.Imaging.ImageFormat.Jpeg)))
            Else
                _prj.OggettiDisegno.Add(ControlWebBrowser2.Container(i))
            End If
        Next
        _prj.ColorePrimaRiga = RibbonColorPickerColorePrimaRiga.Color
        _prj.ColoreCorpo = RibbonColorPickerColoreCorpo.Color
        _prj.Via = C1TextBoxVia.Text
        _prj.Datum = ComboBoxDatum.SelectedIndex

        'Parametri sismici sito
        _prj.PuntoSismico.ClasseNr = ComboBoxClasseUso.SelectedIndex + 1
        _prj.CoefficientiSismici.Smorzamento = Valr(C1TextBoxSmorz.Text)

        ' Grid layout: rows 1 to 3 hold Ss, Cc and St; columns 2 to 5 hold SLO, SLD, SLV and SLC.
        _prj.CoefficientiSismici.SLO_Ss = Valr((Me.C1FlexGridSsCcSt(1, 2).ToString))
        _prj.CoefficientiSismici.SLD_Ss = Valr((Me.C1FlexGridSsCcSt(1, 3).ToString))
        _prj.CoefficientiSismici.SLV_Ss = Valr((Me.C1FlexGridSsCcSt(1, 4).ToString))
        _prj.CoefficientiSismici.SLC_Ss = Valr((Me.C1FlexGridSsCcSt(1, 5).ToString))
        _prj.CoefficientiSismici.SLO_Cc = Valr((Me.C1FlexGridSsCcSt(2, 2).ToString))
        _prj.CoefficientiSismici.SLD_Cc = Valr((Me.C1FlexGridSsCcSt(2, 3).ToString))
        _prj.CoefficientiSismici.SLV_Cc = Valr((Me.C1FlexGridSsCcSt(2, 4).ToString))
        _prj.CoefficientiSismici.SLC_Cc = Valr((Me.C1FlexGridSsCcSt(2, 5).ToString))
        _prj.CoefficientiSismici.SLO_St = Valr((Me.C1FlexGridSsCcSt(3, 2).ToString))
        _prj.CoefficientiSismici.SLD_St = Valr((Me.C1FlexGridSsCcSt(3, 3).ToString))
        _prj.CoefficientiSismici.SLV_St = Valr((Me.C1FlexGridSsCcSt(3, 4).ToString))
        _prj.CoefficientiSismici.SLC_St = Valr((Me.C1FlexGridSsCcSt(3, 5).ToString))


        _prj.CoefficientiSismici.FattoreStrutturaQ_hor = Valr(C1TextBoxQH.Text)
        _prj.CoefficientiSismici.FattoreStrutturaQ_ver = Valr(C1TextBoxQV.Text)
        _prj.CoefficientiSismici.StatoLimiteProgetto = ComboBoxStatoLimiteProgetto.SelectedIndex
        _prj.CoefficientiSismici.PeriodoRiferimento = Valr(C1TextBoxPeriodoRiferimento.Text)
        _prj.CoefficientiSismici.H = Valr(C1TextBoxHParatia.Text)
        _prj.CoefficientiSismici.us = Valr(C1TextBoxUs.Text)

        _prj.SpettriNote = C1TextBoxSpettriNote.Text
        _prj.Altitudine = Valr(C1TextBoxAlt.Text)

        SalvaDatiStoriaSismica()
    End Sub

    ''' <summary>
    ''' Places the four grid points around the site on the map page as numbered push-pins, then
    ''' draws the polygon and sets the zoom. Any exception inside the Try ends the drawing without a
    ''' message.
    ''' </summary>
    Private Sub AggiungiMarkers()
        Try
            Dim LatWGS84_1, LatWGS84_2, LatWGS84_3, LatWGS84_4 As Single
            Dim LngWGS84_1, LngWGS84_2, LngWGS84_3, LngWGS84_4 As Single
            ' The service converts the neighbouring points from ED50 to WGS84, the datum the map
            ' page is given.
            If Not _isIsola Then
                _service.CovertiCoordinate(_prj.PuntoSismico.PuntoVicino1.Latitudine, _prj.PuntoSismico.PuntoVicino1.Longitudine, "ED50", "WGS84", LatWGS84_1, LngWGS84_1)
                _service.CovertiCoordinate(_prj.PuntoSismico.Puntovicino2.Latitudine, _prj.PuntoSismico.Puntovicino2.Longitudine, "ED50", "WGS84", LatWGS84_2, LngWGS84_2)
                _service.CovertiCoordinate(_prj.PuntoSismico.PuntoVicino3.Latitudine, _prj.PuntoSismico.PuntoVicino3.Longitudine, "ED50", "WGS84", LatWGS84_3, LngWGS84_3)
                _service.CovertiCoordinate(_prj.PuntoSismico.Puntovicino4.Latitudine, _prj.PuntoSismico.Puntovicino4.Longitudine, "ED50", "WGS84", LatWGS84_4, LngWGS84_4)
            End If
            Dim stopwatch As New Stopwatch
            stopwatch.Start()
            ControlWebBrowser2.getWebBrowser()
            ' Pumps window messages for up to 10 seconds until the page reports completion, so its
            ' scripts exist before InvokeScript is called; after the timeout it goes on anyway.
            Do While Not _documentComplete AndAlso stopwatch.ElapsedMilliseconds < 10000
                Application.DoEvents()
            Loop
            stopwatch.Stop()
            Dim oParams(9) As Object, arrayPoint(5) As Object
            If Not _isIsola Then
                Dim a As Integer = 1
                Do
                    Select Case a
                        Case 1
                            oParams(0) = LatWGS84_1
                            oParams(1) = LngWGS84_1
                            oParams(2) = "altro1"
                            oParams(3) = "ParametriSismici/1.ico"
                            arrayPoint(0) = LatWGS84_1
                            arrayPoint(1) = LngWGS84_1
                            arrayPoint(2) = ""
                            arrayPoint(3) = ""
                            arrayPoint(4) = False
                            ' The last element differs per point (2 to 5); the other point
                            ' elements are empty strings and False.
                            arrayPoint(5) = 2
                        Case 2
                            oParams(0) = LatWGS84_2
                            oParams(1) = LngWGS84_2
                            oParams(2) = "altro2"
                            oParams(3) = "ParametriSismici/2.ico"
                            arrayPoint(0) = LatWGS84_2
                            arrayPoint(1) = LngWGS84_2
                            arrayPoint(2) = ""
                            arrayPoint(3) = ""
                            arrayPoint(4) = False
                            arrayPoint(5) = 3
                        Case 3
                            oParams(0) = LatWGS84_3
                            oParams(1) = LngWGS84_3
                            oParams(2) = "altro3"
                            oParams(3) = "ParametriSismici/3.ico"
                            arrayPoint(0) = LatWGS84_3
                            arrayPoint(1) = LngWGS84_3
                            arrayPoint(2) = ""
                            arrayPoint(3) = ""
                            arrayPoint(4) = False
                            arrayPoint(5) = 4
                        Case 4
                            oParams(0) = LatWGS84_4
                            oParams(1) = LngWGS84_4
                            oParams(2) = "altro4"
                            oParams(3) = "ParametriSismici/4.ico"
                            arrayPoint(0) = LatWGS84_4
                            arrayPoint(1) = LngWGS84_4
                            arrayPoint(2) = ""
                            arrayPoint(3) = ""
                            arrayPoint(4) = False
                            arrayPoint(5) = 5
                    End Select
                    oParams(4) = ""
                    oParams(5) = ""
                    oParams(6) = False
                    oParams(7) = False
                    oParams(8) = 12
                    oParams(9) = False
                    ' Called once per pass of the loop, so four pins are added, one per
                    ' neighbouring point.
                    ControlWebBrowser2.getWebBrowser().Document.InvokeScript("AddPushPin", arrayPoint)
                    a += 1
                Loop While a <= 4
            End If
            ReDim oParams(7)
            oParams(0) = LatWGS84_1
            oParams(1) = LngWGS84_1
            oParams(2) = LatWGS84_2
            oParams(3) = LngWGS84_2
            oParams(4) = LatWGS84_3
            oParams(5) = LngWGS84_3
            oParams(6) = LatWGS84_4
            oParams(7) = LngWGS84_4
            Dim borderColor As Color = ControlWebBrowser2.getBorderColor()
            Dim fillColor As Color = Color.FromArgb(ControlWebBrowser2.getTrasparenza(), ControlWebBrowser2.getFillColor())

            ' Colours go to the script as "A,R,G,B"; for example, alpha 128 with pure red gives
            ' "128,255,0,0". The fill alpha comes from the control's transparency setting.
            Dim strBorderColor As String = String.Format("{0},{1},{2},{3}", borderColor.A, borderColor.R, borderColor.G, borderColor.B)
            Dim strFillColor As String = String.Format("{0},{1},{2},{3}", fillColor.A, fillColor.R, fillColor.G, fillColor.B)
            ControlWebBrowser2.getWebBrowser().Document.InvokeScript("AddPoly2", New Object() {strBorderColor, strFillColor})
            ControlWebBrowser2.getWebBrowser().Document.InvokeScript("SetZoom", New Object() {_zoomLevel})
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Releases the wait loop in AggiungiMarkers.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

        _documentComplete = True

    End Sub


    Private Sub ButtonRegistrazione_Click(sender As Object, e As EventArgs) Handles ButtonRegistrazione.Click

        ClassRegistrazione.MostraFinestraAttivazioneGPA_WP()

    End Sub

    Private Sub RibbonButton3_Click(sender As Object, e As EventArgs) Handles RibbonButton3.Click
        ' Process.Start hands a web address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.dormeto.com")
    End Sub

    Private Sub RibbonButton4_Click(sender As Object, e As EventArgs) Handles RibbonButton4.Click
        System.Diagnostics.Process.Start("http://www.dormeto.com/RSS/IT.xml")
    End Sub

    Private Sub RibbonButtonVersioneEControllo_Click(sender As Object, e As EventArgs) Handles RibbonButtonVersioneEControllo.Click

        ClassPub.ShowControlloVersioneAgg(checkUpd)

    End Sub

    Private Sub RibbonButton7_Click(sender As Object, e As EventArgs) Handles RibbonButton7.Click
        System.Diagnostics.Process.Start("http://www.dormeto.com/IT/faq.aspx")
    End Sub

    Private Sub RibbonButton6_Click(sender As Object, e As EventArgs) Handles RibbonButton6.Click
        System.Diagnostics.Process.Start("http://support.dormeto.info/")
    End Sub

    Private Sub ButtonDormeToOnline_Click(sender As Object, e As EventArgs) Handles ButtonDormeToOnline.Click

        ClassPub.ShowGeoApp()

    End Sub

    Private Sub ButtonHelpInLinea_Click(sender As Object, e As EventArgs) Handles ButtonHelpInLinea.Click

        ClassPub.ShowHelp(Me)

    End Sub

    Private Sub ButtonInfoProgramma_Click(sender As Object, e As EventArgs) Handles ButtonInfoProgramma.Click
        ' The about box is shown only when licence information isn't set to be hidden.
        If Not ClassRegistrazione.NascondiInfoLicenza() Then ClassRegistrazione.LicenzaGPA_WP.ShowAbout(ClassRegistrazione.LicenzaGPA_WP, 1)
    End Sub


    Private Sub MDI_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' Rebuilds the island list: a placeholder at index 0, then one name per enum value.
    ''' </summary>
    Private Sub CaricaComboIsole()

        ComboBoxIsola.Items.Clear()
        ComboBoxIsola.Items.Add("-- Seleziona --")
        ' Adds every enum value from ArcipelagoToscano to Salina (the last) inclusive, in enum order.
        For isola As EIsola = EIsola.ArcipelagoToscano To EIsola.Salina
            ComboBoxIsola.Items.Add(GetNomeIsola(isola, 0, 0))
        Next


    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Export buttons and the site, spectrum and history tabs are enabled only once a seismic
        ' point exists.
        Me.RibbonButtonEsportaRtf.Enabled = _prj.PuntoSismico IsNot Nothing
        Me.C1DockingTabPageParametriSismiciSito.Enabled = _prj.PuntoSismico IsNot Nothing
        Me.C1DockingTabPageSpettri.Enabled = _prj.PuntoSismico IsNot Nothing
        Me.RibbonButtonEsportaAltriSoftware.Enabled = _prj.PuntoSismico IsNot Nothing
        Me.RibbonButtonEsportaSpettro.Enabled = _prj.PuntoSismico IsNot Nothing
        Me.C1DockingTabPageStoriaSismica.Enabled = _prj.PuntoSismico IsNot Nothing
        ' Zone search and calculation also need an active connection.
        Me.C1ButtonCercaZona.Enabled = ClassPub._connessioneAttiva
        Me.C1ButtonCalcola.Enabled = ClassPub._connessioneAttiva
        ' Font and legend controls are enabled only while the tab at index 2 is selected.
        Me.RibbonButtonCarattereTitolo.Enabled = C1DockingTab1.SelectedIndex = 2
        Me.RibbonButtonCarattereTesti.Enabled = C1DockingTab1.SelectedIndex = 2
        Me.RibbonComboBoxPosizioneLegenda.Enabled = C1DockingTab1.SelectedIndex = 2
        Me.C1TextBoxLat.Enabled = Not _isIsola
        Me.C1TextBoxLng.Enabled = Not _isIsola
        Me.ComboBoxDatum.Enabled = Not _isIsola
        If Not ClassPub._connessioneAttiva Then
            Me.MDILabelDescrizione.Text = _sConnessioneMancante
        Else
            ' The label is cleared only if it still holds the offline message, so other status
            ' text is kept.
            If Me.MDILabelDescrizione.Text = _sConnessioneMancante Then
                Me.MDILabelDescrizione.Text = ""
            End If
        End If

    End Sub


    Private Sub RibbonButtonSalva_Click(sender As Object, e As EventArgs) Handles RibbonButtonSalva.Click, RibbonButtonRSalva.Click

        ' Saving to the open path runs only if the licence check allows this function.
        If ClassRegistrazione.FunzioneAbilitata(Me.NotifyIcon1, -1) Then
            Salva(_fileAperto)
        End If

    End Sub
End Class
