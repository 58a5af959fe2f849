' Holds a set of per-item arrays and scalar settings that travel between client and service
' through DataContractSerializer, and tells listeners whenever a property is replaced. Each public
' property wraps one private field; its setter compares the incoming value with the stored one,
' stores it only when they differ, and then calls RaisePropertyChanged with the property's own
' name, which fires PropertyChanged. Array and String properties are compared by reference, while
' Integer, Long and Double properties are compared by value. Elements the contract does not
' recognise are kept in ExtensionData, so reading and then writing an instance carries them along.
' No call order is required, and every field starts as Nothing or zero until something assigns it.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace PelneNia
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors rather than into them. The
    ''' DataContract attribute fixes the element name and XML namespace, so renaming the class in
    ''' code leaves the serialized form alone, while changing those two arguments changes it for
    ''' every peer. Serializable also opts the type into formatter-based serialization, which is why
    ''' the private fields below carry NonSerialized and OptionalField markers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcSubmurales", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcSubmurales
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements found in incoming data that match no DataMember here; the
        ''' DataContractSerializer fills it on read and writes it back out on write through the
        ''' ExtensionData property. NonSerialized keeps it out of the formatter path, so that path
        ''' neither saves nor restores these unknown elements.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the formatter path accept a stream that lacks this field instead of
        ''' failing, and the field then stays Nothing. Every array field in this class starts as
        ''' Nothing rather than empty, so readers must test for Nothing before taking Length or
        ''' indexing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmAdicAnclajeCantidadField() As Integer
        
        ''' <summary>
        ''' Nothing in this class ties array lengths together: giving this array three entries and
        ''' ArmAdicAnclajeLargo two is accepted without error. Any code that walks several arrays
        ''' with one shared index must check each array's length itself, or it risks
        ''' IndexOutOfRangeException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmAdicAnclajeDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmAdicAnclajeLargoField() As Double
        
        ''' <summary>
        ''' Unlike the other Separacion fields, which are Integer arrays, this one holds Double
        ''' values. Code that handles every Separacion array the same way must convert explicitly,
        ''' because Option Strict On rejects implicit narrowing from Double to Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmAdicAnclajeSeparacionField() As Double
        
        ''' <summary>
        ''' Elements of a new Integer array default to 0, so an entry that was never filled in reads
        ''' the same as an explicit count of zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmGanchosCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmGanchosDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmHorizAdicIntInfCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmHorizAdicIntInfDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmHorizExtDiametroField() As Double
        
        ''' <summary>
        ''' Separacion values here are Integer, so a fractional figure cannot be held; a caller must
        ''' convert explicitly under Option Strict On, and CInt rounds half to even, so CInt(12.5)
        ''' stores 12 while CInt(13.5) stores 14.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmHorizExtSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmHorizIntDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmHorizIntSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmLosaPeloDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmLosaPeloSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmNarizEstrDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmNarizEstrSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertAdicExtInfDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertAdicExtInfLargoField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertAdicExtInfSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertAdicExtSupDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertAdicExtSupLargoField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertAdicExtSupSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertExtDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertExtSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertIntDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmVertIntSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmZapEstrDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmZapEstrSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmZapHorizCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArmZapHorizDiametroField() As Double
        
        ''' <summary>
        ''' A jagged array of String arrays: each inner array is a separate object with its own
        ''' length and may itself be Nothing, so BarrasBloquesHoja1(0) being present says nothing
        ''' about BarrasBloquesHoja1(1).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasBloquesHoja1Field()() As String
        
        ''' <summary>
        ''' Same jagged shape as BarrasBloquesHoja1 but kept in its own field; the two outer arrays
        ''' are independent and may hold different numbers of inner arrays.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasBloquesHoja2Field()() As String
        
        ''' <summary>
        ''' Reading BarrasCantidades(i)(j) needs both the outer array and the chosen inner array to
        ''' be non-Nothing and long enough; either failing throws before any value is returned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasCantidadesField()() As Integer
        
        ''' <summary>
        ''' Three levels of jagged Double arrays: reaching one value as
        ''' BarrasLongitudesTramos(i)(j)(k) takes three index steps, each of which can hit Nothing
        ''' or run past a length on its own. For example, with an outer length of 2 whose second
        ''' entry is Nothing, BarrasLongitudesTramos(1)(0) throws NullReferenceException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasLongitudesTramosField()()() As Double
        
        ''' <summary>
        ''' A single String, not an array; this class neither splits, trims nor checks it, so any
        ''' structure inside it is left entirely to the code that reads it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        ''' <summary>
        ''' First of the value-type fields: these start at 0 and stay 0 when the incoming data
        ''' leaves them out, so a stored 0 cannot be told apart from a value that was never sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CabezalAnclajeAltoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CabezalAnclajeCantidadBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CabezalAnclajeDiametroBarrasField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CabezalAnclajeLadoField As Integer
        
        ''' <summary>
        ''' This count is a separate field from the SubmuralNombresAImprimir array; nothing here
        ''' keeps it equal to that array's Length, so the two can disagree and consumers must decide
        ''' which one to trust.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadSubmuralesAImprimirField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosPataField As Integer
        
        ''' <summary>
        ''' Held only as a String; this class performs no file access and no path validation with
        ''' it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcelDataFileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LosaSuperiorEspesorField() As Double
        
        ''' <summary>
        ''' String fields start as Nothing. Nothing and an empty string are different references, so
        ''' the setter treats a switch between them as a change and raises PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        ''' <summary>
        ''' The Muro, Nariz, NivelAnclaje, LosaSuperiorEspesor and Zapata fields are independent
        ''' Double arrays; none of them is created or resized when another one is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MuroAltoField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MuroAnchoField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MuroEspesorField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NarizAltoField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NarizVueloField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NivelAnclajePieField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NivelAnclajeTramoField() As Double
        
        ''' <summary>
        ''' Long rather than Integer, so values above 2,147,483,647 survive the round trip; copying
        ''' it into an Integer under Option Strict On needs an explicit CInt, which throws
        ''' OverflowException when the value does not fit.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PruebaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubrimientoExteriorEnCmField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubrimientoInteriorEnCmField As Double
        
        ''' <summary>
        ''' Elements of a new Boolean array default to False, so a freshly created array of any
        ''' length reads as all False until entries are set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SigueAbajoField() As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SigueArribaField() As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SigueDerechaField() As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SigueIzquierdaField() As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubmuralCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubmuralNombresAImprimirField() As String
        
        ''' <summary>
        ''' A plain Integer scalar, compared by value in its setter like the other Integer scalars;
        ''' no range is enforced, so zero and negative numbers are stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorRedondeoBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorRedondeoGanchosField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZapataTalonField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZapataVueloField() As Double
        
        ''' <summary>
        ''' The IExtensibleDataObject hook used by the serializer. Unlike the DataMember properties
        ''' it neither compares values nor raises PropertyChanged, and without a DataMember
        ''' attribute it is never written as an element of its own.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing here discards any unknown elements kept from the last read, so
                ' they will be missing from the next serialization of this instance.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property rather than the field, so DataContractSerializer reads
        ''' through the getter and writes through the setter; deserialization therefore raises
        ''' PropertyChanged for each member present in the input. With no Name or Order given, the
        ''' element name is the property name and members are written in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmAdicAnclajeCantidad() As Integer()
            Get
                Return Me.ArmAdicAnclajeCantidadField
            End Get
            Set
                ' Arrays are compared by reference: assigning the very array already stored raises
                ' nothing, while assigning a new array with identical contents, such as {1, 2}
                ' replacing another {1, 2}, counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeCantidadField, value) <> true) Then
                    Me.ArmAdicAnclajeCantidadField = value
                    ' Raised after the field is updated, so a handler that reads
                    ' ArmAdicAnclajeCantidad already sees the new array. Handlers run
                    ' synchronously on the setter's thread before the setter returns.
                    Me.RaisePropertyChanged("ArmAdicAnclajeCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmAdicAnclajeDiametro() As Double()
            Get
                ' The getter hands back the stored array itself. Writing an element through it,
                ' such as ArmAdicAnclajeDiametro(0) = 8.0, changes this object's state without
                ' passing through the setter, so no PropertyChanged is raised.
                Return Me.ArmAdicAnclajeDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeDiametroField, value) <> true) Then
                    Me.ArmAdicAnclajeDiametroField = value
                    Me.RaisePropertyChanged("ArmAdicAnclajeDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmAdicAnclajeLargo() As Double()
            Get
                Return Me.ArmAdicAnclajeLargoField
            End Get
            Set
                ' Assigning Nothing over a stored array is a change and raises the event;
                ' assigning Nothing again while the field is already Nothing raises nothing,
                ' because ReferenceEquals(Nothing, Nothing) is True.
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeLargoField, value) <> true) Then
                    Me.ArmAdicAnclajeLargoField = value
                    Me.RaisePropertyChanged("ArmAdicAnclajeLargo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmAdicAnclajeSeparacion() As Double()
            Get
                Return Me.ArmAdicAnclajeSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeSeparacionField, value) <> true) Then
                    Me.ArmAdicAnclajeSeparacionField = value
                    ' The name passed must match the property name exactly for listeners that look
                    ' properties up by name. It is a string literal, so renaming the property also
                    ' requires editing this string.
                    Me.RaisePropertyChanged("ArmAdicAnclajeSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmGanchosCantidad() As Integer()
            Get
                Return Me.ArmGanchosCantidadField
            End Get
            Set
                ' The comparison and the assignment are separate steps with no lock, so two
                ' threads setting this property at the same moment can both pass the check and
                ' both raise the event, with the last write winning.
                If (Object.ReferenceEquals(Me.ArmGanchosCantidadField, value) <> true) Then
                    Me.ArmGanchosCantidadField = value
                    Me.RaisePropertyChanged("ArmGanchosCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmGanchosDiametro() As Double()
            Get
                Return Me.ArmGanchosDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmGanchosDiametroField, value) <> true) Then
                    Me.ArmGanchosDiametroField = value
                    Me.RaisePropertyChanged("ArmGanchosDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmHorizAdicIntInfCantidad() As Integer()
            Get
                Return Me.ArmHorizAdicIntInfCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmHorizAdicIntInfCantidadField, value) <> true) Then
                    Me.ArmHorizAdicIntInfCantidadField = value
                    Me.RaisePropertyChanged("ArmHorizAdicIntInfCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmHorizAdicIntInfDiametro() As Double()
            Get
                Return Me.ArmHorizAdicIntInfDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmHorizAdicIntInfDiametroField, value) <> true) Then
                    Me.ArmHorizAdicIntInfDiametroField = value
                    Me.RaisePropertyChanged("ArmHorizAdicIntInfDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmHorizExtDiametro() As Double()
            Get
                Return Me.ArmHorizExtDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmHorizExtDiametroField, value) <> true) Then
                    ' When the check fails, the method returns without touching the field and
                    ' without raising anything, so repeated assignment of one array instance is
                    ' cheap and silent.
                    Me.ArmHorizExtDiametroField = value
                    Me.RaisePropertyChanged("ArmHorizExtDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmHorizExtSeparacion() As Integer()
            Get
                Return Me.ArmHorizExtSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmHorizExtSeparacionField, value) <> true) Then
                    Me.ArmHorizExtSeparacionField = value
                    Me.RaisePropertyChanged("ArmHorizExtSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmHorizIntDiametro() As Double()
            Get
                Return Me.ArmHorizIntDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmHorizIntDiametroField, value) <> true) Then
                    Me.ArmHorizIntDiametroField = value
                    Me.RaisePropertyChanged("ArmHorizIntDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmHorizIntSeparacion() As Integer()
            Get
                Return Me.ArmHorizIntSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmHorizIntSeparacionField, value) <> true) Then
                    Me.ArmHorizIntSeparacionField = value
                    Me.RaisePropertyChanged("ArmHorizIntSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmLosaPeloDiametro() As Double()
            Get
                Return Me.ArmLosaPeloDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmLosaPeloDiametroField, value) <> true) Then
                    ' Assignment always precedes the event in every setter; reversing those two
                    ' lines would let handlers observe the old value while being told it had
                    ' changed.
                    Me.ArmLosaPeloDiametroField = value
                    Me.RaisePropertyChanged("ArmLosaPeloDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmLosaPeloSeparacion() As Integer()
            Get
                Return Me.ArmLosaPeloSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmLosaPeloSeparacionField, value) <> true) Then
                    Me.ArmLosaPeloSeparacionField = value
                    Me.RaisePropertyChanged("ArmLosaPeloSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmNarizEstrDiametro() As Double()
            Get
                Return Me.ArmNarizEstrDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmNarizEstrDiametroField, value) <> true) Then
                    Me.ArmNarizEstrDiametroField = value
                    Me.RaisePropertyChanged("ArmNarizEstrDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmNarizEstrSeparacion() As Integer()
            Get
                Return Me.ArmNarizEstrSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmNarizEstrSeparacionField, value) <> true) Then
                    Me.ArmNarizEstrSeparacionField = value
                    Me.RaisePropertyChanged("ArmNarizEstrSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertAdicExtInfDiametro() As Double()
            Get
                Return Me.ArmVertAdicExtInfDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertAdicExtInfDiametroField, value) <> true) Then
                    ' Only the outer reference is checked: replacing one element of the stored
                    ' array in place and then assigning the same array back raises nothing, even
                    ' though its contents differ.
                    Me.ArmVertAdicExtInfDiametroField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtInfDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertAdicExtInfLargo() As Double()
            Get
                Return Me.ArmVertAdicExtInfLargoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertAdicExtInfLargoField, value) <> true) Then
                    Me.ArmVertAdicExtInfLargoField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtInfLargo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertAdicExtInfSeparacion() As Integer()
            Get
                Return Me.ArmVertAdicExtInfSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertAdicExtInfSeparacionField, value) <> true) Then
                    Me.ArmVertAdicExtInfSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtInfSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertAdicExtSupDiametro() As Double()
            Get
                Return Me.ArmVertAdicExtSupDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertAdicExtSupDiametroField, value) <> true) Then
                    Me.ArmVertAdicExtSupDiametroField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtSupDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertAdicExtSupLargo() As Double()
            Get
                Return Me.ArmVertAdicExtSupLargoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertAdicExtSupLargoField, value) <> true) Then
                    Me.ArmVertAdicExtSupLargoField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtSupLargo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertAdicExtSupSeparacion() As Integer()
            Get
                Return Me.ArmVertAdicExtSupSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertAdicExtSupSeparacionField, value) <> true) Then
                    Me.ArmVertAdicExtSupSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtSupSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertExtDiametro() As Double()
            Get
                Return Me.ArmVertExtDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertExtDiametroField, value) <> true) Then
                    Me.ArmVertExtDiametroField = value
                    Me.RaisePropertyChanged("ArmVertExtDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertExtSeparacion() As Integer()
            Get
                Return Me.ArmVertExtSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertExtSeparacionField, value) <> true) Then
                    ' Integer arrays are stored as given; negative or zero entries are accepted,
                    ' since the setter checks identity only.
                    Me.ArmVertExtSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertExtSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertIntDiametro() As Double()
            Get
                Return Me.ArmVertIntDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertIntDiametroField, value) <> true) Then
                    Me.ArmVertIntDiametroField = value
                    Me.RaisePropertyChanged("ArmVertIntDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmVertIntSeparacion() As Integer()
            Get
                Return Me.ArmVertIntSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmVertIntSeparacionField, value) <> true) Then
                    Me.ArmVertIntSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertIntSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmZapEstrDiametro() As Double()
            Get
                Return Me.ArmZapEstrDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmZapEstrDiametroField, value) <> true) Then
                    Me.ArmZapEstrDiametroField = value
                    Me.RaisePropertyChanged("ArmZapEstrDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmZapEstrSeparacion() As Integer()
            Get
                Return Me.ArmZapEstrSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmZapEstrSeparacionField, value) <> true) Then
                    Me.ArmZapEstrSeparacionField = value
                    Me.RaisePropertyChanged("ArmZapEstrSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmZapHorizCantidad() As Integer()
            Get
                Return Me.ArmZapHorizCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmZapHorizCantidadField, value) <> true) Then
                    ' A different array instance of any length, including zero, is stored and
                    ' announced; an empty array is a real value here and differs from Nothing.
                    Me.ArmZapHorizCantidadField = value
                    Me.RaisePropertyChanged("ArmZapHorizCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArmZapHorizDiametro() As Double()
            Get
                Return Me.ArmZapHorizDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArmZapHorizDiametroField, value) <> true) Then
                    Me.ArmZapHorizDiametroField = value
                    Me.RaisePropertyChanged("ArmZapHorizDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasBloquesHoja1() As String()()
            Get
                Return Me.BarrasBloquesHoja1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasBloquesHoja1Field, value) <> true) Then
                    ' For jagged properties the setter sees only the outer array, so swapping an
                    ' inner array, as in BarrasBloquesHoja1(2) = newRow, raises no event.
                    Me.BarrasBloquesHoja1Field = value
                    Me.RaisePropertyChanged("BarrasBloquesHoja1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasBloquesHoja2() As String()()
            Get
                Return Me.BarrasBloquesHoja2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasBloquesHoja2Field, value) <> true) Then
                    Me.BarrasBloquesHoja2Field = value
                    Me.RaisePropertyChanged("BarrasBloquesHoja2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasCantidades() As Integer()()
            Get
                Return Me.BarrasCantidadesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasCantidadesField, value) <> true) Then
                    Me.BarrasCantidadesField = value
                    Me.RaisePropertyChanged("BarrasCantidades")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasLongitudesTramos() As Double()()()
            Get
                Return Me.BarrasLongitudesTramosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasLongitudesTramosField, value) <> true) Then
                    Me.BarrasLongitudesTramosField = value
                    ' Because only the outermost reference is compared, changes at any of the
                    ' three levels below it go unnoticed unless a new outer array is assigned.
                    Me.RaisePropertyChanged("BarrasLongitudesTramos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                ' Strings use ReferenceEquals, not value equality: a String built at run time with
                ' the same characters as the stored one is a different instance and raises
                ' PropertyChanged, while assigning the same instance again does not.
                If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> true) Then
                    Me.BloquesNombresField = value
                    Me.RaisePropertyChanged("BloquesNombres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CabezalAnclajeAlto() As Integer
            Get
                Return Me.CabezalAnclajeAltoField
            End Get
            Set
                ' Value types compare through Equals, so writing 5 over a stored 5 raises nothing,
                ' while writing 6 stores it and raises one event.
                If (Me.CabezalAnclajeAltoField.Equals(value) <> true) Then
                    Me.CabezalAnclajeAltoField = value
                    Me.RaisePropertyChanged("CabezalAnclajeAlto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CabezalAnclajeCantidadBarras() As Integer
            Get
                Return Me.CabezalAnclajeCantidadBarrasField
            End Get
            Set
                If (Me.CabezalAnclajeCantidadBarrasField.Equals(value) <> true) Then
                    Me.CabezalAnclajeCantidadBarrasField = value
                    Me.RaisePropertyChanged("CabezalAnclajeCantidadBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CabezalAnclajeDiametroBarras() As Double
            Get
                Return Me.CabezalAnclajeDiametroBarrasField
            End Get
            Set
                ' Double.Equals treats 0.0 and -0.0 as equal, so writing -0.0 over a stored 0.0
                ' keeps 0.0 and raises nothing. It also counts NaN as equal to NaN, so a second
                ' NaN in a row raises nothing either.
                If (Me.CabezalAnclajeDiametroBarrasField.Equals(value) <> true) Then
                    Me.CabezalAnclajeDiametroBarrasField = value
                    Me.RaisePropertyChanged("CabezalAnclajeDiametroBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CabezalAnclajeLado() As Integer
            Get
                Return Me.CabezalAnclajeLadoField
            End Get
            Set
                If (Me.CabezalAnclajeLadoField.Equals(value) <> true) Then
                    Me.CabezalAnclajeLadoField = value
                    Me.RaisePropertyChanged("CabezalAnclajeLado")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadSubmuralesAImprimir() As Integer
            Get
                Return Me.CantidadSubmuralesAImprimirField
            End Get
            Set
                If (Me.CantidadSubmuralesAImprimirField.Equals(value) <> true) Then
                    ' A count of zero or a negative count is stored without complaint; the setter
                    ' enforces no range.
                    Me.CantidadSubmuralesAImprimirField = value
                    Me.RaisePropertyChanged("CantidadSubmuralesAImprimir")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ConsultaDetalleValues() As String
            Get
                Return Me.ConsultaDetalleValuesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ConsultaDetalleValuesField, value) <> true) Then
                    Me.ConsultaDetalleValuesField = value
                    Me.RaisePropertyChanged("ConsultaDetalleValues")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiametrosPata() As Integer
            Get
                Return Me.DiametrosPataField
            End Get
            Set
                If (Me.DiametrosPataField.Equals(value) <> true) Then
                    Me.DiametrosPataField = value
                    Me.RaisePropertyChanged("DiametrosPata")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExcelDataFileName() As String
            Get
                Return Me.ExcelDataFileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExcelDataFileNameField, value) <> true) Then
                    ' This setter checks identity, never content, so no format, length or
                    ' emptiness rule applies to the file name.
                    Me.ExcelDataFileNameField = value
                    Me.RaisePropertyChanged("ExcelDataFileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LosaSuperiorEspesor() As Double()
            Get
                Return Me.LosaSuperiorEspesorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LosaSuperiorEspesorField, value) <> true) Then
                    Me.LosaSuperiorEspesorField = value
                    Me.RaisePropertyChanged("LosaSuperiorEspesor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MensajeError() As String
            Get
                Return Me.MensajeErrorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MensajeErrorField, value) <> true) Then
                    ' Setting MensajeError to the same literal twice usually raises once, since
                    ' identical literals share one interned instance, whereas a message assembled
                    ' by concatenation raises again each time.
                    Me.MensajeErrorField = value
                    Me.RaisePropertyChanged("MensajeError")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MuroAlto() As Double()
            Get
                Return Me.MuroAltoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MuroAltoField, value) <> true) Then
                    Me.MuroAltoField = value
                    Me.RaisePropertyChanged("MuroAlto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MuroAncho() As Double()
            Get
                Return Me.MuroAnchoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MuroAnchoField, value) <> true) Then
                    Me.MuroAnchoField = value
                    Me.RaisePropertyChanged("MuroAncho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MuroEspesor() As Double()
            Get
                Return Me.MuroEspesorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MuroEspesorField, value) <> true) Then
                    Me.MuroEspesorField = value
                    Me.RaisePropertyChanged("MuroEspesor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NarizAlto() As Double()
            Get
                Return Me.NarizAltoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NarizAltoField, value) <> true) Then
                    Me.NarizAltoField = value
                    Me.RaisePropertyChanged("NarizAlto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NarizVuelo() As Double()
            Get
                Return Me.NarizVueloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NarizVueloField, value) <> true) Then
                    Me.NarizVueloField = value
                    Me.RaisePropertyChanged("NarizVuelo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NivelAnclajePie() As Double()
            Get
                Return Me.NivelAnclajePieField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NivelAnclajePieField, value) <> true) Then
                    Me.NivelAnclajePieField = value
                    Me.RaisePropertyChanged("NivelAnclajePie")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NivelAnclajeTramo() As Double()
            Get
                Return Me.NivelAnclajeTramoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NivelAnclajeTramoField, value) <> true) Then
                    Me.NivelAnclajeTramoField = value
                    Me.RaisePropertyChanged("NivelAnclajeTramo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                Return Me.ProyectoIdField
            End Get
            Set
                ' Long.Equals compares by value, and an Integer argument is widened to Long before
                ' the call, so writing 7 over a stored 7 raises nothing.
                If (Me.ProyectoIdField.Equals(value) <> true) Then
                    Me.ProyectoIdField = value
                    Me.RaisePropertyChanged("ProyectoId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Prueba() As String
            Get
                Return Me.PruebaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PruebaField, value) <> true) Then
                    Me.PruebaField = value
                    Me.RaisePropertyChanged("Prueba")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecubrimientoExteriorEnCm() As Double
            Get
                Return Me.RecubrimientoExteriorEnCmField
            End Get
            Set
                ' The comparison is exact, with no tolerance: 2.5 replaced by 2.5000000001 counts
                ' as a change and raises the event.
                If (Me.RecubrimientoExteriorEnCmField.Equals(value) <> true) Then
                    Me.RecubrimientoExteriorEnCmField = value
                    Me.RaisePropertyChanged("RecubrimientoExteriorEnCm")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecubrimientoInteriorEnCm() As Double
            Get
                Return Me.RecubrimientoInteriorEnCmField
            End Get
            Set
                If (Me.RecubrimientoInteriorEnCmField.Equals(value) <> true) Then
                    Me.RecubrimientoInteriorEnCmField = value
                    Me.RaisePropertyChanged("RecubrimientoInteriorEnCm")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SigueAbajo() As Boolean()
            Get
                Return Me.SigueAbajoField
            End Get
            Set
                ' The four Sigue arrays are independent fields; nothing here keeps their lengths
                ' equal to one another or to the Muro arrays.
                If (Object.ReferenceEquals(Me.SigueAbajoField, value) <> true) Then
                    Me.SigueAbajoField = value
                    Me.RaisePropertyChanged("SigueAbajo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SigueArriba() As Boolean()
            Get
                Return Me.SigueArribaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SigueArribaField, value) <> true) Then
                    Me.SigueArribaField = value
                    Me.RaisePropertyChanged("SigueArriba")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SigueDerecha() As Boolean()
            Get
                Return Me.SigueDerechaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SigueDerechaField, value) <> true) Then
                    Me.SigueDerechaField = value
                    Me.RaisePropertyChanged("SigueDerecha")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SigueIzquierda() As Boolean()
            Get
                Return Me.SigueIzquierdaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SigueIzquierdaField, value) <> true) Then
                    Me.SigueIzquierdaField = value
                    Me.RaisePropertyChanged("SigueIzquierda")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubmuralCantidad() As Integer()
            Get
                Return Me.SubmuralCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubmuralCantidadField, value) <> true) Then
                    Me.SubmuralCantidadField = value
                    Me.RaisePropertyChanged("SubmuralCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubmuralNombresAImprimir() As String()
            Get
                Return Me.SubmuralNombresAImprimirField
            End Get
            Set
                ' A Nothing element inside the array is accepted and kept as is; only the outer
                ' reference is compared.
                If (Object.ReferenceEquals(Me.SubmuralNombresAImprimirField, value) <> true) Then
                    Me.SubmuralNombresAImprimirField = value
                    Me.RaisePropertyChanged("SubmuralNombresAImprimir")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValorRedondeoBarras() As Integer
            Get
                Return Me.ValorRedondeoBarrasField
            End Get
            Set
                ' Each setter raises its own property name only; nothing here sends a combined or
                ' empty-name notification when several fields change together, so a listener
                ' receives one event per changed property.
                If (Me.ValorRedondeoBarrasField.Equals(value) <> true) Then
                    Me.ValorRedondeoBarrasField = value
                    Me.RaisePropertyChanged("ValorRedondeoBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValorRedondeoGanchos() As Integer
            Get
                Return Me.ValorRedondeoGanchosField
            End Get
            Set
                If (Me.ValorRedondeoGanchosField.Equals(value) <> true) Then
                    Me.ValorRedondeoGanchosField = value
                    Me.RaisePropertyChanged("ValorRedondeoGanchos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZapataTalon() As Double()
            Get
                Return Me.ZapataTalonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZapataTalonField, value) <> true) Then
                    ' Same reference rule as the other arrays: ZapataTalon and ZapataVuelo can be
                    ' set in either order, and each raises its own event only when its own
                    ' reference changes.
                    Me.ZapataTalonField = value
                    Me.RaisePropertyChanged("ZapataTalon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZapataVuelo() As Double()
            Get
                Return Me.ZapataVueloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZapataVueloField, value) <> true) Then
                    Me.ZapataVueloField = value
                    Me.RaisePropertyChanged("ZapataVuelo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Wired to INotifyPropertyChanged.PropertyChanged, so listeners attached through the
        ''' interface or directly on the class get the same events, every one of them raised from
        ''' RaisePropertyChanged.
        ''' </summary>
        Public Shadows Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so subclasses can announce their own properties through the same event.
        ''' RaiseEvent does nothing when no handler is attached, so no Nothing check is needed; the
        ''' sender is always this instance and each call builds a new PropertyChangedEventArgs.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
