Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Xunit

''' <summary>
''' Walks the canvas through zoom all, zoom in and out, a mouse pan, the zoom history and a
''' two-click zoom window. After each step it reads the view through View, which turns
''' GetCurrentView's corners into a RectangleF.
''' </summary>
Public Class ViewTests

    Private Shared Function View(ByVal d As DirectCAD) As RectangleF
        Dim x1, y1, x2, y2 As Double
        d.GetCurrentView(x1, y1, x2, y2)
        Return RectangleF.FromLTRB(x1, y1, x2, y2)
    End Function

    <Fact>
    Public Sub ZoomInOutWindowExtentsPanAndBack()
        Using h As New CadHost
            Dim c = h.Canvas, d = h.Doc
            d.AddLine(1000, 1000, 1100, 1050, Color.Black)
            h.Run(Sub() c.ZoomAll())
            Dim ext = View(d)
            Assert.True(ext.Contains(New RectangleF(1000, 1000, 100, 50)))
            ' The extents must hold the line's 100 × 50 box with less than 20 units of extra
            ' width.
            Assert.True(ext.Width < 120)

            h.Run(Sub() c.ZoomIn())
            Assert.True(View(d).Width < ext.Width)
            h.Run(Sub() c.ZoomOut())
            h.Run(Sub() c.ZoomOut())
            Assert.True(View(d).Width > ext.Width)

            ' Panning 40 pixels to the right moves the view 40 pixels to the left.
            Dim before = View(d)
            c.Pan(True) : h.Mouse("down", 50, 50) : h.Mouse("move", 90, 50) : h.Mouse("up", 90, 50)
            ' A 40-pixel drag shifts the left edge by 40 / Eye drawing units. For example, at an
            ' Eye of 2 that is 20 units.
            Assert.Equal(before.Left - 40 / d.Eye, View(d).Left, 3)

            ' Back through the zoom history.
            h.Run(Sub() c.Pan(False))
            h.Run(Sub() c.ZoomLast())
            Assert.Equal(before.Left, View(d).Left, 3)
            ' Zoom window by two clicks.
            c.ZoomWindow()
            Dim w0 = h.W(100, 100), w1 = h.W(200, 180)
            h.Click(100, 100) : h.Click(200, 180)
            Dim win = View(d)
            ' Screen y grows downward, so the second click gives the smaller drawing y. The
            ' rectangle therefore runs from (w0.X, w1.Y) with height w0.Y − w1.Y. The new view
            ' must contain it and be less than 1.5 times its width.
            Assert.True(win.Contains(New RectangleF(w0.X, w1.Y, w1.X - w0.X, w0.Y - w1.Y)))
            Assert.True(win.Width < (w1.X - w0.X) * 1.5)

        End Using
    End Sub

End Class
