Namespace Global.LiquiterCore
    ''' <summary>Liquefaction from the shear wave velocity Vs (m/s), Andrus and Stokoe (2000).</summary>
    Public Class CMethodVS
        ''' <summary>Limiting Vs1* for the fines content FC %.</summary>
        Public Shared Function Vs1Limite(ByVal FC As Single) As Single
            ' Up to 5% fines the limit is 215. Between 5% and 35% it falls by 0.5 per percent, so
            ' FC 25 gives 215 - 0.5·20 = 205. At FC 35 it meets the constant 200, so the curve has
            ' no jump.
            If FC <= 5 Then Return 215
            If FC < 35 Then Return CSng(215 - 0.5 * (FC - 5))
            Return 200
        End Function

        ''' <summary>CRR for M 7.5: 0.022 (Vs1/100)^2 + 2.8 (1/(Vs1* - Vs1) - 1/Vs1*); 0 from Vs1* on.</summary>
        Public Shared Function CRR75(ByVal Vs1 As Single, ByVal Vs1s As Single) As Single
            ' At or above the limit, the 1/(Vs1* - Vs1) term would divide by zero or turn
            ' negative, so the function returns 0. For example, Vs1 180 and Vs1* 215 give
            ' 0.022·1.8² = 0.0713 plus 2.8·(1/35 - 1/215) = 0.0670, so CRR ≈ 0.138.
            If Vs1 >= Vs1s Or Vs1 <= 0 Then Return 0
            Return CSng(0.022 * (Vs1 / 100) ^ 2 + 2.8 * (1 / (Vs1s - Vs1) - 1 / Vs1s))
        End Function

        Public Sub Andrus_Stokoe(ByVal sv As Single, ByVal sve As Single, ByVal FC As Single, ByVal M As Single, ByVal Vs As Single, ByVal amax As Single, ByVal z As Single,
                                 ByRef Vs1 As Single, ByRef Vs1s As Single, ByRef rd As Single, ByVal MSF As Single,
                                 ByRef CRR As Single, ByRef CSR As Single, ByRef FS As Single)
            ' Normalises Vs by Vs·(Pa/s'v)^0.25. At s'v = Pa, Vs1 equals Vs; at s'v = 16·Pa it is
            ' half of Vs.
            Vs1 = CSng(Vs * (CMethodFC.Pa / sve) ^ 0.25)
            Vs1s = Vs1Limite(FC)
            rd = CMethodFC.RdLiaoWhitman(z)
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CRR = CRR75(Vs1, Vs1s)
            ' A CSR or CRR of 0 or less yields FS 0 instead of a division. For example, CRR 0.138,
            ' MSF 1 and CSR 0.2 give FS 0.69.
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
        End Sub

        ''' <summary>EC8 with the Vs curve: CSR 0.65 amax sv/s'v (rd 1), MSF as given.</summary>
        Public Sub EC8_VS(ByVal sv As Single, ByVal sve As Single, ByVal Limo As Single, ByVal Argilla As Single, ByVal Vs As Single, ByVal z As Single,
                          ByVal amax As Single, ByVal FSnormativa As Single, ByVal amaxBedRock As Single, ByVal IP As Object, ByVal M As Single, ByVal Tipo As Object,
                          ByRef rd As Single, ByRef MSF As Single, ByRef Esito As String, ByRef Vs1 As Single, ByRef CSR As Single, ByRef CRR As Single,
                          ByRef FS As Single, ByRef IL As Single, ByRef Vs1s As Single)
            ' MSF is ByRef: a positive value from the caller is kept, otherwise the EC8 value for
            ' M is computed and handed back to the caller.
            If MSF <= 0 Then MSF = CMethodFC.MSFEC8(M)
            Vs1 = CSng(Vs * (CMethodFC.Pa / sve) ^ 0.25)
            ' The fines content used for the limit is silt plus clay, in percent.
            Vs1s = Vs1Limite(Limo + Argilla)
            ' rd is fixed at 1, so unlike Andrus_Stokoe the CSR carries no depth reduction; the
            ' caller receives this rd.
            rd = 1
            CSR = CMethodFC.CSR(amax, sv, sve, rd)
            CRR = CRR75(Vs1, Vs1s)
            FS = If(CSR > 0 And CRR > 0, CRR * MSF / CSR, 0)
            IL = CMethodFC.IndiceLiquefazione(FS, z)
            Esito = CMethodFC.Suscettibilita(FS, FSnormativa)
        End Sub
    End Class
End Namespace
