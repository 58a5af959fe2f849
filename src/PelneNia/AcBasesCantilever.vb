' Holds a flat set of named values that travel between caller and service through data contract
' serialization: mostly one-dimensional Double and Integer arrays, a few jagged arrays, and scalar
' strings and numbers. Each public data property wraps one private field. The serializer reads and
' writes through these properties, so the setters also run during deserialization. Each setter
' stores a value and calls RaisePropertyChanged only when it differs from what is stored,
' comparing references for arrays and strings and values for numbers. Members the contract does
' not declare are kept in ExtensionData, so a read followed by a write passes them through
' unchanged.
Namespace PelneNia
    ''' <summary>
    ''' DataContractAttribute fixes the contract Name and Namespace, so renaming the class leaves
    ''' the wire format alone, but editing either value breaks peers that expect the current ones.
    ''' SerializableAttribute also enables field-based formatters, which write the private fields
    ''' directly rather than the properties. DebuggerStepThrough makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcBasesCantilever", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA")>  _
    Public Class AcBasesCantilever
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from field-based serialization, so only the data contract path fills and writes
        ''' this value, through the ExtensionData property. It stays Nothing when the object is
        ''' built in code or arrives through a Serializable formatter.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField only affects field-based deserialization: a payload that lacks this field
        ''' leaves it Nothing instead of raising an error. On the data contract path, DataMember
        ''' does not set IsRequired, so an absent member simply never reaches its setter and the
        ''' field keeps its default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasBloquesHoja2Field()() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasCantidadesField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasLongitudesTramosField()()() As Double
        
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
        
        ''' <summary>
        ''' One String per entry, compared by array reference in its setter like the numeric arrays;
        ''' replacing a single name inside the array raises no notification.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BasesNombresField() As String
        
        ''' <summary>
        ''' One String rather than an array like BasesNombres. Nothing and an empty string are
        ''' different values here, and switching between them raises PropertyChanged because the
        ''' setter compares references.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        ''' <summary>
        ''' Value-type fields such as this Integer start at 0, not Nothing. After deserialization,
        ''' an absent member and an explicit zero therefore cannot be told apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadVigasAImprimirField As Integer
        
        ''' <summary>
        ''' Has no matching Cantidad or Diametro arrays, unlike the other Columna fields; its length
        ''' is independent of theirs.
        ''' </summary>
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
        
        ''' <summary>
        ''' Plain text taken as given; this class neither parses nor validates any string member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        ''' <summary>
        ''' A single Integer for the whole object rather than one entry per item. Like
        ''' DiametrosPata, it defaults to 0 when the payload omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosEmpalmeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosPataField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcelDataFileNameField As String
        
        ''' <summary>
        ''' Carried like any other member, and nothing in this class writes it. Its value is
        ''' whatever the last caller assignment or deserialized payload put there.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        ''' <summary>
        ''' A Long, so identifiers beyond the Integer range round-trip without overflow; it defaults
        ''' to 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PruebaField As String
        
        ''' <summary>
        ''' A Double scalar; its setter uses Double.Equals, whose handling of NaN and signed zero is
        ''' traced at that setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubBaseYVigaEnMField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubColumnaEnMField As Double
        
        ''' <summary>
        ''' Fields with suffixes 1 and 2 are independent: setting one never reads, checks or
        ''' notifies about the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAlto1Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAlto2Field() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaAnchoField() As Double
        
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
        ''' Three separate Integer arrays rather than one jagged array. Each is replaced and
        ''' notified on its own, and they may have different lengths or be individually Nothing.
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VigaEstribos1RamasField() As Integer
        
        ''' <summary>
        ''' Separacion is an Integer array while the matching Diametro is Double. A Double spacing
        ''' must be converted before it is stored, and Visual Basic's CInt rounds halves to even, so
        ''' 12.5 becomes 12 and 13.5 becomes 14.
        ''' </summary>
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
        ''' The serializer reads this during writing and assigns it during reading to carry unknown
        ''' members. EditorBrowsable Advanced hides it from default code completion lists.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data properties, this setter has no equality check and raises no
                ' PropertyChanged, so replacing the extension data is never observed.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property, so the serializer goes through this getter when writing
        ''' and this setter when reading. The wire name is the property name, and with no Order set,
        ''' members are written in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasBloquesHoja2() As String()()
            Get
                ' Returns the stored array itself. A caller that changes an element is changing
                ' this object's data, and no PropertyChanged event is raised.
                Return Me.BarrasBloquesHoja2Field
            End Get
            Set
                ' Reference comparison, not content comparison. If the field holds array A,
                ' assigning A again is ignored, but assigning a new array with identical contents
                ' stores it and raises the event. For example, setting {"x"} twice with two
                ' separate array literals notifies twice.
                If (Object.ReferenceEquals(Me.BarrasBloquesHoja2Field, value) <> true) Then
                    Me.BarrasBloquesHoja2Field = value
                    ' Raised only after the field is assigned, so a handler that reads the
                    ' property sees the new value rather than the old one.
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
                ' All three levels come back as the live stored arrays, so in-place edits at any
                ' depth bypass both the reference check and the notification.
                Return Me.BarrasLongitudesTramosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasLongitudesTramosField, value) <> true) Then
                    Me.BarrasLongitudesTramosField = value
                    Me.RaisePropertyChanged("BarrasLongitudesTramos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseAltura() As Double()
            Get
                Return Me.BaseAlturaField
            End Get
            Set
                ' Assigning Nothing over a stored array counts as a change and raises the event,
                ' so subscribers must be ready to read Nothing back. Assigning Nothing when the
                ' field is already Nothing does nothing.
                If (Object.ReferenceEquals(Me.BaseAlturaField, value) <> true) Then
                    Me.BaseAlturaField = value
                    Me.RaisePropertyChanged("BaseAltura")
                End If
            End Set
        End Property
        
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
                ' Replacing the whole names array notifies subscribers; writing BasesNombres(0)
                ' through the getter does not.
                If (Object.ReferenceEquals(Me.BasesNombresField, value) <> true) Then
                    Me.BasesNombresField = value
                    Me.RaisePropertyChanged("BasesNombres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                ' Strings are compared by reference here, not by String.Equals. Assigning "A" and
                ' then a runtime-built string with the same characters, such as one from
                ' concatenation, stores the second instance and raises the event again, even
                ' though the text is identical.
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
                ' Integer.Equals compares values. Setting 5 on a field that holds 0 raises one
                ' event, and setting 5 again raises none. A deserialized payload carrying 0 raises
                ' no event on a fresh object, because 0 is already the default.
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
                ' Same reference rule as the other String setters: equal text held in a different
                ' string instance still counts as a change.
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
                    ' Value comparison, so only an actual change of the number notifies; repeated
                    ' identical assignments are ignored.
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
                ' Stored exactly as given; an empty string and Nothing are distinct, and neither
                ' is checked to name an existing file.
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
                ' Once set, the value stays until something overwrites it; the class has no reset,
                ' so a stale message remains visible to readers.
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
                ' Long.Equals compares values, so assigning the same identifier repeatedly raises
                ' PropertyChanged once at most.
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
                ' Double.Equals treats NaN as equal to NaN, unlike the = operator, so setting NaN
                ' twice raises only one event. It also treats 0.0 and -0.0 as equal, so switching
                ' between them stores nothing and raises nothing, and the old sign is kept.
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
                ' Follows the same Double.Equals rules as RecubBaseYVigaEnM: NaN equals NaN and
                ' signed zeros count as equal, so neither case notifies.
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
                    ' This checks only VigaAlto2's own previous reference; it does not compare
                    ' against VigaAlto1, and both may legitimately hold the same array instance.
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
                ' Each layer's setter is independent, so replacing layer 2 does not notify about
                ' layers 1 or 3 even when a consumer reads them together.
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
                ' An Integer array compared by reference like the other arrays; converted spacing
                ' values must already be whole numbers when they are placed in it.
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
                ' This setter follows the same rule as the other array properties: a new reference
                ' notifies, while in-place element edits and repeated identical references do not.
                If (Object.ReferenceEquals(Me.VigaLargoField, value) <> true) Then
                    Me.VigaLargoField = value
                    Me.RaisePropertyChanged("VigaLargo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Part of INotifyPropertyChanged. This class attaches no handler itself, so until a
        ''' subscriber attaches, raising the event has no effect.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This is the single point through which every data property setter notifies. The name
        ''' passed must match the property's name exactly, because binding code matches on that
        ''' string. Being Protected, it lets a derived class raise the same notification for its own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Visual Basic's RaiseEvent checks for a Nothing handler list first, so calling this
            ' with no subscribers, as during deserialization into a fresh object, does not throw.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
