Namespace Global.LiquiterCore
    ''' <summary>Liquefaction from the CPT cone resistance qc and sleeve friction fs (kPa), Robertson and Wride (1998), also as EC8 uses it.</summary>
    Public Class CMethodCPT
        ''' <summary>Soil behaviour type index Ic estimated from the fines content FC % (FC = 1.75 Ic^3.25 - 3.7).</summary>
        Public Shared Function IcDaFC(ByVal FC As Single) As Single
            Return CSng(((Math.Max(0, FC) + 3.7) / 1.75) ^ (1 / 3.25))
        End Function

        ''' <summary>Clean-sand correction Kc of Robertson and Wride.</summary>
        Public Shared Function Kc(ByVal Ic As Single) As Single
            If Ic <= 1.64 Then Return 1
            Return CSng(-0.403 * Ic ^ 4 + 5.581 * Ic ^ 3 - 21.63 * Ic ^ 2 + 33.75 * Ic - 17.88)
        End Function

        ''' <summary>CRR for M 7.5 from (qc1N)cs; 0 from 160 on.</summary>
        Public Shared Function CRR75(ByVal q As Single) As Single
            If q < 50 Then Return CSng(0.833 * q / 1000 + 0.05)
            If q < 160 Then Return CSng(93 * (q / 1000) ^ 3 + 0.08)
            Return 0
        End Function

        ''' <summary>Normalised resistance (qc/Pa)(Pa/s'v)^n, the stress factor at most 1.7.</summary>
        Public Shared Function Qc1N(ByVal qc As Single, ByVal sve As Single, ByVal n As Double) As Single
            Return CSng(qc / CMethodFC.Pa * Math.Min(1.7, (CMethodFC.Pa / sve) ^ n))
        End Function

        ''' <summary>EC8 (Annex B) with the CPT curve: Ic from the fines content, CSR 0.65 ag sv/s'v (rd 1), MSF as given or of Table B.1.</summary>
        Public Sub EC8_CPT(ByVal FSnormativa As Single, ByVal sv As Single, ByVal sve As Single, ByVal Limo As Single, ByVal Argilla As Single, ByVal qc As Single,
                           ByVal z As Single, ByVal amax As Single, ByVal IP As Object, ByVal M As Single,
                           ByVal TipoSuolo As String, ByRef rd As Single, ByRef MSF As Single, ByRef Esito As String, ByRef CRR As Single, ByRef CSR As Single,
                           ByRef FS As Single, ByRef Ic As Single, ByRef qc1Ncs As Single, ByRef qc1N As Single)
            qc1N = CMethodCPT.Qc1N(qc, sve, 0.5)
            Ic = IcDaFC(Limo + Argilla)
            qc1Ncs = Kc(Ic) * qc1N
            rd = 1
            If MSF <= 0 Then MSF = CMethodFC.MSFEC8(M)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CRR = If(Ic > 2.6, 0, CRR75(qc1Ncs))
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
            Esito = CMethodFC.Suscettibilita(FS, FSnormativa)
        End Sub

        ''' <summary>
        ''' Robertson and Wride (1998): Ic from Q = (qc - sv)/Pa (Pa/s'v)^n and F = fs/(qc - sv) 100%
        ''' with n 1, then 0.5 (and 0.75 when Ic stays above 2.6); from the fines content when fs is
        ''' missing. (qc1N)cs = Kc qc1N, CSR 0.65 amax sv/s'v rd (Liao and Whitman), FS = CRR MSF / CSR.
        ''' </summary>
        Public Sub Robertson_Wride(ByVal FSnormativa As Single, ByVal sv As Single, ByVal sve As Single, ByVal Limo As Single, ByVal Argilla As Single, ByVal qc As Single, ByVal Attrito As Single,
                                   ByVal z As Single, ByVal amax As Single, ByVal IP As Object, ByVal M As Single,
                                   ByVal TipoSuolo As String, ByRef rd As Single, ByRef MSF As Single, ByRef Esito As String, ByRef CRR As Single, ByRef CSR As Single,
                                   ByRef FS As Single, ByRef Ic As Single, ByRef qc1Ncs As Single, ByRef qc1N As Single)
            Dim n As Double = 1
            If Attrito > 0 And qc > sv Then
                Dim F As Double = Attrito / (qc - sv) * 100
                For Each n In {1.0, 0.5, 0.75}
                    Dim Q As Double = (qc - sv) / CMethodFC.Pa * (CMethodFC.Pa / sve) ^ n
                    Ic = CSng(Math.Sqrt((3.47 - Math.Log10(Q)) ^ 2 + (Math.Log10(F) + 1.22) ^ 2))
                    If n = 1 And Ic > 2.6 Then Exit For
                    If n = 0.5 And Ic <= 2.6 Then Exit For
                Next
            Else
                Ic = IcDaFC(Limo + Argilla)
                n = 0.5
            End If
            qc1N = CMethodCPT.Qc1N(qc, sve, n)
            qc1Ncs = Kc(Ic) * qc1N
            rd = CMethodFC.RdLiaoWhitman(z)
            If MSF <= 0 Then MSF = New cMSF().MSF(M, MSFMETODI.MSF_IDRISS1990)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CRR = If(Ic > 2.6, 0, CRR75(qc1Ncs))
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
            Esito = CMethodFC.Suscettibilita(FS, FSnormativa)
        End Sub
    End Class
End Namespace
