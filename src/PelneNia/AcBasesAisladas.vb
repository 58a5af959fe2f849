' Holds one data contract that carries many arrays, jagged arrays and scalar settings, and reports
' each change to listeners. Every public property wraps one private field. Its getter returns that
' field as it is. Its setter stores a new value only when it differs from the old one, then calls
' RaisePropertyChanged with the property's name so that INotifyPropertyChanged subscribers see the
' change. Arrays and strings are compared by reference, and numbers and booleans by value. Data
' contract serialization reads and writes the public properties, while legacy field serialization
' reads and writes the private fields. Unknown incoming elements are kept in ExtensionData so they
' can be written back out.
Option Strict On
Option Explicit On


Namespace PelneNia
    
    ''' <summary>
    ''' The DataContract Name and Namespace fix the contract name and XML namespace used on the
    ''' wire, so changing either breaks matching with any peer that uses the current pair.
    ''' Serializable also lets field-based formatters process the class, and those go by the private
    ''' field names rather than the property names. DebuggerStepThrough makes the debugger step over
    ''' these accessors instead of into them. Inheriting Object explicitly changes nothing. Both
    ''' interfaces are needed: one for round-tripping unknown data, one for change notification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcBasesAisladas", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcBasesAisladas
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for ExtensionData. It is marked NonSerialized, so field-based formatters
        ''' skip it and it comes back as Nothing after such a round trip. Only the data contract
        ''' path fills and uses it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField on every data field lets a field-based formatter read a stream that lacks
        ''' the field without failing. The missing field keeps its default: Nothing for arrays and
        ''' strings, 0 for numbers, False for booleans. The jagged Double()() shape means each outer
        ''' entry is its own Double array. The inner arrays can differ in length, and any of them
        ''' can be Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraDibujoX1Field()() As Double
        
        ''' <summary>
        ''' Stored apart from BarraDibujoX1Field. Nothing in this class ties the shape of one to the
        ''' other, so any pairing of entries by index depends on the code that fills and reads both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraDibujoY1Field()() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraGrafismoField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraLado1ConGanchoField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraLado2ConGanchoField()() As Integer
        
        ''' <summary>
        ''' Like the other Integer()() fields, this one holds an array of separately sized Integer
        ''' arrays. A reader must check both the outer reference and each inner reference for
        ''' Nothing before indexing, because no code here allocates them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraPosicionField()() As Integer
        
        ''' <summary>
        ''' First of the one-dimensional Integer arrays. It starts as Nothing, not as an empty
        ''' array, until a setter or the deserializer assigns it. Code that calls .Length without a
        ''' Nothing check throws NullReferenceException on a fresh object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseA3Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmad1CantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmad1DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmad2CantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmad2DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmadLateralDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseArmadLateralSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseDField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseLado1Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaseLado2Field() As Integer
        
        ''' <summary>
        ''' A plain Integer, not an array, so it defaults to 0 rather than Nothing. A new instance
        ''' and one whose payload left this member out look the same to readers.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BasesCantidadAImprimirField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BasesNombreField() As String
        
        ''' <summary>
        ''' One String, unlike BasesNombreField, which is a String array. Its default is Nothing,
        ''' not an empty string, and the setter treats the two as different values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadGrafismosField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadPosicionesField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadPosicionesGanchosField() As Integer
        
        ''' <summary>
        ''' The field name contains the character ô and is used exactly as spelled. Field-based
        ''' formatters match it by that exact name, so spelling it with a plain o would stop old
        ''' streams from filling it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadPôsicionesEstribosField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEsquinaCantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEsquinaDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEstriboDiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaEstriboSeparacionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1CantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado1DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2CantidadField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColumnaLado2DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        ''' <summary>
        ''' Integer scalar setting. Its change check is a value comparison, unlike the array fields
        ''' beside it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametrosEmpalmeField As Integer
        
        ''' <summary>
        ''' Boolean flags default to False. The setter raises a notification only on a real flip
        ''' from False to True or back.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribadoPrincipalSoloPerimetralField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnRomboField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnRomboLadoMayorMaximoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnRomboLadoMenorMinimoField As Integer
        
        ''' <summary>
        ''' Double scalar. Its spelling, with a lowercase r in Enrombo, differs from the
        ''' neighbouring EstriboEnRombo fields. The property keeps that spelling too, and
        ''' serializers match names case-sensitively.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboEnromboRelacionMaximaLadosField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboSecundarioCerradoPermitidoField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboSecundarioDimensionMinimaField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstriboSecundarioMaximoBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosLadoMaximoEstriboField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosLadoMayorMaximoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosLadoMayorMinimoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosRelacionMinimaLadosField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosSolapeMaximoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosSolapeMaximoPorcentualField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstribosSolapadosSolapeMinimoField As Integer
        
        ''' <summary>
        ''' Holds a file name as text only. This class never opens, checks or resolves it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExcelDataFileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FusteHField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FusteLado1Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FusteLado2Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LongitudGanchosBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LongitudGanchosEstribosField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LosaSubpresionEspesorField() As Integer
        
        ''' <summary>
        ''' A String carried like any other data member. This class neither sets it nor reads it, so
        ''' filling it is left to other code.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionCantidadField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionDiametroField()() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionEstribosModuloField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionEstribosPrimeraBarraField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionEstribosSolapeOSeparacionField()() As Integer
        
        ''' <summary>
        ''' The only three-level jagged array in the class, Integer()()(). Reaching one number takes
        ''' three indexes, and each of the two inner levels can be Nothing on its own. Example:
        ''' PosicionLargosField(1)(0)(2) needs the outer array, entry 1 and that entry's entry 0 all
        ''' to be non-Nothing, and each to be long enough.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionLargosField()()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionRepeticionesField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionSeparacionField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionTipoBarraField()() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrimeraPosicionBarrasColumnasField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrimeraPosicionEstribosColumnasField() As Integer
        
        ''' <summary>
        ''' The only Long field. It holds values beyond the Integer range, and its default of 0
        ''' cannot be told apart from a stored 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PruebaField As String
        
        ''' <summary>
        ''' Double scalar, defaulting to 0.0 until set or deserialized.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubBaseEnMField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecubColumnaEnMField As Double
        
        ''' <summary>
        ''' Integer scalar setting, compared by value in its setter like the other scalars.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorRedondeoBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValorRedondeoEstribosField As Integer
        
        ''' <summary>
        ''' DataMember has no Name here, so the contract element name is the property name,
        ''' BarraDibujoX1. Renaming the property changes the wire name and silently drops the value
        ''' when reading from a peer that uses the old name. Without an Order set,
        ''' DataContractSerializer writes members in alphabetical order. With EmitDefaultValue left
        ''' at its default, a Nothing array is still written, as an empty nil element.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraDibujoX1() As Double()()
            Get
                ' Returns the stored reference, not a copy. A caller that does BarraDibujoX1(0)(1)
                ' = 2.5 changes this object's data directly, and no PropertyChanged event is
                ' raised for that change.
                Return Me.BarraDibujoX1Field
            End Get
            Set
                ' The check compares references only. Setting the same array instance again raises
                ' nothing. Setting a new array with identical contents raises an event, because
                ' the instances differ. Example: assigning New Double()() {New Double() {1.0}}
                ' twice raises two events. Assigning Nothing when the field is already Nothing
                ' raises none.
                If (Object.ReferenceEquals(Me.BarraDibujoX1Field, value) <> true) Then
                    Me.BarraDibujoX1Field = value
                    ' The field is assigned before the event is raised. A handler that reads
                    ' BarraDibujoX1 during the callback therefore sees the new array. With the
                    ' order swapped, handlers would read the old value.
                    Me.RaisePropertyChanged("BarraDibujoX1")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraDibujoY1() As Double()()
            Get
                Return Me.BarraDibujoY1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraDibujoY1Field, value) <> true) Then
                    Me.BarraDibujoY1Field = value
                    Me.RaisePropertyChanged("BarraDibujoY1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as the Double()() properties, but the elements are Integer. Element edits
        ''' through the returned reference bypass notification here as well.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraGrafismo() As Integer()()
            Get
                Return Me.BarraGrafismoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraGrafismoField, value) <> true) Then
                    Me.BarraGrafismoField = value
                    Me.RaisePropertyChanged("BarraGrafismo")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraLado1ConGancho() As Integer()()
            Get
                Return Me.BarraLado1ConGanchoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraLado1ConGanchoField, value) <> true) Then
                    Me.BarraLado1ConGanchoField = value
                    Me.RaisePropertyChanged("BarraLado1ConGancho")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraPosicion() As Integer()()
            Get
                Return Me.BarraPosicionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraPosicionField, value) <> true) Then
                    Me.BarraPosicionField = value
                    Me.RaisePropertyChanged("BarraPosicion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' First one-dimensional array property. Replacing the whole array is the only way to get a
        ''' PropertyChanged event. Example: BaseA3 = New Integer() {10, 20} raises one event, but a
        ''' following BaseA3(1) = 25 raises none, although the stored data changed.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseA3() As Integer()
            Get
                Return Me.BaseA3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseA3Field, value) <> true) Then
                    Me.BaseA3Field = value
                    Me.RaisePropertyChanged("BaseA3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The class does not check that BaseArmad1Cantidad and BaseArmad1Diametro have the same
        ''' length. Any pairing by index between these arrays is up to the caller.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmad1Cantidad() As Integer()
            Get
                Return Me.BaseArmad1CantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmad1CantidadField, value) <> true) Then
                    Me.BaseArmad1CantidadField = value
                    Me.RaisePropertyChanged("BaseArmad1Cantidad")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmad1Diametro() As Double()
            Get
                Return Me.BaseArmad1DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmad1DiametroField, value) <> true) Then
                    Me.BaseArmad1DiametroField = value
                    Me.RaisePropertyChanged("BaseArmad1Diametro")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmad2Cantidad() As Integer()
            Get
                Return Me.BaseArmad2CantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmad2CantidadField, value) <> true) Then
                    Me.BaseArmad2CantidadField = value
                    Me.RaisePropertyChanged("BaseArmad2Cantidad")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmad2Diametro() As Double()
            Get
                Return Me.BaseArmad2DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmad2DiametroField, value) <> true) Then
                    Me.BaseArmad2DiametroField = value
                    Me.RaisePropertyChanged("BaseArmad2Diametro")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmadLateralDiametro() As Double()
            Get
                Return Me.BaseArmadLateralDiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmadLateralDiametroField, value) <> true) Then
                    Me.BaseArmadLateralDiametroField = value
                    Me.RaisePropertyChanged("BaseArmadLateralDiametro")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseArmadLateralSeparacion() As Integer()
            Get
                Return Me.BaseArmadLateralSeparacionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseArmadLateralSeparacionField, value) <> true) Then
                    Me.BaseArmadLateralSeparacionField = value
                    Me.RaisePropertyChanged("BaseArmadLateralSeparacion")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseD() As Integer()
            Get
                Return Me.BaseDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaseDField, value) <> true) Then
                    Me.BaseDField = value
                    Me.RaisePropertyChanged("BaseD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like every array setter, this one accepts Nothing and an empty array as different
        ''' values. Moving from one to the other raises an event even though neither holds any
        ''' elements.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseLado1() As Integer()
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BaseLado2() As Integer()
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BasesCantidadAImprimir() As Integer
            Get
                Return Me.BasesCantidadAImprimirField
            End Get
            Set
                ' Value types use Equals rather than ReferenceEquals, because boxed integers would
                ' never be reference-equal and would raise on every set. Example: on a new object,
                ' BasesCantidadAImprimir = 0 matches the default 0 and raises nothing. Setting 3
                ' raises one event, and setting 3 again raises none.
                If (Me.BasesCantidadAImprimirField.Equals(value) <> true) Then
                    Me.BasesCantidadAImprimirField = value
                    Me.RaisePropertyChanged("BasesCantidadAImprimir")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BasesNombre() As String()
            Get
                Return Me.BasesNombreField
            End Get
            Set
                ' A String array follows the reference rule of the other arrays. Replacing one
                ' name inside the returned array, as in BasesNombre(0) = "X", changes the stored
                ' data without any notification.
                If (Object.ReferenceEquals(Me.BasesNombreField, value) <> true) Then
                    Me.BasesNombreField = value
                    Me.RaisePropertyChanged("BasesNombre")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                ' Strings are compared by reference, not by content. Two distinct String instances
                ' with the same text count as different and raise an event, while the same
                ' instance set again does not. A caller that builds the same text afresh each time
                ' can trigger redundant notifications.
                If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> true) Then
                    Me.BloquesNombresField = value
                    Me.RaisePropertyChanged("BloquesNombres")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadGrafismos() As Integer()
            Get
                Return Me.CantidadGrafismosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadGrafismosField, value) <> true) Then
                    Me.CantidadGrafismosField = value
                    Me.RaisePropertyChanged("CantidadGrafismos")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadPosicionesGanchos() As Integer()
            Get
                Return Me.CantidadPosicionesGanchosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadPosicionesGanchosField, value) <> true) Then
                    Me.CantidadPosicionesGanchosField = value
                    Me.RaisePropertyChanged("CantidadPosicionesGanchos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The ô in the name is part of both the property name and the string passed to
        ''' RaisePropertyChanged. The two must stay identical, because binding code matches the
        ''' notified name to the property by exact text, and the contract element carries this
        ''' spelling too.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadPôsicionesEstribos() As Integer()
            Get
                Return Me.CantidadPôsicionesEstribosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadPôsicionesEstribosField, value) <> true) Then
                    Me.CantidadPôsicionesEstribosField = value
                    Me.RaisePropertyChanged("CantidadPôsicionesEstribos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer array property under the shared reference-based change check.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Double array counterpart of ColumnaEsquinaCantidad. No length relation between the two
        ''' is enforced here.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEstriboDiametro() As Double()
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaEstriboSeparacion() As Integer()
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado1() As Integer()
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ColumnaLado2() As Integer()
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' String property compared by reference in its setter, so content-equal replacements still
        ''' notify.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DiametrosEmpalme() As Integer
            Get
                Return Me.DiametrosEmpalmeField
            End Get
            Set
                ' Int32.Equals compares values, so only an actual numeric change stores the value
                ' and notifies.
                If (Me.DiametrosEmpalmeField.Equals(value) <> true) Then
                    Me.DiametrosEmpalmeField = value
                    Me.RaisePropertyChanged("DiametrosEmpalme")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribadoPrincipalSoloPerimetral() As Boolean
            Get
                Return Me.EstribadoPrincipalSoloPerimetralField
            End Get
            Set
                ' With a Boolean there are only two possible changes. Setting False on a fresh
                ' instance raises nothing, because the field already holds False.
                If (Me.EstribadoPrincipalSoloPerimetralField.Equals(value) <> true) Then
                    Me.EstribadoPrincipalSoloPerimetralField = value
                    Me.RaisePropertyChanged("EstribadoPrincipalSoloPerimetral")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboEnRombo() As Boolean
            Get
                Return Me.EstriboEnRomboField
            End Get
            Set
                If (Me.EstriboEnRomboField.Equals(value) <> true) Then
                    Me.EstriboEnRomboField = value
                    Me.RaisePropertyChanged("EstriboEnRombo")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' The lowercase r in Enrombo is repeated exactly in the notification string below. Binding
        ''' code matches that string against this property name, so changing only one of them would
        ''' stop bound views from refreshing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboEnromboRelacionMaximaLados() As Double
            Get
                Return Me.EstriboEnromboRelacionMaximaLadosField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Setting NaN
                ' twice therefore raises only the first time, and switching between 0.0 and -0.0
                ' stores nothing and raises nothing.
                If (Me.EstriboEnromboRelacionMaximaLadosField.Equals(value) <> true) Then
                    Me.EstriboEnromboRelacionMaximaLadosField = value
                    Me.RaisePropertyChanged("EstriboEnromboRelacionMaximaLados")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean flag with the same value-based check as the other flags.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstriboSecundarioCerradoPermitido() As Boolean
            Get
                Return Me.EstriboSecundarioCerradoPermitidoField
            End Get
            Set
                If (Me.EstriboSecundarioCerradoPermitidoField.Equals(value) <> true) Then
                    Me.EstriboSecundarioCerradoPermitidoField = value
                    Me.RaisePropertyChanged("EstriboSecundarioCerradoPermitido")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Integer scalar. There is no range check, so negative values and zero are stored and
        ''' notified like any other.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Double scalar. The setter applies no bounds, so any Double, including infinities, is
        ''' accepted. The NaN and signed-zero behaviour of Double.Equals applies here as well.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' The setter does not scale or clamp the value. A value of 15 and a value of 0.15 are both
        ''' stored exactly as given, so which scale is meant is decided by the code that uses it.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstribosSolapadosSolapeMaximoPorcentual() As Double
            Get
                Return Me.EstribosSolapadosSolapeMaximoPorcentualField
            End Get
            Set
                If (Me.EstribosSolapadosSolapeMaximoPorcentualField.Equals(value) <> true) Then
                    Me.EstribosSolapadosSolapeMaximoPorcentualField = value
                    Me.RaisePropertyChanged("EstribosSolapadosSolapeMaximoPorcentual")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Reference comparison applies as for the other strings. An equal file name passed as a
        ''' new String instance still raises PropertyChanged.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Integer array property. It is Nothing until assigned, so readers must guard before
        ''' indexing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FusteH() As Integer()
            Get
                Return Me.FusteHField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FusteHField, value) <> true) Then
                    Me.FusteHField = value
                    Me.RaisePropertyChanged("FusteH")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FusteLado1() As Integer()
            Get
                Return Me.FusteLado1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.FusteLado1Field, value) <> true) Then
                    Me.FusteLado1Field = value
                    Me.RaisePropertyChanged("FusteLado1")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FusteLado2() As Integer()
            Get
                Return Me.FusteLado2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.FusteLado2Field, value) <> true) Then
                    Me.FusteLado2Field = value
                    Me.RaisePropertyChanged("FusteLado2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer scalar. Its default of 0 until assigned is indistinguishable from an explicit 0.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LosaSubpresionEspesor() As Integer()
            Get
                Return Me.LosaSubpresionEspesorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LosaSubpresionEspesorField, value) <> true) Then
                    Me.LosaSubpresionEspesorField = value
                    Me.RaisePropertyChanged("LosaSubpresionEspesor")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String member with the usual reference-based change check. Setting it back to Nothing
        ''' from a message raises an event.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Outer and inner arrays of this Integer()() are shared with the caller. Only assigning a
        ''' new outer array notifies listeners.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionCantidad() As Integer()()
            Get
                Return Me.PosicionCantidadField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionCantidadField, value) <> true) Then
                    Me.PosicionCantidadField = value
                    Me.RaisePropertyChanged("PosicionCantidad")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Double()() property. Inner arrays can be replaced in place through the returned outer
        ''' array, and no event is raised for that.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionEstribosModulo() As Integer()()
            Get
                Return Me.PosicionEstribosModuloField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionEstribosModuloField, value) <> true) Then
                    Me.PosicionEstribosModuloField = value
                    Me.RaisePropertyChanged("PosicionEstribosModulo")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' The three-level jagged type is written as nested collections, three levels deep, on the
        ''' wire. A peer must declare the same nesting, or deserialization of this member fails or
        ''' loses data.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosicionLargos() As Integer()()()
            Get
                Return Me.PosicionLargosField
            End Get
            Set
                ' Only the outermost reference is compared. Replacing any inner or innermost array
                ' through the getter goes unnoticed by this check and by listeners.
                If (Object.ReferenceEquals(Me.PosicionLargosField, value) <> true) Then
                    Me.PosicionLargosField = value
                    Me.RaisePropertyChanged("PosicionLargos")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Integer()() property. The class places no limit on the integers it holds, so any meaning
        ''' given to particular numbers belongs to other code.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' One-dimensional Integer array under the same reference-only change check.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PrimeraPosicionBarrasColumnas() As Integer()
            Get
                Return Me.PrimeraPosicionBarrasColumnasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrimeraPosicionBarrasColumnasField, value) <> true) Then
                    Me.PrimeraPosicionBarrasColumnasField = value
                    Me.RaisePropertyChanged("PrimeraPosicionBarrasColumnas")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PrimeraPosicionEstribosColumnas() As Integer()
            Get
                Return Me.PrimeraPosicionEstribosColumnasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrimeraPosicionEstribosColumnasField, value) <> true) Then
                    Me.PrimeraPosicionEstribosColumnasField = value
                    Me.RaisePropertyChanged("PrimeraPosicionEstribosColumnas")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Long scalar. A value above Integer.MaxValue, such as 3000000000, is stored and notified
        ''' without overflow because the field is Long.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                Return Me.ProyectoIdField
            End Get
            Set
                ' Int64.Equals compares values, so reassigning the current id is a no-op with no
                ' event.
                If (Me.ProyectoIdField.Equals(value) <> true) Then
                    Me.ProyectoIdField = value
                    Me.RaisePropertyChanged("ProyectoId")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Double scalar stored as given. Example: setting 0.05 when the field already holds 0.05
        ''' raises nothing, while 0.050000001 differs and raises.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecubBaseEnM() As Double
            Get
                Return Me.RecubBaseEnMField
            End Get
            Set
                ' Equality is exact, with no tolerance. A value that differs only by
                ' floating-point rounding counts as a change.
                If (Me.RecubBaseEnMField.Equals(value) <> true) Then
                    Me.RecubBaseEnMField = value
                    Me.RaisePropertyChanged("RecubBaseEnM")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecubColumnaEnM() As Double
            Get
                Return Me.RecubColumnaEnMField
            End Get
            Set
                If (Me.RecubColumnaEnMField.Equals(value) <> true) Then
                    Me.RecubColumnaEnMField = value
                    Me.RaisePropertyChanged("RecubColumnaEnM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer setting. The setter performs no rounding itself; it only stores and notifies.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValorRedondeoBarras() As Integer
            Get
                Return Me.ValorRedondeoBarrasField
            End Get
            Set
                ' Value comparison, so repeating the current number does nothing.
                If (Me.ValorRedondeoBarrasField.Equals(value) <> true) Then
                    Me.ValorRedondeoBarrasField = value
                    Me.RaisePropertyChanged("ValorRedondeoBarras")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ValorRedondeoEstribos() As Integer
            Get
                Return Me.ValorRedondeoEstribosField
            End Get
            Set
                If (Me.ValorRedondeoEstribosField.Equals(value) <> true) Then
                    Me.ValorRedondeoEstribosField = value
                    Me.RaisePropertyChanged("ValorRedondeoEstribos")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required by IExtensibleDataObject. During data contract deserialization, elements that
        ''' match no DataMember land here, and they are written back out on the next serialization,
        ''' so a newer peer's extra data survives a round trip. Browsable(false) hides the property
        ''' from property grids and designers.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data properties, this setter stores every value without a comparison
                ' and raises no PropertyChanged, so listeners never hear about changes to
                ' extension data.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The single event used by every notifying setter. Handlers run synchronously on the
        ''' thread that calls the setter, so a UI-bound handler sees calls from whatever thread sets
        ''' the property.
        ''' </summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can raise notifications for their own properties. The name
        ''' passed must match a property name exactly for binding code to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent in Visual Basic does nothing when no handler is attached. Setting
            ' properties on an object with no subscribers, such as one in the middle of
            ' deserialization, therefore cannot throw from here. A new PropertyChangedEventArgs is
            ' allocated on each call.
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
