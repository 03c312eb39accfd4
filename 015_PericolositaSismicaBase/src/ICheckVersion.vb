''' <summary>
''' Declares an update-check contract with two check methods, a complete event typed by the nested
''' CompleteHandler delegate, and read-only properties that expose the outcome to callers.
''' </summary>
Public Interface ICheckVersion

#Region "=== Events Declarations ==="

    ''' <summary>
    ''' Nested in the interface, so outside code names it ICheckVersion.CompleteHandler. Handlers
    ''' receive CheckVersionEventArgs.
    ''' </summary>
    Delegate Sub CompleteHandler(ByVal sender As Object, ByVal e As CheckVersionEventArgs)

    ''' <summary>
    ''' Subscribers' handlers must match CompleteHandler, so each one receives the sender and a
    ''' CheckVersionEventArgs.
    ''' </summary>
    Event complete As CompleteHandler

#End Region

#Region "=== Methods Decarations ==="

    Sub CheckUpdates()
    Sub CheckAsyncUpdates()

#End Region

#Region "=== Properties Decarations ==="
    ReadOnly Property Errore As String
    ReadOnly Property Aggiornabile As Boolean
    ReadOnly Property VersioneAggiornmento As String
    ReadOnly Property UrlDownload As String
    ReadOnly Property IsInizialized As Boolean
    ReadOnly Property IsAsync As Boolean
    ReadOnly Property AggiornamentoScadeIl As Date

#End Region

End Interface
