Namespace Global.LiquiterCore
    ''' <summary>
    ''' Simplified liquefaction procedures from SPT blow counts. Stresses in kPa, amax in g,
    ''' depths in m. Each gives the resistance (CRR), the seismic demand (CSR) and their ratio, the
    ''' safety factor.
    ''' </summary>
    Public Class CMethodNSPT

        ''' <summary>Seed and Idriss (NCEER, Youd et al. 2001): (N1)60 corrected for energy, borehole, rods and sampler.</summary>
        Public Sub SeedIdriss(ByVal sv As Single, ByVal sve As Single, ByVal N As Single, ByVal FC As Single, ByVal amax As Single, ByVal M As Single,
                              ByVal Validita As ValiditaMetodoSeedIdriss, ByVal z As Single, ByVal MSF As Single,
                              ByRef CN As Single, ByRef rd As Single, ByRef CRR As Single, ByRef CSR As Single, ByRef FS As Single,
                              ByRef N160 As Single, ByRef N160cs As Single, ByVal CE As Single, ByVal CB As Single, ByVal CR As Single, ByVal CS As Single)
            ' CMethodFC.CN gives (100/s'v)^0.5 capped at 1.7, and 0 for s'v of 0 or less, which
            ' then makes N160 0; s'v 50 gives 1.414.
            CN = CMethodFC.CN(sve)
            N160 = N * CN * CE * CB * CR * CS
            ' The clean-sand option keeps N160 as is; otherwise alfa + beta N160 by fines content,
            ' e.g. FC 15 gives alfa 2.50 and beta 1.048, so N160 10 becomes 12.98.
            N160cs = If(Validita = ValiditaMetodoSeedIdriss.Valido_per_sabbie_pulite, N160, CMethodFC.N160cs(N160, FC))
            rd = CMethodFC.RdLiaoWhitman(z)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CRR = CMethodFC.CRR75(N160cs)
            ' CRR75 gives 0 from 30 blows on; FS 0 then stands for a zero CSR or CRR, not for a
            ' failing step.
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
        End Sub

        ''' <summary>Idriss and Boulanger (2008): stress-dependent CN, fines correction, rd(z, M), K-sigma, CRR for M 7.5 and 1 atm.</summary>
        Public Sub Boulanger_Idriss(ByVal sv As Single, ByVal sve As Single, ByVal N As Single, ByVal FC As Single, ByVal amax As Single, ByVal M As Single,
                                    ByVal Validita As ValiditaMetodoSeedIdriss, ByVal z As Single, ByVal MSF As Single,
                                    ByRef N160cs As Single, ByRef N160 As Single, ByRef rd As Single, ByRef CRR As Single, ByRef CSR As Single, ByRef FS As Single)
            Dim dN As Double = 0
            ' dN stays 0 only with the clean-sand option and FC of 0 or less; the 0.01 keeps FC 0
            ' from dividing by zero, and FC 20 gives dN about 4.48.
            If Validita <> ValiditaMetodoSeedIdriss.Valido_per_sabbie_pulite Or FC > 0 Then
                dN = Math.Exp(1.63 + 9.7 / (FC + 0.01) - (15.7 / (FC + 0.01)) ^ 2)
            End If
            ' The exponent depends on (N1)60cs, which depends on n1, so ten fixed passes refine
            ' both from n1 = N; clamping (N1)60cs to 0..46 keeps the exponent between 0.784 and
            ' about 0.263.
            Dim n1 As Double = N
            For k = 1 To 10
                Dim alfa As Double = 0.784 - 0.0768 * Math.Sqrt(Math.Min(46, Math.Max(0, n1 + dN)))
                n1 = N * Math.Min(1.7, (100 / sve) ^ alfa)
            Next
            N160 = CSng(n1)
            N160cs = CSng(n1 + dN)
            ' Here rd depends on both depth and magnitude, unlike the Liao and Whitman curve of
            ' the other methods.
            Dim a As Double = -1.012 - 1.126 * Math.Sin(z / 11.73 + 5.133)
            Dim b As Double = 0.106 + 0.118 * Math.Sin(z / 11.28 + 5.142)
            rd = CSng(Math.Exp(a + b * M))
            ' Ksig is 1 at s'v 100 kPa, below 1 above it and up to 1.1 below it.
            Dim Csig As Double = Math.Min(0.3, 1 / (18.9 - 2.55 * Math.Sqrt(Math.Min(37, N160cs))))
            Dim Ksig As Double = Math.Min(1.1, 1 - Csig * Math.Log(sve / 100))
            ' MSF and Ksig divide the demand instead of multiplying the resistance, so FS is a
            ' plain CRR/CSR; an MSF of 0 or less counts as 1.
            CSR = CSng(0.65 * amax * sv / sve * rd / If(MSF > 0, MSF, 1) / Ksig)
            Dim x As Double = N160cs
            ' From (N1)60cs 37.5 on CRR is fixed at 2; below it the exponential is always
            ' positive.
            CRR = If(x >= 37.5, 2.0F, CSng(Math.Exp(x / 14.1 + (x / 126) ^ 2 - (x / 23.6) ^ 3 + (x / 25.4) ^ 4 - 2.8)))
            FS = If(CSR > 0, CRR / CSR, 0)
        End Sub

        ''' <summary>
        ''' Iwasaki et al. (1978): R = 0.0882 (N / (s'v/98 + 0.7))^0.5 + R2(D50), L = amax sv/s'v rd with
        ''' rd = 1 - 0.015 z, FL = R / L, index (1 - FL)(10 - 0.5 z) and its risk class.
        ''' </summary>
        Public Sub Iwasaki_Alii(ByVal sve As Single, ByVal sv As Single, ByVal amax As Single, ByVal N As Single, ByVal D50 As Single, ByVal M As Single,
                                ByVal MSF As Single, ByVal FSnormativa As Single, ByVal z As Single,
                                ByRef L As Single, ByRef rd As Single, ByRef FL As Single, ByRef Titolo As Object,
                                ByRef IndiceLiquefazione As Single, ByRef Rischio As String, ByRef Nota As String, ByRef R As Single)
            Dim R2 As Double
            ' The middle branch is 0 at D50 0.35 and meets the outer values at the bounds: about
            ' 0.19 at 0.05 and -0.053 at 0.6.
            If D50 <= 0.05 Then
                R2 = 0.19
            ElseIf D50 <= 0.6 Then
                R2 = 0.225 * Math.Log10(0.35 / D50)
            Else
                R2 = -0.05
            End If
            R = CSng(0.0882 * Math.Sqrt(N / (sve / 98 + 0.7)) + R2)
            rd = CSng(1 - 0.015 * z)
            L = CSng(amax * sv / sve * rd)
            ' With L not positive FL is 0, which the index, verdict and risk below all read as not
            ' liquefying.
            FL = If(L > 0, R / L, 0)
            ' The index counts only 0 < FL < 1 at depths up to 20, and Rischio classes this single
            ' step's value.
            IndiceLiquefazione = CMethodFC.IndiceLiquefazione(FL, z)
            Nota = CMethodFC.Suscettibilita(FL, FSnormativa)
            Rischio = CMethodFC.Rischio(IndiceLiquefazione)
        End Sub

        ''' <summary>
        ''' Tokimatsu and Yoshimi (1983): N1 = 1.7 N / (s'v/98 + 0.7), Na = N1 + dNf,
        ''' R = a Cr (16 Na^0.5 / 100 + (16 Na^0.5 / Cs)^14), demand 0.1 (M - 1) amax sv/s'v rd.
        ''' </summary>
        Public Sub Tokimatsu_Yoshimi(ByVal sv As Single, ByVal sve As Single, ByVal N As Single, ByVal FC As Single, ByVal amax As Single, ByVal M As Single,
                                     ByVal Validita As ValiditaTokimatsu_Yoshimi, ByVal z As Single,
                                     ByRef Na As Single, ByRef N1 As Single, ByRef R As Single, ByRef T As Single, ByRef rd As Single, ByRef FS As Single)
            N1 = CSng(1.7 * N / (sve / 98 + 0.7))
            Dim dNf As Single = 0
            ' The increment applies only with the silty-sand option; above FC 10 it is 0.1 FC + 4,
            ' so FC 20 adds 6.
            If Validita = ValiditaTokimatsu_Yoshimi.Sabbie_Limose Then dNf = If(FC > 10, 0.1F * FC + 4, If(FC > 5, FC - 5, 5))
            Na = N1 + dNf
            Dim s As Double = 16 * Math.Sqrt(Na)
            ' Na 16 gives s 64 and R = 0.2565 (0.64 + 0.8^14), about 0.175.
            R = CSng(0.45 * 0.57 * (s / 100 + (s / 80) ^ 14))
            rd = CSng(1 - 0.015 * z)
            ' 0.1 (M - 1) equals 0.65 at M 7.5, the factor the other methods use.
            T = CSng(0.1 * (M - 1) * amax * sv / sve * rd)
            FS = If(T > 0, R / T, 0)
        End Sub

        ''' <summary>Finn (NCEER SPT curve with the Idriss magnitude factor): CRR(N1)60 MSF against 0.65 amax sv/s'v rd.</summary>
        Public Sub FinnMethod(ByVal sv As Single, ByVal sve As Single, ByVal N As Short, ByVal amax As Single, ByVal M As Single, ByVal z As Single,
                              ByRef rd As Single, ByRef CRR As Single, ByRef CSR As Single, ByRef FS As Single)
            ' Only the overburden correction is applied, with no energy, rod or fines terms.
            Dim n1 As Single = N * CMethodFC.CN(sve)
            rd = CMethodFC.RdLiaoWhitman(z)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            ' The magnitude factor scales the resistance; from 30 blows on CRR is 0 and so is FS.
            CRR = CMethodFC.CRR75(n1) * New cMSF().MSF(M, MSFMETODI.MSF_IDRISS1990)
            FS = If(CSR > 0 And CRR > 0, CRR / CSR, 0)
        End Sub

        ''' <summary>
        ''' Cortè: equivalent cycles Neq from the magnitude, equivalent stress 0.65 amax sv rd,
        ''' resistance A Dr s'v (Dr from N after Gibbs and Holtz, A from Neq), their ratio the safety factor.
        ''' </summary>
        Public Sub CorteMethod(ByVal sv As Single, ByVal sve As Single, ByVal N As Single, ByVal D50 As Single, ByVal amax As Single, ByVal M As Single,
                               ByVal Tipo As Integer, ByVal z As Single,
                               ByRef Teq As Single, ByRef Tres As Single, ByRef Rapporto As Single, ByRef FS As Single, ByRef Ncicli As Single, ByRef A As Single)
            ' Each pass whose lower magnitude M exceeds overwrites Ncicli, capped at its segment's
            ' end, so the last such pass interpolates: M 7 gives 5, 10, then 11.67; M up to 5.25
            ' keeps 2.5, above 8.5 gives 26.
            Dim mm() As Single = {5.25, 6, 6.75, 7.5, 8.5}, nn() As Single = {2.5, 5, 10, 15, 26}
            Ncicli = nn(0)
            For i = 1 To 4
                If M > mm(i - 1) Then Ncicli = nn(i - 1) + (nn(i) - nn(i - 1)) * (Math.Min(M, mm(i)) - mm(i - 1)) / (mm(i) - mm(i - 1))
            Next
            ' A is 0.6 at 15 cycles and grows as Ncicli falls.
            A = CSng(0.6 * (Ncicli / 15) ^ -0.2)
            ' N 20 at s'v 100 gives (20/18.34)^0.5, about 1.04, so Dr is capped at 1.
            Dim Dr As Double = Math.Min(1, Math.Sqrt(N / (0.0234 * sve + 16)))
            ' The demand here is a stress, not a ratio; Rapporto only divides it by s'v and takes
            ' no part in FS.
            Teq = CSng(0.65 * amax * sv * CMethodFC.RdLiaoWhitman(z))
            Tres = CSng(A * Dr * sve)
            Rapporto = If(sve > 0, Teq / sve, 0)
            FS = If(Teq > 0, Tres / Teq, 0)
        End Sub

        ''' <summary>EC8 (EN 1998-5, Annex B): (N1)60 with energy ratio, fines correction, CSR 0.65 amax sv/s'v, MSF of Table B.1.</summary>
        Public Sub EC8_N160(ByVal amax As Single, ByVal FSnormativa As Single, ByVal sv As Single, ByVal sve As Single, ByVal Limo As Single, ByVal Argilla As Single,
                            ByVal N As Single, ByVal z As Single, ByVal amaxBedRock As Single, ByVal ER As Single, ByVal IPin As Object, ByVal M As Single, ByVal TipoSuolo As Object,
                            ByRef rd As Single, ByRef CNout As Single, ByRef CEout As Single, ByRef Validita As String,
                            ByRef CRR As Single, ByRef CSR As Single, ByRef FS As Single, ByRef IL As Single, ByRef N160 As Single, ByRef MSF As Single)
            ' This CN is bounded to 0.5..2, not capped at 1.7 as in CMethodFC.CN, and s'v 0 makes
            ' it 2.
            CNout = CSng(Math.Min(2, Math.Max(0.5, Math.Sqrt(100 / sve))))
            ' Above 1 the energy ratio is read as a percentage, up to 1 as a fraction, both
            ' against 60%: 72 or 0.72 give 1.2, 0 or less gives 1.
            CEout = If(ER > 0, If(ER > 1, ER / 60, ER / 0.6), 1)
            N160 = N * CNout * CEout
            rd = 1
            ' MSF is recomputed from Table B.1 and handed back whatever the caller passed; M 6.25
            ' gives 1.945.
            MSF = CMethodFC.MSFEC8(M)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CRR = CMethodFC.CRR75(CMethodFC.N160cs(N160, Limo + Argilla))
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
            IL = CMethodFC.IndiceLiquefazione(FS, z)
            Validita = CMethodFC.Suscettibilita(FS, FSnormativa)
        End Sub

        ''' <summary>NTC 2008 check with the NCEER procedure: all SPT corrections, K-sigma, MSF as the options give it.</summary>
        Public Sub NTC_N160(ByVal FSnormativa As Single, ByVal amax As Single, ByVal NonStandard As Boolean, ByVal sv As Single, ByVal sve As Single,
                            ByVal Limo As Single, ByVal Argilla As Single, ByVal N As Single, ByVal z As Single, ByVal amax2 As Single, ByVal ER As Single,
                            ByVal IPin As Object, ByVal M As Single, ByVal Tipo As Object, ByVal DiametroForo As Short, ByVal Standard As Boolean,
                            ByRef rd As Single, ByRef CRout As Single, ByRef CEout As Single, ByRef CBout As Single, ByRef CS As Single, ByRef Ksigma As Single,
                            ByRef Esito As String, ByRef CRR As Single, ByRef CSR As Single, ByRef FS As Single, ByRef IL As Single,
                            ByRef N160 As Single, ByVal MSF As Single, ByRef CNout As Single)
            CEout = If(ER > 0, If(ER > 1, ER / 60, ER / 0.6), 1)
            ' Borehole factor: up to 115 gives 1, up to 150 gives 1.05, larger 1.15.
            CBout = If(DiametroForo <= 115, 1, If(DiametroForo <= 150, 1.05F, 1.15F))
            CRout = CMethodFC.CR(z)
            CS = If(NonStandard, 1.1F, 1)
            CNout = CMethodFC.CN(sve)
            N160 = N * CNout * CEout * CBout * CRout * CS
            Dim Ncs As Single = CMethodFC.N160cs(N160, Limo + Argilla)
            ' (s'v/100)^-0.3 capped at 1, so it only lowers CRR above 100 kPa; s'v 200 gives about
            ' 0.81.
            Ksigma = CSng(Math.Min(1, (sve / 100) ^ (0.7 - 1)))
            rd = CMethodFC.RdLiaoWhitman(z)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            ' The caller's MSF multiplies CRR here; an MSF of 0 makes CRR and FS 0.
            CRR = CMethodFC.CRR75(Ncs) * MSF * Ksigma
            FS = If(CSR > 0 And CRR > 0, CRR / CSR, 0)
            IL = CMethodFC.IndiceLiquefazione(FS, z)
            Esito = CMethodFC.Suscettibilita(FS, FSnormativa)
        End Sub
    End Class
End Namespace
