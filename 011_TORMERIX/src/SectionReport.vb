''' <summary>
''' Writes a section report to a text file through file number 1 and reads a separate positional
''' text file back into ByRef outputs. WriteSectionReport mirrors every coordinate set in X, then
''' writes labelled header values from CurrentData, the ground profile, a four-point outline, model
''' extremes and colours, and one or two section point tables. Those tables come from
''' BuildLayerOutline and, when SlopeData.bko is 1, from BuildOutline. ReadSectionFile locates each
''' value by its line position, not by label. All point arrays are 1-based, and index 0 is never
''' written or read, so CurrentData must be filled before writing and file number 1 must be free for
''' either routine.
''' </summary>
Friend Module SectionReport

    Public Structure SectionItem
        Dim Index As Short
        Dim Label As String
        Dim StartX As Single
        Dim StartY As Single
        Dim EndX As Single
        Dim EndY As Single
        Dim Angle As Single
        Dim Thickness As Single
        Dim Weight As Single
    End Structure

    Public Structure SectionData
        Dim Title As String
        Dim Depth As Single
        Dim Width As Single
        Dim Height As Single
        Dim Span As Single
        Dim Offset As Single
        Dim Breadth As Single
        Dim Elevation As Single
        Dim Material As String
        Dim Density As Single
        Dim Stiffness As Single
        Dim Code As String
        Dim ItemCount As Short
        Dim Mass As Single
        Dim RowCount As Short
        Dim ColumnCount As Short
        Dim LayerCount As Short
        Dim Length As Single
        Dim Items() As SectionItem
        Dim Cover As Single
        Dim Limit As Single
        Dim LowerBounds() As Single
        Dim UpperBounds() As Single
        Dim Notes As String
        Dim Flags As Short
        Dim Comment As String
    End Structure

    ''' <summary>
    ''' Shared report header state: WriteSectionReport writes its Flags, ItemCount, Code, Mass,
    ''' Depth, Width, Height, Span and Length fields, so a caller must fill these before writing.
    ''' </summary>
    Public CurrentData As SectionData
    Dim pendingText As String

    ''' <summary>
    ''' Builds the ground profile, the outline and the section tables in memory, then writes
    ''' everything in one pass; filePath is opened for output, so any existing file at that path is
    ''' replaced.
    ''' </summary>
    Public Function WriteSectionReport(ByRef layoutMode As Object, ByRef gradient As Double, ByRef overhang As Double, ByRef thickness As Double, _
                         ByRef offsetX As Double, ByRef baseWidth As Double, ByRef baseLevel As Double, ByRef originX As Double, _
                         ByRef topWidth As Double, ByRef embedment As Double, ByRef stepWidth As Double, ByRef stepHeight As Double, _
                         ByRef surface As ReportUtilities.SurfaceData, ByRef filePath As String)

        Dim profileX() As Double
        Dim profileY() As Double
        Dim outlineX() As Double
        Dim outlineY() As Double
        Dim maxLength1, maxHeight1, minLength1, minHeight1 As Double
        Dim maxLength2, maxHeight2, minLength2, minHeight2 As Double
        Dim modelLength, modelWidth As Double
        Dim sectionX() As Single
        Dim sectionY() As Single
        Dim partialDepth, firstWidth, totalDepth As Double
        Dim firstEdge, secondEdge, edgeShift As Double
        Dim k As Short
        Dim pointCount As Integer
        Dim startIndex As Short
        Dim legendVisible As Boolean

        ' The profile is filled for the case chosen by ProjectInfo.bjd; the loop then negates each
        ' X from index 1 to mirror the section left to right, matching the later negation of the
        ' outline and section points.
        FrameSolver.GetGroundProfile(ReportUtilities.ProjectInfo.bjd, profileX, profileY)
        For k = 1 To UBound(profileX)
            profileX(k) = -profileX(k)
        Next k

        ReportUtilities.PageWidth = 1
        ' layoutMode is an Object, so this comparison is late-bound. The step branch builds four
        ' points from the step parameters; for example, originX 10, offsetX 2, stepWidth 3,
        ' stepHeight 1, baseLevel 0, overhang 4 and gradient 0.5 give (12,0), (7,0), (3,1) and
        ' (-4,4.5), written as (-12,0), (-7,0), (-3,1) and (4,4.5) after the negation.
        If layoutMode = 1 Then
            If ReportUtilities.PageWidth = 1 Then
                pointCount = 4
                startIndex = 0
                ReDim outlineX(pointCount)
                ReDim outlineY(pointCount)
                outlineX(1) = originX + offsetX
                outlineY(1) = baseLevel
                outlineX(2) = originX - stepWidth
                outlineY(2) = baseLevel
                outlineX(3) = stepWidth
                outlineY(3) = baseLevel + stepHeight
                outlineX(4) = -overhang
                ' The last point climbs from the step top by gradient times the horizontal run
                ' from stepWidth back to -overhang, which is stepWidth + overhang.
                outlineY(4) = (baseLevel + stepHeight) + ((stepWidth + overhang) * gradient)
                For k = 1 To UBound(outlineX)
                    outlineX(k) = -outlineX(k)
                Next k
            End If
        Else
            ' The surface branch resets the depth sums because they are built by adding to them in
            ' the loop below.
            partialDepth = 0
            firstWidth = 0
            totalDepth = 0

            ' partialDepth sums bhz over the first surface.PointCount entries, and totalDepth sums it
            ' over all of them.
            For k = 1 To UBound(surface.Points)
                If k <= surface.PointCount Then partialDepth = partialDepth + surface.Points(k).Segment.bhz
                totalDepth = totalDepth + surface.Points(k).Segment.bhz
            Next k

            ' Index 1 is read directly, so surface.Points must have at least one entry at index 1
            ' here.
            firstWidth = surface.Points(1).Segment.bhy * surface.Points(1).bik
            pointCount = 4

            ReDim outlineX(pointCount)
            ReDim outlineY(pointCount)
            outlineX(1) = firstWidth + offsetX
            outlineY(1) = partialDepth

            ' Both edges come from ProjectInfo.Surface rather than the surface argument; with a
            ' single point they stay at the zero that Double locals start with, so edgeShift is 0
            ' and points 1 and 2 differ only by offsetX.
            If UBound(surface.Points) > 1 Then
                secondEdge = ReportUtilities.ProjectInfo.Surface.Points(2).bil + ReportUtilities.ProjectInfo.Surface.Points(2).bik * ReportUtilities.ProjectInfo.Surface.Points(2).Segment.bhy
                firstEdge = ReportUtilities.ProjectInfo.Surface.Points(1).bil + ReportUtilities.ProjectInfo.Surface.Points(1).bik * ReportUtilities.ProjectInfo.Surface.Points(1).Segment.bhy
            End If
            edgeShift = secondEdge - firstEdge

            outlineX(2) = firstWidth + edgeShift
            outlineY(2) = partialDepth
            ' Point 3 sits at the last point's bil at the full depth; point 4 rises from there by
            ' gradient over the run overhang + bil. For example, bil 5, totalDepth 8, overhang 2
            ' and gradient 0.5 give (5,8) and (-2,11.5) before negation.
            outlineX(3) = surface.Points(UBound(surface.Points)).bil
            outlineY(3) = totalDepth
            outlineX(4) = -overhang
            outlineY(4) = totalDepth + (overhang + surface.Points(UBound(surface.Points)).bil) * gradient
            For k = 1 To UBound(outlineX)
                outlineX(k) = -outlineX(k)
            Next k
        End If

        ' Maximum and minimum values for two record sets are taken from Records(1) and Records(2);
        ' when Records has no entry above index 0, all eight stay zero and zeros are written.
        With FrameSolver.Model
            If UBound(.Records) > 0 Then
                maxLength1 = .Records(1).baj
                maxHeight1 = .Records(1).bak
                minLength1 = .Records(1).bam
                minHeight1 = .Records(1).bal
                maxLength2 = .Records(2).baj
                maxHeight2 = .Records(2).bak
                minLength2 = .Records(2).bam
                minHeight2 = .Records(2).bal
            End If
            modelLength = .Length
            modelWidth = .Width
        End With

        ' Each WriteLine call emits one comma-delimited line with strings in quotes; every label
        ' text comes from ResourceStrings.LookupString by its numeric id.
        FileOpen(1, filePath, OpenMode.Output)
        WriteLine(1, ResourceStrings.LookupString(55165), CurrentData.Flags)
        WriteLine(1, ResourceStrings.LookupString(55187), CurrentData.ItemCount)
        WriteLine(1, ResourceStrings.LookupString(55004), CurrentData.Code)
        WriteLine(1, ResourceStrings.LookupString(54915), CurrentData.Mass)
        WriteLine(1, ResourceStrings.LookupString(55229), CurrentData.Depth)
        WriteLine(1, ResourceStrings.LookupString(55071), CurrentData.Width)
        WriteLine(1, ResourceStrings.LookupString(55097), CurrentData.Height)
        WriteLine(1, ResourceStrings.LookupString(55259), CurrentData.Span)
        WriteLine(1, ResourceStrings.LookupString(54367), CurrentData.Length)
        WriteLine(1, ResourceStrings.LookupString(54949))
        ' The point count is written before the column header and the rows, so a reader can size
        ' its arrays before reading the table.
        WriteLine(1, UBound(profileX))
        WriteLine(1, ResourceStrings.LookupString(54987), ResourceStrings.LookupString(54990), ResourceStrings.LookupString(54981))
        For k = 1 To UBound(profileX)
            WriteLine(1, k, profileX(k), profileY(k))
        Next k

        WriteLine(1, ResourceStrings.LookupString(54788))
        WriteLine(1, UBound(outlineX))
        WriteLine(1, ResourceStrings.LookupString(54987), ResourceStrings.LookupString(54887), ResourceStrings.LookupString(54906))
        For k = 1 To UBound(outlineX)
            WriteLine(1, k, outlineX(k), outlineY(k))
        Next k
        WriteLine(1, ResourceStrings.LookupString(54909))

        WriteLine(1, ResourceStrings.LookupString(54877), modelLength)
        WriteLine(1, ResourceStrings.LookupString(53664), modelWidth)
        WriteLine(1, ResourceStrings.LookupString(53747))
        WriteLine(1, ResourceStrings.LookupString(53644))
        WriteLine(1, ResourceStrings.LookupString(53702), maxLength1)
        WriteLine(1, ResourceStrings.LookupString(53675), maxHeight1)
        WriteLine(1, ResourceStrings.LookupString(53683), minLength1)
        WriteLine(1, ResourceStrings.LookupString(54865), minHeight1)
        ' Each stored ARGB integer is turned into a Color and then into an OLE colour integer,
        ' which is the form written to the file.
        WriteLine(1, ResourceStrings.LookupString(53668), ColorTranslator.ToOle(Color.FromArgb(ReportUtilities.Summary.bmg)))
        WriteLine(1, ResourceStrings.LookupString(53718))
        WriteLine(1, ResourceStrings.LookupString(53726), maxLength2)
        WriteLine(1, ResourceStrings.LookupString(53687), maxHeight2)
        WriteLine(1, ResourceStrings.LookupString(54873), minLength2)
        WriteLine(1, ResourceStrings.LookupString(53736), minHeight2)
        WriteLine(1, ResourceStrings.LookupString(54850), ColorTranslator.ToOle(Color.FromArgb(ReportUtilities.Summary.bmh)))
        WriteLine(1, ResourceStrings.LookupString(53730), ColorTranslator.ToOle(Color.FromArgb(ReportUtilities.Summary.blz)))

        legendVisible = ReportUtilities.ShowLegend
        If legendVisible Then
            ' The legend state is written as 1 or 0 rather than as a Boolean.
            WriteLine(1, ResourceStrings.LookupString(53554), 1)
        Else
            WriteLine(1, ResourceStrings.LookupString(53554), 0)
        End If

        ' CInt of a Boolean yields -1 for True and 0 for False, so this flag is written as -1 or
        ' 0, unlike the legend flag above.
        WriteLine(1, ResourceStrings.LookupString(53556), CInt(ReportUtilities.IsReady))
        ' When BuildLayerOutline has no geometry, it leaves one-element arrays, so the mirroring
        ' and row loops do nothing and a count of 0 is written.
        BuildLayerOutline(sectionX, sectionY)
        For k = 1 To UBound(sectionX)
            sectionX(k) = -sectionX(k)
        Next k

        WriteLine(1, ResourceStrings.LookupString(53505))
        WriteLine(1, ResourceStrings.LookupString(53601), ResourceStrings.LookupString(53607), UBound(sectionX))
        WriteLine(1, ResourceStrings.LookupString(53601), ResourceStrings.LookupString(54887), ResourceStrings.LookupString(54906))
        For k = 1 To UBound(sectionX)
            WriteLine(1, k, sectionX(k), sectionY(k))
        Next k

        ' SlopeData.bko is written, and it also decides below whether the second block and point
        ' table follow.
        WriteLine(1, ResourceStrings.LookupString(53617), ReportUtilities.SlopeData.bko)
        WriteLine(1, ReportUtilities.Summary.bly)

        If ReportUtilities.SlopeData.bko = 1 Then
            WriteLine(1, ResourceStrings.LookupString(53569))
            WriteLine(1, ResourceStrings.LookupString(53311), 1)
            WriteLine(1, ResourceStrings.LookupString(53384), ReportUtilities.Summary.bmf)
            WriteLine(1, ResourceStrings.LookupString(53409), ResourceStrings.LookupString(53436))
            WriteLine(1, ResourceStrings.LookupString(53403), WeightMath.WeightBuffer.avq)
            WriteLine(1, ResourceStrings.LookupString(53488), WeightMath.WeightBuffer.awb)
            WriteLine(1, ResourceStrings.LookupString(53473), ResourceStrings.LookupString(53491))
            WriteLine(1, ResourceStrings.LookupString(53460), ResourceStrings.LookupString(53306))
            WriteLine(1, ResourceStrings.LookupString(53453), ResourceStrings.LookupString(53462))
            WriteLine(1, ResourceStrings.LookupString(53421), WeightMath.WeightBuffer.avu)
            WriteLine(1, ResourceStrings.LookupString(53299), ResourceStrings.LookupString(53251))
            WriteLine(1, ResourceStrings.LookupString(53393), WeightMath.WeightBuffer.avp)
            ' BuildOutline replaces sectionX and sectionY, so the layer points written above are
            ' discarded and this table holds the grid outline, mirrored in X the same way.
            BuildOutline(sectionX, sectionY)
            For k = 1 To UBound(sectionX)
                sectionX(k) = -sectionX(k)
            Next k

            WriteLine(1, ResourceStrings.LookupString(53249))
            WriteLine(1, ResourceStrings.LookupString(53601), ResourceStrings.LookupString(53607), UBound(sectionX))
            WriteLine(1, ResourceStrings.LookupString(53601), ResourceStrings.LookupString(54887), ResourceStrings.LookupString(54906))
            For k = 1 To UBound(sectionX)
                WriteLine(1, k, sectionX(k), sectionY(k))
            Next k
        End If
        FileClose(1)

        FileClose(1)
    End Function

    ''' <summary>
    ''' Reads values by fixed line position. The first two blocks are each a skipped line, a count
    ''' line and a skipped header line, followed by count data rows. Each count line is converted
    ''' from text with CInt, and each array is sized to count + 1 so that rows fill indexes 1 to
    ''' count.
    ''' </summary>
    Public Sub ReadSectionFile(ByRef filePath As String, ByRef profileX() As Double, ByRef profileY() As Double, ByRef layerX() As Double, _
                    ByRef layerY() As Double, ByRef baseWidth As Double, ByRef baseLevel As Double, ByRef originX As Double, _
                    ByRef topWidth As Double, ByRef embedment As Double, ByRef stepWidth As Double, ByRef stepCount As Integer, _
                    ByRef overhang As Double, ByRef gradient As Double, ByRef offsetX As Double, ByRef surcharge As Double, ByRef layerCount As Integer)

        Dim line As Object
        Dim tokens As Object
        Dim firstCount As Object
        Dim secondCount As Object
        Dim k As Short

        FileOpen(1, filePath, OpenMode.Input)
        line = LineInput(1)
        firstCount = LineInput(1)

        ReDim profileX(CInt(firstCount))
        ReDim profileY(CInt(firstCount))
        line = LineInput(1)
        For k = 1 To CShort(firstCount)
            line = LineInput(1)
            ' Rows are split on the delimiter from resource 53359; tokens(0) is skipped, and the
            ' second and third fields hold X and Y.
            tokens = Split(line, ResourceStrings.LookupString(53359))
            profileX(k) = ReportUtilities.ParseNumber(tokens(1))
            profileY(k) = ReportUtilities.ParseNumber(tokens(2))
        Next k

        line = LineInput(1)
        secondCount = LineInput(1)

        ReDim layerX(CInt(secondCount))
        ReDim layerY(CInt(secondCount))
        line = LineInput(1)
        For k = 1 To CShort(secondCount)
            line = LineInput(1)
            tokens = Split(line, ResourceStrings.LookupString(53359))
            layerX(k) = ReportUtilities.ParseNumber(tokens(1))
            layerY(k) = ReportUtilities.ParseNumber(tokens(2))
        Next k

        ' After the second table, one line is skipped, and each scalar is then taken from the
        ' second field of its own line. The lines read into line without being split are skipped,
        ' so adding or removing a line in the file shifts every later value.
        line = LineInput(1)

        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        baseWidth = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        baseLevel = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        line = LineInput(1)
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        originX = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        topWidth = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        embedment = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        stepWidth = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        ' The count is parsed as a number and then rounded by CInt, which rounds halves to the
        ' nearest even integer, so 2.5 gives 2.
        stepCount = CInt(ReportUtilities.ParseNumber(tokens(1)))
        line = LineInput(1)
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        overhang = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        gradient = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        offsetX = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        surcharge = ReportUtilities.ParseNumber(tokens(1))
        line = LineInput(1)
        tokens = Split(line, ResourceStrings.LookupString(53359))
        layerCount = CInt(ReportUtilities.ParseNumber(tokens(1)))
        FileClose(1)

    End Sub


    ''' <summary>
    ''' Builds one outline point per grid column. ProjectInfo.bjd chooses between the two grid
    ''' sources, and a status of 0 means the grids were filled.
    ''' </summary>
    Private Sub BuildOutline(ByRef xValues() As Single, ByRef yValues() As Single)

        Dim gridX(,) As Single
        Dim gridY(,) As Single
        Dim status As Short
        Dim lowLimit, lower, upper, highLimit As Single
        Dim column As Short
        Dim row As Short

        If ReportUtilities.ProjectInfo.bjd = 1 Then
            Call DrawingHelpers.GetGridGeometry(gridX, gridY, status)
        Else
            Call DrawingHelpers.GetGridGeometryAlt(gridX, gridY, status)
        End If

        If status = 0 Then
            ' Output arrays are sized by the grid's second dimension, so there is one point per
            ' column.
            ReDim xValues(UBound(gridX, 2))
            ReDim yValues(UBound(gridX, 2))

            For column = 1 To UBound(xValues, 1)
                ' Each column's fold starts from 999 and -999; ChooseValue and ResolveBoundary
                ' combine every row value of that column with the running result, and the final
                ' pair becomes that column's X and Y.
                lowLimit = -999
                lower = -999
                upper = 999
                highLimit = 999

                For row = 1 To UBound(gridX, 1)
                    upper = ReportUtilities.ChooseValue(gridX(row, column), upper)
                    lower = ReportUtilities.ResolveBoundary(gridY(row, column), lower)
                Next row

                xValues(column) = upper
                yValues(column) = lower
            Next column
            Return
        End If

        ' On a non-zero status, the outputs become one-element arrays, so callers that loop from 1
        ' handle no points.
        ReDim xValues(0)
        ReDim yValues(0)

    End Sub


    ''' <summary>
    ''' Takes the first column of each row of the alternative section geometry as its point list;
    ''' this geometry is only fetched when ProjectInfo.bjd is above 1.
    ''' </summary>
    Private Sub BuildLayerOutline(ByRef xValues() As Single, ByRef yValues() As Single)

        Dim gridX(,) As Single
        Dim gridY(,) As Single
        Dim status As Short
        Dim k As Short

        If ReportUtilities.ProjectInfo.bjd > 1 Then
            Call DrawingHelpers.GetSectionGeometryAlt(gridX, gridY, status)
        Else
            ' Any other bjd value is treated as a failure, so the outputs fall through to the
            ' empty one-element arrays below.
            status = 1
        End If

        If status = 0 Then
            ' Output arrays are sized by the grid's first dimension, so there is one point per
            ' row.
            ReDim xValues(UBound(gridX, 1))
            ReDim yValues(UBound(gridX, 1))
            For k = 1 To UBound(xValues, 1)
                xValues(k) = gridX(k, 1)
                yValues(k) = gridY(k, 1)
            Next k
            Return
        End If

        ReDim xValues(0)
        ReDim yValues(0)

    End Sub

End Module
