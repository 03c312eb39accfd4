Option Strict On
Option Explicit On

Imports System.Xml.Serialization

' The rest of the geocoding service proxy of Reference.vb: the request base, the reverse request,
' the enumerations and the completion events its members name.
Namespace net.virtualearth.dev

    <XmlType([Namespace]:="http://dev.virtualearth.net/webservices/v1/common"),
     XmlInclude(GetType(GeocodeRequest)),
     XmlInclude(GetType(ReverseGeocodeRequest))>
    Partial Public Class RequestBase
    End Class

    <XmlType([Namespace]:="http://dev.virtualearth.net/webservices/v1/geocode")>
    Partial Public Class ReverseGeocodeRequest
        Inherits RequestBase
    End Class

    ''' <summary>
    ''' Enum members are serialized by their names, in the common namespace of the service, so the
    ''' names must match the service's values exactly.
    ''' </summary>
    <XmlType([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>
    Public Enum Confidence
        High
        Medium
        Low
    End Enum

    <XmlType([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>
    Public Enum DistanceUnit
        Kilometer
        Mile
    End Enum

    <XmlType([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>
    Public Enum AuthenticationResultCode
        ''' <summary>
        ''' The first member, so an unset value of this type reads as None.
        ''' </summary>
        None
        NoCredentials
        ValidCredentials
        InvalidCredentials
        CredentialsExpired
    End Enum

    <XmlType([Namespace]:="http://dev.virtualearth.net/webservices/v1/common")>
    Public Enum ResponseStatusCode
        ''' <summary>
        ''' Success is the default value of a fresh ResponseStatusCode.
        ''' </summary>
        Success
        BadRequest
        ServerError
    End Enum

    ''' <summary>
    ''' The handler signature of the asynchronous Geocode completion event; it receives the
    ''' arguments below.
    ''' </summary>
    Public Delegate Sub GeocodeCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodeCompletedEventArgs)

    Partial Public Class GeocodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The values the asynchronous call returns; the response is the first of them.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code of this assembly builds the arguments; the base class keeps the
        ''' error, cancel flag and caller state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GeocodeResponse
            Get
                ' RaiseExceptionIfNecessary throws when the call failed or was cancelled, so a
                ' failed call never yields a partial response.
                Me.RaiseExceptionIfNecessary()
                ' Casts the first returned value to the response type.
                Return CType(Me.results(0), GeocodeResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The handler signature of the reverse geocode completion event, built the same way as the
    ''' Geocode one.
    ''' </summary>
    Public Delegate Sub ReverseGeocodeCompletedEventHandler(ByVal sender As Object, ByVal e As ReverseGeocodeCompletedEventArgs)

    Partial Public Class ReverseGeocodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As GeocodeResponse
            Get
                ' As with Geocode, a failed or cancelled call throws here instead of returning.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GeocodeResponse)
            End Get
        End Property
    End Class
End Namespace
