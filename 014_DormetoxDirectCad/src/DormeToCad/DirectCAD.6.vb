Imports System.Drawing.Drawing2D
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Elements

Namespace DormeToCad

''' <summary>
''' Raised when a render of the document is complete; bmp is the rendered image.
''' </summary>
Public Delegate Sub PaintCompleteEventHandler(ByVal sender As Object, ByVal bmp As Image)

''' <summary>
''' Rubber-band rectangle of the document (held, not yet drawn by anything).
''' </summary>
Friend Class RectXOR
End Class

''' <summary>
''' Kinds of entity a program can name when it adds a text (AddText's font name).
''' </summary>
Public Enum xDirectCAD_Entities
    TextEntity3D
End Enum

''' <summary>
''' What GraphicsToFile writes and GraphicsFromFile reads: the objects and the layers.
''' </summary>
<Serializable()>
Public Class ObjectsBuffer
    Public Shapes As List(Of GCadObjBase)
    Private _layers As List(Of GCadLayer)

    ''' <summary>
    ''' Copies of the layers, without the handlers of the document.
    ''' </summary>
    Public Property Layers As List(Of GCadLayer)
        Get
            Return _layers
        End Get
        Set(value As List(Of GCadLayer))
            _layers = value.ConvertAll(Function(l) DirectCast(l.Clone(), GCadLayer))
        End Set
    End Property
End Class

Partial Public Class DirectCAD

    ''' <summary>
    ''' The tool the Canvas mouse handlers switch on. ENone (0) means no command.
    ''' </summary>
    Public Enum EnumTool
        ENone = 0
        ELine
        EPolyLine
        EPolygon
        EDynamicPolygon
        ERectangle
        ECircle
        EArc
        ESPLine
        EPoint
        EText
        EDim
        EDimAlign
        EAngleDistance
        EGuideLine
        ESelection
        ESelectionRect
        ESelectionText
        EMove
        EMoveVert
        ERotate
        EResizeCircle
        EDelete
        EMeasure
        EMeasureDist
        EPan
        EZoomWindow
        EDynamicZoom
    End Enum

    ''' <summary>
    ''' View commands of Zoom. The short names are the ones the programs use.
    ''' </summary>
    Public Enum CmdViewing
        VIEW_ZOOM_LAST
        VIEW_ZOOM_NEXT
        VIEW_ZOOM_WIDTH
        VIEW_ZOOM_IN
        VIEW_ZOOM_OUT
        VIEW_ZOOM_EXTENTS
        VIEW_ZOOM_MAX
        VIEW_ZOOM_PRINTING
        zoomRealTime
        ZoomAll = VIEW_ZOOM_EXTENTS
        ZOOM_ALL = VIEW_ZOOM_EXTENTS
        ZoomExtents = VIEW_ZOOM_EXTENTS
        Extents = VIEW_ZOOM_EXTENTS
    End Enum

    ''' <summary>
    ''' Adds a text at (x, y). Height 0 keeps the text at the default font size in pixels.
    ''' FontName "*VECT*" draws it with the stroke font; the name of an installed font picks that
    ''' font, any other name keeps the default one.
    ''' </summary>
    Public Function AddText(Text As String, x As Double, y As Double, Height As Double, Angle As Double, Color As Color, Optional FontName As String = "") As GCadText
        Dim t As New GCadText()
        t.Text = Text
        t.InsertPoint.x = CSng(x)
        t.InsertPoint.y = CSng(y)
        t.Height = CSng(Height)
        t.IsPixelFixed = (Height = 0)
        t.Angle = CSng(Angle)
        t.Color = Color
        t.Font = FontDefault
        If FontName = "*VECT*" Then
            t.VectorialFont = True
        ElseIf FontFamily.Families.Any(Function(f) String.Equals(f.Name, FontName, StringComparison.OrdinalIgnoreCase)) Then
            t.Font = New Font(FontName, FontDefault.Size, FontDefault.Style)
        End If
        t.LayerName = _activeLayer.LayerName
        AddHandler t.Invalidated, AddressOf invalidated
        t.CAD = Me
        t.InsertPoint.CAD = Me
        _ListaOggetti.Add(t)
        Return t
    End Function

    Public Function AddCircle(x As Double, y As Double, Radius As Double, Color As Color) As GCadCircle
        Dim c As New GCadCircle()
        c.Center.x = CSng(x)
        c.Center.y = CSng(y)
        c.Radius = CSng(Radius)
        c.BorderColor = Color
        c.BorderWidth = _PenWidth
        c.LayerName = _activeLayer.LayerName
        AddHandler c.Invalidated, AddressOf invalidated
        c.CAD = Me
        c.Center.CAD = Me
        _ListaOggetti.Add(c)
        Return c
    End Function

    ''' <summary>
    ''' Clears the selection (the grips of every object).
    ''' </summary>
    Public Sub ObjectsDeselect()
        CheckCollection()
        For Each o In _ListaOggetti
            o.ShowGrips = False
        Next
    End Sub

    ''' <summary>
    ''' Selects the visible objects lying inside r (world units); returns how many.
    ''' </summary>
    Public Function ObjectsSelectByRect(r As RectangleF) As Integer
        Dim n As Integer = 0
        For Each o In _ListaOggetti
            If o.Visible AndAlso r.Contains(o.Rectangle) Then
                o.ShowGrips = True
                n += 1
            End If
        Next
        Return n
    End Function

    ''' <summary>
    ''' Selects the objects of a layer (name compared ignoring case); returns how many.
    ''' </summary>
    Public Function ObjectsSelectByLayer(LayerName As String) As Integer
        Dim n As Integer = 0
        For Each o In _ListaOggetti
            If String.Equals(o.LayerName, LayerName, StringComparison.OrdinalIgnoreCase) Then
                o.ShowGrips = True
                n += 1
            End If
        Next
        Return n
    End Function

    ''' <summary>
    ''' Puts copies of the given objects in the document, after the ones held when Append is True.
    ''' </summary>
    Public Sub ImportObjects(Objects As List(Of GCadObjBase), Append As Boolean)
        If Not Append OrElse _ListaOggetti Is Nothing Then _ListaOggetti = New List(Of GCadObjBase)
        For Each o In Objects
            Dim c As GCadObjBase = DirectCast(o.Clone(), GCadObjBase)
            c.CAD = Me
            For Each v In If(c.Vertex, New GCadPoint() {})
                If v IsNot Nothing Then v.CAD = Me
            Next
            _ListaOggetti.Add(c)
        Next
    End Sub

    ''' <summary>
    ''' Copies the objects and the layers of another document into this one.
    ''' </summary>
    Public Sub CloneObjects(Source As DirectCAD, Append As Boolean)
        ImportObjects(Source.getAllObjects(), Append)
        If Not Append Then _Layers = New List(Of GCadLayer)
        For Each l In Source.Layers
            If Not _Layers.Exists(Function(x) x.LayerName = l.LayerName) Then _Layers.Add(DirectCast(l.Clone(), GCadLayer))
        Next
        If _Layers.Count > 0 Then _activeLayer = _Layers(0)
    End Sub

    ''' <summary>
    ''' Line in world units, held, written to the DXF or drawn at once as dwArc does.
    ''' </summary>
    Public Sub dwLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double, Color As Color, Style As DashStyle)
        If Not Enabled OrElse Not mbInit Then Exit Sub
        Dim l As New GCadLine()
        l.CAD = Me : l.P0.CAD = Me : l.P1.CAD = Me
        l.P0.x = CSng(x1) : l.P0.y = CSng(y1)
        l.P1.x = CSng(x2) : l.P1.y = CSng(y2)
        l.Colore = Color
        l.LineWidth = DrawWidth
        l.DashStyle = Style
        Output(l)
    End Sub

    ''' <summary>
    ''' Polygon of the first n points (world units) filled with FillColor, or with the image
    ''' file Bitmap when it exists.
    ''' </summary>
    Public Sub dwPolyGon(x As Double(), y As Double(), n As Integer, BorderColor As Color, FillColor As Color, Bitmap As String)
        If Not Enabled OrElse Not mbInit Then Exit Sub
        Dim pg As New GCadPoligon()
        pg.CAD = Me
        For i As Integer = 0 To n - 1
            pg.AddVertex(x(i), y(i), 0.0)
        Next
        pg.BorderColor = BorderColor
        pg.FillMode = ClassEnum.EnumFill.Color
        pg.FillColor = FillColor
        If Not String.IsNullOrEmpty(Bitmap) AndAlso IO.File.Exists(Bitmap) Then
            pg.FillTexture = Bitmap
            pg.FillMode = ClassEnum.EnumFill.Bitmap
        End If
        pg.BorderWidth = DrawWidth
        Output(pg)
    End Sub

    ''' <summary>
    ''' Point of Size pixels with the given shape at (x, y) in world units.
    ''' </summary>
    Public Sub dwPoint(x As Double, y As Double, Color As Color, Size As Single, Aspect As GCadPoint.ShapeAspect, z As Single)
        If Not Enabled OrElse Not mbInit Then Exit Sub
        Dim pt As New GCadPoint(CSng(x), CSng(y), z)
        pt.CAD = Me
        pt.Color = Color
        pt.Width = Size
        pt.IsWidthPixel = True
        pt.Aspect = Aspect
        Output(pt)
    End Sub

    ''' <summary>
    ''' Text printed inside the box XLeft..XRight, YBottom..YTop (world units); Justification and
    ''' VAlign 0, 1, 2 are left/top, centre, right/bottom.
    ''' </summary>
    Public Function dwPrintToRect(Text As String, XLeft As Single, YTop As Single, XRight As Single, YBottom As Single,
                                  Font As Font, Color As Color, Justification As Integer, VAlign As Integer) As GCadPrintToRect
        If Not Enabled OrElse Not mbInit Then Return Nothing
        Dim t As New GCadPrintToRect With {.Text = Text, .XLeft = XLeft, .YTop = YTop, .XRight = XRight, .YBottom = YBottom,
                                           .Font = Font, .TextColor = Color, .Justification = Justification, .VAlign = VAlign}
        t.CAD = Me
        t.LayerName = _activeLayer.LayerName
        Output(t)
        Return t
    End Function

    Private Sub Output(o As GCadObjBase)
        If (UseBuffer OrElse mZoomCaptureExtents) AndAlso Not DrawMode Then
            _ListaOggetti.Add(o)
        ElseIf WriteDXF Then
            o.ToDXT(mDXF)
        Else
            o.Draw()
            If Not DrawMode Then RaiseEvent PaintComplete(Me, BMP)
        End If
    End Sub

    ''' <summary>
    ''' Circle of centre (x, y) and radius in pixels on g.
    ''' </summary>
    Public Sub DrawCircle(g As Graphics, p As Pen, x As Single, y As Single, Radius As Single)
        g.DrawEllipse(p, x - Radius, y - Radius, 2 * Radius, 2 * Radius)
    End Sub


End Class

End Namespace
