Namespace Global.LiquiterCore
    ''' <summary>Liquefaction from the CPT cone resistance qc (kPa), Robertson and Wride (1998) as EC8 uses it.</summary>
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

        Public Sub EC8_CPT(ByVal FSnormativa As Single, ByVal sv As Single, ByVal sve As Single, ByVal Limo As Single, ByVal Argilla As Single, ByVal qc As Single,
                           ByVal z As Single, ByVal amax As Single, ByVal IP As Single, ByVal M As Single,
                           ByRef IL As Single, ByRef rd As Single, ByRef CSRnorm As Single, ByRef Esito As String, ByRef CRR As Single, ByRef CSR As Single,
                           ByRef FS As Single, ByRef Ic As Single, ByRef qc1Ncs As Single, ByRef qc1N As Single)
            qc1N = CSng(qc / CMethodFC.Pa * Math.Min(1.7, Math.Sqrt(CMethodFC.Pa / sve)))
            Ic = IcDaFC(Limo + Argilla)
            qc1Ncs = Kc(Ic) * qc1N
            rd = 1
            Dim MSF As Single = CMethodFC.MSFEC8(M)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CSRnorm = If(MSF > 0, CSR / MSF, 0)
            CRR = If(Ic > 2.6, 0, CRR75(qc1Ncs))
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
            IL = CMethodFC.IndiceLiquefazione(FS, z)
            Esito = CMethodFC.Suscettibilita(FS, FSnormativa)
        End Sub
    End Class
End Namespace
