' Renders and maps a CAD canvas in the DirectCAD class: it converts between world coordinates and
' pixels, keeps the visible world window fitted to the pixel viewport, and draws primitives and
' text onto the shared bitmap BMP, or onto PrintGr during print preview. Init must run first,
' because most view methods return at once while mbInit is False. The usual view path is SetView,
' SetBoxWindow or Zoom to set RectWorldSpace, then SetViewPort to fit it to PScale and recompute
' Eye, then DrawAll. Every pixel/world conversion reads RectWorldSpace, PScale and Eye/PEye, so
' those three must agree before anything is drawn or hit-tested.
Imports System.Runtime.Serialization.Formatters.Binary
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Xml.Serialization

Namespace DormeToCad
Partial Public Class DirectCAD
    

    ''' <summary>
    ''' Each object in the list writes itself into the DXF held in mDXF; mDXF is created in Init, so
    ''' Init has to run before export.
    ''' </summary>
    Public Sub DrawObjectsDXF()
        For Each obj In _ListaOggetti
            obj.ToDXT(mDXF)
        Next
    End Sub

    ''' <summary>
    ''' Handler that passes the finished bitmap BMP to subscribers of PaintComplete.
    ''' </summary>
    Private Sub invalidated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent PaintComplete(Me, BMP)
    End Sub

    ''' <summary>
    ''' x and y arrive in pixels and are turned into world coordinates for the insertion point, so
    ''' the text lands under that screen position in the current view; the current fore color and
    ''' the default fonts are applied.
    ''' </summary>
    Private Sub TextTo(ByRef Text As String, ByRef x As Single, ByRef y As Single, ByRef Size As Single, ByRef Angolo As Single, Optional ByVal HAlign As GCadText.HEnumAlign = GCadText.HEnumAlign.Left, Optional ByVal VAlign As GCadText.VEnumAlign = GCadText.VEnumAlign.Middle)
        Dim t As New GCadText()
        t.Color = ForeColor
        t.Text = Text
        t.VectorialFont = FontDefaultVectorial
        t.Font = FontDefault
        t.Height = Size
        t.Angle = Angolo
        t.InsertPoint.x = xPixToPt(x)
        t.InsertPoint.y = yPixToPt(y)
        t.Draw()

    End Sub
    ''' <summary>
    ''' Tipo 0 draws two segments from p(0), one to p(1) and one to p(2), so p needs at least three
    ''' points. Tipo 1 hands the first three points to dwPolyGon with black and the given color.
    ''' Tipo 3 draws one segment p(0)-p(1) at width 2.
    ''' </summary>
    Private Sub DrawF(ByVal p As PointF(), ByVal Tipo As Integer, ByVal Color As Color)
        Dim x1 As Double
        Dim y1 As Double
        Dim x2 As Double
        Dim y2 As Double
        Dim i As Integer
        Dim dpX(4) As Double
        Dim dpY(4) As Double
        Dim Spessore As Integer

        Select Case Tipo
            Case 0 'Polilinea
                x1 = p(0).X
                y1 = p(0).Y
                x2 = p(1).X
                y2 = p(1).Y
                dwLine(x1, y1, x2, y2, Color, DashStyle.Solid)
                x1 = p(0).X
                y1 = p(0).Y
                x2 = p(2).X
                y2 = p(2).Y
                dwLine(x1, y1, x2, y2, Color, DashStyle.Solid)
            Case 1 'frecciaPiena
                i = 0
                Do While i <= 3 - 1
                    dpX(i) = p(i).X
                    dpY(i) = p(i).Y
                    i = i + 1
                Loop

                dwPolyGon(dpX, dpY, 3, Color.Black, Color, "")
            Case 2 'FrecciaAperta
            Case 3 'FrecciaPuntaAperta
                ' DrawWidth is shared state, so it is saved here and restored after the line. The
                ' temporary width 2 therefore does not leak into later drawing.
                Spessore = DrawWidth
                x1 = p(0).X
                y1 = p(0).Y
                x2 = p(1).X
                y2 = p(1).Y
                DrawWidth = 2
                dwLine(x1, y1, x2, y2, Color, DashStyle.Solid)
                DrawWidth = Spessore
        End Select
    End Sub
    ''' <summary>
    ''' npt is incremented before use, so it is both the count and the index of the newest point.
    ''' ReDim Preserve copies the whole array on each call.
    ''' </summary>
    Private Sub AddPt(ByRef R As RkObj, ByRef x As Double, ByRef y As Double)
        R.npt = R.npt + 1
        ReDim Preserve R.PT(0 To R.npt)
        R.PT(R.npt).x = x
        R.PT(R.npt).y = y
    End Sub

    ''' <summary>
    ''' Builds a pixel-sized font from FontDefault's name and style and measures text with it. In
    ''' preview the shared printer Graphics is used and not disposed; otherwise a temporary Graphics
    ''' on BMP is created and disposed.
    ''' </summary>
    Function TextHeight(ByVal text As String, ByVal dimen As Double) As Single
        Dim newFont As Font = New Font(FontDefault.Name, CSng(dimen), FontDefault.Style, GraphicsUnit.Pixel)
        Dim gx As Graphics
        If PrintPreview Then
            gx = PrintGr


        Else
            gx = Graphics.FromImage(BMP)
        End If
        dimen = gx.MeasureString(text, newFont).Height
        newFont.Dispose()
        If PrintPreview = False Then gx.Dispose()
        Return CSng(dimen)
    End Function

    ''' <summary>
    ''' Same measurement as the overload above, but always for the single string "A", giving a line
    ''' height for that font size.
    ''' </summary>
    Function TextHeight(ByVal dimen As Double) As Single
        Dim newFont As Font = New Font(FontDefault.Name, CSng(dimen), FontDefault.Style, GraphicsUnit.Pixel)
        Dim gx As Graphics
        If PrintPreview = True Then
            gx = PrintGr
        Else
            gx = Graphics.FromImage(BMP)
        End If
        dimen = gx.MeasureString("A", newFont).Height
        newFont.Dispose()
        If PrintPreview = False Then gx.Dispose()
        Return CSng(dimen)
    End Function

    ''' <summary>
    ''' Returns the measured width in pixels of text at the given pixel font size, using the same
    ''' Graphics choice and disposal rule as TextHeight.
    ''' </summary>
    Public Function TextWidth(ByVal text As String, ByVal dimen As Double) As Double
        Dim newFont As Font = New Font(FontDefault.Name, CSng(dimen), FontDefault.Style, GraphicsUnit.Pixel)
        Dim gx As Graphics
        If PrintPreview = True Then
            gx = PrintGr

        Else
            gx = Graphics.FromImage(BMP)
        End If
        dimen = gx.MeasureString(text, newFont).Width
        newFont.Dispose()
        If PrintPreview = False Then gx.Dispose()
        Return dimen
    End Function

    ''' <summary>
    ''' Cache of images keyed by file name. If Pool is Nothing it returns Nothing without loading,
    ''' even when an image is passed in. A cache hit returns the stored image and ignores i.
    ''' </summary>
    Private Function SearchOrAddInPool(ByVal fileName As String, Optional ByVal i As Image = Nothing) As Image
        If Pool Is Nothing Then Return Nothing
        If Pool.ContainsKey(fileName) Then Return Pool(fileName)
        If i Is Nothing Then
            i = System.Drawing.Image.FromFile(fileName)
        End If
        Dim piO As PropertyItem
        ' The first byte of property 5029 or 274 is read as an orientation code: 6 rotates 90°, 8
        ' rotates 270°, 3 rotates 180°. The first matching code ends the loop. RotateFlip changes
        ' the image itself, so the cached copy is stored already rotated and later hits skip this
        ' step.
        For Each piO In i.PropertyItems
            If piO.Id = 5029 OrElse piO.Id = 274 Then
                Select Case CInt(piO.Value(0))
                    Case 6
                        i.RotateFlip(RotateFlipType.Rotate90FlipNone)
                        Exit For
                    Case 8
                        i.RotateFlip(RotateFlipType.Rotate270FlipNone)
                        Exit For
                    Case 3
                        i.RotateFlip(RotateFlipType.Rotate180FlipNone)
                        Exit For
                End Select
            End If
        Next
        Pool.Add(fileName, i)
        Return i
    End Function
    ''' <summary>
    ''' Draws the outline of the polygon only, and needs at least three points (upper bound 2). In
    ''' preview the pen width is rescaled by PrinterScaleUser / DpiX; for example width 2, DpiX 100
    ''' and scale 50 give a width of 1.
    ''' </summary>
    Public Sub xPolyGon(ByVal pp As PointF())

        If UBound(pp) < 2 Then Exit Sub
        Dim MyBrush As New SolidBrush(mvarForeColor)
        Dim MyPen As New Pen(mvarForeColor)
        MyPen.Width = mDrawWidth
        Dim gx As Graphics
        If PrintPreview Then
            gx = PrintGr
            MyPen.Width = MyPen.Width / gx.DpiX * PrinterScaleUser
        Else
            gx = Graphics.FromImage(BMP)
        End If

        gx.DrawPolygon(MyPen, pp)
        MyBrush.Dispose()
        MyPen.Dispose()
        If PrintPreview = False Then gx.Dispose()

    End Sub

    Public Sub DrawLine(ByVal g As Graphics, ByVal p As Pen, ByVal A As PointF, ByVal B As PointF)
        g.DrawLine(p, A, B)
    End Sub

    ''' <summary>
    ''' The Single coordinates are converted to an integer Point, so they are rounded to whole
    ''' pixels (VB rounds halves to even, so 2.5 becomes 2).
    ''' </summary>
    Public Sub DrawLine(ByVal g As Graphics, ByVal p As Pen, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Dim a As Point = New Point(x1, y1)
        Dim b As Point = New Point(x2, y2)
        g.DrawLine(p, a, b)
    End Sub

    ''' <summary>
    ''' Ignores how far the segment runs: it takes y at pixel x = 0 and at x = BMP.Width from
    ''' MathModule.Get_y through the two given points, then draws across the whole bitmap width.
    ''' </summary>
    Public Sub DrawLineInfinite(ByVal g As Graphics, ByVal p As Pen, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Dim ini As Coord
        Dim fin As Coord
        ini.x = 0
        fin.x = BMP.Width
        ini.y = MathModule.Get_y(x1, y1, x2, y2, 0)
        fin.y = MathModule.Get_y(x1, y1, x2, y2, fin.x)
        Dim a As Point = New Point(ini.x, ini.y)
        Dim b As Point = New Point(fin.x, fin.y)

        g.DrawLine(p, a, b)
    End Sub

    ''' <summary>
    ''' The radius is capped at a quarter of both width and height; for example width 20 with radius
    ''' 8 becomes radius 5. A zero radius becomes 0.1 so the arcs keep a non-zero size. The path
    ''' runs clockwise: top edge, top-right arc from 270°, right edge, bottom-right arc, bottom
    ''' edge, bottom-left arc, left edge, top-left arc.
    ''' </summary>
    Public Sub DrawRoundRect(ByVal g As Graphics, ByVal p As Pen, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single, ByVal radius As Single, ByVal Brush As SolidBrush, ByVal IsFilled As Boolean)
        Dim gr As New GraphicsPath()
        Dim Legit = True
        If width < 4 * radius Then
            Legit = False
            radius = width / 4
        End If
        If height < 4 * radius Then
            Legit = False
            radius = height / 4
        End If
        If radius = 0 Then radius = 0.1

        gr.AddLine(x + radius, y, x + width - (radius * 2), y)
        gr.AddArc(x + width - (radius * 2), y, radius * 2, radius * 2, 270, 90)
        gr.AddLine(x + width, y + radius, x + width, y + height - (radius * 2))
        gr.AddArc(x + width - (radius * 2), y + height - (radius * 2), radius * 2, radius * 2, 0, 90)
        gr.AddLine(x + width - (radius * 2), y + height, x + radius, y + height)
        gr.AddArc(x, y + height - (radius * 2), radius * 2, radius * 2, 90, 90)
        gr.AddLine(x, y + height - (radius * 2), x, y + radius)
        gr.AddArc(x, y, radius * 2, radius * 2, 180, 90)
        gr.CloseFigure()

        ' The outline is stroked before the fill, so a filled shape paints over the inner half of
        ' the pen.
        g.DrawPath(p, gr)

        If IsFilled Then
            g.FillPath(Brush, gr)
        End If

        gr.Dispose()
    End Sub

    '------------------------------------------------------------------------------
    Private Sub CreateNewBitmap2()

        ' ensure minimum size one because 0-size bitmaps choke

        Dim sizeTotal As Size = New Size(WBitmap, HBitmap)

        ' If either dimension is zero, both are forced to 1, so a 0×N client size gives a 1×1
        ' bitmap.
        If sizeTotal.Height = 0 OrElse sizeTotal.Width = 0 Then
            sizeTotal.Height = 1
            sizeTotal.Width = 1
        End If

        ' The previous bitmap is disposed before it is replaced, so any caller still holding the
        ' old BMP reference must not use it.
        If Not BMP Is Nothing Then
            BMP.Dispose()
        End If

        BMP = New Bitmap(sizeTotal.Width, sizeTotal.Height)
    End Sub

    '------------------------------------------------------------------------------
    Private Sub CreateNewBitmap()

        ' A new bitmap is made only when there is none or when its size differs from WBitmap ×
        ' HBitmap; otherwise the existing one is reused and just cleared.
        If BMP Is Nothing Then CreateNewBitmap2()
        If BMP.Width <> WBitmap OrElse BMP.Height <> HBitmap Then CreateNewBitmap2()

        If PenBackColor Is Nothing Then
            PenBackColor = New Pen(mvarBackColor)
        End If
        If PenForeColor Is Nothing Then
            PenForeColor = New Pen(mvarForeColor)
        End If
        ' The cached pens are rebuilt whenever the back or fore color has changed since they were
        ' created.
        If ColorsEQ(PenBackColor.Color, mvarBackColor) = False Then
            PenBackColor = New Pen(mvarBackColor)
        End If
        If ColorsEQ(PenForeColor.Color, mvarForeColor) = False Then
            PenForeColor = New Pen(mvarForeColor)
        End If

        Using gx As Graphics = Graphics.FromImage(BMP)
            gx.Clear(mvarBackColor)
        End Using

    End Sub


    ''' <summary>
    ''' Stores this instance in dcTemp, making it the canvas that code reading dcTemp will use.
    ''' </summary>
    Sub SetAsDefaultCad()
        dcTemp = Me
    End Sub

    ''' <summary>
    ''' Normalizes the bounds so min ≤ max; because the parameters are ByRef, the caller's variables
    ''' come back swapped. The old window goes to LastView. Nothing is refitted here; a caller must
    ''' run SetViewPort afterwards, as DinamicPAN does.
    ''' </summary>
    Sub SetView(ByRef xmin As Double, ByRef ymin As Double, ByRef xmax As Double, ByRef ymax As Double)
        If mbInit = False Then Exit Sub
        Dim bak As Double
        If (xmin > xmax) Then
            bak = xmax
            xmax = xmin
            xmin = bak
        End If
        If (ymin > ymax) Then
            bak = ymax
            ymax = ymin
            ymin = bak
        End If
        LastView = RectWorldSpace
        RectWorldSpace = RectangleF.FromLTRB(xmin, ymin, xmax, ymax)

    End Sub
    'ritorna le coordinate dell'area 
    'attualmente visualizzata in coordinate reali
    'xmin,ymin y attuale coordinate in basso a sinistra
    'xmax, ymax y attuale coordinate in alto a destra
    Sub GetCurrentView(ByRef xmin As Double, ByRef ymin As Double, ByRef xmax As Double, ByRef ymax As Double)
        ' When not initialised, the ByRef arguments are left exactly as passed. ymin takes
        ' RectangleF.Y (the smaller value) and ymax takes Bottom.
        If mbInit = False Then Exit Sub

        xmin = RectWorldSpace.X
        xmax = RectWorldSpace.Right
        ymin = RectWorldSpace.Y
        ymax = RectWorldSpace.Bottom


    End Sub
    ''' <summary>
    ''' Redraws after a resize and discards any exception.
    ''' </summary>
    Private Sub SetResizeEnd()
        Try
            DrawAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The viewport is inset by GAP on every side; for example a 500×300 client with GAP 10 gives
    ''' the pixel box 10,10 to 490,290. It is refitted before the bitmap size is updated and DrawAll
    ''' runs, and any failure is written to the trace.
    ''' </summary>
    Sub SetResize(ByVal ClientSize As Size)
        Try

            SetBoxViewPort(GAP, GAP, ClientSize.Width - GAP, ClientSize.Height - GAP) 'settiamo il buffer di disegno
            SetViewPort()
            WBitmap = ClientSize.Width
            HBitmap = ClientSize.Height
            DrawAll()
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' mbInit is set before DrawAll because most view methods return early while it is False. The
    ''' object list is recreated only when Name is empty.
    ''' </summary>
    Sub Init(Optional ByVal P As Object = Nothing)

        CreateNewBitmap()
        MaxId = 0
        mDXF = New DXF()
        mbInit = True
        If (String.IsNullOrEmpty(Name)) Then
            _ListaOggetti = New List(Of GCadObjBase)()
        End If
        DrawAll()
    End Sub
    ''' <summary>
    ''' Returns True only when License equals the expected key. An empty or missing license prompts
    ''' once for a value; every other case shows an error box and throws, so the function never
    ''' returns False.
    ''' </summary>
    Function IsRegistered() As Boolean
        If License = "LICENSE-KEY-PLACEHOLDER" Then
            Return True
        Else
            If License Is Nothing OrElse String.IsNullOrEmpty(License) Then
                Dim l = InputBox("License number", System.Windows.Forms.Application.ProductName, "")
                License = l
                If License = "LICENSE-KEY-PLACEHOLDER" Then Return True
            End If
            MessageBox.Show("Unregistered copy", "Invalid license", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw New Exception("DirectCad - Invalid license")
        End If
    End Function

    ''' <summary>
    ''' Sets both the maximum extents RectMax and the current window RectWorldSpace to the same
    ''' normalized rectangle; ByRef arguments come back ordered.
    ''' </summary>
    Sub SetBoxWindow(ByRef xmin As Double, ByRef ymin As Double, ByRef xmax As Double, ByRef ymax As Double)

        If mbInit = False Then Exit Sub
        Dim bak As Double
        If (xmin > xmax) Then
            bak = xmax
            xmax = xmin
            xmin = bak
        End If
        If (ymin > ymax) Then
            bak = ymax
            ymax = ymin
            ymin = bak
        End If
        RectMax = RectangleF.FromLTRB(CSng(xmin), CSng(ymin), CSng(xmax), CSng(ymax))
        RectWorldSpace = RectangleF.FromLTRB(CSng(xmin), CSng(ymin), CSng(xmax), CSng(ymax))
    End Sub
    ''' <summary>
    ''' Passes Bottom as ymin and Top as ymax; the swap in the overload below restores the order
    ''' before PScale is built.
    ''' </summary>
    Public Sub SetBoxViewPort(ByVal r As RectangleF)
        SetBoxViewPort(r.Left, r.Bottom, r.Right, r.Top)
    End Sub

    ''' <summary>
    ''' Stores the pixel drawing area in PScale after ordering the bounds.
    ''' </summary>
    Sub SetBoxViewPort(ByRef xmin As Single, ByRef ymin As Single, ByRef xmax As Single, ByRef ymax As Single)

        If mbInit = False Then Exit Sub
        Dim bak As Double
        If (xmin > xmax) Then
            bak = xmax
            xmax = xmin
            xmin = bak
        End If
        If (ymin > ymax) Then
            bak = ymax
            ymax = ymin
            ymin = bak
        End If
        PScale = RectangleF.FromLTRB(xmin, ymin, xmax, ymax)
    End Sub

    ''' <summary>
    ''' Returns False without changing anything when not initialised, when the world window has zero
    ''' width or height, or when the pixel box is empty. Otherwise the world window is reshaped to
    ''' the viewport's aspect ratio, and Eye, CurCLB, LocalClipBox and RBox are recomputed.
    ''' </summary>
    Function SetViewPort() As Boolean
        If mbInit = False Then
            SetViewPort = False
            Exit Function
        End If
        If RectWorldSpace.Width = 0 OrElse RectWorldSpace.Height = 0 Then
            SetViewPort = False
            Exit Function
        End If

        If PScale.Width <= 0 OrElse PScale.Height <= 0 Then
            SetViewPort = False
            Exit Function
        End If

        LastCLB = CurCLB
        RectWorldSpace = ModifyBox(PScale, RectWorldSpace) 'modifichiamo in automatico
        Dim OriginalDrawingX As Double
        Dim OriginalDrawingY As Double
        Dim DrawingX As Double
        Dim DrawingY As Double
        Dim UserWidthX As Double
        Dim UserWidthY As Double
        Dim wvMaxCoord As Double
        Dim lnyDpI As Short
        OriginalDrawingX = 1
        OriginalDrawingY = 1
        DrawingX = 1
        DrawingY = 1
        UserWidthX = RectWorldSpace.Width + 0.000001
        UserWidthY = RectWorldSpace.Height + 0.000001
        ' Pixels per world unit on each axis; the smaller one is used for both, so one world unit
        ' has the same pixel length horizontally and vertically. For example a 400×200 pixel box
        ' on a 100×100 window gives 4 and 2, so Eye is 2.
        PEye.x = PScale.Width / UserWidthX
        PEye.y = PScale.Height / UserWidthY
        Eye = Min(PEye.x, PEye.y)
        PEye.x = Eye
        PEye.y = Eye

        wvMaxCoord = Min(OriginalDrawingX, OriginalDrawingY) * 100 'in DXT usato per il calcolo dei limiti in scala
        lnyDpI = 1
        ' mScala is set to one hundred times the smaller world side; for example a window of 100 ×
        ' 50 gives 5000.
        wvMaxCoord = Min(UserWidthX, UserWidthY) * 100 / (1)
        mScala = wvMaxCoord
        SetViewPort = (wvMaxCoord > 0)

        ' Pixel rectangle of the maximum extents. yToPix(RectMax.Bottom) is used as its top
        ' because screen y grows downward when not inverted.
        CurCLB = RectangleF.FromLTRB(xToPix(RectMax.X), yToPix(RectMax.Bottom), xToPix(RectMax.Right), yToPix(RectMax.Y))
        If ClipToExtents = True Then
            LocalClipBox = CurCLB
        Else
            LocalClipBox = RectangleF.FromLTRB(CSng(PScale.Left), CSng(PScale.Top), CSng(PScale.Right), CSng(PScale.Bottom))
        End If

        ' The clip box is kept inside the pixel area: negative left or top is moved to 0, and
        ' width and height are capped at PScale's size.
        With LocalClipBox
            If .Left < 0 Then .X = 0
            If .Top < 0 Then .Y = 0
            If .Width > PScale.Width Then .Width = PScale.Width

            If .Height > PScale.Height Then .Height = PScale.Height


        End With
        RBox.X = xPixToPt(LocalClipBox.Left)
        RBox.Width = xPixToPt(LocalClipBox.Right) - RBox.X

        ' InvertOrigin picks which pixel edge becomes RBox.Y, so RBox always starts at the world y
        ' reached first on that axis.
        If InvertOrigin Then
            RBox.Y = yPixToPt(LocalClipBox.Top)
            RBox.Height = yPixToPt(LocalClipBox.Bottom) - RBox.Y
        Else
            RBox.Y = yPixToPt(LocalClipBox.Bottom)
            RBox.Height = yPixToPt(LocalClipBox.Top) - RBox.Y
        End If

        SetViewPort = True
    End Function


    ''' <summary>
    ''' Grows one side of the world box B, keeping its center, so its aspect ratio matches the pixel
    ''' box A; equal ratios leave B unchanged. For example with A 200×100 (ratio 2) and B 0..400 ×
    ''' 0..100 (ratio 4), the height becomes 400 × 0.5 = 200 around y = 50, giving y −50..150.
    ''' </summary>
    Private Function ModifyBox(ByRef A As RectangleF, ByRef B As RectangleF) As RectangleF
        Dim finestraCorrAspect As Single
        Dim finestraCorrAspectB As Single
        Dim moltiplicatore As Double
        Dim tempB As RectangleF
        Dim asp_box, asp_windows, media, mi, ma, mi1, ma1 As Single
        tempB = B
        'calcoliamo aspect ratio delle 2 finestre
        asp_box = A.Width / A.Height
        asp_windows = B.Width / B.Height
        If asp_windows > asp_box Then
            media = 1 / asp_box
            moltiplicatore = media
            mi = tempB.Y
            ma = tempB.Bottom
            mi1 = tempB.X
            ma1 = tempB.Right
            Call ModifyBoxCoord(mi1, ma1, moltiplicatore, mi, ma)
            media = moltiplicatore
            tempB.X = CSng(mi1)
            tempB.Y = CSng(mi)
            tempB.Height = ma - tempB.Y
        ElseIf asp_windows < asp_box Then
            mi = tempB.X
            ma = tempB.Right
            mi1 = tempB.Y
            ma1 = tempB.Bottom
            media = asp_box
            Call ModifyBoxCoord(mi1, ma1, media, mi, ma)
            tempB.Y = CSng(mi1)
            tempB.X = CSng(mi)
            tempB.Width = ma - tempB.X
        End If

        ModifyBox = tempB

    End Function

    ''' <summary>
    ''' Replaces min_ and max_ with a span of (mx − Mn) × a around their old midpoint. For example
    ''' Mn 0, mx 400, a 0.5, min_ 0, max_ 100 gives −50 and 150.
    ''' </summary>
    Private Sub ModifyBoxCoord(ByRef Mn As Single, ByRef mx As Single, ByRef a As Single, ByRef min_ As Single, ByRef max_ As Single)
        Dim Medio As Double
        Dim differenze As Double
        '' calcoliamo coordinate in uso della finestra reale attuale
        'coordinate Box Schermo
        Medio = (max_ + min_) / 2
        differenze = ((mx - Mn) * a / 2)

        min_ = CSng(Medio - differenze)
        max_ = CSng(Medio + differenze)

    End Sub
    ''' <summary>
    ''' The sentinels ±1e30 make the first rectangle always win. An empty or missing list leaves
    ''' RectMax at zero size, which later makes SetViewPort refuse the view.
    ''' </summary>
    Private Sub CalculateMaxExtends()

        Extends.XMax = -1.0E+30
        Extends.Xmin = 1.0E+30
        Extends.YMax = -1.0E+30
        Extends.Ymin = 1.0E+30

        If _ListaOggetti Is Nothing OrElse _ListaOggetti.Count = 0 Then
            RectMax = New RectangleF(0, 0, 0, 0)
            Exit Sub
        End If

        'setta le dimensioni massimo del foglio
        For Each o In _ListaOggetti
            AggionaMaxMin(o.Rectangle())
        Next
        RectMax = New RectangleF(Extends.Xmin, Extends.Ymin, Extends.XMax - Extends.Xmin, Extends.YMax - Extends.Ymin)

    End Sub
    ''' <summary>
    ''' Widens Extends to cover R. In RectangleF, Top is the smaller y, so it feeds Ymin and Bottom
    ''' feeds YMax.
    ''' </summary>
    Private Sub AggionaMaxMin(ByVal R As RectangleF)
        With Extends
            If R.Left < .Xmin Then
                .Xmin = R.Left
            End If

            If R.Right > .XMax Then
                .XMax = R.Right
            End If

            If R.Bottom > .YMax Then
                .YMax = R.Bottom
            End If

            If R.Top < .Ymin Then
                .Ymin = R.Top

            End If
        End With

    End Sub

    ''' <summary>
    ''' The low byte is red, the next is green and the third is blue. For example 16744512 gives red
    ''' 64, green 128 and blue 255. VB's Mod keeps the sign of a negative code, so such parts are
    ''' clamped to 0. The function always returns True.
    ''' </summary>
    Private Function ColorCodeToRGB(ByVal lColorCode As Long, ByRef iRed As Integer, ByRef iGreen As Integer, ByRef iBlue As Integer) As Boolean
        Dim lTemp As Long
        lTemp = lColorCode
        iRed = lTemp Mod 256
        lTemp = lTemp \ 256
        iGreen = lTemp Mod 256
        lTemp = lTemp \ 256
        iBlue = lTemp Mod 256

        '' Make sure result rgb values will not cause overflow in cFPalette.PaletteIndex
        If iBlue < 0 Then iBlue = 0
        If iRed < 0 Then iRed = 0
        If iGreen < 0 Then iGreen = 0
        If iBlue > 255 Then iBlue = 255
        If iRed > 255 Then iRed = 255
        If iGreen > 255 Then iGreen = 255

        ColorCodeToRGB = True
    End Function


    ' Note mouse up is done by the pan tool
    ' Either with sendMsgCadCMD 
    ' Or directly (24/3/2012)
    Public Sub DinamicPAN(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        ' Both pixel points are turned into world coordinates, and the delta is start minus end.
        ' The view moves against the drag so the content follows the cursor: with Eye 2, dragging
        ' from pixel x 100 to 140 moves xmin and xmax down by 20.
        Dim xC As Coord
        Dim yC As Coord
        xC.x = xPixToPt(x1)
        yC.x = xPixToPt(x2)
        xC.y = yPixToPt(y1)
        yC.y = yPixToPt(y2)
        xC.x = xC.x - yC.x
        xC.y = xC.y - yC.y
        Dim xMin, yMin, xMax, yMax As Double
        GetCurrentView(xMin, yMin, xMax, yMax)

        xMin = xMin + xC.x
        xMax = xMax + xC.x
        yMin = yMin + xC.y
        yMax = yMax + xC.y

        SetView(xMin, yMin, xMax, yMax)
        ' ScrollLock is raised only for the duration of this SetViewPort call. The pan does not
        ' redraw by itself.
        ScrollLock = True
        SetViewPort()
        ScrollLock = False
    End Sub

    ''' <summary>
    ''' Every case except LAST and NEXT pushes the resulting window onto the zoom history, so
    ''' stepping through the history does not add new entries. The view is always refitted and
    ''' redrawn at the end.
    ''' </summary>
    Public Sub Zoom(ByVal Tipo As CmdViewing)
        Dim myWidth As Double
        Dim myHeight As Double
        Dim EL(0 To 50, 0 To 4) As Double


        If mbInit = False Then Exit Sub
        myWidth = RectWorldSpace.Width + 0.000001
        myHeight = RectWorldSpace.Height + 0.000001

        Select Case Tipo
            Case CmdViewing.VIEW_ZOOM_LAST

                RectWorldSpace = ManageZoom.GetPrev()

            Case CmdViewing.VIEW_ZOOM_NEXT
                RectWorldSpace = ManageZoom.GetNext()
            Case CmdViewing.VIEW_ZOOM_WIDTH
            Case CmdViewing.VIEW_ZOOM_IN

                DinamicZoom(0, -20)
            Case CmdViewing.VIEW_ZOOM_OUT
                DinamicZoom(0, 20)

            Case CmdViewing.VIEW_ZOOM_EXTENTS
                CalculateMaxExtends()
                CenterView()
            Case CmdViewing.VIEW_ZOOM_MAX
                CalculateMaxExtends()
                CenterViewNoMargin()
            Case CmdViewing.VIEW_ZOOM_PRINTING

                CalculateMaxExtends()
                CenterViewPrinting()


        End Select

        If Tipo <> CmdViewing.VIEW_ZOOM_LAST AndAlso Tipo <> CmdViewing.VIEW_ZOOM_NEXT Then
            ManageZoom.ADD(RectWorldSpace)
        End If

        SetViewPort()
        DrawAll()
    End Sub

    ''' <summary>
    ''' Adds a margin of 1/40 of the extents on each side; for example extents 400×200 at 0,0 give a
    ''' window from −10,−5 to 410,205. RectOri and Origine record the fitted window and the extents'
    ''' corner.
    ''' </summary>
    Private Sub CenterView()
        Dim Width As Double
        Dim Height As Double


        Width = RectMax.Width
        Height = RectMax.Height
        Width = Width / 40
        Height = Height / 40
        RectWorldSpace = RectangleF.FromLTRB(CSng(RectMax.X - Width), CSng(RectMax.Y - Height), CSng(RectMax.Right + Width), CSng(RectMax.Bottom + Height)) 'CSng introdotto per compatibilita 2005
        RectOri = RectWorldSpace
        Origine.x = RectMax.X
        Origine.y = RectMax.Y
    End Sub

    ''' <summary>
    ''' Uses the extents exactly, with no margin, and records the same origin data as CenterView.
    ''' </summary>
    Private Sub CenterViewNoMargin()
        RectWorldSpace = RectMax
        RectOri = RectWorldSpace
        Origine.x = RectMax.X
        Origine.y = RectMax.Y
    End Sub

    ''' <summary>
    ''' The window takes the page size in world units (PrintPreviewPage size / PrinterScaleUser).
    ''' STANDARD aligns it to the extents' left and to their bottom (not inverted) or their Y
    ''' (inverted). Other positionings center it on the extents; landscape uses the swapped page
    ''' sides for the centering offsets.
    ''' </summary>
    Private Sub CenterViewPrinting()

        Select Case PrinterDrawPositioning
            Case PrintValues.DrawingPosition.STANDARD
                If PrinterOrientation = PrintValues.PageOrientation.PORTRAIT Then
                    If InvertOrigin = False Then
                        RectWorldSpace = New RectangleF(RectMax.X, RectMax.Y - (PrintPreviewPage.Height / PrinterScaleUser) + RectMax.Height, PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                    Else
                        RectWorldSpace = New RectangleF(RectMax.X, RectMax.Y, PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                    End If
                Else
                    If InvertOrigin = False Then
                        RectWorldSpace = New RectangleF(RectMax.X, RectMax.Y - (PrintPreviewPage.Height / PrinterScaleUser) + RectMax.Height, PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                    Else
                        RectWorldSpace = New RectangleF(RectMax.X, RectMax.Y, PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                    End If
                End If
            Case Else

                If PrinterOrientation = PrintValues.PageOrientation.PORTRAIT Then
                    RectWorldSpace = New RectangleF(RectMax.X + (RectMax.Width * 0.5) - ((PrintPreviewPage.Width / PrinterScaleUser) * 0.5), RectMax.Y + (RectMax.Height * 0.5) - ((PrintPreviewPage.Height / PrinterScaleUser) * 0.5), PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                Else
                    If InvertOrigin = False Then
                        RectWorldSpace = New RectangleF(RectMax.X + (RectMax.Width * 0.5) - ((PrintPreviewPage.Height / PrinterScaleUser) * 0.5), RectMax.Y - (PrintPreviewPage.Height / PrinterScaleUser) + RectMax.Height - (RectMax.Height * 0.5) + ((PrintPreviewPage.Width / PrinterScaleUser) * 0.5), PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                    Else
                        RectWorldSpace = New RectangleF(RectMax.X + (RectMax.Width * 0.5) - ((PrintPreviewPage.Height / PrinterScaleUser) * 0.5), RectMax.Y + (RectMax.Height * 0.5) - ((PrintPreviewPage.Width / PrinterScaleUser) * 0.5), PrintPreviewPage.Width / PrinterScaleUser, PrintPreviewPage.Height / PrinterScaleUser)
                    End If
                End If
        End Select

        RectOri = RectWorldSpace

        Origine.x = RectMax.X
        Origine.y = RectMax.Y


    End Sub

    ''' <summary>
    ''' World coordinates of the canvas corners. Without inversion, pixel row 0 is the higher world
    ''' y, so Min.y comes out larger than Max.y.
    ''' </summary>
    Function GetWorldViewPort(ByVal canvas As Canvas) As Box
        Dim b As Box

        b.Min.x = xPixToPt(0)
        b.Min.y = yPixToPt(0)
        b.Max.x = xPixToPt(canvas.Width)
        b.Max.y = yPixToPt(canvas.Height)
        Return b
    End Function


    ''' <summary>
    ''' Inverse of xToPix: (pixel − PScale.X) / Eye + window left. With left 0, PScale.X 5 and Eye
    ''' 2, pixel 25 maps to world 10.
    ''' </summary>
    Public Function xPixToPt(ByRef x As Single) As Double
        Dim xRel As Single = (x - PScale.X) ' Rif Coordiante pixel della finestra del sistema di coordinate di World space
        Return xRel / Eye + RectWorldSpace.Left
    End Function

    ''' <summary>
    ''' With window left 0, PEye.x 2 and PScale.X 5, world x 10 maps to pixel 25.
    ''' </summary>
    Public Function xToPix(ByVal x As Double) As Single
        Return (x - RectWorldSpace.Left) * PEye.x + PScale.X
    End Function

    ''' <summary>
    ''' Without inversion this equals Top + Bottom − ((y − PScale.Top) / Eye + Top), which flips the
    ''' axis. With Top 0, Bottom 100, PScale.Top 5 and Eye 2, pixel 185 gives world 10.
    ''' </summary>
    Public Function yPixToPt(ByVal y As Single) As Double
        If IsInverted = False Then
            Return RectWorldSpace.Top + (RectWorldSpace.Bottom - ((y - PScale.Top) / Eye + RectWorldSpace.Top))

        Else
            Return (y - PScale.Y) / Eye + RectWorldSpace.Y
        End If

    End Function

    ''' <summary>
    ''' Without inversion, world y grows upward: with Bottom 100, PEye.y 2 and PScale.Y 5, world 10
    ''' gives pixel 185. It uses PEye.y while yPixToPt uses Eye; SetViewPort makes the two equal.
    ''' </summary>
    Public Function yToPix(ByVal y As Double) As Single
        If IsInverted = False Then
            yToPix = (RectWorldSpace.Bottom - y) * PEye.y + PScale.Y

        Else
            yToPix = (y - RectWorldSpace.Top) * PEye.y + PScale.Y
        End If

    End Function

    ''' <summary>
    ''' The Single results are rounded into the Integer outputs.
    ''' </summary>
    Sub RealToPix(ByVal xUser As Double, ByVal yUser As Double, ByRef xPix As Integer, ByRef yPix As Integer)


        xPix = xToPix(xUser)
        yPix = yToPix(yUser)
    End Sub

    Function XYPixToRealCoord(ByVal x As Single, ByVal y As Single) As Coord

        XYPixToRealCoord.x = xPixToPt(x)
        XYPixToRealCoord.y = yPixToPt(y)
    End Function

    Function XYRealToPixCoord(ByVal x As Double, ByVal y As Double) As Coord

        XYRealToPixCoord.x = xToPix(x)
        XYRealToPixCoord.y = yToPix(y)
    End Function

    Function CoordPixCoordToReal(ByVal pix As Coord) As Coord


        CoordPixCoordToReal.x = xPixToPt(pix.x)
        CoordPixCoordToReal.y = yPixToPt(pix.y)

    End Function

    Function CoordRealToPixCoord(ByVal real As Coord) As Coord

        CoordRealToPixCoord.x = xToPix(real.x)
        CoordRealToPixCoord.y = yToPix(real.y)
    End Function

    Function CoordPixToRealPointF(ByVal p As Coord) As PointF


        Return New PointF(xPixToPt(p.x), yPixToPt(p.y))

    End Function

    Function CoordRealToPixPointF(ByVal p As Coord) As PointF


        Return New PointF(xToPix(p.x), yToPix(p.y))

    End Function
    Public Function XYRealToPixPointF(ByVal xReal As Double, ByVal yReal As Double) As PointF
        Return New PointF(xToPix(xReal), yToPix(yReal))
    End Function


    Public Function XYPixToRealPointF(ByVal xPix As Single, ByVal yPix As Single) As PointF
        Return New PointF(xPixToPt(xPix), yPixToPt(yPix))
    End Function


    ''' <summary>
    ''' Despite its name, this overload converts pixels to world coordinates. VB picks it whenever
    ''' both arguments are Single, while Double arguments select the world-to-pixel overload above.
    ''' </summary>
    Function XYRealToPixCoord(ByVal xPix As Single, ByVal yPix As Single) As Coord

        XYRealToPixCoord.x = xPixToPt(xPix)
        XYRealToPixCoord.y = yPixToPt(yPix)
    End Function

    ''' <summary>
    ''' Nothing yields a default Coord with every field zero; otherwise the world and pixel
    ''' coordinates are both copied.
    ''' </summary>
    Function GCadPointToCoord(ByVal p As GCadPoint) As Coord


        Dim c As Coord
        If p Is Nothing Then Return c
        c.x = p.x
        c.Xs = p.xPix
        c.y = p.y
        c.Ys = p.yPix
        Return c

    End Function

    ''' <summary>
    ''' Builds a Coord whose x and y are the screen fields Xs and Ys of c; its other fields keep
    ''' their defaults.
    ''' </summary>
    Function CoordSwap(ByVal c As Coord) As Coord
        CoordSwap.x = c.Xs
        CoordSwap.y = c.Ys
    End Function

    ''' <summary>
    ''' Only the world x and y are copied into the new point.
    ''' </summary>
    Function CoordToGCadPoint(ByVal c As Coord) As GCadPoint

        CoordToGCadPoint = New GCadPoint()
        CoordToGCadPoint.x = c.x
        CoordToGCadPoint.y = c.y
    End Function


End Class
End Namespace
