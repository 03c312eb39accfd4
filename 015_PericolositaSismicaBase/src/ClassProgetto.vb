' Holds all the data of one project as a single serializable object: the site point, spectrum
' results, coefficient and general-data objects, several lists of objects, five images,
' coordinates in the WGS84 and ED50 datums, table colours and text with include flags. There is no
' logic beyond storage, since each property reads or replaces its backing field directly. The
' exceptions are the images, which are kept as byte arrays and converted to and from Bitmap
' through ClassDatiGenerali on every access, and the four coordinates, which are narrowed to
' Single on set. The constructor creates every list and the two owned objects, so on a fresh
' instance those getters return empty or new objects rather than Nothing.
Imports PericolositaSismicaBase.com.dormeto.www

<System.Serializable()> Public Class ClassProgetto
#Region "Varibili"
    ''' <summary>
    ''' A value-type structure from the imported namespace; until PuntoSismico is assigned, it holds
    ''' default values.
    ''' </summary>
    Private _puntoSismico As com.dormeto.www.TipoPuntoSismico
    Private _coefficientiSismici As ClassCoefficientiSismici
    Private _OutSpettroElastico As ModuleDefinizioni.TipoOutSpettroElastico
    Private _OutSpettroProgetto As ModuleDefinizioni.TipoOutSpettroProgetto
    Private _datiGenerali As ClassDatiGenerali
    ''' <summary>
    ''' These ArrayLists are untyped, and because the class is marked Serializable, anything placed
    ''' in them must itself be serializable for binary serialization of the whole project to
    ''' succeed.
    ''' </summary>
    Private _oggettiDisegno As ArrayList
    ''' <summary>
    ''' The images are stored as encoded bytes rather than Bitmap objects, and each stays Nothing
    ''' until its property is set.
    ''' </summary>
    Private _imageLocalizzazione As Byte()
    Private _imageSismogenetiche As Byte()
    Private _imagePerSismSito As Byte()
    Private _imageISPRa As Byte()
    Private _datum As Integer = 0
    ''' <summary>
    ''' The coordinates are held as Single even though their properties take and return Double.
    ''' Single keeps about seven significant digits, so 45.123456789 set through LatitudineWGS84
    ''' reads back as roughly 45.12346.
    ''' </summary>
    Private _latWGS84 As Single
    Private _lngWGS84 As Single
    Private _latED50 As Single
    Private _lngED50 As Single
    Private _tipoInterpolazione As Integer
    Private _via As String = ""
    ''' <summary>
    ''' Default table colours are LemonChiffon for the first row and White for the body, with Black
    ''' text in both.
    ''' </summary>
    Private _colorePrimaRiga As Color = Color.LemonChiffon
    Private _coloreCorpo As Color = Color.White 'Colore del resto della tabella
    Private _coloreTestoPrimaRiga As Color = Color.Black
    Private _coloreTestoCorpo As Color = Color.Black
    Private _descSismogenetiche As String
    Private _descPerSismSito As String
    Private _descISPRA As String
    Private _includiSismogeneticheRelazione As Boolean = False
    Private _includiPerSismSitoRelazione As Boolean = False
    Private _includiISPRARelazione As Boolean = False
    Private _oggettiSismogenetiche As ArrayList
    Private _oggettiPerSismSito As ArrayList
    Private _oggettiISPRA As ArrayList
    Private _altitudine As Single
    Private _SpettriNote As String = ""
#End Region
#Region "Costruttori"
    ''' <summary>
    ''' Creates the five lists, the general-data and coefficient objects, and zeroed spectrum
    ''' structures, and sets the include flags to False and the three descriptions to empty strings.
    ''' Every string field therefore starts empty, while _puntoSismico, the images, the coordinates,
    ''' _tipoInterpolazione and _altitudine keep their type defaults.
    ''' </summary>
    Sub New()
        _datiGenerali = New ClassDatiGenerali
        _oggettiDisegno = New ArrayList
        _coefficientiSismici = New ClassCoefficientiSismici
        ' Calling New on a structure yields a value with every field zero, the same as the field's
        ' default.
        _OutSpettroElastico = New ModuleDefinizioni.TipoOutSpettroElastico
        _OutSpettroProgetto = New ModuleDefinizioni.TipoOutSpettroProgetto
        _oggettiSismogenetiche = New ArrayList
        _oggettiPerSismSito = New ArrayList
        _oggettiISPRA = New ArrayList
        _includiSismogeneticheRelazione = False
        _includiPerSismSitoRelazione = False
        _includiISPRARelazione = False
        _descSismogenetiche = ""
        _descPerSismSito = ""
        _descISPRA = ""
    End Sub
#End Region
#Region "Proprietà"
    Public Property SpettriNote() As String
        Get
            Return _SpettriNote
        End Get
        Set(ByVal value As String)
            _SpettriNote = value
        End Set
    End Property
    Public Property Altitudine() As Single
        Get
            Return _altitudine
        End Get
        Set(ByVal value As Single)
            _altitudine = value
        End Set
    End Property
    ''' <summary>
    ''' The getter hands out the live list, so callers who add or remove items change the project
    ''' itself. The setter replaces the reference and accepts Nothing, after which the getter
    ''' returns Nothing.
    ''' </summary>
    Public Property OggettiSismogenetiche() As ArrayList
        Get
            Return _oggettiSismogenetiche
        End Get
        Set(ByVal value As ArrayList)
            _oggettiSismogenetiche = value
        End Set
    End Property
    Public Property OggettiPerSismSito() As ArrayList
        Get
            Return _oggettiPerSismSito
        End Get
        Set(ByVal value As ArrayList)
            _oggettiPerSismSito = value
        End Set
    End Property
    Public Property OggettiISPRA() As ArrayList
        Get
            Return _oggettiISPRA
        End Get
        Set(ByVal value As ArrayList)
            _oggettiISPRA = value
        End Set
    End Property
    Public Property DescrSismogenetica() As String
        Get
            Return _descSismogenetiche
        End Get
        Set(ByVal value As String)
            _descSismogenetiche = value
        End Set
    End Property
    Public Property DescPerSismSito() As String
        Get
            Return _descPerSismSito
        End Get
        Set(ByVal value As String)
            _descPerSismSito = value
        End Set
    End Property
    Public Property DescISPRA() As String
        Get
            Return _descISPRA
        End Get
        Set(ByVal value As String)
            _descISPRA = value
        End Set
    End Property
    ''' <summary>
    ''' Property names do not match field names exactly, so the link is made only by the body; for
    ''' example, IncludiPerSisSito reads and writes _includiPerSismSitoRelazione.
    ''' </summary>
    Public Property IncludiSismogeneteicheRelazione() As Boolean
        Get
            Return _includiSismogeneticheRelazione
        End Get
        Set(ByVal value As Boolean)
            _includiSismogeneticheRelazione = value
        End Set
    End Property
    Public Property IncludiPerSisSito() As Boolean
        Get
            Return _includiPerSismSitoRelazione
        End Get
        Set(ByVal value As Boolean)
            _includiPerSismSitoRelazione = value
        End Set
    End Property
    Public Property IncludiISPRA() As Boolean
        Get
            Return _includiISPRARelazione
        End Get
        Set(ByVal value As Boolean)
            _includiISPRARelazione = value
        End Set
    End Property
    ''' <summary>
    ''' Each access goes through ClassDatiGenerali's converters, passing ImageFormat.Jpeg when
    ''' storing. The Bitmap given to Set is not kept; only the bytes produced from it are stored.
    ''' </summary>
    Public Property ImageSismogenetiche() As Bitmap
        Get
            Return ClassDatiGenerali.ByteArrayToBitmap(_imageSismogenetiche)
        End Get
        Set(ByVal value As Bitmap)
            _imageSismogenetiche = ClassDatiGenerali.BitmapToByteArray(value, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Set
    End Property
    Public Property ImagePerSismSito() As Bitmap
        Get
            Return ClassDatiGenerali.ByteArrayToBitmap(_imagePerSismSito)
        End Get
        Set(ByVal value As Bitmap)
            _imagePerSismSito = ClassDatiGenerali.BitmapToByteArray(value, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Set
    End Property
    Public Property ImageISPRA() As Bitmap
        Get
            Return ClassDatiGenerali.ByteArrayToBitmap(_imageISPRa)
        End Get
        Set(ByVal value As Bitmap)
            _imageISPRa = ClassDatiGenerali.BitmapToByteArray(value, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Set
    End Property
    ''' <summary>
    ''' Get returns a copy of the structure, so to change one value, read it into a variable, modify
    ''' that variable and assign it back through Set.
    ''' </summary>
    Public Property OutSpettroElastico() As ModuleDefinizioni.TipoOutSpettroElastico
        Get
            Return _OutSpettroElastico
        End Get
        Set(ByVal value As ModuleDefinizioni.TipoOutSpettroElastico)
            _OutSpettroElastico = value
        End Set
    End Property
    Public Property OutSpettroProgetto() As ModuleDefinizioni.TipoOutSpettroProgetto
        Get
            Return _OutSpettroProgetto
        End Get
        Set(ByVal value As ModuleDefinizioni.TipoOutSpettroProgetto)
            _OutSpettroProgetto = value
        End Set
    End Property
    ''' <summary>
    ''' A reference type, so the getter shares the same ClassCoefficientiSismici instance, and
    ''' changes made through it are seen by the project.
    ''' </summary>
    Public Property CoefficientiSismici() As ClassCoefficientiSismici
        Get
            Return _coefficientiSismici
        End Get
        Set(ByVal value As ClassCoefficientiSismici)
            _coefficientiSismici = value
        End Set
    End Property
    Public Property Datum() As Integer
        Get
            Return _datum
        End Get
        Set(ByVal value As Integer)
            _datum = value
        End Set
    End Property
    Public Property Via() As String
        Get
            Return _via
        End Get
        Set(ByVal value As String)
            _via = value
        End Set
    End Property
    Public Property ColorePrimaRiga() As Color
        Get
            Return _colorePrimaRiga
        End Get
        Set(ByVal value As Color)
            _colorePrimaRiga = value
        End Set
    End Property
    Public Property ColoreCorpo() As Color
        Get
            Return _coloreCorpo
        End Get
        Set(ByVal value As Color)
            _coloreCorpo = value
        End Set
    End Property
    Public Property ColoreTestoPrimaRiga() As Color
        Get
            Return _coloreTestoPrimaRiga
        End Get
        Set(ByVal value As Color)
            _coloreTestoPrimaRiga = value
        End Set
    End Property
    Public Property ColoreTestoCorpo() As Color
        Get
            Return _coloreTestoCorpo
        End Get
        Set(ByVal value As Color)
            _coloreTestoCorpo = value
        End Set
    End Property
    Public Property TipoInterpolazione() As Integer
        Get
            Return _tipoInterpolazione
        End Get
        Set(ByVal value As Integer)
            _tipoInterpolazione = value
        End Set
    End Property
    ''' <summary>
    ''' Takes and returns Double, but the setter narrows to Single with CSng and the getter widens
    ''' back, so digits beyond Single precision are lost on the way.
    ''' </summary>
    Public Property LatitudineWGS84() As Double
        Get
            Return _latWGS84
        End Get
        Set(ByVal value As Double)
            _latWGS84 = CSng(value)
        End Set
    End Property
    Public Property LongitudineWGS84() As Double
        Get
            Return _lngWGS84
        End Get
        Set(ByVal value As Double)
            _lngWGS84 = CSng(value)
        End Set
    End Property
    Public Property LatitudineED50() As Double
        Get
            Return _latED50
        End Get
        Set(ByVal value As Double)
            _latED50 = CSng(value)
        End Set
    End Property
    Public Property LongitudineED50() As Double
        Get
            Return _lngED50
        End Get
        Set(ByVal value As Double)
            _lngED50 = CSng(value)
        End Set
    End Property
    ''' <summary>
    ''' Stored the same way as the other images: as bytes converted through ClassDatiGenerali with
    ''' the JPEG format passed in.
    ''' </summary>
    Public Property ImmagineLocalizzazione() As Bitmap
        Get
            Return ClassDatiGenerali.ByteArrayToBitmap(_imageLocalizzazione)
        End Get
        Set(ByVal value As Bitmap)
            _imageLocalizzazione = ClassDatiGenerali.BitmapToByteArray(value, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Set
    End Property
    ''' <summary>
    ''' Also a structure, so it follows the same copy-on-read rule as the spectrum properties.
    ''' </summary>
    Public Property PuntoSismico() As com.dormeto.www.TipoPuntoSismico
        Get
            Return _puntoSismico
        End Get
        Set(ByVal value As com.dormeto.www.TipoPuntoSismico)
            _puntoSismico = value
        End Set
    End Property
    ''' <summary>
    ''' Shares the live list, like the other ArrayList properties, and the setter accepts Nothing.
    ''' </summary>
    Public Property OggettiDisegno() As ArrayList
        Get
            Return _oggettiDisegno
        End Get
        Set(ByVal value As ArrayList)
            _oggettiDisegno = value
        End Set
    End Property
    ''' <summary>
    ''' A reference to the owned ClassDatiGenerali instance; replacing it through Set detaches the
    ''' project from the previous instance.
    ''' </summary>
    Public Property DatiGenerali() As ClassDatiGenerali
        Get
            Return _datiGenerali
        End Get
        Set(ByVal value As ClassDatiGenerali)
            _datiGenerali = value
        End Set
    End Property
#End Region
End Class
