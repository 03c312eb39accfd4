' Message contracts of the seismic hazard service client (ServiceSoapClient): the request and
' response wrappers and their bodies, the island list and the islands the service knows.
' The requests send every number, zero too (the service reads each of its parameters).
Namespace com.dormeto.www

    ''' <summary>
    ''' Serialized as a list of items using the collection name, namespace and item name set here,
    ''' so each entry is an element named string. Inheriting List(Of String) lets callers treat the
    ''' deserialized value as an ordinary list.
    ''' </summary>
    <System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://tempuri.org/", ItemName:="string")>
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class

    ''' <summary>
    ''' The data contract serializer writes each member by its name, not its number. Renaming a
    ''' member therefore changes what goes over the wire. Reordering only changes the numeric
    ''' values, which run from 0 for the first member to 19 for the last.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="EIsola", [Namespace]:="http://tempuri.org/")>
    Public Enum EIsola
        <System.Runtime.Serialization.EnumMemberAttribute()> ArcipelagoToscano
        <System.Runtime.Serialization.EnumMemberAttribute()> IsoleEgadi
        <System.Runtime.Serialization.EnumMemberAttribute()> Pantelleria
        <System.Runtime.Serialization.EnumMemberAttribute()> Sardegna
        <System.Runtime.Serialization.EnumMemberAttribute()> Lampedusa
        <System.Runtime.Serialization.EnumMemberAttribute()> Linosa
        <System.Runtime.Serialization.EnumMemberAttribute()> Ponza
        <System.Runtime.Serialization.EnumMemberAttribute()> Palmarola
        <System.Runtime.Serialization.EnumMemberAttribute()> Zannone
        <System.Runtime.Serialization.EnumMemberAttribute()> Ventotene
        <System.Runtime.Serialization.EnumMemberAttribute()> SantoStefano
        <System.Runtime.Serialization.EnumMemberAttribute()> Ustica
        <System.Runtime.Serialization.EnumMemberAttribute()> Tremiti
        <System.Runtime.Serialization.EnumMemberAttribute()> Alicudi
        <System.Runtime.Serialization.EnumMemberAttribute()> Filicudi
        <System.Runtime.Serialization.EnumMemberAttribute()> Panarea
        <System.Runtime.Serialization.EnumMemberAttribute()> Stromboli
        <System.Runtime.Serialization.EnumMemberAttribute()> Lipari
        <System.Runtime.Serialization.EnumMemberAttribute()> Vulcano
        <System.Runtime.Serialization.EnumMemberAttribute()> Salina
    End Enum

    ''' <summary>
    ''' DataContractSerializer writes and reads members in Order sequence: latitudine, longitudine,
    ''' IdClasse, VitaNominale. A new member should take the next Order value rather than fit
    ''' between existing ones.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public latitudine As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public longitudine As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>
        Public IdClasse As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>
        Public VitaNominale As Integer
    End Class

    ''' <summary>
    ''' With IsWrapped False, the body member itself is the single child of the SOAP body, named by
    ''' its MessageBodyMember Name. That name therefore stands for the operation's reply element.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponseBody
        ''' <summary>
        ''' The empty constructor leaves Body as Nothing until it is assigned; the other constructor
        ''' sets it in one step.
        ''' </summary>
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponseBody)
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Reply contents for the coordinate-based call: a single optional result element at position
    ''' 0.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciResponseBody
        ''' <summary>
        ''' With EmitDefaultValue False, a Nothing result is left out of the XML instead of being
        ''' written as nil. If the element is absent when reading, the field stays Nothing, so check
        ''' it before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public CalcolaParametriSismiciResult As Liquiter.com.dormeto.www.TipoPuntoSismico
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciIsolaRequest
        ''' <summary>
        ''' The element takes the island operation's name, and that name alone tells this request
        ''' apart from the coordinate-based one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciIsola", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequestBody)
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Island counterpart of CalcolaParametriSismiciRequestBody. The island replaces latitudine and
    ''' longitudine, and interpolazione follows IdClasse and VitaNominale.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciIsolaRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciIsolaRequestBody
        ''' <summary>
        ''' Sent as the EIsola member name. A numeric value that matches no declared member cannot
        ''' be serialized, so the call fails before anything is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public indexIsola As Liquiter.com.dormeto.www.EIsola
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public IdClasse As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>
        Public VitaNominale As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>
        Public interpolazione As Integer
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciIsolaResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciIsolaResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponseBody)
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Has the same shape as CalcolaParametriSismiciResponseBody: the island call returns the same
    ''' TipoPuntoSismico type.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciIsolaResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciIsolaResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public CalcolaParametriSismiciIsolaResult As Liquiter.com.dormeto.www.TipoPuntoSismico
    End Class

    ''' <summary>
    ''' GetListaIsole needs no input, yet the message still carries a body element named after the
    ''' operation, built from the empty class below.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetListaIsoleRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetListaIsole", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.GetListaIsoleRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.GetListaIsoleRequestBody)
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Has no members, so it serializes as an empty element.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GetListaIsoleRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class GetListaIsoleRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetListaIsoleResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetListaIsoleResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.GetListaIsoleResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.GetListaIsoleResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="GetListaIsoleResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class GetListaIsoleResponseBody
        ''' <summary>
        ''' With EmitDefaultValue False, a missing list leaves the field Nothing rather than an
        ''' empty ArrayOfString. Readers need to handle both cases.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public GetListaIsoleResult As Liquiter.com.dormeto.www.ArrayOfString
    End Class

    ''' <summary>
    ''' "Coverti" is part of the element name put on the wire, so changing its spelling changes the
    ''' operation element that is sent.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CovertiCoordinateRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CovertiCoordinate", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CovertiCoordinateRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CovertiCoordinateRequestBody)
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Single-precision twin of CovertiCoordinateRequestBody's Double counterpart: the same six
    ''' elements in the same order, with only the four numbers narrowed to Single.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CovertiCoordinateRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class CovertiCoordinateRequestBody
        ''' <summary>
        ''' Single keeps a 24-bit mantissa, so near 43 degrees neighbouring values are 2^-18 apart,
        ''' about 3.8e-6 degrees. The D variant carries Double for finer positions.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public lat As Single
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public lng As Single
        ''' <summary>
        ''' from and [to] are sent only when they are not Nothing; an empty string is still written
        ''' as an empty element. [to] is bracketed because To is a VB keyword.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public from As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public [to] As String
        ''' <summary>
        ''' latConv and lngConv are part of the request shape too, listed after from and [to]. They
        ''' have no EmitDefaultValue setting, so they are always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>
        Public latConv As Single
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>
        Public lngConv As Single
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CovertiCoordinateResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CovertiCoordinateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CovertiCoordinateResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CovertiCoordinateResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="CovertiCoordinateResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class CovertiCoordinateResponseBody
        ''' <summary>
        ''' In the reply, EmitDefaultValue False lets the sender omit a 0 coordinate, and a missing
        ''' element is read back as 0. A genuine zero and an absent value therefore look the same.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public latConv As Single
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public lngConv As Single
    End Class

    ''' <summary>
    ''' Differs from CovertiCoordinateRequest only in its element name and in carrying the Double
    ''' body.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CovertiCoordinateDRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CovertiCoordinateD", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CovertiCoordinateDRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CovertiCoordinateDRequestBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="CovertiCoordinateDRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class CovertiCoordinateDRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public lat As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public lng As Double
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public from As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public [to] As String
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>
        Public latConv As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>
        Public lngConv As Double
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CovertiCoordinateDResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CovertiCoordinateDResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CovertiCoordinateDResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CovertiCoordinateDResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="CovertiCoordinateDResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class CovertiCoordinateDResponseBody
        ''' <summary>
        ''' Same omit-when-zero rule as CovertiCoordinateResponseBody, with Double values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public latConv As Double
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public lngConv As Double
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciExtendedRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciExtended", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequestBody)
            Me.Body = Body
        End Sub
    End Class

    ''' <summary>
    ''' Ten elements in Order 0 to 9: the point, Datum, IdClasse, VitaNominale, interpolazione, then
    ''' the latED50, lngED50, latWgs84 and lngWgs84 fields.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciExtendedRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciExtendedRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public latitudine As Single
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public longitudine As Single
        ''' <summary>
        ''' Datum is the only element of this body that can be left out, which happens when it is
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public Datum As String
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>
        Public IdClasse As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>
        Public VitaNominale As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>
        Public interpolazione As Integer
        ''' <summary>
        ''' The four ED50/WGS84 fields are sent in the request too, after interpolazione, and are
        ''' always written. The reply repeats them with EmitDefaultValue False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>
        Public latED50 As Single
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>
        Public lngED50 As Single
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>
        Public latWgs84 As Single
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>
        Public lngWgs84 As Single
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciExtendedResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciExtendedResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciExtendedResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciExtendedResponseBody
        ''' <summary>
        ''' Alongside the result, the reply returns both coordinate pairs. As in the other replies,
        ''' an omitted coordinate reads as 0 and a missing result as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public CalcolaParametriSismiciExtendedResult As Liquiter.com.dormeto.www.TipoPuntoSismico
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public latED50 As Single
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public lngED50 As Single
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public latWgs84 As Single
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>
        Public lngWgs84 As Single
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciExtendedDRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciExtendedD", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequestBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciExtendedDRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciExtendedDRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public latitudine As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public longitudine As Double
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public Datum As String
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>
        Public IdClasse As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>
        Public VitaNominale As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>
        Public interpolazione As Integer
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>
        Public latED50 As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>
        Public lngED50 As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>
        Public latWgs84 As Double
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>
        Public lngWgs84 As Double
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CalcolaParametriSismiciExtendedDResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismiciExtendedDResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="CalcolaParametriSismiciExtendedDResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class CalcolaParametriSismiciExtendedDResponseBody
        ''' <summary>
        ''' Same shape as CalcolaParametriSismiciExtendedResponseBody, with Double coordinates.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public CalcolaParametriSismiciExtendedDResult As Liquiter.com.dormeto.www.TipoPuntoSismico
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public latED50 As Double
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public lngED50 As Double
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public latWgs84 As Double
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>
        Public lngWgs84 As Double
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class FileTransferRequest
        ''' <summary>
        ''' The FileTransfer element carries buff and Fname together in one message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FileTransfer", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.FileTransferRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.FileTransferRequestBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="FileTransferRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class FileTransferRequestBody
        ''' <summary>
        ''' A Byte() is written as base64 text, so every 3 bytes become 4 characters; a 30000-byte
        ''' buffer grows to 40000 characters in the XML. Nothing leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public buff As Byte()
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public Fname As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class FileTransferResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FileTransferResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.FileTransferResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.FileTransferResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="FileTransferResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class FileTransferResponseBody
        ''' <summary>
        ''' The reply is a single string, which stays Nothing when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public FileTransferResult As String
    End Class

    ''' <summary>
    ''' Follows the same unwrapped pattern: the element name alone decides which operation the body
    ''' belongs to.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class SendByEmailRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendByEmail", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.SendByEmailRequestBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.SendByEmailRequestBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="SendByEmailRequestBody", [Namespace]:="http://tempuri.org/")>
    Public Class SendByEmailRequestBody
        ''' <summary>
        ''' The same buff and Fname pair as FileTransfer, plus the from and [to] strings, in Order 0
        ''' to 3. Each is omitted when Nothing, so a request without a buffer still goes out, just
        ''' without that element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public buff As Byte()
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public Fname As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public from As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>
        Public [to] As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class SendByEmailResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="SendByEmailResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As Liquiter.com.dormeto.www.SendByEmailResponseBody
        Public Sub New()
        End Sub
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.SendByEmailResponseBody)
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute(Name:="SendByEmailResponseBody", [Namespace]:="http://tempuri.org/")>
    Public Class SendByEmailResponseBody
        ''' <summary>
        ''' A string reply like FileTransferResult, left as Nothing when the element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public SendByEmailResult As String
    End Class
End Namespace
