''' <summary>
''' Interfaccia che gestisce il controllo delle versioni
''' </summary>
Public Interface ICheckVersion

    ''' <summary>
    ''' Il metodo chiamato a fine aggiornamento
    ''' </summary>
    Event complete As CompleteHandler

    ''' <summary>
    ''' Metodo che esegue il controllo dell'aggiornamento in modalità sincrona
    ''' </summary>
    Sub CheckUpdates()

    ''' <summary>
    ''' Asynchronous counterpart of CheckUpdates.
    ''' </summary>
    Sub CheckAsyncUpdates()

    ''' <summary>
    ''' Errore eventuale
    ''' </summary>
    ReadOnly Property Errore As String

    ''' <summary>
    ''' True se è aggiornabile, false se non è aggiornabile
    ''' </summary>
    ReadOnly Property Aggiornabile As Boolean

    ''' <summary>
    ''' Versione a cui viene aggiornato il software
    ''' </summary>
    ReadOnly Property VersioneAggiornmento As String

    ''' <summary>
    ''' Url di download dell'aggiornamento
    ''' </summary>
    ReadOnly Property UrlDownload As String

    ReadOnly Property IsInizialized As Boolean

    ReadOnly Property IsAsync As Boolean

    ReadOnly Property AggiornamentoScadeIl As DateTime

    ''' <summary>
    ''' Signature of the complete event. It is declared inside the interface, so other code names it
    ''' ICheckVersion.CompleteHandler.
    ''' </summary>
    Delegate Sub CompleteHandler(sender As Object, e As CheckVersionEventArgs)

End Interface
