' Declares the client-side WCF contract for a SOAP service with eight operations, each offered
' twice: as a blocking call and as an asynchronous Begin/End pair in the IAsyncResult pattern.
' Each call takes a request wrapper object and returns the matching response wrapper, and the
' proxy or channel that implements this interface turns them into SOAP messages. In the
' asynchronous form, Begin starts the call and returns an IAsyncResult, which must be passed to
' the matching End method to get the response or the error.
Option Strict On
Option Explicit On


Namespace com.dormeto.www
    
    ''' <summary>
    ''' An endpoint's contract setting in the application configuration must match ConfigurationName
    ''' for a channel of this interface to be built from config. Renaming the interface does not
    ''' change this value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="com.dormeto.www.ServiceSoap")>  _
    Public Interface ServiceSoap
        
        ''' <summary>
        ''' The Action string names the operation in the SOAP header and must equal the server's
        ''' value. A ReplyAction of "*" accepts a reply with any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CalcolaParametriSismici", ReplyAction:="*")>  _
        Function CalcolaParametriSismici(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponse
        
        ''' <summary>
        ''' AsyncPattern:=True marks this as the asynchronous twin of the method above. WCF pairs it
        ''' with the End method through the shared name and maps both to one operation, so the
        ''' Action string must be repeated exactly. The callback runs when the reply arrives, and
        ''' asyncState comes back as IAsyncResult.AsyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/CalcolaParametriSismici", ReplyAction:="*")>  _
        Function BeginCalcolaParametriSismici(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This method has no attribute because WCF finds it by name from the Begin method. Pass it
        ''' the IAsyncResult from BeginCalcolaParametriSismici; it returns the response or throws
        ''' the error raised by the call.
        ''' </summary>
        Function EndCalcolaParametriSismici(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciResponse
        
        ''' <summary>
        ''' This operation has the same sync-plus-Begin/End shape, with its own wrapper types. The
        ''' Action strings in this group must stay identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CalcolaParametriSismiciIsola", ReplyAction:="*")>  _
        Function CalcolaParametriSismiciIsola(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/CalcolaParametriSismiciIsola", ReplyAction:="*")>  _
        Function BeginCalcolaParametriSismiciIsola(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalcolaParametriSismiciIsola(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciIsolaResponse
        
        ''' <summary>
        ''' Any change to an Action must be made on the synchronous declaration and the Begin
        ''' declaration together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetListaIsole", ReplyAction:="*")>  _
        Function GetListaIsole(ByVal request As Liquiter.com.dormeto.www.GetListaIsoleRequest) As Liquiter.com.dormeto.www.GetListaIsoleResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/GetListaIsole", ReplyAction:="*")>  _
        Function BeginGetListaIsole(ByVal request As Liquiter.com.dormeto.www.GetListaIsoleRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetListaIsole(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.GetListaIsoleResponse
        
        ''' <summary>
        ''' The Action uses the operation name exactly as spelled. Correcting the spelling only here
        ''' would make the messages stop matching the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CovertiCoordinate", ReplyAction:="*")>  _
        Function CovertiCoordinate(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateRequest) As Liquiter.com.dormeto.www.CovertiCoordinateResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/CovertiCoordinate", ReplyAction:="*")>  _
        Function BeginCovertiCoordinate(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCovertiCoordinate(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CovertiCoordinateResponse
        
        ''' <summary>
        ''' The D-suffixed variant is a separate operation with its own Action and wrapper types. It
        ''' is not an overload of CovertiCoordinate.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CovertiCoordinateD", ReplyAction:="*")>  _
        Function CovertiCoordinateD(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateDRequest) As Liquiter.com.dormeto.www.CovertiCoordinateDResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/CovertiCoordinateD", ReplyAction:="*")>  _
        Function BeginCovertiCoordinateD(ByVal request As Liquiter.com.dormeto.www.CovertiCoordinateDRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCovertiCoordinateD(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CovertiCoordinateDResponse
        
        ''' <summary>
        ''' Extended and ExtendedD each take their own request type, so the caller must build the
        ''' wrapper that matches the method it calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CalcolaParametriSismiciExtended", ReplyAction:="*")>  _
        Function CalcolaParametriSismiciExtended(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/CalcolaParametriSismiciExtended", ReplyAction:="*")>  _
        Function BeginCalcolaParametriSismiciExtended(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalcolaParametriSismiciExtended(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CalcolaParametriSismiciExtendedD", ReplyAction:="*")>  _
        Function CalcolaParametriSismiciExtendedD(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/CalcolaParametriSismiciExtendedD", ReplyAction:="*")>  _
        Function BeginCalcolaParametriSismiciExtendedD(ByVal request As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalcolaParametriSismiciExtendedD(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.CalcolaParametriSismiciExtendedDResponse
        
        ''' <summary>
        ''' The contents of the transfer are defined by the request and response wrapper types, not
        ''' by this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/FileTransfer", ReplyAction:="*")>  _
        Function FileTransfer(ByVal request As Liquiter.com.dormeto.www.FileTransferRequest) As Liquiter.com.dormeto.www.FileTransferResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/FileTransfer", ReplyAction:="*")>  _
        Function BeginFileTransfer(ByVal request As Liquiter.com.dormeto.www.FileTransferRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndFileTransfer(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.FileTransferResponse
        
        ''' <summary>
        ''' EndSendByEmail must receive the IAsyncResult returned by BeginSendByEmail, not one from
        ''' a different Begin call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendByEmail", ReplyAction:="*")>  _
        Function SendByEmail(ByVal request As Liquiter.com.dormeto.www.SendByEmailRequest) As Liquiter.com.dormeto.www.SendByEmailResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/SendByEmail", ReplyAction:="*")>  _
        Function BeginSendByEmail(ByVal request As Liquiter.com.dormeto.www.SendByEmailRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSendByEmail(ByVal result As System.IAsyncResult) As Liquiter.com.dormeto.www.SendByEmailResponse
    End Interface
    
End Namespace
