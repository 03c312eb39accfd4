''' <summary>
''' Builds a lookup table over a ring of outer size d and inner size e, at depths stepped from zero
''' toward d. ComputeSegmentGeometry gives the ring area term for each depth, and
''' ComputeSectionProperties turns it into a b2 value and an h moment term per row.
''' FindInterpolatedValue then finds the rows whose b2 values bracket Le and interpolates h into
''' Area, which is zero when no bracket exists.
''' </summary>
Module SectionCalculator

    Public Sub ComputeSectionProperties(ByVal d As Single, ByVal e As Single, ByVal f As Single, ByVal Le As Single, ByRef Area As Single, ByRef b2() As Single, ByRef h() As Single)
        Dim yc As Single
        Dim Acg As Single
        Dim Ys As Single
        Dim Ac As Single
        Dim Ag As Single
        Dim J As Short
        Dim dx As Single
        Dim w As Single
        Dim p As Short
        Dim res As Short
        Dim flag As Boolean
        Dim flagx As Boolean

        ' Ac is the full ring area: pi/4 times the difference of the squared outer and inner
        ' sizes.
        Ac = FrameSolver.Pi * d * d / 4 - FrameSolver.Pi * e * e / 4

        flag = d = 0

        If flag Then
            Exit Sub
        End If

        ' w is still zero here, so the step is always d/20, giving about twenty rows.
        If w = 0 Then
            yc = d / 20
        Else
            yc = d / J
        End If
        p = 0

        Do While Ys < d
            ComputeSegmentGeometry(d, e, Ys, Acg)
            Ag = Ac - Acg
            p = p + 1

            dx = f * Acg
            w = f * Ag

            ' Rows start at index 1 and index 0 stays unused, which matches the scan from 1 in
            ' FindInterpolatedValue.
            ReDim Preserve b2(p)
            ReDim Preserve h(p)

            b2(p) = dx - w
            h(p) = dx * (d / 2 - Ys / 2) + w * ((d - Ys) / 2 - (d / 2 - Ys))
            Ys = Ys + yc
        Loop
        ' res comes back as 1 when no bracket is found, and Area is then forced to 0.
        FindInterpolatedValue(b2, h, Le, Area, res)

        flagx = res > 0

        If flagx Then
            Area = 0
        End If
    End Sub

    Public Sub FindInterpolatedValue(ByRef a() As Single, ByRef b() As Single, ByVal d As Single, ByRef e As Single, ByRef f As Short)
        Dim az As Single
        Dim ay As Single
        Dim ba As Single
        Dim Q As Single
        Dim P As Short
        Dim Ue As Short
        Dim N As Short
        Dim m As Boolean

        ba = 0
        az = 0
        ay = 0
        Q = 0

        P = UBound(a, 1)
        Ue = P - 1

        ' For example, a(N)=2, a(N+1)=4, b(N)=10, b(N+1)=20 and d=3 give e=10+10/2*1=15.
        For N = 1 To Ue
            m = a(N) <= d And a(N + 1) > d

            If m Then
                ba = a(N)
                az = a(N + 1)
                ay = b(N)
                Q = b(N + 1)
                f = 0
                Exit For
            End If
        Next

        ' With no bracket, az and ba stay 0, so f is set to 1 and e is left unchanged.
        If az - ba = 0 Then
            f = 1
        Else
            e = ay + (Q - ay) / (az - ba) * (d - ba)
        End If
    End Sub

    Public Sub ComputeSegmentGeometry(ByVal d As Single, ByVal e As Single, ByVal f As Single, ByRef g As Single)
        Dim Le As Single
        Dim a As Single
        Dim i As Single
        Dim b As Single
        Dim c As Single
        Dim k As Single
        Dim l As Boolean

        ' a is the centre-to-chord distance and Le is the half chord, passed with each sign to get
        ' both end angles.
        a = d / 2 - f
        Le = ((d / 2) ^ 2 - (d / 2 - f) ^ 2) ^ 0.5
        b = ReportUtilities.ComputeAngle(a, Le)

        Le = -(((d / 2) ^ 2 - (d / 2 - f) ^ 2) ^ 0.5)
        i = ReportUtilities.ComputeAngle(a, Le)

        l = f < d / 2

        If l Then
            ' d*d/8 is radius squared over 2, so each term is a sector area for the angle span.
            c = d * d / 8 * (i - b)
            k = e * e / 8 * (i - b)
        Else
            c = d * d / 8 * (6.283185307 - (Math.Abs(i) - Math.Abs(b)))
            k = e * e / 8 * (6.283185307 - (Math.Abs(i) - Math.Abs(b)))
        End If

        g = c - k
    End Sub

End Module
