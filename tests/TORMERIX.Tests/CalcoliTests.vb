Imports TORMERIX
Imports Xunit

Public Class CalcoliTests

    <Fact>
    Public Sub Idraulica_TheDialogRunsTheChannelCalculation()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            ' A rectangular channel 4 m wide carrying 10 m3/s over a 1 km reach falling 1 m.
            ReportUtilities.SlopeData.Discharge = 10
            ReportUtilities.SlopeData.BottomWidth = 4
            ReportUtilities.SlopeData.UpstreamLevel = 101
            ReportUtilities.SlopeData.DownstreamLevel = 100
            ReportUtilities.SlopeData.ReachLength = 1000
            ReportUtilities.SlopeData.BedLevel = 100
            ReportUtilities.ProjectInfo.Roughness = 0.02
            Dim dialogo = TORMERIX.My.MyProject.Forms.SettingsForm
            dialogo.Show()
            Application.DoEvents()
            dialogo.SaveButton.PerformClick()
            dialogo.Close()
            ' Critical depth of a rectangle: (Q² / (g b²))^(1/3).
            Assert.Equal((100 / (9.806 * 16)) ^ (1 / 3), ReportUtilities.ProjectInfo.Result2, 4)
            ' Normal depth: the code's Strickler relation holds at the depth found.
            Dim y As Double = ReportUtilities.ProjectInfo.Result1
            Assert.Equal(10.0, 1 / 0.02 * 0.001 ^ 0.5 * 4 ^ (5 / 3) * y ^ (5 / 3) / (4 + 2 * y) ^ (2 / 3), 6)
            Assert.Equal(100 + y, ReportUtilities.ProjectInfo.Result5, 9)
            Assert.True(ReportUtilities.ShowGrid)
        End Using
    End Sub

    <Fact>
    Public Sub Idraulica_APercentageTypedInTheDialogIsStoredAsAFraction()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            Dim dialogo = TORMERIX.My.MyProject.Forms.SettingsForm
            dialogo.Show()
            Application.DoEvents()
            ' The box shows the stored value times 100.
            dialogo.PrimaryBox.Text = "25"
            dialogo.SaveButton.PerformClick()
            dialogo.Close()
            Assert.Equal(0.25, ReportUtilities.ProjectInfo.Factor15, 9)
        End Using
    End Sub

    <Fact>
    Public Sub Solutore_ShapeFactorAtZeroFrictionAndTheLockedSlot5Load()
        ' φ = 0, B = 2, L = 4: sc = 1 + 0.2·B/L.
        Dim v(18) As Double
        v(2) = 1.8 : v(3) = 2 : v(4) = 1 : v(5) = 1.8 : v(6) = 2 : v(7) = 4 : v(11) = 100
        Dim q, nq, ng, nc, sq, sc, sg, iq, ic, ig, b As Double
        FrameSolver.ComputeCoefficients(v, q, nq, ng, nc, sq, sc, sg, iq, ic, ig, b)
        Assert.Equal(1.1, sc, 9)

        ' Locked, no legend: 0.5·p·h²·f with the slot-5 factor f applied once.
        Dim legenda = ReportUtilities.ShowLegend, bloccato = ReportUtilities.IsLocked
        ReportUtilities.ShowLegend = False : ReportUtilities.IsLocked = True
        Dim strato As New ReportUtilities.SoilLayer With {.Strains = New Double(13) {}}
        strato.Strains(5) = 1.3
        Dim voce As New ReportUtilities.ProfileItem
        FrameSolver.ComputeWindLoad(5, 3, 0, strato, voce, 10)
        ReportUtilities.ShowLegend = legenda : ReportUtilities.IsLocked = bloccato
        Assert.Equal(0.5 * 10 * 9 * 1.3, voce.Alpha, 9)
    End Sub

End Class
