Namespace DormeToCad
#Region "DEFINIZIONI DI STRUTTURE TIPO"
    ''' <summary>
    ''' Struttura che memorizza l'intervallo di posizione della Clipbox. 
    ''' Cioè i limiti dei vertici del poligono ruotato in cui verranno inclusi gli oggetti visualizzati del disegno totale.
    ''' </summary>
    ''' 
    Friend Structure ClipBox
        ''' <summary>
        ''' Nothing here keeps xmin at or below xmax, or ymin at or below ymax.
        ''' </summary>
        Public xmin As Single
        Public xmax As Single
        Public ymin As Single
        Public ymax As Single
    End Structure
#Region "DEFINIZIONI PER I GRIP"
    ''' <summary>
    ''' Struttura che definisce un punto critico di controllo di un oggetto nell'area compresa del quadrato movibile entro cui la presenza
    ''' del puntatore del mouse permette il prelievo e la modifica dei grip dell'oggetto.
    ''' </summary>
    ''' Campi:
    ''' Valid +V: punto critico trovato,   -V: punto critico non trovato;
    ''' Dist: distanza del punto dal puntatore;
    ''' ObjIdx: indice del punto nell'array degli oggetti;
    ''' VertIdx: indice del punto nell'array dei punti dell'oggetto;
    ''' ObjID: codice identificativo dell'oggetto corrispondente al numero progressivo aggiornato per ogni oggetto del disegno; 
    ''' Questa operazione e' tipica del computer graphics.
    ''' 
    Public Structure GripResult
        ''' <summary>
        ''' A default GripResult has Valid False and both indices 0. Check Valid before using ObjIdx
        ''' or VertIdx, since 0 is also a real index.
        ''' </summary>
        Public Dist As Double
        Public VertIdx As Integer
        Public ObjID As Integer
        Public ObjIdx As Integer
        ''' <summary>
        ''' Dist is only meaningful when Valid is True.
        ''' </summary>
        Public Valid As Boolean 'Valid: True = gripresult valido (ObjIdx e VertIdx contengono il risultato) False = Invalid (USED)
    End Structure
#End Region 'DEFINIZIONI PER I GRIP
    ''' <summary>
    ''' String fields start as Nothing, not empty strings, until assigned.
    ''' </summary>
    Friend Structure rGloDXFFilter
        Public Action As String
        Public FileName As String
        Public Pos As Coord
        Public Sca As Coord
        Public Filt As Integer
        Public Bx As Mod3D.Box3D
        Public sLayers As String
        Public bytes As Integer
        Public lines As Integer
        Public Angle As Double
    End Structure
    ''' <summary>
    ''' Struttura in cui vengono memorizzati i dati di stampa del documento.
    ''' </summary>
    ''' 
    Friend Structure rPrinter
        ''' <summary>
        ''' A new rPrinter has Nothing strings, zero scales and dDoPrint False, so set the fields
        ''' before use.
        ''' </summary>
        Public PaperName As String    'Name of Paper format(Es: "A3")
        Public dScale As Double
        Public sScale As String
        Public dOrg As Coord
        Public dUm As String
        Public dUmConv As Double
        Public dReturn As Integer
        Public dDoPrint As Boolean
        Public dBox As Box
        Public pExt As Coord
        Public dMono As Boolean
    End Structure
#End Region
End Namespace
