Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum
Imports Xunit

''' <summary>
''' Checks that arcs, dimensions and bitmap fills are picked, measured and painted where they
''' appear. Sizes are given as pixels divided by d.Eye, so each shape has a known pixel size, and
''' h.W gives the drawing point at a chosen pixel. Pixel checks read d.getImage after each object is
''' drawn again on its own.
''' </summary>
Public Class ShapeObjectTests

    <Fact>
    Public Sub AnArcBelowItsCentre_IsPickedWhereItIsDrawn()
        Using h As New CadHost
            Dim c = h.Canvas, d = h.Doc
            Dim o = h.W(200, 150)
            ' Start 180, end 270 and radius 50 pixels give a middle angle of 225. The offsets are
            ' then 50·cos 225 ≈ −35 and 50·sin 225 ≈ −35. Screen y points down, so the pick lands
            ' near (200 − 35, 150 + 35) = (165, 185).
            Dim arc = d.AddArc(o.X, o.Y, 50 / d.Eye, 180, 270, Color.Black)
            ' The middle of the arc, at 225 degrees, lies 50 pixels down-left of the centre.
            c.ToolSelect() : h.Click(165, 185)
            Assert.True(arc.ShowGrips)
        End Using
    End Sub

    <Fact>
    Public Sub AHalfCircleArc_ReachesTheDrawingExtents()
        Using h As New CadHost
            ' Both ends of the arc from 0 to 180 lie at y = 0, and only its top, (0, 10), reaches
            ' y 10. So y2 = 10 shows the extents follow the curve rather than just its end points.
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
            ' The third point is moved to pixel (200, 150), 50 pixels above the measured ends,
            ' which sets the side and height of the dimension line.
            dm.P2.x = q.X : dm.P2.y = q.Y
            ' The unlicensed canvas refuses the redraw after it has made the bitmap.
            h.Run(Sub() d.DrawAll())
            dm.Draw()
            ' The arrow at the left end widens the dimension line beside the extension line.
            Dim bmp As Bitmap = d.getImage, dark As Integer = 0
            ' The scanned box, x 102 to 112 and y 140 to 148, lies just above pixel row 150 near
            ' the left end at x 100, where the arrow is expected to widen the line.
            For x As Integer = 102 To 112
                For y As Integer = 140 To 148
                    If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then dark += 1
                Next
            Next
            Assert.True(dark > 0)
        End Using
    End Sub

    <Fact>
    Public Sub ABitmapFillWithTransparency90_IsMostlyOpaque()
        ' The fill texture is an 8×8 all-black bitmap, so opaque fill pixels come out dark.
        Dim tex As String = IO.Path.Combine(IO.Path.GetTempPath(), "cad-" & Guid.NewGuid().ToString("N") & ".bmp")
        Try
            Using b As New Bitmap(8, 8)
                Using g = Graphics.FromImage(b)
                    g.Clear(Color.Black)
                End Using
                b.Save(tex, Imaging.ImageFormat.Bmp)
            End Using
            Using h As New CadHost
                Dim d = h.Doc
                Dim a = h.W(50, 100), z = h.W(100, 50)
                ' Row 75 crosses all three shapes. The square spans pixels 50 to 100 both ways, so
                ' x 75 is inside it. The circle is centred at (200, 75) with radius 25. The
                ' rectangle is 50 pixels wide from x 300, so x 325 falls within it.
                Dim pg = d.AddPolyGon({a.X, z.X, z.X, a.X}, {a.Y, a.Y, z.Y, z.Y}, Color.Black, tex)
                Dim c = d.AddCircle(h.W(200, 75).X, h.W(200, 75).Y, 25 / d.Eye, Color.Black)
                Dim r As New GCadRectangle With {.Width = 50 / d.Eye, .Height = 50 / d.Eye, .FillMode = EnumFill.Bitmap, .FillTexture = tex}
                r.InsertPoint.x = h.W(300, 100).X : r.InsertPoint.y = h.W(300, 100).Y
                d.AddObject(r)
                c.FillMode = EnumFill.Bitmap : c.FillTexture = tex
                ' The array is of Object, so Transparency is set by late binding on three
                ' different types.
                For Each o In New Object() {pg, c, r}
                    o.Transparency = 90
                Next
                ' The unlicensed canvas refuses the redraw after it has made the bitmap.
                h.Run(Sub() d.DrawAll())
                pg.Draw() : c.Draw() : r.Draw()
                Dim bmp As Bitmap = d.getImage
                ' A brightness of at most 0.3 means the black texture still dominates at
                ' transparency 90.
                For Each x In {75, 200, 325}
                    Assert.InRange(bmp.GetPixel(x, 75).GetBrightness(), 0.0F, 0.3F)
                Next
            End Using
        Finally
            IO.File.Delete(tex)
        End Try
    End Sub

End Class
