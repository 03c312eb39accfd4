' Models a cubic Bezier curve from P0 to P3 with control points P1 and P2, all in model units.
' Draw hands the four pixel positions to GDI+ DrawBezier, IsInside samples the same curve in pixel
' space, and ToDXT samples it in model space into a polyline, the last two through BezierCoord.
' Only the end points P0 and P3 serve as vertices and grips. Assigning Colore turns ColorByLayer
' off, so ColorByLayer has to be set after the colour.
Namespace DormeToCad.Objects


    <Serializable()>
    Public Class GCadBezier

        Inherits GCadObjBase

        ''' <summary>
        ''' A Pen is not serializable, so this field is skipped when the object is serialized; Draw
        ''' builds a new pen on each call and disposes it.
        ''' </summary>
        <NonSerialized>
        Private p As Pen

        ''' <summary>
        ''' New curves draw solid with round caps; BorderWidth 1 and black come from the
        ''' initializers below.
        ''' </summary>
        Public Sub New()
            MyBase.New(ClassEnum.EnumObjectType.EBezier)
            DashStyle = Drawing2D.DashStyle.Solid
            _StartCap = Drawing2D.LineCap.Round
            _EndCap = Drawing2D.LineCap.Round
            CAD = dcTemp
        End Sub

        ''' <summary>
        ''' The control points P1 and P2 also widen the box, since the curve lies within them. For
        ''' example, P0 (5,2) and P3 (1,6) with P1 and P2 inside that span give (1,2,4,4).
        ''' </summary>
        Public Overrides Function Rectangle() As System.Drawing.RectangleF
            Dim minX As Single = System.Math.Min(System.Math.Min(_P0.x, _P3.x), System.Math.Min(_P1.x, _P2.x))
            Dim maxX As Single = System.Math.Max(System.Math.Max(_P0.x, _P3.x), System.Math.Max(_P1.x, _P2.x))
            Dim minY As Single = System.Math.Min(System.Math.Min(_P0.y, _P3.y), System.Math.Min(_P1.y, _P2.y))
            Dim maxY As Single = System.Math.Max(System.Math.Max(_P0.y, _P3.y), System.Math.Max(_P1.y, _P2.y))
            Rectangle = New RectangleF(minX, minY, maxX - minX, maxY - minY)
        End Function

        Public Overrides Function IsInside(x As Single, y As Single) As Boolean
            ' The hit test follows the curve as short pixel segments with the full TollerancePixel.
            Dim px As Single = Me.BaseXToPix(x)
            Dim py As Single = Me.BaseYToPix(y)
            Dim polyLen As Double = PixDist(_P0, _P1) + PixDist(_P1, _P2) + PixDist(_P2, _P3)
            ' The segment count is the control polygon's length in pixels rounded up, at least 1;
            ' since the curve is no longer than that polygon, each segment spans about a pixel or
            ' less. Sides of 30, 40 and 50 pixels give 120 segments.
            Dim steps As Integer = CInt(System.Math.Max(1, System.Math.Ceiling(polyLen)))
            Dim xa As Single = _P0.xPix
            Dim ya As Single = _P0.yPix
            For i As Integer = 1 To steps
                Dim t As Single = CSng(i / steps)
                Dim xb As Single = BezierCoord(t, _P0.xPix, _P1.xPix, _P2.xPix, _P3.xPix)
                Dim yb As Single = BezierCoord(t, _P0.yPix, _P1.yPix, _P2.yPix, _P3.yPix)
                ' The first segment within TollerancePixel of the point ends the search with True.
                If Intersect(xa, ya, xb, yb, px, py, CAD.TollerancePixel) Then Return True
                xa = xb
                ya = yb
            Next
            Return False
        End Function

        Private Shared Function PixDist(a As GCadPoint, b As GCadPoint) As Double
            ' The pixel values are widened to Double before squaring.
            Return System.Math.Sqrt((CDbl(b.xPix) - a.xPix) ^ 2 + (CDbl(b.yPix) - a.yPix) ^ 2)
        End Function

        Private Shared Function BezierCoord(t As Single, a As Single, b As Single, c As Single, d As Single) As Single
            ' Bernstein form of the cubic: t = 0 gives a and t = 1 gives d; with a = 0, b = 0, c =
            ' 8 and d = 8, t = 0.5 gives (0 + 0 + 24 + 8) / 8 = 4.
            Dim u As Single = 1 - t
            Return u * u * u * a + 3 * u * u * t * b + 3 * u * t * t * c + t * t * t * d
        End Function

        Public Overrides Sub Draw()

            p = New Pen(_Colore)
            p.Width = _BorderWidth
            p.DashStyle = _DashStyle
            p.StartCap = _StartCap
            p.EndCap = _EndCap

            Dim gr As Graphics
            If CAD.PrintPreview Then
                gr = CAD.PrintGr
                ' As in the arc, the pixel width is converted for the printer through DpiX and
                ' PrinterScaleUser.
                p.Width = p.Width / gr.DpiX * CAD.PrinterScaleUser
            Else
                gr = Graphics.FromImage(CAD.BMP)
                gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
            End If


            ' The pixel positions are stored as whole numbers before they are passed to
            ' DrawBezier.
            Dim x As Integer = _P0.xPix
            Dim y As Integer = _P0.yPix
            Dim x1 As Integer = P1.xPix
            Dim y1 As Integer = P1.yPix
            Dim x2 As Integer = P2.xPix
            Dim y2 As Integer = P2.yPix
            Dim x3 As Integer = P3.xPix
            Dim y3 As Integer = P3.yPix

            gr.DrawBezier(p, x, y, x1, y1, x2, y2, x3, y3)

            p.Dispose()
            ' Grips are drawn only at P0 and P3, with width 4 and black set on those points
            ' themselves.
            If ShowGrips Then
                P0.Width = 4
                P0.Color = Color.Black
                Call P0.DrawPix()
                P3.Width = 4
                P3.Color = Color.Black
                Call P3.DrawPix()
            End If
            ' Only the bitmap Graphics made in this call is disposed.
            If Not CAD.PrintPreview Then gr.Dispose()

        End Sub

        Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)

            ' Colour 0 stands for by-layer; otherwise Colore is converted with RGBToAcad.
            Dim LColor As Long = 0
            If ColorByLayer Then
                LColor = 0
            Else
                LColor = RGBToAcad(Colore)
            End If


            ' DXF receives the curve as a polyline of 4 * BezierQuality segments, as a spline of
            ' four vertices is drawn. When inverted, the y values are negated.
            Dim n As Integer = 4 * CAD.BezierQuality
            DXFTarget.WritePolyLine_BEGIN(n, False, Me.LayerName, LColor)
            If Not PubFun.IsInverted Then

                ' The loop writes n + 1 vertices with t running from 0 to 1, so both end points
                ' are exact; BezierQuality 5 gives n = 20 and t steps of 0.05.
                For i As Integer = 0 To n
                    DXFTarget.WritePolyLine_VERTEX(BezierCoord(CSng(i / n), P0.x, P1.x, P2.x, P3.x), BezierCoord(CSng(i / n), P0.y, P1.y, P2.y, P3.y), 0)
                Next

            Else

                For i As Integer = 0 To n
                    DXFTarget.WritePolyLine_VERTEX(BezierCoord(CSng(i / n), P0.x, P1.x, P2.x, P3.x), -BezierCoord(CSng(i / n), P0.y, P1.y, P2.y, P3.y), 0)
                Next

            End If
            DXFTarget.WritePolyLine_END()


        End Sub

        ''' <summary>
        ''' 0 converts to False, so a Bezier never reports a fill.
        ''' </summary>
        Protected Overrides Function IsFilled() As Boolean
            Return 0
        End Function

        Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult

            ' Nothing is returned both with grips hidden and with grips shown.
            OnGrip = Nothing
            If Not ShowGrips Then Exit Function

            Return OnGrip

        End Function

        Public Overrides Function Clone() As Object
            Dim bezier As New GCadBezier
            ' Each point is cloned so the copy can be edited without moving the source.
            bezier.P0 = CType(P0.Clone(), GCadPoint)
            bezier.P1 = CType(P1.Clone(), GCadPoint)
            bezier.P2 = CType(P2.Clone(), GCadPoint)
            bezier.P3 = CType(P3.Clone(), GCadPoint)
            ' The Colore setter clears ColorByLayer, so ColorByLayer is copied after it.
            bezier.Colore = Colore
            bezier.ColorByLayer = ColorByLayer

            bezier.BorderWidth = BorderWidth
            bezier.DashStyle = DashStyle
            bezier.StartCap = StartCap
            bezier.EndCap = EndCap
            bezier.LayerName = LayerName
            bezier.Visible = Visible
            Return bezier
        End Function

        Public Overrides ReadOnly Property Vertex As GCadPoint()
            Get
                ' A new two-element array of P0 and P3 is built on each call.
                Dim bezierVertex(1) As GCadPoint
                ' The items are P0 and P3 themselves, so changing them through Vertex moves the
                ' curve's ends.
                bezierVertex(0) = _P0
                bezierVertex(1) = _P3
                Return bezierVertex
            End Get
        End Property

        Public Overrides ReadOnly Property PerimeterPoits As GCadPoint()

            Get
                Dim xP As GCadPoint() = New GCadPoint(1) {}

                xP(0) = P0
                xP(1) = P1

                Return xP
            End Get
        End Property
        ''' <summary>
        ''' P0 and P3 are the end points and P1 and P2 the control points; each starts as a new
        ''' point.
        ''' </summary>
        Public Property P0 As New GCadPoint

        Public Property P1 As New GCadPoint

        Public Property P2 As New GCadPoint

        Public Property P3 As New GCadPoint

        Private _Colore As Color = Color.Black

        Public Property Colore As Color

            Get
                Return _Colore
            End Get
            Set(value As Color)
                ' Any colour assignment makes ToDXT write the converted colour instead of 0; the
                ' default black comes from the field initializer and does not pass through this
                ' setter.
                _Colore = value
                ColorByLayer = False
            End Set

        End Property


        Public Property BorderWidth As Single = 1

        Public Property DashStyle As Drawing2D.DashStyle

        Public Property StartCap As Drawing2D.LineCap

        Public Property EndCap As Drawing2D.LineCap

    End Class

End Namespace
