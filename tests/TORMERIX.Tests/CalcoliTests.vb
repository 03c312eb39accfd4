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

    <Fact>
    Public Sub Solutore_LayerThrustSeismicDepthsAndWeightCentroid()
        Dim progetto = ReportUtilities.ProjectInfo, modello = FrameSolver.Model, legenda = ReportUtilities.ShowLegend
        ReportUtilities.ShowLegend = False
        FrameSolver.Model.Length = 0.2 : FrameSolver.Model.Width = 0 : FrameSolver.Model.Height = 0
        ' Blocks 1, 3, 1 and 2 thick, 7 in all; each point's depth is the sum of the blocks to it.
        Dim spessori = {0.0, 1.0, 3.0, 1.0, 2.0}
        With ReportUtilities.ProjectInfo.Surface
            ReDim .Points(4)
            For i = 1 To 4
                .Points(i).Segment.bhz = spessori(i)
                .Points(i).Segment.bhy = i : .Points(i).Segment.bib = 1
                .Points(i).Level = 1 : .Points(i).Elevation = 10 * i
            Next
        End With
        Dim strato As New ReportUtilities.SoilLayer With {.Strains = New Double(13) {}}
        strato.Strains(1) = 1 : strato.Strains(6) = 1
        Dim spinta = Function(punti As Short, livello As Short) As Object()
                         ReportUtilities.ProjectInfo.Surface.PointCount = punti
                         Dim a As Object() = {livello, 18.0, 30.0, 0.0, 0.0, 30.0, 0.0, 0.0, 0.0, 0.0, strato, 10.0}
                         GetType(FrameSolver).GetMethod("ComputeLayerThrust", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, a)
                         Return a
                     End Function
        Dim sotto, sopra As Object()
        Try
            sotto = spinta(1, 3)
            sopra = spinta(3, 2)
        Finally
            ReportUtilities.ProjectInfo = progetto : FrameSolver.Model = modello : ReportUtilities.ShowLegend = legenda
        End Try
        Dim theta = Math.Atan(0.2) * 180 / 3.141592
        Dim dka = FrameSolver.ComputePressureCoefficient(0, CSng(theta), 30, 0, 0, 0) - FrameSolver.ComputePressureCoefficient(0, 0, 30, 0, 0, 0)
        ' Below point 3 (5) to the total (7): a triangle 2 high.
        Assert.Equal(18 * 2 ^ 2 * dka / 2, CDbl(sotto(7)), 9)
        ' Split at point 3, thrust from point 2: that triangle, plus from 4 to 5 a rectangle under the 2 above.
        Assert.Equal(18 * 2 ^ 2 * dka / 2 + 18 * 2 * dka * 1, CDbl(sopra(7)), 9)
        ' Blocks 3 and 4 weigh 3 and 8 at mid-levels 31.5 and 42.
        Assert.Equal(430.5 + 11 * (430.5 / 11 - 31.5), CDbl(sotto(9)), 9)
    End Sub

End Class
