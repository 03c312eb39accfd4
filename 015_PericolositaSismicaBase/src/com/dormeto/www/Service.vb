' Calls a remote SOAP service over HTTP for seismic parameters by point or by EIsola value, a list
' of islands, coordinate conversion between named datums, and upload or mailing of a byte buffer.
' Each remote operation has three entry points: a blocking method that unpacks the result array
' from Invoke, a short async overload that passes a Nothing user state, and a full async overload
' that caches its completion delegate in a field. The private On…OperationCompleted handler turns
' the base class's completion data into a typed event. The endpoint is read from application
' settings in the constructor, and the shadowed Url and UseDefaultCredentials properties share one
' flag that decides whether default credentials stay on when the endpoint moves.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.dormeto.www
    
    ''' <summary>
    ''' Every operation goes through the inherited Invoke or InvokeAsync, and the binding attribute
    ''' here names the binding that the per-method SOAP attributes refer to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation, left Nothing until that operation's first async
        ''' call and then reused by every later call, so the delegate is built only once per client
        ''' instance.
        ''' </summary>
        Private CalcolaParametriSismiciOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalcolaParametriSismiciIsolaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetListaIsoleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CovertiCoordinateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CovertiCoordinateDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalcolaParametriSismiciExtendedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalcolaParametriSismiciExtendedDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FileTransferOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen the credential mode, or once the constructor found a
        ''' non-local endpoint. While it is False, the Url setter may switch default credentials off
        ''' again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The URL is assigned through the shadowed Url property, so its setter rules already apply
        ''' here, before the credential defaults are chosen.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.ParametriSismici_com_dormeto_www_Service
            ' Local endpoint, for example localhost on port 8080: default credentials are switched
            ' on without marking them as the caller's choice, so a later move to a remote URL can
            ' undo them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as explicitly configured, so later Url changes never
                ' alter UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so this setter logic only runs when the property is
        ''' reached through a variable typed as Service. Code that holds the object as
        ''' SoapHttpClientProtocol sets the base URL directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL (MyBase.Url) is checked before it is replaced. Example: the old
                ' value is localhost:8080, the flag is False and the new value is a remote host,
                ' so default credentials are turned off. A move from localhost:8080 to
                ' localhost:9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly, so the flag stays False, and a later move back to a
                    ' local URL does not turn credentials on again, because only the constructor
                    ' does that.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadowed. Setting it through a base-class reference skips the flag update below, so
        ''' the Url setter may later override that choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even one to the current value, stops the Url setter
                ' from changing credentials from then on.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One public event per operation, raised only from the matching On…OperationCompleted
        ''' handler after an async call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Public Event CalcolaParametriSismiciCompleted As CalcolaParametriSismiciCompletedEventHandler
        
        Public Event CalcolaParametriSismiciIsolaCompleted As CalcolaParametriSismiciIsolaCompletedEventHandler
        
        Public Event GetListaIsoleCompleted As GetListaIsoleCompletedEventHandler
        
        Public Event CovertiCoordinateCompleted As CovertiCoordinateCompletedEventHandler
        
        Public Event CovertiCoordinateDCompleted As CovertiCoordinateDCompletedEventHandler
        
        Public Event CalcolaParametriSismiciExtendedCompleted As CalcolaParametriSismiciExtendedCompletedEventHandler
        
        Public Event CalcolaParametriSismiciExtendedDCompleted As CalcolaParametriSismiciExtendedDCompletedEventHandler
        
        Public Event FileTransferCompleted As FileTransferCompletedEventHandler
        
        Public Event SendByEmailCompleted As SendByEmailCompletedEventHandler
        
        ''' <summary>
        ''' The action and namespaces in this attribute must match the service contract. The
        ''' parameters are wrapped in one element and sent in the order of the array passed to
        ''' Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalcolaParametriSismici", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalcolaParametriSismici(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer) As TipoPuntoSismico
            ' The array order must match the declared parameter order. Invoke blocks until the
            ' response arrives, and a SOAP fault or transport error surfaces as an exception from
            ' this call.
            Dim results() As Object = Me.Invoke("CalcolaParametriSismici", New Object() {latitudine, longitudine, IdClasse, VitaNominale})
            ' Element 0 holds the single return value. The cast throws if the deserialized object
            ' is not a TipoPuntoSismico.
            Return CType(results(0),TipoPuntoSismico)
        End Function
        
        ''' <summary>
        ''' Convenience overload. Because it passes a Nothing user state, these calls cannot be told
        ''' apart in the completion event or cancelled one by one through CancelAsync.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer)
            Me.CalcolaParametriSismiciAsync(latitudine, longitudine, IdClasse, VitaNominale, Nothing)
        End Sub
        
        Public Overloads Sub CalcolaParametriSismiciAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal userState As Object)
            ' The delegate is created lazily and stored, so repeated async calls share one
            ' instance instead of allocating a new one each time.
            If (Me.CalcolaParametriSismiciOperationCompleted Is Nothing) Then
                Me.CalcolaParametriSismiciOperationCompleted = AddressOf Me.OnCalcolaParametriSismiciOperationCompleted
            End If
            ' Returns at once. The base class later invokes the cached callback with an
            ' InvokeCompletedEventArgs that carries the results, any error, the cancelled flag and
            ' the userState given here.
            Me.InvokeAsync("CalcolaParametriSismici", New Object() {latitudine, longitudine, IdClasse, VitaNominale}, Me.CalcolaParametriSismiciOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion as Object because SendOrPostCallback takes one Object argument.
        ''' The cast below assumes it is always the InvokeCompletedEventArgs that InvokeAsync
        ''' supplies.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciOperationCompleted(ByVal arg As Object)
            ' CalcolaParametriSismiciCompletedEvent is the backing delegate Visual Basic creates
            ' for the event. It is Nothing while no handler is attached, and in that case the
            ' result is dropped without any notice.
            If (Not (Me.CalcolaParametriSismiciCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed as the raw object array. The typed result is read from it by
                ' the event-args class, so a failed call still raises the event, with Error set.
                RaiseEvent CalcolaParametriSismiciCompleted(Me, New CalcolaParametriSismiciCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as the point-based call, but the location is an EIsola value, and an
        ''' interpolation integer is sent as the last parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalcolaParametriSismiciIsola", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalcolaParametriSismiciIsola(ByVal indexIsola As EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer) As TipoPuntoSismico
            Dim results() As Object = Me.Invoke("CalcolaParametriSismiciIsola", New Object() {indexIsola, IdClasse, VitaNominale, interpolazione})
            Return CType(results(0),TipoPuntoSismico)
        End Function
        
        Public Overloads Sub CalcolaParametriSismiciIsolaAsync(ByVal indexIsola As EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer)
            Me.CalcolaParametriSismiciIsolaAsync(indexIsola, IdClasse, VitaNominale, interpolazione, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached delegate and event for this operation are separate from those of the
        ''' point-based call, so the handlers of each operation only see their own completions.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciIsolaAsync(ByVal indexIsola As EIsola, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal userState As Object)
            If (Me.CalcolaParametriSismiciIsolaOperationCompleted Is Nothing) Then
                Me.CalcolaParametriSismiciIsolaOperationCompleted = AddressOf Me.OnCalcolaParametriSismiciIsolaOperationCompleted
            End If
            Me.InvokeAsync("CalcolaParametriSismiciIsola", New Object() {indexIsola, IdClasse, VitaNominale, interpolazione}, Me.CalcolaParametriSismiciIsolaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CalcolaParametriSismiciIsolaCompleted only when a handler is attached, and wraps
        ''' the same four pieces of completion data.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciIsolaOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalcolaParametriSismiciIsolaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CalcolaParametriSismiciIsolaCompleted(Me, New CalcolaParametriSismiciIsolaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, and the response is a string array that is returned as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetListaIsole", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListaIsole() As String()
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 gives no
            ' elements. It sends an empty request wrapper.
            Dim results() As Object = Me.Invoke("GetListaIsole", New Object(-1) {})
            ' The cast yields Nothing if the response carried no array. Callers should check for
            ' Nothing before looping over it.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Without a user state the list request cannot be told apart from other pending list
        ''' requests in GetListaIsoleCompleted.
        ''' </summary>
        Public Overloads Sub GetListaIsoleAsync()
            Me.GetListaIsoleAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetListaIsoleAsync(ByVal userState As Object)
            If (Me.GetListaIsoleOperationCompleted Is Nothing) Then
                Me.GetListaIsoleOperationCompleted = AddressOf Me.OnGetListaIsoleOperationCompleted
            End If
            ' Passes the same empty parameter array as the blocking call, together with the cached
            ' callback.
            Me.InvokeAsync("GetListaIsole", New Object(-1) {}, Me.GetListaIsoleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the list result through GetListaIsoleCompleted, and does nothing when no
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetListaIsoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetListaIsoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetListaIsoleCompleted(Me, New GetListaIsoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Converts a single-precision point between the datums named by from and to. The converted
        ''' pair comes back through the two ByRef parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CovertiCoordinate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CovertiCoordinate(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByRef latConv As Single, ByRef lngConv As Single)
            ' latConv and lngConv are sent in the request too, because they are in/out parameters
            ' of the wrapped operation. Their incoming values travel with the call, but the code
            ' below discards them.
            Dim results() As Object = Me.Invoke("CovertiCoordinate", New Object() {lat, lng, from, [to], latConv, lngConv})
            ' This Sub has no return value, so results(0) and results(1) are the two out values in
            ' declaration order: latitude first, then longitude.
            latConv = CType(results(0),Single)
            lngConv = CType(results(1),Single)
        End Sub
        
        ''' <summary>
        ''' The async form takes the conversion outputs ByVal. The converted values are only
        ''' available from the completion event's results, never from these arguments.
        ''' </summary>
        Public Overloads Sub CovertiCoordinateAsync(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByVal latConv As Single, ByVal lngConv As Single)
            Me.CovertiCoordinateAsync(lat, lng, from, [to], latConv, lngConv, Nothing)
        End Sub
        
        Public Overloads Sub CovertiCoordinateAsync(ByVal lat As Single, ByVal lng As Single, ByVal from As String, ByVal [to] As String, ByVal latConv As Single, ByVal lngConv As Single, ByVal userState As Object)
            If (Me.CovertiCoordinateOperationCompleted Is Nothing) Then
                Me.CovertiCoordinateOperationCompleted = AddressOf Me.OnCovertiCoordinateOperationCompleted
            End If
            ' Same parameter order as the blocking call. Any change to the parameter list must be
            ' made in both places.
            Me.InvokeAsync("CovertiCoordinate", New Object() {lat, lng, from, [to], latConv, lngConv}, Me.CovertiCoordinateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CovertiCoordinateCompleted, and the converted pair is inside the Results array
        ''' that is passed on.
        ''' </summary>
        Private Sub OnCovertiCoordinateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CovertiCoordinateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CovertiCoordinateCompleted(Me, New CovertiCoordinateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Double-precision twin of CovertiCoordinate. It calls a separate remote operation with
        ''' its own action, so the two are not interchangeable on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CovertiCoordinateD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CovertiCoordinateD(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByRef latConv As Double, ByRef lngConv As Double)
            ' The in/out pair again travels in the request. The response gives back exactly two
            ' values.
            Dim results() As Object = Me.Invoke("CovertiCoordinateD", New Object() {lat, lng, from, [to], latConv, lngConv})
            latConv = CType(results(0),Double)
            lngConv = CType(results(1),Double)
        End Sub
        
        Public Overloads Sub CovertiCoordinateDAsync(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByVal latConv As Double, ByVal lngConv As Double)
            Me.CovertiCoordinateDAsync(lat, lng, from, [to], latConv, lngConv, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached delegate and event, separate from the single-precision conversion.
        ''' </summary>
        Public Overloads Sub CovertiCoordinateDAsync(ByVal lat As Double, ByVal lng As Double, ByVal from As String, ByVal [to] As String, ByVal latConv As Double, ByVal lngConv As Double, ByVal userState As Object)
            If (Me.CovertiCoordinateDOperationCompleted Is Nothing) Then
                Me.CovertiCoordinateDOperationCompleted = AddressOf Me.OnCovertiCoordinateDOperationCompleted
            End If
            Me.InvokeAsync("CovertiCoordinateD", New Object() {lat, lng, from, [to], latConv, lngConv}, Me.CovertiCoordinateDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CovertiCoordinateDCompleted when a handler is attached, and otherwise drops the
        ''' result.
        ''' </summary>
        Private Sub OnCovertiCoordinateDOperationCompleted(ByVal arg As Object)
            If (Not (Me.CovertiCoordinateDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CovertiCoordinateDCompleted(Me, New CovertiCoordinateDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combines a seismic lookup with coordinate conversion. The point is given in the datum
        ''' named by Datum, and the call also returns the point in ED50 and WGS84 through four ByRef
        ''' Singles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalcolaParametriSismiciExtended", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalcolaParametriSismiciExtended(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByRef latED50 As Single, ByRef lngED50 As Single, ByRef latWgs84 As Single, ByRef lngWgs84 As Single) As TipoPuntoSismico
            ' Ten parameters in declaration order. The four output coordinates are also sent, as
            ' in/out values.
            Dim results() As Object = Me.Invoke("CalcolaParametriSismiciExtended", New Object() {latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84})
            ' Here results(0) is the return value, so the out parameters start at index 1: 1 is
            ' latED50, 2 is lngED50, 3 is latWgs84 and 4 is lngWgs84.
            latED50 = CType(results(1),Single)
            lngED50 = CType(results(2),Single)
            latWgs84 = CType(results(3),Single)
            lngWgs84 = CType(results(4),Single)
            ' The return value is read last, but it sits at index 0. Reordering the parameters
            ' would shift indices 1 to 4.
            Return CType(results(0),TipoPuntoSismico)
        End Function
        
        ''' <summary>
        ''' The coordinate outputs are ByVal here. They are only sent in the request, and the
        ''' converted values must be read from the completion event.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedAsync(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Single, ByVal lngED50 As Single, ByVal latWgs84 As Single, ByVal lngWgs84 As Single)
            Me.CalcolaParametriSismiciExtendedAsync(latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84, Nothing)
        End Sub
        
        Public Overloads Sub CalcolaParametriSismiciExtendedAsync(ByVal latitudine As Single, ByVal longitudine As Single, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Single, ByVal lngED50 As Single, ByVal latWgs84 As Single, ByVal lngWgs84 As Single, ByVal userState As Object)
            If (Me.CalcolaParametriSismiciExtendedOperationCompleted Is Nothing) Then
                Me.CalcolaParametriSismiciExtendedOperationCompleted = AddressOf Me.OnCalcolaParametriSismiciExtendedOperationCompleted
            End If
            ' The argument array mirrors the blocking call exactly, so the server receives the
            ' same ten elements.
            Me.InvokeAsync("CalcolaParametriSismiciExtended", New Object() {latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84}, Me.CalcolaParametriSismiciExtendedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CalcolaParametriSismiciExtendedCompleted. The five-element result layout
        ''' described above is carried in Results without changes.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciExtendedOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalcolaParametriSismiciExtendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CalcolaParametriSismiciExtendedCompleted(Me, New CalcolaParametriSismiciExtendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Double-precision version of the extended call, with the same result layout: index 0 is
        ''' the return value and indices 1 to 4 are the outputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalcolaParametriSismiciExtendedD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalcolaParametriSismiciExtendedD(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByRef latED50 As Double, ByRef lngED50 As Double, ByRef latWgs84 As Double, ByRef lngWgs84 As Double) As TipoPuntoSismico
            ' The array order must stay in step with the ByRef assignments below.
            Dim results() As Object = Me.Invoke("CalcolaParametriSismiciExtendedD", New Object() {latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84})
            latED50 = CType(results(1),Double)
            lngED50 = CType(results(2),Double)
            latWgs84 = CType(results(3),Double)
            lngWgs84 = CType(results(4),Double)
            Return CType(results(0),TipoPuntoSismico)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so these calls cannot be cancelled one by one.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedDAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Double, ByVal lngED50 As Double, ByVal latWgs84 As Double, ByVal lngWgs84 As Double)
            Me.CalcolaParametriSismiciExtendedDAsync(latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached completion delegate, separate from the single-precision extended
        ''' call.
        ''' </summary>
        Public Overloads Sub CalcolaParametriSismiciExtendedDAsync(ByVal latitudine As Double, ByVal longitudine As Double, ByVal Datum As String, ByVal IdClasse As Integer, ByVal VitaNominale As Integer, ByVal interpolazione As Integer, ByVal latED50 As Double, ByVal lngED50 As Double, ByVal latWgs84 As Double, ByVal lngWgs84 As Double, ByVal userState As Object)
            If (Me.CalcolaParametriSismiciExtendedDOperationCompleted Is Nothing) Then
                Me.CalcolaParametriSismiciExtendedDOperationCompleted = AddressOf Me.OnCalcolaParametriSismiciExtendedDOperationCompleted
            End If
            Me.InvokeAsync("CalcolaParametriSismiciExtendedD", New Object() {latitudine, longitudine, Datum, IdClasse, VitaNominale, interpolazione, latED50, lngED50, latWgs84, lngWgs84}, Me.CalcolaParametriSismiciExtendedDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CalcolaParametriSismiciExtendedDCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnCalcolaParametriSismiciExtendedDOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalcolaParametriSismiciExtendedDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CalcolaParametriSismiciExtendedDCompleted(Me, New CalcolaParametriSismiciExtendedDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the bytes as one base64Binary element together with the name Fname, and returns
        ''' the string the service sends back. The whole buffer is encoded into the request body at
        ''' once.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FileTransfer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FileTransfer(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buff() As Byte, ByVal Fname As String) As String
            Dim results() As Object = Me.Invoke("FileTransfer", New Object() {buff, Fname})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub FileTransferAsync(ByVal buff() As Byte, ByVal Fname As String)
            Me.FileTransferAsync(buff, Fname, Nothing)
        End Sub
        
        Public Overloads Sub FileTransferAsync(ByVal buff() As Byte, ByVal Fname As String, ByVal userState As Object)
            If (Me.FileTransferOperationCompleted Is Nothing) Then
                Me.FileTransferOperationCompleted = AddressOf Me.OnFileTransferOperationCompleted
            End If
            ' The buffer array is placed in the request as it is, so changing its contents before
            ' the request is serialized could change what gets sent.
            Me.InvokeAsync("FileTransfer", New Object() {buff, Fname}, Me.FileTransferOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FileTransferCompleted with the returned string inside Results.
        ''' </summary>
        Private Sub OnFileTransferOperationCompleted(ByVal arg As Object)
            If (Not (Me.FileTransferCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FileTransferCompleted(Me, New FileTransferCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same base64 encoding of the buffer, with sender and recipient strings added after the
        ''' name. The string reply from the service is returned without checking.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByEmail(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String) As String
            Dim results() As Object = Me.Invoke("SendByEmail", New Object() {buff, Fname, from, [to]})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub SendByEmailAsync(ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String)
            Me.SendByEmailAsync(buff, Fname, from, [to], Nothing)
        End Sub
        
        ''' <summary>
        ''' Parameter order is buffer, name, from, to, the same as in the blocking call.
        ''' </summary>
        Public Overloads Sub SendByEmailAsync(ByVal buff() As Byte, ByVal Fname As String, ByVal from As String, ByVal [to] As String, ByVal userState As Object)
            If (Me.SendByEmailOperationCompleted Is Nothing) Then
                Me.SendByEmailOperationCompleted = AddressOf Me.OnSendByEmailOperationCompleted
            End If
            Me.InvokeAsync("SendByEmail", New Object() {buff, Fname, from, [to]}, Me.SendByEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendByEmailCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnSendByEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByEmailCompleted(Me, New SendByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with this same
        ''' userState. Calls started with a Nothing state cannot be picked out this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL gives False, and so does the String.Empty instance, without parsing.
            ' This lets the setter and the constructor call this method before any URL exists.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string is parsed as an absolute URI. Text that is not an absolute URI
            ' makes the Uri constructor throw, and the exception passes out through the Url setter
            ' or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
