Imports System.Drawing.Imaging

Imports Angle.Classes

Imports Classes

Imports System.Drawing.Drawing2D

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing.Drawing2D.DashStyle
Imports System.IO
Imports System.Math
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary

Imports Dormeto

Imports Dormeto.xDirectCad.DormeToCad.Elements
Imports Dormeto.xDirectCad.DormeToCad.Objects

Namespace DormeToCad

    ''' <summary>
    ''' Classe Principale che gestisce le operazioni di disegno
    ''' </summary>
    ''' <remarks></remarks>
Partial Public Class DirectCAD
#Region "Eventi"

    Public Event PaintComplete As PaintCompleteEventHandler

#End Region

#Region "_properties"

    Private WriteDXF As Boolean
    Private mDXF As DXF
    Public Property Grid As GCadGrid

    'Mostra o nasconde la griglia
    Public ShowGrid As Boolean

    Public BMP As Bitmap
    Private PenBackColor As Pen, PenForeColor As Pen

    Dim MaxId As Long

    Public LineCapMode As Integer

    Public PathRetini As String = ""
    Public FillMode As Integer = 0
    Public FillRetino As String = ""
    Public FillStartColor As Color = Color.Transparent
    Public FillEndColor As Color = Color.Transparent
    Public FillOpacity As Integer = 0

    ''' <summary>
    ''' Stile di default dei punti
    ''' </summary>
    ''' <remarks></remarks>
    Public PointAspectDefault As GCadPoint.ShapeAspect


    Dim Xmax As Single

    ''' <summary>
    ''' Tipo di DEFAULT QUOTE
    ''' </summary>
    Public DefaultDimType As EnumQuoteType

    Protected Friend Shared Extends As EXT 'Estremi

    Public ManageZoom As New ClassUndoZoom 'undo zoom
    Protected Friend Shared RectWorldSpacePrint As RectangleF  'aggiunta per stampa

    Public Enabled As Boolean   'Abilita il disegno in ogni DrawAll
    Public ReadOnly Property Rulers As New GCadRulers(Me)     'Righelli
    Public ShowRulers As Boolean   'Mostra o nasconde i righelli
    Public ShowExtents As Boolean   'Mostra il rettangolo di occupazione
    Public ClipToExtents As Boolean   'Disegna all'interno dell'oggetto i righelli
    Public mScala As Double  'Scala attuale del disegno
    Dim mZoomCaptureExtents As Boolean
    Dim rect As New RectXOR

    Public OnDraw As Boolean   'Indica che sta disegnando
    Dim mDrawWidth As Single    ''spessore globale per linee curve e spezzate, punti etc...
    Dim mbInit As Boolean    'Inizializzato controllo DIRECTCAD
    Dim mvarBackColor As Color  'Colore di sfondo
    Dim mvarForeColor As Color  'Colore di primo piano
    Public BezierQuality As Integer = 20  'Qualita' linee bezier
    Public DefaultBezierType As ClassEnum.EnumBezierType  'Tipo di Bezier standard

    ''' <summary>
    ''' Font di default
    ''' </summary>
    Public FontDefault As Font
    ''' <summary>
    ''' Fontsize di default float
    ''' </summary>
    Public FontDefaultSizeF As Double
    ''' <summary>
    ''' Modalita' di disegno vettoriale True = vecchio disegno False Nuovo disegno
    ''' </summary>
    Public FontDefaultVectorial As Boolean

    ''' <summary>
    ''' Memorizza temporaneamente l'oggetto attivo
    ''' </summary>
    ''' <remarks></remarks>
    Public ActiveTag As String
    Private m_Bitmap As Bitmap
    Dim CurCLB, LastCLB As RectangleF

#End Region

#Region "Properties"

    Public Property PenWidth As Single

    Private _Layers As List(Of GCadLayer)

    Private ScrollLock As Boolean 'gestione flickering
    ''' <summary>
    ''' E' una variazione dell NormScale e-oppure il rect passato da init e da SetBoxViewPort 
    ''' </summary>
    ''' <remarks></remarks>
    Friend RectWorldSpace As RectangleF

    ''' <summary>
    ''' Coordinate del centro del disegno nel viewport flipped
    ''' </summary>
    ''' <remarks></remarks>
    Private Origine As Coord

    Private RectOri As RectangleF
    Friend PScale As RectangleF
    Private LastView As RectangleF

    '-- Coordinate nello spazio del mondo della vista (flipped)
    Public PEye As Coord

    '-------------------------------------------------------------------------------
    ' Coordinate dell'Occhio asse Z ( per la prospettiva )
    Public Eye As Double

    Private _activeLayer As GCadLayer

    Private _tool As EnumTool

    ''' <summary>
    ''' Rettangolo massimo intero disegno nello spazio del mondo
    ''' </summary>
    ''' <remarks></remarks>
    Private RectMax As RectangleF

    ''' <summary>
    ''' Memorizza il ClipBox
    ''' </summary>
    Public LocalClipBox As RectangleF

    Private R As RkObj, t As RkObj

    ''' <summary>
    ''' Disegno nella parte superiore di questo rettangolo
    ''' </summary>
    ''' <remarks></remarks>
    Private RBox As RectangleF 'Outset viewport rectangle
    Friend WBitmap As Integer = 1, HBitmap As Integer = 1

    ' contiene la chiave che viene acquisita in registrazione
    Public Property License As String = ""

    ''' <summary>
    ''' IN PRINT E PREMICAO DEFINISCO DEBUG ON | PREMIUM ON
    ''' </summary>
    ''' <remarks></remarks>
    Public DebugOn As Boolean

    Friend Property CopyMode As Boolean


    Private _name As String = "GCadRoot"


    ''' <summary>
    ''' Tolleranza del mouse su oggetto
    ''' </summary>
    Dim _TollerancePixel As Integer = 10


    ''' <summary>
    ''' Nome Oggetto 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property
    ''' <summary>
    ''' Rettangolo occupazione zona grafia
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property MaxExtendRect() As RectangleF
        Get
            Return New RectangleF(RectMax.X, RectMax.Y, RectMax.Width, RectMax.Height)
        End Get

    End Property
    ''' <summary>
    ''' Imposta la tolleranza nell'individuazione dell'oggetto in pixel
    ''' </summary>
    ''' <remarks></remarks>
    Public Property TollerancePixel() As Integer
        Get
            Return _TollerancePixel
        End Get
        Set(value As Integer)
            _TollerancePixel = value
        End Set
    End Property


#Region " Proprieta' di default delle figure "

    Dim _LineStyle As Integer = 0 'Stile di linea di "Tratto" , LineSplash = 1,"Punto",LinePointSplash = 2,"Tratto punto", LineSplashPointSplash = 3,"Tratto punto punto", LineSplashPointSplashPointSplash = 4,

    Dim _shapeopen As Boolean
    Public Property LineStyle() As Integer
        Get
            Return _LineStyle
        End Get
        Set(value As Integer)
            _LineStyle = value
        End Set
    End Property

    Public ReadOnly Property DashStyle() As DashStyle
        Get
            Select Case _LineStyle
                Case 1
                    Return System.Drawing.Drawing2D.DashStyle.Dash
                Case 2
                    Return System.Drawing.Drawing2D.DashStyle.Dot
                Case 3
                    Return System.Drawing.Drawing2D.DashStyle.DashDot
                Case 4
                    Return System.Drawing.Drawing2D.DashStyle.DashDotDot
                Case 5
                    Return System.Drawing.Drawing2D.DashStyle.Custom
                Case Else
                    Return System.Drawing.Drawing2D.DashStyle.Solid
            End Select
        End Get
    End Property

    Public Property ShapeOpen() As Boolean
        Get
            Return _shapeopen
        End Get
        Set(value As Boolean)
            _shapeopen = value
        End Set
    End Property

#End Region

#Region "usate per  TypeControlCad"
    Private DrawMode As Boolean
    Public Property Tool() As EnumTool
        Get
            Return _tool
        End Get


        Set(value As EnumTool)
            _tool = value
        End Set
    End Property

#End Region


    Public WriteOnly Property ZoomCaptureExtents() As Boolean
        Set(value As Boolean)
            mZoomCaptureExtents = value
            If value Then
                RectMax = RectangleF.FromLTRB(1.0E+30F, 1.0E+30F, -1.0E+30F, -1.0E+30F)
            End If
        End Set

    End Property



    ''' <summary>
    ''' Imposta il valore dello spessore della linea
    ''' </summary>
    ''' <remarks></remarks>
    Dim p As Pen,
        GAP As Integer = 0

    Private Pool As New Dictionary(Of String, Image)
    Private fastPrintEnabled As Boolean = False
    Private fastW As Integer
    Private fastH As Integer
    Private pagesObj As List(Of List(Of GCadObjBase))
    Private pagesQueue As Queue(Of Short)
    Private _ListaOggetti As List(Of GCadObjBase)
    Friend Cnvs As Canvas
    Public mBufferState As String
    Public UseBuffer As Boolean
    Public PrintMono As Boolean
    Public IsPrinting As Boolean
    Public PrintPreview As Boolean = False
    Public PrintPreviewPage As RectangleF
    Public PrintingFlag As Boolean = False
    Public PrintGr As Graphics
    Public PrinterScaleUser As Single
    Friend PrinterDrawPositioning As PrintValues.DrawingPosition
    Friend PrinterOrientation As PrintValues.PageOrientation
    Public mDLG As cDialog

    Public Property DrawWidth() As Single
        Get
            If (mDrawWidth <= 0.0F) Then
                Return 1
            End If
            Return mDrawWidth
        End Get
        Set(ByVal Value As Single)
            If (Value <= 0.0F) Then
                mDrawWidth = 1
            Else
                mDrawWidth = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' imposta il valore dello sfondo
    ''' </summary>
    ''' <remarks></remarks>
    Public Property BackColor() As Color
        Get
            Return mvarBackColor
        End Get
        Set(ByVal newValue As Color)
            mvarBackColor = newValue
        End Set
    End Property

    ''' <summary>
    ''' imposta il valore della penna Forecolor (disegna)
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ForeColor() As Color
        Get
            Return mvarForeColor
        End Get
        Set(ByVal newValue As Color)
            If PrintMono Then

                mvarForeColor = Color.Black
            Else
                mvarForeColor = newValue
            End If

        End Set
    End Property

    Public Property InvertOrigin() As Boolean
        Get
            Return PubFun.IsInverted
        End Get
        Set(ByVal Value As Boolean)
            PubFun.IsInverted = Value
        End Set
    End Property

    ''' <summary>
    ''' Restituisce l'immagine in memoria
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property getImage() As Image
        Get
            Return BMP
        End Get
    End Property

#End Region

#Region "#Region Crea e distrugge "
    ''' <summary>
    ''' Disegno senza licenza
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        FontDefault = CreateFont("Segoe UI", 10, False, False, False)

    End Sub

    ''' <summary>
    ''' Disegno con registrazione
    ''' </summary>
    ''' <param name="_License"></param>
    ''' <remarks></remarks>
    Public Sub New(_License As String)
        License = _License

        FontDefault = CreateFont("Segoe UI", 10, False, False, False)

    End Sub

    Dim f As New Form
    Public GCadMath As New _GCadMath


    ''' <summary>
    ''' Init GCadRoot
    ''' </summary>
    ''' <param name="License">Registration</param>
    ''' <param name="Canvas">Canvas</param>
    ''' <param name="BoxWindow">Size Box</param>
    ''' <param name="backColor">Background color</param>
    ''' <param name="_ShowRulers"> show or not new rulers to Box </param>
    ''' <remarks></remarks>

    Public Sub New(License As String, ByRef Canvas As Canvas, BoxWindow As Rectangle, backColor As Color, Optional _ShowRulers As Boolean = False)
        Me.License = License

        WBitmap = BoxWindow.Width
        HBitmap = BoxWindow.Height

        ShowRulers = _ShowRulers

        mbInit = True 'GCadRoot Init

        SetBoxWindow(BoxWindow.Left, BoxWindow.Top, BoxWindow.Right, BoxWindow.Bottom)


        DrawWidth = 1.0F 'define drawing thickness for lines and curves
        mvarBackColor = backColor 'define background color of plot

        Me.Cnvs = Canvas
        ' The new document is the one that objects created from now on draw on.
        SetAsDefaultCad()


        SetBoxViewPort(GAP, GAP, Canvas.ClientSize.Width - GAP, Canvas.ClientSize.Height - GAP)

        SetViewPort() 'define view Port

        Init(Nothing)

        Enabled = True
        PenWidth = 1

        _Layers = New List(Of GCadLayer) From {New GCadLayer("0")}

        _activeLayer = _Layers(0)


        FontDefault = CreateFont("Segoe UI", 10, False, False, False)
    End Sub

    Public Sub ChangeDefaultFont(ByVal Name As String, ByVal Size As Single, ByVal SizeF As Double, Optional ByVal Bold As Boolean = False, Optional ByVal Italic As Boolean = False)
        If Size <= 0 Then Size = 10
        FontDefault = CreateFont(Name, Size, Bold, Italic, False)
        FontDefaultSizeF = SizeF
    End Sub

    ''' <summary>
    ''' Load binary object
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadFromFile(fileName As String) As ObjectsBuffer
        Try

            Dim filePath As String = fileName
            If Not File.Exists(filePath) Then Return Nothing

            Dim formatter As New BinaryFormatter()
            formatter.Binder = New DrawingBinder
            Using input As Stream = New FileStream(filePath, FileMode.Open)
                Dim Buffer = DirectCast(formatter.Deserialize(input), ObjectsBuffer)
                formatter = Nothing
                Return Buffer
            End Using
        Catch ex As Exception
            Throw New ApplicationException("File failed to load.", ex)
        End Try
    End Function

    ''' <summary>
    ''' Binds only the types a drawing file holds: the classes of this library (the buffer, the
    ''' layers, the entities and their enums) and the framework types of their fields. Only the
    ''' type name is checked; any other type in the file stops the load with an exception.
    ''' </summary>
    Private NotInheritable Class DrawingBinder
        Inherits SerializationBinder

        Private Shared ReadOnly Allowed As Type() = {GetType(List(Of GCadObjBase)), GetType(List(Of GCadLayer)),
            GetType(Color), GetType(PointF), GetType(SizeF), GetType(RectangleF), GetType(Font), GetType(FontStyle),
            GetType(GraphicsUnit), GetType(Image), GetType(Bitmap), GetType(Pen), GetType(Drawing2D.DashStyle),
            GetType(Drawing2D.LineCap), GetType(Drawing2D.LinearGradientMode), GetType(LinkedList(Of GCadRegion.Operation))}

        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Dim own As Type = GetType(ObjectsBuffer).Assembly.GetType(typeName)
            If own IsNot Nothing Then Return own
            For Each t As Type In Allowed
                If typeName = t.FullName Then Return t
            Next
            Throw New SerializationException("Tipo non consentito: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Save binary object
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <param name="Buffer"></param>
    ''' <remarks></remarks>
    Private Sub SaveToFile(fileName As String, Buffer As ObjectsBuffer)
        Try
            Dim filePath As String = fileName
            Dim formatter As New BinaryFormatter()
            If File.Exists(filePath) Then
                File.Delete(filePath)
            End If
            Using output As New FileStream(filePath, FileMode.Create)

                formatter.Serialize(output, Buffer)
            End Using
        Catch ex As Exception
            PubFun.Logger.Err("SaveToFile: " & ex.Message)
            Throw New ApplicationException("Save Failed.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Load XML or Binary file object
    ''' </summary>
    ''' <param name="FileName">Form filename</param>
    ''' <remarks></remarks>

    Public Sub GraphicsFromFile(FileName As String)


        Dim Buffer As ObjectsBuffer = New ObjectsBuffer

        Buffer = Me.LoadFromFile(FileName)
        If Buffer Is Nothing Then Exit Sub

        NewDocument(True)

        For Each c As GCadObjBase In Buffer.Shapes

            c.CAD = Me

            If c.Type = ClassEnum.EnumObjectType.EPoint Then

                Dim p As GCadPoint = DirectCast(c, GCadPoint)
                _ListaOggetti.Add(p.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.ELine Then

                Dim l As GCadLine = DirectCast(c, GCadLine)
                _ListaOggetti.Add(l.Clone)

            End If
            If c.Type = ClassEnum.EnumObjectType.EText Then

                Dim t As GCadText = DirectCast(c, GCadText)

                _ListaOggetti.Add(t.Clone)

            End If
            If c.Type = ClassEnum.EnumObjectType.ECircle Then

                Dim cir As GCadCircle = DirectCast(c, GCadCircle)
                _ListaOggetti.Add(cir.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.EArc Then

                Dim a As GCadArc = DirectCast(c, GCadArc)
                _ListaOggetti.Add(a.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.EPolygon Then

                Dim p As GCadPoligon = DirectCast(c, GCadPoligon)
                _ListaOggetti.Add(p.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.EDim Then

                Dim d As GCadDim = DirectCast(c, GCadDim)

                _ListaOggetti.Add(d.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.EBezier Then

                Dim b As GCadBezier = DirectCast(c, GCadBezier)

                _ListaOggetti.Add(b.Clone)

            End If



            If c.Type = ClassEnum.EnumObjectType.ERectangle Then

                Dim r As GCadRectangle = DirectCast(c, GCadRectangle)

                _ListaOggetti.Add(r.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.EArrow Then

                Dim ar As GCadArrow = DirectCast(c, GCadArrow)

                Me._ListaOggetti.Add(ar.Clone)

            End If

            If c.Type = ClassEnum.EnumObjectType.ERegion Then

                Dim rg As GCadRegion = DirectCast(c, GCadRegion)

                Me._ListaOggetti.Add(rg.Clone)

            End If

        Next

        For Each l In Buffer.Layers
            Layers.Add(l)

        Next

    End Sub

    ''' <summary>
    ''' Save XML or Binary file object
    ''' </summary>
    ''' <param name="FileName">Form filename</param>
    ''' <remarks></remarks>
    Public Sub GraphicsToFile(FileName As String)
        Dim Buffer As New ObjectsBuffer()

        Buffer.Shapes = getAllObjects()

        Buffer.Layers = Layers

        SaveToFile(FileName, Buffer)

    End Sub


#End Region

#Region "Righelli"
    ''' <summary>
    ''' Imposta le proprieta' dei righelli
    ''' </summary>
    ''' <param name="Size">Dimensione Righelllo</param>
    ''' <param name="NumSteps">Numero step</param>
    ''' <param name="BorderColor">Colore Bordi</param>
    ''' <param name="InsideColor">Colore interno</param>
    ''' <param name="TickColor">Colore indicatori</param>
    ''' <param name="TextColor">Colore Testo</param>
    ''' <param name="FontName">Font</param>
    ''' <param name="FontSize">Dimensione testo</param>
    ''' <param name="NumDecimals">Decimali</param>
    ''' <param name="DarkerColor">Colore INverso inserimento quota</param>
    ''' <remarks></remarks>
    Public Sub InitRulers(ByRef Size As Integer, ByRef NumSteps As Integer, ByRef BorderColor As Color, ByRef InsideColor As Color, ByRef TickColor As Color,
                              ByRef TextColor As Color, ByRef FontName As String, ByRef FontSize As Single,
                              ByRef NumDecimals As Integer, Optional ByRef DarkerColor As Color = Nothing)

        If Not IsNothing(Size) Then Rulers.Size = Size
        If Not IsNothing(NumSteps) Then Rulers.StepValue = NumSteps
        If Not IsNothing(BorderColor) Then Rulers.BorderColor = BorderColor
        If Not IsNothing(InsideColor) Then Rulers.InsideColor = InsideColor
        If Not IsNothing(TickColor) Then Rulers.TickColor = TickColor
        If Not IsNothing(TextColor) Then Rulers.TextColor = TextColor
        If Not IsNothing(FontName) AndAlso FontSize > 0 Then Rulers.Font = New Font(FontName, FontSize)
        If Not IsNothing(NumDecimals) Then Rulers.Decimals = NumDecimals

    End Sub

    ''' <summary>
    ''' Disegna le linee guida in movimento
    ''' </summary>
    ''' <param name="xPix"></param>
    ''' <param name="yPix"></param>
    ''' <remarks></remarks>
    Public Sub DrawGuideLines(xPix As Integer, yPix As Integer)

        If ShowRulers AndAlso (xPix < Rulers.Size OrElse yPix < Rulers.Size) Then Exit Sub
        Dim bmp1 As Bitmap = CType(BMP.Clone, Bitmap)

        Using g As Graphics = Graphics.FromImage(BMP)
            Using p As Pen = New Pen(Brushes.Gray)
                p.DashStyle = DashStyle.Dash
                g.DrawLine(p, xPix, 0, xPix, HBitmap)
                g.DrawLine(p, 0, yPix, WBitmap, yPix)
                invalidated(Me, EventArgs.Empty)
                BMP = bmp1
            End Using
        End Using

        GC.Collect()

    End Sub

#End Region

#Region "Funzioni Graficho Principali"

    ''' <summary>
    ''' Cancella la grafica dopo aver inizializzato se non in stampa o previw
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Cls()
        If Not mbInit Then Exit Sub

        If Not IsPrinting Then
            BMP = New Bitmap(BMP.Size.Width, BMP.Size.Height)
        End If
        _ListaOggetti = New Collections.Generic.List(Of GCadObjBase)

    End Sub

    ''' <summary>
    ''' Serve per effettuare un refresh e visualizzare il grafico calcolato
    ''' </summary>
    ''' <param name="D">Deve essere l'oggetto contenente l'immagine su cui si lavora es. Picturebox ecc...</param>
    ''' <remarks></remarks>
    Public Sub Refresh(ByVal D As Object)
        D.Image = m_Bitmap
    End Sub

    ''' <summary>
    ''' Disegna tutti gli oggetti presenti in memoria senza renderli
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DrawAll()

        If Not mbInit Then Exit Sub
        FreeMemory()

        DrawMode = True

        DrawObjects()

        '### Calcola le dimensioni massime del disegno
        CalculateMaxExtends()

        'Disegna i righelli e gli oggetti

        If (Cnvs IsNot Nothing AndAlso Not PrintPreview AndAlso Not WriteDXF AndAlso Not CopyMode) Then

            'Disegna la griglia
            If ShowGrid Then
                If Grid Is Nothing Then Throw New Exception("No grid found")
                Grid.Draw()
            End If

            'Disegna i righelli
            If ShowRulers Then
                If Rulers Is Nothing Then Throw New Exception("No rulers found")
                Rulers.Draw()
            End If

            '### Evento triggerato dopo aver completato il disegno 

            RaiseEvent PaintComplete(Me, DirectCast(BMP, Bitmap))

        End If
        DrawMode = False

    End Sub

    ''' <summary>
    ''' Disegna tutti gli oggetti presenti in memoria
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DrawObjects()

        If Not mbInit Then Exit Sub
        CheckCollection()

        If Not PrintPreview AndAlso Not WriteDXF Then
            CreateNewBitmap()
        End If

        Dim ClipRect As RectangleF

        If PrintPreview AndAlso fastPrintEnabled Then
            ClipRect = New RectangleF(0, 0, fastW, fastH)
        ElseIf IsInverted = False Then
            ClipRect = New RectangleF(CSng(xPixToPt(0)), CSng(yPixToPt(BMP.Height)), CSng(xPixToPt(BMP.Width) - xPixToPt(0)), CSng(yPixToPt(0) - yPixToPt(BMP.Height)))
        Else
            ClipRect = New RectangleF(CSng(xPixToPt(0)), CSng(yPixToPt(0)), CSng(xPixToPt(BMP.Width) - xPixToPt(0)), CSng(yPixToPt(BMP.Height) - yPixToPt(0)))
        End If

        Dim pW As Single = DrawWidth

        If _ListaOggetti Is Nothing OrElse _ListaOggetti.Count = 0 Then
            Exit Sub
        End If

        If Not IsRegistered() Then Exit Sub

        If ShowExtents AndAlso Not PrintPreview AndAlso Not WriteDXF Then
            Dim p1, p2 As Coord
            p1.X = Extends.Xmin
            p1.Y = Extends.Ymin
            p2.X = Extends.XMax
            p2.Y = Extends.YMax

            Dim rectangle1 As GCadRectangle = New GCadRectangle()
            rectangle1.InsertPoint.X = CSng(p1.X)
            rectangle1.InsertPoint.Y = CSng(p1.Y)
            rectangle1.Width = CSng(p2.X - p1.X)
            rectangle1.Height = CSng(Abs(p2.Y - p1.Y))
            rectangle1.BorderColor = Color.Black
            rectangle1.BorderStyle = Dot
            rectangle1.Draw()

            rectangle1.Dispose()
            rectangle1 = Nothing
        End If

        If _Layers Is Nothing Then _Layers = New List(Of GCadLayer) From {New GCadLayer("0")}

        ' Disegna tutte le geometrie
        For Each item In _ListaOggetti
            Dim Visibile As Boolean = False


            If String.IsNullOrEmpty(item.LayerName) Then Visibile = True

            If Not Visibile Then
                Dim layer As GCadLayer = _Layers.Where(Function(it) it.LayerName = item.LayerName).FirstOrDefault
                If layer Is Nothing Then
                    Visibile = True 'Tutto ciò che non ha un Layer designato viene visualizzato
                Else
                    Visibile = layer.Visible
                End If
            End If


            If Visibile Then
                If ClipRect.IntersectsWith(item.Rectangle) Then
                    If WriteDXF Then
                        item.ToDXT(mDXF)
                    Else
                        If item.Visible Then item.Draw()
                    End If
                End If
            End If
        Next

    End Sub

    Private Sub Test(in1 As Integer, in2 As Integer, ClipRect As RectangleF)

        For a As Integer = in1 To in2
            Dim item = _ListaOggetti(a)

            Dim Visibile As Boolean = False


            If String.IsNullOrEmpty(item.LayerName) Then Visibile = True

            If Not Visibile Then
                Dim layer As GCadLayer = _Layers.Where(Function(it) it.LayerName = item.LayerName).FirstOrDefault
                If layer Is Nothing Then
                    Visibile = True 'Tutto ciò che non ha un Layer designato viene visualizzato
                Else
                    Visibile = layer.Visible
                End If
            End If


            If Visibile Then
                If ClipRect.IntersectsWith(item.Rectangle) Then
                    If WriteDXF Then
                        item.ToDXT(mDXF)
                    Else
                        item.Draw()
                    End If
                End If
            End If
        Next

    End Sub


#End Region

End Class

End Namespace
