Namespace Global.LiquiterCore
    ''' <summary>
    ''' Vertical stresses (kPa) at a depth: the weight of the layers above (unit weight above the
    ''' water table, saturated unit weight below), the pore pressure below the water table and the
    ''' stress a rectangular foundation load adds under its centre (Boussinesq or Westergaard).
    ''' </summary>
    Public Class cPressure
        Public Const GammaAcqua As Single = 9.81
        Private B, L, Carico, Poisson As Single
        Private Metodo As Integer

        ''' <summary>Foundation B x L (m) with load q (kPa); metodo 1 Boussinesq, 2 Westergaard.</summary>
        Public Sub PressureInizializzaSovraccarico(ByVal Base As Single, ByVal Lunghezza As Single, ByVal MetodoStatoTensionale As Integer, ByVal CoeffPoisson As Single, ByVal q As Single)
            B = Base : L = Lunghezza : Metodo = MetodoStatoTensionale : Poisson = CoeffPoisson : Carico = q
        End Sub

        ''' <summary>Stress increment under the centre of the loaded rectangle at depth z (0 with no load).</summary>
        Public Function Sovraccarico(ByVal z As Single) As Single
            If Carico <= 0 Or B <= 0 Then Return 0
            Dim lung As Single = If(L > 0, L, B)
            If z <= 0 Then Return Carico
            Dim m As Double = B / 2 / z, n As Double = lung / 2 / z
            Dim I As Double
            If Metodo = 2 Then
                Dim nu As Double = Math.Min(Math.Max(Poisson, 0), 0.49)
                Dim eta As Double = Math.Sqrt((1 - 2 * nu) / (2 - 2 * nu))
                I = Math.Atan(1 / Math.Sqrt(eta ^ 2 * (1 / m ^ 2 + 1 / n ^ 2) + eta ^ 4 / (m ^ 2 * n ^ 2))) / (2 * Math.PI)
            Else
                Dim s As Double = m ^ 2 + n ^ 2 + 1
                Dim a As Double = 2 * m * n * Math.Sqrt(s) / (s + m ^ 2 * n ^ 2) * (s + 1) / s
                Dim t As Double = Math.Atan2(2 * m * n * Math.Sqrt(s), s - m ^ 2 * n ^ 2)
                I = (a + t) / (4 * Math.PI)
            End If
            Return CSng(4 * I * Carico)
        End Function

        ''' <summary>
        ''' Total and effective vertical stress at depth z for the layers of thickness H(1..n)
        ''' with unit weights Gamma and GammaSat (kN/m3) and the water table at Falda (m).
        ''' </summary>
        Public Sub CalcPress(ByVal CoeffPoisson As Single, ByVal H() As Single, ByVal Gamma() As Single, ByVal GammaSat() As Single, ByVal Nstrati As Integer,
                             ByVal z As Single, ByVal QuotaPianoCampagna As Single, ByVal Falda As Single,
                             ByRef PressioneTotale As Single, ByRef PressioneEffettiva As Single, Optional ByVal Opzione As Integer = 0)
            Dim sv As Double = 0, top As Double = QuotaPianoCampagna
            For j = 1 To Nstrati
                Dim bottom As Double = top + H(j)
                If z > top Then
                    Dim zb As Double = Math.Min(z, bottom)
                    Dim secco As Double = Math.Max(0, Math.Min(zb, Falda) - top)
                    Dim saturo As Double = Math.Max(0, zb - Math.Max(top, Falda))
                    sv += secco * Gamma(j) + saturo * GammaSat(j)
                End If
                top = bottom
            Next
            If z > top And Nstrati > 0 Then
                Dim resto As Double = z - top
                Dim secco As Double = Math.Max(0, Math.Min(z, Falda) - top)
                sv += secco * Gamma(Nstrati) + (resto - secco) * GammaSat(Nstrati)
            End If
            Dim u As Double = GammaAcqua * Math.Max(0, z - Falda)
            sv += Sovraccarico(z)
            PressioneTotale = CSng(sv)
            PressioneEffettiva = CSng(sv - u)
        End Sub
    End Class
End Namespace
