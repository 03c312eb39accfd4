Imports System.Reflection
Imports ESD
Imports Xunit

''' <summary>
''' Fills a project through p.ScriviProgetto and switches to the geometry tab. It checks that the
''' data reached the project and that the section was drawn. It also checks that the zoom, pan and
''' distance buttons act on the canvas even though every redraw fails its licence check.
''' </summary>
Public Class DisegnoTests

    <Fact>
    Public Sub Geometria_TabTakesTheDataAndDrawsTheSectionOnTheCanvas()
        Using p As New Programma()
            p.ScriviProgetto()
            p.Scheda(2)
            ' The written values are read back from the project's geometry, general data and
            ' geotechnical parts.
            Assert.Equal(6.0F, p.Progetto.Geometria.LarghezzaCoronamentoB1)
            Assert.Equal(0.1F, p.Progetto.DatiGenerali.CoeffSismaH)
            Assert.Equal(1.2F, p.Progetto.DatiGenerali.CoeffSicurezza.SerbatoioRapidamenteSvuotato)
            Assert.Equal(30.0F, p.Progetto.Geotech.FrictionAngle)
            ' More than five entities shows the section was drawn rather than an empty document.
            Assert.True(p.Mdi.Canvas1.ActiveDocument.Entities.Count > 5)
            Assert.True(p.Mdi.RibbonButtonPreview.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Zoom_ButtonsChangeTheViewPanTogglesAndTheDistanceToggleShowsTheReadout()
        Using p As New Programma()
            p.ScriviProgetto()
            p.Scheda(2)
            Dim doc = p.Mdi.Canvas1.ActiveDocument
            Dim vista As Func(Of String) = Function()
                                               Dim c As Dormeto.xDirectCad.DormeToCad.Coord
                                               ' The drawing point for c's pixel, formatted to
                                               ' three decimals, changes whenever the view does, so
                                               ' it serves as a fingerprint of the view.
                                               c = doc.CoordPixCoordToReal(c)
                                               Return c.x.ToString("0.000") & ";" & c.y.ToString("0.000")
                                           End Function
            Dim prima As String = vista()
            p.Clic(p.Mdi.RibbonButtonZommT)
            Dim tutto As String = vista()
            p.Clic(p.Mdi.RibbonButtonM)
            p.Clic(p.Mdi.RibbonButtonZoomP)
            p.Clic(p.Mdi.RibbonButtonRidisegna)
            p.Clic(p.Mdi.RibbonButtonPan)
            ' The first Pan click sets the NoMove2D cursor, and the second click restores a
            ' different one.
            Assert.Equal(Cursors.NoMove2D, p.Mdi.Canvas1.Cursor)
            p.Clic(p.Mdi.RibbonButtonPan)
            Assert.NotEqual(Cursors.NoMove2D, p.Mdi.Canvas1.Cursor)
            p.Clic(p.Mdi.RibbonToggleButtonDistanza)
            Assert.True(p.Mdi.RibbonToggleButtonDistanza.Pressed)
            ' OnMouseMove is protected, so it is raised by reflection at pixel (100, 100) to
            ' update the coordinate and distance readouts.
            GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.Mdi.Canvas1, {New MouseEventArgs(MouseButtons.None, 0, 100, 100, 0)})
            Assert.StartsWith("(x", p.Mdi.RibbonTextBoxCoordinate.Text)
            Assert.Equal(p.Mdi.Canvas1.AngleDistance, p.Mdi.RibbonTextBox1.Text)
            ' Zoom all must have moved the view away from the starting one.
            Assert.NotEqual(prima, tutto)
            ' Each redraw ends where the canvas refuses to render without its component key (014).
            Assert.All(p.Errori, Sub(x) Assert.Equal("DirectCad - Invalid license", x.Message))
        End Using
    End Sub

End Class
