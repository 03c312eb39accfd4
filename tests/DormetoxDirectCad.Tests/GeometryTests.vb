Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Xunit

Public Class GeometryTests

    <Fact>
    Public Sub DimensionSideRotationAndDxfColours()
        Using h As New CadHost
            ' A dimension is drawn on the side of its third point: offsetting toward the side
            ' PointSide calls positive.
            Dim a As New Coord With {.x = 0, .y = 0}, b As New Coord With {.x = 10, .y = 0}
            Assert.Equal(1S, MathModule.PointSide(a, b, New Coord With {.x = 5, .y = 3}))
            Assert.Equal(-1S, MathModule.PointSide(a, b, New Coord With {.x = 5, .y = -3}))
            Dim l = h.Doc.AddLine(0, 0, 10, 0, Color.Black)
            Assert.Equal(2.0F, l.Offset(2).P0.y, 4)
            Assert.Equal(-2.0F, l.Offset(-2).P1.y, 4)

            ' Rotation is counter-clockwise in degrees; the slope angle is signed.
            Dim r = MathModule.Ruota(New Coord With {.x = 1, .y = 0}, 90)
            Assert.Equal(0.0, r.x, 6) : Assert.Equal(1.0, r.y, 6)
            Dim p1 = New Coord With {.x = 4, .y = 4}
            Assert.Equal(45.0F, MathModule.CalcolaAngolo(a, p1, New Coord With {.x = 4, .y = 0}), 4)
            Assert.Equal(-45.0F, MathModule.CalcolaAngolo(a, New Coord With {.x = 4, .y = -4}, New Coord With {.x = 4, .y = 0}), 4)

            ' DXF colour indexes: the standard colours map both ways, black is drawn in contrast.
            Assert.Equal(1L, ClassDXF2.RGBToAcad(Color.Red))
            Assert.Equal(5L, ClassDXF2.RGBToAcad(Color.Blue))
            Assert.Equal(7L, ClassDXF2.RGBToAcad(Color.Black))
            Assert.Equal(Color.Red.ToArgb, ClassDXF2.AcadToRGB(1).ToArgb)
            Assert.Equal(Color.Black.ToArgb, ClassDXF2.AcadToRGB(7).ToArgb)
        End Using
    End Sub

End Class
