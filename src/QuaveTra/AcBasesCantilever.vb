' Defines a data contract class that carries a flat set of scalars, strings and mostly
' single-dimension numeric arrays between the two ends of a serialized exchange. Each value lives
' in a private backing field marked optional for formatter-based serialization. The public
' property over each field carries the DataMember attribute that the data contract serializer
' reads and writes. Setters store a value only when it differs from the current one, by reference
' for arrays and strings and by Equals for numbers, and then call RaisePropertyChanged so bound
' listeners hear of it. Incoming members this contract lacks are kept in ExtensionData and written
' back out on the next serialization. No logic beyond storage and notification is present, so any
' units, meaning or length agreement between the arrays belongs to the code that fills and reads
' them.
Namespace QuaveTra
    
    ''' <summary>
    ''' The DataContract name and namespace are what the data contract serializer writes and matches
    ''' on the wire, not the VB class or namespace names. Changing either makes this type
    ''' unrecognizable to a peer that still uses the old values. SerializableAttribute also opts the
    ''' class into formatter-based serialization, which works on the private fields rather than on
    ''' the properties. DebuggerStepThrough makes the debugger step over these accessors instead of
    ''' into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcBasesCantilever", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcBasesCantilever
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members received during data contract deserialization that match no property here.
        ''' NonSerialized keeps it out of the formatter-based path enabled by SerializableAttribute.
        ''' As a result, unknown members survive a data contract round trip but are dropped by a
        ''' formatter round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField here and on every field below lets formatter-based deserialization accept
        ''' a stream that lacks the field without throwing. The field then keeps its default:
        ''' Nothing for arrays and strings, zero for numbers. The data contract serializer ignores
        ''' this attribute and goes through the DataMember properties instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasBloquesHoja2Field()() As String
        
        ''' <summary>
        ''' Jagged rather than rectangular: each inner Integer array has its own length and may
        ''' itself be Nothing. Readers must check each row, not only the outer array, before
        ''' indexing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasCantidadesField()() As Integer
        
        ''' <summary>
        ''' Three levels of jagged Double arrays. An expression such as (i)(j)(k) can fail at any of
        ''' the three levels, because no level is guaranteed to exist or to share lengths with its
        ''' siblings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasLongitudesTramosField()()() As Double
        
        ''' <summary>
        ''' The single-dimension arrays among these fields are independent of one another. Nothing
        ''' here keeps them the same length or ties index i in one to index i in another. If
        ''' BaseAltura has 4 elements and BaseLado1 has 3, both are stored as given, and reading
        ''' index 3 of BaseLado1 throws IndexOutOfRangeException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseAlturaField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmadXCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmadXDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmadYCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmadYDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseLado1Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseLado2Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BasesNombresField() As String
        
        ''' <summary>
        ''' A single String, unlike the String array in BasesNombresField just above. It holds one
        ''' value for the whole object rather than one per element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        ''' <summary>
        ''' A plain Integer with no bounds check. It is zero after construction or when absent from
        ''' a formatter stream, and negative values are stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadVigasAImprimirField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEnfrenteLado1Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEsquinaCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEsquinaDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1CantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2CantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        ''' <summary>
        ''' DiametrosEmpalmeField and DiametrosPataField are Integer scalars while the diameter
        ''' arrays are Double. Mixing them in arithmetic widens to Double under VB rules, so 40
        ''' times 0.012 gives 0.48 rather than an Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosEmpalmeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosPataField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcelDataFileNameField As String
        
        ''' <summary>
        ''' Nothing in this class writes this field. It stays Nothing unless a sender, a
        ''' deserialized payload or a caller sets it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        ''' <summary>
        ''' Long rather than Integer, so values beyond Integer.MaxValue fit here. For example,
        ''' 3000000000 is stored fine, but CInt applied to it throws OverflowException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PruebaField As String
        
        ''' <summary>
        ''' RecubBaseYVigaEnMField and RecubColumnaEnMField are Double scalars shared by the whole
        ''' object, unlike the per-element arrays around them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubBaseYVigaEnMField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubColumnaEnMField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAlto1Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAlto2Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAnchoField() As Double
        
        ''' <summary>
        ''' Stored exactly as received. No conversion, normalization or range check is applied here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAnguloAlfaField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadInferiorCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadInferiorDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadPielCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadPielDiametroField() As Double
        
        ''' <summary>
        ''' The three Capa arrays are separate fields, so a sender may supply one and omit the
        ''' others. An omitted one stays Nothing rather than becoming an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadSuperiorCantidadCapa1Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadSuperiorCantidadCapa2Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadSuperiorCantidadCapa3Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaArmadSuperiorDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos1DiametroField() As Double
        
        ''' <summary>
        ''' The Ramas and Separacion arrays are Integer while the matching Diametro arrays are
        ''' Double, so fractional values cannot be carried. A Double stored into an element under
        ''' Option Strict Off is rounded with banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos1RamasField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos1SeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos2DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos2RamasField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos2SeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaLargoField() As Double
        
        ''' <summary>
        ''' Filled by the data contract serializer with members that arrive under names this
        ''' contract lacks, and written back when the object is serialized again. This lets a peer's
        ''' extra data pass through unchanged. Browsable(false) hides it from designer property
        ''' grids. Unlike the DataMember properties, its setter neither compares values nor raises
        ''' PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire, each member name is the property name. Without an Order setting, the data
        ''' contract serializer writes members alphabetically, which matches the order of the
        ''' properties in this class. Renaming a property changes both its wire name and possibly
        ''' its position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasBloquesHoja2() As String()()
            Get
                Return Me.BarrasBloquesHoja2Field
            End Get
            Set
                ' This is an identity check, not a content check. Setting the same array instance
                ' again does nothing, while a new array with identical elements is still stored
                ' and raises the event. Assigning Nothing when the field is already Nothing is
                ' skipped.
                If (Object.ReferenceEquals(Me.BarrasBloquesHoja2Field, value) <> true) Then
                    Me.BarrasBloquesHoja2Field = value
                    ' Raised only after the field is updated, so a handler that reads
                    ' BarrasBloquesHoja2 sees the new array.
                    Me.RaisePropertyChanged("BarrasBloquesHoja2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasCantidades() As Integer()()
            Get
                ' The getter hands out the stored array itself, not a copy. A caller writing
                ' BarrasCantidades(0)(1) = 5 therefore changes this object's state without any
                ' PropertyChanged event; listeners hear only about whole-array replacement.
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
                ' Only the outermost reference is compared. Replacing an inner level in place,
                ' such as BarrasLongitudesTramos(0) = other, never reaches this setter and so
                ' raises nothing.
                If (Object.ReferenceEquals(Me.BarrasLongitudesTramosField, value) <> true) Then
                    Me.BarrasLongitudesTramosField = value
                    Me.RaisePropertyChanged("BarrasLongitudesTramos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' During data contract deserialization the serializer assigns through this setter, so the
        ''' comparison and RaisePropertyChanged run then too. A freshly materialized object has no
        ''' handlers attached yet, so nobody is notified at that point.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseAltura() As Double()
            Get
                Return Me.BaseAlturaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseAlturaField, value) <> true) Then
                    Me.BaseAlturaField = value
                    Me.RaisePropertyChanged("BaseAltura")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A DataMember without IsRequired may be missing from incoming data. In that case the
        ''' backing field stays Nothing, not an empty array, and readers must test for Nothing
        ''' before reading Length.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmadXCantidad() As Integer()
            Get
                Return Me.BaseArmadXCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmadXCantidadField, value) <> true) Then
                    Me.BaseArmadXCantidadField = value
                    Me.RaisePropertyChanged("BaseArmadXCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmadXDiametro() As Double()
            Get
                Return Me.BaseArmadXDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmadXDiametroField, value) <> true) Then
                    Me.BaseArmadXDiametroField = value
                    Me.RaisePropertyChanged("BaseArmadXDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmadYCantidad() As Integer()
            Get
                Return Me.BaseArmadYCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmadYCantidadField, value) <> true) Then
                    Me.BaseArmadYCantidadField = value
                    Me.RaisePropertyChanged("BaseArmadYCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmadYDiametro() As Double()
            Get
                Return Me.BaseArmadYDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmadYDiametroField, value) <> true) Then
                    Me.BaseArmadYDiametroField = value
                    Me.RaisePropertyChanged("BaseArmadYDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseLado1() As Double()
            Get
                Return Me.BaseLado1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseLado1Field, value) <> true) Then
                    Me.BaseLado1Field = value
                    Me.RaisePropertyChanged("BaseLado1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseLado2() As Double()
            Get
                Return Me.BaseLado2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseLado2Field, value) <> true) Then
                    Me.BaseLado2Field = value
                    Me.RaisePropertyChanged("BaseLado2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BasesNombres() As String()
            Get
                Return Me.BasesNombresField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BasesNombresField, value) <> true) Then
                    Me.BasesNombresField = value
                    Me.RaisePropertyChanged("BasesNombres")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For a String the check is still reference identity. Assigning an equal but separately
        ''' built String, such as one produced by concatenation, stores it and raises the event, so
        ''' listeners may see a notification with no visible change in text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> true) Then
                    Me.BloquesNombresField = value
                    Me.RaisePropertyChanged("BloquesNombres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadVigasAImprimir() As Integer
            Get
                Return Me.CantidadVigasAImprimirField
            End Get
            Set
                ' Value types compare with Equals. Reassigning 3 over 3 is skipped, and only an
                ' actual change stores and notifies.
                If (Me.CantidadVigasAImprimirField.Equals(value) <> true) Then
                    Me.CantidadVigasAImprimirField = value
                    Me.RaisePropertyChanged("CantidadVigasAImprimir")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEnfrenteLado1() As Double()
            Get
                Return Me.ColumnaEnfrenteLado1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaEnfrenteLado1Field, value) <> true) Then
                    Me.ColumnaEnfrenteLado1Field = value
                    Me.RaisePropertyChanged("ColumnaEnfrenteLado1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEsquinaCantidad() As Integer()
            Get
                Return Me.ColumnaEsquinaCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaEsquinaCantidadField, value) <> true) Then
                    Me.ColumnaEsquinaCantidadField = value
                    Me.RaisePropertyChanged("ColumnaEsquinaCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEsquinaDiametro() As Double()
            Get
                Return Me.ColumnaEsquinaDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaEsquinaDiametroField, value) <> true) Then
                    Me.ColumnaEsquinaDiametroField = value
                    Me.RaisePropertyChanged("ColumnaEsquinaDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado1() As Double()
            Get
                Return Me.ColumnaLado1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaLado1Field, value) <> true) Then
                    Me.ColumnaLado1Field = value
                    Me.RaisePropertyChanged("ColumnaLado1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado1Cantidad() As Integer()
            Get
                Return Me.ColumnaLado1CantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaLado1CantidadField, value) <> true) Then
                    Me.ColumnaLado1CantidadField = value
                    Me.RaisePropertyChanged("ColumnaLado1Cantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado1Diametro() As Double()
            Get
                Return Me.ColumnaLado1DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaLado1DiametroField, value) <> true) Then
                    Me.ColumnaLado1DiametroField = value
                    Me.RaisePropertyChanged("ColumnaLado1Diametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado2() As Double()
            Get
                Return Me.ColumnaLado2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaLado2Field, value) <> true) Then
                    Me.ColumnaLado2Field = value
                    Me.RaisePropertyChanged("ColumnaLado2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado2Cantidad() As Integer()
            Get
                Return Me.ColumnaLado2CantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaLado2CantidadField, value) <> true) Then
                    Me.ColumnaLado2CantidadField = value
                    Me.RaisePropertyChanged("ColumnaLado2Cantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado2Diametro() As Double()
            Get
                Return Me.ColumnaLado2DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaLado2DiametroField, value) <> true) Then
                    Me.ColumnaLado2DiametroField = value
                    Me.RaisePropertyChanged("ColumnaLado2Diametro")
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
        Public Property DiametrosEmpalme() As Integer
            Get
                Return Me.DiametrosEmpalmeField
            End Get
            Set
                If (Me.DiametrosEmpalmeField.Equals(value) <> true) Then
                    Me.DiametrosEmpalmeField = value
                    Me.RaisePropertyChanged("DiametrosEmpalme")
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
                    Me.ExcelDataFileNameField = value
                    Me.RaisePropertyChanged("ExcelDataFileName")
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
                    Me.MensajeErrorField = value
                    Me.RaisePropertyChanged("MensajeError")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                Return Me.ProyectoIdField
            End Get
            Set
                ' Long.Equals with a Long argument compares the 64-bit values directly. The first
                ' assignment of 0 on a new object is skipped, because the field already holds 0.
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
        Public Property RecubBaseYVigaEnM() As Double
            Get
                Return Me.RecubBaseYVigaEnMField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice notifies only
                ' once. It also treats 0.0 and -0.0 as equal, so assigning -0.0 over 0.0 neither
                ' stores the new sign nor notifies.
                If (Me.RecubBaseYVigaEnMField.Equals(value) <> true) Then
                    Me.RecubBaseYVigaEnMField = value
                    Me.RaisePropertyChanged("RecubBaseYVigaEnM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecubColumnaEnM() As Double
            Get
                Return Me.RecubColumnaEnMField
            End Get
            Set
                ' No rounding or tolerance is applied. 0.05 and 0.05000000000000001 are distinct
                ' Doubles, so assigning the second after the first stores it and raises the event.
                If (Me.RecubColumnaEnMField.Equals(value) <> true) Then
                    Me.RecubColumnaEnMField = value
                    Me.RaisePropertyChanged("RecubColumnaEnM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaAlto1() As Double()
            Get
                Return Me.VigaAlto1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaAlto1Field, value) <> true) Then
                    ' VigaAlto1 and VigaAlto2 are separate arrays with separate notifications. A
                    ' listener that needs both must handle two PropertyChanged events, one per
                    ' assignment, and may observe the first while the second still holds its old
                    ' array.
                    Me.VigaAlto1Field = value
                    Me.RaisePropertyChanged("VigaAlto1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaAlto2() As Double()
            Get
                Return Me.VigaAlto2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaAlto2Field, value) <> true) Then
                    Me.VigaAlto2Field = value
                    Me.RaisePropertyChanged("VigaAlto2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaAncho() As Double()
            Get
                Return Me.VigaAnchoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaAnchoField, value) <> true) Then
                    Me.VigaAnchoField = value
                    Me.RaisePropertyChanged("VigaAncho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaAnguloAlfa() As Double()
            Get
                Return Me.VigaAnguloAlfaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaAnguloAlfaField, value) <> true) Then
                    Me.VigaAnguloAlfaField = value
                    Me.RaisePropertyChanged("VigaAnguloAlfa")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadInferiorCantidad() As Integer()
            Get
                Return Me.VigaArmadInferiorCantidadField
            End Get
            Set
                ' The Cantidad arrays are Integer() and the Diametro arrays Double(). VB gives no
                ' array conversion between different value element types, so an Integer() cannot
                ' be assigned to a Double() property without copying element by element.
                If (Object.ReferenceEquals(Me.VigaArmadInferiorCantidadField, value) <> true) Then
                    Me.VigaArmadInferiorCantidadField = value
                    Me.RaisePropertyChanged("VigaArmadInferiorCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadInferiorDiametro() As Double()
            Get
                Return Me.VigaArmadInferiorDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadInferiorDiametroField, value) <> true) Then
                    Me.VigaArmadInferiorDiametroField = value
                    Me.RaisePropertyChanged("VigaArmadInferiorDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadPielCantidad() As Integer()
            Get
                Return Me.VigaArmadPielCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadPielCantidadField, value) <> true) Then
                    Me.VigaArmadPielCantidadField = value
                    Me.RaisePropertyChanged("VigaArmadPielCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadPielDiametro() As Double()
            Get
                Return Me.VigaArmadPielDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadPielDiametroField, value) <> true) Then
                    Me.VigaArmadPielDiametroField = value
                    Me.RaisePropertyChanged("VigaArmadPielDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadSuperiorCantidadCapa1() As Integer()
            Get
                Return Me.VigaArmadSuperiorCantidadCapa1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadSuperiorCantidadCapa1Field, value) <> true) Then
                    ' Each Capa property compares and notifies on its own. Replacing all three
                    ' layers raises three events in the order the assignments run.
                    Me.VigaArmadSuperiorCantidadCapa1Field = value
                    Me.RaisePropertyChanged("VigaArmadSuperiorCantidadCapa1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadSuperiorCantidadCapa2() As Integer()
            Get
                Return Me.VigaArmadSuperiorCantidadCapa2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadSuperiorCantidadCapa2Field, value) <> true) Then
                    Me.VigaArmadSuperiorCantidadCapa2Field = value
                    Me.RaisePropertyChanged("VigaArmadSuperiorCantidadCapa2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadSuperiorCantidadCapa3() As Integer()
            Get
                Return Me.VigaArmadSuperiorCantidadCapa3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadSuperiorCantidadCapa3Field, value) <> true) Then
                    Me.VigaArmadSuperiorCantidadCapa3Field = value
                    Me.RaisePropertyChanged("VigaArmadSuperiorCantidadCapa3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaArmadSuperiorDiametro() As Double()
            Get
                Return Me.VigaArmadSuperiorDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaArmadSuperiorDiametroField, value) <> true) Then
                    Me.VigaArmadSuperiorDiametroField = value
                    Me.RaisePropertyChanged("VigaArmadSuperiorDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaEstribos1Diametro() As Double()
            Get
                Return Me.VigaEstribos1DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaEstribos1DiametroField, value) <> true) Then
                    ' The Estribos1 and Estribos2 groups each spread one set of values over three
                    ' arrays raised under their own names. Replacing a whole group fires three
                    ' events, and a handler reacting to the first sees the other two still
                    ' unchanged.
                    Me.VigaEstribos1DiametroField = value
                    Me.RaisePropertyChanged("VigaEstribos1Diametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaEstribos1Ramas() As Integer()
            Get
                Return Me.VigaEstribos1RamasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaEstribos1RamasField, value) <> true) Then
                    Me.VigaEstribos1RamasField = value
                    Me.RaisePropertyChanged("VigaEstribos1Ramas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaEstribos1Separacion() As Integer()
            Get
                Return Me.VigaEstribos1SeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaEstribos1SeparacionField, value) <> true) Then
                    Me.VigaEstribos1SeparacionField = value
                    Me.RaisePropertyChanged("VigaEstribos1Separacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaEstribos2Diametro() As Double()
            Get
                Return Me.VigaEstribos2DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaEstribos2DiametroField, value) <> true) Then
                    Me.VigaEstribos2DiametroField = value
                    Me.RaisePropertyChanged("VigaEstribos2Diametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaEstribos2Ramas() As Integer()
            Get
                Return Me.VigaEstribos2RamasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaEstribos2RamasField, value) <> true) Then
                    Me.VigaEstribos2RamasField = value
                    Me.RaisePropertyChanged("VigaEstribos2Ramas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaEstribos2Separacion() As Integer()
            Get
                Return Me.VigaEstribos2SeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VigaEstribos2SeparacionField, value) <> true) Then
                    Me.VigaEstribos2SeparacionField = value
                    Me.RaisePropertyChanged("VigaEstribos2Separacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VigaLargo() As Double()
            Get
                Return Me.VigaLargoField
            End Get
            Set
                ' As with every array property here, setting VigaLargo to a new array of a
                ' different length is accepted without any check against the other per-element
                ' arrays.
                If (Object.ReferenceEquals(Me.VigaLargoField, value) <> true) Then
                    Me.VigaLargoField = value
                    Me.RaisePropertyChanged("VigaLargo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Exposed as the INotifyPropertyChanged event, so data binding and code holding the object
        ''' through that interface get the same notifications. The data contract serializer writes
        ''' only DataMember properties, so attached handlers are not sent to the other side.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can raise notifications for its own members. The name
        ''' passed must match a property name exactly, because listeners compare it as a string; a
        ''' misspelled name notifies listeners of a property that does not exist.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Otherwise handlers run
            ' synchronously on the setter's thread before the setter returns. An exception thrown
            ' by a handler therefore propagates out of the property assignment, after the backing
            ' field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
