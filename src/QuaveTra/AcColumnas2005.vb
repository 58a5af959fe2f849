Namespace QuaveTra
''' <summary>
''' Data contract named AcColumnas2005 in the given XML namespace. The serializer matches messages
''' by this Name and Namespace, not by the VB class or namespace, so renaming the class leaves the
''' wire format alone, but changing either attribute value means the service's messages no longer
''' map onto this type. SerializableAttribute adds formatter-style serialization, which works on the
''' private fields rather than on the properties. DebuggerStepThrough makes the debugger step over
''' these accessors instead of into them.
''' </summary>
<Global.System.Diagnostics.DebuggerStepThrough(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 Global.System.Runtime.Serialization.DataContractAttribute(Name:="AcColumnas2005", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"), _
 Global.System.SerializableAttribute()> _
Public Class AcColumnas2005
    Implements Global.System.Runtime.Serialization.IExtensibleDataObject, Global.System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps this field out of formatter-based serialization. Unknown members
    ''' therefore survive only on the data contract path, through ExtensionData, and a binary round
    ''' trip drops whatever was held here.
    ''' </summary>
    <Global.System.NonSerializedAttribute()> _
    Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving the
    ''' field at its default (Nothing here). Every field below carries the same attribute, and no
    ''' DataMember below sets IsRequired. On either path, any member may arrive missing: arrays and
    ''' strings stay Nothing, numbers stay 0 and Booleans stay False.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraInferiorDibujoX1Field()() As Double

    ''' <summary>
    ''' Each field below is written only by its own property setter and by the serializers. The
    ''' formatter path assigns fields directly, so a binary deserialization fills this one without
    ''' calling the setter and without raising PropertyChanged.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraInferiorDibujoY1Field()() As Double

    ''' <summary>
    ''' The inner element type is Integer, so an element holding a value such as 1.5 makes data
    ''' contract deserialization throw instead of rounding it.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraInferiorPosicionField()() As Integer

    ''' <summary>
    ''' No shape link exists between this field and BarraLado2ConGanchoField. The two jagged arrays
    ''' are stored, compared and sent independently, so one may have 3 outer entries and the other
    ''' 5.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraLado1ConGanchoField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraLado2ConGanchoField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraSuperiorBotellaDeField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraSuperiorDibujoX1Field()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraSuperiorDibujoY1Field()() As Double

    ''' <summary>
    ''' Boolean elements default to False, so an inner array created with a size but never filled
    ''' reads as all False. That looks the same as an array of explicit False values.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraSuperiorFueraSeccionInferiorField()() As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraSuperiorPosicionField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarrasLado1ArriostradasField()() As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarrasLado2ArriostradasField()() As Boolean

    ''' <summary>
    ''' Held as one String. Any structure inside the text, such as separators, is neither parsed nor
    ''' checked by this class.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BloquesNombresField As String

    ''' <summary>
    ''' Field names matter on the formatter path, where streams record members by field name.
    ''' Renaming this field makes an older binary stream leave it at Nothing, because OptionalField
    ''' tolerates the absent name and the stream's old entry is ignored as extra data.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CYPEDataFileNameField As String

    ''' <summary>
    ''' One-dimensional, unlike the jagged Barra fields above. Nothing in the class relates its
    ''' length to the outer length of BarraInferiorPosicionField.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadBarrasInferiorField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadBarrasSuperiorField() As Integer

    ''' <summary>
    ''' The data contract serializer builds this object without running a constructor. A field
    ''' initializer added here would therefore not run on that path, and the field would keep its
    ''' type default.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadColumnasField As Integer

    ''' <summary>
    ''' Independent of CantidadColumnasField. For example, 5 here with 2 there is stored and sent as
    ''' given.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadColumnasImpresasField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadGanchosField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadGrafismosUsadosField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadPlantasField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadPosicionesField() As Integer

    ''' <summary>
    ''' The four Centro fields are separate Double arrays. Index i in one is not guaranteed to exist
    ''' in another, so a reader pairing X and Y values must check each length.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CentroXInferiorField() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CentroXSuperiorField() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CentroYInferiorField() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CentroYSuperiorField() As Double

    ''' <summary>
    ''' Jagged Double array. The XML double form accepts INF, -INF and NaN, so those values can
    ''' arrive here without any error.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaAlturaRealField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEsquinaCantidadField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEsquinaDiametroField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEstriboDiametroField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEstriboSeparacionField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaExcelCentroXField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaExcelCentroYField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado1Field()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado1CantidadField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado1DiametroField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado2Field()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado2CantidadField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado2DiametroField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaNivelInferiorField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaNivelSuperiorField()() As Double

    ''' <summary>
    ''' ColumnaPtoFijoField, ColumnaPtoFijoXField and ColumnaPtoFijoYField are three arrays with no
    ''' common length check, so one can be longer than the others.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaPtoFijoField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaPtoFijoXField() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaPtoFijoYField() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaSigueField() As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaSuperiorField() As Integer

    ''' <summary>
    ''' String elements inside an array may each be Nothing, written on the wire as nil entries and
    ''' kept distinct from empty strings.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnasArrancaSobreField() As String

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnasNombreField() As String

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ConsultaDetalleValuesField As String

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private DensificarCabezaField As Boolean

    ''' <summary>
    ''' Integer scalar. A message without this element leaves 0, which this class cannot tell apart
    ''' from an explicit 0.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private DiametrosAnclajeEmpalmeField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private DistanciaArriostrEnDiametrosField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private DistanciaArriostrEnMMField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private DoblarArmadurasField As Integer

    ''' <summary>
    ''' Boolean scalar defaulting to False. As with every Boolean here, a missing element and an
    ''' explicit False look identical after deserialization.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribadoPrincipalSoloPerimetralField As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnRomboField As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnRomboLadoMayorMaximoField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnRomboLadoMenorMinimoField As Integer

    ''' <summary>
    ''' Double whose field name repeats the lowercase r of its property. Field names are not sent on
    ''' the data contract path, so only formatter streams depend on this exact spelling.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnromboRelacionMaximaLadosField As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboSecundarioCerradoPermitidoField As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboSecundarioDimensionMinimaField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboSecundarioMaximoBarrasField As Integer

    ''' <summary>
    ''' The three EstribosDistribucion arrays share no length rule. Each may be Nothing, empty or
    ''' any length on its own.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosDistribucionCabezaField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosDistribucionMedioField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosDistribucionPieField() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosLadoMaximoEstriboField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosLadoMayorMaximoField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosLadoMayorMinimoField As Integer

    ''' <summary>
    ''' Double scalar, unlike the Integer limits around it, so a fractional value is kept rather
    ''' than truncated.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosRelacionMinimaLadosField As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosSolapeMaximoField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosSolapeMaximoPorcentualField As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosSolapeMinimoField As Integer

    ''' <summary>
    ''' Carried as plain text. No file is opened, checked or resolved in this class.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ExcelDataFileNameField As String

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private GlobalZUpField As Boolean

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LongitudGanchosBarrasField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LongitudGanchosEstribosField As Integer

    ''' <summary>
    ''' Just a String member like the others. Setting it does not change or clear any other member.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private MensajeErrorField As String

    ''' <summary>
    ''' Integer scalar defaulting to 0. That default is also a valid first index of a zero-based
    ''' array, so a missing element and an explicit index 0 look the same.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PlantaActualField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PlantaNombreField As String

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionCantidadField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionDiametroField()() As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionEstribosModuloField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionEstribosPrimeraBarraField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionEstribosSolapeOSeparacionField()() As Integer

    ''' <summary>
    ''' Three levels deep, so it serializes as arrays of arrays of arrays. A Nothing at any level is
    ''' written as a nil element at that level.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionLargosField()()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionRepeticionesField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionSeparacionField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionTipoBarraField()() As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PrimeraPosicionEstribosField() As Integer

    ''' <summary>
    ''' 64-bit, unlike the Integer members. A value above Integer.MaxValue, such as 3000000000, is
    ''' held here without loss, so copying it into an Integer variable elsewhere overflows.
    ''' </summary>
    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ProyectoIdField As Long

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private RecubrimientoField As Double

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ValorRedondeoBarrasField As Integer

    <Global.System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ValorRedondeoEstribosField As Integer

    ''' <summary>
    ''' Holds elements the service sent that this contract does not declare. The serializer writes
    ''' them back when this object is sent again, so extra members from the other side survive a
    ''' receive-and-return round trip. It is not a DataMember and raises no change notification.
    ''' </summary>
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            ' The getter hands out the same ExtensionDataObject instance that the serializer
            ' filled. Its contents have no public members to read, but assigning it to another
            ' instance of this type makes that instance write the same unknown members when it is
            ' sent.
            Return Me.extensionDataField
        End Get
        Set(ByVal value As Global.System.Runtime.Serialization.ExtensionDataObject)
            ' Replacing or clearing this value discards the preserved unknown members on the next
            ' send.
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' No Name, Order or IsRequired is given, so the XML element name is exactly the property name.
    ''' Members go on the wire in ordinal alphabetical order, not in the order written here.
    ''' Renaming any property renames its element and breaks the exchange with the service. During
    ''' data contract deserialization these setters run, but a freshly built object has no
    ''' subscribers yet, so no PropertyChanged is observed.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraInferiorDibujoX1() As Double()()
        Get
            ' Returns the stored array itself, not a copy. Changing an element through it alters
            ' this object's state without any PropertyChanged.
            Return Me.BarraInferiorDibujoX1Field
        End Get
        Set(ByVal value()() As Double)
            ' The comparison is by reference. Assigning the same array instance after editing its
            ' contents raises nothing, while assigning a new array with identical contents does
            ' raise the event. To make listeners see an in-place edit, assign a new array.
            If (Object.ReferenceEquals(Me.BarraInferiorDibujoX1Field, value) <> True) Then
                ' The field is stored before the event is raised, so handlers that read the
                ' property see the new value. If a handler throws, the exception leaves the setter
                ' with the field already changed.
                Me.BarraInferiorDibujoX1Field = value
                Me.RaisePropertyChanged("BarraInferiorDibujoX1")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each inner array of a jagged array is independent: any entry may be Nothing or have its own
    ''' length. Nothing here checks that this array and BarraInferiorDibujoX1 have matching shapes,
    ''' so check both lengths before pairing elements.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraInferiorDibujoY1() As Double()()
        Get
            Return Me.BarraInferiorDibujoY1Field
        End Get
        Set(ByVal value()() As Double)
            ' Because the check is by reference, setting this property to the array already
            ' returned by BarraInferiorDibujoX1 is accepted. Both properties then share one array,
            ' so an edit made through either shows in both.
            If (Object.ReferenceEquals(Me.BarraInferiorDibujoY1Field, value) <> True) Then
                Me.BarraInferiorDibujoY1Field = value
                Me.RaisePropertyChanged("BarraInferiorDibujoY1")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer jagged member placed between BarraInferiorDibujoY1 and BarraLado1ConGancho on the
    ''' wire, since after the shared "Barra" prefix "I" sorts before "L".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraInferiorPosicion() As Integer()()
        Get
            Return Me.BarraInferiorPosicionField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.BarraInferiorPosicionField, value) <> True) Then
                Me.BarraInferiorPosicionField = value
                Me.RaisePropertyChanged("BarraInferiorPosicion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The serializer reads members in their fixed order. An element that arrives out of sequence
    ''' is not matched to its member, and since the class keeps ExtensionData it is held there while
    ''' this property stays at its default.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraLado1ConGancho() As Integer()()
        Get
            Return Me.BarraLado1ConGanchoField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.BarraLado1ConGanchoField, value) <> True) Then
                Me.BarraLado1ConGanchoField = value
                Me.RaisePropertyChanged("BarraLado1ConGancho")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "1" (0x31) sorts before "2" (0x32), so this element follows BarraLado1ConGancho on the wire.
    ''' Setting one of the pair raises only its own PropertyChanged, so a listener needing both must
    ''' watch both names.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraLado2ConGancho() As Integer()()
        Get
            Return Me.BarraLado2ConGanchoField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.BarraLado2ConGanchoField, value) <> True) Then
                Me.BarraLado2ConGanchoField = value
                Me.RaisePropertyChanged("BarraLado2ConGancho")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer jagged member with no shape check against the other BarraSuperior members.
    ''' Deserialization fills it from its own element only.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraSuperiorBotellaDe() As Integer()()
        Get
            Return Me.BarraSuperiorBotellaDeField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.BarraSuperiorBotellaDeField, value) <> True) Then
                Me.BarraSuperiorBotellaDeField = value
                Me.RaisePropertyChanged("BarraSuperiorBotellaDe")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Under ordinal ordering "BarraS" comes after "BarraL", so all BarraSuperior elements follow
    ''' the BarraLado elements on the wire, matching the order written here.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraSuperiorDibujoX1() As Double()()
        Get
            Return Me.BarraSuperiorDibujoX1Field
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.BarraSuperiorDibujoX1Field, value) <> True) Then
                Me.BarraSuperiorDibujoX1Field = value
                Me.RaisePropertyChanged("BarraSuperiorDibujoX1")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Y1 follows X1 on the wire because "X" sorts before "Y". When a caller sets X1 and then Y1,
    ''' the handler for "BarraSuperiorDibujoX1" runs before Y1 is set, so it may read the old Y1
    ''' array.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraSuperiorDibujoY1() As Double()()
        Get
            Return Me.BarraSuperiorDibujoY1Field
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.BarraSuperiorDibujoY1Field, value) <> True) Then
                Me.BarraSuperiorDibujoY1Field = value
                Me.RaisePropertyChanged("BarraSuperiorDibujoY1")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Nothing inner array and an empty inner array are distinct states on the wire. A reader
    ''' that walks the outer array must handle both.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraSuperiorFueraSeccionInferior() As Boolean()()
        Get
            Return Me.BarraSuperiorFueraSeccionInferiorField
        End Get
        Set(ByVal value()() As Boolean)
            If (Object.ReferenceEquals(Me.BarraSuperiorFueraSeccionInferiorField, value) <> True) Then
                Me.BarraSuperiorFueraSeccionInferiorField = value
                Me.RaisePropertyChanged("BarraSuperiorFueraSeccionInferior")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sorted before BarrasLado1Arriostradas because in "BarraS" versus "Barras" the uppercase "S"
    ''' (0x53) precedes the lowercase "s" (0x73).
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraSuperiorPosicion() As Integer()()
        Get
            Return Me.BarraSuperiorPosicionField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.BarraSuperiorPosicionField, value) <> True) Then
                Me.BarraSuperiorPosicionField = value
                Me.RaisePropertyChanged("BarraSuperiorPosicion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Jagged Boolean array. Each True or False is written as its own element, so message size
    ''' grows with the total count of inner items, not with the outer length.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarrasLado1Arriostradas() As Boolean()()
        Get
            Return Me.BarrasLado1ArriostradasField
        End Get
        Set(ByVal value()() As Boolean)
            If (Object.ReferenceEquals(Me.BarrasLado1ArriostradasField, value) <> True) Then
                Me.BarrasLado1ArriostradasField = value
                Me.RaisePropertyChanged("BarrasLado1Arriostradas")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarrasLado2Arriostradas() As Boolean()()
        Get
            Return Me.BarrasLado2ArriostradasField
        End Get
        Set(ByVal value()() As Boolean)
            If (Object.ReferenceEquals(Me.BarrasLado2ArriostradasField, value) <> True) Then
                Me.BarrasLado2ArriostradasField = value
                Me.RaisePropertyChanged("BarrasLado2Arriostradas")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "BloquesNombres" sorts after every "Barra" element because "l" follows "a" after the shared
    ''' "B".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BloquesNombres() As String
        Get
            ' Strings are immutable, so unlike the array getters, returning this field gives
            ' callers no way to alter the object's state in place.
            Return Me.BloquesNombresField
        End Get
        Set(ByVal value As String)
            ' Strings are compared by reference too. Equal text held in a different instance, for
            ' example one just read from a message, raises the event. The same literal assigned
            ' twice does not, since literals are interned.
            If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> True) Then
                Me.BloquesNombresField = value
                Me.RaisePropertyChanged("BloquesNombres")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Under ordinal ordering, uppercase "Y" (0x59) sorts before lowercase "a" (0x61). This element
    ''' therefore precedes CantidadBarrasInferior on the wire, and the declaration order here
    ''' matches that.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CYPEDataFileName() As String
        Get
            Return Me.CYPEDataFileNameField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.CYPEDataFileNameField, value) <> True) Then
                Me.CYPEDataFileNameField = value
                Me.RaisePropertyChanged("CYPEDataFileName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No length is enforced on this array or on any other array member. Its length is not tied to
    ''' CantidadColumnas or CantidadPlantas by this class.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadBarrasInferior() As Integer()
        Get
            ' Returns the live array, as the jagged getters do. Replacing an element, for example
            ' setting index 0 to 7, changes what is sent next without raising PropertyChanged.
            Return Me.CantidadBarrasInferiorField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.CantidadBarrasInferiorField, value) <> True) Then
                ' Assigning Nothing after an array raises the event, and reading the property
                ' afterwards gives Nothing, so code that reads Length must check for Nothing
                ' first.
                Me.CantidadBarrasInferiorField = value
                Me.RaisePropertyChanged("CantidadBarrasInferior")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored separately from CantidadBarrasInferior. The two arrays may differ in length, for
    ''' example 4 and 3 items, and both are sent as given.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadBarrasSuperior() As Integer()
        Get
            Return Me.CantidadBarrasSuperiorField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.CantidadBarrasSuperiorField, value) <> True) Then
                Me.CantidadBarrasSuperiorField = value
                Me.RaisePropertyChanged("CantidadBarrasSuperior")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This count is not checked against any array length. For example, CantidadColumnas = 3 with a
    ''' ColumnasNombre of length 2 is accepted and sent as is, so consumers must index by the actual
    ''' array lengths.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadColumnas() As Integer
        Get
            Return Me.CantidadColumnasField
        End Get
        Set(ByVal value As Integer)
            ' Value types are compared with Equals, so setting the current value raises nothing.
            ' That includes setting 0 on a new object, whose field already holds 0.
            If (Me.CantidadColumnasField.Equals(value) <> True) Then
                Me.CantidadColumnasField = value
                Me.RaisePropertyChanged("CantidadColumnas")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sorted directly after CantidadColumnas, because a name that is a prefix of another sorts
    ''' first in ordinal order.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadColumnasImpresas() As Integer
        Get
            Return Me.CantidadColumnasImpresasField
        End Get
        Set(ByVal value As Integer)
            ' Integer.Equals decides the change. Setting 5 while 5 is held returns without an
            ' event, and setting 6 raises "CantidadColumnasImpresas" once.
            If (Me.CantidadColumnasImpresasField.Equals(value) <> True) Then
                Me.CantidadColumnasImpresasField = value
                Me.RaisePropertyChanged("CantidadColumnasImpresas")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadGanchos() As Integer()
        Get
            Return Me.CantidadGanchosField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.CantidadGanchosField, value) <> True) Then
                Me.CantidadGanchosField = value
                Me.RaisePropertyChanged("CantidadGanchos")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "CantidadGanchos" precedes this element because after "CantidadG" the "a" (0x61) sorts
    ''' before "r" (0x72).
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadGrafismosUsados() As Integer()
        Get
            Return Me.CantidadGrafismosUsadosField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.CantidadGrafismosUsadosField, value) <> True) Then
                Me.CantidadGrafismosUsadosField = value
                Me.RaisePropertyChanged("CantidadGrafismosUsados")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range is enforced. Any Integer is accepted, including 0 and negative values.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadPlantas() As Integer
        Get
            Return Me.CantidadPlantasField
        End Get
        Set(ByVal value As Integer)
            If (Me.CantidadPlantasField.Equals(value) <> True) Then
                ' Changing CantidadPlantas does not resize or clear any array member. Arrays sized
                ' for the old count stay exactly as they were.
                Me.CantidadPlantasField = value
                Me.RaisePropertyChanged("CantidadPlantas")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "CantidadPlantas" precedes this element since "l" sorts before "o" after "CantidadP".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadPosiciones() As Integer()
        Get
            Return Me.CantidadPosicionesField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.CantidadPosicionesField, value) <> True) Then
                Me.CantidadPosicionesField = value
                Me.RaisePropertyChanged("CantidadPosiciones")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The four Centro properties each raise their own notification. Assigning X and then Y
    ''' produces two separate PropertyChanged calls in that order, and in between the object holds
    ''' the new X with the old Y.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CentroXInferior() As Double()
        Get
            Return Me.CentroXInferiorField
        End Get
        Set(ByVal value() As Double)
            If (Object.ReferenceEquals(Me.CentroXInferiorField, value) <> True) Then
                Me.CentroXInferiorField = value
                Me.RaisePropertyChanged("CentroXInferior")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CentroXSuperior() As Double()
        Get
            Return Me.CentroXSuperiorField
        End Get
        Set(ByVal value() As Double)
            If (Object.ReferenceEquals(Me.CentroXSuperiorField, value) <> True) Then
                Me.CentroXSuperiorField = value
                Me.RaisePropertyChanged("CentroXSuperior")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CentroYInferior() As Double()
        Get
            Return Me.CentroYInferiorField
        End Get
        Set(ByVal value() As Double)
            If (Object.ReferenceEquals(Me.CentroYInferiorField, value) <> True) Then
                Me.CentroYInferiorField = value
                Me.RaisePropertyChanged("CentroYInferior")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CentroYSuperior() As Double()
        Get
            Return Me.CentroYSuperiorField
        End Get
        Set(ByVal value() As Double)
            If (Object.ReferenceEquals(Me.CentroYSuperiorField, value) <> True) Then
                Me.CentroYSuperiorField = value
                Me.RaisePropertyChanged("CentroYSuperior")
            End If
        End Set
    End Property

    ''' <summary>
    ''' First of the Columna members on the wire, since "ColumnaA" sorts before "ColumnaE". Its
    ''' Double elements accept any value the XML double form allows, including negatives.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaAlturaReal() As Double()()
        Get
            Return Me.ColumnaAlturaRealField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaAlturaRealField, value) <> True) Then
                Me.ColumnaAlturaRealField = value
                Me.RaisePropertyChanged("ColumnaAlturaReal")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEsquinaCantidad() As Integer()()
        Get
            Return Me.ColumnaEsquinaCantidadField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaEsquinaCantidadField, value) <> True) Then
                Me.ColumnaEsquinaCantidadField = value
                Me.RaisePropertyChanged("ColumnaEsquinaCantidad")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "ColumnaEsquinaDiametro" precedes "ColumnaEstriboDiametro" because "q" (0x71) sorts before
    ''' "t" (0x74).
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEsquinaDiametro() As Double()()
        Get
            Return Me.ColumnaEsquinaDiametroField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaEsquinaDiametroField, value) <> True) Then
                Me.ColumnaEsquinaDiametroField = value
                Me.RaisePropertyChanged("ColumnaEsquinaDiametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEstriboDiametro() As Double()()
        Get
            Return Me.ColumnaEstriboDiametroField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaEstriboDiametroField, value) <> True) Then
                Me.ColumnaEstriboDiametroField = value
                Me.RaisePropertyChanged("ColumnaEstriboDiametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEstriboSeparacion() As Integer()()
        Get
            Return Me.ColumnaEstriboSeparacionField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaEstriboSeparacionField, value) <> True) Then
                Me.ColumnaEstriboSeparacionField = value
                Me.RaisePropertyChanged("ColumnaEstriboSeparacion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from the CentroX arrays and ColumnaPtoFijoX. Setting one of these does not
    ''' update or notify for the others.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaExcelCentroX() As Double()()
        Get
            Return Me.ColumnaExcelCentroXField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaExcelCentroXField, value) <> True) Then
                Me.ColumnaExcelCentroXField = value
                Me.RaisePropertyChanged("ColumnaExcelCentroX")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaExcelCentroY() As Double()()
        Get
            Return Me.ColumnaExcelCentroYField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaExcelCentroYField, value) <> True) Then
                Me.ColumnaExcelCentroYField = value
                Me.RaisePropertyChanged("ColumnaExcelCentroY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "ColumnaLado1" sorts before "ColumnaLado1Cantidad" by the prefix rule, so this element leads
    ''' the three Lado1 members on the wire.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado1() As Integer()()
        Get
            Return Me.ColumnaLado1Field
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaLado1Field, value) <> True) Then
                Me.ColumnaLado1Field = value
                Me.RaisePropertyChanged("ColumnaLado1")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado1Cantidad() As Integer()()
        Get
            Return Me.ColumnaLado1CantidadField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaLado1CantidadField, value) <> True) Then
                Me.ColumnaLado1CantidadField = value
                Me.RaisePropertyChanged("ColumnaLado1Cantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado1Diametro() As Double()()
        Get
            Return Me.ColumnaLado1DiametroField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaLado1DiametroField, value) <> True) Then
                Me.ColumnaLado1DiametroField = value
                Me.RaisePropertyChanged("ColumnaLado1Diametro")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Lado2 members mirror the Lado1 members in type, but no code here keeps the two groups
    ''' the same shape.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado2() As Integer()()
        Get
            Return Me.ColumnaLado2Field
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaLado2Field, value) <> True) Then
                Me.ColumnaLado2Field = value
                Me.RaisePropertyChanged("ColumnaLado2")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado2Cantidad() As Integer()()
        Get
            Return Me.ColumnaLado2CantidadField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaLado2CantidadField, value) <> True) Then
                Me.ColumnaLado2CantidadField = value
                Me.RaisePropertyChanged("ColumnaLado2Cantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado2Diametro() As Double()()
        Get
            Return Me.ColumnaLado2DiametroField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaLado2DiametroField, value) <> True) Then
                Me.ColumnaLado2DiametroField = value
                Me.RaisePropertyChanged("ColumnaLado2Diametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaNivelInferior() As Double()()
        Get
            Return Me.ColumnaNivelInferiorField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaNivelInferiorField, value) <> True) Then
                Me.ColumnaNivelInferiorField = value
                Me.RaisePropertyChanged("ColumnaNivelInferior")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Jagged Double array like ColumnaNivelInferior. Nothing compares entries of the two arrays,
    ''' so any pair of values, in any order of size, is accepted.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaNivelSuperior() As Double()()
        Get
            Return Me.ColumnaNivelSuperiorField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.ColumnaNivelSuperiorField, value) <> True) Then
                Me.ColumnaNivelSuperiorField = value
                Me.RaisePropertyChanged("ColumnaNivelSuperior")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "ColumnaPtoFijo" precedes "ColumnaPtoFijoX" on the wire by the prefix rule, and "X" before
    ''' "Y" then orders the other two.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaPtoFijo() As Integer()
        Get
            Return Me.ColumnaPtoFijoField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaPtoFijoField, value) <> True) Then
                Me.ColumnaPtoFijoField = value
                Me.RaisePropertyChanged("ColumnaPtoFijo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaPtoFijoX() As Double()
        Get
            Return Me.ColumnaPtoFijoXField
        End Get
        Set(ByVal value() As Double)
            If (Object.ReferenceEquals(Me.ColumnaPtoFijoXField, value) <> True) Then
                Me.ColumnaPtoFijoXField = value
                Me.RaisePropertyChanged("ColumnaPtoFijoX")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaPtoFijoY() As Double()
        Get
            Return Me.ColumnaPtoFijoYField
        End Get
        Set(ByVal value() As Double)
            If (Object.ReferenceEquals(Me.ColumnaPtoFijoYField, value) <> True) Then
                Me.ColumnaPtoFijoYField = value
                Me.RaisePropertyChanged("ColumnaPtoFijoY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean array. "ColumnaSigue" precedes "ColumnaSuperior" because "i" (0x69) sorts before "u"
    ''' (0x75).
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaSigue() As Boolean()
        Get
            Return Me.ColumnaSigueField
        End Get
        Set(ByVal value() As Boolean)
            If (Object.ReferenceEquals(Me.ColumnaSigueField, value) <> True) Then
                Me.ColumnaSigueField = value
                Me.RaisePropertyChanged("ColumnaSigue")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "ColumnaSuperior" comes before "ColumnasArrancaSobre" because uppercase "S" (0x53) precedes
    ''' lowercase "s" (0x73), even though the plural name would come first in a case-insensitive
    ''' sort.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaSuperior() As Integer()
        Get
            Return Me.ColumnaSuperiorField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.ColumnaSuperiorField, value) <> True) Then
                Me.ColumnaSuperiorField = value
                Me.RaisePropertyChanged("ColumnaSuperior")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnasArrancaSobre() As String()
        Get
            Return Me.ColumnasArrancaSobreField
        End Get
        Set(ByVal value() As String)
            If (Object.ReferenceEquals(Me.ColumnasArrancaSobreField, value) <> True) Then
                Me.ColumnasArrancaSobreField = value
                Me.RaisePropertyChanged("ColumnasArrancaSobre")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each entry may be Nothing on the wire. A reader building text from these names must handle
    ''' Nothing entries as well as a Nothing array.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnasNombre() As String()
        Get
            Return Me.ColumnasNombreField
        End Get
        Set(ByVal value() As String)
            If (Object.ReferenceEquals(Me.ColumnasNombreField, value) <> True) Then
                Me.ColumnasNombreField = value
                Me.RaisePropertyChanged("ColumnasNombre")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Carried as a single String. Any formatting in it is left to the code that builds or reads
    ''' it.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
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

    ''' <summary>
    ''' Boolean defaulting to False. Listeners see PropertyChanged only on an actual flip, so
    ''' setting True twice raises the event once.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DensificarCabeza() As Boolean
        Get
            Return Me.DensificarCabezaField
        End Get
        Set(ByVal value As Boolean)
            If (Me.DensificarCabezaField.Equals(value) <> True) Then
                Me.DensificarCabezaField = value
                Me.RaisePropertyChanged("DensificarCabeza")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "DensificarCabeza" precedes "DiametrosAnclajeEmpalme" because after "D" the "e" sorts before
    ''' "i".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DiametrosAnclajeEmpalme() As Integer
        Get
            Return Me.DiametrosAnclajeEmpalmeField
        End Get
        Set(ByVal value As Integer)
            If (Me.DiametrosAnclajeEmpalmeField.Equals(value) <> True) Then
                Me.DiametrosAnclajeEmpalmeField = value
                Me.RaisePropertyChanged("DiametrosAnclajeEmpalme")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The two DistanciaArriostr members are independent Integers. Setting one leaves the other
    ''' unchanged, and both are sent even when one of them is 0.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DistanciaArriostrEnDiametros() As Integer
        Get
            Return Me.DistanciaArriostrEnDiametrosField
        End Get
        Set(ByVal value As Integer)
            If (Me.DistanciaArriostrEnDiametrosField.Equals(value) <> True) Then
                Me.DistanciaArriostrEnDiametrosField = value
                Me.RaisePropertyChanged("DistanciaArriostrEnDiametros")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "DistanciaArriostrEnDiametros" precedes this member because "D" (0x44) sorts before "M"
    ''' (0x4D).
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DistanciaArriostrEnMM() As Integer
        Get
            Return Me.DistanciaArriostrEnMMField
        End Get
        Set(ByVal value As Integer)
            If (Me.DistanciaArriostrEnMMField.Equals(value) <> True) Then
                Me.DistanciaArriostrEnMMField = value
                Me.RaisePropertyChanged("DistanciaArriostrEnMM")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared As Integer, not Boolean, so values other than 0 and 1 are accepted and sent
    ''' unchanged.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DoblarArmaduras() As Integer
        Get
            Return Me.DoblarArmadurasField
        End Get
        Set(ByVal value As Integer)
            If (Me.DoblarArmadurasField.Equals(value) <> True) Then
                Me.DoblarArmadurasField = value
                Me.RaisePropertyChanged("DoblarArmaduras")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "EstribadoPrincipalSoloPerimetral" precedes every "Estribo" member because after "Estrib"
    ''' the "a" sorts before "o".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribadoPrincipalSoloPerimetral() As Boolean
        Get
            Return Me.EstribadoPrincipalSoloPerimetralField
        End Get
        Set(ByVal value As Boolean)
            If (Me.EstribadoPrincipalSoloPerimetralField.Equals(value) <> True) Then
                Me.EstribadoPrincipalSoloPerimetralField = value
                Me.RaisePropertyChanged("EstribadoPrincipalSoloPerimetral")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboEnRombo() As Boolean
        Get
            Return Me.EstriboEnRomboField
        End Get
        Set(ByVal value As Boolean)
            If (Me.EstriboEnRomboField.Equals(value) <> True) Then
                Me.EstriboEnRomboField = value
                Me.RaisePropertyChanged("EstriboEnRombo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' EstriboEnRomboLadoMayorMaximo and EstriboEnRomboLadoMenorMinimo are never compared here. For
    ''' example, 100 here with 300 in the other is stored and sent as given.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboEnRomboLadoMayorMaximo() As Integer
        Get
            Return Me.EstriboEnRomboLadoMayorMaximoField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstriboEnRomboLadoMayorMaximoField.Equals(value) <> True) Then
                Me.EstriboEnRomboLadoMayorMaximoField = value
                Me.RaisePropertyChanged("EstriboEnRomboLadoMayorMaximo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboEnRomboLadoMenorMinimo() As Integer
        Get
            Return Me.EstriboEnRomboLadoMenorMinimoField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstriboEnRomboLadoMenorMinimoField.Equals(value) <> True) Then
                Me.EstriboEnRomboLadoMenorMinimoField = value
                Me.RaisePropertyChanged("EstriboEnRomboLadoMenorMinimo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The lowercase "r" in this name is part of the element name. Ordinally "R" (0x52) sorts
    ''' before "r" (0x72), so this element comes after EstriboEnRomboLadoMenorMinimo on the wire.
    ''' Changing its case changes the wire name.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboEnromboRelacionMaximaLados() As Double
        Get
            Return Me.EstriboEnromboRelacionMaximaLadosField
        End Get
        Set(ByVal value As Double)
            ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so switching
            ' between those values raises no event. There is no tolerance: replacing 0.3 with 0.1
            ' + 0.2 does raise one, because the two differ in the last bit.
            If (Me.EstriboEnromboRelacionMaximaLadosField.Equals(value) <> True) Then
                Me.EstriboEnromboRelacionMaximaLadosField = value
                Me.RaisePropertyChanged("EstriboEnromboRelacionMaximaLados")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The "EstriboS" members sort before the "Estribos" members because uppercase "S" precedes
    ''' lowercase "s", matching the declaration order here.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboSecundarioCerradoPermitido() As Boolean
        Get
            Return Me.EstriboSecundarioCerradoPermitidoField
        End Get
        Set(ByVal value As Boolean)
            If (Me.EstriboSecundarioCerradoPermitidoField.Equals(value) <> True) Then
                Me.EstriboSecundarioCerradoPermitidoField = value
                Me.RaisePropertyChanged("EstriboSecundarioCerradoPermitido")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboSecundarioDimensionMinima() As Integer
        Get
            Return Me.EstriboSecundarioDimensionMinimaField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstriboSecundarioDimensionMinimaField.Equals(value) <> True) Then
                Me.EstriboSecundarioDimensionMinimaField = value
                Me.RaisePropertyChanged("EstriboSecundarioDimensionMinima")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboSecundarioMaximoBarras() As Integer
        Get
            Return Me.EstriboSecundarioMaximoBarrasField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstriboSecundarioMaximoBarrasField.Equals(value) <> True) Then
                Me.EstriboSecundarioMaximoBarrasField = value
                Me.RaisePropertyChanged("EstriboSecundarioMaximoBarras")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The length and meaning of the entries are not fixed here. A missing element leaves Nothing,
    ''' not an empty array, so test for Nothing before reading Length.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosDistribucionCabeza() As Integer()
        Get
            Return Me.EstribosDistribucionCabezaField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.EstribosDistribucionCabezaField, value) <> True) Then
                Me.EstribosDistribucionCabezaField = value
                Me.RaisePropertyChanged("EstribosDistribucionCabeza")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosDistribucionMedio() As Integer()
        Get
            Return Me.EstribosDistribucionMedioField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.EstribosDistribucionMedioField, value) <> True) Then
                Me.EstribosDistribucionMedioField = value
                Me.RaisePropertyChanged("EstribosDistribucionMedio")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosDistribucionPie() As Integer()
        Get
            Return Me.EstribosDistribucionPieField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.EstribosDistribucionPieField, value) <> True) Then
                Me.EstribosDistribucionPieField = value
                Me.RaisePropertyChanged("EstribosDistribucionPie")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "EstribosSolapadosLadoMaximoEstribo" precedes "EstribosSolapadosLadoMayorMaximo" because in
    ''' "Max" versus "May" the "x" (0x78) sorts before "y" (0x79).
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosLadoMaximoEstribo() As Integer
        Get
            Return Me.EstribosSolapadosLadoMaximoEstriboField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstribosSolapadosLadoMaximoEstriboField.Equals(value) <> True) Then
                Me.EstribosSolapadosLadoMaximoEstriboField = value
                Me.RaisePropertyChanged("EstribosSolapadosLadoMaximoEstribo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "LadoMayorMaximo" precedes "LadoMayorMinimo" because "a" sorts before "i". The two values
    ''' are not checked against each other.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosLadoMayorMaximo() As Integer
        Get
            Return Me.EstribosSolapadosLadoMayorMaximoField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstribosSolapadosLadoMayorMaximoField.Equals(value) <> True) Then
                Me.EstribosSolapadosLadoMayorMaximoField = value
                Me.RaisePropertyChanged("EstribosSolapadosLadoMayorMaximo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosLadoMayorMinimo() As Integer
        Get
            Return Me.EstribosSolapadosLadoMayorMinimoField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstribosSolapadosLadoMayorMinimoField.Equals(value) <> True) Then
                Me.EstribosSolapadosLadoMayorMinimoField = value
                Me.RaisePropertyChanged("EstribosSolapadosLadoMayorMinimo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double between Integer neighbours. Its setter uses Double.Equals with the same NaN and
    ''' signed-zero behavior described for EstriboEnromboRelacionMaximaLados.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosRelacionMinimaLados() As Double
        Get
            Return Me.EstribosSolapadosRelacionMinimaLadosField
        End Get
        Set(ByVal value As Double)
            If (Me.EstribosSolapadosRelacionMinimaLadosField.Equals(value) <> True) Then
                Me.EstribosSolapadosRelacionMinimaLadosField = value
                Me.RaisePropertyChanged("EstribosSolapadosRelacionMinimaLados")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "SolapeMaximo" precedes "SolapeMaximoPorcentual" by the prefix rule, and both precede
    ''' "SolapeMinimo" because "a" sorts before "i".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosSolapeMaximo() As Integer
        Get
            Return Me.EstribosSolapadosSolapeMaximoField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstribosSolapadosSolapeMaximoField.Equals(value) <> True) Then
                Me.EstribosSolapadosSolapeMaximoField = value
                Me.RaisePropertyChanged("EstribosSolapadosSolapeMaximo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double, unlike the Integer SolapeMaximo. No range such as 0 to 100 is enforced, so 150.0 or
    ''' -1.0 is accepted.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosSolapeMaximoPorcentual() As Double
        Get
            Return Me.EstribosSolapadosSolapeMaximoPorcentualField
        End Get
        Set(ByVal value As Double)
            If (Me.EstribosSolapadosSolapeMaximoPorcentualField.Equals(value) <> True) Then
                Me.EstribosSolapadosSolapeMaximoPorcentualField = value
                Me.RaisePropertyChanged("EstribosSolapadosSolapeMaximoPorcentual")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosSolapeMinimo() As Integer
        Get
            Return Me.EstribosSolapadosSolapeMinimoField
        End Get
        Set(ByVal value As Integer)
            If (Me.EstribosSolapadosSolapeMinimoField.Equals(value) <> True) Then
                Me.EstribosSolapadosSolapeMinimoField = value
                Me.RaisePropertyChanged("EstribosSolapadosSolapeMinimo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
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

    ''' <summary>
    ''' Boolean defaulting to False. A message lacking this element leaves False, the same as an
    ''' explicit False.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property GlobalZUp() As Boolean
        Get
            Return Me.GlobalZUpField
        End Get
        Set(ByVal value As Boolean)
            If (Me.GlobalZUpField.Equals(value) <> True) Then
                Me.GlobalZUpField = value
                Me.RaisePropertyChanged("GlobalZUp")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LongitudGanchosBarras() As Integer
        Get
            Return Me.LongitudGanchosBarrasField
        End Get
        Set(ByVal value As Integer)
            If (Me.LongitudGanchosBarrasField.Equals(value) <> True) Then
                Me.LongitudGanchosBarrasField = value
                Me.RaisePropertyChanged("LongitudGanchosBarras")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LongitudGanchosEstribos() As Integer
        Get
            Return Me.LongitudGanchosEstribosField
        End Get
        Set(ByVal value As Integer)
            If (Me.LongitudGanchosEstribosField.Equals(value) <> True) Then
                Me.LongitudGanchosEstribosField = value
                Me.RaisePropertyChanged("LongitudGanchosEstribos")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Nothing after a non-Nothing value raises PropertyChanged. Setting Nothing again
    ''' raises nothing, since both references are then Nothing.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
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

    ''' <summary>
    ''' Not checked against CantidadPlantas. A value beyond the floor count, or a negative one, is
    ''' stored and sent unchanged.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PlantaActual() As Integer
        Get
            Return Me.PlantaActualField
        End Get
        Set(ByVal value As Integer)
            If (Me.PlantaActualField.Equals(value) <> True) Then
                ' Raises only its own event. It does not select, load or clear any other member of
                ' this class.
                Me.PlantaActualField = value
                Me.RaisePropertyChanged("PlantaActual")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of PlantaActual. Changing the index does not update this name, and no
    ''' notification links the two.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PlantaNombre() As String
        Get
            Return Me.PlantaNombreField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.PlantaNombreField, value) <> True) Then
                Me.PlantaNombreField = value
                Me.RaisePropertyChanged("PlantaNombre")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Posicion jagged member holds its own outer and inner lengths. Nothing here ensures that
    ''' PosicionCantidad(i)(j) and PosicionDiametro(i)(j) both exist.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionCantidad() As Integer()()
        Get
            Return Me.PosicionCantidadField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionCantidadField, value) <> True) Then
                Me.PosicionCantidadField = value
                Me.RaisePropertyChanged("PosicionCantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionDiametro() As Double()()
        Get
            Return Me.PosicionDiametroField
        End Get
        Set(ByVal value()() As Double)
            If (Object.ReferenceEquals(Me.PosicionDiametroField, value) <> True) Then
                Me.PosicionDiametroField = value
                Me.RaisePropertyChanged("PosicionDiametro")
            End If
        End Set
    End Property

    ''' <summary>
    ''' On the wire "PosicionEstribosModulo" comes before "PosicionEstribosPrimeraBarra", which
    ''' comes before "PosicionEstribosSolapeOSeparacion", because "M" &lt; "P" &lt; "S".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionEstribosModulo() As Integer()()
        Get
            Return Me.PosicionEstribosModuloField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionEstribosModuloField, value) <> True) Then
                Me.PosicionEstribosModuloField = value
                Me.RaisePropertyChanged("PosicionEstribosModulo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionEstribosPrimeraBarra() As Integer()()
        Get
            Return Me.PosicionEstribosPrimeraBarraField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionEstribosPrimeraBarraField, value) <> True) Then
                Me.PosicionEstribosPrimeraBarraField = value
                Me.RaisePropertyChanged("PosicionEstribosPrimeraBarra")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionEstribosSolapeOSeparacion() As Integer()()
        Get
            Return Me.PosicionEstribosSolapeOSeparacionField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionEstribosSolapeOSeparacionField, value) <> True) Then
                Me.PosicionEstribosSolapeOSeparacionField = value
                Me.RaisePropertyChanged("PosicionEstribosSolapeOSeparacion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This array has three jagged levels, and any level may be Nothing or ragged independently. A
    ''' single Nothing at the middle level is legal and must be checked before indexing the
    ''' innermost arrays.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionLargos() As Integer()()()
        Get
            ' Returns the outermost array. Edits at any of its three levels change this object's
            ' state without notification.
            Return Me.PosicionLargosField
        End Get
        Set(ByVal value()()() As Integer)
            ' Only the outermost reference is compared, so replacing a middle-level array inside
            ' the current value never raises an event.
            If (Object.ReferenceEquals(Me.PosicionLargosField, value) <> True) Then
                Me.PosicionLargosField = value
                Me.RaisePropertyChanged("PosicionLargos")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionRepeticiones() As Integer()()
        Get
            Return Me.PosicionRepeticionesField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionRepeticionesField, value) <> True) Then
                Me.PosicionRepeticionesField = value
                Me.RaisePropertyChanged("PosicionRepeticiones")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionSeparacion() As Integer()()
        Get
            Return Me.PosicionSeparacionField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionSeparacionField, value) <> True) Then
                Me.PosicionSeparacionField = value
                Me.RaisePropertyChanged("PosicionSeparacion")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionTipoBarra() As Integer()()
        Get
            Return Me.PosicionTipoBarraField
        End Get
        Set(ByVal value()() As Integer)
            If (Object.ReferenceEquals(Me.PosicionTipoBarraField, value) <> True) Then
                Me.PosicionTipoBarraField = value
                Me.RaisePropertyChanged("PosicionTipoBarra")
            End If
        End Set
    End Property

    ''' <summary>
    ''' "PosicionTipoBarra" precedes this element because "o" sorts before "r" after "P". This
    ''' element in turn precedes "ProyectoId" because "i" sorts before "o".
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PrimeraPosicionEstribos() As Integer()
        Get
            Return Me.PrimeraPosicionEstribosField
        End Get
        Set(ByVal value() As Integer)
            If (Object.ReferenceEquals(Me.PrimeraPosicionEstribosField, value) <> True) Then
                Me.PrimeraPosicionEstribosField = value
                Me.RaisePropertyChanged("PrimeraPosicionEstribos")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Long compares by value like the other scalars. A message without this element leaves 0,
    ''' which is indistinguishable here from an explicit 0.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ProyectoId() As Long
        Get
            Return Me.ProyectoIdField
        End Get
        Set(ByVal value As Long)
            ' Long.Equals compares all 64 bits, so 4294967296 and 0 count as different even though
            ' their low 32 bits match.
            If (Me.ProyectoIdField.Equals(value) <> True) Then
                Me.ProyectoIdField = value
                Me.RaisePropertyChanged("ProyectoId")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Recubrimiento() As Double
        Get
            Return Me.RecubrimientoField
        End Get
        Set(ByVal value As Double)
            ' The same Double.Equals rules apply here: NaN to NaN and 0.0 to -0.0 raise nothing,
            ' and there is no tolerance for near-equal values.
            If (Me.RecubrimientoField.Equals(value) <> True) Then
                Me.RecubrimientoField = value
                Me.RaisePropertyChanged("Recubrimiento")
            End If
        End Set
    End Property

    ''' <summary>
    ''' ValorRedondeoBarras and ValorRedondeoEstribos are independent Integers. A value of 0 is
    ''' accepted and cannot be told apart from a missing element.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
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

    ''' <summary>
    ''' Last member on the wire, since "V" sorts after every other first letter used by the members
    ''' here.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ValorRedondeoEstribos() As Integer
        Get
            Return Me.ValorRedondeoEstribosField
        End Get
        Set(ByVal value As Integer)
            ' Setting the same value raises nothing. A changed value raises one event named
            ' "ValorRedondeoEstribos", and then the setter returns to the caller.
            If (Me.ValorRedondeoEstribosField.Equals(value) <> True) Then
                Me.ValorRedondeoEstribosField = value
                Me.RaisePropertyChanged("ValorRedondeoEstribos")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised synchronously from the setters on whatever thread called them. Nothing here switches
    ''' to a UI thread, so Windows Forms handlers reached from a worker thread run off the control's
    ''' thread.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected, so derived classes can notify for their own members. The string passed must match
    ''' the property name exactly, including case, or bound listeners watching that property will
    ''' not react.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent does nothing when no handler is attached, so no Nothing check is needed.
        ' Handlers run one after another before the setter returns.
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class
End Namespace
