Namespace Global.LiquiterCore
    ''' <summary>
    ''' Post-seismic settlement of a depth step. Pore pressure ratio ru from the liquefaction
    ''' safety factor (1 at FS &lt;= 1, else 2/pi asin(FS^(-1/1.4)) after Seed and Booker); granular
    ''' soils (code 0): volumetric strain 1.5 exp(-2.5 Dr) min(gmax, 8%) (Ishihara and Yoshimine,
    ''' Yoshimine 2006 fit); cohesive soils (code 1): Cc/(1+e0) log10(1/(1 - ru)) (Yasuhara).
    ''' </summary>
    Public Class cSeismicSettlement
        Public Shared Function RapportoPressioneNeutra(ByVal FS As Single) As Single
            If FS <= 0 Then Return 0
            If FS <= 1 Then Return 1
            Return CSng(2 / Math.PI * Math.Asin(FS ^ (-1 / 1.4)))
        End Function

        Public Sub CalcoloDeformazionePostSismica(ByVal Codice As Integer, ByVal Spessore As Single, ByVal IndiceVuoti As Single, ByVal G As Single, ByVal Accmax As Single,
                                                  ByVal Cc As Single, ByVal FS As Single, ByVal z As Single, ByVal GammaSat As Single, ByVal IP As Single,
                                                  ByVal OCR As Single, ByVal Opzione As Integer, ByVal sve As Single,
                                                  ByRef Deformazione As Single, ByRef DeformazioneTotale As Object, ByRef Cedimento As Object, ByRef DU As Single)
            Dim ru As Single = RapportoPressioneNeutra(FS)
            DU = ru * sve
            Dim ev As Double = 0
            If Codice = 0 Then
                Dim Dr As Double = Math.Min(0.9, Math.Max(0.3, If(IndiceVuoti > 0 And IndiceVuoti < 1, 1 - IndiceVuoti, 0.5)))
                If FS > 0 And FS < 2 Then
                    Dim Fa As Double = 0.032 + 4.7 * Dr - 6 * Dr ^ 2
                    Dim gmax As Double = If(FS <= Fa, 0.08, Math.Min(0.08, 0.035 * (1 - Fa) * (2 - FS) / (FS - Fa)))
                    ev = 1.5 * Math.Exp(-2.5 * Dr) * gmax
                End If
            Else
                Dim e0 As Double = If(IndiceVuoti > 0, IndiceVuoti, 0.8)
                ev = Cc / (1 + e0) * Math.Log10(1 / (1 - Math.Min(0.99, ru)))
            End If
            Deformazione = CSng(ev)
            DeformazioneTotale = ev
            ' Settlement of the step in mm (the step thickness is in m).
            Cedimento = ev * Spessore * 1000
        End Sub
    End Class
End Namespace
