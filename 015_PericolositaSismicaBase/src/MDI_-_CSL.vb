' Computes acceleration coefficients for four limit states (SLO, SLD, SLV, SLC) and writes them
' into _prj.CoefficientiSismici. CalcolakHkvAmaxBeta first turns each ag into amax with the Ss and
' St factors and maps the numeric subsoil category to a letter code. It then zeroes every beta, kh
' and kv entry and fills only the EOpera works whose CalcoloAbilitato flag is set. Most works take
' beta from the CalcoloBeta bands or from fixed values, with kh = beta·amax/9.806 and kv = kh/2.
' PAratie and PAratie2018 go through Calcolo_Kh instead, which combines a height-based alfa with a
' displacement-based beta, leaves kv at zero, and flags invalid H or us on the form through
' ErrorProvider1.
Imports ZenleVel.Utility.Common
Imports Dormeto
Imports PericolositaSismicaBase.PericolositaSismica
Imports C1.Win.C1Ribbon
Imports Dormeto.PeriodoRitornoSisma.TipoCostruzione
Imports PericolositaSismicaBase.EgaUtility
Imports PericolositaSismicaBase.EOpera

Partial Public Class MDI
    Inherits C1RibbonForm

    ''' <summary>
    ''' Used only by Calcolo_Kh to show or clear validation messages next to C1TextBoxHParatia and
    ''' C1TextBoxUs, so a recalculation also refreshes those icons.
    ''' </summary>
    Private WithEvents ErrorProvider1 As ErrorProvider

    ''' <summary>
    ''' Order matters: the four Amax values must be stored before any kh call reads them, each beta
    ''' must be set before its kh, and each kv is derived from the kh just written.
    ''' </summary>
    Private Sub CalcolakHkvAmaxBeta()
        ' ag is stored as a fraction of g, so it is scaled to m/s² here; e.g. ag = 0.15 gives 0.15
        ' × 9.80665 ≈ 1.471 m/s².
        Dim g As Single = 9.80665
        ' With Ss = 1.2 and St = 1.0, SLO_Amax = 1.2 × 1.0 × 1.471 ≈ 1.765 m/s².
        _prj.CoefficientiSismici.SLO_Amax = CSng(CalcoloAmax(_prj.CoefficientiSismici.SLO_Ss, _prj.CoefficientiSismici.SLO_St, _prj.CoefficientiSismici.SLO_ag * g))
        _prj.CoefficientiSismici.SLD_Amax = CSng(CalcoloAmax(_prj.CoefficientiSismici.SLD_Ss, _prj.CoefficientiSismici.SLD_St, _prj.CoefficientiSismici.SLD_ag * g))
        _prj.CoefficientiSismici.SLV_Amax = CSng(CalcoloAmax(_prj.CoefficientiSismici.SLV_Ss, _prj.CoefficientiSismici.SLV_St, _prj.CoefficientiSismici.SLV_ag * g))
        _prj.CoefficientiSismici.SLC_Amax = CSng(CalcoloAmax(_prj.CoefficientiSismici.SLC_Ss, _prj.CoefficientiSismici.SLC_St, _prj.CoefficientiSismici.SLC_ag * g))
        ' Indices 0–6 map to A–E, S1 and S2; any other value keeps the default "A". CalcoloBeta
        ' only tells "A" from the rest, while CalcoloAlfa distinguishes A to D.
        Dim Cat As String = "A"
        Select Case _prj.CoefficientiSismici.CategoriaSottosuolo
            Case 0
                Cat = "A"
            Case 1
                Cat = "B"
            Case 2
                Cat = "C"
            Case 3
                Cat = "D"
            Case 4
                Cat = "E"
            Case 5
                Cat = "S1"
            Case 6
                Cat = "S2"
        End Select
        Select Case _prj.CoefficientiSismici.CategoriaTopografica
            Case 0
            Case 1
            Case 2
            Case 3
        End Select

        ' Clears indices 0 through 6 for all four states, so a work whose calculation is disabled
        ' ends with zeros rather than values from an earlier run.
        For j As EOpera = 0 To 6
            _prj.CoefficientiSismici.SLO_beta(j) = 0.0F
            _prj.CoefficientiSismici.SLD_beta(j) = 0.0F
            _prj.CoefficientiSismici.SLV_beta(j) = 0.0F
            _prj.CoefficientiSismici.SLC_beta(j) = 0.0F
            _prj.CoefficientiSismici.SLO_kh(j) = 0.0F
            _prj.CoefficientiSismici.SLO_kv(j) = 0.0F
            _prj.CoefficientiSismici.SLD_kh(j) = 0.0F
            _prj.CoefficientiSismici.SLD_kv(j) = 0.0F
            _prj.CoefficientiSismici.SLV_kh(j) = 0.0F
            _prj.CoefficientiSismici.SLV_kv(j) = 0.0F
            _prj.CoefficientiSismici.SLC_kh(j) = 0.0F
            _prj.CoefficientiSismici.SLC_kv(j) = 0.0F
        Next
        ' For PAratie, beta is reset to 0 and passed ByRef to Calcolo_Kh, which writes back the
        ' displacement-based beta it used. kv stays zero for this work.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.PAratie) Then
            _prj.CoefficientiSismici.SLO_beta(EOpera.PAratie) = 0.0F
            _prj.CoefficientiSismici.SLD_beta(EOpera.PAratie) = 0.0F
            _prj.CoefficientiSismici.SLV_beta(EOpera.PAratie) = 0.0F
            _prj.CoefficientiSismici.SLC_beta(EOpera.PAratie) = 0.0F
            ' If Calcolo_Kh rejects H or us, it returns 0 before assigning Betac, so both kh and
            ' the stored beta stay 0.
            _prj.CoefficientiSismici.SLO_kh(EOpera.PAratie) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLO_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie, _prj.CoefficientiSismici.SLO_beta(EOpera.PAratie)))
            _prj.CoefficientiSismici.SLO_kv(EOpera.PAratie) = 0.0F
            _prj.CoefficientiSismici.SLD_kh(EOpera.PAratie) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLD_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie, _prj.CoefficientiSismici.SLD_beta(EOpera.PAratie)))
            _prj.CoefficientiSismici.SLD_kv(EOpera.PAratie) = 0.0F
            _prj.CoefficientiSismici.SLV_kh(EOpera.PAratie) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLV_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie, _prj.CoefficientiSismici.SLV_beta(EOpera.PAratie)))
            _prj.CoefficientiSismici.SLV_kv(EOpera.PAratie) = 0.0F
            _prj.CoefficientiSismici.SLC_kh(EOpera.PAratie) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLC_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie, _prj.CoefficientiSismici.SLC_beta(EOpera.PAratie)))
            _prj.CoefficientiSismici.SLC_kv(EOpera.PAratie) = 0.0F

        End If
        ' Same path as PAratie, except that Calcolo_Kh selects CalcoloBeta2018 instead of the
        ' tabulated 2008 curve.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.PAratie2018) Then
            _prj.CoefficientiSismici.SLO_beta(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLD_beta(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLV_beta(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLC_beta(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLO_kh(EOpera.PAratie2018) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLO_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie2018, _prj.CoefficientiSismici.SLO_beta(EOpera.PAratie2018)))
            _prj.CoefficientiSismici.SLO_kv(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLD_kh(EOpera.PAratie2018) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLD_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie2018, _prj.CoefficientiSismici.SLD_beta(EOpera.PAratie2018)))
            _prj.CoefficientiSismici.SLD_kv(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLV_kh(EOpera.PAratie2018) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLV_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie2018, _prj.CoefficientiSismici.SLV_beta(EOpera.PAratie2018)))
            _prj.CoefficientiSismici.SLV_kv(EOpera.PAratie2018) = 0.0F
            _prj.CoefficientiSismici.SLC_kh(EOpera.PAratie2018) = CSng(Calcolo_Kh(_prj.CoefficientiSismici.SLC_Amax, Cat, _prj.CoefficientiSismici.H, _prj.CoefficientiSismici.us, g, EOpera.PAratie2018, _prj.CoefficientiSismici.SLC_beta(EOpera.PAratie2018)))
            _prj.CoefficientiSismici.SLC_kv(EOpera.PAratie2018) = 0.0F

        End If

        ' Beta comes from the "OS" bands of CalcoloBeta. Example: ag = 0.15 g, category B, falls
        ' in the 0.1–0.2 band, so beta = 0.24. With Amax = 1.765, kh = 0.24 × 1.765 / 9.806 ≈
        ' 0.0432 and kv ≈ 0.0216.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.MuriSostegno) Then

            _prj.CoefficientiSismici.SLO_beta(EOpera.MuriSostegno) = CSng(CalcoloBeta(Cat, "OS", _prj.CoefficientiSismici.SLO_ag * g))
            _prj.CoefficientiSismici.SLD_beta(EOpera.MuriSostegno) = CSng(CalcoloBeta(Cat, "OS", _prj.CoefficientiSismici.SLD_ag * g))
            _prj.CoefficientiSismici.SLV_beta(EOpera.MuriSostegno) = CSng(CalcoloBeta(Cat, "OS", _prj.CoefficientiSismici.SLV_ag * g))
            _prj.CoefficientiSismici.SLC_beta(EOpera.MuriSostegno) = CSng(CalcoloBeta(Cat, "OS", _prj.CoefficientiSismici.SLC_ag * g))

            _prj.CoefficientiSismici.SLO_kh(EOpera.MuriSostegno) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLO_beta(EOpera.MuriSostegno), _prj.CoefficientiSismici.SLO_Amax))
            _prj.CoefficientiSismici.SLO_kv(EOpera.MuriSostegno) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLO_kh(EOpera.MuriSostegno)))
            _prj.CoefficientiSismici.SLD_kh(EOpera.MuriSostegno) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLD_beta(EOpera.MuriSostegno), _prj.CoefficientiSismici.SLD_Amax))
            _prj.CoefficientiSismici.SLD_kv(EOpera.MuriSostegno) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLD_kh(EOpera.MuriSostegno)))
            _prj.CoefficientiSismici.SLV_kh(EOpera.MuriSostegno) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLV_beta(EOpera.MuriSostegno), _prj.CoefficientiSismici.SLV_Amax))
            _prj.CoefficientiSismici.SLV_kv(EOpera.MuriSostegno) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLV_kh(EOpera.MuriSostegno)))
            _prj.CoefficientiSismici.SLC_kh(EOpera.MuriSostegno) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLC_beta(EOpera.MuriSostegno), _prj.CoefficientiSismici.SLC_Amax))
            _prj.CoefficientiSismici.SLC_kv(EOpera.MuriSostegno) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLC_kh(EOpera.MuriSostegno)))

        End If
        ' Beta is fixed at 1, so kh reduces to Amax / 9.806; e.g. 1.765 gives kh ≈ 0.18 and kv ≈
        ' 0.09.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.MuriSostegnoNoSpostamenti) Then

            _prj.CoefficientiSismici.SLO_beta(EOpera.MuriSostegnoNoSpostamenti) = 1.0F
            _prj.CoefficientiSismici.SLD_beta(EOpera.MuriSostegnoNoSpostamenti) = 1.0F
            _prj.CoefficientiSismici.SLV_beta(EOpera.MuriSostegnoNoSpostamenti) = 1.0F
            _prj.CoefficientiSismici.SLC_beta(EOpera.MuriSostegnoNoSpostamenti) = 1.0F


            _prj.CoefficientiSismici.SLO_kh(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLO_beta(EOpera.MuriSostegnoNoSpostamenti), _prj.CoefficientiSismici.SLO_Amax))
            _prj.CoefficientiSismici.SLO_kv(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLO_kh(EOpera.MuriSostegnoNoSpostamenti)))
            _prj.CoefficientiSismici.SLD_kh(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLD_beta(EOpera.MuriSostegnoNoSpostamenti), _prj.CoefficientiSismici.SLD_Amax))
            _prj.CoefficientiSismici.SLD_kv(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLD_kh(EOpera.MuriSostegnoNoSpostamenti)))
            _prj.CoefficientiSismici.SLV_kh(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLV_beta(EOpera.MuriSostegnoNoSpostamenti), _prj.CoefficientiSismici.SLV_Amax))
            _prj.CoefficientiSismici.SLV_kv(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLV_kh(EOpera.MuriSostegnoNoSpostamenti)))
            _prj.CoefficientiSismici.SLC_kh(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLC_beta(EOpera.MuriSostegnoNoSpostamenti), _prj.CoefficientiSismici.SLC_Amax))
            _prj.CoefficientiSismici.SLC_kv(EOpera.MuriSostegnoNoSpostamenti) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLC_kh(EOpera.MuriSostegnoNoSpostamenti)))
        End If
        ' Same as MuriSostegno but with the "SP" bands, which give category A slightly different
        ' betas in the 0.1–0.4 range.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.StabilitaPendiiFondazioni) Then
            _prj.CoefficientiSismici.SLO_beta(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloBeta(Cat, "SP", _prj.CoefficientiSismici.SLO_ag * g))
            _prj.CoefficientiSismici.SLD_beta(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloBeta(Cat, "SP", _prj.CoefficientiSismici.SLD_ag * g))
            _prj.CoefficientiSismici.SLV_beta(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloBeta(Cat, "SP", _prj.CoefficientiSismici.SLV_ag * g))
            _prj.CoefficientiSismici.SLC_beta(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloBeta(Cat, "SP", _prj.CoefficientiSismici.SLC_ag * g))

            _prj.CoefficientiSismici.SLO_kh(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLO_beta(EOpera.StabilitaPendiiFondazioni), _prj.CoefficientiSismici.SLO_Amax))
            _prj.CoefficientiSismici.SLO_kv(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLO_kh(EOpera.StabilitaPendiiFondazioni)))
            _prj.CoefficientiSismici.SLD_kh(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLD_beta(EOpera.StabilitaPendiiFondazioni), _prj.CoefficientiSismici.SLD_Amax))
            _prj.CoefficientiSismici.SLD_kv(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLD_kh(EOpera.StabilitaPendiiFondazioni)))
            _prj.CoefficientiSismici.SLV_kh(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLV_beta(EOpera.StabilitaPendiiFondazioni), _prj.CoefficientiSismici.SLV_Amax))
            _prj.CoefficientiSismici.SLV_kv(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLV_kh(EOpera.StabilitaPendiiFondazioni)))
            _prj.CoefficientiSismici.SLC_kh(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLC_beta(EOpera.StabilitaPendiiFondazioni), _prj.CoefficientiSismici.SLC_Amax))
            _prj.CoefficientiSismici.SLC_kv(EOpera.StabilitaPendiiFondazioni) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLC_kh(EOpera.StabilitaPendiiFondazioni)))

        End If
        ' Fixed betas: SLO and SLC are 0, so their kh and kv come out 0. Only SLD (0.47) and SLV
        ' (0.38) produce nonzero coefficients.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.MuriSostegno2018) Then
            _prj.CoefficientiSismici.SLO_beta(EOpera.MuriSostegno2018) = 0.0F
            _prj.CoefficientiSismici.SLD_beta(EOpera.MuriSostegno2018) = 0.47F
            _prj.CoefficientiSismici.SLV_beta(EOpera.MuriSostegno2018) = 0.38F
            _prj.CoefficientiSismici.SLC_beta(EOpera.MuriSostegno2018) = 0.0F

            _prj.CoefficientiSismici.SLO_kh(EOpera.MuriSostegno2018) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLO_beta(EOpera.MuriSostegno2018), _prj.CoefficientiSismici.SLO_Amax))
            _prj.CoefficientiSismici.SLO_kv(EOpera.MuriSostegno2018) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLO_kh(EOpera.MuriSostegno2018)))
            _prj.CoefficientiSismici.SLD_kh(EOpera.MuriSostegno2018) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLD_beta(EOpera.MuriSostegno2018), _prj.CoefficientiSismici.SLD_Amax))
            _prj.CoefficientiSismici.SLD_kv(EOpera.MuriSostegno2018) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLD_kh(EOpera.MuriSostegno2018)))
            _prj.CoefficientiSismici.SLV_kh(EOpera.MuriSostegno2018) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLV_beta(EOpera.MuriSostegno2018), _prj.CoefficientiSismici.SLV_Amax))
            _prj.CoefficientiSismici.SLV_kv(EOpera.MuriSostegno2018) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLV_kh(EOpera.MuriSostegno2018)))
            _prj.CoefficientiSismici.SLC_kh(EOpera.MuriSostegno2018) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLC_beta(EOpera.MuriSostegno2018), _prj.CoefficientiSismici.SLC_Amax))
            _prj.CoefficientiSismici.SLC_kv(EOpera.MuriSostegno2018) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLC_kh(EOpera.MuriSostegno2018)))

        End If
        ' Uses the same fixed beta set as MuriSostegno2018.
        If _prj.CoefficientiSismici.CalcoloAbilitato(EOpera.FrontiScavoRilevati) Then
            _prj.CoefficientiSismici.SLO_beta(EOpera.FrontiScavoRilevati) = 0.0F
            _prj.CoefficientiSismici.SLD_beta(EOpera.FrontiScavoRilevati) = 0.47F
            _prj.CoefficientiSismici.SLV_beta(EOpera.FrontiScavoRilevati) = 0.38F
            _prj.CoefficientiSismici.SLC_beta(EOpera.FrontiScavoRilevati) = 0.0F

            _prj.CoefficientiSismici.SLO_kh(EOpera.FrontiScavoRilevati) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLO_beta(EOpera.FrontiScavoRilevati), _prj.CoefficientiSismici.SLO_Amax))
            _prj.CoefficientiSismici.SLO_kv(EOpera.FrontiScavoRilevati) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLO_kh(EOpera.FrontiScavoRilevati)))
            _prj.CoefficientiSismici.SLD_kh(EOpera.FrontiScavoRilevati) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLD_beta(EOpera.FrontiScavoRilevati), _prj.CoefficientiSismici.SLD_Amax))
            _prj.CoefficientiSismici.SLD_kv(EOpera.FrontiScavoRilevati) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLD_kh(EOpera.FrontiScavoRilevati)))
            _prj.CoefficientiSismici.SLV_kh(EOpera.FrontiScavoRilevati) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLV_beta(EOpera.FrontiScavoRilevati), _prj.CoefficientiSismici.SLV_Amax))
            _prj.CoefficientiSismici.SLV_kv(EOpera.FrontiScavoRilevati) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLV_kh(EOpera.FrontiScavoRilevati)))
            _prj.CoefficientiSismici.SLC_kh(EOpera.FrontiScavoRilevati) = CSng(CalcoloKh(_prj.CoefficientiSismici.SLC_beta(EOpera.FrontiScavoRilevati), _prj.CoefficientiSismici.SLC_Amax))
            _prj.CoefficientiSismici.SLC_kv(EOpera.FrontiScavoRilevati) = CSng(CalcoloABSKv(_prj.CoefficientiSismici.SLC_kh(EOpera.FrontiScavoRilevati)))

        End If
    End Sub

    ''' <summary>
    ''' Expects amax in m/s² and returns a dimensionless coefficient. A beta of 0 gives 0 whatever
    ''' the acceleration.
    ''' </summary>
    Public Function CalcoloKh(ByVal beta_ As Double, ByVal amax_ As Double) As Double
        Return (beta_ * amax_) / 9.806
    End Function

    ''' <summary>
    ''' The vertical coefficient is always half the horizontal one and keeps its sign.
    ''' </summary>
    Public Function CalcoloABSKv(ByVal Kh_ As Double) As Double
        Return 0.5 * Kh_
    End Function

    ''' <summary>
    ''' The product of the stratigraphic factor, the topographic factor and the ground acceleration,
    ''' returned in the same unit as A_g.
    ''' </summary>
    Public Function CalcoloAmax(ByVal S_s As Double, ByVal S_t As Double, ByVal A_g As Double) As Double
        Return S_s * S_t * A_g
    End Function

    ''' <summary>
    ''' A_g arrives in m/s² and is divided by 9.81 to get a fraction of g. The bands (≤0.1, 0.1–0.2,
    ''' 0.2–0.4, &gt;0.4) are disjoint, so at most one assignment applies. A ConAn other than "SP"
    ''' or "OS" leaves BETA at its default 0.
    ''' </summary>
    Public Function CalcoloBeta(ByVal CatSoil As String, ByVal ConAn As String, ByVal A_g As Double) As Double

        Dim BETA As Double
        Dim Ag_g As Double = A_g / 9.81

        If ConAn = "SP2018" Then

        End If

        If ConAn = "SP" Then


            ' Above 0.4 g, beta is 1 regardless of subsoil category.
            If Ag_g > 0.4 Then BETA = 1
            If (Ag_g > 0.2) And (Ag_g <= 0.4) Then
                If CatSoil = "A" Then
                    BETA = 0.3
                Else
                    BETA = 0.28
                End If
            End If
            If (Ag_g > 0.1) And (Ag_g <= 0.2) Then
                If CatSoil = "A" Then
                    BETA = 0.27
                Else
                    BETA = 0.24
                End If
            End If
            If Ag_g <= 0.1 Then
                If CatSoil = "A" Then
                    BETA = 0.2
                Else
                    BETA = 0.2
                End If
            End If


        ElseIf ConAn = "OS" Then
            ' In the OS table, category only changes the result in the two lowest bands. For
            ' example, 0.08 g gives 0.2 for A and 0.18 otherwise.
            If Ag_g > 0.4 Then BETA = 1
            If (Ag_g > 0.2) And (Ag_g <= 0.4) Then
                If CatSoil = "A" Then
                    BETA = 0.31
                Else
                    BETA = 0.31
                End If
            End If
            If (Ag_g > 0.1) And (Ag_g <= 0.2) Then
                If CatSoil = "A" Then
                    BETA = 0.29
                Else
                    BETA = 0.24
                End If
            End If
            If Ag_g <= 0.1 Then
                If CatSoil = "A" Then
                    BETA = 0.2
                Else
                    BETA = 0.18
                End If
            End If
        End If

        Return BETA
    End Function

    ''' <summary>
    ''' Inputs are checked in this order: H &gt; 50 and us &gt; 0.3 each return 0 at once. Otherwise
    ''' kh = max(alfa·beta, 0.2) · amax / g, and the beta used is copied to Betac. On Error Resume
    ''' Next lets any failing statement be skipped, so the function continues with whatever values
    ''' it has.
    ''' </summary>
    Public Function Calcolo_Kh(ByVal amax As Double, ByVal CatS As String, ByVal H As Double, ByVal us As Double, ByVal g As Double, ByVal calcoloBeta As EOpera, ByRef Betac As Double) As Double
        On Error Resume Next
        ' Rounding first means the range checks and the beta curves see three decimals; e.g. us =
        ' 0.0504 is treated as 0.05.
        us = Math.Round(us, 3)
        If H > 50 Then
            Me.ErrorProvider1.SetIconAlignment(Me.C1TextBoxHParatia, ErrorIconAlignment.BottomLeft)
            Me.ErrorProvider1.SetIconPadding(Me.C1TextBoxHParatia, 25)
            Me.ErrorProvider1.SetError(Me.C1TextBoxHParatia, "Attenzione H deve essere inferiore a 50 m")
            Return 0
        Else
            ' Clearing the message on a valid value keeps a warning from an earlier call from
            ' staying on screen.
            Me.ErrorProvider1.SetError(Me.C1TextBoxHParatia, String.Empty)
        End If
        If us > 0.3 Then
            Me.ErrorProvider1.SetIconAlignment(Me.C1TextBoxUs, ErrorIconAlignment.BottomLeft)
            Me.ErrorProvider1.SetIconPadding(Me.C1TextBoxUs, 25)
            Me.ErrorProvider1.SetError(Me.C1TextBoxUs, "Attenzione us deve essere inferiore a 0.3 m")
            Return 0
        Else
            Me.ErrorProvider1.SetError(Me.C1TextBoxUs, String.Empty)
        End If
        Dim kh_ As Double
        Dim alfa As Double = CalcoloAlfa(CatS, H)

        Dim beta As Double
        ' For any other EOpera value, beta stays 0, so alfa·beta is 0 and the 0.2 floor applies.
        If calcoloBeta = EOpera.PAratie2018 Then
            beta = CalcoloBeta2018(us)
        ElseIf calcoloBeta = EOpera.PAratie Then
            beta = CalcoloBeta2008(us)
        End If

        ' This check only warns and does not stop the calculation. It also overwrites the cleared
        ' state set a few lines above for the same text box; e.g. H = 20 allows us up to 0.1
        ' without a warning.
        If us > 0.005 * H Then
            Me.ErrorProvider1.SetIconAlignment(Me.C1TextBoxUs, ErrorIconAlignment.BottomLeft)
            Me.ErrorProvider1.SetIconPadding(Me.C1TextBoxUs, 25)
            Me.ErrorProvider1.SetError(Me.C1TextBoxUs, "Attenzione us>=0.005H")
        Else
            Me.ErrorProvider1.SetError(Me.C1TextBoxUs, String.Empty)
        End If
        ' The product is floored at 0.2. Example: category C, H = 20 gives alfa ≈ 0.739, us = 0.05
        ' on the 2008 curve gives beta = 0.4625, product ≈ 0.342 > 0.2, so with amax = 1.765 and g
        ' = 9.80665, kh ≈ 0.0615.
        If alfa * beta <= 0.2 Then
            kh_ = (0.2 * amax) / g
        Else
            kh_ = (alfa * beta * amax) / g
        End If
        Betac = beta
        Return kh_
    End Function
    ''' <summary>
    ''' Returns a height reduction factor between 0.3 and 1. Any category other than B, C or D (E,
    ''' S1, S2) keeps the default 1.
    ''' </summary>
    Private Function CalcoloAlfa(ByVal Cat As String, ByVal H As Double) As Double

        On Error Resume Next

        Dim Alfa As Double
        Dim Ha As Double = 16.25
        Dim Hb As Double = 8.125
        Dim Hc As Double = 40
        Dim Hd As Double = 4.375
        Dim He As Double = 20

        Alfa = 1

        Select Case Cat
            Case "A"
                Alfa = 1
            Case "B"
                ' For B, alfa falls linearly from 1 at Ha to 0.4 at H = 50, the largest H that
                ' Calcolo_Kh accepts; e.g. H = 33.125 gives 0.7.
                If H <= Ha Then
                    Alfa = 1
                Else
                    Alfa = 1 - 0.6 / (50 - Ha) * (H - Ha)
                End If
            Case "C"
                ' For C, alfa falls linearly from 1 at Hb to 0.3 at Hc and is held there beyond. H
                ' = 20 gives 1 − 0.7/31.875 × 11.875 ≈ 0.739.
                If H <= Hb Then
                    Alfa = 1
                ElseIf H >= Hc Then
                    Alfa = 0.3
                Else
                    Alfa = 1 - 0.7 / (Hc - Hb) * (H - Hb)
                End If
            Case "D"
                ' D follows the same shape on a shorter span, from Hd to He; e.g. H = 12.1875
                ' gives 0.65.
                If H <= Hd Then
                    Alfa = 1
                ElseIf H >= He Then
                    Alfa = 0.3
                Else
                    Alfa = 1 - 0.7 / (He - Hd) * (H - Hd)
                End If

        End Select

        Return Alfa
    End Function
    ''' <summary>
    ''' Log-linear curve in us. For example, us = 0.1 gives −0.311 × (−1) + 0.209 = 0.52 and us =
    ''' 0.01 gives 0.831. The us = 0 case is handled separately because Log10(0) is negative
    ''' infinity.
    ''' </summary>
    Private Function CalcoloBeta2018(ByVal us As Double) As Double
        ''ilog 10(x) = ln x /ln 10
        Dim logUs
        ' Declared without a type, so logUs and BETA are Object. The result is rounded to three
        ' decimals on return.
        Dim BETA
        If us = 0 Then
            BETA = 1
        ElseIf us <= 0.3 Then
            logUs = Math.Log10(us)
            BETA = (-0.311) * logUs + 0.209
        End If
        CalcoloBeta2018 = Math.Round(BETA, 3)

    End Function

    ''' <summary>
    ''' Piecewise-linear interpolation over seven (us, beta) points held in 1-based arrays with slot
    ''' 0 unused. Any us above 0.3, or not inside any segment, returns 1.
    ''' </summary>
    Private Function CalcoloBeta2008(ByVal us As Double) As Double
        On Error Resume Next

        Dim i As Integer
        Dim j As Integer
        Dim Nbeta As Double
        Dim X As Double
        Dim XX() As Double
        Dim YY() As Double
        Nbeta = 6
        ' ReDim takes the upper bound, so Nbeta + 1 = 7 makes indices 0 to 7 and leaves room for
        ' seven points starting at 1.
        ReDim XX(Nbeta + 1)
        ReDim YY(Nbeta + 1)

        XX(1) = 0
        YY(1) = 1

        XX(2) = 0.01
        YY(2) = 0.7

        XX(3) = 0.02
        YY(3) = 0.6

        XX(4) = 0.04
        YY(4) = 0.5

        XX(5) = 0.06
        YY(5) = 0.425

        XX(6) = 0.16
        YY(6) = 0.325

        XX(7) = 0.3
        YY(7) = 0.2

        Dim BETA As Double
        BETA = 1

        If us <= 0.3 Then

            ' Checks segments 1–2 through 6–7 in order. A us equal to a shared breakpoint matches
            ' the earlier segment, which gives the same value there. Example: us = 0.05 lies in
            ' 0.04–0.06, so beta = 0.5 + (−0.075/0.02) × 0.01 = 0.4625.
            For j = 1 To Nbeta
                If us >= XX(j) And us <= XX(j + 1) Then
                    BETA = YY(j) + (YY(j + 1) - YY(j)) / (XX(j + 1) - XX(j)) * (us - XX(j))
                    Exit For
                End If
            Next j

        End If

        CalcoloBeta2008 = BETA

    End Function

End Class
