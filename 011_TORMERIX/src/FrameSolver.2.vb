Partial Module FrameSolver

    ''' <summary>
    ''' Earth pressure coefficient (Mononobe-Okabe, Coulomb without the seismic part): mode 0 the
    ''' active one, any other mode the passive one. Angles in degrees: wall back from the vertical,
    ''' soil friction, wall friction, ground slope; seismic is the horizontal acceleration
    ''' coefficient. A slope steeper than the friction angle gives 0.
    ''' </summary>
    Public Function ComputePressureCoefficient(ByVal mode As Short, ByVal wallAngle As Single, ByVal phi As Single, ByVal delta As Single, ByVal beta As Single, ByVal seismic As Single) As Double
        Dim p As Double = ReportUtilities.ToRadians(CDbl(phi))
        Dim d As Double = ReportUtilities.ToRadians(CDbl(delta))
        Dim b As Double = ReportUtilities.ToRadians(CDbl(beta))
        Dim w As Double = ReportUtilities.ToRadians(CDbl(wallAngle))
        Dim t As Double = Math.Atan(seismic)
        Dim root As Double
        If mode = 0 Then
            If p - b - t < 0 Then Return 0
            root = 1 + Math.Sqrt(Math.Sin(p + d) * Math.Sin(p - b - t) / (Math.Cos(d + w + t) * Math.Cos(b - w)))
            Return Math.Cos(p - t - w) ^ 2 / (Math.Cos(t) * Math.Cos(w) ^ 2 * Math.Cos(d + w + t) * root ^ 2)
        End If
        If p + b - t < 0 Then Return 0
        root = 1 - Math.Sqrt(Math.Sin(p + d) * Math.Sin(p + b - t) / (Math.Cos(d - w + t) * Math.Cos(b - w)))
        Return Math.Cos(p - t + w) ^ 2 / (Math.Cos(t) * Math.Cos(w) ^ 2 * Math.Cos(d - w + t) * root ^ 2)
    End Function

    ''' <summary>
    ''' Load slot 12: the uplift of the water under the base, the water head (waterLevel +
    ''' waterDepth) times the unit weight over the base width spanDepth, acting up at its middle.
    ''' </summary>
    Public Sub ComputeSurchargeLoad(ByRef depth As Double, ByRef intensity As Double, ByRef waterLevel As Double, ByRef waterDepth As Double, ByRef spanDepth As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem, Optional ByRef unitWeight As Double = 10)
        Dim force As Double = unitWeight * (waterLevel + waterDepth) * spanDepth
        item.Alpha = 0 * layer.Strains(12)
        item.Beta = -force * layer.Strains(12)
        item.Epsilon = 0
        item.Gamma = spanDepth / 2
        item.Delta = 0
        item.Kind = 12
    End Sub

    ''' <summary>
    ''' The ground profile of the section: one point a surface point, x its offset and y its
    ''' elevation, from index 1.
    ''' </summary>
    Public Sub GetGroundProfile(ByVal mode As Short, ByRef profileX() As Double, ByRef profileY() As Double)
        Dim points() As ReportUtilities.SurfacePoint = ReportUtilities.ProjectInfo.Surface.Points
        Dim count As Integer = If(points Is Nothing, 0, UBound(points))
        ReDim profileX(count)
        ReDim profileY(count)
        For k As Integer = 1 To count
            profileX(k) = points(k).OffsetValue
            profileY(k) = points(k).Elevation
        Next
    End Sub

End Module
