Namespace Global.LiquiterCore
    ''' <summary>Shared pieces of the simplified procedures: depth reduction, cyclic stress ratio, SPT corrections and clean-sand curves.</summary>
    Public Class CMethodFC
        Public Const Pa As Single = 100

        ''' <summary>Stress reduction coefficient rd (Liao and Whitman, 1986).</summary>
        Public Shared Function RdLiaoWhitman(ByVal z As Single) As Single
            If z <= 9.15 Then Return CSng(1 - 0.00765 * z)
            If z <= 23 Then Return CSng(1.174 - 0.0267 * z)
            If z <= 30 Then Return CSng(0.744 - 0.008 * z)
            Return 0.5
        End Function

        ''' <summary>Cyclic stress ratio 0.65 amax/g sv/s'v rd.</summary>
        Public Shared Function CSR(ByVal amax As Single, ByVal sv As Single, ByVal sve As Single, ByVal rd As Single) As Single
            If sve <= 0 Then Return 0
            Return CSng(0.65 * amax * sv / sve * rd)
        End Function

        ''' <summary>Overburden correction (Pa/s'v)^0.5, at most 1.7.</summary>
        Public Shared Function CN(ByVal sve As Single) As Single
            If sve <= 0 Then Return 0
            Return CSng(Math.Min(1.7, Math.Sqrt(Pa / sve)))
        End Function

        ''' <summary>Clean-sand (N1)60cs from (N1)60 and the fines content FC % (Idriss and Seed, NCEER 1997).</summary>
        Public Shared Function N160cs(ByVal N160 As Single, ByVal FC As Single) As Single
            Dim alfa, beta As Double
            If FC <= 5 Then
                alfa = 0 : beta = 1
            ElseIf FC < 35 Then
                alfa = Math.Exp(1.76 - 190 / FC ^ 2) : beta = 0.99 + FC ^ 1.5 / 1000
            Else
                alfa = 5 : beta = 1.2
            End If
            Return CSng(alfa + beta * N160)
        End Function

        ''' <summary>CRR for M 7.5 from (N1)60cs (NCEER 1997); 0 from 30 blows on (too dense to liquefy).</summary>
        Public Shared Function CRR75(ByVal N As Single) As Single
            If N >= 30 Or N < 0 Then Return 0
            Return CSng(1 / (34 - N) + N / 135 + 50 / (10 * N + 45) ^ 2 - 1 / 200)
        End Function

        ''' <summary>Rod length correction for the depth z (rods about as long as the depth).</summary>
        Public Shared Function CR(ByVal z As Single) As Single
            If z < 3 Then Return 0.75
            If z < 4 Then Return 0.8
            If z < 6 Then Return 0.85
            If z < 10 Then Return 0.95
            Return 1
        End Function

        ''' <summary>Magnitude scaling factor of EC8 (EN 1998-5, Table B.1), interpolated.</summary>
        Public Shared Function MSFEC8(ByVal M As Single) As Single
            Dim mm() As Single = {5.5, 6, 6.5, 7, 8}
            Dim f() As Single = {2.86, 2.2, 1.69, 1.3, 0.67}
            If M <= mm(0) Then Return f(0)
            For i = 1 To 4
                If M <= mm(i) Then Return f(i - 1) + (f(i) - f(i - 1)) * (M - mm(i - 1)) / (mm(i) - mm(i - 1))
            Next
            Return f(4)
        End Function

        ''' <summary>Liquefaction index contribution (1 - FS)(10 - 0.5 z) of a step with FS &lt; 1.</summary>
        Public Shared Function IndiceLiquefazione(ByVal FS As Single, ByVal z As Single) As Single
            If FS <= 0 Or FS >= 1 Or z > 20 Then Return 0
            Return CSng((1 - FS) * (10 - 0.5 * z))
        End Function

        Public Shared Function Suscettibilita(ByVal FS As Single, ByVal FSnormativa As Single) As String
            If FS > 0 And FS <= FSnormativa Then Return "TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES"
            Return "TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES"
        End Function

        ''' <summary>Risk class of a liquefaction index (Iwasaki): 0 very low, up to 5 low, up to 15 high, above very high.</summary>
        Public Shared Function Rischio(ByVal IL As Single) As String
            If IL <= 0 Then Return "MOLTOBASSO_RES"
            If IL <= 5 Then Return "BASSO_RES"
            If IL <= 15 Then Return "ALTO_RES"
            Return "MOLTOALTO_RES"
        End Function
    End Class
End Namespace
