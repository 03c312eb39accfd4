' Models a circular arc that is defined either by centre, radius, start angle and sweep in degrees
' or by three points P1 to P3, as ArcType selects, and draws, hit-tests, bounds and exports it.
' Draw, OnGrip and the grip display first call InitVertex, which fills the shared three-slot VV
' array that Vertex returns; until that first call its slots are Nothing. Draw takes the printer
' Graphics in print preview and otherwise builds one on CAD.BMP and disposes it. IsInside, ToDXT
' and PerimeterPoits read the centre, radius and angles whatever the ArcType, while Rectangle
' switches to P1 and P3 for three-point arcs.
Imports System.Drawing.Drawing2D

Namespace DormeToCad.Objects


    <Serializable()>
    Public Class GCadArc
        Inherits GCadObjBase

        ''' <summary>
        ''' EMeasure arcs use Center, Radius, StartAngle and SweepAngle; E3Points arcs use P1 and P3
        ''' as end points and P2 as the third point.
        ''' </summary>
        Enum EnumArcType
            EMeasure = 0
            E3Points = 1
        End Enum


        ''' <summary>
        ''' Every point is created here so Rectangle, InitVertex and Clone can read Center and P1 to
        ''' P3 without meeting Nothing; the arc starts with zero radius and angles, a black border
        ''' of width 1 and no fill.
        ''' </summary>
        Public Sub New()
            MyBase.New(ClassEnum.EnumObjectType.EArc)
            ' CAD is the canvas that Draw, DrawPerimeter and IsInside read their graphics, scale
            ' and tolerance from.
            CAD = dcTemp
            _Center = New GCadPoint
            _P1 = New GCadPoint
            _P2 = New GCadPoint
            _P3 = New GCadPoint
            _Center.x = 0
            _Center.y = 0
            _Center.z = 0
            _Radius = 0
            _StartAngle = 0
            _SweepAngle = 0
            _BorderColor = Color.Black
            _FillColor = Color.White
            _FillTexture = ""
            _FillMode = ClassEnum.EnumFill.None
            _BorderWidth = 1
        End Sub

        ''' <summary>
        ''' The box is built from the two end points and any axis extremes the sweep passes. The swaps keep width and height
        ''' non-negative. For example, center (0,0), radius 10, start 0 and sweep 90 give end points
        ''' (10,0) and (0,10), so the box is (0,0,10,10).
        ''' </summary>
        Public Overrides Function Rectangle() As System.Drawing.RectangleF

            Dim x1, y1, x2, y2 As Single
            ' With angles in degrees counted from the positive x axis, the first point lies at
            ' StartAngle and the second at StartAngle plus SweepAngle, so a negative sweep puts
            ' the second point before the first.
            x1 = _Center.x + _Radius * Math.Cos(DegToRad(_StartAngle))
            y1 = _Center.y + _Radius * Math.Sin(DegToRad(_StartAngle))
            x2 = _Center.x + _Radius * Math.Cos(DegToRad(_StartAngle + _SweepAngle))
            y2 = _Center.y + _Radius * Math.Sin(DegToRad(_StartAngle + _SweepAngle))
            ' An arc through three points has no centre and radius: its end points are P1 and P3.
            If ArcType = EnumArcType.E3Points Then
                x1 = _P1.x : y1 = _P1.y : x2 = _P3.x : y2 = _P3.y
            End If
            Dim tmp As Single
            If x1 > x2 Then
                tmp = x1 : x1 = x2 : x2 = tmp
            End If
            If y1 > y2 Then
                tmp = y1 : y1 = y2 : y2 = tmp
            End If
            If ArcType = EnumArcType.EMeasure Then
                ' Each multiple of 90 degrees inside the swept range is an axis extreme of the
                ' circle and widens the box. For example, start 45 and sweep 90 give the range 45
                ' to 135, so only 90 is visited and the top of the box rises from about Center.y +
                ' 0.71 r to Center.y + r. A range holding no multiple of 90, such as 10 to 30,
                ' gives a loop start above its end, so the loop does not run.
                For a As Integer = CInt(Math.Ceiling(Math.Min(_StartAngle, _StartAngle + _SweepAngle) / 90)) * 90 To CInt(Math.Floor(Math.Max(_StartAngle, _StartAngle + _SweepAngle) / 90)) * 90 Step 90
                    Dim ax As Single = _Center.x + _Radius * Math.Cos(DegToRad(a))
                    Dim ay As Single = _Center.y + _Radius * Math.Sin(DegToRad(a))
                    x1 = Math.Min(x1, ax) : x2 = Math.Max(x2, ax)
                    y1 = Math.Min(y1, ay) : y2 = Math.Max(y2, ay)
                Next
            End If
            ' After the swaps and the extremes, x1 and y1 hold the minima, so width and height are
            ' never negative.
            Rectangle = New RectangleF(x1, y1, x2 - x1, y2 - y1)

        End Function

        Private Function DegToRad(ByVal Value As Single) As Single
            Return Value * Math.PI / 180
        End Function

        Private Function RadToDeg(ByVal Value As Single) As Single
            Return Value * 180 / Math.PI
        End Function

        Public Overrides Sub Draw()

            Dim gr As Graphics
            Dim Pn As Pen = New Pen(_BorderColor)
            Pn.Width = _BorderWidth
            If CAD.PrintPreview Then
                gr = CAD.PrintGr
                ' Pen widths are pixel values, so in print preview they are divided by the printer
                ' DpiX and scaled by PrinterScaleUser; width 2 at 600 DPI with a scale of 300
                ' becomes 1.
                Pn.Width = Pn.Width / gr.DpiX * CAD.PrinterScaleUser
            Else
                ' This Graphics is created over the canvas bitmap and disposed at the end of Draw;
                ' the print preview Graphics comes from CAD.PrintGr and is left open.
                gr = Graphics.FromImage(CAD.BMP)
                gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
            End If

            If ArcType = EnumArcType.E3Points Then
                ' InitVertex runs first so VV refers to the current P1 to P3 before they are
                ' converted and handed to MathModule.DrawArco3P.
                Call InitVertex()
                Dim P1 As Coord = CAD.CoordSwap(CAD.GCadPointToCoord(Vertex(0)))
                Dim P2 As Coord = CAD.CoordSwap(CAD.GCadPointToCoord(Vertex(1)))
                Dim P3 As Coord = CAD.CoordSwap(CAD.GCadPointToCoord(Vertex(2)))
                MathModule.DrawArco3P(gr, P1, P2, P3, Pn)
            Else
                Dim x, y, r As Single
                x = _Center.xPix
                y = _Center.yPix
                ' The pixel radius is the pixel distance between the model x values Radius and 0,
                ' so any offset in BaseXToPix cancels and only the scale remains; a zero result is
                ' raised to 1 so the square passed to DrawArc is never empty.
                r = Math.Abs(BaseXToPix(Radius) - BaseXToPix(0))
                If (r = 0) Then r = 1
                ' GDI+ measures DrawArc angles clockwise, so start and sweep are negated to turn
                ' the arc the other way on screen; the square is centred on the pixel centre with
                ' side 2r.
                gr.DrawArc(Pn, x - r, y - r, 2 * r, 2 * r, -_StartAngle, -_SweepAngle)
            End If
            ' Grip drawing sets width 4 and black on each VV point; for E3Points those are P1 to
            ' P3 themselves, so the settings stay on the arc's points, while EMeasure points are
            ' rebuilt on every InitVertex.
            If ShowGrips Then
                Call InitVertex()
                For i As Integer = 0 To Vertex.Length - 1
                    Vertex(i).Width = 4
                    Vertex(i).Color = Color.Black
                    Vertex(i).DrawGrip()
                Next

            End If
            ' In debug mode the bounding box from Rectangle is drawn over the arc.
            If CAD.DebugOn Then
                Call DrawPerimeter(gr)
            End If
            ' Only a Graphics created in this call is disposed.
            Pn.Dispose()
            If Not CAD.PrintPreview Then gr.Dispose()

        End Sub

        Private Sub DrawPerimeter(ByVal gr As System.Drawing.Graphics)
            Dim Rect As System.Drawing.RectangleF = Rectangle()
            Dim P1 As New System.Drawing.PointF(CAD.xToPix(Rect.X), CAD.yToPix(Rect.Y))
            Dim P2 As New System.Drawing.PointF(CAD.xToPix(Rect.X + Rect.Width), CAD.yToPix(Rect.Y))
            Dim P3 As New System.Drawing.PointF(CAD.xToPix(Rect.X + Rect.Width), CAD.yToPix(Rect.Y + Rect.Height))
            Dim P4 As New System.Drawing.PointF(CAD.xToPix(Rect.X), CAD.yToPix(Rect.Y + Rect.Height))
            Using Pn As New Pen(Color.DeepPink, 3) With {.DashStyle = Drawing2D.DashStyle.Dash}
                gr.DrawLine(Pn, P1, P2)
                gr.DrawLine(Pn, P2, P3)
                gr.DrawLine(Pn, P3, P4)
                gr.DrawLine(Pn, P4, P1)
            End Using
        End Sub

        ''' <summary>
        ''' Vertices are tested in order 0 to 2 and the first valid hit is returned tagged with this
        ''' object's ID and the vertex index. With grips hidden the result is Nothing; when no
        ''' vertex hits, the last vertex's result is returned as it stands.
        ''' </summary>
        Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
            OnGrip = Nothing
            If Not ShowGrips Then Exit Function
            Call InitVertex()

            For i As Integer = 0 To Vertex.Length - 1
                Vertex(i).ShowGrips = True
                OnGrip = Vertex(i).OnGrip(x, y)
                If OnGrip.Valid Then
                    OnGrip.ObjID = ID
                    OnGrip.VertIdx = i
                    Exit Function
                End If
            Next

        End Function

        ''' <summary>
        ''' Any FillMode whose value is not 0 counts as filled.
        ''' </summary>
        Protected Overrides Function IsFilled() As Boolean
            Return CType(FillMode, ClassEnum.EnumFill) <> 0
        End Function

        Public Overrides Function IsInside(x As Single, y As Single) As Boolean

            ' The test point is also converted to pixels and stored as whole numbers for the
            ' distance check below.
            Dim mX As Integer = BaseXToPix(x)
            Dim mY As Integer = BaseYToPix(y)
            ' Atan2 gives the angle in -180..180 degrees, and adding 360 to a negative value maps
            ' it to 0..360.
            Dim anAtan As Double = Math.Atan2(y - Center.y, x - Center.x)
            anAtan = (anAtan * 180) / Math.PI
            If anAtan < 0 Then anAtan += 360

            ' The angle is compared directly with the range StartAngle to StartAngle plus
            ' SweepAngle. For example, with centre (0,0), start 0 and sweep 90, the point (0,-5)
            ' gives -90, mapped to 270, which lies outside, so the result is False.
            If anAtan < StartAngle OrElse anAtan > StartAngle + SweepAngle Then Return False

            Dim dist As Double = (mX - Center.xPix) ^ 2 + (mY - Center.yPix) ^ 2
            ' As in Draw, the radius in pixels is the difference of the pixel positions of Radius
            ' and 0.
            Dim RadiusPix = BaseXToPix(Radius) - BaseXToPix(0)

            ' The point hits when its pixel distance from the centre is within half the tolerance
            ' of the radius; with RadiusPix 50 and TollerancePixel 6, distances strictly between
            ' 47 and 53 count.
            If Math.Abs(Math.Sqrt(dist) - RadiusPix) < CAD.TollerancePixel / 2 Then
                Return True
            End If

            Return False


        End Function

        Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)

            ' Colour 0 is written when the arc follows its layer's colour; otherwise BorderColor
            ' is converted by RGBToAcad.
            Dim LColor As Long = 0
            If ColorByLayer Then
                LColor = 0
            Else
                LColor = RGBToAcad(BorderColor)
            End If

            ' When inverted, the center y is negated and the angles are mirrored.
            If Not IsInverted Then
                ' DXF arcs take a start and an end angle, so the end is StartAngle plus
                ' SweepAngle. Inverted, start 30 and sweep 60 are written as start -90 and end
                ' -30, with the centre at (x, -y).
                DXFTarget.WriteArc(Me.Center.x, Me.Center.y, 0, Me.Radius, Me.StartAngle, Me.StartAngle + SweepAngle, Me.LayerName, LColor)
            Else
                DXFTarget.WriteArc(Me.Center.x, -Me.Center.y, 0, Me.Radius, -(Me.StartAngle + SweepAngle), -Me.StartAngle, Me.LayerName, LColor)
            End If

        End Sub

        ''' <summary>
        ''' Only x, y and z of Center and P1 to P3 are carried into the new points, so the clone
        ''' shares no point with the source; the other values are copied by assignment.
        ''' </summary>
        Public Overrides Function Clone() As Object

            Dim Arc As New GCadArc
            ' Center and P1 to P3 get new points.
            Arc.Center = New GCadPoint With {.x = Center.x, .y = Center.y, .z = Center.z}
            Arc.Radius = Radius
            Arc.BorderColor = BorderColor
            Arc.FillColor = FillColor
            Arc.Name = Name
            Arc.Tag = Tag
            Arc.FillTexture = FillTexture
            Arc.FillMode = FillMode
            Arc.BorderWidth = BorderWidth
            Arc.StartAngle = StartAngle
            Arc.SweepAngle = SweepAngle
            Arc.LayerName = LayerName
            Arc.ColorByLayer = ColorByLayer
            Arc.ArcType = ArcType
            Arc.P1 = New GCadPoint With {.x = P1.x, .y = P1.y, .z = P1.z}
            Arc.P2 = New GCadPoint With {.x = P2.x, .y = P2.y, .z = P2.z}
            Arc.P3 = New GCadPoint With {.x = P3.x, .y = P3.y, .z = P3.z}
            Arc.Visible = Visible
            Return Arc

        End Function


        ''' <summary>
        ''' VV itself is handed out, not a copy, so it holds the points of the last InitVertex call,
        ''' and a caller changing an item changes what OnGrip and Draw use until the next
        ''' InitVertex.
        ''' </summary>
        Public Overrides ReadOnly Property Vertex As GCadPoint()
            Get

                Return VV

            End Get
        End Property

        ''' <summary>
        ''' Three slots, indices 0 to 2, filled only by InitVertex.
        ''' </summary>
        Private VV(2) As GCadPoint

        Private Sub InitVertex()
            ' For EMeasure, GetMisureArco3P receives the angles negated, the same sign turn as in
            ' Draw, and only its three points are kept, copied into new GCadPoint objects at VV 0,
            ' 1 and 2 on each call.
            If ArcType = EnumArcType.EMeasure Then
                Dim PointP1, PointP3, PointP2 As Coord
                Dim ogrigine As Coord
                Dim ValueA, ValueB As Double
                Call MathModule.GetMisureArco3P(_Center.x, _Center.y, Radius, -_StartAngle, -_SweepAngle, PointP1, PointP3, PointP2, ogrigine, ValueA, ValueB)

                VV(0) = New GCadPoint
                VV(0).x = PointP1.x
                VV(0).y = PointP1.y
                VV(1) = New GCadPoint
                VV(1).x = PointP2.x
                VV(1).y = PointP2.y
                VV(2) = New GCadPoint
                VV(2).x = PointP3.x
                VV(2).y = PointP3.y
            Else
                ' For E3Points the slots refer to P1 to P3 themselves, not copies.
                VV(0) = P1
                VV(1) = P2
                VV(2) = P3
            End If

        End Sub

        Public Overrides ReadOnly Property PerimeterPoits As GCadPoint()

            Get
                ' 1024 samples start at StartAngle and advance by SweepAngle/1024 in radians;
                ' since i stops at 1023, the last sample lies one step short of the end angle, at
                ' about 89.91 degrees for a sweep of 90 from 0.
                Dim divisiontot As Integer = 1024
                Dim VertexPerimeterPoints(divisiontot - 1) As GCadPoint
                Dim i As Integer
                Dim StartA As Single = StartAngle * Math.PI / 180
                Dim SweepA As Single = (StartAngle + SweepAngle) * Math.PI / 180
                Dim newStep As Double = SweepAngle * Math.PI / 180 / divisiontot
                For i = 0 To divisiontot - 1
                    VertexPerimeterPoints(i) = New GCadPoint
                    VertexPerimeterPoints(i).x = Center.x + Radius * Math.Cos(StartA)
                    VertexPerimeterPoints(i).y = Center.y + Radius * Math.Sin(StartA)
                    StartA += newStep
                Next
                ' Clone returns a new array that holds the same points.
                Return VertexPerimeterPoints.Clone

            End Get
        End Property
        Public Property Center As GCadPoint


        Public Property P1 As GCadPoint


        Public Property P2 As GCadPoint


        Public Property P3 As GCadPoint


        Public Property Radius As Single


        Public Property ArcType As EnumArcType


        ''' <summary>
        ''' StartAngle and SweepAngle are in degrees; SweepAngle is signed, and the end angle is
        ''' their sum.
        ''' </summary>
        Public Property StartAngle As Single


        Public Property SweepAngle As Single


        Public Property BorderColor As Color


        Public Property FillColor As Color


        Public Property FillTexture As String


        Public Property FillMode As ClassEnum.EnumFill


        Public Property BorderWidth As Single

    End Class


End Namespace
