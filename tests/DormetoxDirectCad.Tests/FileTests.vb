Imports System.IO
Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum
Imports Xunit

''' <summary>
''' Round-trips a drawing through the native file format and through DXF, and checks how the canvas
''' view and bitmap behave. Each file test builds objects on a CadHost document, writes them to a
''' unique temporary file, and reads them back. It then compares the object types in order, key
''' coordinates, colour, text and layer. The file is deleted in Finally even when an assertion
''' fails. The DXF import goes through the canvas's open dialog, so h.OnDialog fills in the path and
''' presses Open while the import runs.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' Shared fixture with one object of each kind, all created after Walls becomes the active
    ''' layer. The read-back tests expect exactly this order: ELine ECircle EArc EText EPolygon.
    ''' </summary>
    Private Shared Sub Draw(ByVal d As DirectCAD)
        d.AddLayer("Walls")
        d.ActiveLAyer = "Walls"
        d.AddLine(10, 20, 110, 70, Color.Red)
        d.AddCircle(50, 50, 12.5, Color.Blue)
        d.AddArc(0, 0, 5, 30, 120, Color.Black)
        d.AddText("Pozzo 1", 5, 90, 2.5, 0, Color.Black)
        d.AddPolyGon({0.0, 40, 40, 0}, {0.0, 0, 30, 30}, Color.Black)
    End Sub

    <Fact>
    Public Sub GraphicsToFile_GraphicsFromFile_KeepObjectsAndLayers()
        ' GetTempFileName creates an empty file, which GraphicsToFile then fills.
        Dim file As String = Path.GetTempFileName()
        Try
            Using h As New CadHost
                Draw(h.Doc)
                h.Doc.GraphicsToFile(file)
                ' Emptying the document between saving and loading makes the counts and order
                ' below come only from the file.
                h.Doc.NewDocument()
                Assert.Equal(0, h.Doc.ObjectsCount)
                h.Doc.GraphicsFromFile(file)
                Dim e = h.Doc.Entities
                ' The loaded entities keep the insertion order used by Draw.
                Assert.Equal("ELine ECircle EArc EText EPolygon", String.Join(" ", e.Select(Function(o) o.Type)))
                Dim l As GCadLine = e(0)
                ' 110 is the x of the line's second end point, (110, 70).
                Assert.Equal(110.0F, l.P1.x)
                Assert.Equal(Color.Red.ToArgb, l.Colore.ToArgb)
                Assert.Equal("Pozzo 1", CType(e(3), GCadText).Text)
                Assert.Equal("Walls", e(4).LayerName)
                Assert.Contains(h.Doc.Layers, Function(x) x.LayerName = "Walls")
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub GraphicsFromFile_RefusesATypeADrawingDoesNotHold()
        Dim file As String = Path.GetTempFileName()
        Try
            Using h As New CadHost
                ' A System.Version is placed in Tag and written with the arc, but it is not a type
                ' the loader accepts back.
                h.Doc.AddArc(0, 0, 5, 30, 120, Color.Black).Tag = New Version(1, 0)
                h.Doc.GraphicsToFile(file)
                ' The load failure surfaces as an ApplicationException, with the
                ' SerializationException kept as its inner exception.
                Dim ex = Assert.Throws(Of ApplicationException)(Sub() h.Doc.GraphicsFromFile(file))
                Assert.IsType(Of Runtime.Serialization.SerializationException)(ex.InnerException)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ARegionWithAnOperationABezierAndADimension_AreSavedAndLoadedBack()
        Dim file As String = Path.GetTempFileName()
        Try
            Using h As New CadHost
                Dim d = h.Doc
                ' The region starts from the 10-unit triangle and then excludes the 5-unit
                ' triangle inside it. Both polygons came from AddPolyGon, so they are entities of
                ' their own besides the region.
                Dim r As New GCadRegion(d.AddPolyGon({0.0, 10, 10}, {0.0, 0, 10}, Color.Black))
                r.exclude(d.AddPolyGon({0.0, 5, 5}, {0.0, 0, 5}, Color.Black))
                d.AddObject(r)
                Dim b = d.AddBezier(0, 0, 1, 1, 2, 1, 3, 0, Color.Black)
                d.AddDim(0, 0, 10, 0, EnumQuoteType.ELinear, 2, 1, Color.Black)
                ' The unlicensed canvas refuses the redraw after it has made the bitmap.
                h.Run(Sub() d.DrawAll())
                b.Draw()
                d.GraphicsToFile(file)
                ' The load runs without NewDocument, yet five entities remain afterwards, so
                ' GraphicsFromFile replaces the content rather than adding to it.
                d.GraphicsFromFile(file)
                Assert.Equal("EPolygon EPolygon ERegion EBezier EDim", String.Join(" ", d.Entities.Select(Function(o) o.Type)))
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub DxfWrittenAndReadBack()
        ' A GUID-based name with a .dxf extension gives each run its own file.
        Dim file As String = Path.Combine(Path.GetTempPath(), "cad-" & Guid.NewGuid().ToString("N") & ".dxf")
        Try
            Using h As New CadHost
                Draw(h.Doc)
                h.Doc.DXFExport(file)
                ' Finding the ENTITIES section name in the text is a quick check that the export
                ' wrote DXF content.
                Assert.Contains("ENTITIES", IO.File.ReadAllText(file))

                ' The import dialog is answered with the file just written.
                h.OnDialog = Sub(f)
                                 ' The dialog titled Open gets the written path in its empty combo
                                 ' box and its Open button pressed. Any other dialog is closed, so
                                 ' no modal window can stall the import.
                                 If f.Text = "Open" Then
                                     f.Controls.OfType(Of ComboBox)().First(Function(x) x.Text = "").Text = file
                                     f.Controls.OfType(Of Button)().First(Function(x) x.Text = "Open").PerformClick()
                                 Else
                                     f.Close()
                                 End If
                             End Sub
                ' The document is emptied so the entities checked below come only from the
                ' imported file.
                h.Doc.NewDocument()
                h.Run(Sub() h.Canvas.DXFImport())
                Dim e = h.Doc.Entities
                Assert.Equal("ELine ECircle EArc EText EPolygon", String.Join(" ", e.Select(Function(o) o.Type)))
                Dim l As GCadLine = e(0)
                Assert.Equal({10.0F, 20.0F, 110.0F, 70.0F}, {l.P0.x, l.P0.y, l.P1.x, l.P1.y})
                Assert.Equal(Color.Red.ToArgb, l.Colore.ToArgb)
                Dim c As GCadCircle = e(1)
                Assert.Equal(12.5F, c.Radius)
                Dim a As GCadArc = e(2)
                ' Draw passed 30 and 120 as start and end angles, and the import gives start 30
                ' and sweep 120 − 30 = 90.
                Assert.Equal({30.0F, 90.0F}, {a.StartAngle, a.SweepAngle})
                Assert.Equal("Pozzo 1", CType(e(3), GCadText).Text)
                ' The closed outline comes back with its first corner repeated at the end.
                Dim pg As GCadPoligon = e(4)
                Assert.Equal(5, pg.Vertici.Length)
                Assert.Equal("Walls", pg.LayerName)
                Assert.Contains(h.Doc.Layers, Function(x) x.LayerName = "Walls")
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ABezierCurve_IsExportedToDxfAlongItsCurve()
        Dim file As String = Path.Combine(Path.GetTempPath(), "cad-" & Guid.NewGuid().ToString("N") & ".dxf")
        Try
            Using h As New CadHost
                h.Doc.AddBezier(0, 0, 0, 10, 10, 10, 10, 0, Color.Black)
                h.Doc.DXFExport(file)
                ' The check looks for a VERTEX whose fourth and sixth following lines hold 5.0 and
                ' 7.5, read as its x and y. The range stops at Length − 7 so that i + 6 stays
                ' inside the array. With control points (0,0), (0,10), (10,10), (10,0), the curve
                ' at t = 0.5 is ((0 + 0 + 30 + 10) / 8, (0 + 30 + 30 + 0) / 8) = (5, 7.5).
                Dim l = IO.File.ReadAllLines(file).Select(Function(x) x.Trim()).ToArray()
                ' The middle of the curve is (5, 7.5), off the chord from (0, 0) to (10, 0).
                Assert.Contains(Enumerable.Range(0, l.Length - 7).Where(Function(i) l(i) = "VERTEX"), Function(i) l(i + 4) = "5.0" AndAlso l(i + 6) = "7.5")
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub BitmapOfTheCurrentView_KeepsTheCanvasView()
        Using h As New CadHost
            Dim x1, y1, x2, y2 As Double
            h.Doc.GetCurrentView(x1, y1, x2, y2)
            ' Rendering the current view into a 640×480 bitmap must leave the document's view
            ' unchanged, as the coordinate-by-coordinate comparison below confirms.
            Dim bmp = h.Canvas.GetBitmapCurrentView(640, 480)
            Assert.Equal(New Size(640, 480), bmp.Size)
            Dim a1, b1, a2, b2 As Double
            h.Doc.GetCurrentView(a1, b1, a2, b2)
            Assert.Equal({x1, y1, x2, y2}, {a1, b1, a2, b2})
            ' With objects the rendering needs a licence, which the canvas has not.
            h.Doc.AddLine(0, 0, 10, 10, Color.Black)
            h.Run(Sub() h.Canvas.GetBitmapCurrentView(640, 480))
            Assert.Equal(1, h.Refusals)
        End Using
    End Sub

End Class
