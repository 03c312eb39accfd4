Imports ESD
Imports Xunit

Public Class VerificheTests

    <Fact>
    Public Sub Verifiche_TabRunsTheFourChecksColouredAgainstTheRequiredFactors()
        Using p As New Programma()
            p.ScriviProgetto()
            p.Scheda(3)
            With p.Mdi.UserControlVerifiche1
                ' Hydrostatic thrust 0.5 * 10 * 10^2.
                Assert.Equal("500.00", .TBOutSPieno.Text)
                ' ScriviProgetto types 1.3 as the required sliding factor; each box turns green at
                ' or above it and red below it.
                Dim pieno As Single = p.Progetto.FullReservoirResult.FattoreSicurezzaScorrimentoEta
                Assert.Equal(pieno.ToString("0.00"), .TBOutEtaPieno.Text)
                Assert.Equal(If(pieno >= 1.3F, Color.Green, Color.Red), .TBOutEtaPieno.BackColor)
                Assert.Equal(If(p.Progetto.EmptyReservoirResult.FattoreSicurezzaScorrimentoEta_vuoto >= 1.3F, Color.Green, Color.Red), .TBOutEtaVuoto.BackColor)
                ' Only the colour being set is checked, since either outcome is possible for rapid
                ' drawdown.
                Assert.NotEqual(Color.White, .TBOutEtaRapVuoto.BackColor)
                ' A required factor of 100 is not met.
                Assert.Equal(Color.Red, .TBOutFSIdraulica.BackColor)
            End With
            ' The canvas refuses to draw without its component key (014), after the checks ran.
            Assert.Equal("DirectCad - Invalid license", Assert.Single(p.Errori).Message)
        End Using
    End Sub

    <Fact>
    Public Sub Verifiche_AnUndrainedCohesionTakesTheUndrainedResistanceOfTheFullReservoir()
        Using p As New Programma()
            p.ScriviProgetto()
            p.Mdi.UserControlGeometria2.TBCoesioneCU.Text = "20"
            p.Scheda(3)
            ' Downstream base 12 / tan 30, weight base * 12 * 20, undrained friction 25 and cohesion 20.
            Dim l As Double = 12 / Math.Tan(Math.PI / 6)
            ' Worked figures: l = 12 / 0.5774 = 20.78 m, weight = 20.78 * 12 * 20 = 4988, times
            ' tan 25 (0.4663) = 2326, plus cohesion 20 * 20.78 = 416, about 2742, within 0.1.
            Assert.Equal(l * 12 * 20 * Math.Tan(25 * Math.PI / 180) + 20 * l, p.Progetto.FullReservoirResult.ResistenzaAmmassoRv, 0.1)
        End Using
    End Sub

End Class
