Partial Module DrawingHelpers

    ''' <summary>
    ''' The section's ground profile as one polyline along the second index of row 1 (index 0
    ''' unused); errCode 1 when the project has fewer than two surface points.
    ''' </summary>
    Public Sub GetFrameGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short, ByVal mode As Short)
        Dim profileX() As Double = Nothing, profileY() As Double = Nothing
        FrameSolver.GetGroundProfile(ReportUtilities.ProjectInfo.bjd, profileX, profileY)
        errCode = 1
        xs = Nothing : ys = Nothing
        If UBound(profileX) < 2 Then Exit Sub
        ReDim xs(1, UBound(profileX))
        ReDim ys(1, UBound(profileX))
        For k As Integer = 1 To UBound(profileX)
            xs(1, k) = CSng(profileX(k))
            ys(1, k) = CSng(profileY(k))
        Next
        errCode = 0
    End Sub

    Public Sub GetFrameGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        GetFrameGeometry(xs, ys, errCode, 1)
    End Sub

    ''' <summary>
    ''' The base line under the profile, at level 0 across its width.
    ''' </summary>
    Public Sub GetSupportGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        Dim minX, maxX, minY, maxY As Single
        If Not GetExtents(minX, maxX, minY, maxY) Then
            errCode = 1
            Exit Sub
        End If
        ReDim xs(1, 2)
        ReDim ys(1, 2)
        xs(1, 1) = minX : xs(1, 2) = maxX
        errCode = 0
    End Sub

    Public Sub GetSupportGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        GetSupportGeometry(xs, ys, errCode)
    End Sub

    ''' <summary>
    ''' A grid of unit spacing over the profile: one vertical line a column (two rows each).
    ''' </summary>
    Public Sub GetGridGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        Dim minX, maxX, minY, maxY As Single
        If Not GetExtents(minX, maxX, minY, maxY) Then
            errCode = 1
            Exit Sub
        End If
        Dim first As Integer = CInt(Math.Floor(minX)), last As Integer = CInt(Math.Ceiling(maxX))
        ReDim xs(2, last - first + 1)
        ReDim ys(2, last - first + 1)
        For j As Integer = 1 To last - first + 1
            xs(1, j) = first + j - 1 : xs(2, j) = first + j - 1
            ys(1, j) = CSng(Math.Floor(minY)) : ys(2, j) = CSng(Math.Ceiling(maxY))
        Next
        errCode = 0
    End Sub

    Public Sub GetGridGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        GetGridGeometry(xs, ys, errCode)
    End Sub

    ''' <summary>
    ''' The soil layers: one horizontal line across the profile at each layer's top depth.
    ''' </summary>
    Public Sub GetSectionGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        Dim minX, maxX, minY, maxY As Single
        Dim layers() As ReportUtilities.SoilLayer = FrameSolver.Model.Layers
        errCode = 1
        If layers Is Nothing OrElse UBound(layers) < 1 OrElse Not GetExtents(minX, maxX, minY, maxY) Then Exit Sub
        ReDim xs(2, UBound(layers))
        ReDim ys(2, UBound(layers))
        For j As Integer = 1 To UBound(layers)
            xs(1, j) = minX : xs(2, j) = maxX
            ys(1, j) = CSng(maxY - layers(j).TopDepth) : ys(2, j) = ys(1, j)
        Next
        errCode = 0
    End Sub

    ''' <summary>
    ''' Loads, reactions and the deformed shape have no geometry of their own in the project: the
    ''' nodal forces are drawn by DrawChart.
    ''' </summary>
    Public Sub GetLoadGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        errCode = 1
    End Sub

    Public Sub GetLoadGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        errCode = 1
    End Sub

    Public Sub GetReactionGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        errCode = 1
    End Sub

    Public Sub GetReactionGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        errCode = 1
    End Sub

    Public Sub GetDeformedGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        errCode = 1
    End Sub

    Public Sub GetDeformedGeometryAlt(ByRef xs(,) As Single, ByRef ys(,) As Single, ByRef errCode As Short)
        errCode = 1
    End Sub

    ''' <summary>
    ''' The deformed shape is drawn at the element scale of the model.
    ''' </summary>
    Public Sub ScaleDeformedGeometry(ByRef xs(,) As Single, ByRef ys(,) As Single)
        If xs Is Nothing Or ys Is Nothing Then Exit Sub
        For i As Integer = 0 To UBound(xs, 1)
            For j As Integer = 0 To UBound(xs, 2)
                If FrameSolver.ElementScaleX <> 0 Then xs(i, j) = xs(i, j) * FrameSolver.ElementScaleX
                If FrameSolver.ElementScaleY <> 0 Then ys(i, j) = ys(i, j) * FrameSolver.ElementScaleY
            Next
        Next
    End Sub

    ''' <summary>
    ''' An axis arrow of the given length from (x, y) at angle degrees.
    ''' </summary>
    Public Sub DrawAxis(ByVal x As Double, ByVal y As Double, ByVal length As Double, ByVal angle As Double, ByVal headAngle As Double, ByVal headSize As Double)
        Dim tipX As Double = x + length * Math.Cos(ReportUtilities.ToRadians(angle))
        Dim tipY As Double = y + length * Math.Sin(ReportUtilities.ToRadians(angle))
        DrawLabel(tipX, tipY, headSize, length - headSize, angle, Color.Black.ToArgb())
    End Sub

    ''' <summary>
    ''' The value of a diagram written at the middle of its last segment, along it; odd elements
    ''' above, even ones below.
    ''' </summary>
    Public Sub DrawDiagramValue(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal value As Double, ByVal lineColor As Integer, ByVal text As String, ByVal above As Boolean, ByVal textHeight As Double, ByVal offsetX As Double, ByVal offsetY As Double)
        Dim midX As Single = CSng((x1 + x2) / 2 + offsetX)
        Dim midY As Single = CSng((y1 + y2) / 2 + If(above, 1, -1) * (offsetY + textHeight))
        Dim rotation As Single = CSng(Math.Atan2(y2 - y1, x2 - x1))
        RibbonHelper.DrawingHost.AddMTextVariant(text, midX, midY, CSng(textHeight), rotation, lineColor)
    End Sub

    Private Function GetExtents(ByRef minX As Single, ByRef maxX As Single, ByRef minY As Single, ByRef maxY As Single) As Boolean
        Dim xs(,) As Single = Nothing, ys(,) As Single = Nothing
        Dim errCode As Short
        GetFrameGeometry(xs, ys, errCode, 0)
        If errCode <> 0 Then Return False
        minX = Single.MaxValue : maxX = Single.MinValue : minY = Single.MaxValue : maxY = Single.MinValue
        For j As Integer = 1 To UBound(xs, 2)
            minX = Math.Min(minX, xs(1, j)) : maxX = Math.Max(maxX, xs(1, j))
            minY = Math.Min(minY, ys(1, j)) : maxY = Math.Max(maxY, ys(1, j))
        Next
        Return True
    End Function

End Module
