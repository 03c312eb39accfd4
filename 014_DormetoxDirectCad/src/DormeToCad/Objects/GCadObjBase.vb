Namespace DormeToCad.Objects

#Region "GCadObjBase"

''' <summary>
''' Definisce tutti i metodi pubblici minimi comuni a tutti gli oggetti 
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public MustInherit Class GCadObjBase
    Implements ICloneable

    ''' <summary>
    ''' Riferimento al CAD 
    ''' </summary>
    ''' <remarks></remarks>
    <NonSerialized>
    Public CAD As DirectCAD


    ''' <summary>
    ''' Identificativo Univoco dell'Handle
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend _ID As Integer


    ''' <summary>
    ''' Tipo di oggetto
    ''' </summary>
    ''' <remarks></remarks>
    Private _type As ClassEnum.EnumObjectType

    ''' <summary>
    ''' Visualizza i Grip 
    ''' </summary>
    ''' <remarks></remarks>
    Public ShowGrips As Boolean

    ''' <summary>
    ''' Nome 
    ''' </summary>
    ''' <remarks></remarks>
    Public Name As String

    Public Property Label As String

    Public Property Tag As Object
    Public Property LayerName As String

    Private _ColorByLayer As Boolean = False

    Public Property ColorByLayer() As Boolean
        Get
            Return _ColorByLayer
        End Get
        Set(ByVal value As Boolean)
            _ColorByLayer = value
        End Set
    End Property

    Public Event Invalidated(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Visible
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Visible() As Boolean = True

#Region "Metodi Astratti"


    ''' <summary>
    ''' Restituisce la lista dei vertici
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    MustOverride ReadOnly Property Vertex As GCadPoint()

    ''' <summary>
    ''' Restituisce la lista dei vertici che formano il perimetro dell'oggetto
    ''' </summary>
    ''' <remarks></remarks>
    MustOverride ReadOnly Property PerimeterPoits As GCadPoint()

    ''' <summary>
    ''' Restituisce il Rettangolo 
    ''' </summary>
    ''' <remarks></remarks>
    MustOverride Function Rectangle() As RectangleF

    ''' <summary>
    ''' Ritorna se la figura è riempita
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected MustOverride Function IsFilled() As Boolean

    ''' <summary>
    ''' Ridisegna il tutto
    ''' </summary>
    ''' <remarks></remarks>
    MustOverride Sub Draw()

    ''' <summary>
    ''' Mouse Sopra GRIP?
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    MustOverride Function OnGrip(ByVal x As Double, ByVal y As Double) As GripResult

    ''' <summary>
    ''' Scrive l'oggetto nel formato tag
    ''' </summary>
    ''' <param name="DXFTarget"></param>
    ''' <remarks></remarks>

    MustOverride Sub ToDXT(ByRef DXFTarget As DXF)

    ''' <summary>
    ''' Restituisce una copia dell'oggetto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    MustOverride Function Clone() As Object Implements ICloneable.Clone

#End Region

    ''' <summary>
    ''' Shared fields are not serialized. The counter restarts at 0 in a new process, while
    ''' deserialized objects keep their stored IDs.
    ''' </summary>
    Protected Shared _countID As Integer = 0
    ''' <summary>
    ''' Costruttore
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' Each construction, including every Clone, takes the next ID. IDs start at 1.
        _ID = nextID()
        _type = ClassEnum.EnumObjectType.EPoint
        ' Only this constructor sets the layer to "0". The typed constructor leaves LayerName as
        ' Nothing.
        _LayerName = "0"

    End Sub

    Sub New(ByVal type As ClassEnum.EnumObjectType)

        _ID = nextID()
        ' LayerName is not set here.
        _type = type

    End Sub

    ''' <summary>
    ''' Incrementa il tutto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function nextID() As Integer
        _countID += 1
        Return _countID
    End Function

    ''' <summary>
    ''' Restituisce il tipo di oggetto
    ''' </summary>
    ''' <value></value>
    ''' <returns>GCadObjectType</returns>
    ''' <remarks></remarks>
    ReadOnly Property Type As ClassEnum.EnumObjectType
        Get
            Return _type
        End Get
    End Property


    ''' <summary>
    ''' Restituisce il codice univoco dell'handle
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ID As Integer
        Get
            Return _ID
        End Get
    End Property

    Private Function Unhandled() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Traduce la coordinata in pixel della base
    ''' </summary>
    ''' <param name="x"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BaseXToPix(ByVal x As Double) As Single
        If Unhandled() Then Return Nothing
        ' Requires CAD to be set, since it delegates the conversion to the canvas mapping.
        Return CAD.xToPix(x)
    End Function

    Public Function BaseYToPix(y As Double) As Single
        If Unhandled() Then Return Nothing
        Return CAD.yToPix(y)
    End Function

    Public Function BaseXPixToPt(x As Single) As Double
        If Unhandled() Then Return Nothing
        Return CAD.xPixToPt(x)
    End Function

    Public Function BaseYPixToPt(y As Single) As Double
        If Unhandled() Then Return Nothing
        Return CAD.yPixToPt(y)
    End Function

    Public Overridable Function RectangleDrawn() As RectangleF
        Return Nothing
    End Function

    ''' <summary>
    ''' Restituisce il vertice
    ''' </summary>
    ''' <param name="idx"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetVertex(ByVal idx As Integer) As GCadPoint
        If Me.Vertex Is Nothing Then Return Nothing
        ' An index outside the Vertex array throws IndexOutOfRangeException.
        Return Me.Vertex(idx)
    End Function

    ''' <summary>
    ''' È dentro il perimetro oppure all'interno
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function IsInside(ByVal x As Single, ByVal y As Single) As Boolean

        ' With fewer than two perimeter points the segment loop never runs, so the result is
        ' False.
        If PerimeterPoits Is Nothing Then Return False

        If Me.IsFilled Then
            ' A filled shape is tested by point-in-polygon on drawing coordinates, with no pixel
            ' tolerance.
            Dim p(PerimeterPoits.Length - 1) As PointF
            For i = 0 To PerimeterPoits.Length - 1
                p(i).X = PerimeterPoits(i).x
                p(i).Y = PerimeterPoits(i).y
            Next

            Return Geometry.PointInPolygon(p, x, y)

        End If

        Dim r As Boolean = False
        ' An open outline is tested segment by segment in pixel space with CAD.TollerancePixel.
        ' Point i connects to point i + 1, and the last point does not connect back to the first.
        For i = 0 To PerimeterPoits.Length - 2
            If PubFun.Intersect(PerimeterPoits(i).xPix, PerimeterPoits(i).yPix, PerimeterPoits(i + 1).xPix, PerimeterPoits(i + 1).yPix, BaseXToPix(x), BaseYToPix(y), CAD.TollerancePixel) Then Return True
        Next


        Return False

    End Function
    ''' <summary>
    ''' Stampa i dati
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub DebugPerimeter(asPix As Boolean)

        pubfun.Logger.Debug("Tipo di Oggetto  " & Type.ToString)
        pubfun.Logger.Debug(PerimeterPoits.Length & " Punti di perimetro")

        For i = 0 To PerimeterPoits.Length - 1
            pubfun.Logger.Debug(PerimeterPoits(i).x & " " & PerimeterPoits(i).y)
        Next

    End Sub

    ''' <summary>
    ''' Evento d'invalidazione
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Invalidate()
        ' Drawing happens before the event, so handlers see the object already rendered.
        Draw()
        RaiseEvent Invalidated(Me, EventArgs.Empty)
    End Sub


End Class
#End Region


End Namespace
