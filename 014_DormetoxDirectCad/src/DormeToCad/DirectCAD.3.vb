' Converts pixel positions to drawing coordinates, changes the zoom, prints, exports and imports
' DXF, manages layers and looks up drawing objects. Both zoom paths (drag and wheel) work out a
' new view rectangle from GetCurrentView and pass it to ZoomWindow, which orders the corners
' before calling SetView and SetViewPort. Printing attaches a PrintPage handler only while
' PrintDocument.Print runs, and the handler points DrawAll at the printer graphics through PrintGr
' and PrintPreview. DXF export fills mDXF's layer table from _Layers, then raises WriteDXF while
' DrawObjectsDXF writes entities between the header and EOF; import rebuilds _Layers and
' _ListaOggetti from a fresh ClassDXF2 load. A change to a layer's colour reaches the objects on
' that layer through Layer_ColorChanged.
Imports System.Drawing.Drawing2D

Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.Elements
Imports System.Drawing.Imaging

Namespace DormeToCad
Partial Public Class DirectCAD
#Region "Fast Printing Parameters"
#End Region

    ''' <summary>
    ''' Converts in two steps: CoordPixCoordToReal maps the pixel position to drawing units, then
    ''' CoordToGCadPoint wraps the result as a GCadPoint.
    ''' </summary>
    Public Function CoordToGCadPointReal(ByVal pix As Coord) As GCadPoint
        Dim p As New GCadPoint
        Dim c As Coord = CoordPixCoordToReal(pix)
        Return CoordToGCadPoint(c)
    End Function

    ''' <summary>
    ''' Maps each axis separately through xPixToPt and yPixToPt, so any offset or axis inversion of
    ''' the view comes from those helpers.
    ''' </summary>
    Public Function PointPixToCoordReal(ByVal pix As System.Drawing.Point) As Coord
        Dim r As Coord
        r.x = xPixToPt(pix.X)
        r.y = yPixToPt(pix.Y)
        Return r
    End Function

    ''' <summary>
    ''' Same mapping as PointPixToCoordReal, but it takes a PointF so sub-pixel positions keep their
    ''' fraction.
    ''' </summary>
    Public Function PointFPixToCoordReal(ByVal pix As System.Drawing.PointF) As Coord
        Dim r As Coord
        r.x = xPixToPt(pix.X)
        r.y = yPixToPt(pix.Y)
        Return r
    End Function

    ''' <summary>
    ''' Same per-axis mapping, returned as a new GCadPoint object instead of a Coord structure.
    ''' </summary>
    Public Function PointFPixToGCadPoint(ByVal f As System.Drawing.PointF) As GCadPoint
        Dim r As New GCadPoint
        r.x = xPixToPt(f.X)
        r.y = yPixToPt(f.Y)
        Return r
    End Function

    ''' <summary>
    ''' Zooms by a vertical drag: the drawing-space distance between the previous and current
    ''' pointer Y becomes a margin added to or removed from all four sides of the current view. The
    ''' ByRef arguments are only read.
    ''' </summary>
    Public Sub DinamicZoom(ByRef PrevY As Single, ByRef CurY As Single)
        Dim xMax, xMin, yMin, yMax As Double
        Dim p1 As Coord
        p1.y = yPixToPt(PrevY)
        Dim p2 As Coord
        p2.y = yPixToPt(CurY)
        ' The subtraction is reversed when the origin is inverted. For example, previous 10 and
        ' current 4 in drawing units give a margin of 6 normally and -6 when inverted.
        If InvertOrigin Then
            p1.y = p2.y - p1.y
        Else
            p1.y -= p2.y
        End If
        GetCurrentView(xMin, yMin, xMax, yMax)
        ' A positive margin widens the view (zoom out) and a negative one narrows it. Only the Y
        ' delta is used, so width and height change by the same absolute amount.
        xMin -= p1.y
        yMin -= p1.y
        xMax += p1.y
        yMax += p1.y
        ' ScrollLock is True only for the duration of the ZoomWindow call.
        ScrollLock = True
        ZoomWindow(xMin, yMin, xMax, yMax)
        ScrollLock = False
    End Sub

    ''' <summary>
    ''' Each wheel step changes the view by 5% of its current width on every side and moves it 10%
    ''' of the pointer's offset from the centre. Direction &gt; 0 zooms in, and any other value
    ''' zooms out.
    ''' </summary>
    Public Sub WhellZoom(ByVal Direction As Integer, ByVal xPix As Integer, ByVal yPix As Integer)
        Dim xMax, xMin, yMin, yMax, delta As Single
        Dim px, py, dx, dy As Double
        GetCurrentView(xMin, yMin, xMax, yMax)
        ' Example: a view spanning x 0..200 gives delta 10. Zooming out makes the width 220, and
        ' zooming in makes it 180. The height changes by the same delta because it is taken from
        ' the width.
        delta = (xMax - xMin) * 5 / 100
        ScrollLock = True
        px = xPixToPt(xPix)
        py = yPixToPt(yPix)
        ' Example: view x 0..200 with the pointer at 150 gives centre 100 and dx 5. On zoom in dx
        ' becomes -5, so xMin = 0+10+5 = 15 and xMax = 200-10+5 = 195, moving the view toward the
        ' pointer.
        dx = (px - (xMax + xMin) / 2) * 10 / 100
        dy = (py - (yMax + yMin) / 2) * 10 / 100
        If Direction > 0 Then
            delta *= -1
            dx *= -1
            dy *= -1
        End If
        ' Subtracting dx and dy after the sign flip shifts the whole rectangle. Zooming in moves
        ' it toward the pointer, and zooming out moves it away.
        xMin = xMin - delta - dx
        yMin = yMin - delta - dy
        xMax = xMax + delta - dx
        yMax = yMax + delta - dy
        ScrollLock = True
        ZoomWindow(xMin, yMin, xMax, yMax)
        ScrollLock = False
    End Sub

    ''' <summary>
    ''' Accepts the two corners in any order. MathModule.Min/Max sort them so SetView always gets
    ''' minimum before maximum, then SetViewPort applies the new view. The ByRef arguments are left
    ''' unchanged.
    ''' </summary>
    Public Sub ZoomWindow(ByRef x As Double, ByRef y As Double, ByRef x1 As Double, ByRef y1 As Double)
        Dim xMax As Double
        Dim xMin As Double = MathModule.Min(x, x1)
        Dim yMin As Double = MathModule.Min(y, y1)
        xMax = MathModule.Max(x, x1)
        Dim yMax As Double = MathModule.Max(y, y1)
        SetView(xMin, yMin, xMax, yMax)
        SetViewPort()
    End Sub

#Region "Print"

    ''' <summary>
    ''' Stampa con fattore di scala incorporato
    ''' </summary>
    ''' <param name="fast">True=stampa alternativa</param>
    ''' <param name="w">Width (mm)</param>
    ''' <param name="h">Height (mm)</param>
    Friend Sub Print(Optional ByVal fast As Boolean = False, Optional ByVal w As Integer = 0, Optional ByVal h As Integer = 0)
        ' Fast printing needs both w and h to be greater than zero; otherwise ArgumentException is
        ' thrown before anything prints. When enabled, it resets Eye and PEye to 1 and stores the
        ' sizes that pd_PrintPage uses.
        If fast Then
            If w <> 0 AndAlso h <> 0 AndAlso w > 0 AndAlso h > 0 Then
                fastPrintEnabled = fast
                Me.Eye = 1.0#
                Me.PEye.x = 1.0#
                Me.PEye.y = 1.0#
                fastW = w
                fastH = h
            Else
                Throw New System.ArgumentException("Check w and h")
            End If

        End If
        ' The handler is attached only for this call and removed in Finally, so a failing Print
        ' does not leave pd_PrintPage subscribed, and a later multi-page print does not run it as
        ' well.
        AddHandler Me.PrintDocument.PrintPage, AddressOf Me.pd_PrintPage
        Try
            Me.PrintDocument.Print()
        Finally
            RemoveHandler Me.PrintDocument.PrintPage, AddressOf Me.pd_PrintPage
        End Try
        ' Cleared after printing so the next ordinary print takes the normal path without the
        ' fastH translation.
        fastPrintEnabled = False
    End Sub

    ''' <summary>
    ''' Inizializzo la stampa multi page input:lista degli oggetti per ogni pagina;coda per ogni numero pagina
    ''' </summary>
    Friend Sub Print(ByVal l As List(Of List(Of GCadObjBase)), ByVal q As Queue(Of Int16))
        ' l holds one object list per page, and q holds the order of page indices into l. Each
        ' PrintPage event dequeues one index, so q must not be empty and every index must be valid
        ' in l, or Dequeue/Item throws inside the print loop.
        AddHandler Me.PrintDocument.PrintPage, AddressOf Me.pd_PrintMultiPage
        ' Stored in fields because pd_PrintMultiPage reads them across successive PrintPage
        ' events.
        Me.pagesObj = l
        Me.pagesQueue = q
        Try
            Me.PrintDocument.Print()
        Finally
            RemoveHandler Me.PrintDocument.PrintPage, AddressOf Me.pd_PrintMultiPage
        End Try
    End Sub

    ''' <summary>
    ''' While DrawAll runs, PrintPreview is True and PrintGr is the printer's Graphics. Millimetre
    ''' page units make drawing units come out as millimetres on paper. Only one page is produced
    ''' because HasMorePages is never set.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As [Object], ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Me.PrintPreview = True
        Me.PrintGr = ev.Graphics
        Me.PrintGr.PageUnit = Drawing.GraphicsUnit.Millimeter
        ' In fast mode with a non-inverted layout, the origin is moved down by fastH millimetres
        ' before drawing.
        If fastPrintEnabled AndAlso PubFun.IsInverted = False Then
            Me.PrintGr.TranslateTransform(0, fastH)
        End If
        Me.DrawAll()
        Me.PrintPreview = False
    End Sub

    Private Sub pd_PrintMultiPage(ByVal sender As [Object], ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Replaces the canvas content with the objects of the next queued page, then applies the
        ' printing zoom, so each page is framed on its own objects.
        Me.ImportObjects(Me.pagesObj.Item(Me.pagesQueue.Dequeue()), False)
        Me.Zoom(CmdViewing.VIEW_ZOOM_PRINTING)
        Me.PrintPreview = True
        Me.PrintGr = ev.Graphics
        Me.PrintGr.PageUnit = Drawing.GraphicsUnit.Millimeter
        If fastPrintEnabled AndAlso Not PubFun.IsInverted Then
            Me.PrintGr.TranslateTransform(0, fastH)
        End If
        Me.DrawAll()
        Me.PrintPreview = False

        ' Keeps requesting pages while indices remain. Example: a queue of 0,1,2 raises three
        ' PrintPage events, and the third leaves Count at 0, which ends the job.
        If Me.pagesQueue.Count > 0 Then
            ev.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Declared WithEvents, but both Print overloads attach their PrintPage handler with AddHandler
    ''' for the duration of the call.
    ''' </summary>
    Public WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
#End Region

    ''' <param name="fileName">Nome del file proposto nella finestra di esportazione</param>
    Public Function DXFExportGUI(Optional ByVal fileName As String = "") As String
        ' Returns the chosen path after a successful export. If the dialog is cancelled, nothing
        ' is written and the proposed name is returned unchanged.
        Dim rFileName As String

        If fileName = Nothing Then
            rFileName = ""
        Else
            rFileName = fileName
        End If

        Using f As New SaveFileDialog
            With f
                .FileName = rFileName
                .Filter = "(*.dxf)|*.dxf"
                Dim r As DialogResult
                r = .ShowDialog
                If r = Windows.Forms.DialogResult.OK Then
                    ' Extents must be computed first because WriteHeader takes the drawing bounds
                    ' from Extends.
                    CalculateMaxExtends()
                    mDXF.ClearLayers()
                    For Each l As GCadLayer In _Layers
                        Dim c As Long
                        ' Each layer colour becomes an AutoCAD colour index. ContrastColor and any
                        ' colour that maps to 0 are both written as 255.
                        If l.Color = ClassDXF2.ContrastColor Then
                            c = 255
                        Else
                            c = ClassDXF2.RGBToAcad(l.Color)
                        End If
                        If c = 0 Then
                            c = 255
                        End If
                        mDXF.AddLayer(l.LayerName, c)
                    Next
                    ' WriteDXF is True only between opening and closing the file, and
                    ' DrawObjectsDXF runs inside that span. The order is: open, header, layer 0,
                    ' entities, EOF, close.
                    WriteDXF = True
                    rFileName = .FileName
                    mDXF.OpenForOutput(rFileName)
                    mDXF.WriteHeader(Extends.Xmin, Extends.Ymin, 0.0#, Extends.XMax, Extends.YMax, 0.0#)
                    mDXF.CurrentLayer = 0
                    DrawObjectsDXF()
                    mDXF.WriteEOF()
                    mDXF.CloseFile()
                    WriteDXF = False
                End If
            End With
        End Using

        Return rFileName
    End Function

    ''' <param name="fileName">Nome del file per procedere all esportazione </param>
    Public Sub DXFExport(ByVal fileName As String)
        ' Runs the same export sequence as DXFExportGUI without a dialog. Any change to the layer
        ' colour mapping or the write order must be made in both places.
        CalculateMaxExtends()
        mDXF.ClearLayers()
        For Each l As GCadLayer In _Layers
            Dim c As Long
            If l.Color = ClassDXF2.ContrastColor Then
                c = 255
            Else
                c = ClassDXF2.RGBToAcad(l.Color)
            End If
            If c = 0 Then
                c = 255
            End If
            mDXF.AddLayer(l.LayerName, c)
        Next
        WriteDXF = True
        mDXF.OpenForOutput(fileName)
        mDXF.WriteHeader(Extends.Xmin, Extends.Ymin, 0.0#, Extends.XMax, Extends.YMax, 0.0#)
        mDXF.CurrentLayer = 0
        DrawObjectsDXF()
        mDXF.WriteEOF()
        mDXF.CloseFile()
        WriteDXF = False
    End Sub

    ''' <summary>
    ''' Importa il disegno da file DXF ed aggiorna la visualizzazione del disegno all'estensione massima
    ''' </summary>
    ''' <returns>True in caso di successo</returns>
    Public Function DXFImport() As Boolean
        ' Returns False when the dialog is cancelled or LoadDXF fails, leaving the current drawing
        ' untouched. On success the layer list and the object list are replaced completely.
        Dim r As Boolean = False
        Using f As New OpenFileDialog
            With f
                .Filter = "DXF files (*.dxf)|*.dxf"
                Dim dr As DialogResult = .ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then
                    ' A local ClassDXF2 shadows the mDXF field, so importing does not touch the
                    ' layer table used for export.
                    Dim mDXF As ClassDXF2 = New ClassDXF2
                    If mDXF.LoadDXF(f.FileName) Then
                        'Carico i layers
                        _Layers = New List(Of GCadLayer)
                        Dim d As ClassDXF2.DXFElem
                        ' The loader's layers are read from index 1 to LayerCount, and elements
                        ' from index 0 to CountElements inclusive.
                        For i As Integer = 1 To mDXF.LayerCount
                            Dim l As New GCadLayer(mDXF.Layers(i).Name)
                            l.Visible = mDXF.Layers(i).Visible
                            l._AcadColor = mDXF.Layers(i).AcadColor
                            l.Color = ClassDXF2.AcadToRGB(mDXF.Layers(i).AcadColor)
                            _Layers.Add(l)
                            ' Each new layer subscribes to ColorChanged so later colour edits
                            ' reach its objects.
                            AddHandler l.ColorChanged, AddressOf Layer_ColorChanged
                        Next
                        'Carico gli elementi
                        _ListaOggetti = New List(Of GCadObjBase)
                        Dim l6 As Integer = mDXF.CountElements
                        For j As Integer = 0 To l6
                            Dim red, green, blue As Integer
                            d = mDXF.Item(j)
                            ' The red/green/blue split is used only for polylines. The other
                            ' entity types build their colour directly with
                            ' Color.FromArgb(d.Color).
                            ColorCodeToRGB(d.Color, red, green, blue)
                            Select Case d.Tipo
                                Case ClassDXF2.EnumTipo.ELine
                                    Dim l As GCadLine = AddLine(d.Vert(0).x, d.Vert(0).y, d.Vert(1).x, d.Vert(1).y, Drawing.Color.FromArgb(d.Color))
                                    l.LayerName = d.Layer
                                    l.ColorByLayer = d.ColorByLayer
                                Case ClassDXF2.EnumTipo.EText
                                    Dim s As String = ""
                                    ' Braced text is treated as formatted: braces are stripped,
                                    ' the string is split at ';', and only the part after the
                                    ' first ';' is displayed. The part before it must have four
                                    ' '|'-separated flags that CBool accepts, or parsing throws.
                                    ' Example: "{\fArial|b1|i0|c0;Hello}" shows "Hello".
                                    If InStr(d.Text, "{") Then
                                        d.Text = d.Text.Replace("{", "")
                                        d.Text = d.Text.Replace("}", "")
                                        Dim x As String() = d.Text.Split(";")
                                        Dim y As String() = x(0).Split("|")
                                        Dim z1 As String = y(0).Replace("\f", "")
                                        Dim z3 As Boolean = CBool(y(1).Replace("b", ""))
                                        Dim z2 As Boolean = CBool(y(2).Replace("i", ""))
                                        Dim z4 As Boolean = CBool(y(3).Replace("c", ""))
                                        s = x(1)
                                    Else
                                        s = d.Text
                                    End If
                                    Dim ang As Double = 0.0#
                                    t.Color = System.Drawing.Color.FromArgb(d.Color)
                                    ' When a second vertex exists, its X is taken as the cosine of
                                    ' the rotation, so Acos gives 0 to 180 degrees; for example
                                    ' 0.5 gives 60. Otherwise the stored angle is used.
                                    If UBound(d.Vert) > 0 Then
                                        ang = Math.Acos(d.Vert(1).x) * 180.0# / Math.PI
                                    Else
                                        ang = d.Angle
                                    End If
                                    Dim Txt As GCadText = AddText(s, d.Vert(0).x, d.Vert(0).y, d.TextHeight, ang, Drawing.Color.FromArgb(d.Color), "Arial")
                                    Txt.LayerName = d.Layer
                                    Txt.ColorByLayer = d.ColorByLayer
                                Case ClassDXF2.EnumTipo.EArc, ClassDXF2.EnumTipo.EArcc
                                    Dim ang As Double
                                    ' Computes a positive sweep, wrapping by 360 when the end
                                    ' angle is below the start. Example: start 300 and end 30 give
                                    ' a sweep of 90, and AddArc receives 300 to 390. TextHeight is
                                    ' used as the radius here and for circles.
                                    If d.Ang2 < d.Angle Then
                                        ang = Math.Abs((d.Ang2 + 360) - d.Angle)
                                    Else
                                        ang = Math.Abs(d.Ang2 - d.Angle)
                                    End If
                                    Dim a1 As GCadArc = AddArc(d.Vert(0).x, d.Vert(0).y, d.TextHeight, d.Angle, d.Angle + ang, Drawing.Color.FromArgb(d.Color))
                                    a1.LayerName = d.Layer
                                    a1.ColorByLayer = d.ColorByLayer
                                Case ClassDXF2.EnumTipo.ECircle
                                    Dim c As GCadCircle = AddCircle(d.Vert(0).x, d.Vert(0).y, d.TextHeight, Drawing.Color.FromArgb(d.Color))
                                    c.LayerName = d.Layer
                                    c.ColorByLayer = d.ColorByLayer
                                Case ClassDXF2.EnumTipo.EPolyLine
                                    ' Copies the vertices into the parallel X/Y arrays that
                                    ' AddPolyGon expects.
                                    Dim px(d.Vert.Count - 1) As Double
                                    Dim py(d.Vert.Count - 1) As Double
                                    Dim l1 As Integer = UBound(d.Vert)
                                    For k As Integer = 0 To l1
                                        px(k) = d.Vert(k).x
                                        py(k) = d.Vert(k).y
                                    Next
                                    ' TextHeight = 1 marks a closed polyline. The first vertex is
                                    ' appended at the end so the outline closes, and AddPolyGon
                                    ' receives the colour twice instead of once.
                                    If d.TextHeight = 1 Then
                                        ReDim Preserve px(UBound(px) + 1)
                                        ReDim Preserve py(UBound(py) + 1)
                                        px(UBound(px)) = d.Vert(0).x
                                        py(UBound(py)) = d.Vert(0).y
                                        'se POLYLINE è in chiusura disegno poligono
                                        Dim TPol As GCadPoligon = AddPolyGon(px, py, System.Drawing.Color.FromArgb(red, green, blue), System.Drawing.Color.FromArgb(red, green, blue))

                                        TPol.LayerName = d.Layer
                                        TPol.ColorByLayer = d.ColorByLayer
                                    Else
                                        'se POLYLINE non è in chiusura disegno poligono
                                        Dim TPol As GCadPoligon = AddPolyGon(px, py, Drawing.Color.FromArgb(red, green, blue))
                                        TPol.LayerName = d.Layer
                                        TPol.ColorByLayer = d.ColorByLayer
                                    End If
                                Case Else
                            End Select
                        Next
                        ' Redraws once after all elements are added, then zooms to the extents of
                        ' the imported drawing.
                        DrawAll()
                        Zoom(CmdViewing.VIEW_ZOOM_EXTENTS)
                        r = True
                    End If
                End If
            End With
        End Using
        Return r
    End Function

    ''' <summary>
    ''' Mostra il log degli eventi,utile in fase di debug
    ''' </summary>
    Public Sub ShowLog()
        ' Logs the call, then opens the logger's file in Notepad. Process.Start throws if Notepad
        ' cannot be launched.
        PubFun.Logger.Info("Cad.ShowLog")
        System.Diagnostics.Process.Start("notepad.exe", PubFun.Logger.FileName)
    End Sub

    ''' <summary>
    ''' Shows a modal dialog over parent, given every object and the canvas.
    ''' </summary>
    Public Sub ShowObjectsProperties(ByVal parent As Form)
        Dim f As New ObjectsInfo
        f.Objects = getAllObjects()
        f.canvas = Cnvs
        f.ShowDialog(parent)
    End Sub

    ''' <summary>
    ''' The getter throws if no active layer is set. The setter matches names case-insensitively; if
    ''' several layers match, the last one wins, and if none match, the active layer stays as it
    ''' was.
    ''' </summary>
    Public Property ActiveLAyer As String
        Get
            Return Me._activeLayer.LayerName
        End Get
        Set(value As String)
            For Each l As GCadLayer In _Layers
                If l.LayerName.ToUpper = value.ToUpper Then
                    _activeLayer = l
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Returns the live list itself, so callers that add layers here skip the ColorChanged
    ''' subscription that AddLayer performs.
    ''' </summary>
    Public ReadOnly Property Layers As List(Of Elements.GCadLayer)
        Get
            Return _Layers
        End Get
    End Property

    ''' <summary>
    ''' 'Aggiunge un layer opportunamente inizializzato
    ''' </summary>
    ''' <param name="LayerName">Nome del layer</param>
    Public Sub AddLayer(ByVal LayerName As String)
        ' Duplicate names are not checked. Subscribing to ColorChanged lets colour edits on this
        ' layer update its objects.
        Dim l As New GCadLayer(LayerName)
        _Layers.Add(l)
        'Associo l'evento
        AddHandler l.ColorChanged, AddressOf Layer_ColorChanged
    End Sub

    ''' <summary>
    ''' Copies the layer's new colour onto each object whose LayerName matches exactly, then redraws
    ''' once. The match is case-sensitive, unlike the ActiveLAyer setter. Arrows, images, points and
    ''' unlisted types keep their colour.
    ''' </summary>
    Public Sub Layer_ColorChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim l As GCadLayer = CType(sender, GCadLayer)
        'Cerco tutti gli oggetti di l e gestisco il colore
        For Each o As GCadObjBase In _ListaOggetti
            If o.LayerName = l.LayerName Then
                Select Case o.Type
                    Case ClassEnum.EnumObjectType.EArc
                        CType(o, GCadArc).BorderColor = l.Color
                    Case ClassEnum.EnumObjectType.EArrow
                    Case ClassEnum.EnumObjectType.ECircle
                        CType(o, GCadCircle).BorderColor = l.Color
                    Case ClassEnum.EnumObjectType.EDim
                        CType(o, GCadDim).Color = l.Color
                    Case ClassEnum.EnumObjectType.EImage
                    Case ClassEnum.EnumObjectType.ELine
                        CType(o, GCadLine).Colore = l.Color
                    Case ClassEnum.EnumObjectType.EPoint
                    Case ClassEnum.EnumObjectType.EPolygon
                        CType(o, GCadPoligon).BorderColor = l.Color
                    Case ClassEnum.EnumObjectType.ERectangle
                        CType(o, GCadRectangle).BorderColor = l.Color
                    Case ClassEnum.EnumObjectType.EText
                        CType(o, GCadText).Color = l.Color
                End Select
            End If
        Next
        DrawAll()
    End Sub

#Region "AUXILIARY FUNCTIONS"
    ''' <summary>
    ''' Disegna il segmento che ha per estremita la prima coppia di punti(x1,y1) e che con il segmento
    ''', che origina dal primo punt e giacente sulla orizzontale, forma un angolo Angle. <br></br>
    ''' Il segmento l'angolo è determiato in senso antiorario. <br></br>
    ''' </summary>
    ''' <param name="x1">Valore asscissa primo punto(Pixel Units)</param>
    ''' <param name="y1">Valore ordinata primo punto(Pixel Units) </param>
    ''' <param name="x2">Valore asscissa  punto secondo(Pixel Units) </param>
    ''' <param name="y2">Valore ordinata secondo punto(Pixel Units) </param>
    ''' <param name="d">Distanza trai due punti</param>
    ''' <param name="Angle">Angolo ottenuto dall'intersesione tratto orizzontale passante per il primo punto e 
    ''' dalla congiungente i due punti </param>
    Public Sub DrawLineDistance(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByRef d As Single, ByRef Angle As Single)
        ' Draws a dashed line between the two pixel points onto BMP and raises invalidated so it
        ' is shown. It then restores the saved copy so the line is not kept for later repaints,
        ' and finally returns the distance and angle in drawing units.
        Dim tmp_BMP As Bitmap
        tmp_BMP = CType(Me.BMP.Clone, Bitmap) 'Salvo il contenuto della bitmap
        Dim g As Graphics
        g = Graphics.FromImage(Me.BMP) 'oggetto grafico
        Dim mypen As New System.Drawing.Pen(Drawing.Brushes.Black)
        mypen.DashStyle = DashStyle.Dash
        g.DrawLine(mypen, x1, y1, x2, y2) 'Disegna la line che collegai due punti
        g.Dispose()
        mypen.Dispose()
        Me.invalidated(Me, System.EventArgs.Empty)
        ' The restore must come after invalidated, because the line is only visible to whatever
        ' handles that event while BMP still contains it.
        Me.BMP = CType(tmp_BMP.Clone, Bitmap) 'ripristina contenuto bitmap
        'Calcola la distanza tra i due punti
        tmp_BMP.Dispose()
        Dim pt1, pt2, pt3 As PointF
        pt1.X = xPixToPt(x1)
        pt1.Y = yPixToPt(y1)
        pt2.X = xPixToPt(x2)
        pt2.Y = yPixToPt(y2)
        ' pt3 takes pt2's X and pt1's Y, forming a right-angle corner that gives the horizontal
        ' reference for the angle at pt1.
        pt3.X = pt2.X
        pt3.Y = pt1.Y

        d = CType(Math.Sqrt(Math.Pow(pt2.X - pt1.X, 2) + Math.Pow(pt2.Y - pt1.Y, 2)), Single)
        ' The result of MathModule.CalcolaAngolo is shifted by -180 before being returned through
        ' Angle.
        Angle = MathModule.CalcolaAngolo(pt1, pt2, pt3) - 180
    End Sub
#End Region

    ''' <summary>
    ''' Restituisce l'oggetto in base al suo ID
    ''' </summary>
    ''' <param name="id">Identificatore univoco della primitiva</param>
    Public Function GetEntityByID(ByVal id As Integer) As GCadObjBase
        ' Returns the first object with the given ID, or Nothing if none has it.
        Return _ListaOggetti.Find(Function(obj As GCadObjBase) obj.ID = id)
    End Function

    ''' <summary>
    ''' Restituisce il riferimento all'oggetto sulla base del suo indice 
    ''' </summary>
    ''' <param name="idx">indice in lista</param>
    Public Function GetEntityByIndex(ByVal idx As Integer) As GCadObjBase
        ' Item throws ArgumentOutOfRangeException when idx is outside 0 to Count-1.
        Dim r As GCadObjBase = _ListaOggetti.Item(idx)
        Return r
    End Function

    ''' <summary>
    ''' Restituisce il Riferimento all'oggetto conaffisso il tag.Nel caso l'elemento tag restituisca un array di GCadObjectBase,
    ''' viene restituito il riferimento al primo elemento dell'array.
    ''' </summary>
    Public Function GetEntityFromTag(ByVal tag As Object) As GCadObjBase
        ' Tag is compared by reference with Is, so only the same object instance matches, not an
        ' equal value. Returns the first match in list order, or Nothing.
        Dim l = From obj As GCadObjBase In _ListaOggetti Where obj.Tag Is tag Select obj
        Dim r() As GCadObjBase = l.ToArray
        If r.Count = 0 Then
            Return Nothing
        Else
            Return r(0)
        End If
    End Function

    ''' <summary>
    ''' Restituisce il Riferimento all'oggetto avente il nome specificato
    ''' </summary>
    ''' <param name="Name">Etichetta</param>
    Public Function GetEntityFromName(ByVal Name As String) As GCadObjBase
        ' Returns the first object in list order whose Name equals the argument, or Nothing when
        ' there is none.
        Dim l = From obj As GCadObjBase In _ListaOggetti Where obj.Name = Name Select obj
        Dim r() As GCadObjBase = l.ToArray
        If r.Count = 0 Then
            Return Nothing
        Else
            Return r(0)
        End If
    End Function

    ''' <summary>
    ''' Restituisce il Riferimento all'oggetto avente la label specificata <br></br>
    ''' </summary>
    ''' <param name="Label">Label da cercare in lista</param>
    ''' <returns>Elemento GCadObjbaqse</returns>
    Public Function GetEntityFromLabel(ByVal Label As String) As GCadObjBase
        ' Same lookup as GetEntityFromName but on Label: the first match in list order, or
        ' Nothing.
        Dim l = From obj As GCadObjBase In _ListaOggetti Where obj.Label = Label Select obj
        Dim r() As GCadObjBase = l.ToArray
        If r.Count = 0 Then
            Return Nothing
        Else
            Return r(0)
        End If
    End Function
End Class
End Namespace
