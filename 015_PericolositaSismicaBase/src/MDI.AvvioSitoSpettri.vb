Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports Dormeto.Report
Imports PericolositaSismicaBase.com.dormeto.www

''' <summary>
''' The form's start, its file commands, the site computation through the hazard service and the
''' spectra of the national code (NTC, par. 3.2.3): elastic, vertical and design spectra for the
''' four limit states.
''' </summary>
Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Count of TimerDemo ticks since the demo timer started; TimerDemo_Tick closes the form when
    ''' it reaches 20.
    ''' </summary>
    Private _secondiDemo As Integer = 0
    ''' <summary>
    ''' The index order 0 SLO, 1 SLD, 2 SLV, 3 SLC is used by DatiStato, ParametriSpettro,
    ''' EtaProgetto (i &lt; 2 means SLO or SLD), the grid columns and the reflected field-name
    ''' prefixes, so reordering it changes every lookup.
    ''' </summary>
    Private ReadOnly _statiLimite() As String = {"SLO", "SLD", "SLV", "SLC"}

#Region "   Avvio e file   "

    ''' <summary>
    ''' Prepares the form in a fixed order. The service and an empty project are created first,
    ''' because selecting the default use class fires ComboBoxClasseUso_SelectedIndexChanged, which
    ''' already runs the site computation. The combo lists and grid headers are filled next, so
    ''' their indexes exist before Nuovo and CaricaDati run. _fileModificato is cleared last,
    ''' because those handlers mark the project as modified.
    ''' </summary>
    Private Sub MDI_Load(sender As Object, e As EventArgs) Handles Me.Load
        _service = New com.dormeto.www.Service
        _prj = New ClassProgetto

        ' The description for each use class sits at the same index as the class's item in
        ' ComboBoxClasseUso and its coefficient in setCu.
        _descClasseUso = {"Classe I - Presenza solo occasionale di persone, edifici agricoli", _
                          "Classe II - Normali affollamenti, senza funzioni pubbliche e sociali essenziali", _
                          "Classe III - Affollamenti significativi", _
                          "Classe IV - Funzioni pubbliche o strategiche importanti"}
        ' EsportaParametri exports only the text before the first space of each entry as the
        ' category code, e.g. "S1" from the sixth entry, so every entry must start with its code
        ' followed by a space.
        _descCatSuolo = {"A - Ammassi rocciosi affioranti o terreni molto rigidi (Vs30 > 800 m/s)", _
                         "B - Rocce tenere e depositi di terreni a grana grossa molto addensati o a grana fina molto consistenti (Vs30 360-800 m/s)", _
                         "C - Depositi di terreni a grana grossa mediamente addensati o a grana fina mediamente consistenti (Vs30 180-360 m/s)", _
                         "D - Depositi di terreni a grana grossa scarsamente addensati o a grana fina scarsamente consistenti (Vs30 < 180 m/s)", _
                         "E - Terreni dei sottosuoli C o D per spessore non superiore a 20 m su substrato con Vs > 800 m/s", _
                         "S1 - Depositi con strati di argille o limi di bassa consistenza (Vs30 < 100 m/s)", _
                         "S2 - Depositi di terreni suscettibili di liquefazione o argille sensitive"}
        ' As with the soil list, the leading code before the first space (T1..T4) is what gets
        ' exported.
        _descCatTopografica = {"T1 - Superficie pianeggiante, pendii e rilievi isolati con inclinazione media i <= 15°", _
                               "T2 - Pendii con inclinazione media i > 15°", _
                               "T3 - Rilievi con larghezza in cresta molto minore che alla base e inclinazione media 15° <= i <= 30°", _
                               "T4 - Rilievi con larghezza in cresta molto minore che alla base e inclinazione media i > 30°"}

        ComboBoxClasseUso.Items.Clear()
        ComboBoxClasseUso.Items.AddRange({"I", "II", "III", "IV"})
        ' Index 1 is class II. Setting it fires the selection handler, which recomputes and sets
        ' _fileModificato, hence the reset after loading.
        ComboBoxClasseUso.SelectedIndex = 1
        ComboBoxVitaNominale.Items.Clear()
        ' Item index = nominal life in years minus 1; CalcolaParametriSismici adds the 1 back.
        For vn As Integer = 1 To 100
            ComboBoxVitaNominale.Items.Add(vn.ToString)
        Next
        ' Index 49 selects a nominal life of 50 years.
        ComboBoxVitaNominale.SelectedIndex = 49
        ComboBoxInterpolazione.Items.Clear()
        ' The selected index is passed unchanged to the service as the interpolation type.
        ComboBoxInterpolazione.Items.AddRange({"Media ponderata", "Superficie rigata"})
        ComboBoxInterpolazione.SelectedIndex = 0
        ComboBoxDatum.Items.Clear()
        ' Index 1 means ED50 both in CalcolaParametriSismici and in
        ' ComboBoxDatum_SelectedIndexChanged; any other index means WGS84.
        ComboBoxDatum.Items.AddRange({"WGS84", "ED50"})
        ComboBoxDatum.SelectedIndex = 0
        ComboBoxCategoriaSottosuolo.Items.Clear()
        ComboBoxCategoriaSottosuolo.Items.AddRange(_descCatSuolo)
        ComboBoxCategoriaTopografica.Items.Clear()
        ComboBoxCategoriaTopografica.Items.AddRange(_descCatTopografica)
        ComboBoxStatoLimiteProgetto.Items.Clear()
        ComboBoxStatoLimiteProgetto.Items.AddRange(_statiLimite)
        ' CalcolaParametriSismici treats item 0 of the island combo as "no island" and subtracts 1
        ' from the other indexes to get the EIsola value.
        CaricaComboIsole()
        ' Header texts hold vbCrLf so the unit appears on a second line inside the header cell.
        Dim titoli() As String = {"Punto", "Stato limite", "Tr" & vbCrLf & "[anni]", "ag" & vbCrLf & "[g]", "F0" & vbCrLf & "[-]", "Tc*" & vbCrLf & "[s]"}
        C1FlexGrid1.Cols.Count = titoli.Length
        For j As Integer = 0 To titoli.Length - 1
            C1FlexGrid1(0, j) = titoli(j)
        Next
        ' Column 0 holds the row labels khi and kv; columns 1..4 hold SLO..SLC in _statiLimite
        ' order.
        C1FlexGridSpettriProgetto.Cols.Count = 5
        C1FlexGridSpettriProgetto(1, 0) = "khi"
        C1FlexGridSpettriProgetto(2, 0) = "kv"
        For j As Integer = 0 To 3
            C1FlexGridSpettriProgetto(0, j + 1) = _statiLimite(j)
        Next
        ' The browser is exposed only through getWebBrowser(), so its DocumentCompleted event is
        ' wired in code rather than with Handles.
        AddHandler ControlWebBrowser2.getWebBrowser().DocumentCompleted, AddressOf WebBrowser1_DocumentCompleted

        RibbonLabelVersione.Text = "Versione " & Application.ProductVersion
        ' Reads the value persisted by RibbonCheckBoxIncludiRelazione_CheckedChanged, defaulting
        ' to the text "True". Setting Checked here fires that handler, which writes the same value
        ' back.
        RibbonCheckBoxIncludiRelazione.Checked = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "IncludiRelazione", CStr(True))

        TestConnessione()
        Nuovo()
        CaricaDati()
        ' The combo handlers fired while loading set the flag, so it is cleared only after
        ' everything has been loaded.
        _fileModificato = False
        Timer1.Start()

        ' Either demo condition starts the timer that closes the session after 20 ticks.
        If ClassRegistrazione.DEMO OrElse ClassRegistrazione.VersioneGPA_WP() = ClassRegistrazione.EVersion.DEMO Then
            TimerDemo.Start()
        End If

        ' The update check is started asynchronously, so loading does not wait for it.
        checkUpd = New ClassCheckVersion(ClassRegistrazione.LicenzaGPA_WP, Application.ProductVersion)
        checkUpd.CheckAsyncUpdates()

        ' Cloud login controls with Italian texts are attached to the ribbon. Their open event
        ' passes a file name to Apri with an empty folder, so no open dialog is shown.
        cm = New GeoDropBoxLogin.ControlsManager(GeoDropBoxLogin.classes.Languages.LanguageTags.IT)
        AttachToC1Ribbon(cm, C1Ribbon1, True)
        AddHandler cm.GeoDropBoxOpenEvent, Sub(s As Object, fileName As String) Apri(fileName, "")
    End Sub

    ''' <summary>
    ''' A DEMO session ends 20 seconds after it starts, as the registration notice says.
    ''' </summary>
    Private Sub TimerDemo_Tick(sender As Object, e As EventArgs) Handles TimerDemo.Tick
        _secondiDemo += 1
        If _secondiDemo >= 20 Then
            TimerDemo.Stop()
            ' The flag is cleared before Close so MDI_FormClosing does not ask to save the
            ' project.
            _fileModificato = False
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Only a modified project triggers the question. Yes saves (showing the save dialog when no
    ''' file is open) only if the registration check allows it. Cancel keeps the form open. No
    ''' closes without saving.
    ''' </summary>
    Private Sub MDI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _fileModificato Then
            Select Case MessageBox.Show(_sChiediSalvataggio, Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    If ClassRegistrazione.FunzioneAbilitata(NotifyIcon1, -1) Then Salva(_fileAperto)
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Resets the project and the per-file state but does not refresh the controls; MDI_Load calls
    ''' CaricaDati after it.
    ''' </summary>
    Private Sub Nuovo()
        _prj = New ClassProgetto
        _fileAperto = ""
        _fileModificato = False
        _isIsola = False
        _vistaStoriaSismica = EVistaStoriaSismica.None
        Me.Text = Application.ProductName
    End Sub

    ''' <summary>
    ''' Opens a project file; with no name the open dialog starts in the given folder.
    ''' </summary>
    Private Sub Apri(ByVal fileName As String, ByVal cartella As String)
        If fileName.Length = 0 Then
            Dim dlg As New OpenFileDialog With {.Filter = "Pericolosità sismica (*.psb)|*.psb", .InitialDirectory = cartella}
            ' Cancelling the dialog returns with the current project untouched.
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dlg.FileName
        End If
        ' Errors opening or reading the file, including a type refused by ProgettoBinder, are not
        ' caught here. Because _prj is assigned only after Deserialize returns, a failure leaves
        ' the previous project in place.
        Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            _prj = CType(New BinaryFormatter With {.Binder = New ProgettoBinder}.Deserialize(fs), ClassProgetto)
        End Using
        _fileAperto = fileName
        _isIsola = False
        ' A loaded file starts with no seismic-history view selected, so SalvaDatiStoriaSismica
        ' will not overwrite its stored history data until a tab is chosen.
        _vistaStoriaSismica = EVistaStoriaSismica.None
        CaricaDati()
        ' CaricaDati can fire control handlers that set the flag, so it is cleared after loading.
        _fileModificato = False
        Me.Text = Application.ProductName & " - " & Path.GetFileName(fileName)
    End Sub

    ''' <summary>
    ''' Binds only the types a project file holds: the project, its data classes and the service's
    ''' site types, the lists, the colours, and the map shapes of the Localizzazione library. Only the
    ''' type name is checked; any other type in the file stops the opening with an exception.
    ''' </summary>
    Private NotInheritable Class ProgettoBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Every type reachable from a saved ClassProgetto must be in this list. A file holding any
        ''' type missing from it cannot be opened.
        ''' </summary>
        Private Shared ReadOnly Tipi As Type() = {GetType(ClassProgetto), GetType(ClassCoefficientiSismici), GetType(ClassDatiGenerali),
            GetType(ModuleDefinizioni.TipoOutSpettroElastico), GetType(ModuleDefinizioni.TipoOutSpettroProgetto), GetType(TipoPuntoSismico),
            GetType(Nodo), GetType(PuntoSondagio), GetType(ArrayList), GetType(Color), GetType(PointF),
            GetType(Dormeto.WebBrowser.GSControlWebBrowser.MyLine), GetType(Dormeto.WebBrowser.GSControlWebBrowser.Myrect),
            GetType(Dormeto.WebBrowser.GSControlWebBrowser.MyCirc), GetType(Dormeto.WebBrowser.GSControlWebBrowser.MyText)}

        ''' <summary>
        ''' assemblyName is ignored, so a stored type resolves to the listed type loaded here,
        ''' whatever assembly the file names. Matching is exact and case-sensitive on FullName.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            For Each t As Type In Tipi
                If typeName = t.FullName Then Return t
            Next
            ' Raising here aborts Deserialize, and Apri lets the exception propagate.
            Throw New SerializationException("Tipo non consentito: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Saves the project; with no name the save dialog asks for one.
    ''' </summary>
    Private Sub Salva(ByVal fileName As String)
        If fileName.Length = 0 Then
            Dim dlg As New SaveFileDialog With {.Filter = "Pericolosità sismica (*.psb)|*.psb", .DefaultExt = "psb"}
            ' Cancelling the save dialog leaves the file, its name and the modified flag as they
            ' were.
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dlg.FileName
        End If
        ' SalvaDati runs before serializing, so whatever it copies into _prj becomes part of the
        ' file.
        SalvaDati()
        ' FileMode.Create truncates an existing file of the same name before writing.
        Using fs As New FileStream(fileName, FileMode.Create)
            Dim bf As New BinaryFormatter()
            bf.Serialize(fs, _prj)
        End Using
        ' The chosen name becomes the open file, so later saves overwrite it without a dialog.
        _fileAperto = fileName
        _fileModificato = False
        Me.Text = Application.ProductName & " - " & Path.GetFileName(fileName)
    End Sub

#End Region

#Region "   Parametri sismici del sito   "

    ''' <summary>
    ''' Asks the hazard service for ag, F0 and Tc* of the site (or of the chosen island) for the use
    ''' class and nominal life, then recomputes the site coefficients and the spectra.
    ''' </summary>
    Private Sub CalcolaParametriSismici()
        ' SelectedIndex is 0-based while the service takes class 1..4 and life in years, hence + 1
        ' on both values.
        Dim classe As Integer = ComboBoxClasseUso.SelectedIndex + 1
        Dim vn As Integer = ComboBoxVitaNominale.SelectedIndex + 1
        ' With nothing selected (-1), the interpolation falls back to 0.
        Dim interpolazione As Integer = Math.Max(ComboBoxInterpolazione.SelectedIndex, 0)
        _isIsola = RadioButtonIsole.Checked
        Try
            If _isIsola Then
                ' Item 0 of the island list is not an island, so the method returns without
                ' changing anything.
                If ComboBoxIsola.SelectedIndex < 1 Then Exit Sub
                ' List item 1 maps to EIsola value 0.
                _indexIsola = CType(ComboBoxIsola.SelectedIndex - 1, EIsola)
                Dim x As Single, y As Single
                ' GetNomeIsola writes the island's longitude into x and latitude into y; these
                ' become the project's WGS84 position below.
                C1TextBoxVia.Value = GetNomeIsola(_indexIsola, x, y)
                _prj.PuntoSismico = _service.CalcolaParametriSismiciIsola(_indexIsola, classe, vn, interpolazione)
                _prj.LatitudineWGS84 = y
                _prj.LongitudineWGS84 = x
            Else
                ' Both coordinates at zero counts as "no site entered", and the computation is
                ' skipped.
                If Valr(C1TextBoxLat.Text) = 0 AndAlso Valr(C1TextBoxLng.Text) = 0 Then Exit Sub
                Dim latED50, lngED50, latWGS84, lngWGS84 As Single
                Dim datum As String = If(ComboBoxDatum.SelectedIndex = 1, "ED50", "WGS84")
                ' The service receives the coordinates in the chosen datum and returns the site in
                ' both datums through the ByRef arguments.
                _prj.PuntoSismico = _service.CalcolaParametriSismiciExtended(Valr(C1TextBoxLat.Text), Valr(C1TextBoxLng.Text), datum, classe, vn, interpolazione, latED50, lngED50, latWGS84, lngWGS84)
                _prj.LatitudineED50 = latED50
                _prj.LongitudineED50 = lngED50
                _prj.LatitudineWGS84 = latWGS84
                _prj.LongitudineWGS84 = lngWGS84
            End If
        Catch ex As Exception
            MDILabelDescrizione.Text = ex.Message
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        ' The steps below run only after a successful service call. They refresh, in order, cu,
        ' the parameter grid, the soil and topographic coefficients, then the site elaboration
        ' that depends on them.
        _prj.TipoInterpolazione = interpolazione
        _prj.Datum = Math.Max(ComboBoxDatum.SelectedIndex, 0)
        C1TextBoxLatCalcolo.Value = _prj.LatitudineED50
        C1TextBoxLngCalcolo.Value = _prj.LongitudineED50
        setCu()
        toGrid()
        AggiornaCategoriaSuolo()
        AggiornaCategoriaTopografica()
        ElaboraParametriSismiciSito()
    End Sub

    ''' <summary>
    ''' Coefficient of use of the class (I 0.7, II 1.0, III 1.5, IV 2.0).
    ''' </summary>
    Private Sub setCu()
        ' Indexed like ComboBoxClasseUso: class III, index 2, shows "1.5".
        Dim cu() As Double = {0.7, 1.0, 1.5, 2.0}
        If ComboBoxClasseUso.SelectedIndex < 0 Then Exit Sub
        C1TextBoxCu.Value = cu(ComboBoxClasseUso.SelectedIndex).ToString("0.0")
    End Sub

    ''' <summary>
    ''' Changing the use class recomputes the whole site, since the return period and thus ag, F0
    ''' and Tc* depend on it.
    ''' </summary>
    Private Sub ComboBoxClasseUso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxClasseUso.SelectedIndexChanged
        setCu()
        CalcolaParametriSismici()
        AggiungiMarkers()
        _fileModificato = True
    End Sub

    ''' <summary>
    ''' Ss, Cc, St and amax for the four limit states, then kh, kv and beta of each work type whose
    ''' calculation is on.
    ''' </summary>
    Private Sub toGridSsCcSt()
        ' Each row is {symbol, description, SLO, SLD, SLV, SLC}; the loop at the end writes them
        ' into grid columns 0..5.
        Dim c = _prj.CoefficientiSismici
        Dim righe As New List(Of Object())
        righe.Add({"Ss", "Amplificazione stratigrafica", c.SLO_Ss, c.SLD_Ss, c.SLV_Ss, c.SLC_Ss})
        righe.Add({"Cc", "Coefficiente funzione della categoria", c.SLO_Cc, c.SLD_Cc, c.SLV_Cc, c.SLC_Cc})
        righe.Add({"St", "Amplificazione topografica", c.SLO_St, c.SLD_St, c.SLV_St, c.SLC_St})
        righe.Add({"amax", "Accelerazione massima [m/s²]", c.SLO_Amax, c.SLD_Amax, c.SLV_Amax, c.SLC_Amax})
        ' opere(k) is indexed by the EOpera value, so this array must list the check boxes in the
        ' enum's order. CheckBoxOpera_CheckedChanged relies on the same order.
        Dim opere() As CheckBox = {CheckBoxMuriDiSostegno, CheckBoxMuriSostegnoNoSpostamenti, CheckBoxParatie, CheckBoxStabilitaPendiiFondazioni, _
                                   CheckBoxMuriDiSostegno2018, CheckBoxFrontiscavoRilevati, CheckBoxParatie2018}
        For k As EOpera = EOpera.MuriSostegno To EOpera.PAratie2018
            ' Work types whose calculation is off add no rows. With two enabled, there are 4 + 6 =
            ' 10 rows and the grid gets 11 including the header.
            If Not c.CalcoloAbilitato(k) Then Continue For
            Dim nome As String = opere(k).Text.Trim
            righe.Add({"kh", nome, c.SLO_kh(k), c.SLD_kh(k), c.SLV_kh(k), c.SLC_kh(k)})
            righe.Add({"kv", nome, c.SLO_kv(k), c.SLD_kv(k), c.SLV_kv(k), c.SLC_kv(k)})
            righe.Add({"beta", nome, c.SLO_beta(k), c.SLD_beta(k), c.SLV_beta(k), c.SLC_beta(k)})
        Next

        C1FlexGridSsCcSt.Rows.Count = righe.Count + 1
        C1FlexGridSsCcSt.Cols.Count = 6
        C1FlexGridSsCcSt(0, 0) = ""
        C1FlexGridSsCcSt(0, 1) = ""
        For j As Integer = 0 To 3
            C1FlexGridSsCcSt(0, j + 2) = _statiLimite(j)
        Next
        For i As Integer = 0 To righe.Count - 1
            C1FlexGridSsCcSt(i + 1, 0) = righe(i)(0)
            C1FlexGridSsCcSt(i + 1, 1) = righe(i)(1)
            For j As Integer = 2 To 5
                ' Values arrive as Object in the row arrays and are converted to Double, then
                ' shown with three decimals.
                C1FlexGridSsCcSt(i + 1, j) = CDbl(righe(i)(j)).ToString("0.000")
            Next
        Next
    End Sub

#End Region

#Region "   Spettri (NTC par. 3.2.3)   "

    ''' <summary>
    ''' Ordinate of the spectrum at the period T: F is F0 for the horizontal component and Fv for
    ''' the vertical one; eta is the damping factor for the elastic spectrum and 1/q for the design
    ''' spectrum of SLV and SLC.
    ''' </summary>
    Private Shared Function Ordinata(ag As Double, S As Double, eta As Double, F As Double, TB As Double, TC As Double, TD As Double, T As Double) As Double
        ' Piecewise spectrum: rising line up to TB, plateau up to TC, 1/T decay up to TD, then
        ' 1/T² decay. Worked example with ag 0.2, S 1.2, eta 1, F 2.5, TC 0.45, TD 2.4: T = 0
        ' gives ag S = 0.24; the plateau is 0.6; T = 0.9 gives 0.6·0.45/0.9 = 0.3; T = 3 gives
        ' 0.6·0.45·2.4/9 = 0.072. At T = TB, the first branch equals the plateau.
        If T < TB Then Return ag * S * eta * F * (T / TB + 1 / (eta * F) * (1 - T / TB))
        If T < TC Then Return ag * S * eta * F
        If T < TD Then Return ag * S * eta * F * TC / T
        Return ag * S * eta * F * TC * TD / (T * T)
    End Function

    ''' <summary>
    ''' ag, F0, Tc*, Ss, Cc and St of the limit state (0 SLO .. 3 SLC).
    ''' </summary>
    Private Function DatiStato(ByVal i As Integer) As Double()
        ' Case Else covers index 3 and any other value, which all return the SLC data.
        Dim c = _prj.CoefficientiSismici
        Select Case i
            Case 0 : Return {c.SLO_ag, c.SLO_F0, c.SLO_Tc, c.SLO_Ss, c.SLO_Cc, c.SLO_St}
            Case 1 : Return {c.SLD_ag, c.SLD_F0, c.SLD_Tc, c.SLD_Ss, c.SLD_Cc, c.SLD_St}
            Case 2 : Return {c.SLV_ag, c.SLV_F0, c.SLV_Tc, c.SLV_Ss, c.SLV_Cc, c.SLV_St}
            Case Else : Return {c.SLC_ag, c.SLC_F0, c.SLC_Tc, c.SLC_Ss, c.SLC_Cc, c.SLC_St}
        End Select
    End Function

    ''' <summary>
    ''' S, F, TB, TC and TD of the limit state: horizontal S = Ss St, TC = Cc Tc*, TB = TC/3,
    ''' TD = 4 ag/g + 1.6; vertical S = St, Fv = 1.35 F0 (ag/g)^0.5, TB 0.05, TC 0.15, TD 1.0 s.
    ''' </summary>
    Private Function ParametriSpettro(ByVal i As Integer, ByVal verticale As Boolean) As Double()
        ' Returns {S, F, TB, TC, TD}. Horizontal example: Ss 1.2, St 1.0, Cc 1.4, Tc* 0.3, ag 0.2
        ' gives S 1.2, TC 0.42, TB 0.14, TD 2.4. Vertical example: ag 0.2, F0 2.5 gives Fv =
        ' 1.35·2.5·√0.2 ≈ 1.509, with fixed periods.
        Dim d() As Double = DatiStato(i)
        If verticale Then Return {d(5), 1.35 * d(1) * Math.Sqrt(d(0)), 0.05, 0.15, 1.0}
        Dim TC As Double = d(4) * d(2)
        Return {d(3) * d(5), d(1), TC / 3, TC, 4 * d(0) + 1.6}
    End Function

    ''' <summary>Spectrum ordinates from 0 to 4 s every 0.02 s.</summary>
    Private Function Spettro(ByVal i As Integer, ByVal verticale As Boolean, ByVal eta As Double, ByRef T() As Double) As Double()
        Dim p() As Double = ParametriSpettro(i, verticale)
        Dim ag As Double = DatiStato(i)(0)
        ' T(200) holds 201 points, so the last period is 200·0.02 = 4.0 s. The caller's T is
        ' replaced through ByRef.
        ReDim T(200)
        Dim Se(200) As Double
        For k As Integer = 0 To 200
            T(k) = k * 0.02
            Se(k) = Ordinata(ag, p(0), eta, p(1), p(2), p(3), p(4), T(k))
        Next
        Return Se
    End Function

    ''' <summary>
    ''' eta is passed as a function of the limit-state index, so elastic charts can use one value
    ''' and design charts a different value per state.
    ''' </summary>
    Private Sub DisegnaSpettri(ByVal chart As C1.Win.C1Chart.C1Chart, ByVal verticale As Boolean, ByVal eta As Func(Of Integer, Double))
        ' Colours follow the _statiLimite index: SLO green, SLD blue, SLV orange, SLC red.
        Dim colori() As Color = {Color.Green, Color.Blue, Color.Orange, Color.Red}
        ClearChart(chart)
        For i As Integer = 0 To 3
            Dim T() As Double = Nothing
            Dim Se() As Double = Spettro(i, verticale, eta(i), T)
            Dim s = chart.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries()
            s.Label = _statiLimite(i)
            s.LineStyle.Color = colori(i)
            s.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None
            s.X.CopyDataIn(T)
            s.Y.CopyDataIn(Se)
        Next
    End Sub

    ''' <summary>
    ''' Sets a field of a boxed result structure by its name (any letter case).
    ''' </summary>
    Private Shared Sub Imposta(ByVal struttura As ValueType, ByVal campo As String, ByVal valore As Object)
        ' struttura is a boxed structure, and SetValue changes that box in place. Callers
        ' therefore keep the box in a ValueType variable and cast it back to the structure at the
        ' end. A name matching no public field leaves f as Nothing, and SetValue then fails.
        ' ChangeType converts, e.g., a Double into a Single field.
        Dim f = struttura.GetType().GetField(campo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
        f.SetValue(struttura, Convert.ChangeType(valore, f.FieldType))
    End Sub

    ''' <summary>
    ''' Elastic spectra of the horizontal and vertical components for the four limit states, into
    ''' OutSpettroElastico, the charts and the result grids.
    ''' </summary>
    Private Sub CalcolaSpettriElastici()
        Dim eta As Double = _prj.CoefficientiSismici.Eta
        ' Assigning to ValueType boxes a copy, on which Imposta works; the project's structure
        ' changes only at the cast back below.
        Dim o As ValueType = _prj.OutSpettroElastico
        For i As Integer = 0 To 3
            For Each verticale As Boolean In {False, True}
                Dim p() As Double = ParametriSpettro(i, verticale)
                Dim ag As Double = DatiStato(i)(0)
                ' A template with a {0} slot. For SLV vertical it is "SLV_{0}_ver", and "TB" gives
                ' the field name "SLV_TB_ver".
                Dim nome As String = _statiLimite(i) & "_{0}_" & If(verticale, "ver", "hor")
                Imposta(o, String.Format(nome, "S"), p(0))
                Imposta(o, String.Format(nome, "eta"), eta)
                Imposta(o, String.Format(nome, "TB"), p(2))
                Imposta(o, String.Format(nome, "TC"), p(3))
                Imposta(o, String.Format(nome, "TD"), p(4))
                ' ag·S equals Ordinata at T = 0. se_TB, evaluated at T = TB, equals the plateau
                ' ag·S·eta·F.
                Imposta(o, String.Format(nome, "se_0"), ag * p(0))
                Imposta(o, String.Format(nome, "se_TB"), Ordinata(ag, p(0), eta, p(1), p(2), p(3), p(4), p(2)))
            Next
        Next
        ' Without this cast back, the values set through Imposta would stay in the box and never
        ' reach the project.
        _prj.OutSpettroElastico = CType(o, ModuleDefinizioni.TipoOutSpettroElastico)

        ' The elastic spectra use the same eta for all four limit states.
        DisegnaSpettri(C1WebChartHOR, False, Function(i) eta)
        DisegnaSpettri(C1WebChartVER, True, Function(i) eta)

        Dim matrice(0, 0) As String
        Dim allineamenti(0, 0) As ClassPrintReport.EnumAlign
        ' getMSpettriH fills the matrix and alignments. The copy loop follows the returned bounds
        ' into a grid of 5 rows by 15 columns, the shape GetMSpettriV also builds.
        getMSpettriH(matrice, allineamenti)
        C1FlexGridRisSpettroH.Rows.Count = 5
        C1FlexGridRisSpettroH.Cols.Count = 15
        C1FlexGridRisSpettroH.Rows(0).Height = 35
        For r As Integer = 0 To UBound(matrice, 1)
            For c As Integer = 0 To UBound(matrice, 2)
                C1FlexGridRisSpettroH(r, c) = matrice(r, c)
            Next
        Next
        toGridSpettriV()
    End Sub

    ''' <summary>
    ''' Design spectrum of one component: for SLO and SLD the elastic one (NTC par. 3.2.3.4), for SLV
    ''' and SLC the elastic one with eta = 1/q (par. 3.2.3.5). Sd(T) at the structure's period gives
    ''' khi (horizontal) or kv (vertical) for each limit state.
    ''' </summary>
    Private Sub CalcolaSpettriProgetto(ByVal tipo As ETipoSpettroProgetto)
        Dim verticale As Boolean = (tipo = ETipoSpettroProgetto.Verticale)
        Dim c = _prj.CoefficientiSismici
        ' Sd at this period of the structure becomes khi or kv for each limit state.
        Dim T As Double = c.PeriodoRiferimento
        Dim o As ValueType = _prj.OutSpettroProgetto
        Dim comp As String = If(verticale, "Ver", "Hor")
        For i As Integer = 0 To 3
            Dim eta As Double = EtaProgetto(i, verticale)
            ' For SLO and SLD, q is 1. For SLV and SLC, eta = 1/q, so q = 1/eta: eta 0.25 gives q
            ' 4.
            Dim q As Double = If(i < 2, 1, 1 / eta)
            Dim p() As Double = ParametriSpettro(i, verticale)
            Dim ag As Double = DatiStato(i)(0)
            ' SLO fields have no suffix while the others end in "_SLD", "_SLV" or "_SLC". For
            ' example, "TB_Hor_SLV"; Imposta ignores letter case when matching.
            Dim suffisso As String = If(i = 0, "", "_" & _statiLimite(i))
            Imposta(o, "S_" & comp & suffisso, p(0))
            Imposta(o, "q_" & comp & suffisso, q)
            Imposta(o, "eta_" & comp & suffisso, eta)
            Imposta(o, "TB_" & comp & suffisso, p(2))
            Imposta(o, "TC_" & comp & suffisso, p(3))
            Imposta(o, "TD_" & comp & suffisso, p(4))
            Imposta(o, "sd_0_" & comp & suffisso, ag * p(0))
            Imposta(o, "sd_TB_" & comp & suffisso, Ordinata(ag, p(0), eta, p(1), p(2), p(3), p(4), p(2)))
            ' Sets, by late binding, the property Khi, Khi_SLD… or Kv, Kv_SLD… on the coefficients
            ' object to Sd(T) as Single. A missing property name fails at run time.
            CallByName(c, If(verticale, "Kv", "Khi") & suffisso, CallType.Let, CSng(Ordinata(ag, p(0), eta, p(1), p(2), p(3), p(4), T)))
        Next
        ' Writes the boxed copy back to the project, as in CalcolaSpettriElastici.
        _prj.OutSpettroProgetto = CType(o, ModuleDefinizioni.TipoOutSpettroProgetto)
        DisegnaSpettri(If(verticale, C1WebChartProgettoV, C1WebChartProgettoH), verticale, Function(i) EtaProgetto(i, verticale))
    End Sub

    ''' <summary>
    ''' eta of the design spectrum of the limit state: the elastic one's for SLO and SLD, 1/q for SLV
    ''' and SLC.
    ''' </summary>
    Private Function EtaProgetto(ByVal i As Integer, ByVal verticale As Boolean) As Double
        Dim c = _prj.CoefficientiSismici
        ' SLO and SLD (i < 2) keep the elastic eta. SLV and SLC take the design eta of the
        ' component, which CalcolaSpettriProgetto turns into q = 1/eta.
        If i < 2 Then Return c.Eta
        Return If(verticale, c.EtaVProgetto, c.EtaHProgetto)
    End Function

    Private Function CampoProgetto(ByVal nome As String, ByVal i As Integer) As Double
        Dim o As ValueType = _prj.OutSpettroProgetto
        ' Case-insensitive match on the same name scheme as CalcolaSpettriProgetto, with no suffix
        ' for SLO. First throws if no field matches.
        Dim campo = o.GetType().GetFields().First(Function(f) String.Compare(f.Name, nome & If(i = 0, "", "_" & _statiLimite(i)), True) = 0)
        Return CDbl(campo.GetValue(o))
    End Function

    ''' <summary>
    ''' Table of the vertical elastic spectra, laid out as getMSpettriH: a header row and one row
    ''' for each limit state.
    ''' </summary>
    Private Sub GetMSpettriV(ByRef M As String(,), ByRef Align As ClassPrintReport.EnumAlign(,))
        ' 5 × 15 cells: a header row plus one row for each limit state.
        ReDim M(4, 14)
        ReDim Align(4, 14)
        Dim intestazioni() As String = {"", "cu", "ag" & vbCrLf & "[g]", "Fv" & vbCrLf & "[-]", "Tc*" & vbCrLf & "[s]", "Ss" & vbCrLf & "[-]", "Cc" & vbCrLf & "[-]", _
                                        "St" & vbCrLf & "[-]", "S" & vbCrLf & "[-]", ChrW(_Eta) & vbCrLf & "[-]", "TB" & vbCrLf & "[s]", "TC" & vbCrLf & "[s]", _
                                        "TD" & vbCrLf & "[s]", "Se(0)" & vbCrLf & "[g]", "Se(TB)" & vbCrLf & "[g]"}
        Dim o As ValueType = _prj.OutSpettroElastico
        For j As Integer = 0 To 14
            M(0, j) = intestazioni(j)
            Align(0, j) = ClassPrintReport.EnumAlign.Center
        Next
        For i As Integer = 0 To 3
            Dim d() As Double = DatiStato(i)
            Dim p() As Double = ParametriSpettro(i, True)
            ' Unlike Imposta, GetField is called here without IgnoreCase, so the built name, e.g.
            ' "SLD_TB_ver", must match the field's exact case or the read fails.
            Dim v As Func(Of String, Double) = Function(n) CDbl(o.GetType().GetField(_statiLimite(i) & "_" & n & "_ver").GetValue(o))
            ' 14 values for columns 1..14. p(1) is Fv. Ss and Cc are shown as 1 because the
            ' vertical spectrum uses S = St only.
            Dim valori() As Double = {_prj.PuntoSismico.Cu, d(0), p(1), d(2), 1, 1, d(5), v("S"), v("eta"), v("TB"), v("TC"), v("TD"), v("se_0"), v("se_TB")}
            M(i + 1, 0) = _statiLimite(i)
            Align(i + 1, 0) = ClassPrintReport.EnumAlign.Justify
            For j As Integer = 1 To 14
                ' Column 1 (cu) is shown with one decimal, all others with three.
                M(i + 1, j) = valori(j - 1).ToString(If(j = 1, "0.0", "0.000"))
                Align(i + 1, j) = ClassPrintReport.EnumAlign.Right
            Next
        Next
    End Sub

    ''' <summary>
    ''' Table of the design spectra: a header row, the horizontal component for SLO..SLC and the
    ''' vertical one for SLO..SLC.
    ''' </summary>
    Private Sub GetMSpettriProgetto(ByRef M As String(,), ByRef Align As ClassPrintReport.EnumAlign(,))
        ' 9 rows: the header, four horizontal rows, then four vertical rows.
        ReDim M(8, 14)
        ReDim Align(8, 14)
        Dim intestazioni() As String = {"", "cu", "ag" & vbCrLf & "[g]", "F0/Fv" & vbCrLf & "[-]", "Tc*" & vbCrLf & "[s]", "Ss" & vbCrLf & "[-]", "Cc" & vbCrLf & "[-]", _
                                        "St" & vbCrLf & "[-]", "S" & vbCrLf & "[-]", "q" & vbCrLf & "[-]", "TB" & vbCrLf & "[s]", "TC" & vbCrLf & "[s]", _
                                        "TD" & vbCrLf & "[s]", "Sd(0)" & vbCrLf & "[g]", "Sd(TB)" & vbCrLf & "[g]"}
        For j As Integer = 0 To 14
            M(0, j) = intestazioni(j)
            Align(0, j) = ClassPrintReport.EnumAlign.Center
        Next
        For Each verticale As Boolean In {False, True}
            Dim comp As String = If(verticale, "ver", "hor")
            For i As Integer = 0 To 3
                Dim d() As Double = DatiStato(i)
                Dim p() As Double = ParametriSpettro(i, verticale)
                ' Vertical rows are shifted by 4; SLV vertical (i = 2) lands in row 7.
                Dim r As Integer = i + 1 + If(verticale, 4, 0)
                ' For the vertical component, Ss and Cc are written as 1 and column 3 shows Fv
                ' instead of F0, as in GetMSpettriV.
                Dim valori() As Double = {_prj.PuntoSismico.Cu, d(0), p(1), d(2), If(verticale, 1, d(3)), If(verticale, 1, d(4)), d(5), _
                                          CampoProgetto("S_" & comp, i), CampoProgetto("q_" & comp, i), CampoProgetto("TB_" & comp, i), _
                                          CampoProgetto("TC_" & comp, i), CampoProgetto("TD_" & comp, i), CampoProgetto("sd_0_" & comp, i), CampoProgetto("sd_TB_" & comp, i)}
                M(r, 0) = _statiLimite(i) & If(verticale, " vert.", " orizz.")
                Align(r, 0) = ClassPrintReport.EnumAlign.Justify
                For j As Integer = 1 To 14
                    M(r, j) = valori(j - 1).ToString(If(j = 1, "0.0", "0.000"))
                    Align(r, j) = ClassPrintReport.EnumAlign.Right
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the chosen spectrum as two columns, T [s] and the ordinate [g].
    ''' </summary>
    Private Sub EsportaSpettro(ByVal fileName As String, ByVal tipo As DialogEsportaSpettro.ETipoEsportazioneSpettro, ByVal stato As DialogEsportaSpettro.ETipoEsportazioneStatoLimite)
        ' Elastic spectra use the project's eta. The two design types replace it with the design
        ' eta of the chosen state. The state value is used directly as the limit-state index 0..3.
        Dim verticale As Boolean = (tipo = DialogEsportaSpettro.ETipoEsportazioneSpettro.ElasticoVer OrElse tipo = DialogEsportaSpettro.ETipoEsportazioneSpettro.ProgettoVer)
        Dim eta As Double = _prj.CoefficientiSismici.Eta
        If tipo = DialogEsportaSpettro.ETipoEsportazioneSpettro.ProgettoHor Then eta = EtaProgetto(stato, False)
        If tipo = DialogEsportaSpettro.ETipoEsportazioneSpettro.ProgettoVer Then eta = EtaProgetto(stato, True)
        Dim T() As Double = Nothing
        Dim Se() As Double = Spettro(stato, verticale, eta, T)
        ' Invariant culture keeps a decimal point in the file whatever the system locale. The file
        ' has a header line plus 201 lines from 0.00 to 4.00 s.
        Using w As New StreamWriter(fileName)
            w.WriteLine("T [s]" & vbTab & "S(T) [g]")
            For k As Integer = 0 To T.Length - 1
                w.WriteLine(T(k).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & vbTab & Se(k).ToString("0.0000", Globalization.CultureInfo.InvariantCulture))
            Next
        End Using
    End Sub

#End Region

#Region "   Storia sismica, isole, connessione   "

    ''' <summary>
    ''' Keeps the description, the report flag and the picture of the history view on show.
    ''' </summary>
    Private Sub SalvaDatiStoriaSismica()
        ' The description box and the report check box are shared by all three views, so their
        ' content must be stored under the current view before it changes. With view None, nothing
        ' is written.
        Select Case _vistaStoriaSismica
            Case EVistaStoriaSismica.Sismogenetiche
                _prj.DescrSismogenetica = C1TextBoxDesc.Text
                _prj.IncludiSismogeneteicheRelazione = CheckBoxIncludiRelazione.Checked
                _prj.ImageSismogenetiche = ControlWebBrowser2.Draw()
            Case EVistaStoriaSismica.Sito
                _prj.DescPerSismSito = C1TextBoxDesc.Text
                _prj.IncludiPerSisSito = CheckBoxIncludiRelazione.Checked
                _prj.ImagePerSismSito = ControlWebBrowser2.Draw()
            Case EVistaStoriaSismica.ISPRA
                _prj.DescISPRA = C1TextBoxDesc.Text
                _prj.IncludiISPRA = CheckBoxIncludiRelazione.Checked
                _prj.ImageISPRA = ControlWebBrowser2.Draw()
        End Select
    End Sub

    Private Sub C1DockingTabStoriaSismica_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C1DockingTabStoriaSismica.SelectedIndexChanged
        ' The event can fire before MDI_Load creates the project.
        If _prj Is Nothing Then Exit Sub
        SalvaDatiStoriaSismica()
        ' The tab index is shifted by 1 to get the view value, so the first tab maps to the view
        ' after None. Only the description and the flag are reloaded, not the picture.
        _vistaStoriaSismica = CType(C1DockingTabStoriaSismica.SelectedIndex + 1, EVistaStoriaSismica)
        Select Case _vistaStoriaSismica
            Case EVistaStoriaSismica.Sismogenetiche
                C1TextBoxDesc.Value = _prj.DescrSismogenetica
                CheckBoxIncludiRelazione.Checked = _prj.IncludiSismogeneteicheRelazione
            Case EVistaStoriaSismica.Sito
                C1TextBoxDesc.Value = _prj.DescPerSismSito
                CheckBoxIncludiRelazione.Checked = _prj.IncludiPerSisSito
            Case EVistaStoriaSismica.ISPRA
                C1TextBoxDesc.Value = _prj.DescISPRA
                CheckBoxIncludiRelazione.Checked = _prj.IncludiISPRA
        End Select
    End Sub

    ''' <summary>
    ''' Opens the history page of the link for the site on the map.
    ''' </summary>
    Private Sub C1ButtonVisualizzaStoriaSismica_Click(sender As Object, e As EventArgs) Handles C1ButtonVisualizzaStoriaSismica.Click
        ' If no view has been chosen yet, the current tab is taken, with -1 clamped to the first
        ' tab.
        If _vistaStoriaSismica = EVistaStoriaSismica.None Then _vistaStoriaSismica = CType(Math.Max(C1DockingTabStoriaSismica.SelectedIndex, 0) + 1, EVistaStoriaSismica)
        ' The invariant culture gives a decimal point in the query string, e.g. 41.9 rather than
        ' 41,9.
        Dim lat As String = _prj.LatitudineWGS84.ToString(Globalization.CultureInfo.InvariantCulture)
        Dim lng As String = _prj.LongitudineWGS84.ToString(Globalization.CultureInfo.InvariantCulture)
        ControlWebBrowser2.getWebBrowser().Navigate(C1TextBoxLink.Text & "?lat=" & lat & "&lng=" & lng)
        ControlWebBrowser2.getWebBrowser().BringToFront()
        _fileModificato = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The link text is opened through the shell, so the system's default handler opens it.
        System.Diagnostics.Process.Start(C1TextBoxLink.Text)
    End Sub

    ''' <summary>
    ''' Display name of the island and its position (x longitude, y latitude, WGS84).
    ''' </summary>
    Private Function GetNomeIsola(ByVal isola As EIsola, ByRef x As Single, ByRef y As Single) As String
        ' The three arrays are parallel and indexed by EIsola, 20 entries each; the lists and the
        ' enum must stay in the same order.
        Dim nomi() As String = {"Arcipelago Toscano", "Isole Egadi", "Pantelleria", "Sardegna", "Lampedusa", "Linosa", "Ponza", "Palmarola", "Zannone", "Ventotene", _
                                "Santo Stefano", "Ustica", "Isole Tremiti", "Alicudi", "Filicudi", "Panarea", "Stromboli", "Lipari", "Vulcano", "Salina"}
        Dim lat() As Single = {42.78, 37.93, 36.79, 40.1, 35.51, 35.86, 40.9, 40.94, 40.97, 40.8, 40.79, 38.71, 42.12, 38.54, 38.57, 38.64, 38.79, 38.47, 38.4, 38.56}
        Dim lng() As Single = {10.28, 12.32, 11.99, 9.0, 12.59, 12.86, 12.96, 12.86, 13.06, 13.43, 13.46, 13.19, 15.5, 14.35, 14.57, 15.07, 15.21, 14.95, 14.96, 14.85}
        x = lng(isola)
        y = lat(isola)
        Return nomi(isola)
    End Function

    Private Function getToolTipText(ByVal titolo As String, ByVal testo As String) As String
        ' The tooltip accepts simple HTML, giving a bold title followed by the text on a new line.
        Return "<b>" & titolo & "</b><br>" & testo
    End Function

    ''' <summary>
    ''' The connection counts as active when the hazard service answers.
    ''' </summary>
    Private Function TestConnessione() As Boolean
        ' Any exception from the service call counts as no connection. The result is also stored
        ' in the shared flag ClassPub._connessioneAttiva.
        Try
            _service.GetListaIsole()
            ClassPub._connessioneAttiva = True
        Catch ex As Exception
            ClassPub._connessioneAttiva = False
        End Try
        Return ClassPub._connessioneAttiva
    End Function

    Private Sub ImpostaProxy()
        If _useProxy Then
            Dim proxy As System.Net.IWebProxy = System.Net.WebRequest.GetSystemWebProxy()
            ' Credentials are set only when a user name is given; otherwise the system proxy keeps
            ' its own credentials.
            If _usernameProxy IsNot Nothing AndAlso _usernameProxy.Length > 0 Then
                proxy.Credentials = New System.Net.NetworkCredential(_usernameProxy, _passwordProxy)
            End If
            _service.Proxy = proxy
        Else
            _service.Proxy = Nothing
        End If
        ' Expect100Continue is set on ServicePointManager, so it applies to every HTTP request in
        ' the process, not only the service.
        System.Net.ServicePointManager.Expect100Continue = _expect100
    End Sub

#End Region

#Region "   Comandi   "

    Private Sub C1ButtonCalcola_Click(sender As Object, e As EventArgs) Handles C1ButtonCalcola.Click
        CalcolaParametriSismici()
        AggiungiMarkers()
        _fileModificato = True
    End Sub

    Private Sub C1ButtonCercaZona_Click(sender As Object, e As EventArgs) Handles C1ButtonCercaZona.Click
        ' Both coordinates must be positive to search by position. Otherwise the address text is
        ' searched, and with neither nothing happens.
        If Valr(C1TextBoxLat.Text.Trim) > 0 And Valr(C1TextBoxLng.Text.Trim) > 0 Then
            ControlWebBrowser2.Navigate(C1TextBoxLat.Text, C1TextBoxLng.Text, True, Nothing, False)
        ElseIf Len(C1TextBoxVia.Text) > 0 Then
            ControlWebBrowser2.Navigate(C1TextBoxVia.Text, True, Nothing, False)
        End If
    End Sub

    Private Sub RadioButtonIsole_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonIsole.CheckedChanged
        ComboBoxIsola.Visible = RadioButtonIsole.Checked
        ' Keeps _isIsola in step with the radio button; CalcolaParametriSismici reads the button
        ' again anyway.
        _isIsola = RadioButtonIsole.Checked
    End Sub

    ''' <summary>
    ''' Shows the computed site in the chosen datum.
    ''' </summary>
    Private Sub ComboBoxDatum_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDatum.SelectedIndexChanged
        ' Nothing is shown until a site has been computed.
        If _prj Is Nothing OrElse _prj.PuntoSismico Is Nothing Then Exit Sub
        C1TextBoxLat.Value = If(ComboBoxDatum.SelectedIndex = 1, _prj.LatitudineED50, _prj.LatitudineWGS84)
        C1TextBoxLng.Value = If(ComboBoxDatum.SelectedIndex = 1, _prj.LongitudineED50, _prj.LongitudineWGS84)
    End Sub

    Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
        ElaboraParametriSismiciSito()
    End Sub

    ''' <summary>
    ''' Estimates the fundamental period of the building, T1 = C1 H^(3/4) (NTC par. 7.3.3.2).
    ''' </summary>
    Private Sub C1ButtonStimaT_Click(sender As Object, e As EventArgs) Handles C1ButtonStimaT.Click
        ' T1 = C1·H^0.75. For H 10 m and C1 0.075, 10^0.75 ≈ 5.623, giving 0.422 s. A non-positive
        ' height or coefficient, e.g. an empty InputBox, ends the command.
        Dim H As Double = Valr(InputBox("Altezza della costruzione H dal piano di fondazione [m]", Application.ProductName, "10"))
        If H <= 0 Then Exit Sub
        Dim C1 As Double = Valr(InputBox("Coefficiente C1: 0.085 strutture a telaio in acciaio, 0.075 a telaio in calcestruzzo armato, 0.050 altre", Application.ProductName, "0.075"))
        If C1 <= 0 Then Exit Sub
        ' Setting the text fires C1TextBoxPeriodoRiferimento_TextChanged, which marks the project
        ' modified when the value differs from the stored period.
        C1TextBoxPeriodoRiferimento.Value = (C1 * H ^ 0.75).ToString("0.000")
        ElaboraParametriSismiciSito()
    End Sub

    Private Sub C1TextBoxPeriodoRiferimento_TextChanged(sender As Object, e As EventArgs) Handles C1TextBoxPeriodoRiferimento.TextChanged
        ' Only flags the change. The new period is not stored in the project here.
        If _prj IsNot Nothing AndAlso Valr(C1TextBoxPeriodoRiferimento.Text) <> _prj.CoefficientiSismici.PeriodoRiferimento Then _fileModificato = True
    End Sub

    Private Sub C1TextBoxHParatia_TextChanged(sender As Object, e As EventArgs) Handles C1TextBoxHParatia.TextChanged
        If _prj IsNot Nothing AndAlso Valr(C1TextBoxHParatia.Text) <> _prj.CoefficientiSismici.H Then _fileModificato = True
    End Sub

    Private Sub C1TextBoxHParatia_MouseEnter(sender As Object, e As EventArgs) Handles C1TextBoxHParatia.MouseEnter
        C1SuperTooltip1.Show(getToolTipText("Altezza paratia H", "Altezza della paratia, non superiore a 50 m"), C1TextBoxHParatia)
    End Sub

    ''' <summary>
    ''' One MouseLeave handler hides the tooltip for both text boxes that show one.
    ''' </summary>
    Private Sub C1TextBoxHParatia_MouseLeave(sender As Object, e As EventArgs) Handles C1TextBoxHParatia.MouseLeave, C1TextBoxUs.MouseLeave
        C1SuperTooltip1.Hide()
    End Sub

    Private Sub C1TextBoxUs_MouseEnter(sender As Object, e As EventArgs) Handles C1TextBoxUs.MouseEnter
        C1SuperTooltip1.Show(getToolTipText("Spostamento ammissibile us", "Spostamento ammissibile della paratia, non superiore a 0.3 m e a 0.005 H"), C1TextBoxUs)
    End Sub

    ''' <summary>
    ''' Each work type check box turns its coefficients on or off.
    ''' </summary>
    Private Sub CheckBoxOpera_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMuriDiSostegno.CheckedChanged, _
            CheckBoxMuriSostegnoNoSpostamenti.CheckedChanged, CheckBoxParatie.CheckedChanged, CheckBoxStabilitaPendiiFondazioni.CheckedChanged, _
            CheckBoxMuriDiSostegno2018.CheckedChanged, CheckBoxFrontiscavoRilevati.CheckedChanged, CheckBoxParatie2018.CheckedChanged
        If _prj Is Nothing Then Exit Sub
        Dim opere() As CheckBox = {CheckBoxMuriDiSostegno, CheckBoxMuriSostegnoNoSpostamenti, CheckBoxParatie, CheckBoxStabilitaPendiiFondazioni, _
                                   CheckBoxMuriDiSostegno2018, CheckBoxFrontiscavoRilevati, CheckBoxParatie2018}
        ' The sender's position in the array is its EOpera value.
        Dim k As Integer = Array.IndexOf(opere, sender)
        ' Setting a box to the value already stored (e.g. while loading) changes nothing and does
        ' not mark the project as modified.
        If CBool(_prj.CoefficientiSismici.CalcoloAbilitato(k)) = CType(sender, CheckBox).Checked Then Exit Sub
        _prj.CoefficientiSismici.CalcoloAbilitato(k) = CType(sender, CheckBox).Checked
        ' The coefficients and their grid are recomputed only once a site has been computed.
        If _prj.PuntoSismico IsNot Nothing Then
            CalcolakHkvAmaxBeta()
            toGridSsCcSt()
        End If
        _fileModificato = True
    End Sub

    ''' <summary>
    ''' Edits the general data of the work in a small dialog.
    ''' </summary>
    Private Sub RibbonButtonDatiGenerali_Click(sender As Object, e As EventArgs) Handles RibbonButtonDatiGenerali.Click
        ' d refers to the project's own object, and its fields are changed only when the dialog
        ' closes with OK.
        Dim d As ClassDatiGenerali = _prj.DatiGenerali
        Dim voci() As String = {"Descrizione", "Committente", "Cantiere", "Località", "Operatore", "Zona"}
        Dim valori() As String = {d.Descrizione, d.Committente, d.Cantiere, d.Localita, d.Operatore, d.Zona}
        ' Rows are 28 px apart. With 6 fields the client area is 40 + 168 = 208 px high, and the
        ' buttons sit at y = 180.
        Using frm As New Form With {.Text = "Dati generali", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent, _
                                      .ClientSize = New Size(420, 40 + 28 * voci.Length), .MinimizeBox = False, .MaximizeBox = False}
            Dim caselle(voci.Length - 1) As TextBox
            For i As Integer = 0 To voci.Length - 1
                frm.Controls.Add(New Label With {.Text = voci(i), .Location = New Point(8, 11 + 28 * i), .AutoSize = True})
                caselle(i) = New TextBox With {.Text = valori(i), .Location = New Point(100, 8 + 28 * i), .Width = 310, .Name = voci(i)}
                frm.Controls.Add(caselle(i))
            Next
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(254, 12 + 28 * voci.Length)}
            Dim annulla As New Button With {.Text = "Annulla", .DialogResult = DialogResult.Cancel, .Location = New Point(335, 12 + 28 * voci.Length)}
            frm.Controls.AddRange({ok, annulla})
            frm.AcceptButton = ok
            frm.CancelButton = annulla
            If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            d.Descrizione = caselle(0).Text
            d.Committente = caselle(1).Text
            d.Cantiere = caselle(2).Text
            d.Localita = caselle(3).Text
            d.Operatore = caselle(4).Text
            d.Zona = caselle(5).Text
            _fileModificato = True
        End Using
    End Sub

    Private Sub RibbonButtonDatiStudioTecnico_Click(sender As Object, e As EventArgs) Handles RibbonButtonDatiStudioTecnico.Click
        Using frm As New DialogDatiStudioTecnico
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Writes the site's seismic parameters and coefficients for the suite's other programs.
    ''' </summary>
    Private Sub RibbonButtonEsportaAltriSoftware_Click(sender As Object, e As EventArgs) Handles RibbonButtonEsportaAltriSoftware.Click
        Dim dlg As New SaveFileDialog With {.Filter = "Parametri sismici (*.xml)|*.xml", .DefaultExt = "xml"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        EsportaParametri(dlg.FileName)
    End Sub

    Private Sub EsportaParametri(ByVal fileName As String)
        Dim c = _prj.CoefficientiSismici
        Dim o As ValueType = New ClassDefinizioni.TipoParametriSismici
        ' A category index of -1 is clamped to 0 (A or T1). Only the leading code, e.g. "S2", is
        ' written.
        Imposta(o, "CategoriaSuolo", _descCatSuolo(Math.Max(c.CategoriaSottosuolo, 0)).Split(" "c)(0))
        Imposta(o, "Categoriatopografica", _descCatTopografica(Math.Max(c.CategoriaTopografica, 0)).Split(" "c)(0))
        Imposta(o, "ParatieH", c.H)
        Imposta(o, "Paratieus", c.us)
        For i As Integer = 0 To 3
            Dim d() As Double = DatiStato(i)
            Dim sl As String = _statiLimite(i)
            ' Builds the mixed-case prefix of the other fields: "SLV" becomes "Slv", giving
            ' "SlvAg", "SlvFo", "SlvTc".
            Dim sl2 As String = sl.Substring(0, 1) & sl.Substring(1).ToLower
            Imposta(o, sl & "_Ss", d(3))
            Imposta(o, sl & "_Cc", d(4))
            Imposta(o, sl & "_St", d(5))
            Imposta(o, sl & "_Amax", CallByName(c, sl & "_Amax", CallType.Get))
            ' The late-bound property returns the per-work-type array. Only the slope and
            ' foundation entry of beta, kh and kv is exported.
            Imposta(o, sl & "_Beta", CallByName(c, sl & "_beta", CallType.Get)(EOpera.StabilitaPendiiFondazioni))
            Imposta(o, sl & "_Kh", CallByName(c, sl & "_kh", CallType.Get)(EOpera.StabilitaPendiiFondazioni))
            Imposta(o, sl & "_Kv", CallByName(c, sl & "_kv", CallType.Get)(EOpera.StabilitaPendiiFondazioni))
            Imposta(o, sl2 & "Ag", d(0))
            Imposta(o, sl2 & "Fo", d(1))
            Imposta(o, sl2 & "Tc", d(2))
        Next
        Using w As New StreamWriter(fileName)
            Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(ClassDefinizioni.TipoParametriSismici))
            ' The box is serialized with the serializer of its declared type, so the XML holds
            ' every value set through Imposta.
            xs.Serialize(w, o)
        End Using
    End Sub

    Private Sub RibbonButtonEsportaSpettro_Click(sender As Object, e As EventArgs) Handles RibbonButtonEsportaSpettro.Click
        Using frm As New DialogEsportaSpettro
            ' Cancelling either the type dialog or the file dialog exports nothing.
            If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim dlg As New SaveFileDialog With {.Filter = "Spettro (*.txt)|*.txt", .DefaultExt = "txt"}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            EsportaSpettro(dlg.FileName, frm.EsportazioneSpettro, frm.EsportazioneStatoLimite)
        End Using
    End Sub

    Private Sub RibbonButtonHelp_Click(sender As Object, e As EventArgs) Handles RibbonButtonHelp.Click
        ClassPub.ShowHelp(Me)
    End Sub

    Private Sub RibbonCheckBoxIncludiRelazione_CheckedChanged(sender As Object, e As EventArgs) Handles RibbonCheckBoxIncludiRelazione.CheckedChanged
        ' Persists the choice for the next start, where MDI_Load reads it back.
        SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "IncludiRelazione", RibbonCheckBoxIncludiRelazione.Checked.ToString)
    End Sub

    Private Sub RibbonCheckBoxEcpect100Continue_CheckedChanged(sender As Object, e As EventArgs) Handles RibbonCheckBoxEcpect100Continue.CheckedChanged
        _expect100 = RibbonCheckBoxEcpect100Continue.Checked
        ' The proxy is rebuilt so the new Expect100Continue value is applied together with the
        ' proxy settings.
        ImpostaProxy()
    End Sub

    Private Sub RibbonButtonProxy_Click(sender As Object, e As EventArgs) Handles RibbonButtonProxy.Click
        Using frm As New FormProxy
            frm.ShowDialog(Me)
            ' The proxy settings are read from the dialog however it was closed.
            _useProxy = frm.UsaProxy
            _usernameProxy = frm.Username
            _passwordProxy = frm.Password
        End Using
        ImpostaProxy()
    End Sub

    Private Sub RibbonButtonTestConnessione_Click(sender As Object, e As EventArgs) Handles RibbonButtonTestConnessione.Click
        ' Besides the message, TestConnessione refreshes the shared connection flag.
        If TestConnessione() Then
            MessageBox.Show("Connessione al servizio attiva.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(_sConnessioneMancante, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub RibbonButtonSuggerimento_Click(sender As Object, e As EventArgs) Handles RibbonButtonSuggerimento.Click
        Using frm As New FormSuggerimento
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The File group's GeoDropBox button: the login, then the explorer of the cloud projects, which
    ''' opens a project (GeoDropBoxOpenEvent) or uploads the open project's file.
    ''' </summary>
    Private Sub Rbt_Geodropbox_Click(sender As Object, e As EventArgs) Handles Rbt_Geodropbox.Click
        ' Passes the open file's path, the psb extension filter, the WGS84 position as
        ' current-culture text and the project description to the cloud explorer.
        cm.ShowExplorer(_fileAperto, {"psb"}, CStr(_prj.LatitudineWGS84), CStr(_prj.LongitudineWGS84), _prj.DatiGenerali.Descrizione)
    End Sub

#End Region

End Class
