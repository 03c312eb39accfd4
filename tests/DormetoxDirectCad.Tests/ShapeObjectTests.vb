Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum
Imports Xunit

Public Class ShapeObjectTests

    <Fact>
    Public Sub AnArcBelowItsCentre_IsPickedWhereItIsDrawn()
        Using h As New CadHost
            Dim c = h.Canvas, d = h.Doc
            Dim o = h.W(200, 150)
            Dim arc = d.AddArc(o.X, o.Y, 50 / d.Eye, 180, 270, Color.Black)
            ' The middle of the arc, at 225 degrees, lies 50 pixels down-left of the centre.
            c.ToolSelect() : h.Click(165, 185)
            Assert.True(arc.ShowGrips)
        End Using
    End Sub

    <Fact>
    Public Sub AHalfCircleArc_ReachesTheDrawingExtents()
        Using h As New CadHost
            h.Doc.AddArc(0, 0, 10, 0, 180, Color.Black)
            Dim x1, x2, y1, y2 As Double
            h.Doc.GetBufferExtents(x1, x2, y1, y2)
            Assert.Equal(10.0, y2, 4)
        End Using
    End Sub

    <Fact>
    Public Sub ADimensionWithNoArrowSizeGiven_DrawsItsArrows()
        Using h As New CadHost
            Dim d = h.Doc
            Dim a = h.W(100, 200), b = h.W(300, 200), q = h.W(200, 150)
            ' Text 30 pixels high; with d 0 the arrows take a third of it.
            Dim dm = d.AddDim(a.X, a.Y, b.X, b.Y, EnumQuoteType.ELinear, 0, 30 / d.Eye, Color.Black)
            dm.P2.x = q.X : dm.P2.y = q.Y
            ' The unlicensed canvas refuses the redraw after it has made the bitmap.
            h.Run(Sub() d.DrawAll())
            dm.Draw()
            ' The arrow at the left end widens the dimension line beside the extension line.
            Dim bmp As Bitmap = d.getImage, dark As Integer = 0
            For x As Integer = 102 To 112
                For y As Integer = 140 To 148
                    If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then dark += 1
                Next
            Next
            Assert.True(dark > 0)
        End Using
    End Sub

End Class
