Namespace QuaveTra

    ''' <summary>
    ''' Data contract that carries one wall design between client and service. The contract Name and
    ''' Namespace set the XML element name and namespace on the wire. They must match what the
    ''' service declares, or the serializer will not map incoming data onto this type and members
    ''' will silently stay at their defaults. No DataMember below sets Order, so
    ''' DataContractSerializer writes members in alphabetical order of their wire names. No
    ''' DataMember sets IsRequired either, so any element missing from a message leaves that
    ''' property at its default: Nothing for arrays and strings, zero for numbers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="AcSubmurales", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),
     System.SerializableAttribute()>
    Public Class AcSubmurales
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary or SOAP formatter output, because
        ''' those formatters ignore IExtensibleDataObject. Unknown members therefore survive a round
        ''' trip only through DataContractSerializer, never through a formatter that uses the
        ''' Serializable attribute.
        ''' </summary>
        <System.NonSerializedAttribute()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Every field carries OptionalField so the binary formatter tolerates streams that lack
        ''' it. A missing array field comes back as Nothing and a missing number as zero, so readers
        ''' must handle both for any member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmAdicAnclajeCantidadField() As Integer

        ''' <summary>
        ''' The binary formatter writes this field under its field name,
        ''' ArmAdicAnclajeDiametroField, while the XML contract uses the property name
        ''' ArmAdicAnclajeDiametro. Renaming a field therefore breaks existing binary streams but
        ''' leaves XML messages unchanged, and renaming a property does the reverse.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmAdicAnclajeDiametroField() As Double

        ''' <summary>
        ''' Nothing in this type keeps ArmAdicAnclajeLargo the same length as ArmAdicAnclajeDiametro
        ''' or ArmAdicAnclajeCantidad. Code that pairs them by index must check every length before
        ''' it reads element i.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmAdicAnclajeLargoField() As Double

        ''' <summary>
        ''' The class declares no constructor, and DataContractSerializer creates instances without
        ''' running one. This array, like every array field here, therefore starts as Nothing until
        ''' a setter or the serializer fills it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmAdicAnclajeSeparacionField() As Double

        ''' <summary>
        ''' No setter checks ranges, so negative or zero entries in ArmGanchosCantidad are stored
        ''' and sent exactly as given. Any limit has to be enforced by the code that fills or reads
        ''' the array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmGanchosCantidadField() As Integer

        ''' <summary>
        ''' Double elements serialize as xs:double, so NaN and the two infinities travel as NaN, INF
        ''' and -INF instead of failing. They reach the receiver as valid but unusual values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmGanchosDiametroField() As Double

        ''' <summary>
        ''' ArmHorizAdicIntInfCantidad and ArmHorizAdicIntInfDiametro are separate members, so
        ''' replacing both raises two PropertyChanged events, one per name. A listener reacting to
        ''' the first event sees the second member still holding its old array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmHorizAdicIntInfCantidadField() As Integer

        ''' <summary>
        ''' ArmHorizExtDiametro and ArmHorizIntDiametro each have a matching Separacion member, but
        ''' this diameter array has none. Its only companion among the fields is
        ''' ArmHorizAdicIntInfCantidad.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmHorizAdicIntInfDiametroField() As Double

        ''' <summary>
        ''' ArmHorizExtDiametro holds Double values while ArmHorizExtSeparacion below holds Integer
        ''' values. The two arrays of this pair therefore use different numeric kinds and convert
        ''' differently when filled from the same source.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmHorizExtDiametroField() As Double

        ''' <summary>
        ''' A fractional separation reaching this Integer array through CInt is rounded to the
        ''' nearest whole number, with halves going to the even neighbour. CInt(12.7) gives 13,
        ''' CInt(12.5) gives 12 and CInt(13.5) gives 14.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmHorizExtSeparacionField() As Integer

        ''' <summary>
        ''' ArmHorizIntDiametro and ArmHorizIntSeparacion repeat the Double-and-Integer split of the
        ''' ArmHorizExt pair above. The type aligns neither pair's lengths with the other's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmHorizIntDiametroField() As Double

        ''' <summary>
        ''' Because ArmHorizIntSeparacion is Integer, a value of 17.5 passed through CInt is stored
        ''' as 18, since 18 is the even neighbour, and the half is lost before serialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmHorizIntSeparacionField() As Integer

        ''' <summary>
        ''' ArmLosaPeloDiametro and ArmLosaPeloSeparacion follow the same split again: Double for
        ''' the diameter array and Integer for the separation array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmLosaPeloDiametroField() As Double

        ''' <summary>
        ''' With CInt, an input of 22.5 lands here as 22, because halves round to even. Whole-number
        ''' input passes through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmLosaPeloSeparacionField() As Integer

        ''' <summary>
        ''' ArmNarizEstrDiametro pairs with ArmNarizEstrSeparacion by name only. The type accepts
        ''' and sends a state in which one of them is Nothing while the other holds data.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmNarizEstrDiametroField() As Double

        ''' <summary>
        ''' ArmNarizEstrSeparacion, like every Separacion member except ArmAdicAnclajeSeparacion,
        ''' holds whole numbers only.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmNarizEstrSeparacionField() As Integer

        ''' <summary>
        ''' The ArmVertAdicExtInf group has three arrays, Diametro, Largo and Separacion, and
        ''' ArmVertAdicExtSup mirrors it member for member. Nothing here ties the lengths of those
        ''' six arrays together.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertAdicExtInfDiametroField() As Double

        ''' <summary>
        ''' ArmVertAdicExtInfLargo is Double while ArmVertAdicExtInfSeparacion is Integer. A value
        ''' of 12.5 is kept exactly in this array, but would lose its half in the separation array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertAdicExtInfLargoField() As Double

        ''' <summary>
        ''' The default for a missing ArmVertAdicExtInfSeparacion is Nothing, not an array of zeros.
        ''' Reading element 0 without a check throws rather than returning 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertAdicExtInfSeparacionField() As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertAdicExtSupDiametroField() As Double

        ''' <summary>
        ''' ArmVertAdicExtSupLargo mirrors ArmVertAdicExtInfLargo. The two Largo arrays are
        ''' independent, so replacing one raises no event for the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertAdicExtSupLargoField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertAdicExtSupSeparacionField() As Integer

        ''' <summary>
        ''' ArmVertExtDiametro and ArmVertExtSeparacion, together with the ArmVertInt pair below,
        ''' again split Double diameters from Integer separations.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertExtDiametroField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertExtSeparacionField() As Integer

        ''' <summary>
        ''' ArmVertIntDiametro and ArmVertIntSeparacion are independent of the ArmVertExt pair; the
        ''' type does not compare their lengths.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertIntDiametroField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmVertIntSeparacionField() As Integer

        ''' <summary>
        ''' ArmZapEstrDiametro and ArmZapEstrSeparacion form one more Double-and-Integer pair,
        ''' independent in length like the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmZapEstrDiametroField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmZapEstrSeparacionField() As Integer

        ''' <summary>
        ''' ArmZapHorizCantidad holds Integer counts beside the Double ArmZapHorizDiametro, and this
        ''' group has no separation array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmZapHorizCantidadField() As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ArmZapHorizDiametroField() As Double

        ''' <summary>
        ''' Jagged array: each inner array may have its own length, and any inner entry may be
        ''' Nothing after deserialization. Code reading it must check each row rather than assume a
        ''' rectangular shape.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BarrasBloquesHoja1Field()() As String

        ''' <summary>
        ''' BarrasBloquesHoja2 is independent of BarrasBloquesHoja1. The type compares neither their
        ''' outer lengths nor their row lengths, so row i of one need not match row i of the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BarrasBloquesHoja2Field()() As String

        ''' <summary>
        ''' In BarrasCantidades, a row that is Nothing and an empty row behave differently. Reading
        ''' Length on the first throws NullReferenceException, while on the second it gives 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BarrasCantidadesField()() As Integer

        ''' <summary>
        ''' Three levels of jagged nesting, so every level can differ in length and any level can be
        ''' Nothing. Indexing straight through three subscripts without checks can throw on data
        ''' that deserialized without error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BarrasLongitudesTramosField()()() As Double

        ''' <summary>
        ''' BloquesNombres is a single String, not an array like SubmuralNombresAImprimir. The type
        ''' neither splits nor parses it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private BloquesNombresField As String

        ''' <summary>
        ''' Scalar Integer fields start at 0 and stay 0 when the member is missing. Unlike with the
        ''' array members, a reader cannot tell an absent CabezalAnclajeAlto from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CabezalAnclajeAltoField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CabezalAnclajeCantidadBarrasField As Integer

        ''' <summary>
        ''' CabezalAnclajeDiametroBarras is a single Double, unlike the per-element Diametro arrays
        ''' above, and starts at 0.0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CabezalAnclajeDiametroBarrasField As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CabezalAnclajeLadoField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CantidadSubmuralesAImprimirField As Integer

        ''' <summary>
        ''' ConsultaDetalleValues is stored and sent as one opaque string; this type neither parses
        ''' nor validates its content.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ConsultaDetalleValuesField As String

        ''' <summary>
        ''' DiametrosPata is one Integer value, not an array like the other Diametro members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DiametrosPataField As Integer

        ''' <summary>
        ''' ExcelDataFileName is only a string here. This type opens, checks and reads no file.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ExcelDataFileNameField As String

        ''' <summary>
        ''' LosaSuperiorEspesor is a Double array. As with the other arrays, a missing member leaves
        ''' Nothing, and reading an element without a check throws.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private LosaSuperiorEspesorField() As Double

        ''' <summary>
        ''' DataContractSerializer writes a Nothing string as a nil element and an empty string as
        ''' an empty element. A missing MensajeError and a blank one therefore look different on the
        ''' wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private MensajeErrorField As String

        ''' <summary>
        ''' MuroAlto, MuroAncho and MuroEspesor are three independent Double arrays. This type does
        ''' not align their lengths, so MuroAncho may be shorter than MuroAlto.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private MuroAltoField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private MuroAnchoField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private MuroEspesorField() As Double

        ''' <summary>
        ''' NarizAlto and NarizVuelo form another independent pair of Double arrays with no length
        ''' check between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NarizAltoField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NarizVueloField() As Double

        ''' <summary>
        ''' NivelAnclajePie and NivelAnclajeTramo are separate Double arrays with no length link
        ''' between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NivelAnclajePieField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NivelAnclajeTramoField() As Double

        ''' <summary>
        ''' The default is 0, which is also what a missing member leaves. A ProyectoId of 0
        ''' therefore does not prove that the sender set it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ProyectoIdField As Long

        ''' <summary>
        ''' Prueba is a plain string member, sent like the others; the type gives it no special
        ''' handling.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PruebaField As String

        ''' <summary>
        ''' Both Recubrimiento values are single Doubles held once per object, not per-element
        ''' arrays.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private RecubrimientoExteriorEnCmField As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private RecubrimientoInteriorEnCmField As Double

        ''' <summary>
        ''' SigueAbajo, SigueArriba, SigueDerecha and SigueIzquierda are four independent Boolean
        ''' arrays. The type does not require them to have the same length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private SigueAbajoField() As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private SigueArribaField() As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private SigueDerechaField() As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private SigueIzquierdaField() As Boolean

        ''' <summary>
        ''' SubmuralCantidad is an Integer array while CantidadSubmuralesAImprimir is a single
        ''' Integer. This type computes neither from the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private SubmuralCantidadField() As Integer

        ''' <summary>
        ''' SubmuralNombresAImprimir has no link in this type to SubmuralCantidad either, so their
        ''' lengths may differ.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private SubmuralNombresAImprimirField() As String

        ''' <summary>
        ''' ValorRedondeoBarras and ValorRedondeoGanchos are single Integers. No code here applies
        ''' them to any value; they are only stored and sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ValorRedondeoBarrasField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ValorRedondeoGanchosField As Integer

        ''' <summary>
        ''' ZapataTalon and ZapataVuelo are the last pair of independent Double arrays, each Nothing
        ''' until set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ZapataTalonField() As Double

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ZapataVueloField() As Double

        ''' <summary>
        ''' Browsable False hides this member from designers and property grids, so data binding
        ''' never shows it. It holds members received on the wire that this contract does not
        ''' declare. Keeping it allows those members to be written back out when the object is sent
        ''' again. Replacing or clearing it drops them.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(False)>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored ExtensionDataObject itself, so the serializer and any caller
                ' work on the same instance.
                Return Me.extensionDataField
            End Get
            Set(ByVal Value As System.Runtime.Serialization.ExtensionDataObject)
                ' This setter assigns without a comparison and without RaisePropertyChanged.
                ' Replacing ExtensionData therefore never notifies listeners, unlike the
                ' DataMember setters below.
                Me.extensionDataField = Value
            End Set
        End Property

        ''' <summary>
        ''' The wire name of each member is its property name, because no DataMember sets Name.
        ''' Renaming a property changes the element name, and the other side will then stop filling
        ''' it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmAdicAnclajeCantidad() As Integer()
            Get
                ' Returns the stored array instance rather than a copy. Every caller reading this
                ' property shares one array and sees the element edits made by the others.
                Return Me.ArmAdicAnclajeCantidadField
            End Get
            Set(ByVal value As Integer())
                ' Array setters compare by reference, not by contents. Assigning the same array
                ' instance again raises nothing. Changing an element in place, as in
                ' ArmAdicAnclajeCantidad(0) = 5, also raises nothing, so listeners never see it.
                ' Assigning a new array with identical contents does raise the event. To notify
                ' listeners of element edits, assign a fresh array.
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeCantidadField, value) <> True) Then
                    ' Keeps the caller's own reference. Edits the caller later makes to that array
                    ' change this object too, and raise no event.
                    Me.ArmAdicAnclajeCantidadField = value
                    Me.RaisePropertyChanged("ArmAdicAnclajeCantidad")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmAdicAnclajeDiametro() As Double()
            Get
                ' A caller that needs a fixed snapshot of ArmAdicAnclajeDiametro has to copy the
                ' returned array, for example with Clone, because the getter hands out the live
                ' instance.
                Return Me.ArmAdicAnclajeDiametroField
            End Get
            Set(ByVal value As Double())
                ' ReferenceEquals returns True when both sides are Nothing. Setting Nothing on a
                ' member that is already Nothing returns early and raises nothing.
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeDiametroField, value) <> True) Then
                    Me.ArmAdicAnclajeDiametroField = value
                    Me.RaisePropertyChanged("ArmAdicAnclajeDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmAdicAnclajeLargo() As Double()
            Get
                ' The getter returns the field as it is and never substitutes an empty array.
                ' Loops over ArmAdicAnclajeLargo must test for Nothing first.
                Return Me.ArmAdicAnclajeLargoField
            End Get
            Set(ByVal value As Double())
                ' Replacing Nothing with an empty array, New Double() {}, raises the event because
                ' the references differ, even though neither holds an element.
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeLargoField, value) <> True) Then
                    Me.ArmAdicAnclajeLargoField = value
                    Me.RaisePropertyChanged("ArmAdicAnclajeLargo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is the one Separacion member typed as Double. The other Separacion members are
        ''' Integer and cannot hold fractional values. Converting between the two kinds truncates or
        ''' rounds under VB conversion rules, so 12.5 does not survive a trip through an Integer
        ''' separation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmAdicAnclajeSeparacion() As Double()
            Get
                Return Me.ArmAdicAnclajeSeparacionField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmAdicAnclajeSeparacionField, value) <> True) Then
                    Me.ArmAdicAnclajeSeparacionField = value
                    Me.RaisePropertyChanged("ArmAdicAnclajeSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmGanchosCantidad() As Integer()
            Get
                Return Me.ArmGanchosCantidadField
            End Get
            Set(ByVal value As Integer())
                ' DataContractSerializer sets DataMember properties through these setters while it
                ' reads a message. This check and its event therefore run for each member found in
                ' the message.
                If (Object.ReferenceEquals(Me.ArmGanchosCantidadField, value) <> True) Then
                    Me.ArmGanchosCantidadField = value
                    Me.RaisePropertyChanged("ArmGanchosCantidad")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmGanchosDiametro() As Double()
            Get
                Return Me.ArmGanchosDiametroField
            End Get
            Set(ByVal value As Double())
                ' Copying a member from another object, as in a.ArmGanchosDiametro =
                ' b.ArmGanchosDiametro, makes both objects share one array. Later edits through
                ' either object show in both.
                If (Object.ReferenceEquals(Me.ArmGanchosDiametroField, value) <> True) Then
                    Me.ArmGanchosDiametroField = value
                    Me.RaisePropertyChanged("ArmGanchosDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmHorizAdicIntInfCantidad() As Integer()
            Get
                Return Me.ArmHorizAdicIntInfCantidadField
            End Get
            Set(ByVal value As Integer())
                ' The setter accepts arrays of any length, including empty ones, and stores them
                ' without checking them against ArmHorizAdicIntInfDiametro.
                If (Object.ReferenceEquals(Me.ArmHorizAdicIntInfCantidadField, value) <> True) Then
                    Me.ArmHorizAdicIntInfCantidadField = value
                    Me.RaisePropertyChanged("ArmHorizAdicIntInfCantidad")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmHorizAdicIntInfDiametro() As Double()
            Get
                Return Me.ArmHorizAdicIntInfDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmHorizAdicIntInfDiametroField, value) <> True) Then
                    Me.ArmHorizAdicIntInfDiametroField = value
                    Me.RaisePropertyChanged("ArmHorizAdicIntInfDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmHorizExtDiametro() As Double()
            Get
                Return Me.ArmHorizExtDiametroField
            End Get
            Set(ByVal value As Double())
                ' Trace: with array A stored, assigning array B gives ReferenceEquals(A, B) False,
                ' so the test passes, the field becomes B and one event is raised, whatever B
                ' contains.
                If (Object.ReferenceEquals(Me.ArmHorizExtDiametroField, value) <> True) Then
                    Me.ArmHorizExtDiametroField = value
                    Me.RaisePropertyChanged("ArmHorizExtDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmHorizExtSeparacion() As Integer()
            Get
                Return Me.ArmHorizExtSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmHorizExtSeparacionField, value) <> True) Then
                    Me.ArmHorizExtSeparacionField = value
                    Me.RaisePropertyChanged("ArmHorizExtSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmHorizIntDiametro() As Double()
            Get
                Return Me.ArmHorizIntDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmHorizIntDiametroField, value) <> True) Then
                    Me.ArmHorizIntDiametroField = value
                    Me.RaisePropertyChanged("ArmHorizIntDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmHorizIntSeparacion() As Integer()
            Get
                Return Me.ArmHorizIntSeparacionField
            End Get
            Set(ByVal value As Integer())
                ' Comparing a Boolean with <> True is the same as applying Not to it. The body
                ' runs exactly when ReferenceEquals returns False.
                If (Object.ReferenceEquals(Me.ArmHorizIntSeparacionField, value) <> True) Then
                    Me.ArmHorizIntSeparacionField = value
                    Me.RaisePropertyChanged("ArmHorizIntSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmLosaPeloDiametro() As Double()
            Get
                Return Me.ArmLosaPeloDiametroField
            End Get
            Set(ByVal value As Double())
                ' Passing Nothing is allowed. It clears the member and raises the event if an
                ' array was stored, and the member is then written on the wire as a nil element.
                If (Object.ReferenceEquals(Me.ArmLosaPeloDiametroField, value) <> True) Then
                    Me.ArmLosaPeloDiametroField = value
                    Me.RaisePropertyChanged("ArmLosaPeloDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmLosaPeloSeparacion() As Integer()
            Get
                Return Me.ArmLosaPeloSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmLosaPeloSeparacionField, value) <> True) Then
                    Me.ArmLosaPeloSeparacionField = value
                    Me.RaisePropertyChanged("ArmLosaPeloSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmNarizEstrDiametro() As Double()
            Get
                Return Me.ArmNarizEstrDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmNarizEstrDiametroField, value) <> True) Then
                    Me.ArmNarizEstrDiametroField = value
                    Me.RaisePropertyChanged("ArmNarizEstrDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmNarizEstrSeparacion() As Integer()
            Get
                Return Me.ArmNarizEstrSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmNarizEstrSeparacionField, value) <> True) Then
                    Me.ArmNarizEstrSeparacionField = value
                    Me.RaisePropertyChanged("ArmNarizEstrSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertAdicExtInfDiametro() As Double()
            Get
                ' Because this getter hands out the live array, code that reads
                ' ArmVertAdicExtInfDiametro in one place and changes it elsewhere affects every
                ' holder of the reference.
                Return Me.ArmVertAdicExtInfDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmVertAdicExtInfDiametroField, value) <> True) Then
                    Me.ArmVertAdicExtInfDiametroField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtInfDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertAdicExtInfLargo() As Double()
            Get
                Return Me.ArmVertAdicExtInfLargoField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmVertAdicExtInfLargoField, value) <> True) Then
                    Me.ArmVertAdicExtInfLargoField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtInfLargo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertAdicExtInfSeparacion() As Integer()
            Get
                Return Me.ArmVertAdicExtInfSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmVertAdicExtInfSeparacionField, value) <> True) Then
                    Me.ArmVertAdicExtInfSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtInfSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertAdicExtSupDiametro() As Double()
            Get
                Return Me.ArmVertAdicExtSupDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmVertAdicExtSupDiametroField, value) <> True) Then
                    Me.ArmVertAdicExtSupDiametroField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtSupDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertAdicExtSupLargo() As Double()
            Get
                Return Me.ArmVertAdicExtSupLargoField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmVertAdicExtSupLargoField, value) <> True) Then
                    Me.ArmVertAdicExtSupLargoField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtSupLargo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertAdicExtSupSeparacion() As Integer()
            Get
                Return Me.ArmVertAdicExtSupSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmVertAdicExtSupSeparacionField, value) <> True) Then
                    Me.ArmVertAdicExtSupSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertAdicExtSupSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertExtDiametro() As Double()
            Get
                Return Me.ArmVertExtDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmVertExtDiametroField, value) <> True) Then
                    Me.ArmVertExtDiametroField = value
                    Me.RaisePropertyChanged("ArmVertExtDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertExtSeparacion() As Integer()
            Get
                Return Me.ArmVertExtSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmVertExtSeparacionField, value) <> True) Then
                    Me.ArmVertExtSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertExtSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertIntDiametro() As Double()
            Get
                Return Me.ArmVertIntDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmVertIntDiametroField, value) <> True) Then
                    Me.ArmVertIntDiametroField = value
                    Me.RaisePropertyChanged("ArmVertIntDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmVertIntSeparacion() As Integer()
            Get
                Return Me.ArmVertIntSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmVertIntSeparacionField, value) <> True) Then
                    Me.ArmVertIntSeparacionField = value
                    Me.RaisePropertyChanged("ArmVertIntSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmZapEstrDiametro() As Double()
            Get
                Return Me.ArmZapEstrDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmZapEstrDiametroField, value) <> True) Then
                    Me.ArmZapEstrDiametroField = value
                    Me.RaisePropertyChanged("ArmZapEstrDiametro")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmZapEstrSeparacion() As Integer()
            Get
                Return Me.ArmZapEstrSeparacionField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmZapEstrSeparacionField, value) <> True) Then
                    Me.ArmZapEstrSeparacionField = value
                    Me.RaisePropertyChanged("ArmZapEstrSeparacion")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmZapHorizCantidad() As Integer()
            Get
                Return Me.ArmZapHorizCantidadField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.ArmZapHorizCantidadField, value) <> True) Then
                    Me.ArmZapHorizCantidadField = value
                    Me.RaisePropertyChanged("ArmZapHorizCantidad")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ArmZapHorizDiametro() As Double()
            Get
                Return Me.ArmZapHorizDiametroField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ArmZapHorizDiametroField, value) <> True) Then
                    Me.ArmZapHorizDiametroField = value
                    Me.RaisePropertyChanged("ArmZapHorizDiametro")
                End If
            End Set
        End Property

        ''' <summary>
        ''' String()() compares by reference like the other arrays. Editing a row or a single string
        ''' inside it raises no change event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BarrasBloquesHoja1() As String()()
            Get
                ' Returns the outer array, through which every row is reachable. Writing
                ' BarrasBloquesHoja1(0)(0) therefore changes this object without passing through
                ' the setter.
                Return Me.BarrasBloquesHoja1Field
            End Get
            Set(ByVal value As String()())
                If (Object.ReferenceEquals(Me.BarrasBloquesHoja1Field, value) <> True) Then
                    Me.BarrasBloquesHoja1Field = value
                    Me.RaisePropertyChanged("BarrasBloquesHoja1")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BarrasBloquesHoja2() As String()()
            Get
                Return Me.BarrasBloquesHoja2Field
            End Get
            Set(ByVal value As String()())
                If (Object.ReferenceEquals(Me.BarrasBloquesHoja2Field, value) <> True) Then
                    Me.BarrasBloquesHoja2Field = value
                    Me.RaisePropertyChanged("BarrasBloquesHoja2")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BarrasCantidades() As Integer()()
            Get
                Return Me.BarrasCantidadesField
            End Get
            Set(ByVal value As Integer()())
                ' A new outer array that reuses the old inner rows still counts as a change,
                ' because only the outer reference is compared.
                If (Object.ReferenceEquals(Me.BarrasCantidadesField, value) <> True) Then
                    Me.BarrasCantidadesField = value
                    Me.RaisePropertyChanged("BarrasCantidades")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BarrasLongitudesTramos() As Double()()()
            Get
                Return Me.BarrasLongitudesTramosField
            End Get
            Set(ByVal value As Double()()())
                ' The guard never looks into the second or third level of BarrasLongitudesTramos.
                ' Replacing one Double()() deep inside raises nothing.
                If (Object.ReferenceEquals(Me.BarrasLongitudesTramosField, value) <> True) Then
                    Me.BarrasLongitudesTramosField = value
                    Me.RaisePropertyChanged("BarrasLongitudesTramos")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property BloquesNombres() As String
            Get
                ' Strings are immutable, so unlike the arrays, handing out this reference lets no
                ' caller change the stored text.
                Return Me.BloquesNombresField
            End Get
            Set(ByVal value As String)
                ' Strings also compare by reference, not by value. Setting an equal string from a
                ' different instance, such as one built at run time or read from the wire, raises
                ' the event even though the text is unchanged. Setting the same instance raises
                ' nothing. Nothing and an empty string count as different.
                If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> True) Then
                    Me.BloquesNombresField = value
                    Me.RaisePropertyChanged("BloquesNombres")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CabezalAnclajeAlto() As Integer
            Get
                ' Returns a copy of the Integer, so changing the returned value leaves the field
                ' untouched.
                Return Me.CabezalAnclajeAltoField
            End Get
            Set(ByVal value As Integer)
                ' Value-type setters compare with Equals, so assigning the current value raises
                ' nothing. On this Integer property, 0 is also the default after deserialization
                ' when the member is missing. Setting 0 on a fresh object therefore raises no
                ' event.
                If (Me.CabezalAnclajeAltoField.Equals(value) <> True) Then
                    ' The field receives a copy of the value, so nothing outside this object can
                    ' change CabezalAnclajeAlto afterwards except through this setter.
                    Me.CabezalAnclajeAltoField = value
                    Me.RaisePropertyChanged("CabezalAnclajeAlto")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CabezalAnclajeCantidadBarras() As Integer
            Get
                Return Me.CabezalAnclajeCantidadBarrasField
            End Get
            Set(ByVal value As Integer)
                ' Trace: with 3 stored, assigning 3 makes Equals(3) True, so nothing happens.
                ' Assigning 4 makes Equals(4) False, so the field becomes 4 and one event fires.
                If (Me.CabezalAnclajeCantidadBarrasField.Equals(value) <> True) Then
                    Me.CabezalAnclajeCantidadBarrasField = value
                    Me.RaisePropertyChanged("CabezalAnclajeCantidadBarras")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CabezalAnclajeDiametroBarras() As Double
            Get
                Return Me.CabezalAnclajeDiametroBarrasField
            End Get
            Set(ByVal value As Double)
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN over NaN raises
                ' nothing. It also treats 0.0 and -0.0 as equal, so switching between them raises
                ' nothing either and the stored sign is kept.
                If (Me.CabezalAnclajeDiametroBarrasField.Equals(value) <> True) Then
                    Me.CabezalAnclajeDiametroBarrasField = value
                    Me.RaisePropertyChanged("CabezalAnclajeDiametroBarras")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CabezalAnclajeLado() As Integer
            Get
                Return Me.CabezalAnclajeLadoField
            End Get
            Set(ByVal value As Integer)
                If (Me.CabezalAnclajeLadoField.Equals(value) <> True) Then
                    Me.CabezalAnclajeLadoField = value
                    Me.RaisePropertyChanged("CabezalAnclajeLado")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Whatever value is held is sent as it stands. This type does not tie the count to the
        ''' length of SubmuralNombresAImprimir.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CantidadSubmuralesAImprimir() As Integer
            Get
                ' The count is returned as stored. With CantidadSubmuralesAImprimir = 3 and two
                ' entries in SubmuralNombresAImprimir, a reader indexing up to the count reaches
                ' index 2, which is out of range.
                Return Me.CantidadSubmuralesAImprimirField
            End Get
            Set(ByVal value As Integer)
                If (Me.CantidadSubmuralesAImprimirField.Equals(value) <> True) Then
                    Me.CantidadSubmuralesAImprimirField = value
                    Me.RaisePropertyChanged("CantidadSubmuralesAImprimir")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Compared by reference like the other strings, so every newly built string raises the
        ''' event even when its text is unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ConsultaDetalleValues() As String
            Get
                Return Me.ConsultaDetalleValuesField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ConsultaDetalleValuesField, value) <> True) Then
                    Me.ConsultaDetalleValuesField = value
                    Me.RaisePropertyChanged("ConsultaDetalleValues")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DiametrosPata() As Integer
            Get
                Return Me.DiametrosPataField
            End Get
            Set(ByVal value As Integer)
                If (Me.DiametrosPataField.Equals(value) <> True) Then
                    Me.DiametrosPataField = value
                    Me.RaisePropertyChanged("DiametrosPata")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ExcelDataFileName() As String
            Get
                Return Me.ExcelDataFileNameField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ExcelDataFileNameField, value) <> True) Then
                    Me.ExcelDataFileNameField = value
                    Me.RaisePropertyChanged("ExcelDataFileName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property LosaSuperiorEspesor() As Double()
            Get
                Return Me.LosaSuperiorEspesorField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.LosaSuperiorEspesorField, value) <> True) Then
                    Me.LosaSuperiorEspesorField = value
                    Me.RaisePropertyChanged("LosaSuperiorEspesor")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Compared by reference, so clearing it with Nothing raises the event only when it
        ''' currently holds a string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property MensajeError() As String
            Get
                Return Me.MensajeErrorField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.MensajeErrorField, value) <> True) Then
                    Me.MensajeErrorField = value
                    Me.RaisePropertyChanged("MensajeError")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property MuroAlto() As Double()
            Get
                ' On an object read from a message that lacks MuroAlto, MuroAlto(0) throws
                ' NullReferenceException, because this getter returns the Nothing the field holds.
                Return Me.MuroAltoField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.MuroAltoField, value) <> True) Then
                    Me.MuroAltoField = value
                    Me.RaisePropertyChanged("MuroAlto")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property MuroAncho() As Double()
            Get
                Return Me.MuroAnchoField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.MuroAnchoField, value) <> True) Then
                    Me.MuroAnchoField = value
                    Me.RaisePropertyChanged("MuroAncho")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property MuroEspesor() As Double()
            Get
                Return Me.MuroEspesorField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.MuroEspesorField, value) <> True) Then
                    Me.MuroEspesorField = value
                    Me.RaisePropertyChanged("MuroEspesor")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NarizAlto() As Double()
            Get
                Return Me.NarizAltoField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.NarizAltoField, value) <> True) Then
                    Me.NarizAltoField = value
                    Me.RaisePropertyChanged("NarizAlto")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NarizVuelo() As Double()
            Get
                Return Me.NarizVueloField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.NarizVueloField, value) <> True) Then
                    Me.NarizVueloField = value
                    Me.RaisePropertyChanged("NarizVuelo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NivelAnclajePie() As Double()
            Get
                Return Me.NivelAnclajePieField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.NivelAnclajePieField, value) <> True) Then
                    Me.NivelAnclajePieField = value
                    Me.RaisePropertyChanged("NivelAnclajePie")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NivelAnclajeTramo() As Double()
            Get
                Return Me.NivelAnclajeTramoField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.NivelAnclajeTramoField, value) <> True) Then
                    Me.NivelAnclajeTramoField = value
                    Me.RaisePropertyChanged("NivelAnclajeTramo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Long on the wire. A receiver that maps this to a 32-bit type overflows for values above
        ''' Int32.MaxValue.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ProyectoId() As Long
            Get
                ' Long.Equals compares the full 64-bit value. 4294967296 and 0 share their low 32
                ' bits but still count as different.
                Return Me.ProyectoIdField
            End Get
            Set(ByVal value As Long)
                If (Me.ProyectoIdField.Equals(value) <> True) Then
                    Me.ProyectoIdField = value
                    Me.RaisePropertyChanged("ProyectoId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Prueba() As String
            Get
                Return Me.PruebaField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.PruebaField, value) <> True) Then
                    Me.PruebaField = value
                    Me.RaisePropertyChanged("Prueba")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double member compared with Equals, so the NaN and signed zero rules above apply here
        ''' too.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RecubrimientoExteriorEnCm() As Double
            Get
                Return Me.RecubrimientoExteriorEnCmField
            End Get
            Set(ByVal value As Double)
                ' Equals is exact. If 0.1 + 0.2 is stored, that sum is 0.30000000000000004, so a
                ' later assignment of 0.3 counts as a change and raises an event.
                If (Me.RecubrimientoExteriorEnCmField.Equals(value) <> True) Then
                    Me.RecubrimientoExteriorEnCmField = value
                    Me.RaisePropertyChanged("RecubrimientoExteriorEnCm")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RecubrimientoInteriorEnCm() As Double
            Get
                ' RecubrimientoInteriorEnCm is compared and stored separately from
                ' RecubrimientoExteriorEnCm; the type does not relate the two values.
                Return Me.RecubrimientoInteriorEnCmField
            End Get
            Set(ByVal value As Double)
                If (Me.RecubrimientoInteriorEnCmField.Equals(value) <> True) Then
                    Me.RecubrimientoInteriorEnCmField = value
                    Me.RaisePropertyChanged("RecubrimientoInteriorEnCm")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Boolean arrays default to Nothing when the member is missing, and each element defaults
        ''' to False. A reader cannot tell an absent flag from a False flag unless it checks the
        ''' array for Nothing first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SigueAbajo() As Boolean()
            Get
                Return Me.SigueAbajoField
            End Get
            Set(ByVal value As Boolean())
                If (Object.ReferenceEquals(Me.SigueAbajoField, value) <> True) Then
                    Me.SigueAbajoField = value
                    Me.RaisePropertyChanged("SigueAbajo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SigueArriba() As Boolean()
            Get
                Return Me.SigueArribaField
            End Get
            Set(ByVal value As Boolean())
                ' Assigning one Boolean array to both SigueArriba and SigueAbajo makes them share
                ' storage, so flipping an element through either changes both.
                If (Object.ReferenceEquals(Me.SigueArribaField, value) <> True) Then
                    Me.SigueArribaField = value
                    Me.RaisePropertyChanged("SigueArriba")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SigueDerecha() As Boolean()
            Get
                Return Me.SigueDerechaField
            End Get
            Set(ByVal value As Boolean())
                If (Object.ReferenceEquals(Me.SigueDerechaField, value) <> True) Then
                    Me.SigueDerechaField = value
                    Me.RaisePropertyChanged("SigueDerecha")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SigueIzquierda() As Boolean()
            Get
                Return Me.SigueIzquierdaField
            End Get
            Set(ByVal value As Boolean())
                If (Object.ReferenceEquals(Me.SigueIzquierdaField, value) <> True) Then
                    Me.SigueIzquierdaField = value
                    Me.RaisePropertyChanged("SigueIzquierda")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer array compared by reference, so changing a count in place raises no event.
        ''' Assign a new array to notify listeners.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SubmuralCantidad() As Integer()
            Get
                ' Returned as stored: Nothing when the member was missing, otherwise the same
                ' instance every time until the setter replaces it.
                Return Me.SubmuralCantidadField
            End Get
            Set(ByVal value As Integer())
                If (Object.ReferenceEquals(Me.SubmuralCantidadField, value) <> True) Then
                    Me.SubmuralCantidadField = value
                    Me.RaisePropertyChanged("SubmuralCantidad")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Element edits raise no event, and an element may be Nothing after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SubmuralNombresAImprimir() As String()
            Get
                ' A Nothing element inside SubmuralNombresAImprimir is stored and sent as given.
                ' Code reading each name must allow for it before it calls string methods.
                Return Me.SubmuralNombresAImprimirField
            End Get
            Set(ByVal value As String())
                If (Object.ReferenceEquals(Me.SubmuralNombresAImprimirField, value) <> True) Then
                    Me.SubmuralNombresAImprimirField = value
                    Me.RaisePropertyChanged("SubmuralNombresAImprimir")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer compared with Equals. Zero is both the default and the value left when the
        ''' member is absent on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ValorRedondeoBarras() As Integer
            Get
                Return Me.ValorRedondeoBarrasField
            End Get
            Set(ByVal value As Integer)
                If (Me.ValorRedondeoBarrasField.Equals(value) <> True) Then
                    Me.ValorRedondeoBarrasField = value
                    Me.RaisePropertyChanged("ValorRedondeoBarras")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ValorRedondeoGanchos() As Integer
            Get
                Return Me.ValorRedondeoGanchosField
            End Get
            Set(ByVal value As Integer)
                If (Me.ValorRedondeoGanchosField.Equals(value) <> True) Then
                    Me.ValorRedondeoGanchosField = value
                    Me.RaisePropertyChanged("ValorRedondeoGanchos")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ZapataTalon() As Double()
            Get
                Return Me.ZapataTalonField
            End Get
            Set(ByVal value As Double())
                ' ZapataTalon follows the same reference rule as every array member: only a
                ' different instance, or Nothing against an array, passes this test.
                If (Object.ReferenceEquals(Me.ZapataTalonField, value) <> True) Then
                    Me.ZapataTalonField = value
                    Me.RaisePropertyChanged("ZapataTalon")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ZapataVuelo() As Double()
            Get
                Return Me.ZapataVueloField
            End Get
            Set(ByVal value As Double())
                If (Object.ReferenceEquals(Me.ZapataVueloField, value) <> True) Then
                    Me.ZapataVueloField = value
                    ' The name passed here, "ZapataVuelo", does not follow the property name
                    ' automatically. Renaming the property leaves this literal behind unless it is
                    ' edited too.
                    Me.RaisePropertyChanged("ZapataVuelo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Declared with the INotifyPropertyChanged signature so binding sources pick it up. The
        ''' event fires on whatever thread runs the setter, including the thread that deserializes a
        ''' reply, so UI handlers may need to marshal to the UI thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The one place every setter raises change notification. Setters call it only after
        ''' storing the new value, so handlers that read the property see the new value. The name
        ''' passed must match the property name exactly, because binding matches on that string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no check for Nothing is
            ' needed. A handler that throws stops the remaining handlers and propagates out of the
            ' setter, after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
