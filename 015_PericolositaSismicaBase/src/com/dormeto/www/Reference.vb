' Defines the data shapes and asynchronous-completion arguments that an XML web-service client
' uses for point queries. TipoPuntoSismico is the returned point: name, coordinates, a few
' numbers, four Nodo values named SLO, SLD, SLV and SLC, and four PuntoSondagio neighbours. Each
' neighbour has its own coordinates, nine ag/F0/TC triples, a distance and its own four Nodo
' values. These three classes only hold data in private fields. Their XmlType attribute lets
' XmlSerializer map XML elements onto the public property names. For each operation, a delegate
' and an AsyncCompletedEventArgs subclass deliver the outcome: the constructor keeps the raw
' results array, and each getter first rethrows a failure or cancellation and then casts one fixed
' slot of that array.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.dormeto.www
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class TipoPuntoSismico
        
        ''' <summary>
        ''' Stays Nothing until it is set or an XML element for it is read; no trimming or emptiness
        ''' check is applied anywhere in this class.
        ''' </summary>
        Private nomeField As String
        
        ''' <summary>
        ''' The coordinates are stored exactly as received, with no range check. A missing element
        ''' leaves 0, which cannot be told apart from a real zero.
        ''' </summary>
        Private latitudineField As Double
        
        Private longitudineField As Double
        
        ''' <summary>
        ''' Any Integer is accepted, including 0 and negatives; the class enforces no set of allowed
        ''' values.
        ''' </summary>
        Private classeNrField As Integer
        
        ''' <summary>
        ''' Cu, Vr and Vn are independent Doubles here; no relation between them is computed or
        ''' checked by this class.
        ''' </summary>
        Private cuField As Double
        
        Private vrField As Double
        
        Private vnField As Double
        
        ''' <summary>
        ''' There is one Nodo reference per name SLO, SLD, SLV and SLC. Each is Nothing until
        ''' assigned or deserialized, so a reader must test it before touching Tr, Ag or the other
        ''' members.
        ''' </summary>
        Private sLOField As Nodo
        
        Private sLDField As Nodo
        
        Private sLVField As Nodo
        
        Private sLCField As Nodo
        
        ''' <summary>
        ''' These are four neighbour slots. The property casing differs (PuntoVicino1 and
        ''' PuntoVicino3 against Puntovicino2 and Puntovicino4). Because XmlSerializer matches
        ''' elements by property name, the spelling must be kept exactly when editing them.
        ''' </summary>
        Private puntoVicino1Field As PuntoSondagio
        
        Private puntovicino2Field As PuntoSondagio
        
        Private puntoVicino3Field As PuntoSondagio
        
        Private puntovicino4Field As PuntoSondagio
        
        '''<remarks/>
        Public Property nome() As String
            Get
                ' Returns the stored reference directly; the getter has no side effect, so reading
                ' it repeatedly is harmless.
                Return Me.nomeField
            End Get
            Set
                Me.nomeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Latitudine() As Double
            Get
                Return Me.latitudineField
            End Get
            Set
                ' The setter is a plain assignment with no validation or change notification, so
                ' the caller owns correctness of the value.
                Me.latitudineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Longitudine() As Double
            Get
                Return Me.longitudineField
            End Get
            Set
                Me.longitudineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClasseNr() As Integer
            Get
                Return Me.classeNrField
            End Get
            Set
                ' No mapping to any other field happens on assignment; changing ClasseNr does not
                ' update Cu, Vr or Vn.
                Me.classeNrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cu() As Double
            Get
                Return Me.cuField
            End Get
            Set
                Me.cuField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Vr() As Double
            Get
                Return Me.vrField
            End Get
            Set
                Me.vrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Vn() As Double
            Get
                Return Me.vnField
            End Get
            Set
                Me.vnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLO() As Nodo
            Get
                ' Nodo is a class, so the getter hands out the same object this point holds:
                ' changing Ag on the returned value changes this point's data too.
                Return Me.sLOField
            End Get
            Set
                ' Assigning one Nodo instance to two slots, or to two points, makes them share it,
                ' and a later edit through either one shows in both.
                Me.sLOField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLD() As Nodo
            Get
                Return Me.sLDField
            End Get
            Set
                Me.sLDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLV() As Nodo
            Get
                Return Me.sLVField
            End Get
            Set
                Me.sLVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLC() As Nodo
            Get
                Return Me.sLCField
            End Get
            Set
                Me.sLCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PuntoVicino1() As PuntoSondagio
            Get
                ' Returns the neighbour object itself, not a copy, so edits made through it also
                ' change the neighbour seen by every other holder of the reference.
                Return Me.puntoVicino1Field
            End Get
            Set
                Me.puntoVicino1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Puntovicino2() As PuntoSondagio
            Get
                Return Me.puntovicino2Field
            End Get
            Set
                Me.puntovicino2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PuntoVicino3() As PuntoSondagio
            Get
                Return Me.puntoVicino3Field
            End Get
            Set
                Me.puntoVicino3Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Puntovicino4() As PuntoSondagio
            Get
                Return Me.puntovicino4Field
            End Get
            Set
                Me.puntovicino4Field = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Nodo
        
        ''' <summary>
        ''' Nodo groups five independent Doubles, and both TipoPuntoSismico and PuntoSondagio
        ''' reference it. All fields default to 0 and no relation among Tr, Pvr, Ag, F0 and Tc_star
        ''' is enforced here.
        ''' </summary>
        Private trField As Double
        
        Private pvrField As Double
        
        Private agField As Double
        
        Private f0Field As Double
        
        Private tc_starField As Double
        
        '''<remarks/>
        Public Property Tr() As Double
            Get
                ' A plain read of the backing field; 0 may mean either an unset value or a
                ' received zero.
                Return Me.trField
            End Get
            Set
                Me.trField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pvr() As Double
            Get
                Return Me.pvrField
            End Get
            Set
                Me.pvrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Ag() As Double
            Get
                Return Me.agField
            End Get
            Set
                Me.agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property F0() As Double
            Get
                Return Me.f0Field
            End Get
            Set
                Me.f0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Tc_star() As Double
            Get
                Return Me.tc_starField
            End Get
            Set
                Me.tc_starField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class PuntoSondagio
        
        ''' <summary>
        ''' This is an Integer key carried as received. Nothing in this class guarantees that two
        ''' neighbours have distinct IDs.
        ''' </summary>
        Private idField As Integer
        
        Private latitudineField As Double
        
        Private longitudineField As Double
        
        ''' <summary>
        ''' This starts the first of nine ag/F0/TC triples, keyed by the number in the name: 30, 50,
        ''' 72, 101, 140, 201, 475, 975 and 2475. Each triple is three unrelated fields, so code
        ''' choosing a triple must select all three names with the same number.
        ''' </summary>
        Private tR_30_agField As Double
        
        Private tR_30_F0Field As Double
        
        Private tR_30_TCField As Double
        
        ''' <summary>
        ''' Second triple, keyed 50; it has the same shape as the others.
        ''' </summary>
        Private tR_50_agField As Double
        
        Private tR_50_F0Field As Double
        
        Private tR_50_TCField As Double
        
        Private tR_72_agField As Double
        
        Private tR_72_F0Field As Double
        
        Private tR_72_TCField As Double
        
        Private tR_101_agField As Double
        
        Private tR_101_F0Field As Double
        
        Private tR_101_TCField As Double
        
        Private tR_140_agField As Double
        
        Private tR_140_F0Field As Double
        
        Private tR_140_TCField As Double
        
        Private tR_201_agField As Double
        
        Private tR_201_F0Field As Double
        
        Private tR_201_TCField As Double
        
        ''' <summary>
        ''' Seventh triple, keyed 475. The numbers in the names are not evenly spaced, so code
        ''' cannot step between triples by a fixed increment.
        ''' </summary>
        Private tR_475_agField As Double
        
        Private tR_475_F0Field As Double
        
        Private tR_475_TCField As Double
        
        Private tR_975_agField As Double
        
        Private tR_975_F0Field As Double
        
        Private tR_975_TCField As Double
        
        Private tR_2475_agField As Double
        
        Private tR_2475_F0Field As Double
        
        Private tR_2475_TCField As Double
        
        ''' <summary>
        ''' Holds a distance as sent, with no unit conversion or sign check. Code ordering the four
        ''' neighbours by it must do that sorting itself.
        ''' </summary>
        Private dist_Da_PField As Double
        
        ''' <summary>
        ''' The neighbour's own four Nodo references mirror those on TipoPuntoSismico but are
        ''' separate objects unless the same instance is assigned to both.
        ''' </summary>
        Private sLOField As Nodo
        
        Private sLDField As Nodo
        
        Private sLVField As Nodo
        
        Private sLCField As Nodo
        
        '''<remarks/>
        Public Property ID() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Latitudine() As Double
            Get
                Return Me.latitudineField
            End Get
            Set
                Me.latitudineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Longitudine() As Double
            Get
                Return Me.longitudineField
            End Get
            Set
                Me.longitudineField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_30_ag() As Double
            Get
                Return Me.tR_30_agField
            End Get
            Set
                Me.tR_30_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_30_F0() As Double
            Get
                Return Me.tR_30_F0Field
            End Get
            Set
                Me.tR_30_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_30_TC() As Double
            Get
                Return Me.tR_30_TCField
            End Get
            Set
                Me.tR_30_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_50_ag() As Double
            Get
                Return Me.tR_50_agField
            End Get
            Set
                Me.tR_50_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_50_F0() As Double
            Get
                Return Me.tR_50_F0Field
            End Get
            Set
                Me.tR_50_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_50_TC() As Double
            Get
                Return Me.tR_50_TCField
            End Get
            Set
                Me.tR_50_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_72_ag() As Double
            Get
                Return Me.tR_72_agField
            End Get
            Set
                Me.tR_72_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_72_F0() As Double
            Get
                Return Me.tR_72_F0Field
            End Get
            Set
                Me.tR_72_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_72_TC() As Double
            Get
                Return Me.tR_72_TCField
            End Get
            Set
                Me.tR_72_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_101_ag() As Double
            Get
                Return Me.tR_101_agField
            End Get
            Set
                Me.tR_101_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_101_F0() As Double
            Get
                Return Me.tR_101_F0Field
            End Get
            Set
                Me.tR_101_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_101_TC() As Double
            Get
                Return Me.tR_101_TCField
            End Get
            Set
                Me.tR_101_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_140_ag() As Double
            Get
                Return Me.tR_140_agField
            End Get
            Set
                Me.tR_140_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_140_F0() As Double
            Get
                Return Me.tR_140_F0Field
            End Get
            Set
                Me.tR_140_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_140_TC() As Double
            Get
                Return Me.tR_140_TCField
            End Get
            Set
                Me.tR_140_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_201_ag() As Double
            Get
                Return Me.tR_201_agField
            End Get
            Set
                Me.tR_201_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_201_F0() As Double
            Get
                Return Me.tR_201_F0Field
            End Get
            Set
                Me.tR_201_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_201_TC() As Double
            Get
                Return Me.tR_201_TCField
            End Get
            Set
                Me.tR_201_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_475_ag() As Double
            Get
                Return Me.tR_475_agField
            End Get
            Set
                Me.tR_475_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_475_F0() As Double
            Get
                Return Me.tR_475_F0Field
            End Get
            Set
                Me.tR_475_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_475_TC() As Double
            Get
                Return Me.tR_475_TCField
            End Get
            Set
                Me.tR_475_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_975_ag() As Double
            Get
                Return Me.tR_975_agField
            End Get
            Set
                Me.tR_975_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_975_F0() As Double
            Get
                Return Me.tR_975_F0Field
            End Get
            Set
                Me.tR_975_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_975_TC() As Double
            Get
                Return Me.tR_975_TCField
            End Get
            Set
                Me.tR_975_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_2475_ag() As Double
            Get
                Return Me.tR_2475_agField
            End Get
            Set
                Me.tR_2475_agField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_2475_F0() As Double
            Get
                Return Me.tR_2475_F0Field
            End Get
            Set
                Me.tR_2475_F0Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TR_2475_TC() As Double
            Get
                Return Me.tR_2475_TCField
            End Get
            Set
                Me.tR_2475_TCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Dist_Da_P() As Double
            Get
                Return Me.dist_Da_PField
            End Get
            Set
                Me.dist_Da_PField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLO() As Nodo
            Get
                ' A neighbour whose SLO was absent in the XML returns Nothing here, just as the
                ' top-level point does.
                Return Me.sLOField
            End Get
            Set
                Me.sLOField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLD() As Nodo
            Get
                Return Me.sLDField
            End Get
            Set
                Me.sLDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLV() As Nodo
            Get
                Return Me.sLVField
            End Get
            Set
                Me.sLVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SLC() As Nodo
            Get
                Return Me.sLCField
            End Get
            Set
                Me.sLCField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum EIsola
        ''' <summary>
        ''' Members take underlying values from 0 in order, so Sardegna is 3 (ArcipelagoToscano 0,
        ''' IsoleEgadi 1, Pantelleria 2, Sardegna 3). XmlSerializer writes enum members by name, so
        ''' the names are what the XML carries, and renaming one changes the value exchanged.
        ''' </summary>
        ArcipelagoToscano
        IsoleEgadi
        Pantelleria
        Sardegna
        Lampedusa
        Linosa
        Ponza
        Palmarola
        Zannone
        Ventotene
        SantoStefano
        Ustica
        Tremiti
        Alicudi
        Filicudi
        Panarea
        Stromboli
        Lipari
        Vulcano
        ''' <summary>
        ''' Salina is the twentieth member, value 19. Inserting a member anywhere before it shifts
        ''' the numeric value of every later member, which matters wherever these values are stored
        ''' as integers.
        ''' </summary>
        Salina
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CalcolaParametriSismiciCompletedEventHandler(ByVal sender As Object, ByVal e As CalcolaParametriSismiciCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CalcolaParametriSismiciCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the service call's output values in positional order; each getter below reads one
        ''' fixed index.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to the same assembly. exception, cancelled and userState go
        ''' to the base class, which exposes them as Error, Cancelled and UserState, while the array
        ''' reference is kept as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                ' RaiseExceptionIfNecessary throws if the call was cancelled
                ' (InvalidOperationException) or failed (TargetInvocationException wrapping
                ' Error). Because it runs first, a failed call can never return a half-filled
                ' result.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 holds the returned point. A Nothing element yields Nothing without error,
                ' while an element of another type makes the cast throw.
                Return CType(Me.results(0),TipoPuntoSismico)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CalcolaParametriSismiciIsolaCompletedEventHandler(ByVal sender As Object, ByVal e As CalcolaParametriSismiciIsolaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CalcolaParametriSismiciIsolaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other args types: base state first, then the raw array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                ' It checks for failure or cancellation before touching the array, so the array is
                ' only read after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast to TipoPuntoSismico. Callers still need to check that its SLO,
                ' SLD, SLV, SLC and neighbour members are not Nothing.
                Return CType(Me.results(0),TipoPuntoSismico)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetListaIsoleCompletedEventHandler(ByVal sender As Object, ByVal e As GetListaIsoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetListaIsoleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the raw results array and passes completion state to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' If the call failed or was cancelled, this throws before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast to a String array. A Nothing element yields Nothing rather than
                ' an empty array, so callers iterating it should test for Nothing first.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CovertiCoordinateCompletedEventHandler(ByVal sender As Object, ByVal e As CovertiCoordinateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CovertiCoordinateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Here the array carries two output values and no separate return value, so index 0 and
        ''' index 1 are both coordinates.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property latConv() As Single
            Get
                ' Both getters in this class rethrow failure or cancellation first, so each can be
                ' read independently.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is converted to Single. In Visual Basic, converting a Nothing element to
                ' Single gives 0, so a missing value reads as 0 rather than throwing.
                Return CType(Me.results(0),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngConv() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 holds the second coordinate; swapping these indices would silently
                ' exchange latitude and longitude.
                Return CType(Me.results(1),Single)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CovertiCoordinateDCompletedEventHandler(ByVal sender As Object, ByVal e As CovertiCoordinateDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CovertiCoordinateDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property latConv() As Double
            Get
                ' Same guard as the Single variant: any error or cancellation is raised before the
                ' array is read.
                Me.RaiseExceptionIfNecessary
                ' This is the same slot layout as the Single variant, but each value is converted
                ' to Double, so precision is not cut to Single on this path.
                Return CType(Me.results(0),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngConv() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 holds the second coordinate as a Double.
                Return CType(Me.results(1),Double)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CalcolaParametriSismiciExtendedCompletedEventHandler(ByVal sender As Object, ByVal e As CalcolaParametriSismiciExtendedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CalcolaParametriSismiciExtendedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The array is expected to hold five values; a shorter array makes the later getters throw
        ''' IndexOutOfRangeException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                ' Guards the read with the same failure and cancellation check used by the four
                ' coordinate getters below.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the returned point; the coordinate pairs follow it in the array.
                Return CType(Me.results(0),TipoPuntoSismico)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property latED50() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' The fixed slot layout is: 0 the point, 1 latED50, 2 lngED50, 3 latWgs84, 4
                ' lngWgs84. For example, reading lngWgs84 on a five-element array converts element
                ' 4 to Single.
                Return CType(Me.results(1),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngED50() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 holds the second value of the first coordinate pair.
                Return CType(Me.results(2),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property latWgs84() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3 starts the second coordinate pair.
                Return CType(Me.results(3),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngWgs84() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4 is the last index this class reads. Nothing checks that the array is not
                ' longer than five elements.
                Return CType(Me.results(4),Single)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CalcolaParametriSismiciExtendedDCompletedEventHandler(ByVal sender As Object, ByVal e As CalcolaParametriSismiciExtendedDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CalcolaParametriSismiciExtendedDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                ' Same guard and slot 0 as the Single variant; only the coordinate conversions
                ' below differ.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),TipoPuntoSismico)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property latED50() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 1 is converted to Double instead of Single; the index layout matches the
                ' Single variant exactly.
                Return CType(Me.results(1),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngED50() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property latWgs84() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngWgs84() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 4 is the last one read, converted to Double.
                Return CType(Me.results(4),Double)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub FileTransferCompletedEventHandler(ByVal sender As Object, ByVal e As FileTransferCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FileTransferCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array; the base class stores the error, cancellation flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows failure or cancellation before the single String slot is read.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast to String. A Nothing element returns Nothing, so callers should
                ' not assume a non-empty reply.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendByEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendByEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendByEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same guard: a failed or cancelled call throws here.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is returned as a String. Its content is whatever the service sent;
                ' nothing in this getter parses or checks it.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
