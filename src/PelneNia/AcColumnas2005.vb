Imports System.Runtime.Serialization

Namespace PelneNia
    
    ''' <summary>
    ''' Data contract exchanged with the remote calculation service. The wire element is chosen by
    ''' the explicit Name and Namespace arguments, not by the VB class name or its namespace.
    ''' Renaming the class leaves messages unchanged, but editing either argument makes this side
    ''' and the service stop recognising each other. Every property below follows one pattern: a
    ''' private backing field, a getter that returns it, and a setter that stores a new value and
    ''' raises PropertyChanged only when it counts as different.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    <System.Runtime.Serialization.DataContractAttribute(Name:="AcColumnas2005", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcColumnas2005
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any members that arrived from the service but have no matching property here, so
        ''' they are written back unchanged when this object is sent again. That lets the service's
        ''' schema gain members without breaking this side. NonSerialized keeps it out of the
        ''' field-based formatter, so a copy made that way loses those extra members.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField is read only by the field-based formatter that SerializableAttribute opts
        ''' into. A stream that lacks this field still deserializes, and the field keeps its default
        ''' instead of the read throwing. The contract serializer ignores this attribute and follows
        ''' the DataMember settings on the matching property, so a missing value is tolerated on
        ''' both paths. Every field below carries the attribute for the same reason. Removing it
        ''' from one field would make field-based streams that lack that field fail to read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraInferiorDibujoX1Field()() As Double
        
        ''' <summary>
        ''' This field is linked to the X1 field above only by its name. Row i here and row i there
        ''' may differ in length, for example {{1.5, 2.5}} against {{1.5}}, and no setter or
        ''' serializer step compares them. Code that walks both rows together to build points has to
        ''' bound its loop by the shorter row. In the example, index 1 of the second array throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraInferiorDibujoY1Field()() As Double
        
        ''' <summary>
        ''' The array is jagged, so every row is a separate array object. New Integer(2)() {} gives
        ''' an outer array of three rows that are all Nothing until each one is assigned. A row can
        ''' therefore be Nothing even when the outer array is not, and the serializer sends such a
        ''' row as a nil element in the middle of the list.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraInferiorPosicionField()() As Integer
        
        ''' <summary>
        ''' The element type is part of the contract. An incoming xs:int text outside the 32-bit
        ''' range, such as 3000000000, cannot be read into an Integer. Reading the whole message
        ''' then fails, not just this member, so widening a type has to happen on both ends
        ''' together.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraLado1ConGanchoField()() As Integer
        
        ''' <summary>
        ''' This field is set through its own property, apart from the Lado1 field above. A caller
        ''' updating both raises two separate PropertyChanged notifications, one per property name,
        ''' in the order its setter calls run. A listener that reacts to the first notification
        ''' still sees the old Lado2 array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraLado2ConGanchoField()() As Integer
        
        ''' <summary>
        ''' The field starts as Nothing, not as an empty jagged array, so reading .Length on a fresh
        ''' instance throws NullReferenceException. Test for Nothing before asking how many rows
        ''' there are. After a message is read it can still be Nothing if the service sent nil.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraSuperiorBotellaDeField()() As Integer
        
        ''' <summary>
        ''' Double values are written with round-trip formatting, so a coordinate such as 0.1
        ''' arrives with the same bits it left with. No rounding to a fixed number of decimals
        ''' happens in this class or in the serializer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraSuperiorDibujoX1Field()() As Double
        
        ''' <summary>
        ''' Together with the X1 field above, this stores coordinates as two parallel arrays rather
        ''' than as pairs. Code that sorts, filters or removes rows in one has to apply the same
        ''' change to the other, because nothing here keeps matching rows together.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraSuperiorDibujoY1Field()() As Double
        
        ''' <summary>
        ''' Rows made with New Boolean(n) {} start with every element False. An element the filling
        ''' code never touched therefore looks the same as an explicit False, both on this side and
        ''' after the trip to the service.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraSuperiorFueraSeccionInferiorField()() As Boolean
        
        ''' <summary>
        ''' The same shape rules apply as for the lower position field: both levels may be Nothing
        ''' after a message is read. Nothing matches its row count to the DibujoX1 or DibujoY1
        ''' arrays of the upper side.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraSuperiorPosicionField()() As Integer
        
        ''' <summary>
        ''' This field and the Lado2 field below are separate Boolean()() arrays. A row in one gives
        ''' no promise that the matching row exists in the other. A True at some index in one says
        ''' nothing about the same index in the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasLado1ArriostradasField()() As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarrasLado2ArriostradasField()() As Boolean
        
        ''' <summary>
        ''' String fields start as Nothing, not as an empty string. Readers must handle Nothing
        ''' whenever the service omits the element or sends it as nil.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        ''' <summary>
        ''' The text is stored and sent as it is. This class never opens, checks or normalises it,
        ''' so a path that does not exist, or an empty string, travels to the service unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CYPEDataFileNameField As String
        
        ''' <summary>
        ''' No setter ties this array's length to the upper counterpart below. Lengths of 4 here and
        ''' 2 there are stored and sent exactly as given, and either array may be Nothing while the
        ''' other is filled.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasInferiorField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasSuperiorField() As Integer
        
        ''' <summary>
        ''' CantidadColumnas and CantidadPlantas are plain counts. Nothing here keeps them equal to
        ''' the lengths of the per-column or per-storey arrays, so code indexing by these counts has
        ''' to check the array bounds itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadColumnasField As Integer
        
        ''' <summary>
        ''' The default is 0. Nothing compares this value with CantidadColumnasField, so a value
        ''' larger than that count, or a negative one, is accepted and sent unchanged. A reader that
        ''' uses both values has to decide how to treat the excess.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadColumnasImpresasField As Integer
        
        ''' <summary>
        ''' These are Integer counts with no lower bound: -1 is stored and sent like any other
        ''' element. An element of 0 cannot be told apart from one the filling code never set,
        ''' because New Integer(n) {} starts every element at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadGanchosField() As Integer
        
        ''' <summary>
        ''' The class counts nothing itself. The array holds whatever the last assignment or
        ''' incoming message put there, and it stays Nothing until one of them does. No method here
        ''' recomputes it from the other arrays.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadGrafismosUsadosField() As Integer
        
        ''' <summary>
        ''' A loop such as For i = 0 To CantidadPlantas - 1 runs no iterations while this is 0. It
        ''' also runs none when the value is negative, since the end bound then lies below the
        ''' start. No setter rejects negatives, so such a loop quietly treats -3 like 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadPlantasField As Integer
        
        ''' <summary>
        ''' Nothing links these values to the row lengths of the Posicion jagged arrays. A value of
        ''' 5 here beside a row of 3 in PosicionCantidadField is stored without complaint. A reader
        ''' indexing that row with 3 or 4 gets IndexOutOfRangeException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadPosicionesField() As Integer
        
        ''' <summary>
        ''' The four Centro arrays are separate single arrays. They can differ in length, or one can
        ''' be Nothing while the others are filled; no setter compares them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CentroXInferiorField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CentroXSuperiorField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CentroYInferiorField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CentroYSuperiorField() As Double
        
        ''' <summary>
        ''' Double elements may hold NaN or infinity. The serializer writes them as NaN, INF and
        ''' -INF and reads those forms back, so such values travel in both directions instead of
        ''' failing the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaAlturaRealField()() As Double
        
        ''' <summary>
        ''' Integer counts here and Double diameters in the next field line up by index only by
        ''' convention. They are set and sent separately, and either may be Nothing while the other
        ''' is filled. A reader combining them has to check both before indexing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEsquinaCantidadField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEsquinaDiametroField()() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEstriboDiametroField()() As Double
        
        ''' <summary>
        ''' The elements are Integers, so a computed Double has to be converted before it is stored.
        ''' CInt rounds to the nearest value with ties to even: CInt(12.7) gives 13, CInt(12.5)
        ''' gives 12 and CInt(13.5) gives 14. This matters whenever these values are derived from
        ''' Doubles rather than typed in.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEstriboSeparacionField()() As Integer
        
        ''' <summary>
        ''' This X/Y pair is kept apart from the four Centro arrays above. Assigning one pair never
        ''' updates, clears or checks the other, so the two sets of coordinates can disagree, and
        ''' both are sent as they stand.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaExcelCentroXField()() As Double
        
        ''' <summary>
        ''' This is the Y counterpart of the field above. The two may differ in shape, and a row can
        ''' be Nothing in one while it is filled in the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaExcelCentroYField()() As Double
        
        ''' <summary>
        ''' ColumnaLado1, ColumnaLado1Cantidad and ColumnaLado1Diametro are independent jagged
        ''' arrays, and so are the Lado2 trio below. A caller that changes the shape of one has to
        ''' reshape the others, because the setters accept each array alone.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1Field()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1CantidadField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1DiametroField()() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2Field()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2CantidadField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2DiametroField()() As Double
        
        ''' <summary>
        ''' No check compares each value here with the matching value in ColumnaNivelSuperiorField.
        ''' Any pairing, including Nothing rows on either side or rows of different lengths, is
        ''' stored exactly as assigned and sent as two unrelated elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaNivelInferiorField()() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaNivelSuperiorField()() As Double
        
        ''' <summary>
        ''' ColumnaPtoFijo, ColumnaPtoFijoX and ColumnaPtoFijoY are stored and sent independently.
        ''' Matching lengths is the caller's job.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaPtoFijoField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaPtoFijoXField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaPtoFijoYField() As Double
        
        ''' <summary>
        ''' This is a flat Boolean array. When it is shorter than another array indexed the same
        ''' way, the missing positions have no value at all rather than False. Indexing them throws
        ''' IndexOutOfRangeException instead of returning a default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaSigueField() As Boolean
        
        ''' <summary>
        ''' The array holds one Integer per entry. Arrays created with New start at 0, so a 0 here
        ''' may be a real value or one never filled. This class adds no marker to tell the two
        ''' apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaSuperiorField() As Integer
        
        ''' <summary>
        ''' Each element can be Nothing by itself. The serializer writes such an element as nil, so
        ''' {"A", Nothing} comes back with Nothing at index 1 rather than an empty string. String
        ''' methods called on that element throw.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnasArrancaSobreField() As String
        
        ''' <summary>
        ''' Duplicate entries are accepted. Nothing keeps the names unique, so a search by name
        ''' finds whichever match it reaches first. Two entries sharing one name cannot be told
        ''' apart by that name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnasNombreField() As String
        
        ''' <summary>
        ''' The value is kept as one String. Any structure inside the text is neither parsed nor
        ''' validated by this class; it is passed through exactly as received or assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        ''' <summary>
        ''' The default is False, and an absent element also leaves False. A reader therefore cannot
        ''' tell an explicit False from an omitted value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DensificarCabezaField As Boolean
        
        ''' <summary>
        ''' This is a plain Integer with default 0. No range is enforced, so 0 and negative values
        ''' are stored and sent like any other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosAnclajeEmpalmeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DistanciaArriostrEnDiametrosField As Integer
        
        ''' <summary>
        ''' This field is independent of DistanciaArriostrEnDiametrosField above. Setting one
        ''' neither derives nor clears the other, so both may hold non-zero values at the same time,
        ''' and a reader must decide which one to use.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DistanciaArriostrEnMMField As Integer
        
        ''' <summary>
        ''' Any Integer passes here, since no enumeration restricts the value. 0 is both the default
        ''' and an ordinary value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoblarArmadurasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribadoPrincipalSoloPerimetralField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnRomboField As Boolean
        
        ''' <summary>
        ''' This value is not compared with EstriboEnRomboLadoMenorMinimoField below. A maximum
        ''' smaller than that minimum, such as 200 against 300, is accepted by both setters.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnRomboLadoMayorMaximoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnRomboLadoMenorMinimoField As Integer
        
        ''' <summary>
        ''' The default is 0.0. The contract serializer takes the wire name from the property, while
        ''' the field-based formatter uses this field's own name. Renaming the field alone therefore
        ''' changes only that second format and leaves the service messages as they are.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnromboRelacionMaximaLadosField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboSecundarioCerradoPermitidoField As Boolean
        
        ''' <summary>
        ''' EstriboSecundarioDimensionMinimaField and EstriboSecundarioMaximoBarrasField below are
        ''' independent Integers. Neither is checked against the other or against any array, and
        ''' both default to 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboSecundarioDimensionMinimaField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboSecundarioMaximoBarrasField As Integer
        
        ''' <summary>
        ''' The three EstribosDistribucion arrays are accepted in any length, including empty or
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosDistribucionCabezaField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosDistribucionMedioField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosDistribucionPieField() As Integer
        
        ''' <summary>
        ''' This field is kept apart from the LadoMayor bounds that follow. A change here does not
        ''' adjust them and raises only its own notification.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosLadoMaximoEstriboField As Integer
        
        ''' <summary>
        ''' With EstribosSolapadosLadoMayorMinimoField below, this field forms a range that nothing
        ''' checks. A maximum of 300 with a minimum of 500 is accepted just as the reverse is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosLadoMayorMaximoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosLadoMayorMinimoField As Integer
        
        ''' <summary>
        ''' The default is 0.0, like the other Double settings. A ratio of 0 is not rejected, so
        ''' code that divides by this value gets Infinity while it holds the 0.0 of a new instance.
        ''' For 0 / 0 it gets NaN.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosRelacionMinimaLadosField As Double
        
        ''' <summary>
        ''' The same holds for the Solape bounds: EstribosSolapadosSolapeMinimoField is never
        ''' compared with this maximum. The percentage field between them is not derived from either
        ''' one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosSolapeMaximoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosSolapeMaximoPorcentualField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosSolapeMinimoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcelDataFileNameField As String
        
        ''' <summary>
        ''' This is a Boolean with default False. The class never reads it to flip or reorder any
        ''' coordinate array; it is only stored and sent. The coordinate arrays keep whatever
        ''' orientation the filling code gave them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GlobalZUpField As Boolean
        
        ''' <summary>
        ''' LongitudGanchosBarrasField and LongitudGanchosEstribosField below are independent
        ''' Integers. Neither setter looks at the other, both start at 0, and neither rejects
        ''' negative lengths.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LongitudGanchosBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LongitudGanchosEstribosField As Integer
        
        ''' <summary>
        ''' The field is Nothing after construction. Within this class only the property setter and
        ''' the serializer write it, and no method here fills it when something goes wrong. It holds
        ''' text only if the service or a caller put some there.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        ''' <summary>
        ''' This value is not bounded by CantidadPlantasField. A value of 5 while CantidadPlantas is
        ''' 3 is stored as is, and so is a negative value, so using it as an index needs a bounds
        ''' check first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PlantaActualField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PlantaNombreField As String
        
        ''' <summary>
        ''' The Posicion fields are independent jagged arrays. A row count or row length in one says
        ''' nothing about the others unless the code that fills them keeps them aligned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionCantidadField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionDiametroField()() As Double
        
        ''' <summary>
        ''' The default is Nothing. On the wire an empty row is written as an empty element and
        ''' reads back as a zero-length array. A Nothing row reads back as Nothing, so readers must
        ''' handle both forms.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionEstribosModuloField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionEstribosPrimeraBarraField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionEstribosSolapeOSeparacionField()() As Integer
        
        ''' <summary>
        ''' Three levels of nesting. Any level can be Nothing, so a reader has to check each level
        ''' before indexing into the next.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionLargosField()()() As Integer
        
        ''' <summary>
        ''' Values here are not applied to any other array. A 3 does not make the class copy or
        ''' expand rows; it is simply stored and sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionRepeticionesField()() As Integer
        
        ''' <summary>
        ''' These Integer rows have no sign or range check. A negative element is stored and sent
        ''' like a positive one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionSeparacionField()() As Integer
        
        ''' <summary>
        ''' The Integer codes here have no meaning defined in this class. Any value, including one
        ''' no reader recognises, is stored and sent without checking.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionTipoBarraField()() As Integer
        
        ''' <summary>
        ''' This flat array's length is independent of the jagged Posicion arrays and of
        ''' CantidadPosicionesField. It may be longer, shorter or Nothing, and no setter compares
        ''' them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrimeraPosicionEstribosField() As Integer
        
        ''' <summary>
        ''' A 64-bit integer on both ends. Narrowing this to Integer would make reading fail for any
        ''' identifier above 2,147,483,647.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        ''' <summary>
        ''' This is a Double with default 0.0. No unit conversion or rounding happens here, so the
        ''' value sent is bit for bit the value assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubrimientoField As Double
        
        ''' <summary>
        ''' ValorRedondeoBarrasField and ValorRedondeoEstribosField below are only stored. Nothing
        ''' in this class applies either value to any array, and no setter rejects 0 or negatives.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorRedondeoBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorRedondeoEstribosField As Integer
        
        ''' <summary>
        ''' Hidden from designer property grids because it is serializer plumbing, not user data.
        ''' The serializer reads and writes through this property to carry unknown members.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The field is Nothing on an instance made with New until something assigns this
                ' property. Sending such an instance carries no unknown members.
                Return Me.extensionDataField
            End Get
            Set
                ' Stored with no change test and no notification, unlike the data members, since
                ' nothing binds to this value.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the property name is the XML element name, so renaming a property
        ''' changes the wire format. With no Order given, members are written in ordinal name order,
        ''' whatever order they appear in this file. IsRequired is false, so an element missing from
        ''' a message leaves the field at its default instead of failing. EmitDefaultValue is true,
        ''' so Nothing and zero values are still written, with Nothing sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraInferiorDibujoX1() As Double()()
            Get
                ' Hands back the stored array itself, not a copy. Writing into its elements
                ' changes this object without raising PropertyChanged.
                Return Me.BarraInferiorDibujoX1Field
            End Get
            Set
                ' Compares identity, not contents. For example, with {1.0, 2.0} stored, assigning
                ' a separate array holding {1.0, 2.0} raises the event, while assigning Nothing
                ' over Nothing does not. Editing elements and then assigning the same instance
                ' back also raises nothing. To notify listeners of element changes, assign a new
                ' array.
                If (Object.ReferenceEquals(Me.BarraInferiorDibujoX1Field, value) <> true) Then
                    ' The field is overwritten before any handler runs. A handler has no way to
                    ' veto or undo the assignment through this event; only a further set can
                    ' change it back.
                    Me.BarraInferiorDibujoX1Field = value
                    ' Raised only after the field is written, so a handler that reads the property
                    ' sees the new value.
                    Me.RaisePropertyChanged("BarraInferiorDibujoX1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraInferiorDibujoY1() As Double()()
            Get
                ' On a new instance this returns Nothing. For Each over Nothing throws
                ' NullReferenceException, so a caller looping over rows has to test the value
                ' first.
                Return Me.BarraInferiorDibujoY1Field
            End Get
            Set
                ' No lock surrounds the test, the store and the event. Two threads assigning
                ' different arrays at once can both raise PropertyChanged, and the field keeps
                ' whichever store ran last.
                If (Object.ReferenceEquals(Me.BarraInferiorDibujoY1Field, value) <> true) Then
                    Me.BarraInferiorDibujoY1Field = value
                    Me.RaisePropertyChanged("BarraInferiorDibujoY1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraInferiorPosicion() As Integer()()
            Get
                Return Me.BarraInferiorPosicionField
            End Get
            Set
                ' Assigning Nothing over a filled array counts as a change. The field becomes
                ' Nothing, the event is raised, and every later read of the getter returns Nothing
                ' until a new array is assigned.
                If (Object.ReferenceEquals(Me.BarraInferiorPosicionField, value) <> true) Then
                    Me.BarraInferiorPosicionField = value
                    Me.RaisePropertyChanged("BarraInferiorPosicion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraLado1ConGancho() As Integer()()
            Get
                ' The returned reference can be assigned to another instance's property. Both
                ' objects then share one array, so an element edit made through either one shows
                ' in both, with no event on either.
                Return Me.BarraLado1ConGanchoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraLado1ConGanchoField, value) <> true) Then
                    Me.BarraLado1ConGanchoField = value
                    ' A handler that assigns a different array to this same property runs the
                    ' setter again before this call returns, which raises a nested event. The
                    ' outer call then finishes with the handler's array in place.
                    Me.RaisePropertyChanged("BarraLado1ConGancho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraLado2ConGancho() As Integer()()
            Get
                Return Me.BarraLado2ConGanchoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraLado2ConGanchoField, value) <> true) Then
                    Me.BarraLado2ConGanchoField = value
                    Me.RaisePropertyChanged("BarraLado2ConGancho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraSuperiorBotellaDe() As Integer()()
            Get
                Return Me.BarraSuperiorBotellaDeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraSuperiorBotellaDeField, value) <> true) Then
                    Me.BarraSuperiorBotellaDeField = value
                    ' Handlers receive this instance as the sender. One handler attached to
                    ' several objects can tell them apart through that argument.
                    Me.RaisePropertyChanged("BarraSuperiorBotellaDe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraSuperiorDibujoX1() As Double()()
            Get
                Return Me.BarraSuperiorDibujoX1Field
            End Get
            Set
                ' Replacing the field with CType(x.Clone(), Double()()) raises the event, because
                ' Clone builds a new outer array. Its rows are still the very same row arrays as
                ' before, so edits to those rows reach both outer arrays.
                If (Object.ReferenceEquals(Me.BarraSuperiorDibujoX1Field, value) <> true) Then
                    Me.BarraSuperiorDibujoX1Field = value
                    Me.RaisePropertyChanged("BarraSuperiorDibujoX1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraSuperiorDibujoY1() As Double()()
            Get
                Return Me.BarraSuperiorDibujoY1Field
            End Get
            Set
                ' After this store the previous array is no longer referenced here. Later edits to
                ' that old array have no effect on this object and on what it sends.
                If (Object.ReferenceEquals(Me.BarraSuperiorDibujoY1Field, value) <> true) Then
                    Me.BarraSuperiorDibujoY1Field = value
                    Me.RaisePropertyChanged("BarraSuperiorDibujoY1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraSuperiorFueraSeccionInferior() As Boolean()()
            Get
                Return Me.BarraSuperiorFueraSeccionInferiorField
            End Get
            Set
                ' Boolean()() is a reference type, so the identity test applies here. The value
                ' comparison used by scalar Boolean members such as DensificarCabeza does not.
                If (Object.ReferenceEquals(Me.BarraSuperiorFueraSeccionInferiorField, value) <> true) Then
                    Me.BarraSuperiorFueraSeccionInferiorField = value
                    Me.RaisePropertyChanged("BarraSuperiorFueraSeccionInferior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraSuperiorPosicion() As Integer()()
            Get
                Return Me.BarraSuperiorPosicionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraSuperiorPosicionField, value) <> true) Then
                    Me.BarraSuperiorPosicionField = value
                    Me.RaisePropertyChanged("BarraSuperiorPosicion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasLado1Arriostradas() As Boolean()()
            Get
                Return Me.BarrasLado1ArriostradasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasLado1ArriostradasField, value) <> true) Then
                    Me.BarrasLado1ArriostradasField = value
                    Me.RaisePropertyChanged("BarrasLado1Arriostradas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarrasLado2Arriostradas() As Boolean()()
            Get
                Return Me.BarrasLado2ArriostradasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarrasLado2ArriostradasField, value) <> true) Then
                    Me.BarrasLado2ArriostradasField = value
                    Me.RaisePropertyChanged("BarrasLado2Arriostradas")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' For strings the reference test means equal text can still count as a change. A string
        ''' built at run time with the same characters as the stored one is usually a different
        ''' instance and raises the event. Nothing and an empty string are different references, so
        ''' switching between them also raises it.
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
        
        ''' <summary>
        ''' This member is written before CantidadBarrasInferior because member order is ordinal.
        ''' Uppercase 'Y' (0x59) sorts before lowercase 'a' (0x61). Any new member lands at its
        ''' ordinal position on the wire, not where it is placed in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CYPEDataFileName() As String
            Get
                Return Me.CYPEDataFileNameField
            End Get
            Set
                ' Assigning the same string literal twice raises the event only once. Identical
                ' literals in one assembly share one interned instance, so the second assignment
                ' counts as no change.
                If (Object.ReferenceEquals(Me.CYPEDataFileNameField, value) <> true) Then
                    Me.CYPEDataFileNameField = value
                    Me.RaisePropertyChanged("CYPEDataFileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadBarrasInferior() As Integer()
            Get
                Return Me.CantidadBarrasInferiorField
            End Get
            Set
                ' Two calls that each pass New Integer() {} raise two events, because each call
                ' creates a separate array. Both arrays are empty and look identical on the wire.
                If (Object.ReferenceEquals(Me.CantidadBarrasInferiorField, value) <> true) Then
                    Me.CantidadBarrasInferiorField = value
                    Me.RaisePropertyChanged("CantidadBarrasInferior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadBarrasSuperior() As Integer()
            Get
                Return Me.CantidadBarrasSuperiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadBarrasSuperiorField, value) <> true) Then
                    Me.CantidadBarrasSuperiorField = value
                    Me.RaisePropertyChanged("CantidadBarrasSuperior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadColumnas() As Integer
            Get
                Return Me.CantidadColumnasField
            End Get
            Set
                ' Value-type properties compare with Equals rather than by reference. Assigning
                ' the same number again raises nothing; any different number raises the event
                ' once.
                If (Me.CantidadColumnasField.Equals(value) <> true) Then
                    Me.CantidadColumnasField = value
                    Me.RaisePropertyChanged("CantidadColumnas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadColumnasImpresas() As Integer
            Get
                Return Me.CantidadColumnasImpresasField
            End Get
            Set
                If (Me.CantidadColumnasImpresasField.Equals(value) <> true) Then
                    Me.CantidadColumnasImpresasField = value
                    Me.RaisePropertyChanged("CantidadColumnasImpresas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadGanchos() As Integer()
            Get
                Return Me.CantidadGanchosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadGanchosField, value) <> true) Then
                    Me.CantidadGanchosField = value
                    Me.RaisePropertyChanged("CantidadGanchos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadGrafismosUsados() As Integer()
            Get
                Return Me.CantidadGrafismosUsadosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadGrafismosUsadosField, value) <> true) Then
                    Me.CantidadGrafismosUsadosField = value
                    Me.RaisePropertyChanged("CantidadGrafismosUsados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadPlantas() As Integer
            Get
                Return Me.CantidadPlantasField
            End Get
            Set
                ' A change in this count leaves every per-storey array untouched. Listeners that
                ' resize or reload data have to react to the event themselves.
                If (Me.CantidadPlantasField.Equals(value) <> true) Then
                    Me.CantidadPlantasField = value
                    Me.RaisePropertyChanged("CantidadPlantas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadPosiciones() As Integer()
            Get
                Return Me.CantidadPosicionesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadPosicionesField, value) <> true) Then
                    Me.CantidadPosicionesField = value
                    Me.RaisePropertyChanged("CantidadPosiciones")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CentroXInferior() As Double()
            Get
                Return Me.CentroXInferiorField
            End Get
            Set
                ' The setter raises only its own name and leaves the Y and Superior arrays
                ' untouched. A listener that needs X and Y together receives them as separate
                ' events and may see one updated before the other.
                If (Object.ReferenceEquals(Me.CentroXInferiorField, value) <> true) Then
                    Me.CentroXInferiorField = value
                    Me.RaisePropertyChanged("CentroXInferior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CentroXSuperior() As Double()
            Get
                Return Me.CentroXSuperiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CentroXSuperiorField, value) <> true) Then
                    Me.CentroXSuperiorField = value
                    Me.RaisePropertyChanged("CentroXSuperior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CentroYInferior() As Double()
            Get
                Return Me.CentroYInferiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CentroYInferiorField, value) <> true) Then
                    Me.CentroYInferiorField = value
                    Me.RaisePropertyChanged("CentroYInferior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CentroYSuperior() As Double()
            Get
                Return Me.CentroYSuperiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CentroYSuperiorField, value) <> true) Then
                    Me.CentroYSuperiorField = value
                    Me.RaisePropertyChanged("CentroYSuperior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaAlturaReal() As Double()()
            Get
                Return Me.ColumnaAlturaRealField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaAlturaRealField, value) <> true) Then
                    Me.ColumnaAlturaRealField = value
                    Me.RaisePropertyChanged("ColumnaAlturaReal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEsquinaCantidad() As Integer()()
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
        Public Property ColumnaEsquinaDiametro() As Double()()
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
        Public Property ColumnaEstriboDiametro() As Double()()
            Get
                Return Me.ColumnaEstriboDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaEstriboDiametroField, value) <> true) Then
                    Me.ColumnaEstriboDiametroField = value
                    Me.RaisePropertyChanged("ColumnaEstriboDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEstriboSeparacion() As Integer()()
            Get
                Return Me.ColumnaEstriboSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaEstriboSeparacionField, value) <> true) Then
                    Me.ColumnaEstriboSeparacionField = value
                    Me.RaisePropertyChanged("ColumnaEstriboSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaExcelCentroX() As Double()()
            Get
                Return Me.ColumnaExcelCentroXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaExcelCentroXField, value) <> true) Then
                    Me.ColumnaExcelCentroXField = value
                    Me.RaisePropertyChanged("ColumnaExcelCentroX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaExcelCentroY() As Double()()
            Get
                Return Me.ColumnaExcelCentroYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaExcelCentroYField, value) <> true) Then
                    Me.ColumnaExcelCentroYField = value
                    Me.RaisePropertyChanged("ColumnaExcelCentroY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado1() As Integer()()
            Get
                Return Me.ColumnaLado1Field
            End Get
            Set
                ' The setter raises only the name ColumnaLado1. The Cantidad and Diametro arrays
                ' of this side each need their own assignment before listeners hear about them.
                If (Object.ReferenceEquals(Me.ColumnaLado1Field, value) <> true) Then
                    Me.ColumnaLado1Field = value
                    Me.RaisePropertyChanged("ColumnaLado1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado1Cantidad() As Integer()()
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
        Public Property ColumnaLado1Diametro() As Double()()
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
        Public Property ColumnaLado2() As Integer()()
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
        Public Property ColumnaLado2Cantidad() As Integer()()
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
        Public Property ColumnaLado2Diametro() As Double()()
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
        Public Property ColumnaNivelInferior() As Double()()
            Get
                Return Me.ColumnaNivelInferiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaNivelInferiorField, value) <> true) Then
                    Me.ColumnaNivelInferiorField = value
                    Me.RaisePropertyChanged("ColumnaNivelInferior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaNivelSuperior() As Double()()
            Get
                Return Me.ColumnaNivelSuperiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaNivelSuperiorField, value) <> true) Then
                    Me.ColumnaNivelSuperiorField = value
                    Me.RaisePropertyChanged("ColumnaNivelSuperior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaPtoFijo() As Integer()
            Get
                Return Me.ColumnaPtoFijoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaPtoFijoField, value) <> true) Then
                    Me.ColumnaPtoFijoField = value
                    Me.RaisePropertyChanged("ColumnaPtoFijo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaPtoFijoX() As Double()
            Get
                Return Me.ColumnaPtoFijoXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaPtoFijoXField, value) <> true) Then
                    Me.ColumnaPtoFijoXField = value
                    Me.RaisePropertyChanged("ColumnaPtoFijoX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaPtoFijoY() As Double()
            Get
                Return Me.ColumnaPtoFijoYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaPtoFijoYField, value) <> true) Then
                    Me.ColumnaPtoFijoYField = value
                    Me.RaisePropertyChanged("ColumnaPtoFijoY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaSigue() As Boolean()
            Get
                Return Me.ColumnaSigueField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaSigueField, value) <> true) Then
                    Me.ColumnaSigueField = value
                    Me.RaisePropertyChanged("ColumnaSigue")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaSuperior() As Integer()
            Get
                Return Me.ColumnaSuperiorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnaSuperiorField, value) <> true) Then
                    Me.ColumnaSuperiorField = value
                    Me.RaisePropertyChanged("ColumnaSuperior")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnasArrancaSobre() As String()
            Get
                Return Me.ColumnasArrancaSobreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ColumnasArrancaSobreField, value) <> true) Then
                    Me.ColumnasArrancaSobreField = value
                    Me.RaisePropertyChanged("ColumnasArrancaSobre")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnasNombre() As String()
            Get
                Return Me.ColumnasNombreField
            End Get
            Set
                ' An array whose elements are all Nothing is still a real instance, so assigning
                ' it over Nothing raises the event. The message then carries nil elements inside
                ' the array rather than a nil array.
                If (Object.ReferenceEquals(Me.ColumnasNombreField, value) <> true) Then
                    Me.ColumnasNombreField = value
                    Me.RaisePropertyChanged("ColumnasNombre")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ConsultaDetalleValues() As String
            Get
                ' The getter returns Nothing on a new instance. A caller that splits the text with
                ' .Split must test for Nothing first.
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
        Public Property DensificarCabeza() As Boolean
            Get
                Return Me.DensificarCabezaField
            End Get
            Set
                ' Only a real change between True and False raises the event. Assigning the
                ' current value again is ignored.
                If (Me.DensificarCabezaField.Equals(value) <> true) Then
                    Me.DensificarCabezaField = value
                    Me.RaisePropertyChanged("DensificarCabeza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiametrosAnclajeEmpalme() As Integer
            Get
                Return Me.DiametrosAnclajeEmpalmeField
            End Get
            Set
                If (Me.DiametrosAnclajeEmpalmeField.Equals(value) <> true) Then
                    Me.DiametrosAnclajeEmpalmeField = value
                    Me.RaisePropertyChanged("DiametrosAnclajeEmpalme")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DistanciaArriostrEnDiametros() As Integer
            Get
                Return Me.DistanciaArriostrEnDiametrosField
            End Get
            Set
                If (Me.DistanciaArriostrEnDiametrosField.Equals(value) <> true) Then
                    Me.DistanciaArriostrEnDiametrosField = value
                    Me.RaisePropertyChanged("DistanciaArriostrEnDiametros")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DistanciaArriostrEnMM() As Integer
            Get
                Return Me.DistanciaArriostrEnMMField
            End Get
            Set
                If (Me.DistanciaArriostrEnMMField.Equals(value) <> true) Then
                    Me.DistanciaArriostrEnMMField = value
                    Me.RaisePropertyChanged("DistanciaArriostrEnMM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DoblarArmaduras() As Integer
            Get
                Return Me.DoblarArmadurasField
            End Get
            Set
                If (Me.DoblarArmadurasField.Equals(value) <> true) Then
                    Me.DoblarArmadurasField = value
                    Me.RaisePropertyChanged("DoblarArmaduras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribadoPrincipalSoloPerimetral() As Boolean
            Get
                Return Me.EstribadoPrincipalSoloPerimetralField
            End Get
            Set
                ' Toggling True, False, True raises three events, one per real change. There is no
                ' batching, so a listener doing costly work runs it three times.
                If (Me.EstribadoPrincipalSoloPerimetralField.Equals(value) <> true) Then
                    Me.EstribadoPrincipalSoloPerimetralField = value
                    Me.RaisePropertyChanged("EstribadoPrincipalSoloPerimetral")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboEnRombo() As Boolean
            Get
                Return Me.EstriboEnRomboField
            End Get
            Set
                ' Setting this flag does not clear or validate the EstriboEnRombo limits that
                ' follow. They keep their values whether the flag is True or False, and all of
                ' them are sent either way.
                If (Me.EstriboEnRomboField.Equals(value) <> true) Then
                    Me.EstriboEnRomboField = value
                    Me.RaisePropertyChanged("EstriboEnRombo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EstriboEnRombo members sort before EstriboEnromboRelacionMaximaLados on the wire,
        ''' because uppercase 'R' (0x52) comes before lowercase 'r' (0x72) in ordinal order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboEnRomboLadoMayorMaximo() As Integer
            Get
                Return Me.EstriboEnRomboLadoMayorMaximoField
            End Get
            Set
                If (Me.EstriboEnRomboLadoMayorMaximoField.Equals(value) <> true) Then
                    Me.EstriboEnRomboLadoMayorMaximoField = value
                    Me.RaisePropertyChanged("EstriboEnRomboLadoMayorMaximo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboEnRomboLadoMenorMinimo() As Integer
            Get
                Return Me.EstriboEnRomboLadoMenorMinimoField
            End Get
            Set
                If (Me.EstriboEnRomboLadoMenorMinimoField.Equals(value) <> true) Then
                    Me.EstriboEnRomboLadoMenorMinimoField = value
                    Me.RaisePropertyChanged("EstriboEnRomboLadoMenorMinimo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The lowercase 'r' is part of the wire name. Changing its case to match the neighbouring
        ''' members renames the XML element and moves it in the member order, so the service would
        ''' no longer find the value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboEnromboRelacionMaximaLados() As Double
            Get
                Return Me.EstriboEnromboRelacionMaximaLadosField
            End Get
            Set
                ' Double.Equals counts NaN as equal to NaN, so assigning NaN over a stored NaN
                ' raises nothing. It also counts 0.0 and -0.0 as equal, so switching the sign of
                ' zero raises no event and keeps the old sign in the field.
                If (Me.EstriboEnromboRelacionMaximaLadosField.Equals(value) <> true) Then
                    Me.EstriboEnromboRelacionMaximaLadosField = value
                    Me.RaisePropertyChanged("EstriboEnromboRelacionMaximaLados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboSecundarioCerradoPermitido() As Boolean
            Get
                Return Me.EstriboSecundarioCerradoPermitidoField
            End Get
            Set
                ' Changing this Boolean does not touch EstriboSecundarioDimensionMinima or
                ' EstriboSecundarioMaximoBarras. Those keep their values and are sent whichever
                ' way this flag is set.
                If (Me.EstriboSecundarioCerradoPermitidoField.Equals(value) <> true) Then
                    Me.EstriboSecundarioCerradoPermitidoField = value
                    Me.RaisePropertyChanged("EstriboSecundarioCerradoPermitido")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboSecundarioDimensionMinima() As Integer
            Get
                Return Me.EstriboSecundarioDimensionMinimaField
            End Get
            Set
                If (Me.EstriboSecundarioDimensionMinimaField.Equals(value) <> true) Then
                    Me.EstriboSecundarioDimensionMinimaField = value
                    Me.RaisePropertyChanged("EstriboSecundarioDimensionMinima")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboSecundarioMaximoBarras() As Integer
            Get
                Return Me.EstriboSecundarioMaximoBarrasField
            End Get
            Set
                If (Me.EstriboSecundarioMaximoBarrasField.Equals(value) <> true) Then
                    Me.EstriboSecundarioMaximoBarrasField = value
                    Me.RaisePropertyChanged("EstriboSecundarioMaximoBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosDistribucionCabeza() As Integer()
            Get
                Return Me.EstribosDistribucionCabezaField
            End Get
            Set
                ' Assigning a zero-length array over Nothing counts as a change and raises the
                ' event, since an empty array is a real instance. The message then carries an
                ' empty element instead of a nil one.
                If (Object.ReferenceEquals(Me.EstribosDistribucionCabezaField, value) <> true) Then
                    Me.EstribosDistribucionCabezaField = value
                    Me.RaisePropertyChanged("EstribosDistribucionCabeza")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosDistribucionMedio() As Integer()
            Get
                Return Me.EstribosDistribucionMedioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstribosDistribucionMedioField, value) <> true) Then
                    Me.EstribosDistribucionMedioField = value
                    Me.RaisePropertyChanged("EstribosDistribucionMedio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosDistribucionPie() As Integer()
            Get
                Return Me.EstribosDistribucionPieField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstribosDistribucionPieField, value) <> true) Then
                    Me.EstribosDistribucionPieField = value
                    Me.RaisePropertyChanged("EstribosDistribucionPie")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosLadoMaximoEstribo() As Integer
            Get
                Return Me.EstribosSolapadosLadoMaximoEstriboField
            End Get
            Set
                If (Me.EstribosSolapadosLadoMaximoEstriboField.Equals(value) <> true) Then
                    Me.EstribosSolapadosLadoMaximoEstriboField = value
                    Me.RaisePropertyChanged("EstribosSolapadosLadoMaximoEstribo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosLadoMayorMaximo() As Integer
            Get
                Return Me.EstribosSolapadosLadoMayorMaximoField
            End Get
            Set
                If (Me.EstribosSolapadosLadoMayorMaximoField.Equals(value) <> true) Then
                    Me.EstribosSolapadosLadoMayorMaximoField = value
                    Me.RaisePropertyChanged("EstribosSolapadosLadoMayorMaximo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosLadoMayorMinimo() As Integer
            Get
                Return Me.EstribosSolapadosLadoMayorMinimoField
            End Get
            Set
                If (Me.EstribosSolapadosLadoMayorMinimoField.Equals(value) <> true) Then
                    Me.EstribosSolapadosLadoMayorMinimoField = value
                    Me.RaisePropertyChanged("EstribosSolapadosLadoMayorMinimo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same Double comparison as above: a repeated NaN or a sign-only change of zero is not
        ''' treated as a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosRelacionMinimaLados() As Double
            Get
                Return Me.EstribosSolapadosRelacionMinimaLadosField
            End Get
            Set
                If (Me.EstribosSolapadosRelacionMinimaLadosField.Equals(value) <> true) Then
                    Me.EstribosSolapadosRelacionMinimaLadosField = value
                    Me.RaisePropertyChanged("EstribosSolapadosRelacionMinimaLados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosSolapeMaximo() As Integer
            Get
                Return Me.EstribosSolapadosSolapeMaximoField
            End Get
            Set
                If (Me.EstribosSolapadosSolapeMaximoField.Equals(value) <> true) Then
                    Me.EstribosSolapadosSolapeMaximoField = value
                    Me.RaisePropertyChanged("EstribosSolapadosSolapeMaximo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and sent exactly as given. No range is enforced here, so negative values or
        ''' values above any intended limit pass through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosSolapeMaximoPorcentual() As Double
            Get
                Return Me.EstribosSolapadosSolapeMaximoPorcentualField
            End Get
            Set
                ' Double.Equals is exact. With 0.3 stored, assigning 0.1 + 0.2, which evaluates to
                ' 0.30000000000000004, raises the event and stores the slightly larger value.
                If (Me.EstribosSolapadosSolapeMaximoPorcentualField.Equals(value) <> true) Then
                    Me.EstribosSolapadosSolapeMaximoPorcentualField = value
                    Me.RaisePropertyChanged("EstribosSolapadosSolapeMaximoPorcentual")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosSolapeMinimo() As Integer
            Get
                Return Me.EstribosSolapadosSolapeMinimoField
            End Get
            Set
                If (Me.EstribosSolapadosSolapeMinimoField.Equals(value) <> true) Then
                    Me.EstribosSolapadosSolapeMinimoField = value
                    Me.RaisePropertyChanged("EstribosSolapadosSolapeMinimo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExcelDataFileName() As String
            Get
                Return Me.ExcelDataFileNameField
            End Get
            Set
                ' No trimming or case folding happens before the test or the store. A value with
                ' trailing spaces is kept and sent with them.
                If (Object.ReferenceEquals(Me.ExcelDataFileNameField, value) <> true) Then
                    Me.ExcelDataFileNameField = value
                    Me.RaisePropertyChanged("ExcelDataFileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GlobalZUp() As Boolean
            Get
                Return Me.GlobalZUpField
            End Get
            Set
                If (Me.GlobalZUpField.Equals(value) <> true) Then
                    Me.GlobalZUpField = value
                    Me.RaisePropertyChanged("GlobalZUp")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LongitudGanchosBarras() As Integer
            Get
                Return Me.LongitudGanchosBarrasField
            End Get
            Set
                If (Me.LongitudGanchosBarrasField.Equals(value) <> true) Then
                    Me.LongitudGanchosBarrasField = value
                    Me.RaisePropertyChanged("LongitudGanchosBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LongitudGanchosEstribos() As Integer
            Get
                Return Me.LongitudGanchosEstribosField
            End Get
            Set
                If (Me.LongitudGanchosEstribosField.Equals(value) <> true) Then
                    Me.LongitudGanchosEstribosField = value
                    Me.RaisePropertyChanged("LongitudGanchosEstribos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same reference test as the other strings. Replacing Nothing with an empty
        ''' string raises the event even though neither holds any text, so a check for a message has
        ''' to treat both as "no text".
        ''' </summary>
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
        Public Property PlantaActual() As Integer
            Get
                Return Me.PlantaActualField
            End Get
            Set
                ' The event carries only the property name, not the old value. A listener that
                ' needs the previous value must have saved it before this setter ran.
                If (Me.PlantaActualField.Equals(value) <> true) Then
                    Me.PlantaActualField = value
                    Me.RaisePropertyChanged("PlantaActual")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PlantaNombre() As String
            Get
                ' The value is Nothing until assigned or read from a message. Calling .Trim on it
                ' then throws NullReferenceException, while the VB function Len returns 0, so
                ' these two ways of testing for emptiness differ here.
                Return Me.PlantaNombreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PlantaNombreField, value) <> true) Then
                    Me.PlantaNombreField = value
                    Me.RaisePropertyChanged("PlantaNombre")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionCantidad() As Integer()()
            Get
                ' The getter returns the live outer array. Code that reads this and
                ' PosicionDiametro together should fetch both references once. A setter call in
                ' between can swap either one and leave the pair mismatched.
                Return Me.PosicionCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionCantidadField, value) <> true) Then
                    Me.PosicionCantidadField = value
                    Me.RaisePropertyChanged("PosicionCantidad")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionDiametro() As Double()()
            Get
                Return Me.PosicionDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionDiametroField, value) <> true) Then
                    Me.PosicionDiametroField = value
                    Me.RaisePropertyChanged("PosicionDiametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionEstribosModulo() As Integer()()
            Get
                Return Me.PosicionEstribosModuloField
            End Get
            Set
                ' Each of the three PosicionEstribos properties notifies under its own name.
                ' Replacing all three in a row yields three events, and the first two run while
                ' the remaining fields still hold the old arrays.
                If (Object.ReferenceEquals(Me.PosicionEstribosModuloField, value) <> true) Then
                    Me.PosicionEstribosModuloField = value
                    Me.RaisePropertyChanged("PosicionEstribosModulo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionEstribosPrimeraBarra() As Integer()()
            Get
                Return Me.PosicionEstribosPrimeraBarraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionEstribosPrimeraBarraField, value) <> true) Then
                    Me.PosicionEstribosPrimeraBarraField = value
                    Me.RaisePropertyChanged("PosicionEstribosPrimeraBarra")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionEstribosSolapeOSeparacion() As Integer()()
            Get
                Return Me.PosicionEstribosSolapeOSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionEstribosSolapeOSeparacionField, value) <> true) Then
                    Me.PosicionEstribosSolapeOSeparacionField = value
                    Me.RaisePropertyChanged("PosicionEstribosSolapeOSeparacion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written on the wire as arrays nested three deep. A Nothing inner array is sent as a nil
        ''' element, not as an empty one, so a reader on either end can receive Nothing at any
        ''' depth.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionLargos() As Integer()()()
            Get
                Return Me.PosicionLargosField
            End Get
            Set
                ' Replacing one innermost array, as in PosicionLargos(0)(1) = New Integer() {300},
                ' changes what is sent but raises nothing. Only the outermost reference is
                ' compared here.
                If (Object.ReferenceEquals(Me.PosicionLargosField, value) <> true) Then
                    Me.PosicionLargosField = value
                    Me.RaisePropertyChanged("PosicionLargos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionRepeticiones() As Integer()()
            Get
                Return Me.PosicionRepeticionesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionRepeticionesField, value) <> true) Then
                    Me.PosicionRepeticionesField = value
                    Me.RaisePropertyChanged("PosicionRepeticiones")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionSeparacion() As Integer()()
            Get
                Return Me.PosicionSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionSeparacionField, value) <> true) Then
                    Me.PosicionSeparacionField = value
                    Me.RaisePropertyChanged("PosicionSeparacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionTipoBarra() As Integer()()
            Get
                Return Me.PosicionTipoBarraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionTipoBarraField, value) <> true) Then
                    Me.PosicionTipoBarraField = value
                    Me.RaisePropertyChanged("PosicionTipoBarra")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PrimeraPosicionEstribos() As Integer()
            Get
                Return Me.PrimeraPosicionEstribosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrimeraPosicionEstribosField, value) <> true) Then
                    Me.PrimeraPosicionEstribosField = value
                    Me.RaisePropertyChanged("PrimeraPosicionEstribos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the value-type comparison, so reassigning the same identifier raises no event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                ' The value is zero on a new instance and after a message that omits the element.
                ' A 0 alone cannot separate an identifier that was not sent from an identifier of
                ' 0.
                Return Me.ProyectoIdField
            End Get
            Set
                ' An Integer argument widens to Long before the comparison. With 7 stored,
                ' assigning an Integer 7 counts as equal and raises nothing.
                If (Me.ProyectoIdField.Equals(value) <> true) Then
                    Me.ProyectoIdField = value
                    Me.RaisePropertyChanged("ProyectoId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the Double comparison described above. An absent element leaves this at 0.0, which
        ''' cannot be told apart from an explicit zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Recubrimiento() As Double
            Get
                Return Me.RecubrimientoField
            End Get
            Set
                ' No tolerance is applied. Going from 25.0 to 25.000000001 raises an event just as
                ' a change to 30.0 does, and the tiny difference is stored and sent.
                If (Me.RecubrimientoField.Equals(value) <> true) Then
                    Me.RecubrimientoField = value
                    Me.RaisePropertyChanged("Recubrimiento")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValorRedondeoBarras() As Integer
            Get
                Return Me.ValorRedondeoBarrasField
            End Get
            Set
                ' Nothing in this setter rounds or clamps the value. It is compared, stored and
                ' announced exactly as given, including 0 and negatives.
                If (Me.ValorRedondeoBarrasField.Equals(value) <> true) Then
                    Me.ValorRedondeoBarrasField = value
                    Me.RaisePropertyChanged("ValorRedondeoBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValorRedondeoEstribos() As Integer
            Get
                Return Me.ValorRedondeoEstribosField
            End Get
            Set
                ' Each distinct number raises one event. Starting from 0, a loop assigning 1
                ' through 5 in turn fires five events, each after its own store.
                If (Me.ValorRedondeoEstribosField.Equals(value) <> true) Then
                    Me.ValorRedondeoEstribosField = value
                    Me.RaisePropertyChanged("ValorRedondeoEstribos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' When the serializer builds a new instance, this event has no subscribers yet. Values set
        ''' while reading a message therefore notify no one; listeners only hear about assignments
        ''' made after they subscribe.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match the property name exactly, because bindings compare it as
        ''' text. Renaming a property without changing its string here leaves bound views stale. The
        ''' method is Protected so a derived class can raise notifications for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when there are no handlers, so no null check is needed.
            ' Handlers run synchronously on the thread that called the setter, in the order they
            ' subscribed. An exception thrown by a handler leaves the setter after the field has
            ' already been changed, so the new value stays in place even though later handlers
            ' never ran.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
