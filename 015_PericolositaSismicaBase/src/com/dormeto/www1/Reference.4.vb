' Declares the handler delegates that run when asynchronous calls to a web service complete. Each
' delegate takes the sender and an args object for one finished operation. Most name an
' operation-specific args type. AddComuni, AddListinoModuli, AddLogPublic and AddNazioni use the
' base AsyncCompletedEventArgs instead, so their handlers receive only Error, Cancelled and
' UserState and no returned value. The UserState given when a call starts comes back unchanged in
' its args, which lets one handler tell overlapping calls apart.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.dormeto.www1
    
    ''' <summary>
    ''' For handlers taking the base AsyncCompletedEventArgs, Error is non-null when the call failed
    ''' and Cancelled is true when it was cancelled. That base type has no result getter to throw on
    ''' the handler's behalf, so the handler must check these itself. These are ordinary multicast
    ''' delegates, so adding the same handler twice makes it run twice per completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AbilitaAttivazioneSWConChiaveHWCompletedEventHandler(ByVal sender As Object, ByVal e As AbilitaAttivazioneSWConChiaveHWCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddArticoloCarrelloCompletedEventHandler(ByVal sender As Object, ByVal e As AddArticoloCarrelloCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddArticoloModuloCarrelloCompletedEventHandler(ByVal sender As Object, ByVal e As AddArticoloModuloCarrelloCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddArticoloModuloCompletedEventHandler(ByVal sender As Object, ByVal e As AddArticoloModuloCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddArticoloOrdine2CompletedEventHandler(ByVal sender As Object, ByVal e As AddArticoloOrdine2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddArticoloOrdineCompletedEventHandler(ByVal sender As Object, ByVal e As AddArticoloOrdineCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddChangeLogCompletedEventHandler(ByVal sender As Object, ByVal e As AddChangeLogCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddChangeLogDetailCompletedEventHandler(ByVal sender As Object, ByVal e As AddChangeLogDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddClienteCompletedEventHandler(ByVal sender As Object, ByVal e As AddClienteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddClienteSenzaCodiceCompletedEventHandler(ByVal sender As Object, ByVal e As AddClienteSenzaCodiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddComuniCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddComunicatoCompletedEventHandler(ByVal sender As Object, ByVal e As AddComunicatoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddDocumentoCompletedEventHandler(ByVal sender As Object, ByVal e As AddDocumentoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddFaqCompletedEventHandler(ByVal sender As Object, ByVal e As AddFaqCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddFatturaCompletedEventHandler(ByVal sender As Object, ByVal e As AddFatturaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddFeedbackCompletedEventHandler(ByVal sender As Object, ByVal e As AddFeedbackCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddFormazioneCompletedEventHandler(ByVal sender As Object, ByVal e As AddFormazioneCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddIndirizzoCompletedEventHandler(ByVal sender As Object, ByVal e As AddIndirizzoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddListinoModuliCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddLogPublicCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddNazioniCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddNewsCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewsCompletedEventArgs)
    
End Namespace
