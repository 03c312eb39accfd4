' Models a linear, aligned or point dimension defined by two measured points P0 and P1 and a
' placement point P2, and renders it either on a GDI+ surface or into a DXF writer through one
' drawing path. Draw, Animate and ToDXT set up shared rendering state (gr for the screen, tmpDXF
' and tmpACAD for export) and then call DisegnaQuota. DisegnaQuota reads the three points through
' Vertex, converts them to pixels, draws extension and measure lines for the QuoteType, then
' delegates the value text to DisegnaTestoSuLinea and the end symbols to DrawFrecce and DrawF.
' DrawLine is the primitive that switches between the two outputs, so gr must be set before screen
' drawing and tmpDXF before export. Each render refreshes the bounding box cached in _rectangle.
Imports System.Math

Namespace DormeToCad.Objects


    ''' <summary>
    ''' Serializable so the dimension can be stored with the drawing; the rendering handles further
    ''' down are NonSerialized because they are only valid during one Draw or ToDXT call.
    ''' </summary>
    <Serializable()> _
Public Class GCadDim : Inherits GCadObjBase


#Region "Proprieta private"
        ''' <summary>
        ''' First measured end. AddDim reorders the input so that this is the left end, or the lower
        ''' end when both points share the same x.
        ''' </summary>
        Private _P0 As GCadPoint
        Private _P1 As GCadPoint
        Private _P2 As GCadPoint
        ''' <summary>
        ''' Offset added to the computed text insertion point in DisegnaTestoSuLinea, so the value
        ''' text can be moved away from its automatic position.
        ''' </summary>
        Private _SpostaTesto As GCadPoint
        ''' <summary>
        ''' Text height passed to DisegnaTestoSuLinea; when d is zero, Draw and Animate also derive
        ''' the symbol size from it as Height / 3.
        ''' </summary>
        Private _Height As Single
        ''' <summary>
        ''' Read only by the Vertex getter when it picks a default P2 for a horizontal or vertical
        ''' dimension.
        ''' </summary>
        Private _Delta As Single
        Private _Color As System.Drawing.Color
        ''' <summary>
        ''' Size in drawing units for the end symbols and for how far extension lines run past the
        ''' measure line; DisegnaQuota converts it to pixels.
        ''' </summary>
        Private _d As Single
        ''' <summary>
        ''' Label template; any "$AUTODIM" inside it is replaced with the measured length by
        ''' GetMisura, and any other text is shown unchanged.
        ''' </summary>
        Private _Text As String
        ''' <summary>
        ''' Pen width for every line drawn by DrawLine and DrawArc; Draw scales it temporarily when
        ''' rendering for print preview.
        ''' </summary>
        Private _Width As Single
        ''' <summary>
        ''' Selects the branch in DisegnaQuota and Quota2Linee: ELinear, EAligned, EPoint and EAngle
        ''' have drawing code; any other value draws only text and symbols.
        ''' </summary>
        Private _QuoteType As EnumQuoteType
        Private _SymbolType As EnumQuoteSymbol
        ''' <summary>
        ''' EP0, EP1 or EBoth decide which ends get a symbol; DisegnaQuota maps these to 1, 2 or 3
        ''' for DrawFrecce, and any other value draws none.
        ''' </summary>
        Private _DimSymbolPos As EnumSymbolPos
        Private _Font As Font
        Private _HeightLinesPix As Integer
        ''' <summary>
        ''' When True, DisegnaTestoSuLinea passes this flag to the GCadText it creates, and
        ''' DrawAligned returns before drawing its text.
        ''' </summary>
        Private _VectorFont As Boolean
        ''' <summary>
        ''' When True, DisegnaTestoSuLinea returns at once, so no value text is drawn on screen or
        ''' exported.
        ''' </summary>
        Private _HideText As Boolean
#End Region

#Region "Properties"

        Public Property P0() As GCadPoint
            Get
                Return _P0
            End Get
            Set(ByVal value As GCadPoint)
                _P0 = value
            End Set
        End Property

        Public Property P1() As GCadPoint
            Get
                Return _P1
            End Get
            Set(ByVal value As GCadPoint)
                _P1 = value
            End Set
        End Property

        ''' <summary>
        ''' rappresenta un punto che definisce la posizione del valore
        ''' della quota. Questo punto è posizionato sull'asse perpendicolare
        ''' alla retta che collega P0-P1.
        ''' </summary>
        ''' <value>GCadPoint</value>
        ''' <returns>GCadPoint</returns>
        Public Property P2() As GCadPoint
            Get
                Return _P2
            End Get
            Set(ByVal value As GCadPoint)
                _P2 = value
            End Set
        End Property

        Public Property SpostaTesto() As GCadPoint
            Get
                Return _SpostaTesto
            End Get
            Set(ByVal value As GCadPoint)
                _SpostaTesto = value
            End Set
        End Property

        Public Property Height() As Single
            Get
                Return _Height
            End Get
            Set(ByVal value As Single)
                _Height = value
            End Set
        End Property

        Public Property Delta() As Single
            Get
                Return _Delta
            End Get
            Set(ByVal value As Single)
                _Delta = value
            End Set
        End Property

        Public Property Color() As System.Drawing.Color
            Get
                Return _Color
            End Get
            Set(ByVal value As System.Drawing.Color)
                _Color = value
            End Set
        End Property

        ''' <summary>
        ''' Read by Draw, Animate, ToDXT and Quota2Linee as the symbol and overshoot size; a value
        ''' of 0 is replaced by Height / 3 for the duration of one draw.
        ''' </summary>
        Public Property d() As Single
            Get
                Return _d
            End Get
            Set(ByVal value As Single)
                _d = value
            End Set
        End Property

        ''' <summary>
        ''' May contain the "$AUTODIM" placeholder; Nothing yields an empty label.
        ''' </summary>
        Public Property Text() As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = value
            End Set
        End Property

        Public Property Width() As Single
            Get
                Return _Width
            End Get
            Set(ByVal value As Single)
                _Width = value
            End Set
        End Property

        Public Property QuoteType() As EnumQuoteType
            Get
                Return _QuoteType
            End Get
            Set(ByVal value As EnumQuoteType)
                _QuoteType = value
            End Set
        End Property

        Public Property SymbolType() As EnumQuoteSymbol
            Get
                Return _SymbolType
            End Get
            Set(ByVal value As EnumQuoteSymbol)
                _SymbolType = value
            End Set
        End Property

        Public Property DimSymbolPos() As EnumSymbolPos
            Get
                Return _DimSymbolPos
            End Get
            Set(ByVal value As EnumSymbolPos)
                _DimSymbolPos = value
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return _Font
            End Get
            Set(ByVal value As Font)
                _Font = value
            End Set
        End Property

        Public Property HeightLinesPix() As Integer
            Get
                Return _HeightLinesPix
            End Get
            Set(ByVal value As Integer)
                _HeightLinesPix = value
            End Set
        End Property

        Public Property VectorFont() As Boolean
            Get
                Return _VectorFont
            End Get
            Set(ByVal value As Boolean)
                _VectorFont = value
            End Set
        End Property

        Public Property HideText() As Boolean
            Get
                Return _HideText
            End Get
            Set(ByVal value As Boolean)
                _HideText = value
            End Set
        End Property

        ''' <summary>
        ''' Direction of P0 to P1 in degrees with y treated as pointing down. Example: P0 (0,0), P1
        ''' (10,0) gives ATan2(10, 0) = 90°, and -90 + 90 = 0; P1 (0,10) gives ATan2(0, -10) = 180°,
        ''' so the result is 90.
        ''' </summary>
        Public ReadOnly Property Angle() As Single
            Get
                Return -90.0F + Geometry.RadiansToDegree(ATan2(P1.x - P0.x, -P1.y + P0.y))
            End Get
        End Property

#End Region

#Region "Metodi pubblici"
        ''' <summary>
        ''' Builds a linear-style dimension from raw coordinates and the chosen QuoteType, resets
        ''' font settings from the current drawing and attaches that drawing as CAD.
        ''' </summary>
        Public Sub AddDim(ByVal x0 As Single, ByVal y0 As Single, ByVal x1 As Single, ByVal y1 As Single, _
                      ByVal x2 As Single, ByVal y2 As Single, ByVal QuoteType As EnumQuoteType, ByVal d As Single, _
                      ByVal TextHeight As Single, ByVal Angle As Single, ByVal Color As System.Drawing.Color, ByVal Width As Single)

            ' Fresh point objects are created, so the caller's earlier P0 and P1 are never changed
            ' by the swap below.
            _P0 = New GCadPoint
            _P1 = New GCadPoint
            Dim MyP As New GCadPoint
            _P0.x = x0
            _P0.y = y0
            _P1.x = x1
            _P1.y = y1
            _P2 = New GCadPoint
            _P2.x = x2
            _P2.y = y2

            ' riordino delle quote sempre da sx vero dx e dal basso verso l'alto
            If x0 = x1 Then
                If y1 < y0 Then
                    MyP = _P0
                    _P0 = _P1
                    _P1 = MyP
                End If
            Else
                If y0 = y1 Then
                    If x1 < x0 Then
                        MyP = _P0
                        _P0 = _P1
                        _P1 = MyP
                    End If
                Else
                    If x1 < x0 Then
                        MyP = _P0
                        _P0 = _P1
                        _P1 = MyP
                    End If
                End If
            End If

            _QuoteType = QuoteType
            _d = d
            _Color = Color
            _Height = TextHeight
            _Width = Width

            ' The font settings come from PubFun.dcTemp, which is also assigned as CAD right
            ' after.
            VectorFont = PubFun.dcTemp.FontDefaultVectorial
            Font = PubFun.dcTemp.FontDefault
            CAD = PubFun.dcTemp


        End Sub

        ''' <summary>
        ''' Like AddDim but always EAligned and without reordering: P0 and P1 keep the caller's
        ''' order, which matters to DisegnaQuota because the offset line is built from P1 minus P2.
        ''' </summary>
        Public Sub AddDimAligned(ByVal x0 As Single, ByVal y0 As Single, ByVal x1 As Single, ByVal y1 As Single, _
                                ByVal x2 As Single, ByVal y2 As Single, ByVal d As Single, _
                                ByVal TextHeight As Single, ByVal Color As System.Drawing.Color, ByVal mWidth As Single)

            _P0 = New GCadPoint
            _P1 = New GCadPoint
            _P2 = New GCadPoint
            Dim MyP As New GCadPoint

            _P0.x = x0
            _P0.y = y0

            _P1.x = x1
            _P1.y = y1

            _P2.x = x2
            _P2.y = y2

            QuoteType = EnumQuoteType.EAligned
            _d = d
            _Color = Color
            _Height = TextHeight
            _Width = mWidth
            ' CAD has to be assigned before the next two lines because they read the font defaults
            ' through it.
            CAD = PubFun.dcTemp
            Font = CAD.FontDefault
            VectorFont = CAD.FontDefaultVectorial

        End Sub

#End Region

#Region "Proprieta Private"
        ''' <summary>
        ''' Number of decimals GetMisura uses when it formats $AUTODIM; kept between 0 and 8 by the
        ''' Decimals setter.
        ''' </summary>
        Private decimalsToShow As Int16 = 2
        ''' <summary>
        ''' Backing field of HideDistanceLines; when True, DisegnaQuota replaces full extension
        ''' lines with short ticks, or with nothing when ShowDelimiters is False.
        ''' </summary>
        Private distanceLinesHide As Boolean = False
        Private _showDelimiters As Boolean
        ''' <summary>
        ''' Buffer that the Vertex getter reallocates with three elements on every read.
        ''' </summary>
        Private VV() As GCadPoint

        ''' <summary>
        ''' Cached bounding box in drawing units. Rectangle fills it only while it is all zero;
        ''' DisegnaQuota overwrites it on each ELinear or EAligned render.
        ''' </summary>
        Private _rectangle As RectangleF

        ''' <summary>
        ''' Target surface for screen drawing, set by Draw, Animate or DrawAligned; DrawLine,
        ''' DrawArc, DrawF and text measuring use it.
        ''' </summary>
        <NonSerialized()> Private gr As Graphics
        <NonSerialized()> Private p As Pen
        ''' <summary>
        ''' DXF writer, set only while ToDXT runs; DrawLine, DisegnaTestoSuLinea and DrawF write to
        ''' it when isDXF is True.
        ''' </summary>
        <NonSerialized()> Private tmpDXF As DXF
        ''' <summary>
        ''' Color code for the DXF entities, computed in ToDXT and passed with each exported line.
        ''' </summary>
        Private tmpACAD As Long
#End Region

#Region "Costruttori"
        ''' <summary>
        ''' Defaults: black, width 1, height 1, arrows at both ends and delimiters shown. The font
        ''' comes from the current drawing when one exists and is Segoe UI 12 otherwise, so
        ''' construction works without a drawing.
        ''' </summary>
        Public Sub New()

            MyBase.New(ClassEnum.EnumObjectType.EDim)
            HeightLinesPix = 10
            VV = New GCadPoint(0) {}
            _P0 = New GCadPoint
            _P1 = New GCadPoint
            _P2 = New GCadPoint
            SpostaTesto = New GCadPoint
            _Height = 1.0F
            _Color = System.Drawing.Color.Black
            _Width = 1.0F
            CAD = PubFun.dcTemp
            If (CAD IsNot Nothing) Then
                Font = CAD.FontDefault
            Else
                _Font = New Font("Segoe UI", 12)
            End If
            SymbolType = EnumQuoteSymbol.EArrow
            DimSymbolPos = EnumSymbolPos.EBoth
            ShowDelimiters = True
        End Sub

#End Region

#Region "Metodi di Disegno e Proprieta Private"

        ''' <summary>
        ''' Returns the cached bounds. Only when the cache is empty does it build the box of P0, P1
        ''' and P2. Example: P0 (0,0), P1 (10,0), P2 (4,5) gives X 0, Y 0, width 10, height 5. A box
        ''' that really sits at X = 0 with zero size is recomputed on every call.
        ''' </summary>
        Public Overrides Function Rectangle() As System.Drawing.RectangleF

            If _rectangle.Width = 0 AndAlso _rectangle.Height = 0 AndAlso _rectangle.X = 0 Then
                Dim nx1 As Single = Math.Min(Math.Min(P0.x, P1.x), P2.x)
                Dim ny1 As Single = Math.Min(Math.Min(P0.y, P1.y), P2.y)

                Dim nx2 As Single = Math.Max(Math.Max(P0.x, P1.x), P2.x)
                Dim ny2 As Single = Math.Max(Math.Max(P0.y, P1.y), P2.y)

                _rectangle = (New RectangleF(nx1, ny1, Math.Abs(nx2 - nx1), Math.Abs(ny2 - ny1)))
            End If
            Return _rectangle

        End Function

        ''' <summary>
        ''' Single line primitive for both outputs. On screen it takes pixel coordinates and draws
        ''' with a new pen of Color and Width, disposing the pen afterwards. For DXF the same pixel
        ''' values are converted to points with CAD.xPixToPt/yPixToPt, at z = 0, on LayerName with
        ''' color tmpACAD.
        ''' </summary>
        Private Sub DrawLine(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, _
                             Optional ByVal isDXF As Boolean = False)
            If Not isDXF Then
                p = New Pen(Color)
                p.Width = Width
                gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
                gr.DrawLine(p, x1, y1, x2, y2)
                p.Dispose()
            Else
                ' With an inverted y axis the converted y values are negated, so the exported
                ' geometry matches the drawing's orientation.
                If Not PubFun.IsInverted Then
                    tmpDXF.WriteLine_Renamed(CAD.xPixToPt(x1), CAD.yPixToPt(y1), 0, CAD.xPixToPt(x2), CAD.yPixToPt(y2), 0, _
                                 LayerName, tmpACAD)
                Else
                    tmpDXF.WriteLine_Renamed(CAD.xPixToPt(x1), -CAD.yPixToPt(y1), 0, CAD.xPixToPt(x2), -CAD.yPixToPt(y2), 0, _
                                 LayerName, tmpACAD)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Draws an arc whose bounding box is rad by rad with its corner at (x1, y1); an1 is the
        ''' start angle and an2 the sweep, in degrees, as GDI+ DrawArc expects.
        ''' </summary>
        Private Sub DrawArc(ByVal x1 As Integer, ByVal y1 As Integer, ByVal rad As Single, ByVal an1 As Single, ByVal an2 As Single)
            p = New Pen(Color)
            p.Width = Width
            gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
            gr.DrawArc(p, CSng(x1), CSng(y1), rad, rad, an1, an2)
            p.Dispose()
        End Sub
        ''' <summary>
        ''' Euclidean length of P0 to P1, computed in Double and returned as Single. Example: (0,0)
        ''' and (3,4) give 5.
        ''' </summary>
        Private Function Distance() As Single
            Dim X0 As Double = _P0.x
            Dim X1 As Double = _P1.x
            Dim Y0 As Double = _P0.y
            Dim Y1 As Double = _P1.y

            Return CSng(Sqrt((X1 - X0) ^ 2 + (Y1 - Y0) ^ 2))
        End Function

        ''' <summary>
        ''' Alternative aligned renderer: it offsets a copy of the P0-P1 line toward P2 and draws it
        ''' with arrow caps, extends witness lines past it by 8 pixels' worth of drawing units,
        ''' draws grips, and finally labels it with the formatted length.
        ''' </summary>
        Private Sub DrawAligned(Optional ByVal isDXF As Boolean = False)

            If (CAD.PrintPreview) Then
                gr = CAD.PrintGr
                ' In print preview the pen width is converted by dividing by the printer's
                ' horizontal DPI and multiplying by CAD.PrinterScaleUser.
                _Width = _Width / gr.DpiX * CAD.PrinterScaleUser
            Else
                gr = Graphics.FromImage(CAD.BMP)
            End If
            gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode

            Dim X0 As Double = (_P0.x)
            Dim X1 As Double = (_P1.x)
            Dim Xq As Double = If(_P2 IsNot Nothing, (_P2.x), Nothing)
            Dim Y0 As Double = (_P0.y)
            Dim Y1 As Double = (_P1.y)
            Dim Yq As Double = If(_P2 IsNot Nothing, (_P2.y), Nothing)

            Dim PZ As New Coord
            Dim Cnvs0 As Coord = Geometry.GCadPointToCoord(P0)
            Dim Cnvs1 As Coord = Geometry.GCadPointToCoord(P1)
            Dim CnvsQ As Coord = Geometry.GCadPointToCoord(P2)

            Dim glsm As Box

            glsm.Init()
            glsm.EvaluateCoord(Cnvs0)
            glsm.EvaluateCoord(Cnvs1)

            ' ----- calcolo la perpendicolare rispetto ala linea
            Dim PS As Int16 = MathModule.PointSide(Cnvs0, Cnvs1, CnvsQ)

            ' Inserita la grandezza dei bordi

            'vado a controllare il cambiamento della dimensione X o Y piu grande in 
            'modo da aggiustare il bordo della quota 
            If glsm.Width() > glsm.Height Then
                'In casa di una quota orizzonatle
                Y0 = Y0
            End If

            Dim l0 As Single
            Dim XM As Single
            Dim YM As Single
            l0 = Distance()
            XM = (X1 + X0) / 2
            YM = (Y1 + Y0) / 2

            Dim Q_a As Single
            Dim Q_V As Double

            ' definisce i lati piu corti della linea
            _d = Abs(_d)
            Q_V = 0
            Q_a = 0

            ' calcola le perpendicolari dei punti esterni rispetto alla linea
            PZ = MathModule.CalcPerpend(_P0.x, _P0.y, _P1.x, _P1.y, _P2.x, _P2.y)
            ' Offset distance is the gap from P2 to the PZ point that CalcPerpend returns; PS sets
            ' which side of the line the offset goes.
            Dim new_d As Double = MathModule.Distanza_Single(_P2.x, _P2.y, PZ.x, PZ.y)

            ' disegna un segmento parallelo che individua la posizione della quota
            Dim SL As New GCadLine
            SL.P0 = P0.Clone()
            SL.P1 = P1.Clone()
            Dim lg1 As GCadLine = SL.Offset(new_d * PS)

            ' linea con punte di freccia
            lg1.StartCap = Drawing2D.LineCap.ArrowAnchor
            lg1.EndCap = Drawing2D.LineCap.ArrowAnchor
            lg1.Draw()

            ' allunga le linee di qd
            Dim qdL As Double
            ' Length in drawing units that equals 8 pixels at the current zoom, used to extend
            ' both witness lines beyond the offset line.
            qdL = Math.Abs(BaseXPixToPt(8) - BaseXPixToPt(0))


            ' crea una linea allungata dal punto esterno 
            Cnvs0 = Geometry.GCadPointToCoord(P0)
            Cnvs1 = Geometry.GCadPointToCoord(lg1.P0)
            MathModule.RedimLine(Cnvs0, Cnvs1, qdL, 1)
            lg1.P0.x = Cnvs1.x
            lg1.P0.y = Cnvs1.y
            DrawLine(P0.xPix, P0.yPix, lg1.P0.xPix, lg1.P0.yPix, isDXF)

            Cnvs0 = Geometry.GCadPointToCoord(P1)
            Cnvs1 = Geometry.GCadPointToCoord(lg1.P1)
            MathModule.RedimLine(Cnvs0, Cnvs1, qdL, 1)
            lg1.P1.x = Cnvs1.x
            lg1.P1.y = Cnvs1.y
            DrawLine(P1.xPix, P1.yPix, lg1.P1.xPix, lg1.P1.yPix, isDXF)


            ' disegna il punto di grip
            If (Me.ShowGrips) Then
                For i As Integer = 0 To Me.Vertex.Length - 1
                    Me.Vertex(i).Width = 4.0F
                    Me.Vertex(i).Color = System.Drawing.Color.Black
                    Me.Vertex(i).DrawGrip()
                Next
            End If

            ' evidenzia i punti di posizione solo se selezionato nella quota
            If VectorFont OrElse HideText Then Exit Sub

            Dim Angolo_Quota As Single
            Dim str As String
            Dim GCT As GCadText
            Angolo_Quota = SL.LineAngle
            Q_a = Angolo_Quota


            ' Label value is the P0-P1 distance formatted by CAD.UT_Fmt with 4 as the second
            ' argument, appended to Text.
            str = CAD.UT_Fmt(l0, 4)


            GCT = New GCadText
            GCT.InsertPoint.x = _P2.x
            GCT.InsertPoint.y = _P2.y
            GCT.Height = Height
            GCT.Angle = Q_a
            GCT.Text = Text & str
            GCT.Font = Font
            GCT.Draw()

        End Sub

        ' VISUALIZZA QUOTA PER MODALITA' ANIMAZIONE
        Public Sub Animate(ByVal myGr As Graphics)

            gr = myGr
            ' forza la scomparsa del testo per rendere più scorrevole l'animazione
            HideText = True
            ' disegna la quota
            Dim d0 As Single = d
            If d = 0 Then
                d = Height / 3
            End If

            DisegnaQuota(d)
            d = d0
            HideText = False

        End Sub

        ''' <summary>
        ''' Screen or print rendering entry point. It saves Height, d and the pen width, picks the
        ''' target surface, draws through DisegnaQuota, then restores d and the width so the print
        ''' scaling never persists into the model.
        ''' </summary>
        Public Overrides Sub Draw()
            Dim ScreenH As Single = Height
            Dim ScreenD As Single = d
            Dim ScreenW As Single = _Width

            If (CAD.PrintPreview) Then
                gr = CAD.PrintGr
                _Width = _Width / gr.DpiX * CAD.PrinterScaleUser
                ' Height is scaled here but restored from ScreenH a few lines below before
                ' DisegnaQuota runs, so during drawing only the pen width carries the print
                ' scaling.
                Height = Height / gr.DpiX * CAD.PrinterScaleUser
            Else
                gr = Graphics.FromImage(CAD.BMP)
                gr.SmoothingMode = CAD.Cnvs.DrawSmoothingMode
            End If

            Height = ScreenH
            ' A zero d would give zero-size symbols, so a size of one third of the text height is
            ' used; for example, Height 6 gives d 2 for this draw.
            If d = 0 Then
                d = Height / 3
            End If

            DisegnaQuota(d)
            d = ScreenD
            _Width = ScreenW

            ' disegna il punto di grip
            If (Me.ShowGrips) Then
                ' Vertex returns fresh clones, so setting Width and Color here only styles the
                ' grip markers and leaves P0, P1 and P2 unchanged.
                Dim grips() As GCadPoint = Me.Vertex
                For i As Integer = 0 To grips.Length - 1
                    grips(i).Width = 4.0F
                    grips(i).Color = System.Drawing.Color.Black
                    grips(i).DrawGrip()
                Next
            End If

            If (CAD.DebugOn) Then Me.DrawPerimeter(gr)
            ' The surface is disposed only when it was created from CAD.BMP in this call; the
            ' print surface comes from CAD.PrintGr and is left open for later drawing.
            If Not CAD.PrintPreview Then gr.Dispose()
        End Sub


        ''' <summary>
        ''' Debug aid: draws the cached bounds, converted to pixels, as a dashed 3-pixel
        ''' cornflower-blue outline.
        ''' </summary>
        Private Sub DrawPerimeter(ByVal gr As Graphics)
            Dim rct As RectangleF = Rectangle()

            Dim p1 As New PointF(CAD.xToPix(rct.X), CAD.yToPix(rct.Y))
            Dim p2 As New PointF(CAD.xToPix(rct.X + rct.Width), CAD.yToPix(rct.Y))
            Dim p3 As New PointF(CAD.xToPix(rct.X + rct.Width), CAD.yToPix(rct.Y + rct.Height))
            Dim p4 As New PointF(CAD.xToPix(rct.X), CAD.yToPix(rct.Y + rct.Height))

            Using drawPen As New Pen(Color.CornflowerBlue, 3)
                drawPen.DashStyle = Drawing2D.DashStyle.Dash
                gr.DrawLine(drawPen, p1, p2)
                gr.DrawLine(drawPen, p2, p3)
                gr.DrawLine(drawPen, p3, p4)
                gr.DrawLine(drawPen, p4, p1)
            End Using

        End Sub
        ''' <summary>
        ''' A dimension has no interior, so it always reports that it is not filled.
        ''' </summary>
        Protected Overrides Function IsFilled() As Boolean

            Return False

        End Function

        ''' <summary>
        ''' Returns the dimension's three lines as flat point pairs in real coordinates. Index 0 is
        ''' never written by Q2LAddLine, so ELinear and EAligned yield 7 entries with pairs at 1-2,
        ''' 3-4 and 5-6, and other types return three unset entries.
        ''' </summary>
        Public Function Quota2Linee() As Coord()
            Dim A0 As Coord
            Dim A1 As Coord
            Dim A2 As Coord
            Dim P0 As Coord
            Dim P1 As Coord
            Dim PCD As Coord
            Dim PCD1 As Coord
            Dim dy As Single
            Dim dx As Single
            Dim d_dim As Single
            Dim QuotaType As EnumQuoteType
            Dim V(0 To 2) As Coord
            Dim nV As Integer
            nV = 0
            d_dim = d

            Dim ipsi As Integer = Vertex.Length

            A0 = CAD.GCadPointToCoord(Vertex(0))
            A1 = CAD.GCadPointToCoord(Vertex(1))
            A2 = CAD.GCadPointToCoord(Vertex(2))

            QuotaType = QuoteType

            Select Case QuotaType
                Case EnumQuoteType.ELinear
                    ' Horizontal layout is chosen when P2's x lies between the two ends,
                    ' inclusive. Example with d = 1: A0 (0,0), A1 (10,0), A2 (4,5) gives
                    ' extensions from (0,0) to (0,6) and from (10,0) to (10,6), and the measure
                    ' line from (0,5) to (10,5).
                    If (A2.x >= A0.x AndAlso A2.x <= A1.x) OrElse (A2.x >= A1.x AndAlso A2.x <= A0.x) Then
                        ' quota orizzontale
                        If A0.y < A2.y Then
                            dy = d_dim
                        Else
                            dy = -d_dim
                        End If
                        P0 = A0
                        P1.x = A0.x
                        P1.y = A2.y + dy
                        Call Q2LAddLine(P0, P1, V, nV)

                        If A1.y < A2.y Then
                            dy = d_dim
                        Else
                            dy = -d_dim
                        End If
                        P0 = A1
                        P1.x = A1.x
                        P1.y = A2.y + dy
                        Call Q2LAddLine(P0, P1, V, nV)

                        P0.x = A0.x
                        P0.y = A2.y
                        P1.x = A1.x
                        P1.y = A2.y
                        Call Q2LAddLine(P0, P1, V, nV)
                    Else
                        ' quota verticale
                        If A0.x > A2.x Then
                            dx = d_dim
                        Else
                            dx = -d_dim
                        End If
                        P0 = A0
                        P1.x = A2.x - dx
                        P1.y = A0.y
                        Call Q2LAddLine(P0, P1, V, nV)
                        If A1.x > A2.x Then
                            dx = d_dim
                        Else
                            dx = -d_dim
                        End If
                        P0 = A1
                        P1.x = A2.x - dx
                        P1.y = A1.y
                        Call Q2LAddLine(P0, P1, V, nV)

                        P0.x = A2.x
                        P0.y = A0.y
                        P1.x = A2.x
                        P1.y = A1.y
                        Call Q2LAddLine(P0, P1, V, nV)
                    End If

                Case EnumQuoteType.EAligned
                    ' quota parallela

                    dx = A1.x - A2.x
                    dy = A1.y - A2.y
                    ' controlla il lato della quota
                    PCD = MathModule.CalcPerpend(A0.x - dx, A0.y - dy, A1.x - dx, A1.y - dy, A0.x, A0.y)
                    ' controlla il lato della quota
                    PCD1 = MathModule.CalcPerpend(A0.x - dx, A0.y - dy, A1.x - dx, A1.y - dy, A1.x, A1.y)

                    P0 = A0
                    P1 = PCD
                    Call Q2LAddLine(P0, P1, V, nV)

                    P0 = A1
                    P1 = PCD1
                    Call Q2LAddLine(P0, P1, V, nV)

                    ' questa è la linea da aggiustare
                    P0 = PCD
                    P1 = PCD1
                    Call Q2LAddLine(P0, P1, V, nV)

                Case EnumQuoteType.EDiameter

            End Select

            Return V

        End Function

        ''' <summary>
        ''' Grows V by two slots and stores the pair at the new top: starting from n = 0, successive
        ''' calls write V(1) and V(2), then V(3) and V(4), then V(5) and V(6). n is ByRef so the
        ''' caller's count follows the array size.
        ''' </summary>
        Private Sub Q2LAddLine(ByVal A1 As Coord, ByVal A2 As Coord, ByRef V() As Coord, ByRef n As Integer)
            n = n + 2
            ReDim Preserve V(0 To n)
            V(n - 1) = A1
            V(n) = A2
        End Sub

        ''' <summary>
        ''' Exports the dimension to DXF through the same DisegnaQuota path with isDXF set. tmpDXF
        ''' and tmpACAD are set first because DrawLine, DrawF and DisegnaTestoSuLinea read them, and
        ''' tmpDXF is cleared afterwards. In this class's export path gr is never read.
        ''' </summary>
        Public Overrides Sub ToDXT(ByRef DXFTarget As DXF)
            Dim iColor As Long = 0

            ' gestisce i formati stringa e numerico
            tmpDXF = DXFTarget

            ' imposta il formato colori classico acad
            If ColorByLayer Then
                iColor = 0
            Else
                iColor = ClassDXF2.RGBToAcad(Color)
            End If

            tmpACAD = iColor
            DisegnaQuota(d, True)
            tmpDXF = Nothing
        End Sub

#End Region

#Region "OnGrip"
        ''' <summary>
        ''' Checks each vertex grip in P0, P1, P2 order and returns the first valid hit tagged with
        ''' this object's ID and the vertex index (0 to 2). When grips are off it returns a default
        ''' GripResult; on a miss, the last vertex's result is returned.
        ''' </summary>
        Public Overrides Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult
            Dim res As GripResult

            If (Me.ShowGrips) Then
                For i As Integer = 0 To Me.Vertex.Length - 1
                    ' Vertex returns new clones on every read, so enabling ShowGrips here affects
                    ' only the clone being tested.
                    Me.Vertex(i).ShowGrips = True
                    res = Me.Vertex(i).OnGrip(x, y)
                    If (res.Valid) Then
                        res.ObjID = Me.ID
                        res.VertIdx = i
                        Return res
                    End If
                Next
            End If

            Return res
        End Function
#End Region

#Region "Overrides Properties"

        ''' <summary>
        ''' Returns clones of P0, P1 and P2 in a new three-element array. When P2 is still at (0,0),
        ''' the getter first writes a default placement into P2 itself, so reading Vertex can change
        ''' the model.
        ''' </summary>
        Public Overrides ReadOnly Property Vertex() As GCadPoint()
            Get
                ReDim VV(2)
                VV(0) = CType(P0.Clone(), GCadPoint)
                VV(1) = CType(P1.Clone(), GCadPoint)

                Dim flagParallelo As Boolean

                ' gestisce il grip del punto installazione
                If P2.x = 0 AndAlso P2.y = 0 Then
                    ' Inserisce la quota nella posizione prevista
                    If P0.x = P1.x Then
                        ' retta verticale
                        flagParallelo = True
                        If Delta = 0 Then
                            If P0.x < P1.x Then
                                P2.x = P0.x  ' linee guida verticali
                            Else
                                P2.x = P1.x  ' linee guida verticali
                            End If
                        Else
                            P2.x = P0.x  ' linee guida verticali
                        End If
                    End If
                    If P0.y = P1.y Then
                        ' retta orizontale
                        flagParallelo = True
                        If Delta = 0 Then
                            If P0.y < P1.y Then
                                P2.y = P0.y
                            Else
                                P2.y = P1.y
                            End If
                        Else
                            P2.y = P0.y
                        End If
                    End If
                    If flagParallelo = False Then
                        ' Gestione quote puntuali
                        'vado a porre P2 sulla posizione del cursore piu recente altrimenti non prendeva effetto nessuna posizione
                        P2.x = P1.x
                        P2.y = P1.y

                        Dim PPerp As Coord = MathModule.CalcPerpend(P0.x, P0.y, P1.x, P1.y, P2.x, P2.y)
                        Dim MidLine As GCadLine = New GCadLine()
                        MidLine.P0 = P0
                        MidLine.P1 = P1
                        P2 = MidLine.MidLine

                    End If
                End If

                VV(2) = CType(P2.Clone(), GCadPoint)
                Return VV
            End Get
        End Property

        ''' <summary>
        ''' Drops the unused index 0 from Quota2Linee's result. Example: 7 entries give 6 perimeter
        ''' points, copied from entries 1 to 6 as Single values; a type without lines gives 2 points
        ''' taken from unset entries.
        ''' </summary>
        Public Overrides ReadOnly Property PerimeterPoits() As GCadPoint()
            Get
                Dim V() As Coord = Quota2Linee()

                Dim pp(0 To V.Length - 2) As GCadPoint
                For i As Int32 = 0 To V.Length - 2
                    pp(i) = New GCadPoint
                    pp(i).x = CType(V(i + 1).x, Single)
                    pp(i).y = CType(V(i + 1).y, Single)
                Next

                Return pp
            End Get
        End Property
#End Region

#Region "Proprieta"

        ''' <summary>
        ''' Quantità di numeri decimali della quota (0-8)
        ''' 0.00 -> 2
        ''' </summary>
        Public Property Decimals() As Int16
            Get
                Return decimalsToShow
            End Get
            Set(ByVal value As Int16)
                If (value < 0 OrElse value > 8) Then Throw New ArgumentException("Decimals must be >-1 and <9")
                decimalsToShow = value
            End Set
        End Property

        ''' <summary>
        ''' Nasconde le linee di distanza
        ''' Solo dopo ::HeightLinesPix
        ''' </summary>
        Public Property HideDistanceLines() As Boolean
            Get
                Return Me.distanceLinesHide
            End Get

            Set(ByVal value As Boolean)
                Me.distanceLinesHide = value
            End Set
        End Property

#End Region


        ''' <summary>
        ''' Core renderer used by Draw, Animate and ToDXT. The symbol size comes from the property
        ''' d, not from the xPoints argument. Lines are drawn in pixel coordinates, while the
        ''' bounds, text anchors and symbol positions are computed in real coordinates and converted
        ''' later.
        ''' </summary>
        Public Sub DisegnaQuota(ByVal xPoints As Single, Optional ByVal isDXF As Boolean = False)
            ' inizializzazioni
            Dim QuotaType As EnumQuoteType = Me.QuoteType
            Dim d_dim As Single = d
            Dim theStyle As EnumQuoteSymbol = SymbolType
            Dim Q_b As Single
            Dim Q_c As Single
            Dim Q_d As Single
            Dim QuotaSymPos As EnumSymbolPos = DimSymbolPos
            Dim Q_l As Single
            Dim QuotaHeight As Single = Height
            Dim a_Quota As Single
            Dim size As Single


            Dim Cnvs0 As New Coord
            Dim Cnvs1 As New Coord
            Dim CnvsQ As New Coord
            Dim Cnvs0Pix As Coord
            Dim Cnvs1Pix As Coord
            Dim CnvsQPix As Coord

            ' Symbol size is d in pixels at the current zoom. Anything below 1 pixel, including a
            ' negative result, becomes 3 pixels so the ticks stay visible; for example, a d that
            ' maps to 0.4 pixels draws with 3.
            size = (CAD.xToPix(d_dim) - CAD.xToPix(0))

            ' scongiura problemi di rimpicciolimento eccessivo dei tick
            If (size < 1) Then size = 3


            ' Points are read through Vertex, so a P2 still at (0,0) is given its default
            ' placement before drawing.
            Cnvs0 = Geometry.GCadPointToCoord(Vertex(0))
            Cnvs1 = Geometry.GCadPointToCoord(Vertex(1))
            CnvsQ = Geometry.GCadPointToCoord(Vertex(2))

            Cnvs0Pix = CAD.CoordRealToPixCoord(Cnvs0)
            Cnvs1Pix = CAD.CoordRealToPixCoord(Cnvs1)
            CnvsQPix = CAD.CoordRealToPixCoord(CnvsQ)


            Dim PQQ1 As Coord
            Dim PQQ2 As Coord

            Dim PS As PointF
            Dim PE As PointF
            Dim Q_Distance As Single

            Select Case (QuotaType)


                Case EnumQuoteType.ELinear

                    ' Disegna le due linee perpendicolari ai punti di inizio e fine
                    If (CnvsQPix.x >= Cnvs0Pix.x AndAlso CnvsQPix.x <= Cnvs1Pix.x) OrElse (CnvsQPix.x >= Cnvs1Pix.x AndAlso CnvsQPix.x <= Cnvs0Pix.x) Then

                        ' DISEGNA QUOTA ORIZZONTALE

                        If Cnvs0Pix.y < CnvsQPix.y Then
                            Q_d = size
                        Else
                            Q_d = -size
                        End If


                        ' Disegna la prima linea E controlla la modalità Nascondi con distanza
                        If Not Me.distanceLinesHide Then
                            DrawLine(CSng(Cnvs0Pix.x), CSng(Cnvs0Pix.y), CSng(Cnvs0Pix.x), CSng(CnvsQPix.y + Q_d), isDXF)
                        ElseIf Me.ShowDelimiters Then
                            DrawLine(CSng(Cnvs0Pix.x), CSng(CnvsQPix.y - Q_d), CSng(Cnvs0Pix.x), CSng(CnvsQPix.y + Q_d), _
                                     isDXF)
                        End If


                        If Cnvs1Pix.y < CnvsQPix.y Then
                            Q_d = size
                        Else
                            Q_d = -size
                        End If


                        If Not Me.distanceLinesHide Then
                            DrawLine(CSng(Cnvs1Pix.x), CSng(Cnvs1Pix.y), CSng(Cnvs1Pix.x), CSng(CnvsQPix.y + Q_d), isDXF)
                        ElseIf Me.ShowDelimiters Then
                            DrawLine(CSng(Cnvs1Pix.x), CSng(CnvsQPix.y - Q_d), CSng(Cnvs1Pix.x), CSng(CnvsQPix.y + Q_d), _
                                     isDXF)
                        End If

                        ' Disegna la linea di misura
                        DrawLine(CSng(Cnvs0Pix.x), CSng(CnvsQPix.y), CSng(Cnvs1Pix.x), CSng(CnvsQPix.y), isDXF)

                        ' The measured value is the horizontal span between the ends taken at P2's
                        ' y; PQQ1 and PQQ2 are where the label and end symbols go.
                        Q_Distance = CSng(MathModule.Dist(Cnvs0.x, CnvsQ.y, Cnvs1.x, CnvsQ.y))
                        PQQ1.x = Cnvs0.x
                        PQQ1.y = CnvsQ.y
                        PQQ2.x = Cnvs1.x
                        PQQ2.y = CnvsQ.y

                        ' definisce il rettangolo col perimetro
                        PE = New PointF(CSng(Cnvs0.x), CSng(Cnvs0.y))
                        PS = New PointF(CSng(Cnvs0.x), CSng(Cnvs0.y))

                        '  Imposta i punti collimati con il margine
                        If Cnvs1.x < PS.X Then
                            PS.X = CSng(Cnvs1.x)
                        End If
                        If CnvsQ.x < PS.X Then
                            PS.X = CSng(CnvsQ.x)
                        End If
                        If Cnvs1.y < PS.Y Then
                            PS.Y = CSng(Cnvs1.y)
                        End If
                        If CnvsQ.y < PS.Y Then
                            PS.Y = CSng(CnvsQ.y)
                        End If
                        If Cnvs1.x > PE.X Then
                            PE.X = CSng(Cnvs1.x)
                        End If
                        If CnvsQ.x > PE.X Then
                            PE.X = CSng(CnvsQ.x)
                        End If
                        If Cnvs1.y > PE.Y Then
                            PE.Y = CSng(Cnvs1.y)
                        End If
                        If CnvsQ.y > PE.Y Then
                            PE.Y = CSng(CnvsQ.y)
                        End If

                        ' Creo rettangolo perimetro
                        _rectangle = New RectangleF(PS.X, PS.Y, Q_Distance, _
                                                      MathModule.Distanza_Single(0, _
                                                        PS.Y, _
                                                        0, _
                                                        PE.Y))

                    Else

                        ' DISEGNA QUOTA VERTICALE

                        If Cnvs0Pix.x > CnvsQPix.x Then
                            Q_d = size
                        Else
                            Q_d = -size
                        End If
                        If Not Me.distanceLinesHide Then
                            DrawLine(CSng(Cnvs0Pix.x), CSng(Cnvs0Pix.y), CSng(CnvsQPix.x - Q_d), CSng(Cnvs0Pix.y), isDXF)
                        ElseIf Me.ShowDelimiters Then
                            DrawLine(CSng(CnvsQPix.x + Q_d), CSng(Cnvs0Pix.y), CSng(CnvsQPix.x - Q_d), CSng(Cnvs0Pix.y), _
                                     isDXF)
                        End If

                        If Cnvs1Pix.x > CnvsQPix.x Then
                            Q_d = size
                        Else
                            Q_d = -size
                        End If

                        If Not Me.distanceLinesHide Then
                            DrawLine(CSng(Cnvs1Pix.x), CSng(Cnvs1Pix.y), CSng(CnvsQPix.x - Q_d), CSng(Cnvs1Pix.y), isDXF)
                        ElseIf Me.ShowDelimiters Then
                            DrawLine(CSng(CnvsQPix.x + Q_d), CSng(Cnvs1Pix.y), CSng(CnvsQPix.x - Q_d), CSng(Cnvs1Pix.y), _
                                     isDXF)
                        End If

                        ' Disegna la linea di misura
                        DrawLine(CSng(CnvsQPix.x), CSng(Cnvs0Pix.y), CSng(CnvsQPix.x), CSng(Cnvs1Pix.y), isDXF)

                        ' The vertical span between the ends, taken at P2's x, is the measured
                        ' value.
                        Q_Distance = CSng(MathModule.Dist(CnvsQ.x, Cnvs0.y, CnvsQ.x, Cnvs1.y))
                        PQQ1.x = CnvsQ.x
                        PQQ1.y = Cnvs0.y
                        PQQ2.x = CnvsQ.x
                        PQQ2.y = Cnvs1.y

                        ' definisce il rettangolo col perimetro
                        PE = New PointF(CSng(Cnvs0.x), CSng(Cnvs0.y))
                        PS = New PointF(CSng(Cnvs0.x), CSng(Cnvs0.y))

                        '  Imposta i punti collimati con il margine
                        If Cnvs1.x < PS.X Then
                            PS.X = CSng(Cnvs1.x)
                        End If
                        If CnvsQ.x < PS.X Then
                            PS.X = CSng(CnvsQ.x)
                        End If
                        If Cnvs1.y < PS.Y Then
                            PS.Y = CSng(Cnvs1.y)
                        End If
                        If CnvsQ.y < PS.Y Then
                            PS.Y = CSng(CnvsQ.y)
                        End If
                        If Cnvs1.x > PE.X Then
                            PE.X = CSng(Cnvs1.x)
                        End If
                        If CnvsQ.x > PE.X Then
                            PE.X = CSng(CnvsQ.x)
                        End If
                        If Cnvs1.y > PE.Y Then
                            PE.Y = CSng(Cnvs1.y)
                        End If
                        If CnvsQ.y > PE.Y Then
                            PE.Y = CSng(CnvsQ.y)
                        End If

                        ' Creo rettangolo perimetro

                        _rectangle = New RectangleF(PS.X, PS.Y, MathModule.Distanza_Single(PS.X, 0, PE.X, 0), Q_Distance)

                    End If


                Case EnumQuoteType.EAligned

                    ' DISEGNA QUOTA INCLINATA (ALIGNED)

                    ' determina x e y dei punti esterni
                    Q_b = Cnvs1.x - CnvsQ.x
                    Q_c = Cnvs1.y - CnvsQ.y

                    ' determina le perpendicolari
                    PQQ1 = MathModule.CalcPerpend(Cnvs0.x - Q_b, Cnvs0.y - Q_c, Cnvs1.x - Q_b, Cnvs1.y - Q_c, Cnvs0.x, Cnvs0.y)
                    PQQ2 = MathModule.CalcPerpend(Cnvs0.x - Q_b, Cnvs0.y - Q_c, Cnvs1.x - Q_b, Cnvs1.y - Q_c, Cnvs1.x, Cnvs1.y)

                    Dim pQQ1nPix As Coord
                    Dim pQQ2nPix As Coord

                    Q_Distance = CSng(MathModule.Dist(Cnvs0.x, Cnvs0.y, Cnvs1.x, Cnvs1.y))


                    Dim PQQ1_ As New Coord() With {.x = PQQ1.x, .y = PQQ1.y}
                    Dim PQQ2_ As New Coord() With {.x = PQQ2.x, .y = PQQ2.y}


                    pQQ1nPix = CAD.CoordRealToPixCoord(PQQ1)
                    pQQ2nPix = CAD.CoordRealToPixCoord(PQQ2)

                    If Not Me.distanceLinesHide Then
                        ' disegna le perpendicolari

                        DrawLine(CSng(Cnvs0Pix.x), CSng(Cnvs0Pix.y), CSng(pQQ1nPix.x), CSng(pQQ1nPix.y), isDXF)
                        DrawLine(CSng(Cnvs1Pix.x), CSng(Cnvs1Pix.y), CSng(pQQ2nPix.x), CSng(pQQ2nPix.y), isDXF)
                    Else
                        If Me.ShowDelimiters Then
                            Q_d = Math.Abs(size)
                            ' For a sloped line, each tick runs along the measure line's
                            ' perpendicular with half-length Q_d: dPerp is the negative reciprocal
                            ' of the pixel slope, and d is scaled so that (d, dPerp·d) has length
                            ' Q_d. Example: slope 1 and Q_d 5 give dPerp -1, dTemp 12.5 and d ≈
                            ' 3.54.
                            If Cnvs1Pix.y <> Cnvs0Pix.y AndAlso Cnvs1Pix.x <> Cnvs0Pix.x Then
                                Dim dPerp As Single = -1 / ((Cnvs1Pix.y - Cnvs0Pix.y) / (Cnvs1Pix.x - Cnvs0Pix.x))
                                Dim dTemp As Single = Q_d * Q_d / (1 + dPerp * dPerp)
                                If dTemp > 0 Then
                                    ' Within this block, d is a local half-offset and hides the
                                    ' property of the same name.
                                    Dim d As Single = CSng(Sqrt(CType(dTemp, Double)))
                                    Dim toAdd1 As Coord = Nothing
                                    toAdd1.x = +d
                                    toAdd1.y = dPerp * d

                                    Dim toAdd2 As Coord = Nothing
                                    toAdd2.x = -d
                                    toAdd2.y = -dPerp * d

                                    DrawLine(CSng(toAdd1.x + pQQ1nPix.x), CSng(toAdd1.y + pQQ1nPix.y), _
                                             CSng(toAdd2.x + pQQ1nPix.x), CSng(toAdd2.y + pQQ1nPix.y), isDXF)
                                    DrawLine(CSng(toAdd1.x + pQQ2nPix.x), CSng(toAdd1.y + pQQ2nPix.y), _
                                             CSng(toAdd2.x + pQQ2nPix.x), CSng(toAdd2.y + pQQ2nPix.y), isDXF)
                                End If
                            Else
                                ' An exactly horizontal measure line gets vertical ticks, and an
                                ' exactly vertical one gets horizontal ticks, which avoids
                                ' dividing by a zero run or a zero slope.
                                If Cnvs1Pix.y = Cnvs0Pix.y Then
                                    DrawLine(CSng(pQQ1nPix.x), CSng(pQQ1nPix.y - Q_d), CSng(pQQ1nPix.x), _
                                             CSng(pQQ1nPix.y + Q_d), isDXF)
                                    DrawLine(CSng(pQQ2nPix.x), CSng(pQQ2nPix.y - Q_d), CSng(pQQ2nPix.x), _
                                             CSng(pQQ2nPix.y + Q_d), isDXF)
                                Else
                                    DrawLine(CSng(pQQ1nPix.x - Q_d), CSng(pQQ1nPix.y), CSng(pQQ1nPix.x + Q_d), _
                                             CSng(pQQ1nPix.y), isDXF)
                                    DrawLine(CSng(pQQ2nPix.x - Q_d), CSng(pQQ2nPix.y), CSng(pQQ2nPix.x + Q_d), _
                                             CSng(pQQ2nPix.y), isDXF)
                                End If
                            End If
                        End If

                    End If

                    ' disegna la linea
                    DrawLine(CSng(pQQ1nPix.x), CSng(pQQ1nPix.y), CSng(pQQ2nPix.x), CSng(pQQ2nPix.y), isDXF)

                    ' definisce il rettangolo del perimetro
                    PQQ1 = PQQ1_
                    PQQ2 = PQQ2_


                    ' The bounds cover both measured points and both ends of the measure line, in
                    ' real units.
                    Dim X0 As Single = CSng(Cnvs0.x)
                    Dim X1 As Single = CSng(Cnvs0.x)
                    Dim Y0 As Single = CSng(Cnvs0.y)
                    Dim Y1 As Single = CSng(Cnvs0.y)
                    If Cnvs1.x < X0 Then X0 = Cnvs1.x
                    If PQQ1.x < X0 Then X0 = PQQ1.x
                    If PQQ2.x < X0 Then X0 = PQQ2.x

                    If Cnvs1.x > X1 Then X1 = Cnvs1.x
                    If PQQ1.x > X1 Then X1 = PQQ1.x
                    If PQQ2.x > X1 Then X1 = PQQ2.x

                    If Cnvs1.y < Y0 Then Y0 = Cnvs1.y
                    If PQQ1.y < Y0 Then Y0 = PQQ1.y
                    If PQQ2.y < Y0 Then Y0 = PQQ2.y

                    If Cnvs1.y > Y1 Then Y1 = Cnvs1.y
                    If PQQ1.y > Y1 Then Y1 = PQQ1.y
                    If PQQ2.y > Y1 Then Y1 = PQQ2.y

                    ' creo rettangolo perimetro
                    _rectangle = New RectangleF(X0, Y0, MathModule.Distanza_Single(X0, 0, X1, 0), MathModule.Distanza_Single(0, Y0, 0, Y1))


                ' Leader-style dimension: a line from P0 to P1, then a second line from P1 to P2,
                ' with the label placed between P1 and P2. Q_Distance stays 0, so any $AUTODIM
                ' shows zero.
                Case EnumQuoteType.EPoint

                    ' QUOTA SEMPLICE  senza linee verticali
                    DrawLine(CSng(Cnvs0Pix.x), CSng(Cnvs0Pix.y), CSng(Cnvs1Pix.x), CSng(Cnvs1Pix.y), isDXF)
                    DrawLine(CSng(Cnvs1Pix.x), CSng(Cnvs1Pix.y), CSng(CnvsQPix.x), CSng(CnvsQPix.y), isDXF)

                    ' Determina le coordinate del testo
                    PQQ1 = Cnvs1
                    PQQ2 = CnvsQ

                Case EnumQuoteType.EAngle
                    Stop
                    a_Quota = MathModule.CAngolo(Cnvs0Pix, Cnvs1Pix, CnvsQPix)
                    Q_l = CSng(MathModule.Dist(Cnvs1Pix.x, Cnvs1Pix.y, CnvsQPix.x, CnvsQPix.y))
                    ' Disegna la linea di misura
                    DrawLine(CSng(Cnvs1Pix.x), CSng(Cnvs1Pix.y), CSng(CnvsQPix.x), CSng(CnvsQPix.y), isDXF)


            End Select

            ' aggiunge il testo sopra ValueLine
            DisegnaTestoSuLinea(GetMisura(Q_Distance), PQQ1, PQQ2, QuotaHeight, isDXF)

            ' la distinzione delle frecce
            If QuotaType <> EnumQuoteType.EPoint Then
                ' Maps DimSymbolPos to DrawFrecce's end selector: 1 is the first end only, 2 the
                ' second only, 3 both, and 0 draws nothing.
                Dim tH As Integer = 0
                If (QuotaSymPos = EnumSymbolPos.EBoth) Then tH = 3
                If (QuotaSymPos = EnumSymbolPos.EP0) Then tH = 1
                If (QuotaSymPos = EnumSymbolPos.EP1) Then tH = 2
                If tH > 0 Then DrawFrecce(PQQ1, PQQ2, tH, theStyle, d_dim, isDXF)
            Else
                ' Point dimensions get a single symbol at P0, oriented along the P0-P1 leader.
                DrawFrecce(Cnvs0, Cnvs1, 1, theStyle, d_dim, isDXF)
            End If

        End Sub

        ''' <summary>
        ''' Produces the label text. "$AUTODIM" becomes the value rounded and padded to
        ''' decimalsToShow places, with any comma turned into a dot so the decimal separator is the
        ''' same in every culture. Example: Text "L=$AUTODIM", size 3.14159, 2 decimals gives
        ''' "L=3.14".
        ''' </summary>
        Private Function GetMisura(ByVal size As Double) As String
            If Text Is Nothing Then Return ""
            If Text.Contains("$AUTODIM") Then
                Return Text.Replace("$AUTODIM", Math.Round(size, decimalsToShow).ToString("0." & StrDup(decimalsToShow, "0")).Replace(",", "."))
            Else
                Return Text
            End If
        End Function

        ''' <summary>
        ''' Places the label centred on the segment P1-P2 and parallel to it, then draws it or
        ''' exports it. The width comes from measuring the text on gr in a font Th pixels high; for
        ''' DXF the width is taken as 0.
        ''' </summary>
        Private Sub DisegnaTestoSuLinea(ByVal Testo As String, ByVal P1 As Coord, ByVal P2 As Coord, ByVal Th As Single, Optional ByVal isDXF As Boolean = False)
            If HideText Then Exit Sub
            Dim Fnt As New Font(Font.Name, Th, FontStyle.Regular, GraphicsUnit.Pixel)
            Dim sz As SizeF
            If Not isDXF Then
                sz = gr.MeasureString(Testo, Fnt)
            Else
                sz = New SizeF(0, 0)
            End If
            Fnt.Dispose()

            Dim h As Double = Th
            Dim w As Double = sz.Width
            Dim L0 As Coord, L1 As Coord, A As Double, B As Double, X As Double, Y As Double
            Dim an As Single, Lt As Coord
            Dim cs As Coord
            Dim ce As Coord
            ' Horizontal segment: the start is the midpoint moved back by half the text width.
            ' Example: P1.x 0, P2.x 10, width 4 gives X = 3.
            If P1.y = P2.y Then
                X = P1.x + (P2.x - P1.x) * 0.5 - w * 0.5
                Y = P2.y
                Lt.x = X
                Lt.y = Y
                If PubFun.IsInverted Then
                    Lt.y -= CAD.TextHeight(Th)
                End If
            Else
                If QuoteType <> EnumQuoteType.EAligned Then
                    ' For a non-aligned vertical segment, the text is rotated 90° and its start is
                    ' moved by half the width along y; GoTo skips the general computation below.
                    If P1.x = P2.x Then
                        Y = P1.y + (P2.y - P1.y) * 0.5 + w * 0.5
                        X = P2.x
                        Lt.x = X
                        Lt.y = Y
                        If PubFun.IsInverted Then
                            Lt.x -= CAD.TextHeight(Th)
                        End If
                        an = 90
                        GoTo Continua
                    End If
                End If
                ' General case: the segment angle is measured against the corner point (P2.x,
                ' P1.y). The segment is moved to a local origin and rotated flat, its end is
                ' pulled back by the text width, and it is rotated back. The midpoint of start and
                ' shortened end places the text start half a text width before the centre.
                Dim tpRef As Coord = New Coord() With {.x = P2.x, .y = P1.y}
                an = -MathModule.CalcolaAngolo(P1, P2, tpRef)
                'calcolo il min
                Dim xmin As Double = MathModule.Min(P1.x, P2.x)
                Dim ymin As Double = MathModule.Min(P1.y, P2.y)
                'calcolo origine
                cs.x = P1.x - xmin
                cs.y = P1.y - ymin
                ce.x = P2.x - xmin
                ce.y = P2.y - ymin
                If an <> 0 Then
                    'Ruoto il punto
                    Dim dSin As Double = Sin(MathModule.Rad(an))
                    Dim dCos As Double = Cos(MathModule.Rad(an))
                    A = dCos * cs.x - dSin * cs.y
                    B = dSin * cs.x + dCos * cs.y
                    L0.x = A
                    L0.y = B
                    'Ruoto il punto
                    A = dCos * ce.x - dSin * ce.y
                    B = dSin * ce.x + dCos * ce.y
                    L1.x = A
                    L1.y = B
                Else
                    L1.x = ce.x
                    L1.y = ce.y
                End If
                L1.x -= w
                ' On an inverted axis the shortened end is also lowered by two text heights before
                ' it is rotated back.
                If PubFun.IsInverted Then
                    L1.y -= CAD.TextHeight(Th) * 2
                End If

                If an <> 0 Then
                    'Asse Y non invertito
                    'Ruoto il punto
                    Dim dSin As Double = Sin(MathModule.Rad(-an))
                    Dim dCos As Double = Cos(MathModule.Rad(-an))
                    A = dCos * L0.x - dSin * L0.y
                    B = dSin * L0.x + dCos * L0.y
                    cs.x = A + xmin
                    cs.y = B + ymin
                    'Ruoto il punto
                    A = dCos * L1.x - dSin * L1.y
                    B = dSin * L1.x + dCos * L1.y
                    ce.x = A + xmin
                    ce.y = B + ymin
                Else
                    ce.x = L1.x + xmin
                    ce.y = L1.y + ymin
                End If
                Lt = MathModule.MidLine(cs, ce)
            End If
Continua:
            Dim TP As New GCadText
            Dim T As New GCadText
            ' SpostaTesto is added last, so a manual offset moves the label relative to the
            ' automatic position whatever the segment's orientation.
            T.InsertPoint.x = CSng(Lt.x + SpostaTesto.x)
            T.InsertPoint.y = CSng(Lt.y + SpostaTesto.y)
            T.Height = Th
            T.VectorialFont = VectorFont
            T.Angle = -an
            T.Color = Color
            T.Text = Testo
            If Not isDXF Then
                T.Draw()
            Else
                'Calcolo il punto medio
                T.InsertPoint.x -= CAD.TextWidth(T.Text, Height) * 0.5 * Cos(T.Angle * PI / 180.0)
                T.InsertPoint.y -= CAD.TextWidth(T.Text, Height) * 0.5 * Sin(T.Angle * PI / 180.0)
                T.ToDXT(tmpDXF)
            End If
        End Sub

        ''' <summary>
        ''' Builds end symbols in real coordinates. The segment is moved to a local origin and
        ''' rotated so it lies flat; each symbol is laid out in that frame, rotated back and shifted
        ''' to world position. Vnum 1 draws at P1, 2 at P2, 3 at both.
        ''' </summary>
        Private Sub DrawFrecce(ByVal P1 As Coord, ByVal P2 As Coord, ByVal Vnum As Integer, ByVal Tipo As EnumQuoteSymbol, Optional ByVal dimen As Single = 0, Optional ByVal isDXF As Boolean = False)

            ' disegna il simbolo delle quote (Frecce, Pallino)

            Dim xoffset As Double, yoffset As Double, dSize As Double, xs As Double, ys As Double, L As Double
            Dim V(0 To 2) As Coord
            '  Definisce le dimensioni di disegno del simbolo di Quota

            dSize = Math.Abs(CAD.xToPix(dimen) - CAD.xToPix(0))
            ' dSize is the symbol size in pixels and is passed to DrawF; L, in drawing units, sets
            ' the shape geometry.
            xs = dSize
            ys = dSize * 2

            ' centra il la linea di quota rispetto al vertice
            xoffset = MathModule.Min(P1.x, P2.x)
            yoffset = MathModule.Min(P1.y, P2.y)

            Dim T0 As Coord
            Dim T1 As Coord
            Dim TC As Coord
            T0.x = P1.x - xoffset
            T0.y = P1.y - yoffset
            T1.x = P2.x - xoffset
            T1.y = P2.y - yoffset

            TC.x = T1.x
            TC.y = T0.y

            ' Determina l'angolo della linea di quota
            Dim Angolo As Single = MathModule.CalcolaAngolo(T0, T1, TC)
            Dim ii As Integer

            Dim PP As Coord = MathModule.Ruota(T0, -Angolo)
            Dim PP1 As Coord = MathModule.Ruota(T1, -Angolo)
            '
            ' Disegna i simboli delle quote
            L = dimen

            ' The arrow tip sits on P1 and its base is L further along the line, L/3 either side.
            ' Example: L = 3 gives the tip at (0,0) and base corners at (3,-1) and (3,1) before
            ' rotating back.
            If (Vnum = 1) Or (Vnum = 3) Then

                ' disegna il simbolo della quota P1
                Select Case Tipo

                    Case EnumQuoteSymbol.EArrow

                        ' Freccia lunga
                        V(0) = PP
                        V(1).x = PP.x + L
                        V(1).y = PP.y - L / 3
                        V(2).x = PP.x + L
                        V(2).y = PP.y + L / 3

                        For ii = 0 To 2
                            V(ii) = MathModule.Ruota(V(ii), Angolo)
                            V(ii).x = V(ii).x + xoffset
                            V(ii).y = V(ii).y + yoffset
                        Next

                    Case EnumQuoteSymbol.ECircle

                        ' punto
                        V(0) = PP
                        V(0) = MathModule.Ruota(V(0), Angolo)
                        V(0).x = V(0).x + xoffset
                        V(0).y = V(0).y + yoffset

                    ' The line symbol is a slash from (-L/2, -L/2) to (+L/2, +L/2) around the end,
                    ' in the flat frame.
                    Case EnumQuoteSymbol.ELine

                        ' Freccia lineare
                        V(0).x = PP.x - 0.5 * L
                        V(0).y = PP.y - 0.5 * L
                        V(1).x = PP.x + 0.5 * L
                        V(1).y = PP.y + 0.5 * L

                        For ii = 0 To 1
                            V(ii) = MathModule.Ruota(V(ii), Angolo)
                            V(ii).x = V(ii).x + xoffset
                            V(ii).y = V(ii).y + yoffset
                        Next

                End Select

                'a voler seguire la logica, dovrebbe essere: VisualizzaFrecce = Tipo <> enuframrotazione.ENone
                DrawF(Tipo, V, dSize, isDXF, dimen)
            End If

            If (Vnum = 2) Or (Vnum = 3) Then

                ' disegna il simbolo della quota P2
                Select Case Tipo

                    ' Mirror of the P1 arrow: the base lies L back toward P1, so both arrows point
                    ' outward.
                    Case EnumQuoteSymbol.EArrow

                        ' Freccia lunga
                        V(0) = PP1
                        V(1).x = PP1.x - L
                        V(1).y = PP1.y - L / 3
                        V(2).x = PP1.x - L
                        V(2).y = PP1.y + L / 3

                        For ii = 0 To 2
                            V(ii) = MathModule.Ruota(V(ii), Angolo)
                            V(ii).x = V(ii).x + xoffset
                            V(ii).y = V(ii).y + yoffset
                        Next

                    Case EnumQuoteSymbol.ECircle
                        ' punto
                        V(0) = PP1
                        V(0) = MathModule.Ruota(V(0), Angolo)
                        V(0).x = V(0).x + xoffset
                        V(0).y = V(0).y + yoffset


                    Case EnumQuoteSymbol.ELine

                        ' Freccia lineare
                        V(0).x = PP1.x - 0.5 * L
                        V(0).y = PP1.y - 0.5 * L
                        V(1).x = PP1.x + 0.5 * L
                        V(1).y = PP1.y + 0.5 * L

                        For ii = 0 To 1
                            V(ii) = MathModule.Ruota(V(ii), Angolo)
                            V(ii).x = V(ii).x + xoffset
                            V(ii).y = V(ii).y + yoffset
                        Next

                End Select

                'a voler seguire la logica, dovrebbe essere: VisualizzaFrecce = Tipo <> enuframrotazione.ENone
                DrawF(Tipo, V, dSize, isDXF, dimen)

            End If

        End Sub

        ''' <summary>
        ''' Converts the symbol points to pixels and draws them. The arrow is a filled polygon in
        ''' the dimension color with alpha forced to 255, or a polygon exported to DXF. The circle
        ''' is a filled dot. The line symbol goes through DrawLine, which handles both outputs.
        ''' </summary>
        Private Sub DrawF(ByVal Tipo As EnumQuoteSymbol, ByVal pc() As Coord, ByVal size As Single, Optional ByVal isDXF As Boolean = False, Optional ByVal dimen As Single = 0)

            Dim P(0 To pc.Length - 1) As PointF
            For idx As Integer = 0 To pc.Length - 1
                P(idx) = New PointF(CAD.xToPix(pc(idx).x), CAD.yToPix(pc(idx).y))
            Next
            Select Case Tipo
                Case EnumQuoteSymbol.EArrow
                    If Not isDXF Then
                        Using SB As New Drawing.SolidBrush(Drawing.Color.FromArgb(255, Color))
                            gr.FillPolygon(SB, P)
                        End Using
                    Else
                        Dim gcp As New GCadPoligon
                        For Each pp As Coord In pc
                            gcp.AddVertex(New GCadPoint() With {.x = CSng(pp.x), .y = CSng(pp.y)})
                        Next
                        gcp.ToDXT(tmpDXF)
                    End If
                Case EnumQuoteSymbol.ECircle

                    ' On screen the dot's diameter is half the pixel size; in DXF it is half of d
                    ' in drawing units, written as a radius of a quarter of d. Example: size 8
                    ' pixels gives a 4-pixel dot centred on the end.
                    Dim htmp As Single = If(Not isDXF, size * 0.5, dimen * 0.5)
                    If Not isDXF Then
                        Using SB As New Drawing.SolidBrush(Drawing.Color.FromArgb(255, Color))
                            gr.FillEllipse(SB, CSng(P(0).X - htmp * 0.5), CSng(P(0).Y - htmp * 0.5), htmp, htmp)
                        End Using
                    Else
                        Dim gcc As New GCadCircle
                        gcc.Center.x = pc(0).x
                        gcc.Center.y = pc(0).y
                        gcc.Radius = CSng(htmp * 0.5)
                        gcc.BorderColor = Color
                        gcc.FillColor = Color
                        gcc.FillMode = ClassEnum.EnumFill.Color
                        gcc.ToDXT(tmpDXF)
                    End If

                Case EnumQuoteSymbol.ELine
                    DrawLine(P(0).X, P(0).Y, P(1).X, P(1).Y, isDXF)
            End Select
        End Sub

        ''' <summary>
        ''' Copies the geometry as point clones, clones the font, and copies the style and label
        ''' settings through the public properties, so Decimals is range-checked again. The cached
        ''' bounds are not copied, so the copy rebuilds them on its first Rectangle call.
        ''' </summary>
        Public Overrides Function Clone() As Object
            Dim res As New GCadDim
            res.P0 = CType(P0.Clone(), GCadPoint)
            res.P1 = CType(P1.Clone(), GCadPoint)
            res.P2 = CType(P2.Clone(), GCadPoint)

            res.Tag = Tag
            res.Name = Name
            res.Label = Label

            res.Color = Color
            res.d = d
            res.Width = Width
            res.Height = Height
            res.QuoteType = QuoteType

            res.Font = CType(Font.Clone(), Font)
            res.HeightLinesPix = HeightLinesPix
            res.LayerName = LayerName
            res.Text = Text
            res.HideText = HideText
            res.VectorFont = VectorFont
            res.SymbolType = SymbolType
            res.DimSymbolPos = DimSymbolPos
            res.Delta = Delta
            res.SpostaTesto = SpostaTesto
            res.HideDistanceLines = HideDistanceLines
            res.Decimals = Decimals
            res.Visible = Me.Visible

            res.ShowDelimiters = Me.ShowDelimiters

            Return res
        End Function

        ''' <summary>
        ''' Evidenzia i delimitatori dopo la quota di prossimo disegno
        ''' </summary>
        Public Property ShowDelimiters() As Boolean
            Get
                Return Me._showDelimiters
            End Get
            Set(ByVal value As Boolean)
                Me._showDelimiters = value
            End Set
        End Property

    End Class

End Namespace
