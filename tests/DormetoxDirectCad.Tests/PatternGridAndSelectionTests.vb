Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Elements
Imports Xunit

''' <summary>
''' Covers hatch patterns, the grid, moving a selection and the properties dialog. Steps that could
''' loop forever run through Ends, which fails the test after five seconds instead of hanging the
''' run. Steps that open a modal dialog rely on h.OnDialog to act on it and close it, so the call
''' returns.
''' </summary>
Public Class PatternGridAndSelectionTests

    ''' <summary>Runs a step on another thread and tells whether it ended within five seconds.</summary>
    Private Shared Function Ends(ByVal action As Action) As Boolean
        ' IsBackground lets the process exit even if the step never ends.
        Dim t As New Thread(Sub() action()) With {.IsBackground = True}
        t.Start()
        ' Join returns False when the five seconds pass before the step finishes.
        Return t.Join(5000)
    End Function

    ''' <summary>
    ''' A pattern line reads angle, origin x,y, offset x,y, then dash lengths. Here the offset is
    ''' 0,2 and both dashes are 0. If building this pattern loops, Ends returns False and the test
    ''' fails. Dispose releases the brush once it is built.
    ''' </summary>
    <Fact>
    Public Sub PatternWithZeroDashes_IsDrawn()
        ' A dashed row whose dash entries are all zero.
        Assert.True(Ends(Sub() HatchPattern.PatternFromHatchContent("*ZERO" & vbLf & "0, 0,0, 0,2, 0,0", 0, Color.Black, Color.White, 1).Dispose()))
    End Sub

    <Fact>
    Public Sub PatternFileAngle_IsReadTheSameUnderAnItalianCulture()
        ' The culture is saved here and restored in Finally after each call, so neither the second
        ' tile nor later tests inherit it.
        Dim culture = Thread.CurrentThread.CurrentCulture
        ' Each culture reads a file of its own, since a pattern is kept by its file name.
        Dim tile = Function(c As String)
                       Dim file As String = Path.Combine(Path.GetTempPath(), "hatch-" & Guid.NewGuid().ToString("N") & ".pat")
                       Try
                           ' 22.5 is written with a dot, while under it-IT the comma is the
                           ' decimal separator, so a culture-bound parse would read the angle
                           ' differently.
                           IO.File.WriteAllText(file, "*HALF" & vbLf & "22.5, 0,0, 0,3.175")
                           Thread.CurrentThread.CurrentCulture = New CultureInfo(c)
                           Using b = HatchPattern.PatternFromFile(file, 0, Color.Black, Color.White, 1)
                               Dim img = CType(b.Image, Bitmap)
                               ' The result joins the image size with one character per pixel of
                               ' the middle row, # for dark and . for light. Equal strings mean
                               ' the same tile was drawn.
                               Return img.Size.ToString() & String.Join("", Enumerable.Range(0, img.Width).Select(Function(x) If(img.GetPixel(x, img.Height \ 2).GetBrightness() < 0.5, "#", ".")))
                           End Using
                       Finally
                           Thread.CurrentThread.CurrentCulture = culture
                           IO.File.Delete(file)
                       End Try
                   End Function
        Assert.Equal(tile("en-US"), tile("it-IT"))
    End Sub

    <Fact>
    Public Sub GridWithDynamicSizing_IsDrawnOnAnEmptyView()
        Using h As New CadHost
            Dim d = h.Doc
            ' Undocking lets the zero size stick instead of being reset by the parent's layout.
            h.Canvas.Dock = DockStyle.None
            h.Canvas.Size = New Size(0, 0)
            ' Dynamic halving on a zero-size view is the case under test, and Ends catches a loop.
            d.Grid = New GCadGrid() With {.DinamicHalvin = True}
            d.ShowGrid = True
            Assert.True(Ends(Sub() d.DrawAll()))
        End Using
    End Sub

    <Fact>
    Public Sub MovingASelectedText_ShiftsIt()
        Using h As New CadHost
            Dim t = h.Doc.AddText("Pozzo 1", 5, 90, 2.5, 0, Color.Black)
            ' Showing grips marks the text as selected, and the test expects Traslate to move it.
            t.ShowGrips = True
            h.Doc.Traslate(10, -20)
            ' (5, 90) moved by (10, −20) gives (15, 70).
            Assert.Equal({15.0F, 70.0F}, {t.InsertPoint.x, t.InsertPoint.y})
        End Using
    End Sub

    <Fact>
    Public Sub PropertiesOfACircle_AreShown()
        Using h As New CadHost
            h.Doc.AddCircle(50, 50, 12.5, Color.Blue)
            ' The value stays −1 if the ObjectsInfo dialog never appears, which makes the
            ' assertion fail.
            Dim props As Integer = -1
            h.OnDialog = Sub(f)
                             If TypeOf f Is ObjectsInfo Then
                                 Dim tv = CType(f.Controls.Find("TV1", True)(0), TreeView)
                                 ' Selecting the first child of the Cerchi node makes the form
                                 ' fill pnlProperties, whose control count is read right after.
                                 h.Run(Sub() tv.SelectedNode = tv.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Cerchi").Nodes(0))
                                 props = f.Controls.Find("pnlProperties", True)(0).Controls.Count
                             End If
                             ' Every dialog is closed, ObjectsInfo included, so
                             ' ShowObjectsProperties returns.
                             f.Close()
                         End Sub
            h.Doc.ShowObjectsProperties(h.Form)
            Assert.True(props > 0)
        End Using
    End Sub

End Class
