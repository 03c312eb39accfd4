' Provides a SOAP client for a geocoding web service, plus the XML-serializable classes that make
' up its requests and responses. A caller fills a GeocodeRequest (an Address or a Query, with
' optional GeocodeOptions and filters) and passes it to Geocode. The reply comes back as a
' GeocodeResponse, whose Results hold GeocodeResult objects with addresses, locations and a
' best-view Rectangle. The Async methods run the same calls in the background and report through
' the completion events. The constructor, the shadowed Url setter and the UseDefaultCredentials
' setter share one flag that decides when Windows credentials are switched off again.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.virtualearth.dev
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IGeocodeService", [Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResponseBase)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RequestBase))>  _
    Partial Public Class GeocodeService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for asynchronous Geocode calls. It is created on the first
        ''' GeocodeAsync call and reused by every later one, so each call does not allocate its own
        ''' delegate.
        ''' </summary>
        Private GeocodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused delegate, for the ReverseGeocode asynchronous calls.
        ''' </summary>
        Private ReverseGeocodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor because the URL
        ''' was local. Any explicit assignment through UseDefaultCredentials sets it True, and so
        ''' does a non-local starting URL. The Url setter uses it to decide whether it may switch
        ''' the automatic credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. This assignment runs through the
            ' shadowed Url setter below, not straight into the base property.
            Me.Url = Global.Localizzazione.My.MySettings.Default.Localizzazione_net_virtualearth_dev_GeocodeService
            ' A local URL makes the proxy send the current user's Windows credentials without the
            ' caller asking for them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, whose setter also marks the flag as
                ' explicit. The next line must therefore run after it, to record that the choice
                ' was automatic rather than the caller's.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting URL, the credential setting counts as the caller's own, so
                ' later Url changes never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so this setter runs only when the proxy is used through a
        ''' GeocodeService reference. A call made through a base-class reference sets the URL
        ''' without the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are switched off only when all three hold: the current URL
                ' is local, the credentials were switched on automatically, and the new URL is not
                ' local. For example, if construction used localhost on port 8080, credentials are
                ' on and the flag is False. Moving to a remote host turns credentials off, while
                ' moving to another localhost port leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Set on the base property so the explicit flag stays False; going through the
                    ' shadowing setter would mark this automatic change as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check, because the condition above must read the old URL
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every assignment, even of the value already in place, marks the setting as explicit.
        ''' After that, the Url setter no longer switches credentials off.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GeocodeCompleted As GeocodeCompletedEventHandler
        
        '''<remarks/>
        Public Event ReverseGeocodeCompleted As ReverseGeocodeCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dev.virtualearth.net/webservices/v1/geocode/contracts/IGeocodeService/Geocod"& _ 
            "e", RequestNamespace:="http://dev.virtualearth.net/webservices/v1/geocode/contracts"& _ 
            "", ResponseNamespace:="http://dev.virtualearth.net/webservices/v1/geocode/contracts"& _ 
            "", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Geocode(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As GeocodeRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GeocodeResponse
            ' Invoke serializes the request into a wrapped, literal SOAP body for the "Geocode"
            ' operation and blocks until the reply arrives. It returns the reply's values as an
            ' array. A SOAP fault or a transport failure surfaces as an exception from this call.
            Dim results() As Object = Me.Invoke("Geocode", New Object() {request})
            ' Element 0 holds the operation's return value. A nil response element comes back as
            ' Nothing.
            Return CType(results(0),GeocodeResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GeocodeAsync(ByVal request As GeocodeRequest)
            ' Passes Nothing as the user state, so this call cannot be told apart from others in
            ' the event or cancelled selectively.
            Me.GeocodeAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GeocodeAsync(ByVal request As GeocodeRequest, ByVal userState As Object)
            ' The check-then-assign caches the delegate across calls. Two threads starting calls
            ' at once may each create one, and either delegate works.
            If (Me.GeocodeOperationCompleted Is Nothing) Then
                Me.GeocodeOperationCompleted = AddressOf Me.OnGeocodeOperationCompleted
            End If
            ' The user state travels with the call and comes back unchanged in the completion
            ' event arguments. CancelAsync uses the same object to pick which pending call to
            ' stop.
            Me.InvokeAsync("Geocode", New Object() {request}, Me.GeocodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeocodeOperationCompleted(ByVal arg As Object)
            ' Tests the delegate field Visual Basic implicitly declares for the GeocodeCompleted
            ' event. With no handler attached, the result and any error of the call are silently
            ' dropped.
            If (Not (Me.GeocodeCompletedEvent) Is Nothing) Then
                ' The base class always hands this callback an InvokeCompletedEventArgs, so the
                ' cast does not fail here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are not thrown on this path; they arrive in Error and
                ' Cancelled. Results is the same object array that the synchronous call would
                ' return.
                RaiseEvent GeocodeCompleted(Me, New GeocodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dev.virtualearth.net/webservices/v1/geocode/contracts/IGeocodeService/Revers"& _ 
            "eGeocode", RequestNamespace:="http://dev.virtualearth.net/webservices/v1/geocode/contracts"& _ 
            "", ResponseNamespace:="http://dev.virtualearth.net/webservices/v1/geocode/contracts"& _ 
            "", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReverseGeocode(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As ReverseGeocodeRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GeocodeResponse
            ' Shares the GeocodeResponse return type with Geocode, so both operations' results are
            ' read the same way.
            Dim results() As Object = Me.Invoke("ReverseGeocode", New Object() {request})
            Return CType(results(0),GeocodeResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReverseGeocodeAsync(ByVal request As ReverseGeocodeRequest)
            ' Forwards with Nothing as the user state, as GeocodeAsync does.
            Me.ReverseGeocodeAsync(request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReverseGeocodeAsync(ByVal request As ReverseGeocodeRequest, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate, as in GeocodeAsync.
            If (Me.ReverseGeocodeOperationCompleted Is Nothing) Then
                Me.ReverseGeocodeOperationCompleted = AddressOf Me.OnReverseGeocodeOperationCompleted
            End If
            ' Starts the "ReverseGeocode" operation in the background; the reply is delivered
            ' through the callback below.
            Me.InvokeAsync("ReverseGeocode", New Object() {request}, Me.ReverseGeocodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnReverseGeocodeOperationCompleted(ByVal arg As Object)
            ' With no ReverseGeocodeCompleted handler attached, the completed result is discarded.
            If (Not (Me.ReverseGeocodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results, error, cancel flag and user state in the
                ' operation-specific event arguments.
                RaiseEvent ReverseGeocodeCompleted(Me, New ReverseGeocodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this same user-state object,
            ' whichever operation it was.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL that is Nothing, or that is the String.Empty instance itself, counts as
            ' non-local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed string, so a bad URL fails
            ' both here and in the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode")>  _
    Partial Public Class GeocodeRequest
        Inherits RequestBase
        
        ''' <summary>
        ''' The request can carry a structured Address or a free-text Query. With IsNullable on each
        ''' property, a member left as Nothing is sent as an explicit nil element rather than left
        ''' out.
        ''' </summary>
        Private addressField As Address
        
        ''' <summary>
        ''' Holds the optional result count and filters. Nothing sends a nil Options element.
        ''' </summary>
        Private optionsField As GeocodeOptions
        
        ''' <summary>
        ''' Free-text search string; it can be filled instead of, or together with, Address.
        ''' </summary>
        Private queryField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As Address
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Options() As GeocodeOptions
            Get
                Return Me.optionsField
            End Get
            Set
                Me.optionsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Query() As String
            Get
                Return Me.queryField
            End Get
            Set
                Me.queryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class Address
        
        ''' <summary>
        ''' Every address part is a plain string with no checks. It is serialized as a nil element
        ''' when Nothing, and the same class is used both in requests and in returned results.
        ''' </summary>
        Private addressLineField As String
        
        Private adminDistrictField As String
        
        Private countryRegionField As String
        
        Private districtField As String
        
        ''' <summary>
        ''' A single-string form of the address, held beside the separate parts.
        ''' </summary>
        Private formattedAddressField As String
        
        Private localityField As String
        
        Private postalCodeField As String
        
        Private postalTownField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AddressLine() As String
            Get
                Return Me.addressLineField
            End Get
            Set
                Me.addressLineField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AdminDistrict() As String
            Get
                Return Me.adminDistrictField
            End Get
            Set
                Me.adminDistrictField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CountryRegion() As String
            Get
                Return Me.countryRegionField
            End Get
            Set
                Me.countryRegionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property District() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FormattedAddress() As String
            Get
                Return Me.formattedAddressField
            End Get
            Set
                Me.formattedAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Locality() As String
            Get
                Return Me.localityField
            End Get
            Set
                Me.localityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PostalTown() As String
            Get
                Return Me.postalTownField
            End Get
            Set
                Me.postalTownField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class GeocodeResult
        
        ''' <summary>
        ''' One match in a response. Its Address, BestView and Locations are filled by the
        ''' serializer from the reply.
        ''' </summary>
        Private addressField As Address
        
        Private bestViewField As Rectangle
        
        ''' <summary>
        ''' Confidence is a value type, so it can never be Nothing. When the element is missing from
        ''' the reply, it just holds the type's default value.
        ''' </summary>
        Private confidenceField As Confidence
        
        ''' <summary>
        ''' By the XmlSerializer convention, the serializer sets this flag True when the Confidence
        ''' element was present. Check it before trusting Confidence. The flag itself is never
        ''' serialized because of XmlIgnore.
        ''' </summary>
        Private confidenceFieldSpecified As Boolean
        
        Private displayNameField As String
        
        Private entityTypeField As String
        
        ''' <summary>
        ''' There may be several locations per result, each one a GeocodeLocation that also carries
        ''' a calculation method. A nil array is read back as Nothing.
        ''' </summary>
        Private locationsField() As GeocodeLocation
        
        ''' <summary>
        ''' The array items take their own XML namespace, distinct from the array element's
        ''' namespace.
        ''' </summary>
        Private matchCodesField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As Address
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BestView() As Rectangle
            Get
                Return Me.bestViewField
            End Get
            Set
                Me.bestViewField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Confidence() As Confidence
            Get
                Return Me.confidenceField
            End Get
            Set
                Me.confidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ConfidenceSpecified() As Boolean
            Get
                Return Me.confidenceFieldSpecified
            End Get
            Set
                Me.confidenceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EntityType() As String
            Get
                Return Me.entityTypeField
            End Get
            Set
                Me.entityTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Locations() As GeocodeLocation()
            Get
                Return Me.locationsField
            End Get
            Set
                Me.locationsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property MatchCodes() As String()
            Get
                Return Me.matchCodesField
            End Get
            Set
                Me.matchCodesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class Rectangle
        Inherits ShapeBase
        
        ''' <summary>
        ''' A bounding box given by two opposite corners. Each corner is a full Location, with its
        ''' own Specified flags.
        ''' </summary>
        Private northeastField As Location
        
        Private southwestField As Location
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Northeast() As Location
            Get
                Return Me.northeastField
            End Get
            Set
                Me.northeastField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Southwest() As Location
            Get
                Return Me.southwestField
            End Get
            Set
                Me.southwestField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GeocodeLocation)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UserLocation))>  _
    Partial Public Class Location
        
        ''' <summary>
        ''' Each coordinate is a Double paired with a Specified flag. The flag, not the value,
        ''' decides whether the coordinate is written, because 0.0 is a valid coordinate.
        ''' </summary>
        Private altitudeField As Double
        
        ''' <summary>
        ''' All the Specified flags start False. A Location given only Latitude = 45.0 and Longitude
        ''' = 9.0, with neither flag set, is therefore serialized with no coordinates at all. Each
        ''' value needs its flag set to True to be sent.
        ''' </summary>
        Private altitudeFieldSpecified As Boolean
        
        Private latitudeField As Double
        
        Private latitudeFieldSpecified As Boolean
        
        Private longitudeField As Double
        
        Private longitudeFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Altitude() As Double
            Get
                Return Me.altitudeField
            End Get
            Set
                Me.altitudeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AltitudeSpecified() As Boolean
            Get
                Return Me.altitudeFieldSpecified
            End Get
            Set
                Me.altitudeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Latitude() As Double
            Get
                Return Me.latitudeField
            End Get
            Set
                Me.latitudeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LatitudeSpecified() As Boolean
            Get
                Return Me.latitudeFieldSpecified
            End Get
            Set
                Me.latitudeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Longitude() As Double
            Get
                Return Me.longitudeField
            End Get
            Set
                Me.longitudeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LongitudeSpecified() As Boolean
            Get
                Return Me.longitudeFieldSpecified
            End Get
            Set
                Me.longitudeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class GeocodeLocation
        Inherits Location
        
        ''' <summary>
        ''' Subtype of Location used inside GeocodeResult. Through the XmlInclude on Location, it is
        ''' read and written with an xsi:type marker.
        ''' </summary>
        Private calculationMethodField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculationMethod() As String
            Get
                Return Me.calculationMethodField
            End Get
            Set
                Me.calculationMethodField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class UserLocation
        Inherits Location
        
        ''' <summary>
        ''' A Location subtype with its own Confidence. As elsewhere, Confidence is written only
        ''' when ConfidenceSpecified is True.
        ''' </summary>
        Private confidenceField As Confidence
        
        Private confidenceFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Confidence() As Confidence
            Get
                Return Me.confidenceField
            End Get
            Set
                Me.confidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ConfidenceSpecified() As Boolean
            Get
                Return Me.confidenceFieldSpecified
            End Get
            Set
                Me.confidenceFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Rectangle)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Circle)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Polygon))>  _
    Partial Public Class ShapeBase
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class Polygon
        Inherits ShapeBase
        
        ''' <summary>
        ''' The polygon's corner points. Their order and closure are passed through as given,
        ''' unchecked.
        ''' </summary>
        Private verticesField() As Location
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Vertices() As Location()
            Get
                Return Me.verticesField
            End Get
            Set
                Me.verticesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class Circle
        Inherits ShapeBase
        
        ''' <summary>
        ''' One of the ShapeBase subtypes registered by XmlInclude, so a Circle assigned where a
        ''' ShapeBase is expected still serializes with its own fields.
        ''' </summary>
        Private centerField As Location
        
        Private distanceUnitField As DistanceUnit
        
        ''' <summary>
        ''' The unit is sent only when this flag is True. Otherwise the serializer leaves it out,
        ''' whatever DistanceUnit holds.
        ''' </summary>
        Private distanceUnitFieldSpecified As Boolean
        
        Private radiusField As Double
        
        ''' <summary>
        ''' A Radius of, say, 5.0 is omitted from the XML unless this flag is also True.
        ''' </summary>
        Private radiusFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Center() As Location
            Get
                Return Me.centerField
            End Get
            Set
                Me.centerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DistanceUnit() As DistanceUnit
            Get
                Return Me.distanceUnitField
            End Get
            Set
                Me.distanceUnitField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DistanceUnitSpecified() As Boolean
            Get
                Return Me.distanceUnitFieldSpecified
            End Get
            Set
                Me.distanceUnitFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Radius() As Double
            Get
                Return Me.radiusField
            End Get
            Set
                Me.radiusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RadiusSpecified() As Boolean
            Get
                Return Me.radiusFieldSpecified
            End Get
            Set
                Me.radiusFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
    Partial Public Class ResponseSummary
        
        ''' <summary>
        ''' Carries the service's report on the call. Both of its enum-valued members have Specified
        ''' flags that show whether the reply actually contained them.
        ''' </summary>
        Private authenticationResultCodeField As AuthenticationResultCode
        
        Private authenticationResultCodeFieldSpecified As Boolean
        
        Private copyrightField As String
        
        Private faultReasonField As String
        
        ''' <summary>
        ''' When StatusCodeSpecified is False, this holds the enum's default value, not anything the
        ''' service sent. Read the flag first.
        ''' </summary>
        Private statusCodeField As ResponseStatusCode
        
        Private statusCodeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain string, Nothing when the reply sent a nil element.
        ''' </summary>
        Private traceIdField As String
        
        '''<remarks/>
        Public Property AuthenticationResultCode() As AuthenticationResultCode
            Get
                Return Me.authenticationResultCodeField
            End Get
            Set
                Me.authenticationResultCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AuthenticationResultCodeSpecified() As Boolean
            Get
                Return Me.authenticationResultCodeFieldSpecified
            End Get
            Set
                Me.authenticationResultCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Copyright() As String
            Get
                Return Me.copyrightField
            End Get
            Set
                Me.copyrightField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FaultReason() As String
            Get
                Return Me.faultReasonField
            End Get
            Set
                Me.faultReasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatusCode() As ResponseStatusCode
            Get
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatusCodeSpecified() As Boolean
            Get
                Return Me.statusCodeFieldSpecified
            End Get
            Set
                Me.statusCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TraceId() As String
            Get
                Return Me.traceIdField
            End Get
            Set
                Me.traceIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GeocodeResponse))>  _
    Partial Public Class ResponseBase
        
        ''' <summary>
        ''' The anyURI data type only changes the XML schema type. The value is still handled as an
        ''' unchecked string.
        ''' </summary>
        Private brandLogoUriField As String
        
        ''' <summary>
        ''' The summary block that every response carries. It is Nothing when the reply marks it
        ''' nil.
        ''' </summary>
        Private responseSummaryField As ResponseSummary
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="anyURI", IsNullable:=true)>  _
        Public Property BrandLogoUri() As String
            Get
                Return Me.brandLogoUriField
            End Get
            Set
                Me.brandLogoUriField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ResponseSummary() As ResponseSummary
            Get
                Return Me.responseSummaryField
            End Get
            Set
                Me.responseSummaryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode")>  _
    Partial Public Class GeocodeResponse
        Inherits ResponseBase
        
        ''' <summary>
        ''' The array of matches. It can be Nothing when the reply sends a nil Results element, so
        ''' check it before indexing, not only its length.
        ''' </summary>
        Private resultsField() As GeocodeResult
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>  _
        Public Property Results() As GeocodeResult()
            Get
                Return Me.resultsField
            End Get
            Set
                Me.resultsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConfidenceFilter))>  _
    Partial Public Class FilterBase
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode")>  _
    Partial Public Class ConfidenceFilter
        Inherits FilterBase
        
        ''' <summary>
        ''' The filter's threshold is written only when MinimumConfidenceSpecified is True. A filter
        ''' left without the flag sends no threshold.
        ''' </summary>
        Private minimumConfidenceField As Confidence
        
        Private minimumConfidenceFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property MinimumConfidence() As Confidence
            Get
                Return Me.minimumConfidenceField
            End Get
            Set
                Me.minimumConfidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MinimumConfidenceSpecified() As Boolean
            Get
                Return Me.minimumConfidenceFieldSpecified
            End Get
            Set
                Me.minimumConfidenceFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode")>  _
    Partial Public Class GeocodeOptions
        
        ''' <summary>
        ''' Count combines a Nullable(Of Integer) with a Specified flag. The element is written only
        ''' when CountSpecified is True, and then a Count of Nothing goes out as a nil element.
        ''' </summary>
        Private countField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Never serialized itself; it only gates whether Count is written.
        ''' </summary>
        Private countFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each element is written with its runtime type. ConfidenceFilter instances are recognized
        ''' because of the XmlInclude on FilterBase.
        ''' </summary>
        Private filtersField() As FilterBase
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Count() As System.Nullable(Of Integer)
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CountSpecified() As Boolean
            Get
                Return Me.countFieldSpecified
            End Get
            Set
                Me.countFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Filters() As FilterBase()
            Get
                Return Me.filtersField
            End Get
            Set
                Me.filtersField = value
            End Set
        End Property
    End Class
    
End Namespace
