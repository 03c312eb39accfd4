' Manages the drawing's object list _ListaOggetti: building points, lines, Béziers, polygons,
' dimensions and arcs, and removing, counting, measuring and hit-testing them. The Add methods
' stamp each new object with the active layer name and the current _PenWidth, attach the
' invalidated handler, set its CAD owner and append it to the list. The Draw methods build the
' same kind of object but only call Invalidate, so nothing is stored. Selection is read from each
' object's ShowGrips flag in every method here that deals with selected objects.
Imports System.Diagnostics.CodeAnalysis
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Dormeto.xDirectCad.DormeToCad.Objects


Namespace DormeToCad
Partial Public Class DirectCAD

#Region " Properties "

    ''' <summary>
    ''' Returns copies made by each object's own Clone, so callers can change the result without
    ''' touching the stored objects. The Type checks are separate Ifs, so an item whose Type matches
    ''' none of the listed values is left out. Each typed assignment depends on Type matching the
    ''' runtime class; a mismatch would throw InvalidCastException.
    ''' </summary>
    Public Function getAllObjects() As List(Of Objects.GCadObjBase)

        Dim value As New List(Of Objects.GCadObjBase)()

        For Each item In _ListaOggetti

            If item.Type = ClassEnum.EnumObjectType.EPoint Then

                Dim point As GCadPoint = item

                value.Add(DirectCast(point.Clone(), GCadObjBase))

            End If


            If item.Type = ClassEnum.EnumObjectType.ELine Then

                Dim line As GCadLine = item

                value.Add(DirectCast(line.Clone(), GCadObjBase))

            End If

            If item.Type = ClassEnum.EnumObjectType.EText Then

                Dim text As GCadText = item

                value.Add(DirectCast(text.Clone(), GCadObjBase))

            End If

            If item.Type = ClassEnum.EnumObjectType.ECircle Then

                Dim circle As GCadCircle = item

                value.Add(DirectCast(circle.Clone(), GCadObjBase))

            End If

            If item.Type = ClassEnum.EnumObjectType.EArc Then

                Dim arc As GCadArc = item

                value.Add(DirectCast(arc.Clone(), GCadObjBase))

            End If


            If item.Type = ClassEnum.EnumObjectType.EPolygon Then

                Dim polygon As GCadPoligon = item

                value.Add(DirectCast(polygon.Clone(), GCadObjBase))

            End If

            If item.Type = ClassEnum.EnumObjectType.EDim Then

                Dim dim1 As GCadDim = item

                value.Add(DirectCast(dim1.Clone(), GCadObjBase))

            End If


            If item.Type = ClassEnum.EnumObjectType.EBezier Then

                Dim bezier As GCadBezier = item

                value.Add(DirectCast(bezier.Clone(), GCadObjBase))


            End If


            If item.Type = ClassEnum.EnumObjectType.ERectangle Then

                Dim rectangle As GCadRectangle = item

                value.Add(DirectCast(rectangle.Clone(), GCadObjBase))


            End If


            If item.Type = ClassEnum.EnumObjectType.EArrow Then

                Dim arrow As GCadArrow = item

                value.Add(DirectCast(arrow.Clone(), GCadObjBase))

            End If


            If item.Type = ClassEnum.EnumObjectType.EPrintToText Then

                Dim printtoText As GCadPrintToRect = item

                value.Add(DirectCast(printtoText.Clone(), GCadObjBase))

            End If

            If item.Type = ClassEnum.EnumObjectType.EPool Then

                Dim pool As GCadPool = item

                value.Add(DirectCast(pool.Clone(), GCadObjBase))

            End If

            If item.Type = ClassEnum.EnumObjectType.ERegion Then

                Dim region As GCadRegion = item

                value.Add(DirectCast(region.Clone(), GCadObjBase))

            End If

        Next

        Return value

    End Function

#End Region


#Region "GDI Utils"

    Friend Function ScreenDpiX() As Single
        ' Creates a temporary Graphics only to read its horizontal DPI. Using disposes it even
        ' though the Return sits inside the block.
        Using g As Graphics = f.CreateGraphics()

            Return g.DpiX

        End Using
    End Function

#End Region

#Region "Stampa"


    Public Sub DrawPrePrint()

    End Sub

#End Region


#Region "Utilita"

    ''' <summary>
    ''' Swaps in a new, empty list, so later Add calls start from zero objects. With ClearLayers the
    ''' layer collection is reduced to a single layer named "0". Clone passes False so that the
    ''' layers it has just copied survive.
    ''' </summary>
    Public Sub NewDocument(Optional ClearLayers As Boolean = True)

        _ListaOggetti = New List(Of Objects.GCadObjBase)
        If ClearLayers And Not Layers Is Nothing Then
            Layers.Clear()
            Layers.Add(New Elements.GCadLayer("0"))
        End If
    End Sub

    ''' <summary>
    ''' Creates the list on first use. In this part only ObjectsCount and GetBufferExtents call it
    ''' before they read the list.
    ''' </summary>
    Private Sub CheckCollection()
        If _ListaOggetti Is Nothing Then
            _ListaOggetti = New List(Of Objects.GCadObjBase)
        End If
    End Sub

    ''' <summary>
    ''' With selected, counts objects whose ShowGrips is set, using the function's implicit return
    ''' variable, which starts at 0. For example, 5 objects with 2 showing grips gives 2. Otherwise
    ''' it returns the full count.
    ''' </summary>
    Function ObjectsCount(Optional selected As Boolean = False) As Integer
        Dim cnt As Integer
        CheckCollection()
        If selected Then
            For cnt = 0 To _ListaOggetti.Count - 1
                If _ListaOggetti(cnt).ShowGrips Then ObjectsCount += 1
            Next cnt
            Return ObjectsCount
        Else
            Return _ListaOggetti.Count
        End If
    End Function

    ''' <summary>
    ''' Merges the box of every included object into b by taking the smaller Min and the larger Max.
    ''' For example, boxes with Min (0,0), Max (10,5) and Min (-2,3), Max (4,8) give xmin -2, xmax
    ''' 10, ymin 0, ymax 8. When nothing is included, the outputs are whatever b.Init left in b.
    ''' </summary>
    Public Sub GetBufferExtents(ByRef xmin As Double, ByRef xmax As Double, ByRef ymin As Double,
                                ByRef ymax As Double, Optional OnlySelected As Boolean = False)
        Dim b As Box = Nothing
        Dim t1 As Boolean
        b.Init()
        CheckCollection()
        For Each cad_oggetto As GCadObjBase In _ListaOggetti
            ' An object is included when OnlySelected is off, or when it is on and the object
            ' shows grips.
            t1 = False
            If OnlySelected AndAlso cad_oggetto.ShowGrips Then
                t1 = True
            End If
            If Not OnlySelected Then t1 = True
            If t1 Then
                Dim b1 As Box
                b1.FromRectangleF(cad_oggetto.Rectangle)
                b.Min.x = Min(b1.Min.x, b.Min.x)
                b.Min.y = Min(b1.Min.y, b.Min.y)
                b.Max.x = Max(b1.Max.x, b.Max.x)
                b.Max.y = Max(b1.Max.y, b.Max.y)
            End If
        Next cad_oggetto
        xmin = b.Min.x
        xmax = b.Max.x
        ymin = b.Min.y
        ymax = b.Max.y
    End Sub

    ''' <summary>
    ''' Builds a second DirectCAD on the given Canvas, using the canvas position and size as its
    ''' bounds. It copies this instance's window box, scale and viewport settings.
    ''' </summary>
    Public Function Clone(dcUserControl As Canvas) As DirectCAD



        Dim dcBounds As Rectangle =
        New Rectangle(
            New Point() With {.X = dcUserControl.Left, .Y = dcUserControl.Top},
            New Size() With {.Width = dcUserControl.Width, .Height = dcUserControl.Height})


        Dim obj As New DirectCAD(License, dcUserControl, dcBounds, BackColor, ShowRulers)

        obj.Init(dcUserControl)

        obj.SetBoxWindow(RectMax.Left, RectMax.Top, RectMax.Right, RectMax.Bottom)

        obj.SetBoxViewPort(PScale)
        obj.SetViewPort()
        ' The same layer instances are added to the new object, not copies, so both instances
        ' share them.
        obj.Layers.Clear()
        For Each lay As Elements.GCadLayer In Layers
            obj.Layers.Add(lay)
        Next
        ' This must come after the layer copy. NewDocument(False) gives the clone an empty object
        ' list but keeps the layers just added, whereas True would reset them to layer "0".
        obj.NewDocument(False)
        ' Only points and lines are copied into the clone. Objects of every other type are not
        ' carried over.
        For Each cad_oggetto As GCadObjBase In Me._ListaOggetti
            If cad_oggetto.Type = ClassEnum.EnumObjectType.EPoint Then
                Dim p0 As GCadPoint = cad_oggetto
                obj._ListaOggetti.Add(p0.Clone())

            End If
            If cad_oggetto.Type = ClassEnum.EnumObjectType.ELine Then
                Dim l As GCadLine = cad_oggetto
                obj._ListaOggetti.Add(l.Clone())
            End If
        Next

        Return obj

    End Function

    ''' <summary>
    ''' Width is stored as given. Unlike AddPointPx, IsWidthPixel is left at its default.
    ''' </summary>
    Public Function AddPoint(x As Single, y As Single, color As Color, width As Single) As GCadPoint
        Dim pt As New GCadPoint()
        pt.x = x
        pt.y = y
        pt.Color = color
        pt.Width = width
        pt.LayerName = _activeLayer.LayerName
        pt.Aspect = PointAspectDefault
        pt.CAD = Me
        AddHandler pt.Invalidated, AddressOf invalidated
        _ListaOggetti.Add(pt)
        Return pt
    End Function

    ''' <summary>
    ''' Same as AddPoint, except that IsWidthPixel is set so the width is taken as pixels.
    ''' </summary>
    Public Function AddPointPx(x As Single, y As Single, color As Color, width As Single) As GCadPoint
        Dim pt As New GCadPoint()
        pt.x = x
        pt.y = y
        pt.Color = color
        pt.Width = width
        pt.IsWidthPixel = True
        pt.LayerName = _activeLayer.LayerName
        pt.Aspect = PointAspectDefault
        AddHandler pt.Invalidated, AddressOf invalidated
        pt.CAD = Me
        _ListaOggetti.Add(pt)
        Return pt
    End Function

    ''' <summary>
    ''' Builds a point that is never added to the list and has no CAD owner. Invalidate raises a
    ''' single redraw through the handler. Aspect is not set here, unlike AddPoint.
    ''' </summary>
    Public Sub DrawPoint(x As Single, y As Single, color As Color, width As Single)
        Dim pt As New GCadPoint()
        pt.x = x
        pt.y = y
        pt.Color = color
        pt.Width = width
        pt.LayerName = _activeLayer.LayerName
        AddHandler pt.Invalidated, AddressOf invalidated
        pt.Invalidate()
    End Sub

    Public Sub DrawPointPx(x As Single, y As Single, color As Color, width As Single)
        Dim pt As New GCadPoint()
        pt.x = x
        pt.y = y
        pt.Color = color
        pt.Width = width
        pt.IsWidthPixel = True
        pt.LayerName = _activeLayer.LayerName
        AddHandler pt.Invalidated, AddressOf invalidated
        pt.Invalidate()
    End Sub

    ''' <summary>
    ''' Coordinates are narrowed to Single. Dash style and cap mode come from the current instance
    ''' settings.
    ''' </summary>
    Public Function AddLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double, Color As Color) As GCadLine
        SetAsDefaultCad()
        Dim line As New GCadLine()
        line.P0.x = CSng(x1)
        line.P0.y = CSng(y1)
        line.P1.x = CSng(x2)
        line.P1.y = CSng(y2)
        line.Colore = Color
        line.LineWidth = _PenWidth
        line.DashStyle = DashStyle
        line.LayerName = _activeLayer.LayerName
        ' LineCapMode 1 puts an arrow at the start, 2 at the end and 3 at both ends. Any other
        ' value leaves the caps at their defaults.
        Select Case LineCapMode
            Case 1
                line.StartCap = LineCap.ArrowAnchor
            Case 2
                line.EndCap = LineCap.ArrowAnchor
            Case 3
                line.StartCap = LineCap.ArrowAnchor
                line.EndCap = LineCap.ArrowAnchor
        End Select
        AddHandler line.Invalidated, AddressOf invalidated
        line.CAD = Me
        _ListaOggetti.Add(line)
        Return line
    End Function

    ''' <summary>
    ''' Builds a temporary line that is not stored. It takes no DashStyle or LineCapMode and has no
    ''' CAD owner.
    ''' </summary>
    Public Sub DrawLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double, Color As Color)
        Dim line As New GCadLine()
        line.P0.x = CSng(x1)
        line.P0.y = CSng(y1)
        line.P1.x = CSng(x2)
        line.P1.y = CSng(y2)
        line.Colore = Color
        line.LineWidth = _PenWidth
        line.LayerName = _activeLayer.LayerName
        AddHandler line.Invalidated, AddressOf invalidated
        line.Invalidate()
    End Sub

    ''' <summary>
    ''' The four coordinate pairs go to P0 to P3 in the order given.
    ''' </summary>
    Public Function AddBezier(x1 As Double, y1 As Double, x2 As Double, y2 As Double,
                              x3 As Double, y3 As Double, x4 As Double, y4 As Double,
                              BorderColor As Color) As GCadBezier
        SetAsDefaultCad()
        Dim bezier As New GCadBezier()
        bezier.P0.x = CSng(x1)
        bezier.P0.y = CSng(y1)
        bezier.P1.x = CSng(x2)
        bezier.P1.y = CSng(y2)
        bezier.P2.x = CSng(x3)
        bezier.P2.y = CSng(y3)
        bezier.P3.x = CSng(x4)
        bezier.P3.y = CSng(y4)
        bezier.Colore = BorderColor
        bezier.BorderWidth = _PenWidth
        bezier.LayerName = _activeLayer.LayerName
        AddHandler bezier.Invalidated, AddressOf invalidated
        bezier.CAD = Me
        _ListaOggetti.Add(bezier)
        Return bezier
    End Function

    ''' <summary>
    ''' Returns a GCadPoligon flagged IsBezier rather than a GCadBezier. The given points become its
    ''' vertices, in array order.
    ''' </summary>
    Public Function AddBezier(pt As GCadPoint(), BorderColor As Color, BezierType As ClassEnum.EnumBezierType) As GCadPoligon
        SetAsDefaultCad()
        Dim polygon As New GCadPoligon()
        For Each p As GCadPoint In pt
            polygon.AddVertex(p)
        Next
        polygon.IsBezier = True
        polygon.BorderColor = BorderColor
        polygon.BezierType = BezierType
        polygon.BorderWidth = _PenWidth
        polygon.LayerName = _activeLayer.LayerName
        AddHandler polygon.Invalidated, AddressOf invalidated
        polygon.CAD = Me
        _ListaOggetti.Add(polygon)
        Return polygon
    End Function

    ''' <summary>
    ''' The vertex count comes from x, so y must have at least as many elements, or indexing throws.
    ''' Z is always 0. With FillMode None, the white FillColor is set but not used for filling.
    ''' </summary>
    Public Function AddPolyGon(x As Double(), y As Double(), BorderColor As Color) As GCadPoligon
        SetAsDefaultCad()
        Dim polygon As New GCadPoligon()
        For i As Integer = 0 To x.Length - 1
            polygon.AddVertex(x(i), y(i), 0.0)
        Next
        polygon.BorderColor = BorderColor
        polygon.FillMode = ClassEnum.EnumFill.None
        polygon.FillColor = Color.White
        polygon.BorderWidth = _PenWidth
        polygon.LayerName = _activeLayer.LayerName
        AddHandler polygon.Invalidated, AddressOf invalidated
        polygon.CAD = Me
        _ListaOggetti.Add(polygon)
        Return polygon
    End Function

    ''' <summary>
    ''' Starts with a color fill and switches to a bitmap fill only when the path names an existing
    ''' file. FillColor is not set here. Unlike the other overloads, the owner is PubFun.dcTemp
    ''' rather than Me.
    ''' </summary>
    Public Function AddPolyGon(x As Double(), y As Double(), borderColor As Color, ByRef Bitmap As String) As GCadPoligon
        SetAsDefaultCad()
        Dim polygon As New GCadPoligon()
        For i As Integer = 0 To x.Length - 1
            polygon.AddVertex(x(i), y(i), 0.0)
        Next
        polygon.BorderColor = borderColor
        polygon.FillMode = ClassEnum.EnumFill.Color
        If File.Exists(Bitmap) Then
            polygon.FillTexture = Bitmap
            polygon.FillMode = ClassEnum.EnumFill.Bitmap
        End If
        polygon.BorderWidth = _PenWidth
        polygon.LayerName = _activeLayer.LayerName
        AddHandler polygon.Invalidated, AddressOf invalidated
        polygon.CAD = PubFun.dcTemp
        _ListaOggetti.Add(polygon)
        Return polygon
    End Function

    ''' <summary>
    ''' Solid color fill with the given FillColor.
    ''' </summary>
    Public Function AddPolyGon(x As Double(), y As Double(), borderColor As Color, FillColor As Color) As GCadPoligon
        SetAsDefaultCad()
        Dim polygon As New GCadPoligon()
        For i As Integer = 0 To x.Length - 1
            polygon.AddVertex(x(i), y(i), 0.0)
        Next
        polygon.BorderColor = borderColor
        polygon.FillMode = ClassEnum.EnumFill.Color
        polygon.FillColor = FillColor
        polygon.BorderWidth = _PenWidth
        polygon.LayerName = _activeLayer.LayerName
        AddHandler polygon.Invalidated, AddressOf invalidated
        polygon.CAD = Me
        _ListaOggetti.Add(polygon)
        Return polygon
    End Function

    ''' <summary>
    ''' Gradient fill between the two colors in the given LinearGradientMode direction.
    ''' </summary>
    Public Function AddPolyGon(x As Double(), y As Double(), BorderColor As Color,
                               GradientColor1 As Color, GradientColor2 As Color,
                               GradientMode As LinearGradientMode) As GCadPoligon
        SetAsDefaultCad()
        Dim polygon As New GCadPoligon()
        For i As Integer = 0 To x.Length - 1
            polygon.AddVertex(x(i), y(i), 0.0)
        Next
        polygon.BorderColor = BorderColor
        polygon.FillMode = ClassEnum.EnumFill.Gradient
        polygon.GradientColor1 = GradientColor1
        polygon.GradientColor2 = GradientColor2
        polygon.GradientMode = GradientMode
        polygon.BorderWidth = _PenWidth
        polygon.LayerName = _activeLayer.LayerName
        AddHandler polygon.Invalidated, AddressOf invalidated
        polygon.CAD = Me
        _ListaOggetti.Add(polygon)
        Return polygon
    End Function

    ''' <summary>
    ''' The loop runs from 0 To nv inclusive, so nv is the last index, not the count. For example,
    ''' nv = 3 adds 4 vertices, and x and y need at least 4 elements. With the default empty Bitmap,
    ''' File.Exists is False and the fill stays Color. The polygon is not stored.
    ''' </summary>
    Public Sub DrawPolyGon(x As Double(), y As Double(), nv As Integer, Color As Color, Optional ByRef Bitmap As String = "")
        Dim polygon As New GCadPoligon()
        For i As Integer = 0 To nv
            polygon.AddVertex(x(i), y(i), 0.0)
        Next
        polygon.BorderColor = Color
        polygon.FillMode = ClassEnum.EnumFill.Color
        If File.Exists(Bitmap) Then
            polygon.FillTexture = Bitmap
            polygon.FillMode = ClassEnum.EnumFill.Bitmap
        End If
        polygon.BorderWidth = _PenWidth
        polygon.LayerName = _activeLayer.LayerName
        AddHandler polygon.Invalidated, AddressOf invalidated
        polygon.Invalidate()
    End Sub

    ''' <summary>
    ''' Creates a dimension from P0 to P1 with text height TextH. It takes the default font and the
    ''' default vector-font setting.
    ''' </summary>
    Public Function AddDim(x1 As Single, y1 As Single, x2 As Single, y2 As Single,
                           QuoteType As EnumQuoteType, d As Single, TextH As Single,
                           color As Color) As GCadDim
        SetAsDefaultCad()
        Dim quota As New GCadDim()
        quota.P0.x = x1
        quota.P0.y = y1
        quota.P1.x = x2
        quota.P1.y = y2
        quota.Color = color
        quota.Height = TextH
        quota.d = d
        quota.Width = _PenWidth
        quota.QuoteType = QuoteType
        quota.LayerName = _activeLayer.LayerName
        AddHandler quota.Invalidated, AddressOf invalidated
        quota.CAD = Me
        quota.Font = FontDefault
        quota.VectorFont = FontDefaultVectorial
        _ListaOggetti.Add(quota)
        Return quota
    End Function

    ''' <summary>
    ''' Find returns the first object with this ID, so only that one is removed. An unknown ID
    ''' leaves the list unchanged.
    ''' </summary>
    Public Sub RemoveObjectByID(id As Integer)

        Dim g As GCadObjBase = _ListaOggetti.Find(Function(x) x.ID = id)

        If g Is Nothing Then
            Exit Sub
        End If

        _ListaOggetti.Remove(g)


    End Sub

    ''' <summary>
    ''' Only the first object whose Tag equals the text is removed. With no match, nothing happens.
    ''' </summary>
    Public Sub RemoveObjectByTag(tag As String)

        Dim g As GCadObjBase = _ListaOggetti.Find(Function(x) x.Tag = tag)

        If g Is Nothing Then
            Exit Sub
        End If

        _ListaOggetti.Remove(g)

    End Sub

    ''' <summary>
    ''' On an empty list, RemoveAt(-1) throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub RemoveLastObject()
        _ListaOggetti.RemoveAt(_ListaOggetti.Count - 1)
    End Sub

    ''' <summary>
    ''' Runs in three steps. First it gathers the IDs of selected dimensions whose VectorFont is
    ''' set. Then, for each gathered ID, it removes the first object whose Tag equals that ID as
    ''' text. Finally it removes every object with ShowGrips. The IDs are collected before any
    ''' removal, so the list is not changed while the first loop enumerates it.
    ''' </summary>
    Public Sub RemoveSelectedObjects()
        Dim dtags As New Microsoft.VisualBasic.Collection

        For Each cad_oggetto In Me._ListaOggetti
            If cad_oggetto.Type = ClassEnum.EnumObjectType.EDim Then
                If cad_oggetto.ShowGrips Then
                    Dim q As GCadDim = cad_oggetto
                    If q.VectorFont Then dtags.Add(q.ID.ToString)
                End If
            End If
        Next


        For Each vtag In dtags
            RemoveObjectByTag(vtag)
        Next

        _ListaOggetti.RemoveAll(Function(x) x.ShowGrips)

    End Sub

#End Region

    ''' <summary>
    ''' Converts the pixel position to drawing coordinates and asks each object in list order
    ''' whether the point is on one of its grips. The first valid hit wins and records its index in
    ''' ObjIdx.
    ''' </summary>
    Public Function MouseOnGrip(x As Integer, y As Integer) As GripResult


        Dim i As Integer
        Dim xx As Single = x
        Dim xp As Double = xPixToPt(xx)
        x = xx

        ' Recupero le coordinate reali del punto selezionato
        Dim xq As Double = xp
        Dim yq As Double = yPixToPt(y)

        Dim vv As GripResult
        For i = 0 To _ListaOggetti.Count - 1
            vv = _ListaOggetti(i).OnGrip(xq, yq)

            If vv.Valid Then
                vv.ObjIdx = i
                Return vv
            End If
        Next

        ' Reached only when there is no hit. It returns the last object's non-valid result, or a
        ' default GripResult when the list is empty, and in either case ObjIdx is not set.
        Return vv

    End Function

    ''' <summary>
    ''' Takes an Object and resolves CAD and LayerName late-bound at run time. Unlike the typed Add
    ''' methods, it attaches no Invalidated handler and does not call SetAsDefaultCad.
    ''' </summary>
    Public Sub AddObject(obj As Object)
        obj.CAD = Me
        obj.LayerName = _activeLayer.LayerName

        _ListaOggetti.Add(obj)
    End Sub

    ''' <summary>
    ''' The arc is stored as center, radius, start angle and sweep. The sweep is the difference of
    ''' the two angles: sAn 30 and eAn 120 give a sweep of 90, and eAn below sAn gives a negative
    ''' sweep.
    ''' </summary>
    Public Function AddArc(x1 As Double, y1 As Double, Radius As Double, sAn As Single, eAn As Single, Color As Color) As GCadArc
        SetAsDefaultCad()
        Dim arc As New GCadArc()
        arc.Center.x = CSng(x1)
        arc.Center.y = CSng(y1)
        arc.ArcType = GCadArc.EnumArcType.EMeasure
        arc.Radius = CSng(Radius)
        arc.StartAngle = sAn
        arc.SweepAngle = eAn - sAn
        arc.BorderColor = Color
        arc.BorderWidth = _PenWidth
        arc.LayerName = _activeLayer.LayerName
        AddHandler arc.Invalidated, AddressOf invalidated
        arc.CAD = Me
        _ListaOggetti.Add(arc)
        Return arc
    End Function

    ''' <summary>
    ''' Stores the three points as given under the E3Points arc type. No center, radius or angles
    ''' are set here.
    ''' </summary>
    Public Function AddArc3P(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, Color As Color) As GCadArc
        SetAsDefaultCad()
        Dim arc As New GCadArc()
        arc.P1.x = CSng(x1)
        arc.P1.y = CSng(y1)
        arc.P2.x = CSng(x2)
        arc.P2.y = CSng(y2)
        arc.P3.x = CSng(x3)
        arc.P3.y = CSng(y3)
        arc.ArcType = GCadArc.EnumArcType.E3Points
        arc.BorderColor = Color
        arc.BorderWidth = _PenWidth
        arc.LayerName = _activeLayer.LayerName
        AddHandler arc.Invalidated, AddressOf invalidated
        arc.CAD = Me
        _ListaOggetti.Add(arc)
        Return arc
    End Function

End Class


End Namespace
