Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum
Imports Xunit

Public Class DrawTests

    <Fact>
    Public Sub MouseTools_AddTheShapesClicked()
        Using h As New CadHost
            Dim c = h.Canvas, d = h.Doc
            ' The refusal to redraw comes before a tool closes its shape, so the shape is closed
            ' here before the next tool.
            c.ToolLine() : h.Click(50, 50) : h.Click(150, 100)
            ' The circle's centre is the first click, and the second click lies 30 pixels to its
            ' right.
            d.ShapeOpen = False : c.ToolCircle() : h.Click(200, 150) : h.Click(230, 150)
            d.ShapeOpen = False : c.ToolRectangle() : h.Click(20, 200) : h.Click(80, 260)
            ' A right click ends the multi-vertex tools. The polyline has 3 vertices from its 3
            ' left clicks, so the right click adds none.
            d.ShapeOpen = False : c.ToolPLine() : h.Click(10, 10) : h.Click(60, 20) : h.Click(90, 40) : h.Click(0, 0, MouseButtons.Right)
            d.ShapeOpen = False : c.ToolPoly() : h.Click(300, 20) : h.Click(350, 20) : h.Click(330, 60) : h.Click(0, 0, MouseButtons.Right)
            ' The arc is drawn through three clicks: start, middle and end. The middle click
            ' becomes P2.
            d.ShapeOpen = False : c.ToolArc() : h.Click(100, 200) : h.Click(130, 170) : h.Click(160, 200)
            d.ShapeOpen = False : c.ToolSPLine() : h.Click(200, 250) : h.Click(230, 220) : h.Click(260, 260) : h.Click(0, 0, MouseButtons.Right)
            d.ShapeOpen = False : c.ToolPoint() : h.Click(380, 200)
            ' The handler is replaced before the text tool, so the text dialog gets "quota 12" and
            ' is confirmed with Button2, while any other dialog is still closed.
            h.OnDialog = Sub(f)
                             If TypeOf f Is InsertText Then
                                 f.Controls.Find("TextBox1", True)(0).Text = "quota 12"
                                 CType(f.Controls.Find("Button2", True)(0), Button).PerformClick()
                             Else
                                 f.Close()
                             End If
                         End Sub
            c.ToolText() : h.Click(250, 100)
            d.ShapeOpen = False : c.ToolDim() : h.Click(100, 280) : h.Click(200, 280) : h.Click(150, 300)

            Dim e = d.Entities
            ' Polylines, closed polygons and splines are all stored as EPolygon. IsPolyLine and
            ' IsBezier below tell them apart.
            Assert.Equal("ELine ECircle ERectangle EPolygon EPolygon EArc EPolygon EPoint EText EDim", String.Join(" ", e.Select(Function(o) o.Type)))
            Dim l As GCadLine = e(0)
            Assert.Equal(h.W(50, 50), New PointF(l.P0.x, l.P0.y))
            Assert.Equal(h.W(150, 100), New PointF(l.P1.x, l.P1.y))
            ' The radius is 30 pixels (200 to 230). Dividing by Eye turns pixels into drawing
            ' units: with Eye = 2, for example, the radius is 15.
            Assert.Equal(30 / d.Eye, CType(e(1), GCadCircle).Radius, 3)
            Dim r As GCadRectangle = e(2)
            ' The insert point is the clicked corner at pixel y 260, the lower one, since screen y
            ' grows downward. The width of 60 pixels comes from 20 to 80.
            Assert.Equal(h.W(20, 260), New PointF(r.InsertPoint.x, r.InsertPoint.y))
            Assert.Equal(60 / d.Eye, r.Width, 3)
            Dim pl As GCadPoligon = e(3), pg As GCadPoligon = e(4), sp As GCadPoligon = e(6)
            Assert.True(pl.IsPolyLine)
            Assert.Equal(3, pl.VertexCount)
            ' The polygon is closed on its first vertex.
            Assert.Equal(4, pg.VertexCount)
            Assert.True(sp.IsBezier)
            Dim arc As GCadArc = e(5)
            Assert.Equal(h.W(130, 170), New PointF(arc.P2.x, arc.P2.y))
            ' The clicks (100,200), (130,170) and (160,200) lie on a circle centred at (130,200)
            ' with radius 30 pixels. The arc's bounding square therefore spans x from 100 to 160.
            Assert.Equal(h.W(100, 200).X, arc.Rectangle.Left, 3)
            Assert.Equal(h.W(160, 200).X, arc.Rectangle.Right, 3)
            Assert.Equal("quota 12", CType(e(8), GCadText).Text)
            Dim dm As GCadDim = e(9)
            ' For a dimension, the second click is its end P1, and the third click places the
            ' dimension line.
            Assert.Equal(h.W(200, 280), New PointF(dm.P1.x, dm.P1.y))
            ' Every finished shape asks for a redraw, which the canvas refuses with no licence.
            Assert.True(h.Refusals >= 10)
        End Using
    End Sub

    <Fact>
    Public Sub AddMethods_HoldTheShapesGiven_HatchFillsARectangle()
        Using h As New CadHost
            Dim d = h.Doc
            d.AddPoint(1, 2, Color.Red, 3)
            d.AddLine(0, 0, 10, 5, Color.Black)
            d.AddPolyGon({0.0, 10, 10}, {0.0, 0, 10}, Color.Black, Color.Yellow)
            d.AddCircle(5, 5, 2, Color.Blue)
            d.AddArc(0, 0, 3, 30, 120, Color.Black)
            d.AddBezier({New GCadPoint(0, 0), New GCadPoint(5, 5), New GCadPoint(10, 0)}, Color.Black, EnumBezierType.C_Spline)
            Dim t = d.AddText("Falda", 2, 3, 1.5, 30, Color.Black)
            d.AddDim(0, 0, 10, 0, EnumQuoteType.ELinear, 2, 1, Color.Black)
            Assert.Equal("EPoint ELine EPolygon ECircle EArc EPolygon EText EDim", String.Join(" ", d.Entities.Select(Function(o) o.Type)))
            ' The sweep is the end angle minus the start: 120 - 30 = 90 degrees.
            Assert.Equal(90.0F, CType(d.Entities(4), GCadArc).SweepAngle)
            ' AddText takes the text, x, y, height and angle in that order.
            Assert.Equal({2.0F, 3.0F, 1.5F, 30.0F}, {t.InsertPoint.x, t.InsertPoint.y, t.Height, t.Angle})
            ' The drawing extents cover every shape.
            Dim x1, x2, y1, y2 As Double
            ' The extents follow the arc's own points rather than its full circle. Its end at 120
            ' degrees gives x = 3·cos 120° = -1.5, where the full circle would give -3. The other
            ' bounds come from the line and the polygon.
            d.GetBufferExtents(x1, x2, y1, y2)
            Assert.Equal(-1.5, x1, 4)
            Assert.Equal({0.0, 10.0, 10.0}, {y1, x2, y2})

            Dim r As New GCadRectangle With {.Width = 20, .Height = 10, .FillMode = EnumFill.Hatch}
            r.setHatchPattern("*ANSI31" & vbLf & "45, 0,0, 0,3.175", 0, Color.Black, Color.White, 1)
            d.AddObject(r)
            ' A brush is built from the rectangle's hatch with the same colours. Its middle pixel
            ' row must hold some dark pixels but not only dark ones, so the hatch lines are drawn
            ' with gaps between them.
            Using b = HatchPattern.PatternFromHatchContent(r.HatchPatternName, 0, Color.Black, Color.White, 1)
                Dim img = CType(b.Image, Bitmap)
                Dim dark As Integer = 0
                For x As Integer = 0 To img.Width - 1
                    If img.GetPixel(x, img.Height \ 2).GetBrightness() < 0.5 Then dark += 1
                Next
                Assert.InRange(dark, 1, img.Width - 1)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Each CadHost has its own canvas and document. Zooming the second canvas onto a much larger
    ''' drawing gives it a different scale, which the shapes on the first must not take.
    ''' </summary>
    <Fact>
    Public Sub ShapesAddedToTheFirstOfTwoCanvases_AreDrawnWithItsScale()
        Using h As New CadHost, h2 As New CadHost
            ' The second canvas shows a drawing a hundred times larger.
            h2.Doc.AddLine(0, 0, 10000, 5000, Color.Black)
            ' ZoomAll runs through Run because the redraw it asks for may be refused without a
            ' licence.
            h2.Run(Sub() h2.Canvas.ZoomAll())
            Dim d = h.Doc
            h.Canvas.ToolLine() : h.Click(50, 50) : h.Click(150, 100)
            Dim l As GCadLine = d.Entities(0)
            ' The clicked line is drawn between the pixels clicked.
            Assert.Equal({50, 50, 150, 100}, {l.P0.xPix, l.P0.yPix, l.P1.xPix, l.P1.yPix}.Select(Function(v) CInt(Math.Round(v))))
            Dim b As New GCadPoint(1, 2)
            ' Every point returned by these Add methods must carry pixel coordinates equal to the
            ' first document's own xToPix and yToPix of its world coordinates, to two decimals.
            For Each p In {d.AddArc(0, 0, 3, 30, 120, Color.Black).Center, d.AddArc3P(0, 0, 1, 1, 2, 0, Color.Black).P2,
                           d.AddPolyGon({0.0, 10, 10}, {0.0, 0, 10}, Color.Black).Vertex(1), d.AddBezier(0, 0, 1, 1, 2, 1, 3, 0, Color.Black).P3,
                           d.AddBezier({b, b}, Color.Black, EnumBezierType.C_Spline).Vertex(0), d.AddDim(0, 0, 10, 0, EnumQuoteType.ELinear, 2, 1, Color.Black).P1}
                Assert.Equal(d.xToPix(p.x), p.xPix, 2)
                Assert.Equal(d.yToPix(p.y), p.yPix, 2)
            Next
        End Using
    End Sub

End Class
