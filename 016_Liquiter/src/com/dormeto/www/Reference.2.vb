' Delivers the outcome of asynchronous service calls to event handlers through a set of classes
' built on AsyncCompletedEventArgs. Each class keeps the raw results array it is given, together
' with the error, the cancellation flag and the user state, which go to the base class. A handler
' later reads a typed property. That property first lets the base class throw if the call failed
' or was cancelled, and only then casts one fixed slot of the array. Where a call yields several
' values, the extra values sit in the lower slots and Result takes the highest slot, so every
' property index is tied to the order of the array it receives.
Option Strict On
Option Explicit On


Namespace com.dormeto.www
    
    '''<summary>
    '''Dati per l'evento CalcolaParametriSismiciCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalcolaParametriSismiciCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Untyped holder for the call's returned values, read by position only; the array is never
        ''' resized or checked for length here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancelled and userState arguments go straight to the base class, which
        ''' exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference itself, so later changes to that array are
            ' visible through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                ' If Error is set, this throws a TargetInvocationException wrapping it; if
                ' Cancelled is true, it throws InvalidOperationException. In either case the
                ' results array is never touched.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the only value for this call; a Nothing array or an empty one would
                ' fail here with an exception rather than return a default.
                Return CType(Me.results(0),TipoPuntoSismico)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento CalcolaParametriSismiciIsolaCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalcolaParametriSismiciIsolaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot layout as the class above, but filled by the island variant of the
        ''' call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                ' Reading Result on a failed or cancelled call rethrows instead of returning
                ' Nothing, so handlers should test Error or Cancelled before touching it.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),TipoPuntoSismico)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento GetListaIsoleCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetListaIsoleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ArrayOfString
            Get
                Me.RaiseExceptionIfNecessary
                ' The list is returned as the ArrayOfString object held in slot 0; CType fails at
                ' run time if that slot holds another type.
                Return CType(Me.results(0),ArrayOfString)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento CovertiCoordinateCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CovertiCoordinateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' For this call the array carries two values: the converted longitude at index 0 and the
        ''' return value at index 1.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property lngConv() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Single converts at run time, so a boxed numeric of another
                ' type is converted and a Nothing slot yields 0.
                Return CType(Me.results(0),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Result() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Result sits after lngConv. With results = {12.5F, 41.9F}, lngConv is 12.5 and
                ' Result is 41.9.
                Return CType(Me.results(1),Single)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento CovertiCoordinateDCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CovertiCoordinateDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Double-precision counterpart of the class above, with the same two-slot layout.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property lngConv() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 to Double; an out-of-range index surfaces only when a property
                ' is read, not in the constructor.
                Return CType(Me.results(0),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 holds the return value, mirroring the Single version.
                Return CType(Me.results(1),Double)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento CalcolaParametriSismiciExtendedCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalcolaParametriSismiciExtendedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Five-slot layout: ED50 latitude and longitude at 0 and 1, WGS84 latitude and longitude
        ''' at 2 and 3, and the point result at 4.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property latED50() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Each property repeats the error check, so reading any one of the five values on
                ' a failed call throws.
                Return CType(Me.results(0),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngED50() As Single
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property latWgs84() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' The WGS84 pair follows the ED50 pair; swapping indexes 2 and 3 would silently
                ' exchange latitude and longitude, because both are plain Singles.
                Return CType(Me.results(2),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngWgs84() As Single
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Single)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                Me.RaiseExceptionIfNecessary
                ' Result is the last slot. An array shorter than five elements throws
                ' IndexOutOfRangeException here, even if the coordinate properties worked.
                Return CType(Me.results(4),TipoPuntoSismico)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento CalcolaParametriSismiciExtendedDCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalcolaParametriSismiciExtendedDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Double-precision counterpart of the extended class, keeping the same five-slot order.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property latED50() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' ED50 latitude comes from slot 0, as in the Single version.
                Return CType(Me.results(0),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngED50() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property latWgs84() As Double
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property lngWgs84() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 3 closes the coordinate block; index 4 is reserved for the point result.
                Return CType(Me.results(3),Double)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Result() As TipoPuntoSismico
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts the final slot to TipoPuntoSismico; a slot holding Nothing returns Nothing
                ' rather than throwing.
                Return CType(Me.results(4),TipoPuntoSismico)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento FileTransferCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class FileTransferCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-value layout whose only slot is a string.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast passes a Nothing slot through as Nothing, so handlers must allow for a
                ' missing string even when Error is empty.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Dati per l'evento SendByEmailCompleted.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SendByEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-string layout as the transfer result above.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The error check runs first, so a cancelled send throws here instead of returning
                ' whatever slot 0 holds.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
    End Class
    
End Namespace
