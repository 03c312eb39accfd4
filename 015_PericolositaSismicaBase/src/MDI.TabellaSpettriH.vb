' Builds a 5×15 grid of strings and a matching grid of alignments. Together they tabulate the
' horizontal elastic spectrum parameters for the rows SLO, SLD, SLV and SLC. Row 0 holds the
' column headers and rows 1 to 4 hold one limit state each. Column 0 holds the row label and
' columns 1 to 14 hold numbers. The numbers come from three parts of _prj: PuntoSismico supplies
' cu, ag, F0 and Tc*, CoefficientiSismici supplies Ss, Cc and St, and OutSpettroElastico supplies
' the remaining horizontal spectrum values. EnumAlign comes from the imported report namespace.
Imports Dormeto.Report.ClassPrintReport

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Both arguments are ByRef and are reallocated here, so the caller's variables end up pointing
    ''' at new arrays. Cell M(0, 0) is never assigned and stays Nothing, leaving the top-left corner
    ''' of the grid empty.
    ''' </summary>
    Private Sub getMSpettriH(ByRef M As String(,), ByRef Align As EnumAlign(,))

        ' ReDim without Preserve throws away any earlier content. Upper bounds of 4 and 14 give 5
        ' rows (indices 0..4) and 15 columns (indices 0..14).
        ReDim M(4, 14)
        ' Align must have the same shape as M, because each text cell M(r, c) reads its alignment
        ' from Align(r, c).
        ReDim Align(4, 14)

        ' The cu header has no unit line. Every other header appends vbCrLf and a bracketed unit,
        ' so those headers span two lines.
        M(0, 1) = "cu"
        Align(0, 1) = EnumAlign.Center
        M(0, 2) = "ag" & vbCrLf & "[g]"
        Align(0, 2) = EnumAlign.Center
        M(0, 3) = "F0" & vbCrLf & "[-]"
        Align(0, 3) = EnumAlign.Center
        M(0, 4) = "Tc*" & vbCrLf & "[s]"
        Align(0, 4) = EnumAlign.Center
        M(0, 5) = "Ss" & vbCrLf & "[-]"
        Align(0, 5) = EnumAlign.Center
        M(0, 6) = "Cc" & vbCrLf & "[-]"
        Align(0, 6) = EnumAlign.Center
        M(0, 7) = "St" & vbCrLf & "[-]"
        Align(0, 7) = EnumAlign.Center
        M(0, 8) = "S" & vbCrLf & "[-]"
        Align(0, 8) = EnumAlign.Center
        ' ChrW turns the numeric code held in _Eta into a single header character.
        M(0, 9) = ChrW(_Eta) & vbCrLf & "[-]"
        Align(0, 9) = EnumAlign.Center
        M(0, 10) = "TB" & vbCrLf & "[s]"
        Align(0, 10) = EnumAlign.Center
        M(0, 11) = "TC" & vbCrLf & "[s]"
        Align(0, 11) = EnumAlign.Center
        M(0, 12) = "TD" & vbCrLf & "[s]"
        Align(0, 12) = EnumAlign.Center
        M(0, 13) = "Se(0)" & vbCrLf & "[g]"
        Align(0, 13) = EnumAlign.Center
        M(0, 14) = "Se(TB)" & vbCrLf & "[g]"
        Align(0, 14) = EnumAlign.Center

        'SLO
        M(1, 0) = "SLO"
        ' Row labels use Justify while every numeric cell uses Right, so the numbers line up on
        ' their last digit.
        Align(1, 0) = EnumAlign.Justify

        ' cu is not stored per limit state, so the same value appears in all four rows. It is the
        ' only value formatted with one decimal. For example, 1 becomes "1.0", while the other
        ' columns would show 0.1234 as "0.123". ToString without a culture uses the current
        ' culture's decimal separator.
        M(1, 1) = _prj.PuntoSismico.Cu.ToString("0.0")
        Align(1, 1) = EnumAlign.Right
        ' Columns 2 to 4 read the sub-object of PuntoSismico whose name matches the row label.
        M(1, 2) = _prj.PuntoSismico.SLO.Ag.ToString("0.000")
        Align(1, 2) = EnumAlign.Right
        M(1, 3) = _prj.PuntoSismico.SLO.F0.ToString("0.000")
        Align(1, 3) = EnumAlign.Right
        M(1, 4) = _prj.PuntoSismico.SLO.Tc_star.ToString("0.000")
        Align(1, 4) = EnumAlign.Right
        ' Columns 5 to 7 read CoefficientiSismici fields prefixed with the row's label.
        M(1, 5) = _prj.CoefficientiSismici.SLO_Ss.ToString("0.000")
        Align(1, 5) = EnumAlign.Right
        M(1, 6) = _prj.CoefficientiSismici.SLO_Cc.ToString("0.000")
        Align(1, 6) = EnumAlign.Right
        M(1, 7) = _prj.CoefficientiSismici.SLO_St.ToString("0.000")
        Align(1, 7) = EnumAlign.Right
        ' Columns 8 to 14 read the OutSpettroElastico fields ending in _hor, again selected by the
        ' row prefix.
        M(1, 8) = _prj.OutSpettroElastico.SLO_S_hor.ToString("0.000")
        Align(1, 8) = EnumAlign.Right
        M(1, 9) = _prj.OutSpettroElastico.SLO_eta_hor.ToString("0.000")
        Align(1, 9) = EnumAlign.Right
        M(1, 10) = _prj.OutSpettroElastico.SLO_TB_hor.ToString("0.000")
        Align(1, 10) = EnumAlign.Right
        M(1, 11) = _prj.OutSpettroElastico.SLO_TC_hor.ToString("0.000")
        Align(1, 11) = EnumAlign.Right
        M(1, 12) = _prj.OutSpettroElastico.SLO_TD_hor.ToString("0.000")
        Align(1, 12) = EnumAlign.Right
        M(1, 13) = _prj.OutSpettroElastico.SLO_se_0_hor.ToString("0.000")
        Align(1, 13) = EnumAlign.Right
        M(1, 14) = _prj.OutSpettroElastico.SLO_se_TB_hor.ToString("0.000")
        Align(1, 14) = EnumAlign.Right

        'SLD
        M(2, 0) = "SLD"
        ' The SLD row repeats the SLO column layout exactly. Any change to column order must be
        ' made in the header row and in all four data rows together.
        Align(2, 0) = EnumAlign.Justify

        M(2, 1) = _prj.PuntoSismico.Cu.ToString("0.0")
        Align(2, 1) = EnumAlign.Right
        M(2, 2) = _prj.PuntoSismico.SLD.Ag.ToString("0.000")
        Align(2, 2) = EnumAlign.Right
        M(2, 3) = _prj.PuntoSismico.SLD.F0.ToString("0.000")
        Align(2, 3) = EnumAlign.Right
        M(2, 4) = _prj.PuntoSismico.SLD.Tc_star.ToString("0.000")
        Align(2, 4) = EnumAlign.Right
        M(2, 5) = _prj.CoefficientiSismici.SLD_Ss.ToString("0.000")
        Align(2, 5) = EnumAlign.Right
        M(2, 6) = _prj.CoefficientiSismici.SLD_Cc.ToString("0.000")
        Align(2, 6) = EnumAlign.Right
        M(2, 7) = _prj.CoefficientiSismici.SLD_St.ToString("0.000")
        Align(2, 7) = EnumAlign.Right
        M(2, 8) = _prj.OutSpettroElastico.SLD_S_hor.ToString("0.000")
        Align(2, 8) = EnumAlign.Right
        M(2, 9) = _prj.OutSpettroElastico.SLD_eta_hor.ToString("0.000")
        Align(2, 9) = EnumAlign.Right
        M(2, 10) = _prj.OutSpettroElastico.SLD_TB_hor.ToString("0.000")
        Align(2, 10) = EnumAlign.Right
        M(2, 11) = _prj.OutSpettroElastico.SLD_TC_hor.ToString("0.000")
        Align(2, 11) = EnumAlign.Right
        M(2, 12) = _prj.OutSpettroElastico.SLD_TD_hor.ToString("0.000")
        Align(2, 12) = EnumAlign.Right
        M(2, 13) = _prj.OutSpettroElastico.SLD_se_0_hor.ToString("0.000")
        Align(2, 13) = EnumAlign.Right
        M(2, 14) = _prj.OutSpettroElastico.SLD_se_TB_hor.ToString("0.000")
        Align(2, 14) = EnumAlign.Right


        'SLV
        M(3, 0) = "SLV"
        ' The SLV row follows the same column mapping as SLO, switching to the SLV-prefixed
        ' fields.
        Align(3, 0) = EnumAlign.Justify

        M(3, 1) = _prj.PuntoSismico.Cu.ToString("0.0")
        Align(3, 1) = EnumAlign.Right
        M(3, 2) = _prj.PuntoSismico.SLV.Ag.ToString("0.000")
        Align(3, 2) = EnumAlign.Right
        M(3, 3) = _prj.PuntoSismico.SLV.F0.ToString("0.000")
        Align(3, 3) = EnumAlign.Right
        M(3, 4) = _prj.PuntoSismico.SLV.Tc_star.ToString("0.000")
        Align(3, 4) = EnumAlign.Right
        M(3, 5) = _prj.CoefficientiSismici.SLV_Ss.ToString("0.000")
        Align(3, 5) = EnumAlign.Right
        M(3, 6) = _prj.CoefficientiSismici.SLV_Cc.ToString("0.000")
        Align(3, 6) = EnumAlign.Right
        M(3, 7) = _prj.CoefficientiSismici.SLV_St.ToString("0.000")
        Align(3, 7) = EnumAlign.Right
        M(3, 8) = _prj.OutSpettroElastico.SLV_S_hor.ToString("0.000")
        Align(3, 8) = EnumAlign.Right
        M(3, 9) = _prj.OutSpettroElastico.SLV_eta_hor.ToString("0.000")
        Align(3, 9) = EnumAlign.Right
        M(3, 10) = _prj.OutSpettroElastico.SLV_TB_hor.ToString("0.000")
        Align(3, 10) = EnumAlign.Right
        M(3, 11) = _prj.OutSpettroElastico.SLV_TC_hor.ToString("0.000")
        Align(3, 11) = EnumAlign.Right
        M(3, 12) = _prj.OutSpettroElastico.SLV_TD_hor.ToString("0.000")
        Align(3, 12) = EnumAlign.Right
        M(3, 13) = _prj.OutSpettroElastico.SLV_se_0_hor.ToString("0.000")
        Align(3, 13) = EnumAlign.Right
        M(3, 14) = _prj.OutSpettroElastico.SLV_se_TB_hor.ToString("0.000")
        Align(3, 14) = EnumAlign.Right

        'SLC
        M(4, 0) = "SLC"
        ' SLC is row index 4, the first ReDim bound. Adding another row requires raising that
        ' bound in both ReDim statements.
        Align(4, 0) = EnumAlign.Justify

        M(4, 1) = _prj.PuntoSismico.Cu.ToString("0.0")
        Align(4, 1) = EnumAlign.Right
        M(4, 2) = _prj.PuntoSismico.SLC.Ag.ToString("0.000")
        Align(4, 2) = EnumAlign.Right
        M(4, 3) = _prj.PuntoSismico.SLC.F0.ToString("0.000")
        Align(4, 3) = EnumAlign.Right
        M(4, 4) = _prj.PuntoSismico.SLC.Tc_star.ToString("0.000")
        Align(4, 4) = EnumAlign.Right
        M(4, 5) = _prj.CoefficientiSismici.SLC_Ss.ToString("0.000")
        Align(4, 5) = EnumAlign.Right
        M(4, 6) = _prj.CoefficientiSismici.SLC_Cc.ToString("0.000")
        Align(4, 6) = EnumAlign.Right
        M(4, 7) = _prj.CoefficientiSismici.SLC_St.ToString("0.000")
        Align(4, 7) = EnumAlign.Right
        M(4, 8) = _prj.OutSpettroElastico.SLC_S_hor.ToString("0.000")
        Align(4, 8) = EnumAlign.Right
        M(4, 9) = _prj.OutSpettroElastico.SLC_eta_hor.ToString("0.000")
        Align(4, 9) = EnumAlign.Right
        M(4, 10) = _prj.OutSpettroElastico.SLC_TB_hor.ToString("0.000")
        Align(4, 10) = EnumAlign.Right
        M(4, 11) = _prj.OutSpettroElastico.SLC_TC_hor.ToString("0.000")
        Align(4, 11) = EnumAlign.Right
        M(4, 12) = _prj.OutSpettroElastico.SLC_TD_hor.ToString("0.000")
        Align(4, 12) = EnumAlign.Right
        M(4, 13) = _prj.OutSpettroElastico.SLC_se_0_hor.ToString("0.000")
        Align(4, 13) = EnumAlign.Right
        ' Column 14 is the second ReDim bound. Adding a column means enlarging both arrays and
        ' filling the new cell in every row, header included.
        M(4, 14) = _prj.OutSpettroElastico.SLC_se_TB_hor.ToString("0.000")
        Align(4, 14) = EnumAlign.Right

    End Sub

End Class
