' Defines the two basic drawable entities, a line between two points and a point with a size and a
' marker shape, each able to measure, hit-test, clone, draw itself and write itself to DXF. A line
' owns its two endpoint points and uses them for bounds, grips, hit tests and pixel coordinates.
' Drawing always goes through the shared CAD reference: world coordinates become pixels via
' xToPix/yToPix, and output goes either to the print Graphics or to a Graphics made from the CAD
' bitmap and disposed afterwards. Every constructor points CAD at pubfun.dcTemp, so CAD must be
' set up before Draw or any pixel conversion.
Imports System
Imports System.Drawing

Imports System.Windows.Forms

Namespace DormeToCad.Objects


#Region "GCadLine"

''' <summary>
''' Line Entity
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class GCadLine
    Inherits GCadObjBase

    ''' <summary>
    ''' Kept only so Clone can pass it on; Draw builds a new pen on every call and disposes it at
    ''' the end.
    ''' </summary>
    <NonSerialized>
    Private p As Pen

    ''' <summary>
    ''' Start Point
    ''' </summary>
    ''' <remarks></remarks>
    Public Property P0 As GCadPoint

    ''' <summary>
    ''' End point
    ''' </summary>
    ''' <remarks></remarks>
    Public Property P1 As GCadPoint

    Private _Colore As Color

    ''' <summary>
    ''' Setting an explicit colour switches the line off layer colour, which is why Clone copies
    ''' ColorByLayer after Colore.
    ''' </summary>
    Public Property Colore() As Color
        Get
            Return _Colore
        End Get
        Set(ByVal value As Color)
            _Colore = value
            ColorByLayer = False
        End Set
    End Property

    ''' <summary>
    ''' DashStyle 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DashStyle As Drawing2D.DashStyle

    Public Property StartCap As Drawing2D.LineCap
    Public Property EndCap As Drawing2D.LineCap
    ''' <summary>
    ''' When True, LineWidth is taken as pixels; when False, as world units that Draw converts to
    ''' pixels using the current scale.
    ''' </summary>
    Public Property IsPixelWidth As Boolean


    Private _lineWidth As Single

    Public Property LineWidth() As Single
        Get
            Return _lineWidth
        End Get
        Set(ByVal value As Single)
            If value < 0 Then Throw New ArgumentException("Line width cannot be < 0")
            _lineWidth = value
        End Set
    End Property

    ''' <summary>
    ''' The dash pattern of the line
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DashPattern As Single()

    ''' <summary>
    ''' Sets the colour through the backing field, not the property, so ColorByLayer keeps its base
    ''' default and is not forced off.
    ''' </summary>
    Sub New()
        MyBase.New(ClassEnum.EnumObjectType.ELine)
        Me.IsPixelWidth = True
        Me.P0 = New GCadPoint
        Me.P1 = New GCadPoint
        _Colore = Color.Black
        LineWidth = 1
        Me.DashStyle = Drawing2D.DashStyle.Solid
        StartCap = Drawing2D.LineCap.Round
        EndCap = Drawing2D.LineCap.Round
        P0.CAD = pubfun.dcTemp
        P1.CAD = pubfun.dcTemp
        Me.CAD = pubfun.dcTemp
        IsPixelWidth = True
    End Sub

    ''' <summary>
    ''' Also reorders the stored endpoints so that P0 has the smaller x; a line from (5,1) to (2,3)
    ''' becomes P0 (2,3) and P1 (5,1), giving the rectangle (2,1,3,2).
    ''' </summary>
    Public Overrides Function Rectangle() As System.Drawing.RectangleF
        Dim Swap As New GCadPoint

        If Me.P1.x < Me.P0.x Then
            Swap = Me.P0
            Me.P0 = Me.P1
            Me.P1 = Swap
        End If

        Dim h As Double = System.Math.Abs(Me.P0.y - Me.P1.y)
        Dim w As Double = System.Math.Abs(Me.P0.x - Me.P1.x)
        Dim ys As Double = MathModule.Min(Me.P0.y, Me.P1.y)
        Dim R As New RectangleF(Me.P0.x, ys, w, h)

        Return R
    End Function

    ''' <summary>
    '''  Restituisce la distanza euclidea tra P0 e P1
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Dist() As Single
        ' Pythagoras on the endpoint deltas; P0 (0,0) and P1 (3,4) give 5.
        Dist = System.Math.Sqrt(System.Math.Pow((Me.P1.x - Me.P0.x), 2) + System.Math.Pow((Me.P1.y - Me.P0.y), 2))
    End Function


    Public Function MidLine() As GCadPoint
        Return MathModule.MidLine(Me.P0, Me.P1)
    End Function


    ''' <summary>
    ''' Checks the endpoints in Vertex order, so when both are in range P0 wins with VertIdx 0; with
    ''' no hit the last invalid result comes back.
    ''' </summary>
    Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
        Dim r As New GripResult
        If Not Me.ShowGrips Then Return r
        ' Turns grips on for each endpoint first, because the point's own OnGrip returns an empty
        ' result while its grips are hidden.
        For i As Integer = 0 To Vertex.Length - 1
            Vertex(i).ShowGrips = True
            r = Vertex(i).OnGrip(x, y)
            If r.Valid Then
                r.ObjID = Me.ID
                r.VertIdx = i
                Return r
            End If
        Next
        Return r
    End Function

    Public Overrides Function IsInside(ByVal x As Single, ByVal y As Single) As Boolean
        ' The hit test runs in pixels, so the tolerance stays the same size on screen at any zoom.
        Return PubFun.Intersect(P0.xPix, P0.yPix, P1.xPix, P1.yPix, BaseXToPix(x), BaseYToPix(y), CAD.TollerancePixel)
    End Function

    Public Function LineAngle() As Single

        Dim v1 As New Coord
        Dim v2 As New Coord
        Dim v3 As New Coord
        v1 = Geometry.GCadPointToCoord(P0)
        v2 = Geometry.GCadPointToCoord(P1)
        ' The third point is the right-angle corner (P1.x, P0.y); P0 (0,0) and P1 (3,4) pass
        ' (0,0), (3,4) and (3,0).
        v3 = Geometry.GCadPointToCoord(P0)
        v3.x = v2.x

        Return MathModule.CalcolaAngolo(v1, v2, v3)

    End Function


    ''' <summary>
    ''' Disegna la linea nello stream del grafico collegato al CAD
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Draw()

        ' A zero width means the line is not drawn at all, so grips are skipped too.
        If LineWidth = 0 Then Return
        p = New Pen(Me._Colore)
        p.DashStyle = Me.DashStyle
        p.StartCap = StartCap
        p.EndCap = EndCap

        If Not DashPattern Is Nothing Then
            Dim DashPatternPix(DashPattern.Length - 1) As Single
            For i = 0 To DashPattern.Length - 1
                ' Each dash length is in world units and becomes its pixel length by measuring it
                ' from the origin, so dashes scale with zoom.
                DashPatternPix(i) = Math.Abs(Me.CAD.xToPix(DashPattern(i)) - Me.CAD.xToPix(0))
            Next
            p.DashPattern = DashPatternPix
        End If

        If IsPixelWidth Then
            p.Width = LineWidth
        Else
            ' World-unit width, converted to pixels the same way as the dash lengths.
            p.Width = Math.Abs(CAD.xToPix(LineWidth) - CAD.xToPix(0))
        End If

        Dim gr As Graphics
        If Me.CAD.PrintPreview Then
            gr = Me.CAD.PrintGr
            ' In print preview, a pixel width is divided by the printer DPI and multiplied by
            ' PrinterScaleUser.
            If IsPixelWidth Then p.Width = p.Width / gr.DpiX * CAD.PrinterScaleUser
        Else
            gr = Graphics.FromImage(Me.CAD.BMP)
            gr.SmoothingMode = Me.CAD.Cnvs.DrawSmoothingMode
        End If

        Dim x, y, x2, y2 As Single
        x = Me.P0.xPix
        y = Me.P0.yPix
        x2 = Me.P1.xPix
        y2 = Me.P1.yPix

        ' A line tagged GUIDE is drawn as an infinite guide, extended across the whole bitmap
        ' width from x = 0 to x = BMP.Width, with y found on the line through both endpoints.
        If Not Tag = "GUIDE" Then
            gr.DrawLine(p, x, y, x2, y2)
        Else
            Dim P_1 As New Coord
            Dim P_2 As New Coord

            P_1.x = 0
            P_1.y = MathModule.Get_y(x, y, x2, y2, 0)

            P_2.x = Me.CAD.BMP.Width
            P_2.y = MathModule.Get_y(x, y, x2, y2, P_2.x)
            gr.DrawLine(p, New PointF(P_1.x, P_1.y), New PointF(P_2.x, P_2.y))
        End If

        If Me.ShowGrips Then
            ' Overwrites each endpoint's Width and Color with 4 and black and leaves them set,
            ' because the grip square uses the point's own Width and Color.
            P0.Width = 4
            P0.Color = Color.Black : P0.DrawGrip()
            P1.Width = 4
            P1.Color = Color.Black : P1.DrawGrip()
        End If

        p.Dispose()
        ' The print Graphics belongs to CAD and stays open; only a Graphics made here from the
        ' bitmap is disposed.
        If Not Me.CAD.PrintPreview Then gr.Dispose()


    End Sub

    ''' <summary>
    ''' Offest
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Offset(ByVal size As Double) As Dormeto.xDirectCad.DormeToCad.Objects.GCadLine
        ' Works on a clone, so this line is left unchanged and the shifted copy keeps its style,
        ' layer and tag.
        Dim l As Dormeto.xDirectCad.DormeToCad.Objects.GCadLine = CType(Me.Clone, GCadLine)
        ' Slots 1 and 2 hold the start and end points, and PO is filled the same way; slot 0 is
        ' not read back.
        Dim pts(2) As Coord
        pts(1).x = P0.x : pts(1).y = P0.y
        pts(2).x = P1.x : pts(2).y = P1.y


        Dim PO(2) As Coord
        Dim InOut As Integer
        ' The sign of size picks the side: -2 becomes a distance of 2 with InOut -1, while +2
        ' gives InOut 1.
        If size < 0 Then
            size = size * (-1)
            InOut = -1
        Else
            InOut = 1
        End If
        MathModule.OffsetLine(pts, 2, PO, size, InOut)

        l.P0.x = PO(1).x : l.P0.y = PO(1).y
        l.P1.x = PO(2).x : l.P1.y = PO(2).y
        Return l

    End Function

    Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
        Dim c As Long = 0
        If Me.ColorByLayer Then
            ' Colour 0 in the DXF output means the line takes its colour from its layer.
            c = 0
        Else
            c = ClassDXF2.RGBToAcad(Me.Colore)
        End If


        ' When the global inversion flag is set, y is negated on write so the drawing is not
        ' flipped vertically in the DXF.
        If Not PubFun.IsInverted Then
            DXFTarget.WriteLine_Renamed(Me.P0.x, Me.P0.y, 0, P1.x, P1.y, 0, Me.LayerName, c)
        Else
            DXFTarget.WriteLine_Renamed(Me.P0.x, -Me.P0.y, 0, Me.P1.x, -Me.P1.y, 0, Me.LayerName, c)
        End If


    End Sub

    Protected Overrides Function IsFilled() As Boolean
        Return False
    End Function

    Public Overrides Function Clone() As Object
        Dim l As New GCadLine
        l.LineWidth = Me.LineWidth
        l.Colore = Me.Colore
        l.ColorByLayer = Me.ColorByLayer
        l.DashStyle = Me.DashStyle
        l.EndCap = Me.EndCap
        l.Label = Me.Label
        l.LayerName = Me.LayerName
        ' Endpoints are cloned so the copy can move on its own; the pen reference, by contrast, is
        ' shared.
        l.P0 = CType(Me.P0.Clone(), GCadPoint)
        l.P1 = CType(Me.P1.Clone(), GCadPoint)
        l.p = Me.p
        l.StartCap = Me.StartCap
        l.Tag = Me.Tag
        l.Name = Me.Name
        l.IsPixelWidth = Me.IsPixelWidth
        l.Visible = Me.Visible
        Return l
    End Function


    ''' <summary>
    ''' Builds a new array on each call, but it holds the live endpoints, so editing an element
    ''' moves the line.
    ''' </summary>
    Public Overrides ReadOnly Property Vertex() As GCadPoint()

        Get

            Dim v(1) As GCadPoint

            v(0) = Me.P0
            v(1) = Me.P1
            Return v

        End Get
    End Property

    Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()

        Get
            Dim p(1) As GCadPoint

            p(0) = Me.P0
            p(1) = Me.P1
            Return p

        End Get
    End Property

End Class
#End Region

#Region "GCadPoint"

''' <summary>
''' Point Entity
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class GCadPoint
    Inherits GCadObjBase

    ''' <summary>
    ''' x, y and z are also read and written through their backing fields _x, _y and _z by the code
    ''' below.
    ''' </summary>
    Public Property x As Single
    Public Property y As Single

    Public Property z As Single

    ''' <summary>
    ''' Radius
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Width As Single

    ''' <summary>
    ''' Shape
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Aspect As ShapeAspect = ShapeAspect.Circle

    Public Enum ShapeAspect

        None
        Cross
        Square
        Circle

    End Enum

    ''' <summary>
    ''' Color
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Color As Color

    ''' <summary>
    ''' IsWidthPixel
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IsWidthPixel As Boolean

    Public Overrides Function Rectangle() As System.Drawing.RectangleF
        ' Replaces a zero Width with 0.0001 on the object itself.
        If Width = 0 Then Width = 0.0001
        Dim R As New RectangleF
        If Not Me.IsWidthPixel Then
            ' World-unit size centres the box on the point: x = 10, y = 10, Width 2 gives
            ' (9,9,2,2).
            R = New RectangleF(Me.x - Me.Width / 2, Me.y - Me.Width / 2, Me.Width, Me.Width)
        Else
            ' A pixel-sized marker has no world extent, so its box has zero size at the point.
            R = New RectangleF(Me.x, Me.y, 0, 0)
        End If
        Return R

    End Function

    Public Overrides Function RectangleDrawn() As System.Drawing.RectangleF
        If Width = 0 Then Width = 0.0001
        Dim drawnBox As New Box
        ' The box runs from the pixel of (x,y) to the pixel of (x+Width, y+Width), not centred on
        ' the point.
        drawnBox.Min.x = Me.BaseXToPix(Me.x)
        drawnBox.Max.x = Me.BaseXToPix(Me.x + _Width)

        drawnBox.Min.y = Me.BaseYToPix(Me.y)
        drawnBox.Max.y = Me.BaseYToPix(Me.y + _Width)

        Return drawnBox.ToRectangleF

    End Function


    ''' <summary>
    ''' xPix
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Property xPix As Single
        Get
            Return BaseXToPix(Me._x)
        End Get
        Set(ByVal value As Single)
            ' Setting a pixel coordinate converts it back to world units, so the stored value
            ' follows the current view scale.
            Me._x = BaseXPixToPt(value)
        End Set
    End Property

    Public Property yPix As Single
        Get
            Return BaseYToPix(Me._y)
        End Get
        Set(ByVal value As Single)
            Me._y = BaseYPixToPt(value)
        End Set
    End Property

    ''' <summary>
    ''' Point
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        MyBase.New(ClassEnum.EnumObjectType.EPoint)
        Me._x = 0.0!
        Me._y = 0.0!
        Me._z = 0.0!

        Me.CAD = pubfun.dcTemp
        _IsWidthPixel = False
    End Sub

    Sub New(ByVal p As PointF, Optional ByVal z As Single = 0.0)
        MyBase.New(ClassEnum.EnumObjectType.EPoint)

        Me._x = p.X
        Me._y = p.Y
        Me._z = z
        _IsWidthPixel = False
        CAD = pubfun.dcTemp
    End Sub


    ''' <summary>
    ''' Copies only x and y; z, Width, Color, Aspect and layer keep their defaults.
    ''' </summary>
    Sub New(ByVal p As GCadPoint)
        MyBase.New(ClassEnum.EnumObjectType.EPoint)
        Me._x = p.x
        Me._y = p.y
        CAD = pubfun.dcTemp
    End Sub

    Sub New(ByVal x As Single, ByVal y As Single, Optional ByVal z As Single = 0.0)
        MyBase.New(ClassEnum.EnumObjectType.EPoint)
        Me._x = x
        Me._y = y
        Me._z = z
        CAD = pubfun.dcTemp
    End Sub

    Public Overrides Sub Draw()
        Dim x, y, pixWidth As Single
        x = CAD.xToPix(Me._x)
        y = CAD.yToPix(Me._y)
        ' Pixel size is Width itself for a pixel marker, or else the pixel length of Width world
        ' units measured from the origin.
        pixWidth = If(Me.IsWidthPixel, Me.Width, CAD.xToPix(Me.Width) - CAD.xToPix(0))
        If Me.Width = 0 Then Me.Width = 1

        Dim gr As Graphics
        If Me.CAD.PrintPreview Then
            gr = Me.CAD.PrintGr
        Else
            gr = Graphics.FromImage(Me.CAD.bmp)
        End If
        Using sb As New SolidBrush(Me._Color)
            Using drawPen As New Pen(sb)
                drawPen.Width = 1.0F
                Select Case Aspect
                    Case ShapeAspect.None
                        drawPen.Width = pixWidth
                        ' With no shape, the point is a one-pixel-long stroke whose pen width is
                        ' the marker size.
                        gr.DrawLine(drawPen, x, y, x + 1, y)
                    Case ShapeAspect.Circle
                        ' The circle uses pixWidth as its radius, so its diameter is twice the
                        ' size.
                        gr.FillEllipse(sb, x - pixWidth, y - pixWidth, 2 * pixWidth, 2 * pixWidth)
                    Case ShapeAspect.Cross
                        gr.DrawLine(drawPen, x, y - pixWidth, x, y + pixWidth)
                        gr.DrawLine(drawPen, x - pixWidth, y, x + pixWidth, y)
                    Case ShapeAspect.Square
                        Dim p0 As PointF
                        Dim p1 As PointF
                        Dim p(4) As PointF
                        ' The square has side pixWidth centred on the point; the fifth corner
                        ' repeats the first so DrawLines closes the outline.
                        p0.X = x - pixWidth * 0.5 : p0.Y = y - pixWidth * 0.5
                        p1.X = x + pixWidth * 0.5 : p1.Y = y + pixWidth * 0.5
                        p(0) = p0
                        p(1) = New PointF(p1.X, p0.Y)
                        p(2) = p1
                        p(3) = New PointF(p0.X, p1.Y)
                        p(4) = p0

                        gr.DrawLines(drawPen, p)

                End Select

            End Using
        End Using
        ' Draws the grip at size 4 in black, then puts back the marker's own size and colour.
        If ShowGrips Then
            Dim width0 As Single = Me.Width
            Dim c As Color = Me.Color
            Me.Width = 4 : Me.Color = Color.Black : Me.DrawGrip()

            Me.Width = width0
            Me.Color = c
        End If
        If Not Me.CAD.PrintPreview Then gr.Dispose()
    End Sub


    ''' <summary>
    ''' Route point
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DrawGrip()
        Dim x, y As Single
        x = Me.xPix
        y = Me.yPix
        If _Width = 0 Then _Width = 1
        Dim gr As Graphics = If(Me.CAD.PrintPreview, Me.CAD.PrintGr, Graphics.FromImage(Me.CAD.BMP))
        Dim sb As New SolidBrush(Me._Color)
        Dim gripPen As New Pen(sb)
        ' The integer Rectangle turns these coordinates into whole pixels; the square has side
        ' Width, centred on the point's pixel position.
        gr.DrawRectangle(gripPen, New System.Drawing.Rectangle(x - Width * 0.5, y - Width * 0.5, Width, Width))
        sb.Dispose()
        gripPen.Dispose()
        If Not Me.CAD.PrintPreview Then gr.Dispose()
    End Sub

    ''' <summary>
    ''' Draw in pixel
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DrawPix()
        Dim x, y As Single
        x = Me.CAD.xToPix(Me._x)
        y = Me.CAD.yToPix(Me._y)
        ' A zero size becomes 1 on the object; the filled circle uses _Width as a pixel radius
        ' whatever IsWidthPixel says.
        If Me._Width = 0 Then Me._Width = 1

        Dim gr As Graphics
        If Me.CAD.PrintPreview Then
            gr = Me.CAD.PrintGr
        Else
            gr = Graphics.FromImage(Me.CAD.BMP)
        End If
        Dim sb As New SolidBrush(Me._Color)

        gr.FillEllipse(sb, x - Me._Width, y - Me._Width, 2 * Me._Width, 2 * Me._Width)
        sb.Dispose()
        If Not Me.CAD.PrintPreview Then gr.Dispose()


    End Sub


    Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
        Dim r As New GripResult
        If Not Me.ShowGrips Then Return r
        ' The tolerance is the world length of 2 pixels at the current zoom, so grabbing feels the
        ' same at any scale.
        Dim TOL As Double = CAD.xPixToPt(2) - CAD.xPixToPt(0)
        Dim d As Single = MathModule.Distanza_Single(Me._x, Me._y, x, y)
        If d < TOL Then
            r.VertIdx = 0
            r.ObjID = Me.ID
            r.Dist = d
            r.Valid = True
            Return r
        End If
        Return r
    End Function

    Public Function Distance(ByVal p As GCadPoint) As Double
        Return MathModule.Distanza_Single(Me.x, Me.y, p.x, p.y)
    End Function

    Public Overrides Function IsInside(ByVal x As Single, ByVal y As Single) As Boolean
        Dim ToleranceWidth As Single = Me.Width
        ' Tolerance is in pixels; a world-unit Width is converted to pixels, and a pixel Width of
        ' 0 never matches because the test is strict.
        If Not Me.IsWidthPixel Then ToleranceWidth = Math.Abs(BaseXToPix(Me.Width) - BaseXToPix(0))
        Return Math.Sqrt((BaseXToPix(x) - BaseXToPix(Me.x)) ^ 2 + (BaseYToPix(y) - BaseYToPix(Me.y)) ^ 2) < ToleranceWidth
    End Function

    Protected Overrides Function IsFilled() As Boolean
        Return False
    End Function

    Public Overrides Function ToString() As String
        Return String.Format("x:{0}, y:{1}, z:{2}", Me.x, Me.y, Me.z)
    End Function

    Public Overrides Function Clone() As Object
        Dim p As New GCadPoint
        p.x = Me.x
        p.y = Me.y
        p.z = Me.z
        p.Width = Me.Width
        p.Color = Me.Color
        p.IsWidthPixel = Me.IsWidthPixel
        p.Aspect = Me.Aspect
        p.LayerName = Me.LayerName
        p.Name = Me.Name
        p.Tag = Me.Tag
        p.Visible = Me.Visible
        Return p

    End Function

    ''' <summary>
    ''' Points write nothing to the DXF target.
    ''' </summary>
    Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
    End Sub


    ''' <summary>
    ''' The single vertex is the point itself, so changing it through the array changes this object.
    ''' </summary>
    Public Overrides ReadOnly Property Vertex() As GCadPoint()

        Get

            Dim v(0) As GCadPoint
            v = New GCadPoint(0) {}
            v(0) = Me
            Return v

        End Get
    End Property

    Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()

        Get
            Dim p(0) As GCadPoint
            p = New GCadPoint(0) {}
            p(0) = Me
            Return p

        End Get
    End Property

End Class

#End Region

End Namespace
