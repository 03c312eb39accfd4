Imports System.Drawing.Drawing2D
Imports Dormeto.xDirectCad.DormeToCad.Objects

Namespace DormeToCad

''' <summary>
''' Conversions and tests on points and shapes.
''' </summary>
Public Module Geometry

    ''' <summary>
    ''' World x and y, with the pixel position in Xs and Ys.
    ''' </summary>
    Public Function GCadPointToCoord(ByVal p As GCadPoint) As Coord
        Dim c As Coord
        If p Is Nothing Then Return c
        c.x = p.x
        c.y = p.y
        c.z = p.z
        If p.CAD IsNot Nothing Then
            c.Xs = p.xPix
            c.Ys = p.yPix
        End If
        Return c
    End Function

    ''' <summary>
    ''' Hundredths of an inch (page sizes) to millimetres.
    ''' </summary>
    Public Function Inch100ToMm(ByVal v As Single) As Single
        Return v * 0.254F
    End Function

    Public Function RadiansToDegree(ByVal r As Double) As Double
        Return r * 180.0 / Math.PI
    End Function

    ''' <summary>
    ''' Even-odd test of (x, y) against the closed outline p.
    ''' </summary>
    Public Function PointInPolygon(ByVal p() As PointF, ByVal x As Single, ByVal y As Single) As Boolean
        Dim inside As Boolean = False
        Dim j As Integer = p.Length - 1
        For i As Integer = 0 To p.Length - 1
            If (p(i).Y > y) <> (p(j).Y > y) AndAlso x < (p(j).X - p(i).X) * (y - p(i).Y) / (p(j).Y - p(i).Y) + p(i).X Then
                inside = Not inside
            End If
            j = i
        Next
        Return inside
    End Function

    ''' <summary>
    ''' True when the segment p1-p2 has a point inside r or crosses one of its sides.
    ''' </summary>
    Public Function LineIntersectsRect(ByVal p1 As PointF, ByVal p2 As PointF, ByVal r As RectangleF) As Boolean
        If r.Contains(p1) OrElse r.Contains(p2) Then Return True
        Dim c() As PointF = {New PointF(r.Left, r.Top), New PointF(r.Right, r.Top), New PointF(r.Right, r.Bottom), New PointF(r.Left, r.Bottom)}
        For i As Integer = 0 To 3
            If SegmentsCross(p1, p2, c(i), c((i + 1) Mod 4)) Then Return True
        Next
        Return False
    End Function

    Private Function SegmentsCross(ByVal a As PointF, ByVal b As PointF, ByVal c As PointF, ByVal d As PointF) As Boolean
        Dim d1 As Double = (d.X - c.X) * (a.Y - c.Y) - (d.Y - c.Y) * (a.X - c.X)
        Dim d2 As Double = (d.X - c.X) * (b.Y - c.Y) - (d.Y - c.Y) * (b.X - c.X)
        Dim d3 As Double = (b.X - a.X) * (c.Y - a.Y) - (b.Y - a.Y) * (c.X - a.X)
        Dim d4 As Double = (b.X - a.X) * (d.Y - a.Y) - (b.Y - a.Y) * (d.X - a.X)
        Return d1 * d2 <= 0 AndAlso d3 * d4 <= 0 AndAlso Not (d1 = 0 AndAlso d2 = 0)
    End Function

    ''' <summary>
    ''' Nearest AutoCAD colour index (ClassDXF2.RGBToAcad).
    ''' </summary>
    Public Function RGBToAcad(ByVal c As Color) As Long
        Return ClassDXF2.RGBToAcad(c)
    End Function

    Private _fonter As GCadTextAsVector

    ''' <summary>
    ''' The stroke font of the vectorial texts.
    ''' </summary>
    Public ReadOnly Property Fonter As GCadTextAsVector
        Get
            If _fonter Is Nothing Then _fonter = New GCadTextAsVector
            Return _fonter
        End Get
    End Property

End Module

''' <summary>
''' Stroke font: each character is a list of segments, given as vertex pairs (1-based: odd
''' vertex = pen down point, even vertex = segment end) in units where the glyph height is 200,
''' y downward and the baseline at 0. The strokes are the outlines of a sans serif font.
''' </summary>
Public Class GCadTextAsVector

    Public Structure FontCoord
        Public x As Single
        Public y As Single
    End Structure

    Private ReadOnly glyphs As New Dictionary(Of Short, List(Of FontCoord))

    Private Function Glyph(ByVal c As Short) As List(Of FontCoord)
        Dim g As List(Of FontCoord) = Nothing
        If glyphs.TryGetValue(c, g) Then Return g
        g = New List(Of FontCoord)
        Using path As New GraphicsPath, ff As FontFamily = New FontFamily(Text.GenericFontFamilies.SansSerif)
            Dim asc As Single = 200.0F * ff.GetCellAscent(FontStyle.Regular) / ff.GetEmHeight(FontStyle.Regular)
            path.AddString(ChrW(c), ff, FontStyle.Regular, 200.0F, New PointF(0, -asc), StringFormat.GenericTypographic)
            path.Flatten()
            If path.PointCount > 0 Then
                Dim pts() As PointF = path.PathPoints
                Dim types() As Byte = path.PathTypes
                Dim start As Integer = 0
                For i As Integer = 0 To pts.Length - 1
                    If (types(i) And 7) = 0 Then start = i
                    Dim closes As Boolean = (types(i) And &H80) <> 0
                    If i + 1 < pts.Length AndAlso (types(i + 1) And 7) <> 0 Then
                        AddSegment(g, pts(i), pts(i + 1))
                    End If
                    If closes Then AddSegment(g, pts(i), pts(start))
                Next
            End If
        End Using
        glyphs(c) = g
        Return g
    End Function

    Private Shared Sub AddSegment(ByVal g As List(Of FontCoord), ByVal a As PointF, ByVal b As PointF)
        g.Add(New FontCoord With {.x = a.X, .y = a.Y})
        g.Add(New FontCoord With {.x = b.X, .y = b.Y})
    End Sub

    Public Function VertexCount(ByVal c As Short) As Short
        Return CShort(Math.Min(Glyph(c).Count, Short.MaxValue - 1))
    End Function

    Public Function GetVert(ByVal c As Short, ByVal v As Short) As FontCoord
        Return Glyph(c)(v - 1)
    End Function

End Class

''' <summary>
''' Measures on drawing objects, used by the mouse tools.
''' </summary>
Public Class _GCadMath

    Public Function Distance2D(ByVal p0 As GCadPoint, ByVal p1 As GCadPoint) As Double
        Return MathModule.Dist(p0.x, p0.y, p1.x, p1.y)
    End Function

    ''' <summary>
    ''' Direction of the line from P0 to P1 in degrees, counter-clockwise from the x axis.
    ''' </summary>
    Public Function GetAngle(ByVal l As GCadLine) As Single
        Return CSng(Math.Atan2(l.P1.y - l.P0.y, l.P1.x - l.P0.x) * 180 / Math.PI)
    End Function

End Class

End Namespace
