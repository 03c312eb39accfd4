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
                Dim pieno As Single = p.Progetto.FullReservoirResult.FattoreSicurezzaScorrimentoEta
                Assert.Equal(pieno.ToString("0.00"), .TBOutEtaPieno.Text)
                Assert.Equal(If(pieno >= 1.3F, Color.Green, Color.Red), .TBOutEtaPieno.BackColor)
                Assert.Equal(If(p.Progetto.EmptyReservoirResult.FattoreSicurezzaScorrimentoEta_vuoto >= 1.3F, Color.Green, Color.Red), .TBOutEtaVuoto.BackColor)
                Assert.NotEqual(Color.White, .TBOutEtaRapVuoto.BackColor)
                ' A required factor of 100 is not met.
                Assert.Equal(Color.Red, .TBOutFSIdraulica.BackColor)
            End With
            ' The canvas refuses to draw without its component key (014), after the checks ran.
            Assert.Equal("DirectCad - Invalid license", Assert.Single(p.Errori).Message)
        End Using
    End Sub

End Class
