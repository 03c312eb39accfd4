' Handles the ribbon file commands and the site-category controls of the main MDI form, and turns
' the seismic point loaded in the project into site coefficients and spectra. New and Open first
' offer to save unsaved changes. The soil and topographic combos go through AggiornaCategoriaSuolo
' and AggiornaCategoriaTopografica, which fill _prj.CoefficientiSismici via CalcoloSs, CalcoloCc
' and CalcoloSt and rewrite the grid. ElaboraParametriSismiciSito then computes the elastic and
' design spectra and the kh/kv coefficients and shows them. Changing the soil category and Save As
' both need ClassRegistrazione.FunzioneAbilitata to return true.
Imports PericolositaSismicaBase.Funzioni
Imports Dormeto.Report
Imports System.Data.SqlClient
Imports Dormeto.Translation
Imports Microsoft.Win32
Imports CyveVel
Imports GeoDropBoxLogin

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "   Membri  "

    ''' <summary>
    ''' Single tooltip shared by the calculate and zone-search buttons; each MouseEnter shows it
    ''' over that button and each MouseLeave hides it.
    ''' </summary>
    Private WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip

#End Region


#Region "   Controlli con codice aggiuntivo "

    ''' <summary>
    ''' With unsaved changes, Yes saves to the current file and continues, No drops the changes, and
    ''' Cancel aborts before anything is reset. Nuovo and then CaricaDati run only when the prompt
    ''' was not cancelled.
    ''' </summary>
    Private Sub RibbonButtonNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonNuovo.Click, RibbonButtonRNuovo.Click

        If (_fileModificato) Then
            Dim res As DialogResult = MessageBox.Show(_sChiediSalvataggio, Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If (res = DialogResult.Yes) Then
                Salva(_fileAperto)

            ElseIf (res = DialogResult.Cancel) Then
                Exit Sub

            End If

        End If

        Nuovo()
        CaricaDati()

    End Sub


    ''' <summary>
    ''' Same save prompt as New; Cancel leaves the current project open and Apri is not called.
    ''' </summary>
    Private Sub RibbonButtonApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonApri.Click, RibbonButtonRApri.Click

        If (_fileModificato) Then
            Dim res As DialogResult = MessageBox.Show(_sChiediSalvataggio, Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If (res = DialogResult.Yes) Then
                Salva(_fileAperto)

            ElseIf (res = DialogResult.Cancel) Then
                Exit Sub

            End If

        End If

        Apri("", "")

    End Sub
    ''' <summary>
    ''' Save As runs only when ClassRegistrazione.FunzioneAbilitata returns true; otherwise the
    ''' click does nothing.
    ''' </summary>
    Private Sub RibbonButtonSalvaConNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonSalvaConNome.Click, RibbonButtonRSalvaConNome.Click
        If ((ClassRegistrazione.FunzioneAbilitata(NotifyIcon1, -1))) Then


            Salva("")

        Else
            Return

        End If


    End Sub

    Private Sub C1Ribbon1_RibbonEvent(ByVal sender As Object, ByVal e As C1.Win.C1Ribbon.RibbonEventArgs)
    End Sub

    Private Sub RibbonButtonEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonEsci.Click, RibbonButtonREsci.Click
        Close()
    End Sub

    ''' <summary>
    ''' Shows the missing-connection tooltip on every enter, built by getToolTipText from a title
    ''' and _sConnessioneMancante; no connection state is checked here.
    ''' </summary>
    Private Sub C1ButtonCercaZona_MouseEnter(sender As Object, e As EventArgs) Handles C1ButtonCercaZona.MouseEnter
        Dim tt As String = getToolTipText("Connessione mancante", _sConnessioneMancante)
        C1SuperTooltip1.Show(tt, C1ButtonCercaZona)
    End Sub

    Private Sub C1ButtonCercaZona_MouseLeave(sender As Object, e As EventArgs) Handles C1ButtonCercaZona.MouseLeave
        C1SuperTooltip1.Hide()
    End Sub

    Private Sub C1ButtonCalcola_MouseEnter(sender As Object, e As EventArgs) Handles C1ButtonCalcola.MouseEnter
        Dim tt As String = getToolTipText("Connessione mancante", _sConnessioneMancante)
        C1SuperTooltip1.Show(tt, C1ButtonCalcola)
    End Sub

    Private Sub C1ButtonCalcola_MouseLeave(sender As Object, e As EventArgs) Handles C1ButtonCalcola.MouseLeave
        C1SuperTooltip1.Hide()
    End Sub


    ''' <summary>
    ''' Recomputes the seismic parameters, refreshes the markers after that, and sets the modified
    ''' flag so that New and Open will prompt to save.
    ''' </summary>
    Private Sub ComboBoxVitaNominale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxVitaNominale.SelectedIndexChanged


        CalcolaParametriSismici()


        AggiungiMarkers()


        _fileModificato = True
    End Sub

    ''' <summary>
    ''' Shared by the interpolation and island combos, with the same recompute, markers and modified
    ''' flag as the nominal life combo.
    ''' </summary>
    Private Sub ComboBoxInterpolazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxInterpolazione.SelectedIndexChanged, ComboBoxIsola.SelectedIndexChanged
        CalcolaParametriSismici()


        AggiungiMarkers()

        _fileModificato = True
    End Sub
    Private Sub RibbonButtonValidazioneCodiceCalcolo_Click(sender As Object, e As EventArgs)
        ' Opens the PDF under the application folder through the shell's default handler;
        ' Process.Start throws if the file is not there.
        System.Diagnostics.Process.Start(Application.StartupPath + "/report/validazione.pdf")
    End Sub
#End Region

#Region "   Metodi aggiuntivi "


    ''' <summary>
    ''' Maps combo index 0–6 to categories A, B, C, D, E, S1 and S2; any other index falls back to A
    ''' (Ss = 1.0). A_g is divided by 9.806, so a caller passing ag in g times gravity gets roughly
    ''' ag in g back, and the slope term becomes coefficient·F0·ag.
    ''' </summary>
    Public Function CalcoloSs(ByVal CatSoil As Integer, ByVal A_g As Double, ByVal F_0 As Double) As Double
        Dim strCS As String = "A"
        Select Case CatSoil
            Case 0
                strCS = "A"
            Case 1
                strCS = "B"
            Case 2
                strCS = "C"
            Case 3
                strCS = "D"
            Case 4
                strCS = "E"
            Case 5
                strCS = "S1"
            Case 6
                strCS = "S2"
        End Select

        Dim Ss As Double
        Select Case strCS
            Case "A"
                'CatSoil A
                Ss = 1.0
            Case "B"
                'CatSoil B
                Ss = 1.4 - 0.4 * F_0 * A_g / 9.806

                ' Example for B: ag = 0.2 g and F0 = 2.5 give 1.4 − 0.4·2.5·0.2 ≈ 1.2, right at
                ' the upper bound; ag = 0.3 g gives about 1.1, inside the range.
                If Ss < 1.0 Then
                    Ss = 1.0
                ElseIf Ss > 1.2 Then
                    Ss = 1.2
                End If

            Case "C"
                'CatSoil C
                Ss = 1.7 - 0.6 * F_0 * A_g / 9.806

                If Ss < 1.0 Then
                    Ss = 1.0
                ElseIf Ss > 1.5 Then
                    Ss = 1.5
                End If

            Case "D"
                'CatSoil D
                Ss = 2.4 - 1.5 * F_0 * A_g / 9.806

                ' Example for D: ag = 0.4 g and F0 = 2.6 give 2.4 − 1.5·2.6·0.4 ≈ 0.84, which is
                ' raised to the 0.9 floor.
                If Ss < 0.9 Then
                    Ss = 0.9
                ElseIf Ss > 1.8 Then
                    Ss = 1.8
                End If
            Case "E"
                'CatSoil E
                Ss = 2.0 - 1.1 * F_0 * A_g / 9.806

                If Ss < 1.0 Then
                    Ss = 1.0
                ElseIf Ss > 1.6 Then
                    Ss = 1.6
                End If
        End Select
        ' S1 and S2 match no case, so for them Ss keeps the Double default of 0.
        Return Ss
    End Function

    ''' <summary>
    ''' Uses the same index mapping as CalcoloSs and computes Cc = a·Tc*^(−b) per category. Example
    ''' with Tc* = 0.3: B gives 1.1·1.272 ≈ 1.40 and C gives 1.05·1.488 ≈ 1.56, while A is always
    ''' 1.0.
    ''' </summary>
    Public Function CalcoloCc(ByVal CatSoil As Integer, ByVal TCStar_ As Double) As Double
        Dim strCS As String = "A"
        Select Case CatSoil
            Case 0
                strCS = "A"
            Case 1
                strCS = "B"
            Case 2
                strCS = "C"
            Case 3
                strCS = "D"
            Case 4
                strCS = "E"
            Case 5
                strCS = "S1"
            Case 6
                strCS = "S2"
        End Select

        Dim Cc As Double
        Select Case strCS
            Case "A"
                'CatSoil A
                Cc = 1.0
            Case "B"
                'CatSoil B
                If TCStar_ > 0 Then
                    ' The Tc* > 0 guard keeps zero or a negative base away from a negative
                    ' fractional power, which would give infinity or NaN. A guarded-out Tc* leaves
                    ' Cc at 0, as do S1 and S2.
                    Cc = 1.1 * TCStar_ ^ (-0.2)
                End If
            Case "C"
                'CatSoil C
                If TCStar_ > 0 Then
                    Cc = 1.05 * TCStar_ ^ (-0.33)
                End If
            Case "D"
                'CatSoil D
                If TCStar_ > 0 Then
                    Cc = 1.25 * TCStar_ ^ (-0.5)
                End If
            Case "E"
                'CatSoil E
                If TCStar_ > 0 Then
                    Cc = 1.15 * TCStar_ ^ (-0.4)
                End If
        End Select

        Return Cc
    End Function

    ''' <summary>
    ''' Index 0–3 maps to T1–T4 and anything else to T1 (1.0); T2 and T3 share 1.2 and T4 is 1.4.
    ''' The factor depends only on the category, never on the limit state.
    ''' </summary>
    Public Function CalcoloSt(ByVal CatTop As Integer) As Double
        Dim strCS As String = "T1"
        Select Case CatTop
            Case 0
                strCS = "T1"
            Case 1
                strCS = "T2"
            Case 2
                strCS = "T3"
            Case 3
                strCS = "T4"
        End Select

        Dim St As Double
        Select Case strCS
            Case "T1"
                St = 1.0
            Case "T2"
                St = 1.2
            Case "T3"
                St = 1.2
            Case "T4"
                St = 1.4
        End Select

        Return St
    End Function


    ''' <summary>
    ''' Clears only the series of the chart's first group; other groups are left as they are.
    ''' </summary>
    Private Sub ClearChart(ByVal chart As C1.Win.C1Chart.C1Chart)
        chart.ChartGroups.Group0.ChartData.SeriesList.Clear()
    End Sub

    ''' <summary>
    ''' Returns without doing anything when no seismic point is loaded or when cell (1,2) of the
    ''' Ss/Cc/St grid holds Nothing. With salva left True, SalvaDati runs first. The elastic spectra
    ''' are computed before the horizontal and vertical design spectra, and CalcolakHkvAmaxBeta runs
    ''' after the design-spectra grid is filled.
    ''' </summary>
    Private Sub ElaboraParametriSismiciSito(Optional salva As Boolean = True)
        If (_prj.PuntoSismico Is Nothing) Then
            Exit Sub
        End If

        If (Nothing Is C1FlexGridSsCcSt(1, 2)) Then
            Exit Sub
        Else
            ' An exception at any step is caught with no message, so every display step after it
            ' is skipped.
            Try
                If salva = True Then
                    SalvaDati()
                End If
                CalcolaSpettriElastici()
                CalcolaSpettriProgetto(ETipoSpettroProgetto.Orizzontale)
                CalcolaSpettriProgetto(ETipoSpettroProgetto.Verticale)

                toGridSpettriProgetto()
                CalcolakHkvAmaxBeta()

                ' Rows 1 and 2 of the design-spectra grid hold kh and kv. Column 1 takes the
                ' general values and columns 2–4 take the SLD, SLV and SLC ones, all with three
                ' decimals in the current culture.
                C1TextBoxkHi.Value = _prj.CoefficientiSismici.Khi.ToString("0.000")
                C1TextBoxkv.Value = _prj.CoefficientiSismici.Kv.ToString("0.000")
                C1FlexGridSpettriProgetto(1, 1) = _prj.CoefficientiSismici.Khi.ToString("0.000")
                C1FlexGridSpettriProgetto(2, 1) = _prj.CoefficientiSismici.Kv.ToString("0.000")
                C1FlexGridSpettriProgetto(1, 2) = _prj.CoefficientiSismici.Khi_SLD.ToString("0.000")
                C1FlexGridSpettriProgetto(2, 2) = _prj.CoefficientiSismici.Kv_SLD.ToString("0.000")
                C1FlexGridSpettriProgetto(1, 3) = _prj.CoefficientiSismici.Khi_SLV.ToString("0.000")
                C1FlexGridSpettriProgetto(2, 3) = _prj.CoefficientiSismici.Kv_SLV.ToString("0.000")
                C1FlexGridSpettriProgetto(1, 4) = _prj.CoefficientiSismici.Khi_SLC.ToString("0.000")
                C1FlexGridSpettriProgetto(2, 4) = _prj.CoefficientiSismici.Kv_SLC.ToString("0.000")

                toGridSsCcSt()
                C1TextBoxEta.Value = _prj.CoefficientiSismici.Eta.ToString("0.000")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ComboBoxCategoriaSottosuolo_RegionChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes Ss and Cc and then the whole site elaboration only when the feature check passes.
    ''' </summary>
    Private Sub ComboBoxCategoriaSottosuolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCategoriaSottosuolo.SelectedIndexChanged
        If ((ClassRegistrazione.FunzioneAbilitata(NotifyIcon1, -1))) Then


            AggiornaCategoriaSuolo()
            ElaboraParametriSismiciSito()

        Else
            ' Refused: the combo goes back to the project's category.
            RemoveHandler ComboBoxCategoriaSottosuolo.SelectedIndexChanged, AddressOf ComboBoxCategoriaSottosuolo_SelectedIndexChanged
            ' The handler is detached here because setting SelectedIndex raises
            ' SelectedIndexChanged, which would run this check and this revert again.
            ComboBoxCategoriaSottosuolo.SelectedIndex = _prj.CoefficientiSismici.CategoriaSottosuolo
            ' Reattached so that later user selections are handled again.
            AddHandler ComboBoxCategoriaSottosuolo.SelectedIndexChanged, AddressOf ComboBoxCategoriaSottosuolo_SelectedIndexChanged
        End If
    End Sub

    Private Sub ComboBoxCategoriaTopografica_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCategoriaTopografica.SelectedIndexChanged
        AggiornaCategoriaTopografica()
        ElaboraParametriSismiciSito()
    End Sub

    ''' <summary>
    ''' Unlike the soil combo, this path has no feature check. The same St goes to all four limit
    ''' states because CalcoloSt depends only on the category, and then the grid is rewritten.
    ''' </summary>
    Public Sub AggiornaCategoriaTopografica()


        _prj.CoefficientiSismici.CategoriaTopografica = ComboBoxCategoriaTopografica.SelectedIndex
        _prj.CoefficientiSismici.SLO_St = CalcoloSt(_prj.CoefficientiSismici.CategoriaTopografica)
        _prj.CoefficientiSismici.SLD_St = CalcoloSt(_prj.CoefficientiSismici.CategoriaTopografica)
        _prj.CoefficientiSismici.SLV_St = CalcoloSt(_prj.CoefficientiSismici.CategoriaTopografica)
        _prj.CoefficientiSismici.SLC_St = CalcoloSt(_prj.CoefficientiSismici.CategoriaTopografica)
        toGridSsCcSt()

    End Sub

    ''' <summary>
    ''' Without a seismic point only the chosen index is stored, and Ss, Cc and the grid keep their
    ''' old values. Otherwise ag, F0 and Tc* of each limit state are copied from the point, and Ss
    ''' and Cc are recomputed from them.
    ''' </summary>
    Public Sub AggiornaCategoriaSuolo()
        Const ACC_GRAVITAZIONALE As Single = 9.80665
        If (_prj.PuntoSismico Is Nothing) Then
            _prj.CoefficientiSismici.CategoriaSottosuolo = ComboBoxCategoriaSottosuolo.SelectedIndex
            Exit Sub
        End If
        With _prj.CoefficientiSismici
            ' A seismic point is loaded at this stage, so PuntoSismico can be read.
            .SLO_ag = _prj.PuntoSismico.SLO.Ag
            .SLO_F0 = _prj.PuntoSismico.SLO.F0
            .SLO_Tc = _prj.PuntoSismico.SLO.Tc_star
            .SLD_ag = _prj.PuntoSismico.SLD.Ag
            .SLD_F0 = _prj.PuntoSismico.SLD.F0
            .SLD_Tc = _prj.PuntoSismico.SLD.Tc_star
            .SLV_ag = _prj.PuntoSismico.SLV.Ag
            .SLV_F0 = _prj.PuntoSismico.SLV.F0
            .SLV_Tc = _prj.PuntoSismico.SLV.Tc_star
            .SLC_ag = _prj.PuntoSismico.SLC.Ag
            .SLC_F0 = _prj.PuntoSismico.SLC.F0
            .SLC_Tc = _prj.PuntoSismico.SLC.Tc_star


            ' Must be stored before the four calls below, because they read .CategoriaSottosuolo.
            .CategoriaSottosuolo = ComboBoxCategoriaSottosuolo.SelectedIndex


            ' ag is multiplied by 9.80665 here and divided by 9.806 inside CalcoloSs, so the
            ' formula sees ag scaled by about 1.00007; for example, 0.2 becomes about 0.20001.
            .SLO_Ss = CalcoloSs(.CategoriaSottosuolo, .SLO_ag * ACC_GRAVITAZIONALE, .SLO_F0)
            .SLO_Cc = CalcoloCc(.CategoriaSottosuolo, .SLO_Tc)


            .SLD_Ss = CalcoloSs(.CategoriaSottosuolo, .SLD_ag * ACC_GRAVITAZIONALE, .SLD_F0)
            .SLD_Cc = CalcoloCc(.CategoriaSottosuolo, .SLD_Tc)


            .SLV_Ss = CalcoloSs(.CategoriaSottosuolo, .SLV_ag * ACC_GRAVITAZIONALE, .SLV_F0)
            .SLV_Cc = CalcoloCc(.CategoriaSottosuolo, .SLV_Tc)


            .SLC_Ss = CalcoloSs(.CategoriaSottosuolo, .SLC_ag * ACC_GRAVITAZIONALE, .SLC_F0)
            .SLC_Cc = CalcoloCc(.CategoriaSottosuolo, .SLC_Tc)
        End With
        toGridSsCcSt()
    End Sub

    ''' <summary>
    ''' Reruns the full elaboration, including the SalvaDati step, because salva defaults to True.
    ''' </summary>
    Private Sub C1ButtonVisualizzaSpettri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1ButtonVisualizzaSpettri.Click
        ElaboraParametriSismiciSito()
    End Sub


#End Region

End Class
