' Represents a drawable polygon, polyline or spline curve as a growable array of vertices, each
' holding model coordinates (x, y, z) and pixel coordinates (xPix, yPix). Vertices are added one
' at a time through AddVertex, which the coordinate constructors and Clone also use, and
' ClosePolygon can then snap the last vertex to the first or append a closing vertex. Draw renders
' from the pixel coordinates onto either the print-preview Graphics or a new Graphics over
' CAD.BMP, choosing spline, open line or filled outline by IsBezier, IsPolyLine and FillMode.
' Bounds, grip hit-testing, region building and DXF export all read the same vertex array, and DXF
' export uses the model coordinates.
Imports System.Drawing.Drawing2D

Namespace DormeToCad.Objects

''' <summary>
''' Polygon entity whose drawing style, such as border, fill, gradient, texture and spline type, is
''' kept in plain properties and applied each time Draw runs.
''' </summary>
<Serializable()>
Public Class GCadPoligon
    Inherits GCadObjBase
    Implements IRegionable
#Region "Proprieties"
    ''' <summary>
    ''' The backing field _Vertici stays Nothing until the first AddVertex, so members that call
    ''' UBound or Length on it need at least one vertex.
    ''' </summary>
    Public Property Vertici() As GCadPoint()
    Public Property FillMode() As ClassEnum.EnumFill
    Public Property FillColor As Color
    Public Property BorderColor As Color
    Public Property BorderStyle As DashStyle
    ''' <summary>
    ''' File path of the image that the Bitmap fill mode loads from disk on every Draw.
    ''' </summary>
    Public Property FillTexture As String
    Public Property BorderWidth As Single
    Public Property GradientMode As LinearGradientMode
    Public Property GradientColor1 As Color
    Public Property GradientColor2 As Color
    ''' <summary>
    ''' Opacity as a percentage, where 100 (the default) means fully opaque. Color and gradient
    ''' fills turn it into an alpha with CInt(Transparency * 2.55), so 100 gives 255 and 0 gives 0,
    ''' while Bitmap fills scale the texture alpha by Transparency / 100.
    ''' </summary>
    Public Property Transparency As Single
    Public Property IsPolyLine As Boolean
    Public Property IsBezier As Boolean
    ''' <summary>
    ''' NetFramework uses the built-in GDI+ curves; every other value is sampled by a spline routine
    ''' in DrawBezier.
    ''' </summary>
    Public Property BezierType As ClassEnum.EnumBezierType

#End Region

    ''' <summary>
    ''' Sets the default style: a black border 1 wide, no fill, a horizontal blue-to-red gradient,
    ''' full opacity, layer "0", and CAD taken from PubFun.dcTemp. No vertices are created.
    ''' </summary>
    Public Sub New()
        MyBase.New(ClassEnum.EnumObjectType.EPolygon)

        _BorderWidth = 1
        _FillMode = ClassEnum.EnumFill.None
        _FillColor = Drawing.Color.White
        _BorderColor = Drawing.Color.Black
        _FillTexture = ""
        _GradientColor1 = Color.Blue
        _GradientColor2 = Color.Red
        _GradientMode = LinearGradientMode.Horizontal
        _Transparency = 100
        LayerName = "0"
        CAD = PubFun.dcTemp
    End Sub

    '' Inizializza un poligono dalle coordinate dei vertici
    Sub New(ByVal xCoord As Single(), ByVal yCoord As Single())
        Me.New()
        ' Coordinates are paired by index, so arrays of different lengths are rejected before any
        ' vertex is added. Empty arrays leave the vertex array Nothing, and every vertex gets z =
        ' 0.
        If xCoord.Length <> yCoord.Length Then
            Throw New ArgumentException("xCoord and yCoord must have the same length")
        End If

        For nc As Integer = 0 To xCoord.Length - 1
            Me.AddVertex(xCoord(nc), yCoord(nc))
        Next
    End Sub

    '' Inizializza un poligono dalle coordinate dei vertici
    Sub New(ByVal xCoord As Double(), ByVal yCoord As Double())
        Me.New()
        ' Same pairing rule as the Single overload, so arrays of different lengths are rejected
        ' and every vertex gets z = 0.
        If xCoord.Length <> yCoord.Length Then
            Throw New ArgumentException("xCoord and yCoord must have the same length")
        End If

        For nc As Integer = 0 To xCoord.Length - 1
            Me.AddVertex(xCoord(nc), yCoord(nc))
        Next
    End Sub

    Sub AddVertex(ByVal G As GCadPoint)
        ' Only the coordinates are copied into a new point, so the style of G, such as Width or
        ' Color, is not kept.
        AddVertex(G.x, G.y, G.z)
    End Sub
    ''' <summary>
    ''' Grows the array by one slot with ReDim Preserve, which copies all existing vertices each
    ''' time, so adding n vertices costs about n squared over 2 element copies. An array that is
    ''' still Nothing gets a first slot at index 0.
    ''' </summary>
    Sub AddVertex(ByVal x As Double, ByVal y As Double, Optional ByVal z As Double = 0.0)
        Dim ub As Integer
        If _Vertici Is Nothing Then
            ub = 0
        Else
            ub = UBound(_Vertici)
            ub += 1
        End If
        ReDim Preserve _Vertici(ub)
        _Vertici(ub) = New GCadPoint
        _Vertici(ub).x = x
        _Vertici(ub).y = y
        _Vertici(ub).z = z
    End Sub
    Function GetLastVertex() As GCadPoint
        ' Returns Nothing when no vertex has been added yet.
        If _Vertici Is Nothing Then Return Nothing
        Return _Vertici(UBound(_Vertici))
    End Function

    Sub RemoveLastVertex()
        ' Shrinks the array by one slot. With a single vertex the upper bound becomes -1, which
        ' leaves a zero-length array rather than Nothing.
        ReDim Preserve _Vertici(UBound(_Vertici) - 1)
    End Sub


    ''' <summary>
    ''' Model-space bounding box. A single vertex (ub = 0) gives an empty rectangle, and any
    ''' exception, including one raised when there are no vertices, also gives an empty rectangle.
    ''' </summary>
    Public Overrides Function Rectangle() As RectangleF
        Dim Box As Box
        Try
            Dim ub = UBound(_Vertici)
            If ub = 0 Then Return New RectangleF

            Box.Init()
            ' Widens Box from its Init state using the x and y of each vertex. For example, the
            ' vertices (0,0), (4,1) and (2,5) end with Min (0,0) and Max (4,5), and z is ignored.
            For i = 0 To ub
                Box.Min.x = Min(_Vertici(i).x, Box.Min.x)
                Box.Min.y = Min(_Vertici(i).y, Box.Min.y)

                Box.Max.x = Max(_Vertici(i).x, Box.Max.x)
                Box.Max.y = Max(_Vertici(i).y, Box.Max.y)
            Next
            Return Box.ToRectangleF
        Catch ex As Exception
            Return New RectangleF
        End Try
    End Function
    ''' <summary>
    ''' Pixel-space bounds of the vertices, which the Gradient fill in Draw uses as the gradient
    ''' rectangle. It is seeded from vertex 0 and returns an empty rectangle for a single vertex or
    ''' on any exception.
    ''' </summary>
    Public Overrides Function RectangleDrawn() As RectangleF
        Try
            Dim ub As Integer = UBound(_Vertici)
            If ub = 0 Then Return New RectangleF
            Dim xMin_Min As Single = _Vertici(0).xPix
            Dim xMin_Max As Single = _Vertici(0).xPix
            Dim yMin_Max As Single = _Vertici(0).yPix
            Dim yMax As Single = _Vertici(0).yPix
            ' Here xMin_Min tracks the smallest x, xMin_Max the largest x, yMin_Max the smallest y
            ' and yMax the largest y. For example, xPix values 10, 30, 20 and yPix values 5, 15,
            ' 40 give RectangleF(10, 5, 20, 35).
            For i As Integer = 1 To ub
                If _Vertici(i).xPix < xMin_Min Then xMin_Min = _Vertici(i).xPix
                If _Vertici(i).xPix > xMin_Max Then xMin_Max = _Vertici(i).xPix
                If _Vertici(i).yPix < yMin_Max Then yMin_Max = _Vertici(i).yPix
                If _Vertici(i).yPix > yMax Then yMax = _Vertici(i).yPix
            Next
            Return New RectangleF(xMin_Min, yMin_Max, Math.Abs(xMin_Max - xMin_Min), Math.Abs(yMax - yMin_Max))
        Catch ex As Exception
            Return New RectangleF
        End Try
    End Function

    Sub ClosePolygon()
        Dim ub As Integer = UBound(_Vertici)
        ' At least three vertices are needed before the polygon is closed.
        If ub < 2 Then Exit Sub

        ' Verifica se sono sul primo vertice
        Dim V1 As GCadPoint = _Vertici(0)
        Dim V2 As GCadPoint = _Vertici(ub)
        Dim L As Double = Math.Sqrt((V1.x - V2.x) ^ 2 + (V1.y - V2.y) ^ 2)

        ' A gap under 0.1 model units counts as already closed, so the last vertex is snapped
        ' exactly onto the first. For example, a first vertex (0,0) and last vertex (0.05,0.05)
        ' give L ≈ 0.071, so the last vertex is moved to (0,0), while a last vertex (1,0) gives L
        ' = 1 and a new vertex (0,0) is appended with z = 0.
        If L < 0.1 Then
            _Vertici(ub).x = V1.x
            _Vertici(ub).y = V1.y
        Else
            Me.AddVertex(V1.x, V1.y)
        End If
    End Sub


    Sub DrawBezier(gr As Graphics)
        ' Draws from the pixel coordinates. Fewer than two vertices draws nothing.
        Dim NumOfPoints As Integer = _Vertici.Length
        If NumOfPoints < 2 Then Exit Sub

        Using pen As Pen = New Pen(Me.BorderColor)
            pen.Width = Me.BorderWidth
            pen.DashStyle = Me.BorderStyle
            pen.Color = Me.BorderColor

            Dim tPoints(NumOfPoints - 1) As PointF
            For i As Integer = 0 To NumOfPoints - 1
                tPoints(i).X = _Vertici(i).xPix
                tPoints(i).Y = _Vertici(i).yPix
            Next

            If Me.BezierType = ClassEnum.EnumBezierType.NetFramework Then
                If NumOfPoints > 2 Then
                    ' Exact equality of the first and last pixel points selects a closed cardinal
                    ' curve; otherwise the curve stays open. At least three points are needed for
                    ' either curve.
                    If tPoints(0) = tPoints(UBound(tPoints)) Then
                        gr.DrawClosedCurve(pen, tPoints)
                    Else
                        gr.DrawCurve(pen, tPoints)
                    End If
                End If
            Else
                If NumOfPoints < 3 Then Exit Sub

                Dim InpP(NumOfPoints - 1) As Coord
                ' The sampled output holds NumOfPoints × CAD.BezierQuality + 1 points. For
                ' example, 4 vertices with a quality of 10 give 41 slots.
                Dim OutP(((NumOfPoints * CAD.BezierQuality) + 1) - 1) As Coord

                For iPt As Integer = 0 To NumOfPoints - 1
                    InpP(iPt).x = tPoints(iPt).X
                    InpP(iPt).y = tPoints(iPt).Y
                Next

                ' Each routine reads the input points and fills OutP. T_Spline and B_Spline also
                ' receive the last index of the input. A BezierType with no matching case leaves
                ' OutP at its default values.
                Select Case Me.BezierType
                    Case ClassEnum.EnumBezierType.T_Spline
                        T_Spline(InpP, UBound(InpP), OutP)
                    Case ClassEnum.EnumBezierType.C_Spline
                        C_Spline(InpP, OutP)
                    Case ClassEnum.EnumBezierType.BezierA
                        BezierA(InpP, OutP)
                    Case ClassEnum.EnumBezierType.BezierP
                        BezierP(InpP, OutP)
                    Case ClassEnum.EnumBezierType.B_Spline
                        B_Spline(InpP, UBound(InpP), OutP)
                End Select

                ' The last output slot is dropped, so 41 samples are drawn as 40 connected points.
                ' These sampled curves are always drawn 1 pixel wide, whatever BorderWidth is.
                Dim pts(OutP.Length - 2) As PointF
                pen.Width = 1
                For iPt As Integer = 0 To OutP.Length - 2
                    pts(iPt).X = OutP(iPt).x
                    pts(iPt).Y = OutP(iPt).y
                Next
                gr.DrawLines(pen, pts)
            End If
        End Using
    End Sub
    '=============================================================================================
    '   Disegna il poligono
    '=============================================================================================
    Public Overrides Sub Draw()
        ' Any failing statement is skipped and drawing continues with the next one, so a bad
        ' texture path or a bad brush argument does not raise an exception to the caller.
        On Error Resume Next

        Dim xArr(_Vertici.Length - 1) As PointF
        For k As Integer = 0 To _Vertici.Length - 1
            xArr(k).X = _Vertici(k).xPix
            xArr(k).Y = _Vertici(k).yPix
        Next

        Dim gr As Graphics
        ' Print preview draws onto CAD.PrintGr, which is never disposed here. Otherwise a new
        ' Graphics over CAD.BMP is created, and each exit path disposes it.
        If CAD.PrintPreview Then
            gr = CAD.PrintGr
        Else
            gr = Graphics.FromImage(CAD.BMP)
            gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
        End If

        If Me.ShowGrips Then
            ' Disegna grip
            For g As Integer = 0 To Vertici.Length - 1
                Vertici(g).Width = 4
                Vertici(g).Color = Color.Black
                Vertici(g).DrawGrip()
            Next
        End If

        ' Spline objects skip the fill modes entirely and return after DrawBezier, disposing their
        ' own Graphics first.
        If IsBezier Then
            DrawBezier(gr)
            If Not CAD.PrintPreview Then gr.Dispose()
            Exit Sub
        End If

        ' Crea la penna
        Dim pen As New Pen(Me.BorderColor)
        pen.Width = Me.BorderWidth
        ' In print preview the border width is divided by the horizontal DPI of the printer
        ' Graphics and multiplied by CAD.PrinterScaleUser.
        If CAD.PrintPreview Then pen.Width = pen.Width / gr.DpiX * CAD.PrinterScaleUser

        ' Polylines are drawn open with DrawLines and never filled. Every other case goes through
        ' FillMode and draws a closed outline.
        If IsPolyLine Then
            gr.DrawLines(pen, xArr)
            pen.Dispose()
        Else
            Select Case FillMode
                Case ClassEnum.EnumFill.None
                    gr.DrawPolygon(pen, xArr)
                    pen.Dispose()
                Case ClassEnum.EnumFill.Bitmap
                    ' The file bitmap is copied into a new Bitmap and then disposed, so the brush
                    ' works from the in-memory copy rather than the file-backed image.
                    Dim bmFile As New Bitmap(FillTexture)
                    Dim bm As Bitmap = New Bitmap(CType(bmFile, Image))
                    bmFile.Dispose()
                    Dim tb As TextureBrush = New TextureBrush(bm, WrapMode.Tile)
                    ' The texture's alpha is scaled by Transparency / 100, so 30 gives a
                    ' factor of 0.3. The copy is cleared to white first, so the faded texture
                    ' blends with white rather than with the canvas.
                    If Transparency <> 100 Then
                        'Va utilizzata una copia della bitmap
                        Dim btmp As Bitmap = bm.Clone()
                        Dim TransparencyMatrix()() As Single = { _
                        New Single() {1, 0, 0, 0, 0}, _
                        New Single() {0, 1, 0, 0, 0}, _
                        New Single() {0, 0, 1, 0, 0}, _
                        New Single() {0, 0, 0, Transparency / 100, 0}, _
                        New Single() {0, 0, 0, 0, 1}}

                        Dim CMatrix As New Imaging.ColorMatrix(TransparencyMatrix)
                        Dim ImgAttr As New Imaging.ImageAttributes

                        ImgAttr.SetColorMatrix(CMatrix, Imaging.ColorMatrixFlag.Default, Imaging.ColorAdjustType.Bitmap)

                        Dim g As Graphics = Graphics.FromImage(btmp)
                        g.Clear(Drawing.Color.White)
                        g.DrawImage(bm, New Drawing.Rectangle(0, 0, bm.Width, bm.Height), 0, 0, bm.Width, bm.Height, GraphicsUnit.Pixel, ImgAttr)
                        g.Dispose()
                        ImgAttr.Dispose()
                        tb.Dispose()
                        tb = New TextureBrush(btmp)
                        btmp.Dispose()
                    End If

                    Dim matrix As New Matrix
                    ' Translating the texture to the first vertex anchors the tile pattern to the
                    ' shape, so the pattern moves with the polygon instead of staying fixed to the
                    ' canvas.
                    matrix.Translate(_Vertici(0).xPix, _Vertici(0).yPix)

                    tb.MultiplyTransform(matrix)
                    Dim sx As Single = 1, sy As Single = 1
                    pen.Dispose()
                    pen = New Pen(Me.BorderColor)
                    pen.Width = Me.BorderWidth
                    If CAD.PrintPreview Then
                        pen.Width = pen.Width / gr.DpiX * CAD.PrinterScaleUser
                        ' In print preview the texture is scaled by 25.4 / 96 ≈ 0.2646 on both
                        ' axes.
                        sx = 25.4 / 96
                        sy = 25.4 / 96
                        tb.ScaleTransform(sx, sy)
                    End If

                    gr.FillPolygon(tb, xArr)
                    gr.DrawPolygon(pen, xArr)
                    pen.Dispose()
                    tb.Dispose()
                    bm.Dispose()

                Case ClassEnum.EnumFill.Color
                    ' The fill alpha comes from Transparency (see the property) and is combined
                    ' with FillColor. The border is then drawn opaque over the fill.
                    Dim SB As New SolidBrush(Color.FromArgb(CInt(_Transparency * 2.55), FillColor))
                    Dim sx As Single = 1, sy As Single = 1
                    pen.Dispose()
                    pen = New Pen(Me.BorderColor)
                    pen.Width = Me.BorderWidth
                    If CAD.PrintPreview Then
                        pen.Width = pen.Width / gr.DpiX * CAD.PrinterScaleUser
                    End If

                    gr.FillPolygon(SB, xArr)
                    gr.DrawPolygon(pen, xArr)
                    pen.Dispose()
                    SB.Dispose()
                Case ClassEnum.EnumFill.Gradient
                    pen.Dispose()
                    ' The gradient rectangle is RectangleDrawn, so a polygon with zero pixel width
                    ' draws neither fill nor border in this mode.
                    If RectangleDrawn.Width > 0 Then
                        Dim linGrBrush = New LinearGradientBrush(Me.RectangleDrawn, Color.FromArgb(CInt(_Transparency * 2.55), _GradientColor1), Color.FromArgb(CInt(_Transparency * 2.55), _GradientColor2), _GradientMode)
                        Dim sx As Single = 1, sy As Single = 1
                        pen = New Pen(Me.BorderColor)
                        pen.Width = Me.BorderWidth
                        If CAD.PrintPreview Then
                            pen.Width = pen.Width / gr.DpiX * CAD.PrinterScaleUser
                        End If
                        gr.FillPolygon(linGrBrush, xArr)
                        gr.DrawPolygon(pen, xArr)
                        pen.Dispose()
                        linGrBrush.Dispose()
                    End If
            End Select

        End If
        ' Only the Graphics created over CAD.BMP is disposed here; the print-preview Graphics is
        ' left open.
        If Not CAD.PrintPreview Then gr.Dispose()


    End Sub

    Protected Overrides Function IsFilled() As Boolean
        ' Any fill mode other than None, including Bitmap and Gradient, counts as filled.
        Return Me.FillMode <> ClassEnum.EnumFill.None
    End Function

    Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
        ' The local BorderColor hides the property. It is 0 when the colour follows the layer, and
        ' otherwise the RGB border colour converted by ClassDXF2.RGBToAcad.
        Dim BorderColor As Long = 0
        If (Me.ColorByLayer) Then
            BorderColor = 0
        Else
            BorderColor = ClassDXF2.RGBToAcad(Me.BorderColor)
        End If
        DXFTarget.WritePolyLine_BEGIN(Vertici.Length - 1, False, LayerName, BorderColor)
        ' Model coordinates are written with z forced to 0, and y is negated when
        ' PubFun.IsInverted is set.
        If Not PubFun.IsInverted Then
            ' Scrive vertici
            For i As Integer = 0 To Vertici.Length - 1
                DXFTarget.WritePolyLine_VERTEX(Vertici(i).x, Vertici(i).y, 0.0)
            Next
        Else
            For i As Integer = 0 To Vertici.Length - 1
                DXFTarget.WritePolyLine_VERTEX(Vertici(i).x, -Vertici(i).y, 0.0)
            Next
        End If
        ' Le polylinee sono sempre aperte, se la prima e l'ultima coordinata sono diverse aggiunge un punto
        If Not Me.IsPolyLine Then
            ' The comparison is exact, so a last vertex that ClosePolygon snapped onto the first
            ' adds no duplicate closing vertex.
            If Vertici(Vertici.Length - 1).x <> Vertici(0).x OrElse Vertici(Vertici.Length - 1).y <> Vertici(0).y Then
                DXFTarget.WritePolyLine_VERTEX(Vertici(0).x, If(PubFun.IsInverted, -Vertici(0).y, Vertici(0).y), 0.0)
            End If
        End If
        ' Scrive la chiusura della polilinea
        DXFTarget.WritePolyLine_END()
    End Sub

    ''' <summary>
    ''' Returns the default GripResult when grips are hidden. Otherwise the first vertex whose grip
    ''' contains (x, y) wins, so a lower index takes priority when grips overlap.
    ''' </summary>
    Public Overrides Function OnGrip(x As Double, y As Double) As GripResult
        Dim ret As GripResult
        If Not Me.ShowGrips Then Return ret

        Dim Vert As GCadPoint() = Me.Vertex
        For i As Integer = 0 To Vert.Length - 1
            ' Each vertex has ShowGrips set before OnGrip is called on it, so the vertex hit test
            ' runs even if that vertex was not marked to show grips.
            Vert(i).ShowGrips = True
            ret = Vert(i).OnGrip(x, y)
            If ret.Valid Then
                ret.ObjID = ID
                ret.VertIdx = i
                Return ret
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Safe to call before any vertex exists, when it returns 0.
    ''' </summary>
    Function VertexCount() As Integer
        If _Vertici Is Nothing Then Return 0
        Return _Vertici.Length
    End Function

    ''' <summary>
    ''' Copies ID, style, layer, name, Tag and visibility. Vertices are rebuilt through AddVertex
    ''' from x and y only, so the clone gets new points with z = 0, and its CAD comes from the
    ''' constructor rather than from the source.
    ''' </summary>
    Public Overrides Function Clone() As Object

        Dim Poligono As New GCadPoligon
        Poligono._ID = _ID
        Poligono._BorderColor = Me.BorderColor
        Poligono._FillMode = Me._FillMode
        Poligono._FillColor = Me._FillColor
        Poligono._FillTexture = Me._FillTexture
        Poligono.Transparency = Me.Transparency
        Poligono.GradientColor1 = Me.GradientColor1
        Poligono.GradientColor2 = Me.GradientColor2
        Poligono.GradientMode = Me.GradientMode
        Poligono.BorderWidth = Me.BorderWidth
        Poligono.LayerName = Me.LayerName
        Poligono.ColorByLayer = Me.ColorByLayer
        Poligono.IsBezier = Me.IsBezier
        Poligono.IsPolyLine = Me.IsPolyLine
        Poligono.BorderStyle = Me.BorderStyle
        Poligono.BezierType = Me.BezierType
        Poligono.Name = Me.Name

        Poligono.Tag = Tag

        Poligono.Visible = Visible

        Dim ubc As Integer = UBound(_Vertici)

        For nc As Integer = 0 To ubc
            Poligono.AddVertex(_Vertici(nc).x, _Vertici(nc).y)
        Next
        Return Poligono

    End Function

#Region "IRegionable"
    ''' <summary>
    ''' Builds the region from the pixel coordinates, with every point typed 1 (a GDI+ line point),
    ''' so even spline objects produce a straight-edged region through their control points.
    ''' </summary>
    Public Function GetRegion() As Region Implements IRegionable.GetRegion
        ' Crea array di punti per GraphicsPath
        Dim arrPoint(Vertici.Length - 1) As PointF
        Dim byteArray(Vertici.Length - 1) As Byte
        For i As Integer = 0 To _Vertici.Length - 1
            arrPoint(i) = New PointF(_Vertici(i).xPix, _Vertici(i).yPix)
            byteArray(i) = 1
        Next

        Return New Region(New GraphicsPath(arrPoint, byteArray))
    End Function
#End Region


    ''' <summary>
    ''' Returns a new array holding the same elements as _Vertici, or Nothing when there are no
    ''' vertices.
    ''' </summary>
    Public Overrides ReadOnly Property Vertex() As GCadPoint()
        Get
            If _Vertici Is Nothing Then Return Nothing
            Dim arr(_Vertici.Length - 1) As GCadPoint
            For i As Integer = 0 To _Vertici.Length - 1
                arr(i) = _Vertici(i)
            Next
            Return arr
        End Get
    End Property
    ''' <summary>
    ''' Same copy of the vertex array as Vertex, but it does not check for Nothing first.
    ''' </summary>
    Public Overrides ReadOnly Property PerimeterPoits As GCadPoint()
        Get
            Dim v(_Vertici.Length - 1) As GCadPoint
            For i As Integer = 0 To _Vertici.Length - 1
                v(i) = _Vertici(i)
            Next
            Return v
        End Get
    End Property
End Class
End Namespace
