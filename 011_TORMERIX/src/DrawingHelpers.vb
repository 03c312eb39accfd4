' Builds a dimensioned drawing of a structure and its results in the drawing host reached through
' RibbonHelper.DrawingHost. DrawRuler picks one of two geometry families by view mode and passes
' each X/Y array pair to DrawPolylines. DrawPolylines adds the polylines and, through
' DrawDimensions, bounding dimensions for the first polyline of each pair. DrawRuler then marks
' the nodes and calls DrawChart, which draws element value markers and nodal force arrows
' (DrawLabel) and moment arcs (DrawDimension), before one final redraw. Module state is the
' alternateSide toggle, shared by every DrawDimensions call, and the static step counter inside
' ConfigureLight.
Imports VectorDraw.Geometry
Imports VectorDraw.Professional.vdFigures
Imports VectorDraw.Professional.vdPrimaries

Partial Module DrawingHelpers

    ''' <summary>
    ''' Flips on each vertical dimension that DrawDimensions adds, so successive vertical dimensions
    ''' alternate between the left and right edge of their polyline's bounds; the value carries over
    ''' between calls and between drawings.
    ''' </summary>
    Private alternateSide As Boolean = True

#Region "Disegno della struttura"
    ''' <summary>
    ''' Adds every layer in a fixed order: frame, supports, optional grid, (section in the second
    ''' mode), loads, reactions, deformed shape with axes, then node circles and the chart. A layer
    ''' is skipped when its geometry call returns a non-zero errCode. dimensionMode is forwarded to
    ''' DrawPolylines as both dimension flags, so 0 adds horizontal and vertical dimensions and any
    ''' other value suppresses them.
    ''' </summary>
    Public Sub DrawRuler(ByVal offsetX As Single, ByVal offsetY As Single, ByVal deformedColor As Integer, ByVal frameColor As Long, ByVal supportColor As Integer, ByVal sectionColor As Integer, ByVal gridColor As Integer, ByVal loadColor As Integer, ByVal reactionColor As Integer, Optional ByRef dimensionMode As Short = 0)

        Dim frameX(,) As Single = Nothing, frameY(,) As Single
        Dim supportX(,) As Single, supportY(,) As Single
        Dim deformedX(,) As Single, deformedY(,) As Single
        Dim gridX(,) As Single, gridY(,) As Single
        Dim loadX(,) As Single, loadY(,) As Single
        Dim reactionX(,) As Single, reactionY(,) As Single
        Dim frameXAlt(,) As Single, frameYAlt(,) As Single
        Dim supportXAlt(,) As Single, supportYAlt(,) As Single
        Dim deformedXAlt(,) As Single, deformedYAlt(,) As Single
        Dim sectionX(,) As Single, sectionY(,) As Single
        Dim gridXAlt(,) As Single, gridYAlt(,) As Single
        Dim loadXAlt(,) As Single, loadYAlt(,) As Single
        Dim reactionXAlt(,) As Single, reactionYAlt(,) As Single
        Dim errCode As Short
        Dim n As Short

        ' ViewMode 1 uses the GetXxxGeometry family and any other value uses the GetXxxGeometryAlt
        ' family; the two branches differ in the section layer and the axis captions.
        If ReportUtilities.ProjectInfo.ViewMode = 1 Then

            Call GetFrameGeometry(frameX, frameY, errCode, 0)
            If errCode = 0 Then Call DrawPolylines(frameX, frameY, frameColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            Call GetSupportGeometry(supportX, supportY, errCode)
            If errCode = 0 Then Call DrawPolylines(supportX, supportY, supportColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            ' The grid is fetched and drawn only when ShowGrid is exactly 1.
            If ReportUtilities.SlopeData.ShowGrid = 1 Then
                Call GetGridGeometry(gridX, gridY, errCode)
                If errCode = 0 Then Call DrawPolylines(gridX, gridY, gridColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)
            End If

            Call GetLoadGeometry(loadX, loadY, errCode)
            If errCode = 0 Then Call DrawPolylines(loadX, loadY, loadColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            Call GetReactionGeometry(reactionX, reactionY, errCode)
            If errCode = 0 Then Call DrawPolylines(reactionX, reactionY, reactionColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            Call GetDeformedGeometry(deformedX, deformedY, errCode)
            ' The deformed arrays are rescaled in place before the errCode test, so DrawPolylines
            ' receives the rescaled coordinates.
            Call ScaleDeformedGeometry(deformedX, deformedY)
            If errCode = 0 Then
                Call DrawPolylines(deformedX, deformedY, deformedColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)
                If errCode = 0 Then
                    ' Two axes are drawn from the origin, one at 90 and one at 0 degrees, each
                    ' captioned by a looked-up string at (0,1) and (1,0), independent of
                    ' offsetX/offsetY.
                    Call DrawAxis(0, 0, 1, 90, -30, 0.03)
                    Call RibbonHelper.DrawingHost.AddMTextVariant(ResourceStrings.LookupString(54310), 0, 1, 0.2F, 0, 0)
                    Call DrawAxis(0, 0, 1, 0, -30, 0.03)
                    Call RibbonHelper.DrawingHost.AddMTextVariant(ResourceStrings.LookupString(54304), 1, 0, 0.2F, 0, 0)
                End If
            End If

        Else

            Call GetFrameGeometryAlt(frameXAlt, frameYAlt, errCode)
            If errCode = 0 Then Call DrawPolylines(frameXAlt, frameYAlt, frameColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            Call GetSupportGeometryAlt(supportXAlt, supportYAlt, errCode)
            If errCode = 0 Then Call DrawPolylines(supportXAlt, supportYAlt, supportColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            If ReportUtilities.SlopeData.ShowGrid = 1 Then
                Call GetGridGeometryAlt(gridXAlt, gridYAlt, errCode)
                If errCode = 0 Then Call DrawPolylines(gridXAlt, gridYAlt, gridColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)
            End If

            Call GetSectionGeometryAlt(sectionX, sectionY, errCode)
            ' The section layer passes dimensionMode as the mode argument and 0 as the vertical
            ' flag, so its vertical dimension is always requested while its horizontal one follows
            ' dimensionMode.
            If errCode = 0 Then Call DrawPolylines(sectionX, sectionY, sectionColor, offsetX, offsetY, dimensionMode, dimensionMode, 0)

            Call GetLoadGeometryAlt(loadXAlt, loadYAlt, errCode)
            If errCode = 0 Then Call DrawPolylines(loadXAlt, loadYAlt, loadColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            Call GetReactionGeometryAlt(reactionXAlt, reactionYAlt, errCode)
            If errCode = 0 Then Call DrawPolylines(reactionXAlt, reactionYAlt, reactionColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)

            Call GetDeformedGeometryAlt(deformedXAlt, deformedYAlt, errCode)
            Call ScaleDeformedGeometry(deformedXAlt, deformedYAlt)
            If errCode = 0 Then
                Call DrawPolylines(deformedXAlt, deformedYAlt, deformedColor, offsetX, offsetY, 0, dimensionMode, dimensionMode)
                If errCode = 0 Then
                    Call DrawAxis(0, 0, 1, 90, -30, 0.03)
                    Call RibbonHelper.DrawingHost.AddMTextVariant(ResourceStrings.LookupString(54308), 0, 1, 0.2F, 0, 0)
                    Call DrawAxis(0, 0, 1, 0, -30, 0.03)
                    Call RibbonHelper.DrawingHost.AddMTextVariant(ResourceStrings.LookupString(54329), 1, 0, 0.2F, 0, 0)
                End If
            End If

        End If

        ' Each node gets a blue circle of radius 0.1 at its Gamma/Delta coordinates, without
        ' offsetX/offsetY; node arrays are read from index 1.
        For n = 1 To UBound(FrameSolver.Model.Nodes)
            Call RibbonHelper.DrawingHost.AddCircle(FrameSolver.Model.Nodes(n).Gamma, FrameSolver.Model.Nodes(n).Delta, 0.1, Color.Blue.ToArgb())
        Next

        ' The chart is added after all geometry layers so its arrows and labels sit on top, and
        ' RedrawView runs once at the end for all added entities.
        Call DrawChart()

        Call RibbonHelper.DrawingHost.RedrawView()

    End Sub
#End Region

#Region "Disegno delle frecce con etichetta"
    ''' <summary>
    ''' Draws an arrow whose tip is at (x+offsetX, y+offsetY): the head and shaft are first built
    ''' pointing along +X, then rotated by angle degrees about the tip. The shaft runs back from the
    ''' tip by headSize plus the absolute value of length. Example: x=2, headSize=0.1, length=0.5,
    ''' angle=0 gives a shaft to x=1.4 and an arrow pointing right into (2,y); with length=-0.5 and
    ''' angle=180 the shaft end 1.4 is rotated to 2.6, so the arrow points left into the same point.
    ''' </summary>
    Public Sub DrawLabel(ByVal x As Double, ByVal y As Double, ByVal headSize As Double, ByVal length As Double, ByVal angle As Double, ByVal lineColor As Integer, Optional ByVal offsetX As Double = 0, Optional ByVal offsetY As Double = 0, Optional ByRef text As String = "", Optional ByRef textHeight As Double = 0)

        Dim tip, upper, lower As Object
        Dim xs() As Double, ys() As Double
        Dim mat As Matrix
        Dim head As vdPolyline
        Dim center As gPoint
        Dim positive As Boolean
        Dim shaft As vdLine
        Dim label As vdMText
        Dim xEnd As Single
        Dim xEndNeg As Single

        x = x + offsetX
        y = y + offsetY

        ' Head triangle: the tip plus two back points headSize behind it and headSize/3 above and
        ' below.
        tip = New Single() {x, y}
        upper = New Single() {x - headSize, y + headSize / 3}
        lower = New Single() {x - headSize, y - headSize / 3}

        xs = New Double() {tip(0), upper(0), lower(0)}
        ys = New Double() {tip(1), upper(1), lower(1)}

        mat = New Matrix()
        center = New gPoint(x, y)

        head = RibbonHelper.DrawingHost.AddPolyline(xs, ys, 0, lineColor, "", Nothing)

        ' Translate the tip to the origin, rotate about Z in radians, translate back, so rotation
        ' keeps the tip fixed on the target point.
        mat.IdentityMatrix()
        mat.TranslateMatrix(-1 * center)
        mat.RotateZMatrix(angle * Math.PI / 180)
        mat.TranslateMatrix(center)
        head.Transformby(mat)
        head.Update()

        positive = length > 0

        ' For a negative length, x - headSize + length equals x - headSize - |length|, so both
        ' branches give the same shaft length; a length of 0 leaves a shaft that only spans the
        ' head.
        If positive Then

            xEnd = x - headSize - length
            shaft = RibbonHelper.DrawingHost.AddLine(x, y, xEnd, y, 0, "")
            mat.IdentityMatrix()
            mat.TranslateMatrix(-1 * center)
            mat.RotateZMatrix(angle * Math.PI / 180)
            mat.TranslateMatrix(center)
            shaft.Transformby(mat)

        Else

            xEndNeg = x - headSize + length
            shaft = RibbonHelper.DrawingHost.AddLine(x, y, xEndNeg, y, 0, "")
            mat.IdentityMatrix()
            mat.TranslateMatrix(-1 * center)
            mat.RotateZMatrix(angle * Math.PI / 180)
            mat.TranslateMatrix(center)
            shaft.Transformby(mat)

        End If

        ' With a positive length the label is placed at the shaft end and rotated with the arrow;
        ' with length 0 no label is added.
        If Len(text) > 0 And length > 0 Then

            label = RibbonHelper.DrawingHost.AddMTextVariant(text, x - headSize - length, y, textHeight, 0, 0)
            mat.IdentityMatrix()
            mat.TranslateMatrix(-1 * center)
            mat.RotateZMatrix(angle * Math.PI / 180)
            mat.TranslateMatrix(center)
            label.Transformby(mat)

        ElseIf Len(text) > 0 And length < 0 Then

            ' With a negative length the label is added unrotated at x - headSize - length, which
            ' is |length| beyond the head's base toward +X.
            Call RibbonHelper.DrawingHost.AddMTextVariant(text, x - headSize - length, y, textHeight, 0, 0)

        End If

    End Sub
#End Region

#Region "Disegno dei momenti"
    ''' <summary>
    ''' Draws a moment symbol: an arc of the given radius around the offset point plus a zero-length
    ''' arrow head at one arc end, and an optional label at (x+radius, y-radius). The offsets are
    ''' applied here and not passed on to DrawLabel, so they count only once.
    ''' </summary>
    Public Sub DrawDimension(ByVal x As Double, ByVal y As Double, ByVal radius As Double, ByVal clockwise As Boolean, ByVal lineColor As Integer, ByRef text As String, ByRef textHeight As Double, Optional ByVal offsetX As Double = 0, Optional ByVal offsetY As Double = 0)

        Dim arcUp As Object
        Dim arcDown As Object
        Dim label As vdMText

        x = x + offsetX
        y = y + offsetY

        If clockwise Then

            ' Clockwise passes start 0 and end about 3π/2 radians, with the head at the right end
            ' of the horizontal diameter turned to -80 degrees; the other case passes about -π/2
            ' to π with the head on the left turned to -100 degrees.
            arcUp = RibbonHelper.DrawingHost.AddArc(x, y, radius, 0, 4.71225, 0)
            arcUp = Nothing
            Call DrawLabel(x + radius, y, 0.05, 0, -80, lineColor)

        Else

            arcDown = RibbonHelper.DrawingHost.AddArc(x, y, radius, -1.57075, 3.1415, 0)
            arcDown = Nothing
            Call DrawLabel(x - radius, y, 0.05, 0, -100, lineColor)

        End If

        If Len(text) > 0 Then
            label = RibbonHelper.DrawingHost.AddMTextVariant(text, x + radius, y - radius, textHeight, 0, 0)
            label = Nothing
        End If

    End Sub
#End Region

#Region "Disegno dei diagrammi e delle forze nodali"
    ''' <summary>
    ''' Runs in two passes: first one value marker per element, then arrows and moment arcs for
    ''' nonzero nodal components. Lengths are real values divided by user scales. Example: with
    ''' ElementScaleX 30, Alpha = -15 gives forceXLen -0.5, drawn as an arrow with tip at the node
    ''' and a 0.6-long shaft.
    ''' </summary>
    Public Sub DrawChart()

        Dim lastIndex As Short
        Dim nodeX As Double, forceY As Double, moment As Double, nodeY As Double
        Dim errCode As Short
        Dim curveColor As Integer
        Dim forceXLen As Double, forceYLen As Double
        Dim i As Short
        Dim forceX As Double
        Dim xs(,) As Single = Nothing
        Dim ys(,) As Single = Nothing
        Dim labelOffsetX As Double, labelOffsetY As Double
        Dim valueScale As Single
        Dim diagramValue As Double
        Dim valueText As String
        ' Text height follows ReportUtilities.Scale at half size, falling back to 0.15 when that
        ' gives zero or less.
        Dim textHeight As Double = ReportUtilities.Scale * 0.5
        Dim forceScale As Single

        If textHeight <= 0 Then textHeight = 0.15

        ' A non-positive ElementScaleY is replaced by 100 and written back into FrameSolver, so
        ' later calls see the default; an element Value of 250 then draws as 2.5.
        If FrameSolver.ElementScaleY <= 0 Then FrameSolver.ElementScaleY = 100
        valueScale = 1 / FrameSolver.ElementScaleY

        labelOffsetX = 0
        labelOffsetY = 0.1

        For i = 1 To UBound(FrameSolver.Model.Elements)

            diagramValue = FrameSolver.Model.Elements(i).Value * valueScale
            valueText = Format(FrameSolver.Model.Elements(i).Value, ResourceStrings.LookupString(54327))
            ' QBColor gives the elements 1 to 7 distinct colours; later elements keep the colour
            ' set for element 7.
            If i <= 7 Then curveColor = QBColor(i)

            If ReportUtilities.ProjectInfo.ViewMode = 1 Then

                Call GetFrameGeometry(xs, ys, errCode, 0)
                If xs IsNot Nothing And ys IsNot Nothing Then
                    lastIndex = UBound(xs, 1)
                    ' In this mode the frame rows are the first index: the two points come from
                    ' rows UBound-2 and UBound-3 of column 1. Odd element numbers pass True and
                    ' even ones False, alternating the marker side.
                    Call DrawDiagramValue(CDbl(xs(lastIndex - 2, 1)), CDbl(ys(lastIndex - 2, 1)), CDbl(xs(lastIndex - 3, 1)), CDbl(ys(lastIndex - 3, 1)), diagramValue, curveColor, valueText, i Mod 2 > 0, textHeight, labelOffsetX, labelOffsetY)
                Else
                    ' A missing frame geometry ends the whole routine, so the nodal force pass is
                    ' skipped as well.
                    Exit Sub
                End If

            Else

                Call GetFrameGeometryAlt(xs, ys, errCode)
                If xs IsNot Nothing And ys IsNot Nothing Then
                    ' In this mode points run along the second index: with UBound 10, lastIndex is
                    ' 8 and columns 6 and 5 of row 1 are used; the guard needs UBound above 5, and
                    ' elements failing it draw nothing.
                    lastIndex = UBound(xs, 2) - 2
                    If lastIndex - 3 > 0 Then
                        Call DrawDiagramValue(CDbl(xs(1, lastIndex - 2)), CDbl(ys(1, lastIndex - 2)), CDbl(xs(1, lastIndex - 3)), CDbl(ys(1, lastIndex - 3)), diagramValue, curveColor, valueText, i Mod 2 > 0, textHeight, labelOffsetX, labelOffsetY)
                    End If
                Else
                    Exit Sub
                End If

            End If

        Next

        ' A non-positive ElementScaleX is replaced by 30 and stored back; force arrow lengths are
        ' Alpha and Beta divided by this scale.
        If FrameSolver.ElementScaleX <= 0 Then FrameSolver.ElementScaleX = 30
        forceScale = 1 / FrameSolver.ElementScaleX

        labelOffsetX = 0
        labelOffsetY = 0

        For i = 1 To UBound(FrameSolver.Model.Nodes)

            forceX = FrameSolver.Model.Nodes(i).Alpha
            forceY = FrameSolver.Model.Nodes(i).Beta
            moment = FrameSolver.Model.Nodes(i).Epsilon
            nodeX = FrameSolver.Model.Nodes(i).Gamma
            nodeY = FrameSolver.Model.Nodes(i).Delta
            forceXLen = forceX * forceScale
            forceYLen = forceY * forceScale

            ' Horizontal forces: positive values use angle 0 (arrow pointing +X into the node),
            ' negative ones angle 180 (pointing -X); zero draws nothing.
            If forceX > 0 Then
                Call DrawLabel(nodeX, nodeY, 0.1, forceXLen, 0, Color.Black.ToArgb(), labelOffsetX, labelOffsetY, Format(FrameSolver.Model.Nodes(i).Alpha, ResourceStrings.LookupString(54276)) & ResourceStrings.LookupString(54303), textHeight)
            ElseIf forceX < 0 Then
                Call DrawLabel(nodeX, nodeY, 0.1, forceXLen, 180, Color.Black.ToArgb(), labelOffsetX, labelOffsetY, Format(FrameSolver.Model.Nodes(i).Alpha, ResourceStrings.LookupString(54276)) & ResourceStrings.LookupString(54303), textHeight)
            End If

            ' Vertical forces: angle 270 places the shaft above the node so positive Beta points
            ' down, angle 90 places it below so negative Beta points up.
            If forceY > 0 Then
                Call DrawLabel(nodeX, nodeY, 0.1, forceYLen, 270, Color.Black.ToArgb(), labelOffsetX, labelOffsetY, Format(FrameSolver.Model.Nodes(i).Beta, ResourceStrings.LookupString(54276)) & ResourceStrings.LookupString(54303), textHeight)
            ElseIf forceY < 0 Then
                Call DrawLabel(nodeX, nodeY, 0.1, forceYLen, 90, Color.Black.ToArgb(), labelOffsetX, labelOffsetY, Format(FrameSolver.Model.Nodes(i).Beta, ResourceStrings.LookupString(54276)) & ResourceStrings.LookupString(54303), textHeight)
            End If

            ' Positive Epsilon draws the counter-clockwise arc and negative the clockwise one,
            ' radius 0.2; zero draws no symbol.
            If moment > 0 Then
                Call DrawDimension(nodeX, nodeY, 0.2, False, Color.Black.ToArgb(), Format(FrameSolver.Model.Nodes(i).Epsilon, ResourceStrings.LookupString(54276)) & ResourceStrings.LookupString(54291), textHeight, labelOffsetX, labelOffsetY)
            ElseIf moment < 0 Then
                Call DrawDimension(nodeX, nodeY, 0.2, True, Color.Black.ToArgb(), Format(FrameSolver.Model.Nodes(i).Epsilon, ResourceStrings.LookupString(54276)) & ResourceStrings.LookupString(54291), textHeight, labelOffsetX, labelOffsetY)
            End If

        Next

    End Sub
#End Region

#Region "Disegno delle polilinee"
    ''' <summary>
    ''' Arrays are read from index 1 in both dimensions, and every point is shifted by
    ''' offsetX/offsetY. One row means one polyline across all columns; more rows mean one polyline
    ''' per column through its rows. Example: bounds (1 To 3, 1 To 2) give two three-point
    ''' polylines. Only the first polyline of a call gets dimensions, using dimX and dimY as the
    ''' horizontal and vertical flags.
    ''' </summary>
    Private Sub DrawPolylines(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef lineColor As Integer, ByVal offsetX As Single, ByVal offsetY As Single, ByVal mode As Short, Optional ByVal dimX As Short = 0, Optional ByVal dimY As Short = 0)

        Dim j As Short
        Dim k As Short
        Dim px() As Double, py() As Double
        Dim points As Object
        Dim dimOffsetX As Double, dimOffsetY As Double
        Dim rows As Short, cols As Short
        Dim dimsDone As Short
        Dim poly As vdPolyline

        ' Null arrays or an upper row bound of 0 add nothing and leave the dimension toggle
        ' untouched.
        If xs Is Nothing Or ys Is Nothing Then Exit Sub

        rows = UBound(xs, 1)
        cols = UBound(xs, 2)
        dimsDone = -1

        If rows = 0 Then Exit Sub

        If rows = 1 Then

            px = New Double(cols - 1) {}
            py = New Double(cols - 1) {}
            points = New Object(cols - 1) {}

            For j = 1 To cols
                px(j - 1) = offsetX + xs(1, j)
                py(j - 1) = offsetY + ys(1, j)
                points(j - 1) = New Double() {px(j - 1), py(j - 1)}
            Next

            ' dimOffsetX and dimOffsetY are never assigned, so DrawDimensions always receives 0
            ' for them; ReportUtilities.Scale is passed as the dimension text height.
            If dimsDone = -1 Then
                If points IsNot Nothing Then
                    Call DrawDimensions(points, dimX, dimY, dimOffsetX, dimOffsetY, 2, 0.2F, ReportUtilities.Scale)
                    dimsDone = dimsDone + 1
                End If
            End If

            poly = RibbonHelper.DrawingHost.AddPolyline(px, py, 0, lineColor, "", Nothing)
            poly = Nothing

        Else

            ' points is rebuilt per column, so the one passed to DrawDimensions holds only the
            ' first column's points.
            points = New Object(rows - 1) {}

            For j = 1 To cols

                px = New Double(rows - 1) {}
                py = New Double(rows - 1) {}
                points = New Object(rows - 1) {}

                For k = 1 To rows
                    px(k - 1) = offsetX + xs(k, j)
                    py(k - 1) = offsetY + ys(k, j)
                    points(k - 1) = New Double() {px(k - 1), py(k - 1)}
                Next

                poly = RibbonHelper.DrawingHost.AddPolyline(px, py, 0, lineColor, "", Nothing)
                poly = Nothing

                ' dimsDone moves from -1 to 0 after the first column, stopping dimensions for the
                ' remaining columns.
                If dimsDone = -1 Then
                    Call DrawDimensions(points, dimX, dimY, dimOffsetX, dimOffsetY, 2, 0.2F, ReportUtilities.Scale)
                    dimsDone = dimsDone + 1
                End If

            Next

        End If

    End Sub
#End Region

#Region "Quotatura automatica"
    ''' <summary>
    ''' Adds up to two dimensions over the bounds of points: a horizontal one under the bottom edge
    ''' when horizontalMode is 0, and a vertical one when verticalMode is 0. A zero width or height
    ''' skips that dimension.
    ''' </summary>
    Private Sub DrawDimensions(ByRef points As Object, ByVal horizontalMode As Short, ByVal verticalMode As Short, ByVal offsetX As Single, ByVal offsetY As Single, Optional ByVal precision As Short = 2, Optional ByVal arrowSize As Single = 0.2F, Optional ByVal textHeight As Single = 0.2F)

        ' The offset is four text heights, taken from the height as passed in; textHeight 0.2
        ' gives -0.8.
        Dim dimOffset As Double = -textHeight * 4
        Dim lastPoint As Short = UBound(points, 1)
        Dim style As vdDimstyle
        Dim minX As Single, maxX As Single, minY As Single, maxY As Single
        Dim n As Short
        Dim startPoint As Object, endPoint As Object
        Dim dimH As vdDimension
        Dim dimV As vdDimension

        If precision = 0 Then precision = 2
        If arrowSize = 0 Then arrowSize = 0.2F
        If textHeight = 0 Then textHeight = 0.2F

        ' The dimension style is found or created by name; precision, arrow size and text height
        ' are applied only on creation, so an existing style keeps its settings.
        style = RibbonHelper.DrawingHost.Document.DimStyles.FindName(ResourceStrings.LookupString(54294))
        If style Is Nothing Then
            style = RibbonHelper.DrawingHost.Document.DimStyles.Add(ResourceStrings.LookupString(54294))
            style.DecimalPrecision = precision
            style.ArrowSize = arrowSize
            style.TextHeight = textHeight
        End If

        ' Bounds start from ±999 and are folded over every point through ChooseValue and
        ' ResolveBoundary.
        minX = 999
        minY = 999
        maxX = -999
        maxY = -999

        For n = 0 To lastPoint
            minX = ReportUtilities.ChooseValue(minX, points(n)(0))
            minY = ReportUtilities.ChooseValue(minY, points(n)(1))
            maxX = ReportUtilities.ResolveBoundary(maxX, points(n)(0))
            maxY = ReportUtilities.ResolveBoundary(maxY, points(n)(1))
        Next

        ' The horizontal dimension runs from (minX,minY) to (maxX,minY) with offset -dimOffset,
        ' four text heights.
        If horizontalMode = 0 Then
            If maxX - minX <> 0 Then
                startPoint = New Single() {minX, minY, 0}
                endPoint = New Single() {maxX, minY, 0}
                dimH = RibbonHelper.DrawingHost.AddDimension(startPoint(0), startPoint(1), endPoint(0), endPoint(1), 0, textHeight, textHeight, -dimOffset)
                dimH.Style = style
                dimH = Nothing
            End If
        End If

        If verticalMode = 0 Then
            If maxY - minY <> 0 Then

                ' A True toggle uses the left edge minX with the negative offset; False uses the
                ' right edge maxX and flips the offset to positive, placing each dimension on its
                ' own side.
                If alternateSide Then
                    startPoint = New Single() {minX, minY, 0}
                    endPoint = New Single() {minX, maxY, 0}
                    alternateSide = False
                Else
                    startPoint = New Single() {maxX, minY, 0}
                    endPoint = New Single() {maxX, maxY, 0}
                    alternateSide = True
                    dimOffset = -dimOffset
                End If

                dimV = RibbonHelper.DrawingHost.AddDimension(startPoint(0), startPoint(1), endPoint(0), endPoint(1), 0, textHeight, textHeight, dimOffset)
                dimV.Style = style
                dimV = Nothing

            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Forwards the flag to RibbonHelper.SetRibbonEnabled.
    ''' </summary>
    Public Sub ClearRedraw(ByRef enabled As Boolean)
        Call RibbonHelper.SetRibbonEnabled(enabled)
    End Sub

#Region "Posizionamento della luce"
    ''' <summary>
    ''' Each call advances a five-step cycle and moves the named light: steps 1 to 4 put it over the
    ''' four corners of the model extents, aiming diagonally outward and down with falloff 70, and
    ''' step 5 centres it aiming straight down with falloff 180.
    ''' </summary>
    Public Sub ConfigureLight()

        Static lightStep As Object

        Dim extents As Object
        Dim posX As Double, posY As Double
        Dim cornerAX As Double, cornerAY As Double
        Dim cornerBX As Double, cornerBY As Double
        Dim dirX As Short, dirY As Short
        Dim fallOff As Object
        Dim light As vdLight

        ' The static Object starts as Nothing, which adds as 0, so the first call gives step 1;
        ' reaching 6 wraps to 1, and the step advances even when the light is not found.
        lightStep = lightStep + 1
        If lightStep = 6 Then lightStep = 1

        extents = RibbonHelper.DrawingHost.Document.Model.GetExtents()
        ' The two extent corners are read through late binding: indexes 0 and 1 of two named
        ' properties give each corner's X and Y.
        cornerAX = CallByName(extents, ResourceStrings.LookupString(54394), CallType.Get, 0)
        cornerAY = CallByName(extents, ResourceStrings.LookupString(54394), CallType.Get, 1)
        cornerBX = CallByName(extents, ResourceStrings.LookupString(54374), CallType.Get, 0)
        cornerBY = CallByName(extents, ResourceStrings.LookupString(54374), CallType.Get, 1)

        Select Case lightStep
            Case 1
                posX = cornerBX
                posY = cornerBY
                dirX = 1
                dirY = 1
                fallOff = 70
            Case 2
                posX = cornerAX
                posY = cornerBY
                dirX = -1
                dirY = 1
                fallOff = 70
            Case 3
                posX = cornerAX
                posY = cornerAY
                dirX = -1
                dirY = -1
                fallOff = 70
            Case 4
                posX = cornerBX
                posY = cornerAY
                dirX = 1
                dirY = -1
                fallOff = 70
            Case 5
                posX = (cornerAX + cornerBX) / 2
                posY = (cornerAY + cornerBY) / 2
                dirX = 0
                dirY = 0
                fallOff = 180
        End Select

        ' Only X, Y, direction and falloff change; the light keeps its own Z, and a missing light
        ' leaves the drawing unchanged.
        light = RibbonHelper.DrawingHost.Control.ActiveDocument.Lights.FindName(ResourceStrings.LookupString(54398))
        If light IsNot Nothing Then
            light.Position = New gPoint(posX, posY, light.Position(2))
            light.SpotDirection = New Vector(dirX, dirY, -1)
            light.SpotFallOff = fallOff
        End If

    End Sub
#End Region

End Module
