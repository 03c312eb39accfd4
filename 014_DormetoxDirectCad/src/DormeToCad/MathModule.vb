Imports Dormeto.Framework

Namespace DormeToCad

''' <summary>
''' Plane geometry of the drawing: distances, angles in degrees (counter-clockwise, y up),
''' rotations about the origin, perpendiculars, offsets, arcs and the spline curves.
''' </summary>
Public Module MathModule

    Public Function Min(ByVal a As Double, ByVal b As Double) As Double
        Return If(a < b, a, b)
    End Function

    Public Function Max(ByVal a As Double, ByVal b As Double) As Double
        Return If(a > b, a, b)
    End Function

    ''' <summary>
    ''' Degrees to radians (the framework's GSMath.Rad).
    ''' </summary>
    Public Function Rad(ByVal Angle As Single) As Single
        Return GSMath.Rad(Angle)
    End Function

    Public Function Distanza_Single(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) As Single
        Return CSng(Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2))
    End Function

    Public Function Dist(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double
        Return Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2)
    End Function

    ''' <summary>
    ''' Rotates c about the origin by Angle degrees, counter-clockwise.
    ''' </summary>
    Public Function Ruota(ByVal c As Coord, ByVal Angle As Double) As Coord
        Dim a As Double = Angle * Math.PI / 180
        Dim r As Coord = c
        r.x = c.x * Math.Cos(a) - c.y * Math.Sin(a)
        r.y = c.x * Math.Sin(a) + c.y * Math.Cos(a)
        Return r
    End Function

    ''' <summary>
    ''' Signed angle in degrees from the direction A-C to the direction A-B. With C on the
    ''' horizontal through A (or equal to A) it is the slope angle of A-B.
    ''' </summary>
    Public Function CalcolaAngolo(ByVal A As Coord, ByVal B As Coord, ByVal C As Coord) As Single
        Dim an As Double = Math.Atan2(B.y - A.y, B.x - A.x) - Math.Atan2(C.y - A.y, C.x - A.x)
        an = an * 180 / Math.PI
        If an > 180 Then an -= 360
        If an <= -180 Then an += 360
        Return CSng(an)
    End Function

    Public Function CalcolaAngolo(ByVal A As PointF, ByVal B As PointF, ByVal C As PointF) As Single
        Return CalcolaAngolo(New Coord With {.x = A.X, .y = A.Y}, New Coord With {.x = B.X, .y = B.Y}, New Coord With {.x = C.X, .y = C.Y})
    End Function

    ''' <summary>
    ''' Angle in degrees (0 to 180) at vertex B between B-A and B-C.
    ''' </summary>
    Public Function CAngolo(ByVal A As Coord, ByVal B As Coord, ByVal C As Coord) As Single
        Dim an As Single = Math.Abs(CalcolaAngolo(B, C, A))
        Return an
    End Function

    Public Function MidLine(ByVal p0 As Objects.GCadPoint, ByVal p1 As Objects.GCadPoint) As Objects.GCadPoint
        Return New Objects.GCadPoint((p0.x + p1.x) / 2, (p0.y + p1.y) / 2)
    End Function

    Public Function MidLine(ByVal p0 As Coord, ByVal p1 As Coord) As Coord
        Return New Coord With {.x = (p0.x + p1.x) / 2, .y = (p0.y + p1.y) / 2, .z = (p0.z + p1.z) / 2}
    End Function

    ''' <summary>
    ''' y of the line through (x1,y1)-(x2,y2) at x; a vertical line gives y1.
    ''' </summary>
    Public Function Get_y(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x As Double) As Double
        If x2 = x1 Then Return y1
        Return y1 + (y2 - y1) * (x - x1) / (x2 - x1)
    End Function

    ''' <summary>
    ''' Foot of the perpendicular from (xp,yp) on the line through (x1,y1)-(x2,y2).
    ''' </summary>
    Public Function CalcPerpend(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal xp As Double, ByVal yp As Double) As Coord
        Dim r As Coord
        Dim dx As Double = x2 - x1, dy As Double = y2 - y1
        Dim l2 As Double = dx * dx + dy * dy
        If l2 = 0 Then
            r.x = x1 : r.y = y1
            Return r
        End If
        Dim t As Double = ((xp - x1) * dx + (yp - y1) * dy) / l2
        r.x = x1 + t * dx
        r.y = y1 + t * dy
        Return r
    End Function

    ''' <summary>
    ''' 1 when Q lies left of the direction A-B, -1 when right, 0 on the line.
    ''' </summary>
    Public Function PointSide(ByVal A As Coord, ByVal B As Coord, ByVal Q As Coord) As Int16
        Dim cr As Double = (B.x - A.x) * (Q.y - A.y) - (B.y - A.y) * (Q.x - A.x)
        Return CShort(Math.Sign(cr))
    End Function

    ''' <summary>
    ''' Lengthens the segment C0-C1 by L: mode 1 moves C1 on, any other mode moves C0 back.
    ''' </summary>
    Public Sub RedimLine(ByRef C0 As Coord, ByRef C1 As Coord, ByVal L As Double, ByVal mode As Integer)
        Dim d As Double = Dist(C0.x, C0.y, C1.x, C1.y)
        If d = 0 Then Exit Sub
        Dim ux As Double = (C1.x - C0.x) / d, uy As Double = (C1.y - C0.y) / d
        If mode = 1 Then
            C1.x += ux * L : C1.y += uy * L
        Else
            C0.x -= ux * L : C0.y -= uy * L
        End If
    End Sub

    ''' <summary>
    ''' Offsets the polyline pts(1..n) by size: InOut 1 to the left of its direction, -1 to the
    ''' right. Inner vertices move along the mean of the two segment normals.
    ''' </summary>
    Public Sub OffsetLine(ByVal pts() As Coord, ByVal n As Integer, ByRef PO() As Coord, ByVal size As Double, ByVal InOut As Integer)
        For i As Integer = 1 To n
            Dim nx As Double = 0, ny As Double = 0
            For Each k As Integer In {i - 1, i}
                If k >= 1 AndAlso k + 1 <= n Then
                    Dim d As Double = Dist(pts(k).x, pts(k).y, pts(k + 1).x, pts(k + 1).y)
                    If d > 0 Then
                        nx += -(pts(k + 1).y - pts(k).y) / d
                        ny += (pts(k + 1).x - pts(k).x) / d
                    End If
                End If
            Next
            Dim ln As Double = Math.Sqrt(nx * nx + ny * ny)
            If ln > 0 Then nx /= ln : ny /= ln
            PO(i).x = pts(i).x + nx * size * InOut
            PO(i).y = pts(i).y + ny * size * InOut
        Next
    End Sub

    Public Function LINE_INTERSECTION(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                      ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double,
                                      ByRef xi As Double, ByRef yi As Double) As Boolean
        Return GSMath.LINE_INTERSECTION(x1, y1, x2, y2, x3, y3, x4, y4, xi, yi)
    End Function

    ''' <summary>
    ''' Points of an arc given by centre, radius, start and sweep in the Graphics.DrawArc sense
    ''' (degrees clockwise with y down): start P1, end P3, middle P2, the centre, and the start and
    ''' end angles in degrees counter-clockwise.
    ''' </summary>
    Public Sub GetMisureArco3P(ByVal cx As Double, ByVal cy As Double, ByVal r As Double, ByVal StartAngle As Double, ByVal SweepAngle As Double,
                               ByRef P1 As Coord, ByRef P3 As Coord, ByRef P2 As Coord, ByRef Origine As Coord,
                               ByRef AngStart As Double, ByRef AngEnd As Double)
        AngStart = -StartAngle
        AngEnd = -(StartAngle + SweepAngle)
        P1 = ArcPoint(cx, cy, r, AngStart)
        P2 = ArcPoint(cx, cy, r, (AngStart + AngEnd) / 2)
        P3 = ArcPoint(cx, cy, r, AngEnd)
        Origine.x = cx : Origine.y = cy
    End Sub

    Private Function ArcPoint(ByVal cx As Double, ByVal cy As Double, ByVal r As Double, ByVal an As Double) As Coord
        Dim c As Coord
        c.x = cx + r * Math.Cos(an * Math.PI / 180)
        c.y = cy + r * Math.Sin(an * Math.PI / 180)
        Return c
    End Function

    ''' <summary>
    ''' Centre and radius of the circle through three points; False when they are aligned.
    ''' </summary>
    Public Function Circle3P(ByVal P1 As Coord, ByVal P2 As Coord, ByVal P3 As Coord, ByRef C As Coord, ByRef r As Double) As Boolean
        Dim d As Double = 2 * (P1.x * (P2.y - P3.y) + P2.x * (P3.y - P1.y) + P3.x * (P1.y - P2.y))
        If d = 0 Then Return False
        Dim s1 As Double = P1.x ^ 2 + P1.y ^ 2, s2 As Double = P2.x ^ 2 + P2.y ^ 2, s3 As Double = P3.x ^ 2 + P3.y ^ 2
        C.x = (s1 * (P2.y - P3.y) + s2 * (P3.y - P1.y) + s3 * (P1.y - P2.y)) / d
        C.y = (s1 * (P3.x - P2.x) + s2 * (P1.x - P3.x) + s3 * (P2.x - P1.x)) / d
        r = Dist(C.x, C.y, P1.x, P1.y)
        Return True
    End Function

    ''' <summary>
    ''' Draws, in pixel coordinates, the arc that starts at P1, passes through P2 and ends at P3
    ''' (a straight line when the points are aligned).
    ''' </summary>
    Public Sub DrawArco3P(ByVal gr As Graphics, ByVal P1 As Coord, ByVal P2 As Coord, ByVal P3 As Coord, Optional ByVal pen As Pen = Nothing)
        Dim own As Boolean = pen Is Nothing
        If own Then pen = New Pen(Color.Black)
        Dim C As Coord, r As Double
        If Not Circle3P(P1, P2, P3, C, r) OrElse r = 0 Then
            gr.DrawLine(pen, CSng(P1.x), CSng(P1.y), CSng(P3.x), CSng(P3.y))
        Else
            Dim a1 As Double = Math.Atan2(P1.y - C.y, P1.x - C.x) * 180 / Math.PI
            Dim a2 As Double = Math.Atan2(P2.y - C.y, P2.x - C.x) * 180 / Math.PI
            Dim a3 As Double = Math.Atan2(P3.y - C.y, P3.x - C.x) * 180 / Math.PI
            Dim s2 As Double = (a2 - a1 + 720) Mod 360, s3 As Double = (a3 - a1 + 720) Mod 360
            ' Clockwise on screen when P2 comes before P3 going that way, otherwise the other way.
            Dim sweep As Double = If(s2 <= s3, s3, s3 - 360)
            gr.DrawArc(pen, CSng(C.x - r), CSng(C.y - r), CSng(2 * r), CSng(2 * r), CSng(a1), CSng(sweep))
        End If
        If own Then pen.Dispose()
    End Sub

#Region "Curves"
    ' Each curve fills every slot of o() with points from the first to the last control point.

    ''' <summary>
    ''' Bezier curve with all the points as control polygon (it passes only by the first and last).
    ''' </summary>
    Public Sub BezierA(ByVal p() As Coord, ByRef o() As Coord)
        Sample(p, o, Function(t)
                         Dim w(UBound(p)) As Coord
                         Array.Copy(p, w, p.Length)
                         For k As Integer = UBound(p) To 1 Step -1
                             For i As Integer = 0 To k - 1
                                 w(i).x = w(i).x + (w(i + 1).x - w(i).x) * t
                                 w(i).y = w(i).y + (w(i + 1).y - w(i).y) * t
                             Next
                         Next
                         Return w(0)
                     End Function)
    End Sub

    ''' <summary>
    ''' Piecewise quadratic Bezier: each inner point is a control point, the mid points of the
    ''' sides are passed through.
    ''' </summary>
    Public Sub BezierP(ByVal p() As Coord, ByRef o() As Coord)
        Dim n As Integer = UBound(p)
        If n < 2 Then BezierA(p, o) : Exit Sub
        Sample(p, o, Function(t)
                         Dim s As Double = t * (n - 1)
                         Dim i As Integer = CInt(Math.Min(Math.Floor(s), n - 2))
                         Dim u As Double = s - i
                         Dim a As Coord = If(i = 0, p(0), MidLine(p(i), p(i + 1)))
                         Dim b As Coord = p(i + 1)
                         Dim c As Coord = If(i = n - 2, p(n), MidLine(p(i + 1), p(i + 2)))
                         Return New Coord With {.x = (1 - u) ^ 2 * a.x + 2 * u * (1 - u) * b.x + u ^ 2 * c.x,
                                                .y = (1 - u) ^ 2 * a.y + 2 * u * (1 - u) * b.y + u ^ 2 * c.y}
                     End Function)
    End Sub

    ''' <summary>
    ''' Cardinal spline through all the points with tension 0.5.
    ''' </summary>
    Public Sub T_Spline(ByVal p() As Coord, ByVal n As Integer, ByRef o() As Coord)
        Cardinal(p, n, o, 0.5)
    End Sub

    ''' <summary>
    ''' Catmull-Rom spline through all the points.
    ''' </summary>
    Public Sub C_Spline(ByVal p() As Coord, ByRef o() As Coord)
        Cardinal(p, UBound(p), o, 0)
    End Sub

    ''' <summary>
    ''' Uniform cubic B-spline on p(0..n), clamped to the end points.
    ''' </summary>
    Public Sub B_Spline(ByVal p() As Coord, ByVal n As Integer, ByRef o() As Coord)
        Dim q As New List(Of Coord) From {p(0), p(0)}
        For i As Integer = 0 To n : q.Add(p(i)) : Next
        q.Add(p(n)) : q.Add(p(n))
        Dim segs As Integer = q.Count - 3
        Sample(p, o, Function(t)
                         Dim s As Double = t * segs
                         Dim i As Integer = CInt(Math.Min(Math.Floor(s), segs - 1))
                         Dim u As Double = s - i
                         Dim b0 As Double = (1 - u) ^ 3 / 6, b1 As Double = (3 * u ^ 3 - 6 * u ^ 2 + 4) / 6
                         Dim b2 As Double = (-3 * u ^ 3 + 3 * u ^ 2 + 3 * u + 1) / 6, b3 As Double = u ^ 3 / 6
                         Return New Coord With {.x = b0 * q(i).x + b1 * q(i + 1).x + b2 * q(i + 2).x + b3 * q(i + 3).x,
                                                .y = b0 * q(i).y + b1 * q(i + 1).y + b2 * q(i + 2).y + b3 * q(i + 3).y}
                     End Function)
    End Sub

    Private Sub Cardinal(ByVal p() As Coord, ByVal n As Integer, ByRef o() As Coord, ByVal tension As Double)
        If n < 1 Then Sample(p, o, Function(t) p(0)) : Exit Sub
        Dim k As Double = (1 - tension) / 2
        Sample(p, o, Function(t)
                         Dim s As Double = t * n
                         Dim i As Integer = CInt(Math.Min(Math.Floor(s), n - 1))
                         Dim u As Double = s - i
                         Dim a As Coord = p(Math.Max(i - 1, 0)), b As Coord = p(i), c As Coord = p(i + 1), d As Coord = p(Math.Min(i + 2, n))
                         Dim h00 As Double = 2 * u ^ 3 - 3 * u ^ 2 + 1, h10 As Double = u ^ 3 - 2 * u ^ 2 + u
                         Dim h01 As Double = -2 * u ^ 3 + 3 * u ^ 2, h11 As Double = u ^ 3 - u ^ 2
                         Return New Coord With {.x = h00 * b.x + h10 * k * (c.x - a.x) + h01 * c.x + h11 * k * (d.x - b.x),
                                                .y = h00 * b.y + h10 * k * (c.y - a.y) + h01 * c.y + h11 * k * (d.y - b.y)}
                     End Function)
    End Sub

    Private Sub Sample(ByVal p() As Coord, ByRef o() As Coord, ByVal f As Func(Of Double, Coord))
        If o Is Nothing OrElse o.Length = 0 OrElse p Is Nothing OrElse p.Length = 0 Then Exit Sub
        Dim last As Integer = Math.Max(UBound(o) - 1, 1)
        For i As Integer = 0 To UBound(o)
            o(i) = f(Math.Min(i / last, 1.0))
        Next
    End Sub
#End Region

End Module

End Namespace
