Namespace com.dormeto.www
    
    ''' <summary>
    ''' Client proxy for ServiceSoap; DebuggerStepThrough makes the debugger step over these
    ''' members, so breakpoints must be set inside them to stop here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap)
        Implements Liquiter.com.dormeto.www.ServiceSoap
        
        ''' <summary>
        ''' Begin adapter handed to InvokeAsync by CalcolaParametriSismiciAsync; stays Nothing until
        ''' that method first runs, then the same instance is reused for every later call on this
        ''' client.
        ''' </summary>
        Private onBeginCalcolaParametriSismiciDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End adapter paired with the field above; InvokeAsync calls it to turn the IAsyncResult
        ''' into the Object array that becomes the event's Results.
        ''' </summary>
        Private onEndCalcolaParametriSismiciDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion callback that InvokeAsync calls once the operation finishes; it converts the
        ''' base event args into CalcolaParametriSismiciCompletedEventArgs and raises the public
        ''' event.
        ''' </summary>
        Private onCalcolaParametriSismiciCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same begin/end/completed triple as above, for CalcolaParametriSismiciIsolaAsync; filled
        ''' lazily on its first call.
        ''' </summary>
        Private onBeginCalcolaParametriSismiciIsolaDelegate As BeginOperationDelegate
        
        Private onEndCalcolaParametriSismiciIsolaDelegate As EndOperationDelegate
        
        Private onCalcolaParametriSismiciIsolaCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for GetListaIsoleAsync, filled lazily on its first call.
        ''' </summary>
        Private onBeginGetListaIsoleDelegate As BeginOperationDelegate
        
        Private onEndGetListaIsoleDelegate As EndOperationDelegate
        
        Private onGetListaIsoleCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for CovertiCoordinateAsync, the Single-precision coordinate conversion.
        ''' </summary>
        Private onBeginCovertiCoordinateDelegate As BeginOperationDelegate
        
        Private onEndCovertiCoordinateDelegate As EndOperationDelegate
        
        Private onCovertiCoordinateCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for CovertiCoordinateDAsync, the Double-precision coordinate conversion.
        ''' </summary>
        Private onBeginCovertiCoordinateDDelegate As BeginOperationDelegate
        
        Private onEndCovertiCoordinateDDelegate As EndOperationDelegate
        
        Private onCovertiCoordinateDCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for CalcolaParametriSismiciExtendedAsync, the Single-precision variant
        ''' with datum and coordinate outputs.
        ''' </summary>
        Private onBeginCalcolaParametriSismiciExtendedDelegate As BeginOperationDelegate
        
        Private onEndCalcolaParametriSismiciExtendedDelegate As EndOperationDelegate
        
        Private onCalcolaParametriSismiciExtendedCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for CalcolaParametriSismiciExtendedDAsync, the Double-precision
        ''' counterpart of the fields above.
        ''' </summary>
        Private onBeginCalcolaParametriSismiciExtendedDDelegate As BeginOperationDelegate
        
        Private onEndCalcolaParametriSismiciExtendedDDelegate As EndOperationDelegate
        
        Private onCalcolaParametriSismiciExtendedDCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for FileTransferAsync.
        ''' </summary>
        Private onBeginFileTransferDelegate As BeginOperationDelegate
        
        Private onEndFileTransferDelegate As EndOperationDelegate
        
        Private onFileTransferCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate triple for SendByEmailAsync.
        ''' </summary>
        Private onBeginSendByEmailDelegate As BeginOperationDelegate
        
        Private onEndSendByEmailDelegate As EndOperationDelegate
        
        Private onSendByEmailCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ClientBase resolves the endpoint for the ServiceSoap contract from the application's
        ''' configuration file, so that file must define a matching client endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured client endpoint by its name, useful when the configuration holds
        ''' more than one endpoint for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviours from the named configured endpoint but sends to the given
        ''' address string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the overload above, with the address already built as an EndpointAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all: the binding and address are supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised when a CalcolaParametriSismiciAsync call finishes, successfully or not; handlers
        ''' read the result, error, cancellation flag and user state from the event args.
        ''' </summary>
        Public Event CalcolaParametriSismiciCompleted As System.EventHandler(Of CalcolaParametriSismiciCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a CalcolaParametriSismiciIsolaAsync call finishes.
        ''' </summary>
        Public Event CalcolaParametriSismiciIsolaCompleted As System.EventHandler(Of CalcolaParametriSismiciIsolaCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a GetListaIsoleAsync call finishes.
        ''' </summary>
        Public Event GetListaIsoleCompleted As System.EventHandler(Of GetListaIsoleCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a CovertiCoordinateAsync call finishes; the args carry both converted
        ''' coordinates.
        ''' </summary>
        Public Event CovertiCoordinateCompleted As System.EventHandler(Of CovertiCoordinateCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a CovertiCoordinateDAsync call finishes.
        ''' </summary>
        Public Event CovertiCoordinateDCompleted As System.EventHandler(Of CovertiCoordinateDCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a CalcolaParametriSismiciExtendedAsync call finishes.
        ''' </summary>
        Public Event CalcolaParametriSismiciExtendedCompleted As System.EventHandler(Of CalcolaParametriSismiciExtendedCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a CalcolaParametriSismiciExtendedDAsync call finishes.
        ''' </summary>
        Public Event CalcolaParametriSismiciExtendedDCompleted As System.EventHandler(Of CalcolaParametriSismiciExtendedDCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a FileTransferAsync call finishes.
        ''' </summary>
        Public Event FileTransferCompleted As System.EventHandler(Of FileTransferCompletedEventArgs)
        
        ''' <summary>
        ''' Raised when a SendByEmailAsync call finishes.
        ''' </summary>
        Public Event SendByEmailCompleted As System.EventHandler(Of SendByEmailCompletedEventArgs)
        
        ''' <summary>
        ''' Message-level implementation of the contract operation: the request object goes straight
        ''' to MyBase.Channel, which opens the channel on first use. The convenience overloads
        ''' funnel into this member through the interface cast, so this is the one place where the
        ''' synchronous call reaches the wire. EditorBrowsable Advanced keeps it out of the default
        ''' IntelliSense list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CalcolaParametriSismici(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponse Implements Liquiter.com.dormeto.www.ServiceSoap.CalcolaParametriSismici
            Return MyBase.Channel.CalcolaParametriSismici(request)
        End Function
        
        ''' <summary>
        ''' Blocking convenience call: builds a request from the four plain arguments, waits for the
        ''' service, and returns only the TipoPuntoSismico taken from the response body. Channel
        ''' faults and communication exceptions propagate to the caller unchanged.
        ''' </summary>
        Public Function CalcolaParametriSismici(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciRequestBody()
            inValue.Body.latitudine = latitudine
            inValue.Body.longitudine = longitudine
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            ' Casting Me to the interface dispatches to the Implements member above, which takes
            ' the whole request and returns the whole response.
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).CalcolaParametriSismici(inValue)
            Return retVal.Body.CalcolaParametriSismiciResult
        End Function
        
        ''' <summary>
        ''' Starts the operation on the channel and returns at once; the callback fires when the
        ''' reply arrives, and the returned IAsyncResult must then be passed to an End method to get
        ''' the response or the exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismici(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginCalcolaParametriSismici
            Return MyBase.Channel.BeginCalcolaParametriSismici(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin that builds the same request as the blocking overload; finish it with
        ''' EndCalcolaParametriSismici(result) to obtain the TipoPuntoSismico.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismici(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciRequestBody()
            inValue.Body.latitudine = latitudine
            inValue.Body.longitudine = longitudine
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginCalcolaParametriSismici(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End method under a different name, because the public
        ''' EndCalcolaParametriSismici below takes the same single IAsyncResult argument and VB
        ''' overloads can't differ only by return type. The Implements clause binds it to the
        ''' contract member regardless of its name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function com_dormeto_www_ServiceSoap_EndCalcolaParametriSismici(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndCalcolaParametriSismici
            Return MyBase.Channel.EndCalcolaParametriSismici(result)
        End Function
        
        ''' <summary>
        ''' Completes a call started by either BeginCalcolaParametriSismici overload and unwraps the
        ''' result from the response body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCalcolaParametriSismici(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.TipoPuntoSismico
            ' The interface cast is what reaches the renamed member above; calling
            ' Me.EndCalcolaParametriSismici(result) here would call this same method again and
            ' recurse without end.
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndCalcolaParametriSismici(result)
            Return retVal.Body.CalcolaParametriSismiciResult
        End Function
        
        ''' <summary>
        ''' Matches BeginOperationDelegate so InvokeAsync can start the call: it receives the Object
        ''' array built in CalcolaParametriSismiciAsync and reads index 0 as latitudine, 1 as
        ''' longitudine, 2 as IdClasse and 3 as VitaNominale. Changing the order on one side only
        ''' would mix the arguments up or make CType fail at run time.
        ''' </summary>
        Private Function OnBeginCalcolaParametriSismici(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim latitudine As Double = CType(inValues(0),Double)
            Dim longitudine As Double = CType(inValues(1),Double)
            Dim IdClasse As Integer = CType(inValues(2),Integer)
            Dim VitaNominale As Integer = CType(inValues(3),Integer)
            Return Me.BeginCalcolaParametriSismici(latitudine, longitudine, IdClasse, VitaNominale, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Matches EndOperationDelegate: the one-element array it returns becomes e.Results, so
        ''' index 0 of Results is the TipoPuntoSismico. An exception thrown by the End call is
        ''' caught by InvokeAsync and reported through e.Error instead.
        ''' </summary>
        Private Function OnEndCalcolaParametriSismici(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Liquiter.com.dormeto.www.TipoPuntoSismico = Me.EndCalcolaParametriSismici(result)
            ' The completed event args read the result from this position, so it must stay at
            ' index 0.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback given to InvokeAsync; the state argument is the base
        ''' InvokeAsyncCompletedEventArgs, holding the Results array from
        ''' OnEndCalcolaParametriSismici plus error, cancellation and user state.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciCompleted(ByVal state As Object)
            ' CalcolaParametriSismiciCompletedEvent is the event's implicit backing delegate field
            ' in VB; testing it skips building the event args when no handler is attached.
            If (Not (Me.CalcolaParametriSismiciCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                ' Copies all four values into the operation-specific args, so a handler can check
                ' Error and Cancelled before touching the result.
                RaiseEvent CalcolaParametriSismiciCompleted(Me, New CalcolaParametriSismiciCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state: it passes Nothing, so handlers can't tell overlapping calls
        ''' apart by UserState.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer)
            Me.CalcolaParametriSismiciAsync(latitudine, longitudine, IdClasse, VitaNominale, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start: the three delegates are created on first use and cached in fields,
        ''' then InvokeAsync runs begin, end and completion in that order. Returns before the
        ''' service replies; the result arrives only through CalcolaParametriSismiciCompleted.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal userState As Object)
            If (Me.onBeginCalcolaParametriSismiciDelegate Is Nothing) Then
                Me.onBeginCalcolaParametriSismiciDelegate = AddressOf Me.OnBeginCalcolaParametriSismici
            End If
            If (Me.onEndCalcolaParametriSismiciDelegate Is Nothing) Then
                Me.onEndCalcolaParametriSismiciDelegate = AddressOf Me.OnEndCalcolaParametriSismici
            End If
            If (Me.onCalcolaParametriSismiciCompletedDelegate Is Nothing) Then
                Me.onCalcolaParametriSismiciCompletedDelegate = AddressOf Me.OnCalcolaParametriSismiciCompleted
            End If
            ' The boxed array order here must match the indexes read in
            ' OnBeginCalcolaParametriSismici; userState comes back unchanged as UserState in the
            ' completed event.
            MyBase.InvokeAsync(Me.onBeginCalcolaParametriSismiciDelegate, New Object() {latitudine, longitudine, IdClasse, VitaNominale}, Me.onEndCalcolaParametriSismiciDelegate, Me.onCalcolaParametriSismiciCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the island variant; forwards the request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CalcolaParametriSismiciIsola(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponse Implements Liquiter.com.dormeto.www.ServiceSoap.CalcolaParametriSismiciIsola
            Return MyBase.Channel.CalcolaParametriSismiciIsola(request)
        End Function
        
        ''' <summary>
        ''' Blocking call for the island variant: indexIsola is an EIsola value rather than
        ''' coordinates, and interpolazione is sent alongside IdClasse and VitaNominale. Returns the
        ''' same TipoPuntoSismico type as the coordinate-based call.
        ''' </summary>
        Public Function CalcolaParametriSismiciIsola(ByVal indexIsola As Liquiter.com.dormeto.www.EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequestBody()
            inValue.Body.indexIsola = indexIsola
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            inValue.Body.interpolazione = interpolazione
            ' The interface cast reaches the request-level Implements member above.
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).CalcolaParametriSismiciIsola(inValue)
            Return retVal.Body.CalcolaParametriSismiciIsolaResult
        End Function
        
        ''' <summary>
        ''' Starts the island request on the channel; finish with an End method using the returned
        ''' IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismiciIsola(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginCalcolaParametriSismiciIsola
            Return MyBase.Channel.BeginCalcolaParametriSismiciIsola(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin that fills the request body exactly like the blocking overload, in the
        ''' same field order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismiciIsola(ByVal indexIsola As Liquiter.com.dormeto.www.EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequestBody()
            inValue.Body.indexIsola = indexIsola
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            inValue.Body.interpolazione = interpolazione
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginCalcolaParametriSismiciIsola(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed interface End for the same reason as the one for CalcolaParametriSismici: the
        ''' public EndCalcolaParametriSismiciIsola below has an identical parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function com_dormeto_www_ServiceSoap_EndCalcolaParametriSismiciIsola(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndCalcolaParametriSismiciIsola
            Return MyBase.Channel.EndCalcolaParametriSismiciIsola(result)
        End Function
        
        ''' <summary>
        ''' Finishes an island call and returns only the TipoPuntoSismico, discarding the response
        ''' wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCalcolaParametriSismiciIsola(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndCalcolaParametriSismiciIsola(result)
            Return retVal.Body.CalcolaParametriSismiciIsolaResult
        End Function
        
        ''' <summary>
        ''' Unpacks the array from CalcolaParametriSismiciIsolaAsync: index 0 is the EIsola value, 1
        ''' IdClasse, 2 VitaNominale, 3 interpolazione. The enum is boxed and unboxed as EIsola, so
        ''' its order matters as much as the integers'.
        ''' </summary>
        Private Function OnBeginCalcolaParametriSismiciIsola(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim indexIsola As Liquiter.com.dormeto.www.EIsola = CType(inValues(0),Liquiter.com.dormeto.www.EIsola)
            Dim IdClasse As Integer = CType(inValues(1),Integer)
            Dim VitaNominale As Integer = CType(inValues(2),Integer)
            Dim interpolazione As Integer = CType(inValues(3),Integer)
            Return Me.BeginCalcolaParametriSismiciIsola(indexIsola, IdClasse, VitaNominale, interpolazione, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns a one-element array that becomes e.Results, with the TipoPuntoSismico at index
        ''' 0.
        ''' </summary>
        Private Function OnEndCalcolaParametriSismiciIsola(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Liquiter.com.dormeto.www.TipoPuntoSismico = Me.EndCalcolaParametriSismiciIsola(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the island variant; wraps the base args into
        ''' CalcolaParametriSismiciIsolaCompletedEventArgs.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciIsolaCompleted(ByVal state As Object)
            If (Not (Me.CalcolaParametriSismiciIsolaCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CalcolaParametriSismiciIsolaCompleted(Me, New CalcolaParametriSismiciIsolaCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the island call with no user state.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciIsolaAsync(ByVal indexIsola As Liquiter.com.dormeto.www.EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer)
            Me.CalcolaParametriSismiciIsolaAsync(indexIsola, IdClasse, VitaNominale, interpolazione, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the three island delegates on first use, then hands them to
        ''' InvokeAsync; the result arrives only through CalcolaParametriSismiciIsolaCompleted.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciIsolaAsync(ByVal indexIsola As Liquiter.com.dormeto.www.EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal userState As Object)
            If (Me.onBeginCalcolaParametriSismiciIsolaDelegate Is Nothing) Then
                Me.onBeginCalcolaParametriSismiciIsolaDelegate = AddressOf Me.OnBeginCalcolaParametriSismiciIsola
            End If
            If (Me.onEndCalcolaParametriSismiciIsolaDelegate Is Nothing) Then
                Me.onEndCalcolaParametriSismiciIsolaDelegate = AddressOf Me.OnEndCalcolaParametriSismiciIsola
            End If
            If (Me.onCalcolaParametriSismiciIsolaCompletedDelegate Is Nothing) Then
                Me.onCalcolaParametriSismiciIsolaCompletedDelegate = AddressOf Me.OnCalcolaParametriSismiciIsolaCompleted
            End If
            ' Argument order here is what OnBeginCalcolaParametriSismiciIsola reads by index.
            MyBase.InvokeAsync(Me.onBeginCalcolaParametriSismiciIsolaDelegate, New Object() {indexIsola, IdClasse, VitaNominale, interpolazione}, Me.onEndCalcolaParametriSismiciIsolaDelegate, Me.onCalcolaParametriSismiciIsolaCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the island list; passes the request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetListaIsole(ByVal request As Liquiter.com.dormeto.www.GetListaIsoleRequest) As Liquiter.com.dormeto.www.GetListaIsoleResponse Implements Liquiter.com.dormeto.www.ServiceSoap.GetListaIsole
            Return MyBase.Channel.GetListaIsole(request)
        End Function
        
        ''' <summary>
        ''' Blocking call with no inputs that returns the ArrayOfString from the response body.
        ''' </summary>
        Public Function GetListaIsole() As Liquiter.com.dormeto.www.ArrayOfString
            Dim inValue As Liquiter.com.dormeto.www.GetListaIsoleRequest = New Liquiter.com.dormeto.www.GetListaIsoleRequest()
            ' The body has no fields to set, but an empty body object is still attached so the
            ' request carries a body.
            inValue.Body = New Liquiter.com.dormeto.www.GetListaIsoleRequestBody()
            Dim retVal As Liquiter.com.dormeto.www.GetListaIsoleResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).GetListaIsole(inValue)
            Return retVal.Body.GetListaIsoleResult
        End Function
        
        ''' <summary>
        ''' Starts the list request on the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetListaIsole(ByVal request As Liquiter.com.dormeto.www.GetListaIsoleRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginGetListaIsole
            Return MyBase.Channel.BeginGetListaIsole(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin that needs only the callback and state, since the request has no
        ''' parameters.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetListaIsole(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.GetListaIsoleRequest = New Liquiter.com.dormeto.www.GetListaIsoleRequest()
            inValue.Body = New Liquiter.com.dormeto.www.GetListaIsoleRequestBody()
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginGetListaIsole(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed interface End, because the public EndGetListaIsole below has the same single
        ''' IAsyncResult parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function com_dormeto_www_ServiceSoap_EndGetListaIsole(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.GetListaIsoleResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndGetListaIsole
            Return MyBase.Channel.EndGetListaIsole(result)
        End Function
        
        ''' <summary>
        ''' Finishes the list call and returns the ArrayOfString.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetListaIsole(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.ArrayOfString
            Dim retVal As Liquiter.com.dormeto.www.GetListaIsoleResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndGetListaIsole(result)
            Return retVal.Body.GetListaIsoleResult
        End Function
        
        ''' <summary>
        ''' inValues is ignored: GetListaIsoleAsync passes Nothing for it, so this method must not
        ''' index the array.
        ''' </summary>
        Private Function OnBeginGetListaIsole(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetListaIsole(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the ArrayOfString at index 0 of the Results array.
        ''' </summary>
        Private Function OnEndGetListaIsole(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Liquiter.com.dormeto.www.ArrayOfString = Me.EndGetListaIsole(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the list call; builds GetListaIsoleCompletedEventArgs from the
        ''' base args.
        ''' </summary>
        Private Sub OnGetListaIsoleCompleted(ByVal state As Object)
            If (Not (Me.GetListaIsoleCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetListaIsoleCompleted(Me, New GetListaIsoleCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the list call with no user state.
        ''' </summary>
        Public Overloads Sub GetListaIsoleAsync()
            Me.GetListaIsoleAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the list delegates on first use, then starts the call through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetListaIsoleAsync(ByVal userState As Object)
            If (Me.onBeginGetListaIsoleDelegate Is Nothing) Then
                Me.onBeginGetListaIsoleDelegate = AddressOf Me.OnBeginGetListaIsole
            End If
            If (Me.onEndGetListaIsoleDelegate Is Nothing) Then
                Me.onEndGetListaIsoleDelegate = AddressOf Me.OnEndGetListaIsole
            End If
            If (Me.onGetListaIsoleCompletedDelegate Is Nothing) Then
                Me.onGetListaIsoleCompletedDelegate = AddressOf Me.OnGetListaIsoleCompleted
            End If
            ' Nothing replaces the argument array because there are no inputs;
            ' OnBeginGetListaIsole relies on that.
            MyBase.InvokeAsync(Me.onBeginGetListaIsoleDelegate, Nothing, Me.onEndGetListaIsoleDelegate, Me.onGetListaIsoleCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the Single-precision coordinate conversion; passes the request to
        ''' the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CovertiCoordinate(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateRequest) As Liquiter.com.dormeto.www.CovertiCoordinateResponse Implements Liquiter.com.dormeto.www.ServiceSoap.CovertiCoordinate
            Return MyBase.Channel.CovertiCoordinate(request)
        End Function
        
        ''' <summary>
        ''' Blocking conversion of one point from one reference system, named by the from string, to
        ''' another, named by the to string. latConv and lngConv work as in/out: their current
        ''' values are sent in the request, then both are overwritten from the response, so any
        ''' value the caller put in them is replaced.
        ''' </summary>
        Public Sub CovertiCoordinate(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByRef latConv As Single, ByRef lngConv As Single)
            Dim inValue As Liquiter.com.dormeto.www.CovertiCoordinateRequest = New Liquiter.com.dormeto.www.CovertiCoordinateRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CovertiCoordinateRequestBody()
            inValue.Body.lat = lat
            inValue.Body.lng = lng
            inValue.Body.from = from
            ' The brackets escape To, which is a reserved word in VB.
            inValue.Body.to = [to]
            ' The incoming output values travel with the request; for example, passing latConv = 0
            ' still sends 0 to the service.
            inValue.Body.latConv = latConv
            inValue.Body.lngConv = lngConv
            Dim retVal As Liquiter.com.dormeto.www.CovertiCoordinateResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).CovertiCoordinate(inValue)
            ' Both outputs are copied back only after the call returns; if the call throws, the
            ' caller's variables keep their old values.
            latConv = retVal.Body.latConv
            lngConv = retVal.Body.lngConv
        End Sub
        
        ''' <summary>
        ''' Starts the conversion on the channel; the converted values come back only through an End
        ''' method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCovertiCoordinate(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginCovertiCoordinate
            Return MyBase.Channel.BeginCovertiCoordinate(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin: latConv and lngConv are taken ByVal here, so they only seed the
        ''' request and are never updated by this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCovertiCoordinate(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByVal latConv As Single, ByVal lngConv As Single, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.CovertiCoordinateRequest = New Liquiter.com.dormeto.www.CovertiCoordinateRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CovertiCoordinateRequestBody()
            inValue.Body.lat = lat
            inValue.Body.lng = lng
            inValue.Body.from = from
            inValue.Body.to = [to]
            inValue.Body.latConv = latConv
            inValue.Body.lngConv = lngConv
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginCovertiCoordinate(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Here the interface End keeps its own name, because the public overload below has an
        ''' extra ByRef parameter and so a different signature.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCovertiCoordinate(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CovertiCoordinateResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndCovertiCoordinate
            Return MyBase.Channel.EndCovertiCoordinate(result)
        End Function
        
        ''' <summary>
        ''' Splits the two outputs: latConv is the return value and lngConv comes back through the
        ''' ByRef argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCovertiCoordinate(ByVal result As System.IAsyncResult, ByRef lngConv As Single) As Single
            Dim retVal As Liquiter.com.dormeto.www.CovertiCoordinateResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndCovertiCoordinate(result)
            ' lngConv is set before returning, so the caller's variable is filled only if the End
            ' call succeeds.
            lngConv = retVal.Body.lngConv
            Return retVal.Body.latConv
        End Function
        
        ''' <summary>
        ''' Unpacks six values from the array built in CovertiCoordinateAsync: lat, lng, from, to,
        ''' latConv, lngConv at indexes 0 to 5. The two strings sit between the Singles, so moving
        ''' an entry breaks both the types and the meaning.
        ''' </summary>
        Private Function OnBeginCovertiCoordinate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim lat As Single = CType(inValues(0),Single)
            Dim lng As Single = CType(inValues(1),Single)
            Dim from As String = CType(inValues(2),String)
            Dim [to] As String = CType(inValues(3),String)
            Dim latConv As Single = CType(inValues(4),Single)
            Dim lngConv As Single = CType(inValues(5),Single)
            Return Me.BeginCovertiCoordinate(lat, lng, from, [to], latConv, lngConv, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapts the End call to an Object array: lngConv starts as a local so it can be passed
        ''' ByRef, and the returned latitude is kept alongside it.
        ''' </summary>
        Private Function OnEndCovertiCoordinate(ByVal result As System.IAsyncResult) As Object()
            ' GetDefaultValueForInitialization yields the type's default, 0 for Single, only so
            ' the local is assigned before being passed ByRef.
            Dim lngConv As Single = Me.GetDefaultValueForInitialization(Of Single)()
            Dim retVal As Single = Me.EndCovertiCoordinate(result, lngConv)
            ' Results is ordered longitude first, then latitude: a reply of latConv 45.5 and
            ' lngConv 9.2 gives Results(0) = 9.2 and Results(1) = 45.5, the reverse of the request
            ' order.
            Return New Object() {lngConv, retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the Single conversion; CovertiCoordinateCompletedEventArgs
        ''' receives the two-element Results array built above.
        ''' </summary>
        Private Sub OnCovertiCoordinateCompleted(ByVal state As Object)
            If (Not (Me.CovertiCoordinateCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CovertiCoordinateCompleted(Me, New CovertiCoordinateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the conversion with no user state; latConv and lngConv only seed the request.
        ''' </summary>
        Public Overloads Sub CovertiCoordinateAsync(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByVal latConv As Single, ByVal lngConv As Single)
            Me.CovertiCoordinateAsync(lat, lng, from, [to], latConv, lngConv, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the conversion delegates on first use; the converted values arrive
        ''' only through CovertiCoordinateCompleted.
        ''' </summary>
        Public Overloads Sub CovertiCoordinateAsync(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByVal latConv As Single, ByVal lngConv As Single, ByVal userState As Object)
            If (Me.onBeginCovertiCoordinateDelegate Is Nothing) Then
                Me.onBeginCovertiCoordinateDelegate = AddressOf Me.OnBeginCovertiCoordinate
            End If
            If (Me.onEndCovertiCoordinateDelegate Is Nothing) Then
                Me.onEndCovertiCoordinateDelegate = AddressOf Me.OnEndCovertiCoordinate
            End If
            If (Me.onCovertiCoordinateCompletedDelegate Is Nothing) Then
                Me.onCovertiCoordinateCompletedDelegate = AddressOf Me.OnCovertiCoordinateCompleted
            End If
            ' This six-value order must match the indexes read in OnBeginCovertiCoordinate.
            MyBase.InvokeAsync(Me.onBeginCovertiCoordinateDelegate, New Object() {lat, lng, from, [to], latConv, lngConv}, Me.onEndCovertiCoordinateDelegate, Me.onCovertiCoordinateCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the Double-precision conversion; passes the request to the channel
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CovertiCoordinateD(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateDRequest) As Liquiter.com.dormeto.www.CovertiCoordinateDResponse Implements Liquiter.com.dormeto.www.ServiceSoap.CovertiCoordinateD
            Return MyBase.Channel.CovertiCoordinateD(request)
        End Function
        
        ''' <summary>
        ''' Double-precision twin of CovertiCoordinate: the same in/out handling of latConv and
        ''' lngConv, with values sent first and then overwritten from the response.
        ''' </summary>
        Public Sub CovertiCoordinateD(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByRef latConv As Double, ByRef lngConv As Double)
            Dim inValue As Liquiter.com.dormeto.www.CovertiCoordinateDRequest = New Liquiter.com.dormeto.www.CovertiCoordinateDRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CovertiCoordinateDRequestBody()
            inValue.Body.lat = lat
            inValue.Body.lng = lng
            inValue.Body.from = from
            inValue.Body.to = [to]
            inValue.Body.latConv = latConv
            inValue.Body.lngConv = lngConv
            Dim retVal As Liquiter.com.dormeto.www.CovertiCoordinateDResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).CovertiCoordinateD(inValue)
            latConv = retVal.Body.latConv
            lngConv = retVal.Body.lngConv
        End Sub
        
        ''' <summary>
        ''' Starts the Double conversion on the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCovertiCoordinateD(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateDRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginCovertiCoordinateD
            Return MyBase.Channel.BeginCovertiCoordinateD(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin; the ByVal latConv and lngConv only seed the request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCovertiCoordinateD(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByVal latConv As Double, ByVal lngConv As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.CovertiCoordinateDRequest = New Liquiter.com.dormeto.www.CovertiCoordinateDRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CovertiCoordinateDRequestBody()
            inValue.Body.lat = lat
            inValue.Body.lng = lng
            inValue.Body.from = from
            inValue.Body.to = [to]
            inValue.Body.latConv = latConv
            inValue.Body.lngConv = lngConv
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginCovertiCoordinateD(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End under its own name; the overload below differs by its extra ByRef
        ''' parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCovertiCoordinateD(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CovertiCoordinateDResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndCovertiCoordinateD
            Return MyBase.Channel.EndCovertiCoordinateD(result)
        End Function
        
        ''' <summary>
        ''' As in the Single version, latitude is returned and longitude comes back through the
        ''' ByRef argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCovertiCoordinateD(ByVal result As System.IAsyncResult, ByRef lngConv As Double) As Double
            Dim retVal As Liquiter.com.dormeto.www.CovertiCoordinateDResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndCovertiCoordinateD(result)
            lngConv = retVal.Body.lngConv
            Return retVal.Body.latConv
        End Function
        
        Private Function OnBeginCovertiCoordinateD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim lat As Double = CType(inValues(0),Double)
            Dim lng As Double = CType(inValues(1),Double)
            Dim from As String = CType(inValues(2),String)
            Dim [to] As String = CType(inValues(3),String)
            Dim latConv As Double = CType(inValues(4),Double)
            Dim lngConv As Double = CType(inValues(5),Double)
            Return Me.BeginCovertiCoordinateD(lat, lng, from, [to], latConv, lngConv, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same layout as the Single adapter: Results(0) is lngConv and Results(1) is latConv, each
        ''' a Double whose local starts at 0.
        ''' </summary>
        Private Function OnEndCovertiCoordinateD(ByVal result As System.IAsyncResult) As Object()
            Dim lngConv As Double = Me.GetDefaultValueForInitialization(Of Double)()
            Dim retVal As Double = Me.EndCovertiCoordinateD(result, lngConv)
            Return New Object() {lngConv, retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the Double conversion; builds
        ''' CovertiCoordinateDCompletedEventArgs.
        ''' </summary>
        Private Sub OnCovertiCoordinateDCompleted(ByVal state As Object)
            If (Not (Me.CovertiCoordinateDCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CovertiCoordinateDCompleted(Me, New CovertiCoordinateDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the Double conversion with no user state.
        ''' </summary>
        Public Overloads Sub CovertiCoordinateDAsync(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByVal latConv As Double, ByVal lngConv As Double)
            Me.CovertiCoordinateDAsync(lat, lng, from, [to], latConv, lngConv, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the Double-conversion delegates on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub CovertiCoordinateDAsync(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByVal latConv As Double, ByVal lngConv As Double, ByVal userState As Object)
            If (Me.onBeginCovertiCoordinateDDelegate Is Nothing) Then
                Me.onBeginCovertiCoordinateDDelegate = AddressOf Me.OnBeginCovertiCoordinateD
            End If
            If (Me.onEndCovertiCoordinateDDelegate Is Nothing) Then
                Me.onEndCovertiCoordinateDDelegate = AddressOf Me.OnEndCovertiCoordinateD
            End If
            If (Me.onCovertiCoordinateDCompletedDelegate Is Nothing) Then
                Me.onCovertiCoordinateDCompletedDelegate = AddressOf Me.OnCovertiCoordinateDCompleted
            End If
            ' Six-value order must match OnBeginCovertiCoordinateD.
            MyBase.InvokeAsync(Me.onBeginCovertiCoordinateDDelegate, New Object() {lat, lng, from, [to], latConv, lngConv}, Me.onEndCovertiCoordinateDDelegate, Me.onCovertiCoordinateDCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the extended Single-precision calculation; passes the request to the
        ''' channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CalcolaParametriSismiciExtended(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponse Implements Liquiter.com.dormeto.www.ServiceSoap.CalcolaParametriSismiciExtended
            Return MyBase.Channel.CalcolaParametriSismiciExtended(request)
        End Function
        
        ''' <summary>
        ''' Blocking call taking a point in the reference system named by Datum plus IdClasse,
        ''' VitaNominale and interpolazione. It returns a TipoPuntoSismico and fills four ByRef
        ''' outputs: an ED50 latitude/longitude pair and a WGS84 pair. All four are sent with their
        ''' current values and then overwritten from the response.
        ''' </summary>
        Public Function CalcolaParametriSismiciExtended(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByRef latED50 As Single, ByRef lngED50 As Single, ByRef latWgs84 As Single, ByRef lngWgs84 As Single) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequestBody()
            inValue.Body.latitudine = latitudine
            inValue.Body.longitudine = longitudine
            inValue.Body.Datum = Datum
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            inValue.Body.interpolazione = interpolazione
            ' The four output variables are copied into the request before the call, so the
            ' service sees whatever values the caller left in them.
            inValue.Body.latED50 = latED50
            inValue.Body.lngED50 = lngED50
            inValue.Body.latWgs84 = latWgs84
            inValue.Body.lngWgs84 = lngWgs84
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).CalcolaParametriSismiciExtended(inValue)
            ' The outputs are assigned only after a successful reply; an exception leaves the
            ' caller's variables unchanged.
            latED50 = retVal.Body.latED50
            lngED50 = retVal.Body.lngED50
            latWgs84 = retVal.Body.latWgs84
            lngWgs84 = retVal.Body.lngWgs84
            Return retVal.Body.CalcolaParametriSismiciExtendedResult
        End Function
        
        ''' <summary>
        ''' Starts the extended calculation on the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismiciExtended(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginCalcolaParametriSismiciExtended
            Return MyBase.Channel.BeginCalcolaParametriSismiciExtended(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin with all ten values ByVal; the four coordinate values only seed the
        ''' request and are never updated here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismiciExtended(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Single, ByVal lngED50 As Single, ByVal latWgs84 As Single, ByVal lngWgs84 As Single, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequestBody()
            inValue.Body.latitudine = latitudine
            inValue.Body.longitudine = longitudine
            inValue.Body.Datum = Datum
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            inValue.Body.interpolazione = interpolazione
            inValue.Body.latED50 = latED50
            inValue.Body.lngED50 = lngED50
            inValue.Body.latWgs84 = latWgs84
            inValue.Body.lngWgs84 = lngWgs84
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginCalcolaParametriSismiciExtended(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End keeps its own name; the public overload below takes four extra ByRef
        ''' parameters, so the signatures differ.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCalcolaParametriSismiciExtended(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndCalcolaParametriSismiciExtended
            Return MyBase.Channel.EndCalcolaParametriSismiciExtended(result)
        End Function
        
        ''' <summary>
        ''' Finishes the extended call: the four ByRef arguments receive the ED50 and WGS84 pairs,
        ''' and the return value is the TipoPuntoSismico.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCalcolaParametriSismiciExtended(ByVal result As System.IAsyncResult, ByRef latED50 As Single, ByRef lngED50 As Single, ByRef latWgs84 As Single, ByRef lngWgs84 As Single) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndCalcolaParametriSismiciExtended(result)
            latED50 = retVal.Body.latED50
            lngED50 = retVal.Body.lngED50
            latWgs84 = retVal.Body.latWgs84
            lngWgs84 = retVal.Body.lngWgs84
            Return retVal.Body.CalcolaParametriSismiciExtendedResult
        End Function
        
        ''' <summary>
        ''' Unpacks ten values in the order built by CalcolaParametriSismiciExtendedAsync:
        ''' coordinates at 0 and 1, Datum at 2, the three integers at 3 to 5, then the ED50 pair at
        ''' 6 and 7 and the WGS84 pair at 8 and 9.
        ''' </summary>
        Private Function OnBeginCalcolaParametriSismiciExtended(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim latitudine As Single = CType(inValues(0),Single)
            Dim longitudine As Single = CType(inValues(1),Single)
            Dim Datum As String = CType(inValues(2),String)
            Dim IdClasse As Integer = CType(inValues(3),Integer)
            Dim VitaNominale As Integer = CType(inValues(4),Integer)
            Dim interpolazione As Integer = CType(inValues(5),Integer)
            Dim latED50 As Single = CType(inValues(6),Single)
            Dim lngED50 As Single = CType(inValues(7),Single)
            Dim latWgs84 As Single = CType(inValues(8),Single)
            Dim lngWgs84 As Single = CType(inValues(9),Single)
            Return Me.BeginCalcolaParametriSismiciExtended(latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the four ByRef outputs into locals that start at 0, then boxes them together
        ''' with the result.
        ''' </summary>
        Private Function OnEndCalcolaParametriSismiciExtended(ByVal result As System.IAsyncResult) As Object()
            Dim latED50 As Single = Me.GetDefaultValueForInitialization(Of Single)()
            Dim lngED50 As Single = Me.GetDefaultValueForInitialization(Of Single)()
            Dim latWgs84 As Single = Me.GetDefaultValueForInitialization(Of Single)()
            Dim lngWgs84 As Single = Me.GetDefaultValueForInitialization(Of Single)()
            Dim retVal As Liquiter.com.dormeto.www.TipoPuntoSismico = Me.EndCalcolaParametriSismiciExtended(result, latED50, lngED50, latWgs84, lngWgs84)
            ' Results layout: 0 latED50, 1 lngED50, 2 latWgs84, 3 lngWgs84, 4 the
            ' TipoPuntoSismico, so the main result is last rather than first as in the other
            ' operations.
            Return New Object() {latED50, lngED50, latWgs84, lngWgs84, retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the extended call;
        ''' CalcolaParametriSismiciExtendedCompletedEventArgs receives the five-element Results
        ''' array.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciExtendedCompleted(ByVal state As Object)
            If (Not (Me.CalcolaParametriSismiciExtendedCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CalcolaParametriSismiciExtendedCompleted(Me, New CalcolaParametriSismiciExtendedCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the extended call with no user state.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedAsync(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Single, ByVal lngED50 As Single, ByVal latWgs84 As Single, ByVal lngWgs84 As Single)
            Me.CalcolaParametriSismiciExtendedAsync(latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the extended delegates on first use; the result and the four
        ''' coordinates arrive only through CalcolaParametriSismiciExtendedCompleted.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedAsync(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Single, ByVal lngED50 As Single, ByVal latWgs84 As Single, ByVal lngWgs84 As Single, ByVal userState As Object)
            If (Me.onBeginCalcolaParametriSismiciExtendedDelegate Is Nothing) Then
                Me.onBeginCalcolaParametriSismiciExtendedDelegate = AddressOf Me.OnBeginCalcolaParametriSismiciExtended
            End If
            If (Me.onEndCalcolaParametriSismiciExtendedDelegate Is Nothing) Then
                Me.onEndCalcolaParametriSismiciExtendedDelegate = AddressOf Me.OnEndCalcolaParametriSismiciExtended
            End If
            If (Me.onCalcolaParametriSismiciExtendedCompletedDelegate Is Nothing) Then
                Me.onCalcolaParametriSismiciExtendedCompletedDelegate = AddressOf Me.OnCalcolaParametriSismiciExtendedCompleted
            End If
            ' Ten-value order must match the indexes read in
            ' OnBeginCalcolaParametriSismiciExtended.
            MyBase.InvokeAsync(Me.onBeginCalcolaParametriSismiciExtendedDelegate, New Object() {latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84}, Me.onEndCalcolaParametriSismiciExtendedDelegate, Me.onCalcolaParametriSismiciExtendedCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the Double-precision extended calculation; passes the request to the
        ''' channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CalcolaParametriSismiciExtendedD(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponse Implements Liquiter.com.dormeto.www.ServiceSoap.CalcolaParametriSismiciExtendedD
            Return MyBase.Channel.CalcolaParametriSismiciExtendedD(request)
        End Function
        
        ''' <summary>
        ''' Double-precision twin of CalcolaParametriSismiciExtended, with the same inputs, the same
        ''' in/out handling of the ED50 and WGS84 pairs and the same TipoPuntoSismico result.
        ''' </summary>
        Public Function CalcolaParametriSismiciExtendedD(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByRef latED50 As Double, ByRef lngED50 As Double, ByRef latWgs84 As Double, ByRef lngWgs84 As Double) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequestBody()
            inValue.Body.latitudine = latitudine
            inValue.Body.longitudine = longitudine
            inValue.Body.Datum = Datum
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            inValue.Body.interpolazione = interpolazione
            inValue.Body.latED50 = latED50
            inValue.Body.lngED50 = lngED50
            inValue.Body.latWgs84 = latWgs84
            inValue.Body.lngWgs84 = lngWgs84
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).CalcolaParametriSismiciExtendedD(inValue)
            latED50 = retVal.Body.latED50
            lngED50 = retVal.Body.lngED50
            latWgs84 = retVal.Body.latWgs84
            lngWgs84 = retVal.Body.lngWgs84
            Return retVal.Body.CalcolaParametriSismiciExtendedDResult
        End Function
        
        ''' <summary>
        ''' Starts the Double extended calculation on the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismiciExtendedD(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginCalcolaParametriSismiciExtendedD
            Return MyBase.Channel.BeginCalcolaParametriSismiciExtendedD(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin; the four ByVal coordinate values only seed the request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCalcolaParametriSismiciExtendedD(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Double, ByVal lngED50 As Double, ByVal latWgs84 As Double, ByVal lngWgs84 As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest()
            inValue.Body = New Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequestBody()
            inValue.Body.latitudine = latitudine
            inValue.Body.longitudine = longitudine
            inValue.Body.Datum = Datum
            inValue.Body.IdClasse = IdClasse
            inValue.Body.VitaNominale = VitaNominale
            inValue.Body.interpolazione = interpolazione
            inValue.Body.latED50 = latED50
            inValue.Body.lngED50 = lngED50
            inValue.Body.latWgs84 = latWgs84
            inValue.Body.lngWgs84 = lngWgs84
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginCalcolaParametriSismiciExtendedD(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End under its own name; the overload below differs by its four ByRef
        ''' parameters.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCalcolaParametriSismiciExtendedD(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndCalcolaParametriSismiciExtendedD
            Return MyBase.Channel.EndCalcolaParametriSismiciExtendedD(result)
        End Function
        
        ''' <summary>
        ''' Fills the four Double outputs from the response body and returns the TipoPuntoSismico.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCalcolaParametriSismiciExtendedD(ByVal result As System.IAsyncResult, ByRef latED50 As Double, ByRef lngED50 As Double, ByRef latWgs84 As Double, ByRef lngWgs84 As Double) As Liquiter.com.dormeto.www.TipoPuntoSismico
            Dim retVal As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndCalcolaParametriSismiciExtendedD(result)
            latED50 = retVal.Body.latED50
            lngED50 = retVal.Body.lngED50
            latWgs84 = retVal.Body.latWgs84
            lngWgs84 = retVal.Body.lngWgs84
            Return retVal.Body.CalcolaParametriSismiciExtendedDResult
        End Function
        
        ''' <summary>
        ''' Same ten-index layout as the Single adapter, read as Doubles.
        ''' </summary>
        Private Function OnBeginCalcolaParametriSismiciExtendedD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim latitudine As Double = CType(inValues(0),Double)
            Dim longitudine As Double = CType(inValues(1),Double)
            Dim Datum As String = CType(inValues(2),String)
            Dim IdClasse As Integer = CType(inValues(3),Integer)
            Dim VitaNominale As Integer = CType(inValues(4),Integer)
            Dim interpolazione As Integer = CType(inValues(5),Integer)
            Dim latED50 As Double = CType(inValues(6),Double)
            Dim lngED50 As Double = CType(inValues(7),Double)
            Dim latWgs84 As Double = CType(inValues(8),Double)
            Dim lngWgs84 As Double = CType(inValues(9),Double)
            Return Me.BeginCalcolaParametriSismiciExtendedD(latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Four Double locals start at 0 so they can be passed ByRef to the End call.
        ''' </summary>
        Private Function OnEndCalcolaParametriSismiciExtendedD(ByVal result As System.IAsyncResult) As Object()
            Dim latED50 As Double = Me.GetDefaultValueForInitialization(Of Double)()
            Dim lngED50 As Double = Me.GetDefaultValueForInitialization(Of Double)()
            Dim latWgs84 As Double = Me.GetDefaultValueForInitialization(Of Double)()
            Dim lngWgs84 As Double = Me.GetDefaultValueForInitialization(Of Double)()
            Dim retVal As Liquiter.com.dormeto.www.TipoPuntoSismico = Me.EndCalcolaParametriSismiciExtendedD(result, latED50, lngED50, latWgs84, lngWgs84)
            ' Results order matches the Single version: the four coordinates at 0 to 3, the
            ' TipoPuntoSismico at 4.
            Return New Object() {latED50, lngED50, latWgs84, lngWgs84, retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the Double extended call; builds
        ''' CalcolaParametriSismiciExtendedDCompletedEventArgs.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciExtendedDCompleted(ByVal state As Object)
            If (Not (Me.CalcolaParametriSismiciExtendedDCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CalcolaParametriSismiciExtendedDCompleted(Me, New CalcolaParametriSismiciExtendedDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the Double extended call with no user state.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedDAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Double, ByVal lngED50 As Double, ByVal latWgs84 As Double, ByVal lngWgs84 As Double)
            Me.CalcolaParametriSismiciExtendedDAsync(latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the Double extended delegates on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedDAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Double, ByVal lngED50 As Double, ByVal latWgs84 As Double, ByVal lngWgs84 As Double, ByVal userState As Object)
            If (Me.onBeginCalcolaParametriSismiciExtendedDDelegate Is Nothing) Then
                Me.onBeginCalcolaParametriSismiciExtendedDDelegate = AddressOf Me.OnBeginCalcolaParametriSismiciExtendedD
            End If
            If (Me.onEndCalcolaParametriSismiciExtendedDDelegate Is Nothing) Then
                Me.onEndCalcolaParametriSismiciExtendedDDelegate = AddressOf Me.OnEndCalcolaParametriSismiciExtendedD
            End If
            If (Me.onCalcolaParametriSismiciExtendedDCompletedDelegate Is Nothing) Then
                Me.onCalcolaParametriSismiciExtendedDCompletedDelegate = AddressOf Me.OnCalcolaParametriSismiciExtendedDCompleted
            End If
            ' Ten-value order must match OnBeginCalcolaParametriSismiciExtendedD.
            MyBase.InvokeAsync(Me.onBeginCalcolaParametriSismiciExtendedDDelegate, New Object() {latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84}, Me.onEndCalcolaParametriSismiciExtendedDDelegate, Me.onCalcolaParametriSismiciExtendedDCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for the file upload; passes the request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FileTransfer(ByVal request As Liquiter.com.dormeto.www.FileTransferRequest) As Liquiter.com.dormeto.www.FileTransferResponse Implements Liquiter.com.dormeto.www.ServiceSoap.FileTransfer
            Return MyBase.Channel.FileTransfer(request)
        End Function
        
        ''' <summary>
        ''' Blocking upload of a byte buffer under the name Fname; returns the string the service
        ''' puts in the response body. The whole buffer is placed in one request, so its size is
        ''' bounded by the binding's message size limits.
        ''' </summary>
        Public Function FileTransfer(ByVal buff() As Byte, ByVal Fname As String) As String
            Dim inValue As Liquiter.com.dormeto.www.FileTransferRequest = New Liquiter.com.dormeto.www.FileTransferRequest()
            inValue.Body = New Liquiter.com.dormeto.www.FileTransferRequestBody()
            inValue.Body.buff = buff
            inValue.Body.Fname = Fname
            Dim retVal As Liquiter.com.dormeto.www.FileTransferResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).FileTransfer(inValue)
            Return retVal.Body.FileTransferResult
        End Function
        
        ''' <summary>
        ''' Starts the upload on the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginFileTransfer(ByVal request As Liquiter.com.dormeto.www.FileTransferRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginFileTransfer
            Return MyBase.Channel.BeginFileTransfer(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin that builds the same two-field request as the blocking overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginFileTransfer(ByVal buff() As Byte, ByVal Fname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.FileTransferRequest = New Liquiter.com.dormeto.www.FileTransferRequest()
            inValue.Body = New Liquiter.com.dormeto.www.FileTransferRequestBody()
            inValue.Body.buff = buff
            inValue.Body.Fname = Fname
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginFileTransfer(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed interface End, because the public EndFileTransfer below has the same single
        ''' IAsyncResult parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function com_dormeto_www_ServiceSoap_EndFileTransfer(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.FileTransferResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndFileTransfer
            Return MyBase.Channel.EndFileTransfer(result)
        End Function
        
        ''' <summary>
        ''' Finishes the upload and returns the service's string reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndFileTransfer(ByVal result As System.IAsyncResult) As String
            Dim retVal As Liquiter.com.dormeto.www.FileTransferResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndFileTransfer(result)
            Return retVal.Body.FileTransferResult
        End Function
        
        ''' <summary>
        ''' Index 0 is the byte array and index 1 the file name, as packed by FileTransferAsync.
        ''' </summary>
        Private Function OnBeginFileTransfer(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim buff() As Byte = CType(inValues(0),Byte())
            Dim Fname As String = CType(inValues(1),String)
            Return Me.BeginFileTransfer(buff, Fname, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the reply string at index 0 of Results.
        ''' </summary>
        Private Function OnEndFileTransfer(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndFileTransfer(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the upload; builds FileTransferCompletedEventArgs.
        ''' </summary>
        Private Sub OnFileTransferCompleted(ByVal state As Object)
            If (Not (Me.FileTransferCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent FileTransferCompleted(Me, New FileTransferCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the upload with no user state.
        ''' </summary>
        Public Overloads Sub FileTransferAsync(ByVal buff() As Byte, ByVal Fname As String)
            Me.FileTransferAsync(buff, Fname, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the upload delegates on first use; the reply arrives only through
        ''' FileTransferCompleted.
        ''' </summary>
        Public Overloads Sub FileTransferAsync(ByVal buff() As Byte, ByVal Fname As String, ByVal userState As Object)
            If (Me.onBeginFileTransferDelegate Is Nothing) Then
                Me.onBeginFileTransferDelegate = AddressOf Me.OnBeginFileTransfer
            End If
            If (Me.onEndFileTransferDelegate Is Nothing) Then
                Me.onEndFileTransferDelegate = AddressOf Me.OnEndFileTransfer
            End If
            If (Me.onFileTransferCompletedDelegate Is Nothing) Then
                Me.onFileTransferCompletedDelegate = AddressOf Me.OnFileTransferCompleted
            End If
            ' Two-value order must match OnBeginFileTransfer.
            MyBase.InvokeAsync(Me.onBeginFileTransferDelegate, New Object() {buff, Fname}, Me.onEndFileTransferDelegate, Me.onFileTransferCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for sending a file by email; passes the request to the channel
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SendByEmail(ByVal request As Liquiter.com.dormeto.www.SendByEmailRequest) As Liquiter.com.dormeto.www.SendByEmailResponse Implements Liquiter.com.dormeto.www.ServiceSoap.SendByEmail
            Return MyBase.Channel.SendByEmail(request)
        End Function
        
        ''' <summary>
        ''' Blocking call that sends a byte buffer and file name with from and to addresses; returns
        ''' the service's string reply.
        ''' </summary>
        Public Function SendByEmail(ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String) As String
            Dim inValue As Liquiter.com.dormeto.www.SendByEmailRequest = New Liquiter.com.dormeto.www.SendByEmailRequest()
            inValue.Body = New Liquiter.com.dormeto.www.SendByEmailRequestBody()
            inValue.Body.buff = buff
            inValue.Body.Fname = Fname
            inValue.Body.from = from
            inValue.Body.to = [to]
            Dim retVal As Liquiter.com.dormeto.www.SendByEmailResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).SendByEmail(inValue)
            Return retVal.Body.SendByEmailResult
        End Function
        
        ''' <summary>
        ''' Starts the email request on the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSendByEmail(ByVal request As Liquiter.com.dormeto.www.SendByEmailRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Liquiter.com.dormeto.www.ServiceSoap.BeginSendByEmail
            Return MyBase.Channel.BeginSendByEmail(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin that fills the four body fields in the same order as the blocking
        ''' overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginSendByEmail(ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Liquiter.com.dormeto.www.SendByEmailRequest = New Liquiter.com.dormeto.www.SendByEmailRequest()
            inValue.Body = New Liquiter.com.dormeto.www.SendByEmailRequestBody()
            inValue.Body.buff = buff
            inValue.Body.Fname = Fname
            inValue.Body.from = from
            inValue.Body.to = [to]
            Return CType(Me,Liquiter.com.dormeto.www.ServiceSoap).BeginSendByEmail(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed interface End, because the public EndSendByEmail below has the same single
        ''' IAsyncResult parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function com_dormeto_www_ServiceSoap_EndSendByEmail(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.SendByEmailResponse Implements Liquiter.com.dormeto.www.ServiceSoap.EndSendByEmail
            Return MyBase.Channel.EndSendByEmail(result)
        End Function
        
        ''' <summary>
        ''' Finishes the email call and returns the reply string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndSendByEmail(ByVal result As System.IAsyncResult) As String
            Dim retVal As Liquiter.com.dormeto.www.SendByEmailResponse = CType(Me,Liquiter.com.dormeto.www.ServiceSoap).EndSendByEmail(result)
            Return retVal.Body.SendByEmailResult
        End Function
        
        ''' <summary>
        ''' Reads buff, Fname, from and to at indexes 0 to 3; from and to are both strings, so
        ''' swapping them would pass without any conversion error.
        ''' </summary>
        Private Function OnBeginSendByEmail(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim buff() As Byte = CType(inValues(0),Byte())
            Dim Fname As String = CType(inValues(1),String)
            Dim from As String = CType(inValues(2),String)
            Dim [to] As String = CType(inValues(3),String)
            Return Me.BeginSendByEmail(buff, Fname, from, [to], callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the reply string at index 0 of Results.
        ''' </summary>
        Private Function OnEndSendByEmail(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndSendByEmail(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the email call; builds SendByEmailCompletedEventArgs.
        ''' </summary>
        Private Sub OnSendByEmailCompleted(ByVal state As Object)
            If (Not (Me.SendByEmailCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Liquiter.com.dormeto.www.ServiceSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendByEmailCompleted(Me, New SendByEmailCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the email call with no user state.
        ''' </summary>
        Public Overloads Sub SendByEmailAsync(ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String)
            Me.SendByEmailAsync(buff, Fname, from, [to], Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates and caches the email delegates on first use; the reply arrives only through
        ''' SendByEmailCompleted.
        ''' </summary>
        Public Overloads Sub SendByEmailAsync(ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String, ByVal userState As Object)
            If (Me.onBeginSendByEmailDelegate Is Nothing) Then
                Me.onBeginSendByEmailDelegate = AddressOf Me.OnBeginSendByEmail
            End If
            If (Me.onEndSendByEmailDelegate Is Nothing) Then
                Me.onEndSendByEmailDelegate = AddressOf Me.OnEndSendByEmail
            End If
            If (Me.onSendByEmailCompletedDelegate Is Nothing) Then
                Me.onSendByEmailCompletedDelegate = AddressOf Me.OnSendByEmailCompleted
            End If
            ' Four-value order must match OnBeginSendByEmail.
            MyBase.InvokeAsync(Me.onBeginSendByEmailDelegate, New Object() {buff, Fname, from, [to]}, Me.onEndSendByEmailDelegate, Me.onSendByEmailCompletedDelegate, userState)
        End Sub
    End Class
    
End Namespace
