Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Elements
Imports Xunit

Public Class EditTests

    <Fact>
    Public Sub SelectMoveRotateMeasureDelete_ByMouse()
        Using h As New CadHost
            Dim c = h.Canvas, d = h.Doc
            Dim a = h.W(100, 100), b = h.W(200, 100)
            Dim l = d.AddLine(a.X, a.Y, b.X, b.Y, Color.Black)
            Dim p = d.AddPoint(h.W(300, 250).X, h.W(300, 250).Y, Color.Red, 2)

            c.ToolSelect() : h.Click(150, 101)
            Assert.True(l.ShowGrips)
            Assert.False(p.ShowGrips)

            ' Moving: the selection's lower-left corner follows the pointer.
            c.ToolMove() : h.Click(150, 100) : h.Mouse("move", 120, 150) : h.Click(120, 150)
            Dim s = h.W(120, 150)
            Assert.Equal(s.X, l.P0.x, 3) : Assert.Equal(s.Y, l.P0.y, 3)
            Assert.Equal(s.X + (b.X - a.X), l.P1.x, 3)

            ' Rotating about the start: reference to the right, final point above, 90 degrees.
            c.ToolRotate() : h.Click(120, 150) : h.Click(170, 150) : h.Click(120, 100)
            Assert.Equal(s.X, l.P1.x, 2)
            Assert.Equal(s.Y + (b.X - a.X), l.P1.y, 2)

            ' Measuring while dragging: 30 by 40 pixels.
            c.ToolMeasureDistance() : h.Click(10, 10) : h.Mouse("move", 40, 50)
            Assert.StartsWith("D=" & (50 / d.Eye).ToString("0.00"), c.AngleDistance)

            ' Deleting removes the object clicked and the selection.
            d.ObjectsDeselect()
            c.ToolDelete() : h.Click(300, 250)
            Assert.Equal({l}, d.Entities)
            ' Every finished edit asks for a redraw, which the canvas refuses with no licence.
            Assert.True(h.Refusals >= 3)
        End Using
    End Sub

    <Fact>
    Public Sub Layers_HideTheirObjectsFromPicking_GridAndRulersDraw()
        Using h As New CadHost
            Dim d = h.Doc
            ' An empty drawing needs no licence to show the grid and the rulers.
            d.Grid = New GCadGrid() With {.GridColor = Color.Red}
            d.ShowGrid = True
            d.ShowRulers = True
            d.DrawAll()
            Dim bmp As Bitmap = d.getImage
            Assert.Equal(d.Rulers.BorderColor.ToArgb, bmp.GetPixel(2, 150).ToArgb)
            Dim reds As Integer = 0
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).R > 200 AndAlso bmp.GetPixel(x, y).G < 50 Then reds += 1
                Next
            Next
            Assert.True(reds > 2)

            d.AddLayer("Quote")
            d.ActiveLAyer = "QUOTE"
            Dim a = h.W(100, 100), b = h.W(200, 100)
            Dim l = d.AddLine(a.X, a.Y, b.X, b.Y, Color.Black)
            Assert.Equal("Quote", l.LayerName)
            Assert.Same(l, d.GetEntityFromPoint(150, 100))
            d.Layers.Find(Function(x) x.LayerName = "Quote").Visible = False
            Assert.Null(d.GetEntityFromPoint(150, 100))
        End Using
    End Sub

End Class
