''' <summary>
''' Holds one embankment-dam project and computes its stability and seepage checks. The inputs are
''' general seismic data, geometry, site, geotechnical values and permeability. Open and Save move
''' those inputs to and from a binary .esd file through VB file number 1, always in the same record
''' order. Four check methods read the current input fields, compute forces and safety factors, and
''' return them only through their ByRef argument. Stampa and StampaLocalizzazione turn the stored
''' inputs and the four result fields into report lines. The result fields must therefore be filled
''' before Stampa runs, for example by passing each one as the argument of its check.
''' </summary>
Public Class ClassProgetto
    ''' <summary>
    ''' Empty until Open or Save supplies a path; while it is empty, Save always shows a dialog.
    ''' </summary>
    Public Property FileName As String = ""
    Public DatiGenerali As StructDatigenerali
    Public Geometria As StructGeometria
    Public Localizzazione As StructLocalizzazione
    Public Geotech As StructGeotecniche
    Public Permeabilita As StructPermeabilita
    ''' <summary>
    ''' Open and Save never read or write the four result records; they hold only what the caller
    ''' stores in them, and Stampa prints them as they are.
    ''' </summary>
    Public FullReservoirResult As StructVerificaSerbatoioPieno
    Public EmptyReservoirResult As StructVerificaSerbatoioVuoto
    Public RapidDrawdownResult As StructVerificaSerbatoioRapidamenteSvuotato
    Public HydraulicResult As StructVerificaIdrauliche
    ''' <summary>
    ''' Shared by the open and save dialogs, so both list only .esd files.
    ''' </summary>
    Private Shared _FileFilterDefault As String = "Stato Limite ESD (*.esd)|*.esd"

    ''' <summary>
    ''' Returns the path that was read, or "" when the dialog is cancelled; on cancel no field
    ''' changes.
    ''' </summary>
    Public Function Open(Optional ByVal FileName As String = "") As String
        If FileName.Length > 0 Then
            Me.FileName = FileName
        End If

        ' The parameter shadows the property here. With a non-empty argument, Me.FileName is set
        ' just above, both tests are false and no dialog appears. With no argument, the first test
        ' is True, so the dialog appears even when a name is already stored.
        Dim ShowDlg As Boolean = FileName.Length = 0 Or Me.FileName.Length = 0

        If ShowDlg Then
            'Apro finestra di dialogo
            Dim d As New OpenFileDialog
            d.Filter = _FileFilterDefault
            If d.ShowDialog() <> DialogResult.OK Then
                Return ""
            End If
            Me.FileName = d.FileName
        End If

        ' Uses VB file number 1, which must not already be open elsewhere when this runs. Read
        ' errors reach the caller, after file number 1 is closed.
        FileOpen(1, Me.FileName, OpenMode.Binary, OpenAccess.Read)
        Try
            ' The read order and count must match Save exactly, since the binary records carry no
            ' field names. A mismatch shifts every later value.
            FileGet(1, Me.DatiGenerali)
            FileGet(1, Me.Geometria)
            FileGet(1, Me.Localizzazione)
            FileGet(1, Me.Geotech)
            ' The file holds the geotechnical record twice, as Save writes it; the second read
            ' replaces the first.
            FileGet(1, Me.Geotech)
            FileGet(1, Me.Permeabilita)
        Finally
            FileClose(1)
        End Try

        Return Me.FileName
    End Function

    'Salva
    Public Function Save(Optional ByVal conNome As Boolean = False) As String
        Try
            Dim ShowDlg As Boolean = Me.FileName.Length = 0 Or conNome

            If ShowDlg Then
                Dim d As New SaveFileDialog
                d.Filter = _FileFilterDefault
                If d.ShowDialog() <> DialogResult.OK Then
                    Return ""
                End If
                Me.FileName = d.FileName
            End If

            ' The records are written in the same order Open reads them.
            FileOpen(1, Me.FileName, OpenMode.Binary, OpenAccess.Default)
            Try
                FilePut(1, Me.DatiGenerali)
                FilePut(1, Me.Geometria)
                FilePut(1, Me.Localizzazione)
                FilePut(1, Me.Geotech)
                ' Written twice to keep the layout that Open expects.
                FilePut(1, Me.Geotech)
                FilePut(1, Me.Permeabilita)
            Finally
                FileClose(1)
            End Try

        Catch ex As Exception
            ' Errors are shown to the user, not rethrown. The function still returns Me.FileName,
            ' which may already hold the newly chosen path even when writing failed.
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return FileName
    End Function

    ''' <summary>
    ''' Full-reservoir sliding check. It adds five horizontal actions into Tv, computes a downstream
    ''' resistance Rv, and returns Rv / Tv as the safety factor. It reads DatiGenerali, Geometria
    ''' and Geotech, and writes only VerP, not FullReservoirResult. Angles are in degrees; an angle
    ''' of 0 makes the tangent zero and the lengths infinite.
    ''' </summary>
    Public Sub VerificaSerbatoioPieno(ByRef VerP As StructVerificaSerbatoioPieno)
        Dim H As Single 'Altezza massima invaso
        Dim H1 As Single
        Dim alfa As Single 'inclinazione monte
        Dim Beta As Single 'inclinazione valle
        Dim df As Single 'Franco di sicurezza
        Dim WW As Single 'larghezza di coronamento
        Dim Fi As Single
        Dim Fiu As Single
        Dim gamma_a As Single
        Dim gamma_s As Single
        Dim Gamma_w As Single
        Dim Coesione As Single
        Dim Cu As Single

        Dim Amax As Single
        Dim CoeffSismiH As Single 'coefficiente sismico orizzontale
        Dim CoeffSismiV As Single 'coefficiente sismico verticale
        Dim AzioneSismicaorizzontraleFo As Single
        Dim AzioneSismicaVerticaleFV As Single
        Dim AzioneInerzialeFs As Single
        Dim SpintaIdrostaticaS As Single
        Dim SpintaTerrapienoFt As Single
        Dim LValle As Single
        Dim HRif As Single
        Dim krM As Single
        Dim EPES As Single
        Dim CoeffInerziale As Single

        Dim PesoTotale As Single
        Dim Peso As Single
        Dim N1 As Single
        Dim SforzoTotaleTv As Single
        Dim ResistenzaAmmassoRv As Single
        Dim FattoreSicurezzaScorrimentoEta As Single

        With DatiGenerali
            Amax = .Amax
            CoeffSismiH = .CoeffSismaH
            CoeffSismiV = .CoeffSismaV
        End With

        H = Geometria.AltezzaMassimoInvasoH
        alfa = Geometria.InclinazioneMonteAlfa
        Beta = Geometria.InclinazionevalleBeta
        df = Geometria.FrancoF
        WW = Geometria.LarghezzaCoronamentoB1
        H1 = H + df

        With Geotech
            Gamma_w = .Gamma_w
            gamma_a = .Gamma_a
            gamma_s = .Gamma_s
            Coesione = .Coesione
            Fi = .FrictionAngle
            Cu = .UndrainedCohesion
            Fiu = .UndrainedFrictionAngle
        End With

        ' Horizontal projections of the upstream and downstream faces over the full height H1 = H
        ' + freeboard; N1 is then the base width of the trapezoidal section.
        Dim LMonte As Single = H1 / Math.Tan(ToRadians(alfa))
        LValle = H1 / Math.Tan(ToRadians(Beta))
        N1 = LMonte + LValle + WW
        Dim a As Single = H / 3
        HRif = H

        Dim ResistenzaVAlME As Single = H - a
        ' Trapezoid area times unit weight. With H = 10, freeboard = 2, both slopes 45°, crest = 4
        ' and gamma_s = 20: H1 = 12, N1 = 12 + 12 + 4 = 28, area = (4 + 28) · 12 / 2 = 192, weight
        ' = 3840.
        PesoTotale = (WW + N1) * H1 * 0.5 * gamma_s
        ' Water thrust on height H only, without the freeboard: gamma_w = 10 and H = 10 give 500.
        SpintaIdrostaticaS = 0.5 * Gamma_w * H * H
        AzioneSismicaorizzontraleFo = CoeffSismiH * PesoTotale
        AzioneSismicaVerticaleFV = CoeffSismiV * PesoTotale
        ' Length of the upstream face, the slope distance over H1.
        krM = H1 / Math.Sin(ToRadians(alfa))

        Dim Beta_m As Single
        ' Below 60° the coefficient falls linearly with the slope, for example 45° gives about
        ' 0.413. From 60° up it is fixed at 0.3, close to what the line gives at 60°, about 0.303.
        If alfa < 60 Then
            Beta_m = -0.0073 * alfa + 0.7412
        Else
            Beta_m = 0.3
        End If

        ' Because ResistenzaVAlME = H − H/3 and HRif = H, EPES is always 2/3 for any non-zero H. H
        ' = 0 gives 0/0, which is NaN for Single and carries through every later result.
        EPES = ResistenzaVAlME / HRif
        ' With EPES = 2/3, EPES·(2 − EPES) = 8/9 and its root is about 0.943, so CoeffInerziale ≈
        ' 0.916 · Beta_m, about 0.378 at 45°.
        CoeffInerziale = 0.5 * Beta_m * (EPES * (2 - EPES) + (EPES * (2 - EPES)) ^ 0.5)
        ' Amax scales this term alone; the seismic coefficients scale Fo and FV instead.
        AzioneInerzialeFs = Amax * (Gamma_w * 1000 / 9.81) * CoeffInerziale * HRif * krM / 1000

        ' tan²(45° − Fi/2) is the Rankine active coefficient, 1/3 for Fi = 30°. If gamma_s is
        ' below gamma_w the square root of a negative product gives NaN.
        SpintaTerrapienoFt = CSng(((gamma_s - Gamma_w) * gamma_a) ^ 0.5) * H1 ^ 2 * Math.Tan(ToRadians(45 - Fi * 0.5)) ^ 2 / 2
        ' Both seismic components are added to the horizontal demand, not resolved separately.
        SforzoTotaleTv = SpintaIdrostaticaS + AzioneSismicaorizzontraleFo + AzioneSismicaVerticaleFV + AzioneInerzialeFs + SpintaTerrapienoFt
        ' Weight of a rectangle of downstream-projection width and full height, used for the
        ' friction resistance.
        Peso = LValle * H1 * gamma_s

        ' A non-zero undrained cohesion switches the check to the undrained pair (Fiu, Cu);
        ' otherwise the drained pair (Fi, Coesione) is used. Only Cu decides, so Fiu is ignored
        ' whenever Cu is 0.
        If Cu = 0 Then
            ResistenzaAmmassoRv = Peso * Math.Tan(Fi * Math.PI / 180) + Coesione * LValle
        Else
            ResistenzaAmmassoRv = Peso * Math.Tan(Fiu * Math.PI / 180) + Cu * LValle
        End If

        ' There is no zero guard: Single division yields Infinity or NaN instead of throwing, and
        ' the value is stored as is.
        FattoreSicurezzaScorrimentoEta = ResistenzaAmmassoRv / SforzoTotaleTv

        VerP.AzioneSismicaorizzontraleFo = AzioneSismicaorizzontraleFo
        VerP.AzioneSismicaVerticaleFV = AzioneSismicaVerticaleFV
        VerP.AzioneInerzialeFs = AzioneInerzialeFs
        VerP.SpintaIdrostaticaS = SpintaIdrostaticaS
        VerP.SpintaTerrapienoFt = SpintaTerrapienoFt
        VerP.SforzoTotaleTv = SforzoTotaleTv
        VerP.ResistenzaAmmassoRv = ResistenzaAmmassoRv
        VerP.FattoreSicurezzaScorrimentoEta = FattoreSicurezzaScorrimentoEta
    End Sub


    ''' <summary>
    ''' Empty-reservoir sliding check. It uses the unit weight Gamma_a, has no water thrust and no
    ''' inertial term, and writes only VerV.
    ''' </summary>
    Public Sub VerificaSerbatoiovuoto(ByRef VerV As StructVerificaSerbatoioVuoto)
        Dim N1 As Single 'dipende dall'inclinazione monte e valle
        Dim A As Single
        Dim B As Single
        Dim Peso As Single
        Dim AzioneSismicaorizzontraleFo As Single
        Dim AzioneSismicaVerticaleFV As Single
        Dim SpintaTerrapienoFt As Single
        Dim SforzoTotaleTm As Single
        Dim ResistenzaAmassoRm As Single
        Dim FattoreSicurezzaScorrimentoEtaVuoto As Single
        Dim CoeffSismiH As Single
        Dim CoeffSismiV As Single
        Dim H As Single 'Altezza massima invaso
        Dim alfa As Single 'inclinazione monte
        Dim Beta As Single 'inclinazione valle
        Dim Franco As Single 'Franco di sicurezza
        Dim WW As Single 'larghezza di coronamento

        With DatiGenerali
            CoeffSismiH = .CoeffSismaH
            CoeffSismiV = .CoeffSismaV
        End With

        With Geometria
            H = .AltezzaMassimoInvasoH
            alfa = .InclinazioneMonteAlfa
            Beta = .InclinazionevalleBeta
            Franco = .FrancoF
            WW = .LarghezzaCoronamentoB1
        End With

        Dim Gamma_a As Single
        Dim Fi As Single
        Dim Coesione As Single
        With Geotech
            Gamma_a = .Gamma_a
            Fi = .FrictionAngle
            Coesione = .Coesione
        End With

        ' A and B are the upstream and downstream projections over H + freeboard, as in the
        ' full-reservoir check.
        A = (H + Franco) / Math.Tan(ToRadians(alfa))
        B = (H + Franco) / Math.Tan(ToRadians(Beta))
        N1 = A + B + WW
        ' Section weight uses Gamma_a here instead of gamma_s.
        Peso = (WW + N1) * (H + Franco) * 0.5 * Gamma_a

        AzioneSismicaorizzontraleFo = CoeffSismiH * Peso
        AzioneSismicaVerticaleFV = CoeffSismiV * Peso

        ' Active earth thrust: Gamma_a · (H + F)² · Ka / 2, with Ka = tan²(45° − Fi/2).
        SpintaTerrapienoFt = Gamma_a * (H + Franco) * (H + Franco) * Math.Tan(ToRadians(45 - Fi * 0.5)) * Math.Tan(ToRadians(45 - Fi * 0.5)) * 0.5
        SforzoTotaleTm = AzioneSismicaorizzontraleFo + AzioneSismicaVerticaleFV + SpintaTerrapienoFt
        ' Friction acts on the weight of the upstream part only, a trapezoid with top WW and
        ' bottom A + WW. With H = 10, F = 2, alfa = 45° and WW = 4, that is 0.5 · (4 + 16) · 12 =
        ' 120 times Gamma_a. Cohesion acts over H / tan(alfa), without the freeboard.
        ResistenzaAmassoRm = CSng(0.5 * ((WW + (A + WW)) * (H + Franco))) * Gamma_a * Math.Tan(ToRadians(Fi)) + Coesione * (H / Math.Tan(ToRadians(alfa)))

        ' A zero total demand, such as zero coefficients and zero height, reports 0 instead of
        ' dividing.
        FattoreSicurezzaScorrimentoEtaVuoto = 0
        If SforzoTotaleTm <> 0 Then
            FattoreSicurezzaScorrimentoEtaVuoto = ResistenzaAmassoRm / SforzoTotaleTm
        End If

        VerV.AzioneSismicaorizzontraleFo_vuoto = AzioneSismicaorizzontraleFo
        VerV.AzioneSismicaVerticaleFV_vuoto = AzioneSismicaVerticaleFV
        VerV.SpintaTerapienoFt_vuoto = SpintaTerrapienoFt
        VerV.SforzoTotaleTm = SforzoTotaleTm
        VerV.ResistenzaAmmassoRm = ResistenzaAmassoRm
        VerV.FattoreSicurezzaScorrimentoEta_vuoto = FattoreSicurezzaScorrimentoEtaVuoto

    End Sub
    ''' <summary>
    ''' Rapid-drawdown sliding check. It uses the submerged weight gamma_s − gamma_w on the upstream
    ''' part, adds earth, water and seismic thrusts, and writes only VerRSv.
    ''' </summary>
    Public Sub VerificaSerbatoiorapidamentesvuotato(ByRef VerRSv As StructVerificaSerbatoioRapidamenteSvuotato)

        Dim CoeffSismiH As Single
        Dim H As Single 'Altezza massima invaso
        Dim alfa As Single 'inclinazione monte
        Dim Beta As Single 'inclinazione valle
        Dim Franco As Single 'Franco di sicurezza
        Dim Larghezzacoronamento As Single 'larghezza di coronamento
        Dim a1 As Single
        Dim B1 As Single
        Dim M As Single
        Dim Sw As Single
        Dim Tm As Single
        Dim SforzoTotaleTm_rapvuoto As Single
        Dim ResistenzaAmassoRm_rapvuoto As Single
        Dim FattoreSicurezzaScorrimentoEta_rapvuoto As Single
        Dim N1 As Single
        Dim Gamma_s As Single
        Dim Gamma_w As Single
        Dim Fi As Single

        With DatiGenerali
            CoeffSismiH = .CoeffSismaH
        End With
        With Geometria
            H = .AltezzaMassimoInvasoH
            alfa = .InclinazioneMonteAlfa
            Beta = .InclinazionevalleBeta
            Franco = .FrancoF
            Larghezzacoronamento = .LarghezzaCoronamentoB1
        End With
        With Geotech
            Gamma_s = .Gamma_s
            Gamma_w = .Gamma_w
            Fi = .FrictionAngle
        End With

        ' M is the submerged unit weight; it scales both the seismic demand and the friction
        ' resistance.
        M = Gamma_s - Gamma_w
        a1 = H + Franco
        B1 = a1 / Math.Tan(ToRadians(alfa))
        ' Here N1 is an area, not a length: the upstream trapezoid with top width W and bottom B1
        ' + W, over height a1.
        N1 = 0.5 * ((Larghezzacoronamento + (B1 + Larghezzacoronamento)) * a1)

        Dim St As Single = 0.5 * (Gamma_s * a1 * a1 * Math.Tan(ToRadians(45 - Fi * 0.5)) * Math.Tan(ToRadians(45 - Fi * 0.5)))
        ' Water thrust on two thirds of H. VB's / is floating division, so 2 / 3 is about 0.667,
        ' not 0. For H = 9 that height is 6 and Sw = gamma_w · 36 / 2.
        Sw = Gamma_w * (2 / 3 * H) * (2 / 3 * H) * 0.5
        ' The horizontal seismic coefficient alone applies; the vertical one is not read here.
        Tm = CoeffSismiH * N1 * M
        SforzoTotaleTm_rapvuoto = St + Sw + Tm
        ResistenzaAmassoRm_rapvuoto = N1 * M * Math.Tan(ToRadians(Fi))
        ' There is no zero guard here, unlike the empty-reservoir check; a zero demand gives
        ' Infinity or NaN.
        FattoreSicurezzaScorrimentoEta_rapvuoto = ResistenzaAmassoRm_rapvuoto / SforzoTotaleTm_rapvuoto

        VerRSv.SforzoTotaleTm_rapvuoto = SforzoTotaleTm_rapvuoto
        VerRSv.ResistenzaAmmassoRm_rapvuoto = ResistenzaAmassoRm_rapvuoto
        VerRSv.FattoreSicurezzaScorrimentoEta_rapvuoto = FattoreSicurezzaScorrimentoEta_rapvuoto
    End Sub

    ''' <summary>
    ''' Seepage check. It computes flow Q from an equivalent permeability and a mean seepage length,
    ''' plus a piping factor from the base width, and writes only VerIdr.
    ''' </summary>
    Public Sub VerificaIdraulica(ByRef VerIdr As StructVerificaIdrauliche)
        Dim H As Single 'Altezza massima invaso
        Dim alfa As Single 'inclinazione monte
        Dim Beta As Single 'inclinazione valle
        Dim fr As Single 'Franco di sicurezza
        Dim W As Single
        Dim Ko As Single
        Dim Kv As Single
        Dim K As Single
        Dim Keq As Single
        Dim Lf As Single
        Dim S1 As Single
        Dim Q As Single
        Dim FattoreSicurezzaSifonamento As Single
        Dim ANTL As Single
        Dim ANTL2 As Single

        With Geometria
            H = .AltezzaMassimoInvasoH
            alfa = .InclinazioneMonteAlfa
            Beta = .InclinazionevalleBeta
            fr = .FrancoF
            W = .LarghezzaCoronamentoB1
        End With

        With Permeabilita
            Ko = .HorizontalPermeability
            Kv = .VerticalPermeability
            K = .PermeabilityCoefficient
        End With

        Dim HF As Single = H + fr
        ANTL = HF / Math.Tan(ToRadians(alfa))
        ANTL2 = HF / Math.Tan(ToRadians(Beta))
        ' S1 is the full base width: both face projections over H + freeboard plus the crest.
        S1 = ANTL + ANTL2 + W

        ' With H = 10, fr = 2, Beta = 45° and W = 4: Lf = (11.3 + 4) · 1 + 4 = 19.3. As Beta
        ' approaches 90° the first term shrinks, and Lf tends to W.
        Lf = (1.13 * H + 2 * fr) * (1 / Math.Tan(ToRadians(Beta))) + W
        ' Geometric mean of the two permeabilities: Ko = 1E-6 and Kv = 1E-8 give 1E-7.
        Keq = (Ko * Kv) ^ 0.5
        ' Continuing the example: 4/9 · 1E-7 · 100 / 19.3 ≈ 2.30E-7. Lf has no zero guard.
        Q = 4 / 9 * Keq * (H ^ 2 / Lf)

        ' Reported as 0 when K or H is 0. Otherwise, with S1 = 28, K = 0.5 and H = 10, the factor
        ' is 28 / 5 = 5.6.
        FattoreSicurezzaSifonamento = 0
        If K * H <> 0 Then
            FattoreSicurezzaSifonamento = S1 / (K * H)
        End If

        VerIdr.PortataFiltrazione_Q = Q
        VerIdr.LunghezzaMediaFiltrazione_Lf = Lf
        VerIdr.FattoreSicurezzaSifonamento = FattoreSicurezzaSifonamento

    End Sub
    ''' <summary>
    ''' Fills M with localized site lines from index 1, leaving M(0) empty. It returns a one-element
    ''' array with nothing in it when the site has no description and both coordinates are 0.
    ''' </summary>
    Public Sub StampaLocalizzazione(ByRef M() As String)

        ' And evaluates all three tests; Len of a Nothing string is 0, so an unset description
        ' counts as empty.
        If Len(Localizzazione.DescrizioneZona) = 0 And Localizzazione.Latitudine = 0 And Localizzazione.Longitudine = 0 Then
            ReDim M(0)
            Exit Sub
        End If

        ' Six slots, indexes 0 to 5, with index 0 left as Nothing.
        ReDim M(5)

        M(1) = MLString.ml_string(207, "Site")
        M(2) = MLString.ml_string(119, "Description") & ": " & Localizzazione.DescrizioneZona
        ' The latitude and longitude lines end with a line break; the other lines do not.
        M(3) = MLString.ml_string(208, "Latitude: ") & vbTab & Localizzazione.Latitudine & vbCrLf
        M(4) = MLString.ml_string(205, "Longitude: ") & vbTab & Localizzazione.Longitudine & vbCrLf
        M(5) = MLString.ml_string(206, "Elevation: ") & vbTab & Localizzazione.Altitudine & "meters"

    End Sub
    ''' <summary>
    ''' Builds the main report in M(1) to M(44). M(0) and M(13) to M(15) stay Nothing, so callers
    ''' must skip empty entries. Stampa prints the result fields as stored and computes nothing.
    ''' </summary>
    Public Sub Stampa(ByRef M() As String)
        ReDim M(44)

        M(1) = MLString.ml_string(150, "Embankment")
        M(2) = MLString.ml_string(151, "Geometry")
        ' ToString("0.00") follows the current culture, so the decimal separator can differ
        ' between machines.
        M(3) = MLString.ml_string(112, "Elevated free board") & vbTab & Geometria.FrancoF.ToString("0.00") & "m"
        M(4) = MLString.ml_string(153, "Upstream slope") & vbTab & Geometria.InclinazioneMonteAlfa.ToString("0.00") & "°"
        M(5) = MLString.ml_string(152, "Downstrem slope") & vbTab & Geometria.InclinazionevalleBeta.ToString("0.00") & "°"
        M(6) = MLString.ml_string(154, "Larghezza at dam top") & vbTab & Geometria.LarghezzaCoronamentoB1.ToString("0.00") & "m"
        M(7) = MLString.ml_string(155, "Lining") & vbTab & "None"
        M(8) = MLString.ml_string(156, "Gamma s") & vbTab & Geotech.Gamma_s.ToString("0.00") & "KN/mc"
        M(9) = MLString.ml_string(157, "Gamma a") & vbTab & Geotech.Gamma_a.ToString("0.00") & "KN/mc"
        M(10) = MLString.ml_string(158, "Gamma w") & vbTab & Geotech.Gamma_w.ToString("0.00") & "KN/mc"
        M(11) = MLString.ml_string(84, "Fi") & vbTab & Geotech.FrictionAngle.ToString("0.00") & "°"
        M(12) = MLString.ml_string(159, "Coesione") & vbTab & Geotech.Coesione.ToString("0.00") & "KPa"

        M(16) = "Infiltration"

        ' Scientific format keeps tiny permeabilities readable; with "0.00", 1E-7 would print as
        ' 0.00.
        M(17) = MLString.ml_string(161, "Ko (parallel)") & vbTab & Permeabilita.HorizontalPermeability.ToString("0.00E+00") & "m/s"
        M(18) = MLString.ml_string(162, "Kv (Vertical)") & vbTab & Permeabilita.VerticalPermeability.ToString("0.00E+00") & "m/s"
        M(19) = MLString.ml_string(93, "KFiltration") & vbTab & Permeabilita.PermeabilityCoefficient.ToString("0.00") & "m3/s"

        M(20) = MLString.ml_string(163, "Results")
        M(21) = MLString.ml_string(164, "Upstream slope")
        M(22) = MLString.ml_string(165, "Seismic action onrizontal") & vbTab & FullReservoirResult.AzioneSismicaorizzontraleFo.ToString("0.00") & "kN"
        M(23) = MLString.ml_string(166, "Seismic action verticala") & vbTab & FullReservoirResult.AzioneSismicaVerticaleFV.ToString("0.00") & "kN"
        M(24) = MLString.ml_string(167, "Inetial Action") & vbTab & FullReservoirResult.AzioneInerzialeFs.ToString("0.00") & "kN"
        M(25) = MLString.ml_string(168, "Spint. Idrostatic") & vbTab & FullReservoirResult.SpintaIdrostaticaS.ToString("0.00") & "kN"
        M(26) = MLString.ml_string(142, "Earth Thrust") & vbTab & FullReservoirResult.SpintaTerrapienoFt.ToString("0.00") & "kN"
        M(27) = MLString.ml_string(169, "Totl Stress") & vbTab & FullReservoirResult.SforzoTotaleTv.ToString("0.00") & "kN"
        M(28) = MLString.ml_string(170, "Anchoarage") & vbTab & FullReservoirResult.ResistenzaAmmassoRv.ToString("0.00") & "kN"
        M(29) = MLString.ml_string(171, "Safety factor, sliding") & vbTab & FullReservoirResult.FattoreSicurezzaScorrimentoEta.ToString("0.00") & "m3/s"
        M(30) = MLString.ml_string(172, "Downstream slope")
        M(31) = MLString.ml_string(165, "Seismic action onrizontal") & vbTab & EmptyReservoirResult.AzioneSismicaorizzontraleFo_vuoto.ToString("0.00") & "kN"
        M(32) = MLString.ml_string(166, "Seismic action verticala") & vbTab & EmptyReservoirResult.AzioneSismicaVerticaleFV_vuoto.ToString("0.00") & "kN"
        M(33) = MLString.ml_string(142, "Earth Thrust") & vbTab & EmptyReservoirResult.SpintaTerapienoFt_vuoto.ToString("0.00") & "kN"
        M(34) = MLString.ml_string(169, "Totl Stress") & vbTab & EmptyReservoirResult.SforzoTotaleTm.ToString("0.00") & "kN"
        M(35) = MLString.ml_string(170, "Anchoarage") & vbTab & EmptyReservoirResult.ResistenzaAmmassoRm.ToString("0.00") & "kN"
        M(36) = MLString.ml_string(171, "Safety factor, sliding") & vbTab & EmptyReservoirResult.FattoreSicurezzaScorrimentoEta_vuoto.ToString("0.00") & "m3/s"
        M(37) = MLString.ml_string(173, "Fast downed tank")
        M(38) = MLString.ml_string(169, "Totl Stress") & vbTab & RapidDrawdownResult.SforzoTotaleTm_rapvuoto.ToString("0.00") & "kN"
        M(39) = MLString.ml_string(170, "Anchoarage") & vbTab & RapidDrawdownResult.ResistenzaAmmassoRm_rapvuoto.ToString("0.00") & "kN"
        M(40) = MLString.ml_string(171, "Safety factor, sliding") & vbTab & RapidDrawdownResult.FattoreSicurezzaScorrimentoEta_rapvuoto.ToString("0.00") & "m3/s"
        M(41) = MLString.ml_string(174, "Hydraulic")
        M(42) = MLString.ml_string(123, "Flow Rate") & vbTab & HydraulicResult.PortataFiltrazione_Q.ToString("0.00E+00") & "l/s"
        M(43) = MLString.ml_string(175, "Lunghezza") & vbTab & HydraulicResult.LunghezzaMediaFiltrazione_Lf.ToString("0.00") & "m"
        M(44) = MLString.ml_string(176, "Safety Factor, Sifonamento") & vbTab & HydraulicResult.FattoreSicurezzaSifonamento.ToString("0.00") & "m"

    End Sub

#Region "---- strutture ----"
    ''' <summary>
    ''' Every structure below is written field by field by FilePut, so adding, removing, retyping or
    ''' reordering a field changes the .esd layout and shifts what Open reads from existing files.
    ''' </summary>
    Public Structure StructDatigenerali
        Dim Descrizione As String
        Dim Amax As Single
        Dim CoeffSismaH As Single
        Dim CoeffSismaV As Single
        Dim Data As String
        Dim Normativa As Integer
        ''' <summary>
        ''' Nested record, stored inline inside DatiGenerali in the file.
        ''' </summary>
        Dim CoeffSicurezza As StructFattoreSicurezzaImposti
    End Structure
    ''' <summary>
    ''' Required safety factors for the four checks, kept with the general data.
    ''' </summary>
    Public Structure StructFattoreSicurezzaImposti
        Dim SerbatoioPieno As Single
        Dim SerbatoioVuoto As Single
        Dim SerbatoioRapidamenteSvuotato As Single
        Dim Sifonamento As Single
    End Structure

    ''' <summary>
    ''' Lengths are in metres and slopes in degrees, as Stampa prints them. The checks add FrancoF
    ''' to AltezzaMassimoInvasoH themselves.
    ''' </summary>
    Public Structure StructGeometria
        Dim FrancoF As Single
        Dim LarghezzaCoronamentoB1 As Single
        Dim RsValue As Single
        Dim AltezzaMassimoInvasoH As Single
        Dim InclinazioneMonteAlfa As Single
        Dim InclinazionevalleBeta As Single
        Dim LineaSaturazioneTraslazioneSinistra As Single
        Dim PianoCampagnaLivello As Single
        Dim AltezzaTotaleH1 As Single
        Dim Pers1 As Single
        Dim Pers2 As Single

    End Structure
    ''' <summary>
    ''' Unit weights are in kN/m³ and cohesions in kPa, per the report units. A non-zero
    ''' UndrainedCohesion switches the full-reservoir check to the undrained values.
    ''' </summary>
    Public Structure StructGeotecniche
        Dim Gamma_s As Single
        Dim Gamma_w As Single
        Dim Gamma_a As Single
        Dim Gamma_g As Single
        Dim FrictionAngle As Single
        Dim UndrainedFrictionAngle As Single
        Dim Coesione As Single
        Dim UndrainedCohesion As Single
        ''' <summary>
        ''' Long, so it takes 8 bytes in the binary record, unlike the Single fields around it.
        ''' </summary>
        Dim Pers4 As Long
        Dim pers As Single

    End Structure

    ''' <summary>
    ''' StampaLocalizzazione treats the site as absent only when the description is empty and both
    ''' coordinates are exactly 0.
    ''' </summary>
    Public Structure StructLocalizzazione
        Dim DescrizioneZona As String
        Dim Latitudine As Double
        Dim Longitudine As Double
        Dim Altitudine As Double
        Dim ImageByte As Byte()
    End Structure
    ''' <summary>
    ''' Permeabilities are in m/s; the checks take Keq as the root of the vertical and horizontal
    ''' values.
    ''' </summary>
    Public Structure StructPermeabilita
        Dim VerticalPermeability As Single
        Dim HorizontalPermeability As Single
        Dim PermeabilityCoefficient As Single
    End Structure
    ''' <summary>
    ''' Filled through the ByRef argument of VerificaSerbatoioPieno and read by Stampa; Save does
    ''' not persist it.
    ''' </summary>
    Public Structure StructVerificaSerbatoioPieno
        Dim AzioneSismicaVerticaleFV As Single
        Dim AzioneSismicaorizzontraleFo As Single
        Dim AzioneInerzialeFs As Single
        Dim SpintaIdrostaticaS As Single
        Dim SpintaTerrapienoFt As Single
        Dim SforzoTotaleTv As Single
        Dim ResistenzaAmmassoRv As Single
        Dim FattoreSicurezzaScorrimentoEta As Single

    End Structure
    Public Structure StructVerificaSerbatoioVuoto
        Dim AzioneSismicaVerticaleFV_vuoto As Single
        Dim AzioneSismicaorizzontraleFo_vuoto As Single
        Dim SpintaTerapienoFt_vuoto As Single
        Dim SforzoTotaleTm As Single
        Dim ResistenzaAmmassoRm As Single
        Dim FattoreSicurezzaScorrimentoEta_vuoto As Single

    End Structure
    Public Structure StructVerificaSerbatoioRapidamenteSvuotato
        Dim SforzoTotaleTm_rapvuoto As Single
        Dim ResistenzaAmmassoRm_rapvuoto As Single
        Dim FattoreSicurezzaScorrimentoEta_rapvuoto As Single
    End Structure
    Public Structure StructVerificaIdrauliche
        Dim PortataFiltrazione_Q As Single
        Dim LunghezzaMediaFiltrazione_Lf As Single
        Dim FattoreSicurezzaSifonamento As Single

    End Structure
#End Region

End Class
