Option Strict On
Option Explicit On


Namespace com.dormeto.www
    
    ''' <summary>
    ''' Site result with coordinates, ClasseNr, Cu, Vr, Vn, one Nodo per limit state and four
    ''' PuntoSondagio entries. The contract name and namespace must match the service's schema, or
    ''' incoming elements are not recognized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TipoPuntoSismico", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class TipoPuntoSismico
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements this contract does not declare, so a received object can be sent back
        ''' without losing them. NonSerialized keeps it out of binary serialization, which
        ''' SerializableAttribute otherwise applies to every field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field instead
        ''' of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nomeField As String
        
        ''' <summary>
        ''' Backing store for Latitudine. A newly constructed object holds 0.0 here. After
        ''' deserialization the value always comes from the message, because the required attribute
        ''' on the property rejects a message that omits it.
        ''' </summary>
        Private LatitudineField As Double
        
        ''' <summary>
        ''' Read and written only through Longitudine. Changes made through the property therefore
        ''' pass the Equals check and raise notification. Assigning this field directly from inside
        ''' the class would skip PropertyChanged.
        ''' </summary>
        Private LongitudineField As Double
        
        ''' <summary>
        ''' Integer backing store for ClasseNr. The class applies no range check, so the setter and
        ''' deserialization accept any Int32, including zero and negative numbers.
        ''' </summary>
        Private ClasseNrField As Integer
        
        ''' <summary>
        ''' Cu, Vr and Vn are plain Double fields with no validation. NaN and infinities pass
        ''' through their setters unchanged, subject only to the Equals comparison used in every
        ''' Double setter.
        ''' </summary>
        Private CuField As Double
        
        ''' <summary>
        ''' Backing store for Vr. It is serialized at Order 5, after ClasseNr and Cu.
        ''' </summary>
        Private VrField As Double
        
        ''' <summary>
        ''' Backing store for Vn, the last scalar value before the four Nodo references.
        ''' </summary>
        Private VnField As Double
        
        ''' <summary>
        ''' Holds a reference, not a copy. The SLO getter returns this same Nodo, so a caller that
        ''' edits its properties changes what this object will serialize.
        ''' </summary>
        Private SLOField As Nodo
        
        ''' <summary>
        ''' Shared by reference in the same way as SLOField. The field stays Nothing until a caller
        ''' or the serializer assigns it.
        ''' </summary>
        Private SLDField As Nodo
        
        ''' <summary>
        ''' Same reference semantics as the other limit-state fields. No default Nodo is created for
        ''' it.
        ''' </summary>
        Private SLVField As Nodo
        
        ''' <summary>
        ''' Last of the four Nodo references. Serialization fails while this or any of the other
        ''' three is Nothing.
        ''' </summary>
        Private SLCField As Nodo
        
        ''' <summary>
        ''' Reference to the first nearby point. Each PuntoSondagio carries its own four Nodo
        ''' references, so a fully populated TipoPuntoSismico has 4 + 4 × 4 = 20 Nodo slots.
        ''' </summary>
        Private PuntoVicino1Field As PuntoSondagio
        
        ''' <summary>
        ''' The element name comes from the property, so renaming this field alone leaves the XML
        ''' unchanged. Binary serialization through SerializableAttribute stores fields by name, so
        ''' a rename would still change that format.
        ''' </summary>
        Private Puntovicino2Field As PuntoSondagio
        
        ''' <summary>
        ''' Holds the third nearby point. The getter hands out this reference directly, so edits
        ''' made through it are visible here.
        ''' </summary>
        Private PuntoVicino3Field As PuntoSondagio
        
        ''' <summary>
        ''' Same lowercase-v spelling as Puntovicino2Field. Only the property name affects the data
        ''' contract element.
        ''' </summary>
        Private Puntovicino4Field As PuntoSondagio
        
        ''' <summary>
        ''' The setter stores the value without raising PropertyChanged, unlike the data member
        ''' properties.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns whatever the serializer or a caller last stored. When this is Nothing,
                ' there are no unknown elements to carry back on a later send.
                Return Me.extensionDataField
            End Get
            Set
                ' Plain assignment with no event. The field is NonSerialized, so data stored here
                ' survives a data contract round trip but is lost across a binary one.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order, so the serializer writes it before every ordered member. It is not required,
        ''' and a Nothing value is left out of the message instead of being written as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property nome() As String
            Get
                ' Returns Nothing when the received message had no nome element, because the
                ' member is optional.
                Return Me.nomeField
            End Get
            Set
                ' Compares references, not text, so assigning an equal string from a different
                ' instance still raises PropertyChanged.
                If Not Object.ReferenceEquals(Me.nomeField, value) Then
                    ' Nothing counts as a valid assignment. ReferenceEquals(Nothing, Nothing) is
                    ' True, so clearing an empty name does nothing, while clearing a set name
                    ' stores Nothing and notifies.
                    Me.nomeField = value
                    ' The string must match the property name exactly, including case. A binding
                    ' that listens for another spelling would not see the update.
                    Me.RaisePropertyChanged("nome")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization fail with a SerializationException when the element is
        ''' absent, so a missing coordinate is never read as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Latitudine() As Double
            Get
                ' Returns the stored value with no conversion. The class does not check that it
                ' lies in any coordinate range.
                Return Me.LatitudineField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so those
                ' assignments neither store the value nor notify.
                If (Me.LatitudineField.Equals(value) <> true) Then
                    ' Reached only when Equals returns False. Changing 45.0 to 45.5 stores the
                    ' value and raises one event; assigning 45.5 again right after does neither.
                    Me.LatitudineField = value
                    ' Raised after the field is written, so handlers that read the property see
                    ' the new value.
                    Me.RaisePropertyChanged("Latitudine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places Longitudine directly after Latitudine in the message. Like Latitudine it
        ''' is required, so a response without it is rejected during deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Longitudine() As Double
            Get
                Return Me.LongitudineField
            End Get
            Set
                ' No tolerance is applied. Two values that differ only in their last binary digit
                ' count as different, so the setter stores the new one and notifies.
                If (Me.LongitudineField.Equals(value) <> true) Then
                    Me.LongitudineField = value
                    ' The property name is passed as a literal. Renaming the property without
                    ' updating this string would make listeners receive the old name.
                    Me.RaisePropertyChanged("Longitudine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Order values fix the element sequence. Renumbering one changes where the serializer
        ''' expects that element when reading the service's messages.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property ClasseNr() As Integer
            Get
                Return Me.ClasseNrField
            End Get
            Set
                ' Int32.Equals compares by value, so the Double cases of NaN and signed zero do
                ' not arise. Setting 3 when the field already holds 3 raises nothing.
                If (Me.ClasseNrField.Equals(value) <> true) Then
                    Me.ClasseNrField = value
                    ' The event fires once per real change. A loop that assigns the same class
                    ' number repeatedly produces at most one notification.
                    Me.RaisePropertyChanged("ClasseNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Cu sits at Order 4, between ClasseNr and Vr. It is required, so its absence fails
        ''' deserialization in the same way as a missing coordinate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Cu() As Double
            Get
                Return Me.CuField
            End Get
            Set
                ' The same Double.Equals test as the other numeric setters. Only a value that
                ' compares different is stored and announced.
                If (Me.CuField.Equals(value) <> true) Then
                    Me.CuField = value
                    Me.RaisePropertyChanged("Cu")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Vr is at Order 5. It is required and is serialized even when it is 0.0, because
        ''' EmitDefaultValue keeps its default of True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Vr() As Double
            Get
                Return Me.VrField
            End Get
            Set
                ' The comparison runs against the current field value, so the first non-zero
                ' assignment after construction always notifies.
                If (Me.VrField.Equals(value) <> true) Then
                    Me.VrField = value
                    Me.RaisePropertyChanged("Vr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Vn is at Order 6, the last scalar member. The Nodo members follow from Order 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Vn() As Double
            Get
                Return Me.VnField
            End Get
            Set
                ' No rounding is done before the comparison. The stored value is exactly what the
                ' caller passed in.
                If (Me.VnField.Equals(value) <> true) Then
                    Me.VnField = value
                    Me.RaisePropertyChanged("Vn")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired together with EmitDefaultValue false makes serialization throw while this
        ''' property is Nothing. All four limit states must be set before the object is sent, and an
        ''' incoming message without the element also fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=7)>  _
        Public Property SLO() As Nodo
            Get
                ' Returns the held Nodo, or Nothing. A newly constructed TipoPuntoSismico has
                ' Nothing here until a caller assigns a Nodo.
                Return Me.SLOField
            End Get
            Set
                ' Compares references, so replacing the Nodo with another that holds the same
                ' values still notifies. Changing fields of the current Nodo raises only that
                ' Nodo's own event, not this one.
                If Not Object.ReferenceEquals(Me.SLOField, value) Then
                    ' Assigning Nothing is accepted and raises the event. The object then cannot
                    ' be serialized until a Nodo is set again.
                    Me.SLOField = value
                    ' Subscribers here learn only that the reference changed. To follow changes to
                    ' values inside the Nodo, they must also attach to that Nodo's own
                    ' PropertyChanged.
                    Me.RaisePropertyChanged("SLO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 8, directly after SLO. It has the same required, non-default constraint, so
        ''' Nothing here blocks serialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=8)>  _
        Public Property SLD() As Nodo
            Get
                Return Me.SLDField
            End Get
            Set
                ' Reference comparison again: swapping in an equal but separate Nodo counts as a
                ' change.
                If Not Object.ReferenceEquals(Me.SLDField, value) Then
                    Me.SLDField = value
                    Me.RaisePropertyChanged("SLD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9. An incoming message without this element fails to deserialize, just as one
        ''' missing SLO or SLD does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=9)>  _
        Public Property SLV() As Nodo
            Get
                Return Me.SLVField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SLVField, value) Then
                    Me.SLVField = value
                    Me.RaisePropertyChanged("SLV")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 10, the last Nodo before the four nearby points.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=10)>  _
        Public Property SLC() As Nodo
            Get
                Return Me.SLCField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SLCField, value) Then
                    Me.SLCField = value
                    Me.RaisePropertyChanged("SLC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The same required, non-Nothing rule as the limit states applies, so all four nearby
        ''' points must be present to serialize or deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=11)>  _
        Public Property PuntoVicino1() As PuntoSondagio
            Get
                ' Returns the stored PuntoSondagio reference, which is shared with anything else
                ' that holds that instance.
                Return Me.PuntoVicino1Field
            End Get
            Set
                ' Two distinct PuntoSondagio objects with identical values are treated as
                ' different, so replacing one with the other notifies.
                If Not Object.ReferenceEquals(Me.PuntoVicino1Field, value) Then
                    Me.PuntoVicino1Field = value
                    Me.RaisePropertyChanged("PuntoVicino1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The property name is the XML element name and matching is case-sensitive, so this
        ''' spelling must stay as the service publishes it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=12)>  _
        Public Property Puntovicino2() As PuntoSondagio
            Get
                ' VB identifiers are case-insensitive, so callers can write PuntoVicino2 and still
                ' reach this property. The element name and the notified string keep the declared
                ' casing.
                Return Me.Puntovicino2Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.Puntovicino2Field, value) Then
                    Me.Puntovicino2Field = value
                    ' The name is sent with a lowercase v, matching the declaration. Handlers that
                    ' compare property names must use that casing.
                    Me.RaisePropertyChanged("Puntovicino2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 13, the third nearby point. It must be non-Nothing before the object can be
        ''' serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=13)>  _
        Public Property PuntoVicino3() As PuntoSondagio
            Get
                Return Me.PuntoVicino3Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.PuntoVicino3Field, value) Then
                    Me.PuntoVicino3Field = value
                    Me.RaisePropertyChanged("PuntoVicino3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 14 is the final element of TipoPuntoSismico. As with Puntovicino2, the name uses a
        ''' lowercase v.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=14)>  _
        Public Property Puntovicino4() As PuntoSondagio
            Get
                Return Me.Puntovicino4Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.Puntovicino4Field, value) Then
                    Me.Puntovicino4Field = value
                    ' The notified string keeps the lowercase v, unlike PuntoVicino1 and
                    ' PuntoVicino3.
                    Me.RaisePropertyChanged("Puntovicino4")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Implemented through the interface, so data binding can subscribe without knowing the
        ''' concrete type. The object keeps each attached handler, and that handler's target,
        ''' reachable for as long as the subscription lasts.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. Handlers run synchronously on the
        ''' thread that makes the assignment.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created for each notification. The sender is Me,
            ' so one handler shared by several instances can tell them apart.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Values for one limit state, used both for the site itself and for each PuntoSondagio.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Nodo", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class Nodo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of binary serialization, as in TipoPuntoSismico. Unknown elements held by a
        ''' Nodo therefore survive only the data contract round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing store for Tr. All five Nodo fields are Doubles that this class never validates.
        ''' </summary>
        Private TrField As Double
        
        ''' <summary>
        ''' Backing store for Pvr. It changes only through its setter, which raises notification.
        ''' </summary>
        Private PvrField As Double
        
        ''' <summary>
        ''' Backing store for Ag. It starts at 0.0 until it is assigned or deserialized.
        ''' </summary>
        Private AgField As Double
        
        ''' <summary>
        ''' Backing store for F0. It is read and written only through the F0 property.
        ''' </summary>
        Private F0Field As Double
        
        ''' <summary>
        ''' Backing store for Tc_star. The underscore in the name carries into the element name
        ''' through the property.
        ''' </summary>
        Private Tc_starField As Double
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Stored without notification, the same as ExtensionData in the other two classes.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order, Tr is written first, ahead of Pvr at Order 1, because unordered members
        ''' precede ordered ones.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Tr() As Double
            Get
                Return Me.TrField
            End Get
            Set
                ' On a new Nodo, assigning 0.0 raises nothing, because the field already holds 0.0
                ' and Equals returns True.
                If (Me.TrField.Equals(value) <> true) Then
                    Me.TrField = value
                    ' The event goes only to subscribers of this Nodo. Objects that hold the Nodo
                    ' through SLO, SLD, SLV or SLC are not told.
                    Me.RaisePropertyChanged("Tr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Pvr at Order 1 follows Tr. Every Nodo member is required, so a Nodo element missing any
        ''' of its five children fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Pvr() As Double
            Get
                Return Me.PvrField
            End Get
            Set
                If (Me.PvrField.Equals(value) <> true) Then
                    Me.PvrField = value
                    Me.RaisePropertyChanged("Pvr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ag is at Order 2, between Pvr and F0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Ag() As Double
            Get
                Return Me.AgField
            End Get
            Set
                If (Me.AgField.Equals(value) <> true) Then
                    Me.AgField = value
                    Me.RaisePropertyChanged("Ag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' F0 is at Order 3. Its name mixes a letter and a digit, and that exact spelling is the
        ''' element name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property F0() As Double
            Get
                Return Me.F0Field
            End Get
            Set
                If (Me.F0Field.Equals(value) <> true) Then
                    Me.F0Field = value
                    Me.RaisePropertyChanged("F0")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Tc_star is at Order 4, the last element inside a Nodo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Tc_star() As Double
            Get
                Return Me.Tc_starField
            End Get
            Set
                If (Me.Tc_starField.Equals(value) <> true) Then
                    Me.Tc_starField = value
                    ' The string includes the underscore, matching the property name exactly.
                    Me.RaisePropertyChanged("Tc_star")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each Nodo has its own event. TipoPuntoSismico and PuntoSondagio do not forward it, so
        ''' listeners must attach here directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected and not Overridable, so only this class or a subclass can raise notifications,
        ''' and a subclass cannot replace this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One grid point with ID, coordinates, ag, F0 and TC for each return period in the property
    ''' names (30 to 2475), Dist_Da_P, and one Nodo per limit state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PuntoSondagio", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class PuntoSondagio
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization, so unknown elements on a PuntoSondagio are kept only
        ''' by the data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Integer ID. The class does not check uniqueness, so several points carrying the same ID
        ''' are all accepted.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' Coordinates of this point, stored the same way as the site's own coordinates but
        ''' serialized as unordered members.
        ''' </summary>
        Private LatitudineField As Double
        
        Private LongitudineField As Double
        
        ''' <summary>
        ''' First of the return-period values. Each period has three fields in the order ag, F0, TC,
        ''' and the property Order numbers follow the same grouping.
        ''' </summary>
        Private TR_30_agField As Double
        
        Private TR_30_F0Field As Double
        
        Private TR_30_TCField As Double
        
        ''' <summary>
        ''' Start of the TR_50 trio. Like every other return-period field, it is carried as
        ''' received, with no interpolation or derived value computed in this class.
        ''' </summary>
        Private TR_50_agField As Double
        
        Private TR_50_F0Field As Double
        
        Private TR_50_TCField As Double
        
        Private TR_72_agField As Double
        
        Private TR_72_F0Field As Double
        
        Private TR_72_TCField As Double
        
        Private TR_101_agField As Double
        
        Private TR_101_F0Field As Double
        
        Private TR_101_TCField As Double
        
        Private TR_140_agField As Double
        
        Private TR_140_F0Field As Double
        
        Private TR_140_TCField As Double
        
        Private TR_201_agField As Double
        
        Private TR_201_F0Field As Double
        
        Private TR_201_TCField As Double
        
        ''' <summary>
        ''' TR_475 trio. These nine groups of three make up 27 Double fields between the coordinates
        ''' and Dist_Da_P.
        ''' </summary>
        Private TR_475_agField As Double
        
        Private TR_475_F0Field As Double
        
        Private TR_475_TCField As Double
        
        Private TR_975_agField As Double
        
        Private TR_975_F0Field As Double
        
        Private TR_975_TCField As Double
        
        ''' <summary>
        ''' TR_2475, the last trio. Its properties take Orders 27 to 29.
        ''' </summary>
        Private TR_2475_agField As Double
        
        Private TR_2475_F0Field As Double
        
        Private TR_2475_TCField As Double
        
        ''' <summary>
        ''' Dist_Da_P is only carried here. Nothing in this class computes or checks it.
        ''' </summary>
        Private Dist_Da_PField As Double
        
        ''' <summary>
        ''' Four Nodo references at Orders 31 to 34. Each must be non-Nothing for this point to
        ''' serialize.
        ''' </summary>
        Private SLOField As Nodo
        
        Private SLDField As Nodo
        
        Private SLVField As Nodo
        
        Private SLCField As Nodo
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Stored without raising PropertyChanged, like the ExtensionData setters of the
                ' other classes.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID, Latitudine, Longitudine and TR_30_ag carry no Order. The serializer puts unordered
        ''' members first, sorted by name, which gives ID, Latitudine, Longitudine, TR_30_ag, the
        ''' same as the declaration. Renaming any of them can move it in the element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer comparison by value. Reassigning the same ID does not notify.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unordered like ID. Its place in the sequence depends only on its name sorting between ID
        ''' and Longitudine.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Latitudine() As Double
            Get
                Return Me.LatitudineField
            End Get
            Set
                If (Me.LatitudineField.Equals(value) <> true) Then
                    Me.LatitudineField = value
                    Me.RaisePropertyChanged("Latitudine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Also unordered. Renaming it to something that sorts after TR_30_ag would move it in the
        ''' message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Longitudine() As Double
            Get
                Return Me.LongitudineField
            End Get
            Set
                If (Me.LongitudineField.Equals(value) <> true) Then
                    Me.LongitudineField = value
                    Me.RaisePropertyChanged("Longitudine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The last unordered member. It stays ahead of every ordered member regardless of the
        ''' Order numbers below.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TR_30_ag() As Double
            Get
                Return Me.TR_30_agField
            End Get
            Set
                If (Me.TR_30_agField.Equals(value) <> true) Then
                    Me.TR_30_agField = value
                    Me.RaisePropertyChanged("TR_30_ag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordered members always follow every unordered one whatever their number, so starting at
        ''' 4 still keeps TR_30_ag ahead of TR_30_F0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property TR_30_F0() As Double
            Get
                Return Me.TR_30_F0Field
            End Get
            Set
                If (Me.TR_30_F0Field.Equals(value) <> true) Then
                    Me.TR_30_F0Field = value
                    Me.RaisePropertyChanged("TR_30_F0")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TR_30_TC is at Order 5, completing the TR_30 trio after TR_30_F0 at 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property TR_30_TC() As Double
            Get
                Return Me.TR_30_TCField
            End Get
            Set
                If (Me.TR_30_TCField.Equals(value) <> true) Then
                    Me.TR_30_TCField = value
                    Me.RaisePropertyChanged("TR_30_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For the k-th period after TR_30 (k = 1 for TR_50 up to k = 8 for TR_2475), ag is at
        ''' Order 3k+3, F0 at 3k+4 and TC at 3k+5. Here k = 1 gives 6, 7 and 8.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property TR_50_ag() As Double
            Get
                Return Me.TR_50_agField
            End Get
            Set
                If (Me.TR_50_agField.Equals(value) <> true) Then
                    Me.TR_50_agField = value
                    Me.RaisePropertyChanged("TR_50_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property TR_50_F0() As Double
            Get
                Return Me.TR_50_F0Field
            End Get
            Set
                If (Me.TR_50_F0Field.Equals(value) <> true) Then
                    Me.TR_50_F0Field = value
                    Me.RaisePropertyChanged("TR_50_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property TR_50_TC() As Double
            Get
                Return Me.TR_50_TCField
            End Get
            Set
                If (Me.TR_50_TCField.Equals(value) <> true) Then
                    Me.TR_50_TCField = value
                    Me.RaisePropertyChanged("TR_50_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_72, k = 2 gives Orders 9, 10 and 11 for ag, F0 and TC.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property TR_72_ag() As Double
            Get
                Return Me.TR_72_agField
            End Get
            Set
                If (Me.TR_72_agField.Equals(value) <> true) Then
                    Me.TR_72_agField = value
                    Me.RaisePropertyChanged("TR_72_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property TR_72_F0() As Double
            Get
                Return Me.TR_72_F0Field
            End Get
            Set
                If (Me.TR_72_F0Field.Equals(value) <> true) Then
                    Me.TR_72_F0Field = value
                    Me.RaisePropertyChanged("TR_72_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property TR_72_TC() As Double
            Get
                Return Me.TR_72_TCField
            End Get
            Set
                If (Me.TR_72_TCField.Equals(value) <> true) Then
                    Me.TR_72_TCField = value
                    Me.RaisePropertyChanged("TR_72_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_101, k = 3 gives Orders 12, 13 and 14.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property TR_101_ag() As Double
            Get
                Return Me.TR_101_agField
            End Get
            Set
                If (Me.TR_101_agField.Equals(value) <> true) Then
                    Me.TR_101_agField = value
                    Me.RaisePropertyChanged("TR_101_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property TR_101_F0() As Double
            Get
                Return Me.TR_101_F0Field
            End Get
            Set
                If (Me.TR_101_F0Field.Equals(value) <> true) Then
                    Me.TR_101_F0Field = value
                    Me.RaisePropertyChanged("TR_101_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property TR_101_TC() As Double
            Get
                Return Me.TR_101_TCField
            End Get
            Set
                If (Me.TR_101_TCField.Equals(value) <> true) Then
                    Me.TR_101_TCField = value
                    Me.RaisePropertyChanged("TR_101_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_140, k = 4 gives Orders 15, 16 and 17.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property TR_140_ag() As Double
            Get
                Return Me.TR_140_agField
            End Get
            Set
                If (Me.TR_140_agField.Equals(value) <> true) Then
                    Me.TR_140_agField = value
                    Me.RaisePropertyChanged("TR_140_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property TR_140_F0() As Double
            Get
                Return Me.TR_140_F0Field
            End Get
            Set
                If (Me.TR_140_F0Field.Equals(value) <> true) Then
                    Me.TR_140_F0Field = value
                    Me.RaisePropertyChanged("TR_140_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property TR_140_TC() As Double
            Get
                Return Me.TR_140_TCField
            End Get
            Set
                If (Me.TR_140_TCField.Equals(value) <> true) Then
                    Me.TR_140_TCField = value
                    Me.RaisePropertyChanged("TR_140_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_201, k = 5 gives Orders 18, 19 and 20.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property TR_201_ag() As Double
            Get
                Return Me.TR_201_agField
            End Get
            Set
                If (Me.TR_201_agField.Equals(value) <> true) Then
                    Me.TR_201_agField = value
                    Me.RaisePropertyChanged("TR_201_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property TR_201_F0() As Double
            Get
                Return Me.TR_201_F0Field
            End Get
            Set
                If (Me.TR_201_F0Field.Equals(value) <> true) Then
                    Me.TR_201_F0Field = value
                    Me.RaisePropertyChanged("TR_201_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property TR_201_TC() As Double
            Get
                Return Me.TR_201_TCField
            End Get
            Set
                If (Me.TR_201_TCField.Equals(value) <> true) Then
                    Me.TR_201_TCField = value
                    Me.RaisePropertyChanged("TR_201_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_475, k = 6 gives Orders 21, 22 and 23.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property TR_475_ag() As Double
            Get
                Return Me.TR_475_agField
            End Get
            Set
                If (Me.TR_475_agField.Equals(value) <> true) Then
                    Me.TR_475_agField = value
                    Me.RaisePropertyChanged("TR_475_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property TR_475_F0() As Double
            Get
                Return Me.TR_475_F0Field
            End Get
            Set
                If (Me.TR_475_F0Field.Equals(value) <> true) Then
                    Me.TR_475_F0Field = value
                    Me.RaisePropertyChanged("TR_475_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property TR_475_TC() As Double
            Get
                Return Me.TR_475_TCField
            End Get
            Set
                If (Me.TR_475_TCField.Equals(value) <> true) Then
                    Me.TR_475_TCField = value
                    Me.RaisePropertyChanged("TR_475_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_975, k = 7 gives Orders 24, 25 and 26.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property TR_975_ag() As Double
            Get
                Return Me.TR_975_agField
            End Get
            Set
                If (Me.TR_975_agField.Equals(value) <> true) Then
                    Me.TR_975_agField = value
                    Me.RaisePropertyChanged("TR_975_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property TR_975_F0() As Double
            Get
                Return Me.TR_975_F0Field
            End Get
            Set
                If (Me.TR_975_F0Field.Equals(value) <> true) Then
                    Me.TR_975_F0Field = value
                    Me.RaisePropertyChanged("TR_975_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property TR_975_TC() As Double
            Get
                Return Me.TR_975_TCField
            End Get
            Set
                If (Me.TR_975_TCField.Equals(value) <> true) Then
                    Me.TR_975_TCField = value
                    Me.RaisePropertyChanged("TR_975_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For TR_2475, k = 8 gives Orders 27, 28 and 29. This is the last trio, so Dist_Da_P takes
        ''' 30.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property TR_2475_ag() As Double
            Get
                Return Me.TR_2475_agField
            End Get
            Set
                If (Me.TR_2475_agField.Equals(value) <> true) Then
                    Me.TR_2475_agField = value
                    Me.RaisePropertyChanged("TR_2475_ag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property TR_2475_F0() As Double
            Get
                Return Me.TR_2475_F0Field
            End Get
            Set
                If (Me.TR_2475_F0Field.Equals(value) <> true) Then
                    Me.TR_2475_F0Field = value
                    Me.RaisePropertyChanged("TR_2475_F0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property TR_2475_TC() As Double
            Get
                Return Me.TR_2475_TCField
            End Get
            Set
                If (Me.TR_2475_TCField.Equals(value) <> true) Then
                    Me.TR_2475_TCField = value
                    Me.RaisePropertyChanged("TR_2475_TC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 30 places it after the last return-period value and before the limit-state nodes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
        Public Property Dist_Da_P() As Double
            Get
                Return Me.Dist_Da_PField
            End Get
            Set
                ' Same Double.Equals rule as the other setters. A distance set to its current
                ' value raises nothing.
                If (Me.Dist_Da_PField.Equals(value) <> true) Then
                    Me.Dist_Da_PField = value
                    Me.RaisePropertyChanged("Dist_Da_P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and never emitted as default, so serializing a PuntoSondagio throws while any
        ''' of the four Nodo properties is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=31)>  _
        Public Property SLO() As Nodo
            Get
                Return Me.SLOField
            End Get
            Set
                ' Reference comparison, as in TipoPuntoSismico. Replacing the Nodo with an equal
                ' copy still notifies.
                If Not Object.ReferenceEquals(Me.SLOField, value) Then
                    Me.SLOField = value
                    Me.RaisePropertyChanged("SLO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SLD at Order 32, after SLO at 31.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=32)>  _
        Public Property SLD() As Nodo
            Get
                Return Me.SLDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SLDField, value) Then
                    Me.SLDField = value
                    Me.RaisePropertyChanged("SLD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SLV at Order 33. Nothing here blocks serialization, as with the other Nodo members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=33)>  _
        Public Property SLV() As Nodo
            Get
                Return Me.SLVField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SLVField, value) Then
                    Me.SLVField = value
                    Me.RaisePropertyChanged("SLV")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SLC at Order 34, the last element of a PuntoSondagio.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, IsRequired:=true, Order:=34)>  _
        Public Property SLC() As Nodo
            Get
                Return Me.SLCField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SLCField, value) Then
                    Me.SLCField = value
                    Me.RaisePropertyChanged("SLC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Separate from the event on TipoPuntoSismico. Changes to a nearby point are not reported
        ''' to the site object that holds it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new args object is created per call, with Me as sender, matching the other two
            ' classes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped false adds no wrapper element, so the Body member itself, named
    ''' CalcolaParametriSismici in the tempuri.org namespace, becomes the element inside the SOAP
    ''' body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalcolaParametriSismiciRequest
        
        ''' <summary>
        ''' Name and namespace must match the request element the service expects for the operation.
        ''' The field stays Nothing until the constructor or a caller assigns it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalcolaParametriSismici", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequestBody
        
        ''' <summary>
        ''' The parameterless constructor lets the message be created first and filled later. Body
        ''' stays Nothing until it is assigned.
        ''' </summary>
        Public Sub New()
            ' Only Object's constructor runs. No member is initialized here, so Body is Nothing.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body as passed, and a Nothing argument is not rejected here.
        ''' </summary>
        Public Sub New(ByVal Body As Liquiter.com.dormeto.www.CalcolaParametriSismiciRequestBody)
            MyBase.New
            ' Me is needed because the parameter has the same name as the field. Without it, the
            ' assignment would target the parameter, and Body would stay Nothing.
            Me.Body = Body
        End Sub
    End Class
End Namespace
