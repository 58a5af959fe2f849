Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.Serialization


Namespace QuaveTra
''' <summary>
''' Data contract exchanged with the WCF service. The Name and Namespace given here, together with
''' each DataMember property name, form the wire contract. Renaming the class or a property changes
''' the element name. The other side then leaves that member at its default rather than failing,
''' because no member is marked IsRequired. No DataMember sets Order, so members are written in
''' alphabetical order of their names. Serializable and the OptionalField attributes serve the
''' separate formatter path. DebuggerStepThrough makes the debugger step over all these accessors.
''' </summary>
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="AcBasesAisladas", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA")> _
Public Class AcBasesAisladas
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds incoming members that this contract does not declare, so a record read from the
    ''' service and sent back keeps them. NonSerialized affects only the formatter path. The
    ''' DataContractSerializer reaches this through IExtensibleDataObject, not as a field. Replacing
    ''' or clearing it drops those unknown members on the next send.
    ''' </summary>
    <System.NonSerialized()> _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' Every field is optional on both paths. A payload that lacks a member leaves the field at its
    ''' default: Nothing for arrays and strings, 0 for numbers, False for Booleans. Readers must
    ''' expect Nothing arrays after deserialization, not empty ones.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraDibujoX1Field()() As Double

    ''' <summary>
    ''' Declared with the same Double()() shape as BarraDibujoX1Field, yet the two are read, stored
    ''' and notified separately. A payload may carry one and omit the other, which leaves this field
    ''' Nothing while its neighbour is filled, and no code here detects that.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraDibujoY1Field()() As Double

    ''' <summary>
    ''' Jagged: each inner array is a separate object. Inner arrays may be Nothing or differ in
    ''' length from one another, and nothing in this class checks or aligns them.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraGrafismoField()() As Integer

    ''' <summary>
    ''' The element type is part of the wire shape. Arrays are written as item elements named after
    ''' their type, so changing Integer to Double here changes what the other side must read, and
    ''' the two sides stop agreeing on this member.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraLado1ConGanchoField()() As Integer

    ''' <summary>
    ''' Shares its shape with BarraLado1ConGanchoField, but nothing links the two. Assigning one
    ''' property never touches the other field and never raises the other property's event.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraLado2ConGanchoField()() As Integer

    ''' <summary>
    ''' No constructor or initializer assigns any field, so this stays Nothing on a new instance
    ''' until a payload or a setter fills it. Indexing it earlier, for example BarraPosicion(0),
    ''' throws NullReferenceException.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BarraPosicionField()() As Integer

    ''' <summary>
    ''' A single-level Integer array of any length, including zero. Nothing and an empty array are
    ''' distinct values, and the serializer keeps them apart: Nothing is written as a nil element
    ''' and an empty array as an element with no items, and each reads back as it went out.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseA3Field() As Integer

    ''' <summary>
    ''' Nothing ties this array's length to BaseArmad1DiametroField or to any other array. Code that
    ''' reads several of these arrays with one shared index must bound its loop by the shortest one.
    ''' With lengths 4 and 3, index 3 exists only in the first.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseArmad1CantidadField() As Integer

    ''' <summary>
    ''' Holds Double values, so fractions and the special values NaN and infinity can be stored
    ''' here. The setter's reference check never looks at the elements, so no element value is ever
    ''' rejected.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseArmad1DiametroField() As Double

    ''' <summary>
    ''' Like its Diametro counterpart, this array is never compared in length or content with any
    ''' other member of the record.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseArmad2CantidadField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseArmad2DiametroField() As Double

    ''' <summary>
    ''' Any Double is stored as given, including zero and negative values. This record applies no
    ''' range rule to the elements.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseArmadLateralDiametroField() As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseArmadLateralSeparacionField() As Integer

    ''' <summary>
    ''' The wire name is exactly BaseD, and the DataContractSerializer matches it case-sensitively.
    ''' If a peer sends an element spelled differently, this class does not recognize it, so the
    ''' value is kept in ExtensionData and this field stays Nothing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseDField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseLado1Field() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BaseLado2Field() As Integer

    ''' <summary>
    ''' Unlike the Base arrays around it, this holds a single Integer for the whole record. A
    ''' payload without it leaves 0, and a reader cannot tell that apart from an explicit 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BasesCantidadAImprimirField As Integer

    ''' <summary>
    ''' The elements may themselves be Nothing. Each Nothing element is written as nil and read back
    ''' as Nothing, so code that walks this array must test every element, not only the array.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BasesNombreField() As String

    ''' <summary>
    ''' Held as one String, not as an array. Nothing in this class splits, trims or checks its text.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BloquesNombresField As String

    ''' <summary>
    ''' Its values are never compared with the length of any other array in this record. Negative or
    ''' oversized counts are stored without complaint.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadGrafismosField() As Integer

    ''' <summary>
    ''' Independent of CantidadPosicionesGanchosField and CantidadPôsicionesEstribosField. Each of
    ''' the three is assigned, compared and notified on its own.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadPosicionesField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadPosicionesGanchosField() As Integer

    ''' <summary>
    ''' The accented character is part of both the property name and the serialized element name.
    ''' Changing the spelling changes the wire name, and the value would no longer match what the
    ''' service sends or expects.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CantidadPôsicionesEstribosField() As Integer

    ''' <summary>
    ''' With no Order set, members are written in ordinal order of their names. ColumnaEsquina sorts
    ''' before ColumnaEstribo because the names first differ at 'q' and 't'. The declaration order
    ''' here happens to follow that order, but declaration order has no effect on the wire.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEsquinaCantidadField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEsquinaDiametroField() As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEstriboDiametroField() As Double

    ''' <summary>
    ''' Integer array elements take whole numbers only. If a payload holds a fractional item such as
    ''' 1.5, it cannot be read into this array, so reading the message fails instead of rounding the
    ''' value.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaEstriboSeparacionField() As Integer

    ''' <summary>
    ''' ColumnaLado1 sorts before ColumnaLado1Cantidad because it is a prefix of it, and
    ''' ColumnaLado1Diametro follows because 'C' comes before 'D'. ColumnaLado2 and its pair come
    ''' after all three, since '1' sorts before '2'.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado1Field() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado1CantidadField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado1DiametroField() As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado2Field() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado2CantidadField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ColumnaLado2DiametroField() As Double

    ''' <summary>
    ''' Another whole-string member. If a peer sends an empty element, it arrives as an empty
    ''' String, not as Nothing, and the two stay distinct on the way back out.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ConsultaDetalleValuesField As String

    ''' <summary>
    ''' Accepts the full Int32 range with no range check. A negative value is stored and sent back
    ''' unchanged.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private DiametrosEmpalmeField As Integer

    ''' <summary>
    ''' A Boolean has only False and True. A payload that omits this member leaves False, which
    ''' cannot be told apart from an explicit False.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribadoPrincipalSoloPerimetralField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnRomboField As Boolean

    ''' <summary>
    ''' No relation with EstriboEnRomboLadoMenorMinimoField is checked. Any pair of Integer values,
    ''' in either order, is stored as given.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnRomboLadoMayorMaximoField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnRomboLadoMenorMinimoField As Integer

    ''' <summary>
    ''' The lowercase r in Enrombo is part of both the property name and the wire name. Ordinal
    ''' ordering places it after EstriboEnRomboLadoMenorMinimo, because 'R' sorts before 'r'.
    ''' Writing it with a capital R would change the element name the peer expects.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboEnromboRelacionMaximaLadosField As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboSecundarioCerradoPermitidoField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboSecundarioDimensionMinimaField As Integer

    ''' <summary>
    ''' Zero and negative values pass through unchecked. The setter compares only against the
    ''' current value, never against any limit.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstriboSecundarioMaximoBarrasField As Integer

    ''' <summary>
    ''' Ordinal ordering puts every EstribosSolapados member after every EstriboSecundario member.
    ''' The names first differ at 'S' against 's', and uppercase letters sort before lowercase.
    ''' EstribadoPrincipalSoloPerimetral comes before both, since 'a' sorts before 'o'.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosLadoMaximoEstriboField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosLadoMayorMaximoField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosLadoMayorMinimoField As Integer

    ''' <summary>
    ''' This Double is never compared with EstriboEnromboRelacionMaximaLadosField or with any other
    ''' ratio in the record. Each keeps whatever it was last given.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosRelacionMinimaLadosField As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosSolapeMaximoField As Integer

    ''' <summary>
    ''' Stored and sent with no scaling or range check. The Double goes out exactly as it was
    ''' assigned.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosSolapeMaximoPorcentualField As Double

    ''' <summary>
    ''' Nothing keeps this at or below EstribosSolapadosSolapeMaximoField. Each of the two is set,
    ''' compared and notified separately.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstribosSolapadosSolapeMinimoField As Integer

    ''' <summary>
    ''' Kept as plain text. Nothing in this class opens, validates or normalizes it as a path.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ExcelDataFileNameField As String

    ''' <summary>
    ''' Nothing until assigned. Its length is independent of FusteLado1Field and FusteLado2Field, so
    ''' parallel indexing across the three needs its own bounds check.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FusteHField() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FusteLado1Field() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FusteLado2Field() As Integer

    ''' <summary>
    ''' LongitudGanchosBarrasField and LongitudGanchosEstribosField are separate scalars. Setting
    ''' one never raises the other's event.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LongitudGanchosBarrasField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LongitudGanchosEstribosField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LosaSubpresionEspesorField() As Integer

    ''' <summary>
    ''' Starts as Nothing, and the class never writes it on its own. Any text it holds came from a
    ''' payload or from a caller using the setter.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private MensajeErrorField As String

    ''' <summary>
    ''' Each Posicion field is jagged, so the outer array and any single inner array may be Nothing
    ''' independently. Test both levels before reading an element.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionCantidadField()() As Integer

    ''' <summary>
    ''' Holds Double inner arrays while its Posicion neighbours hold Integer. Under Option Strict
    ''' On, copying values between them needs an explicit conversion such as CInt or CDbl.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionDiametroField()() As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionEstribosModuloField()() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionEstribosPrimeraBarraField()() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionEstribosSolapeOSeparacionField()() As Integer

    ''' <summary>
    ''' Three levels of jagged arrays. The outer array, any middle array or any innermost array may
    ''' each be Nothing independently.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionLargosField()()() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionRepeticionesField()() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionSeparacionField()() As Integer

    ''' <summary>
    ''' Values are stored as given. No element is checked against any set of allowed values.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PosicionTipoBarraField()() As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PrimeraPosicionBarrasColumnasField() As Integer

    ''' <summary>
    ''' Independent of PrimeraPosicionBarrasColumnasField. Neither array's length or content is
    ''' compared with the other.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PrimeraPosicionEstribosColumnasField() As Integer

    ''' <summary>
    ''' A 64-bit value. A consumer that narrows it with CInt gets an OverflowException for any id
    ''' above 2147483647. For example, 3000000000 fits here but not in an Integer.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ProyectoIdField As Long

    ''' <summary>
    ''' A String that starts as Nothing. It follows the same reference comparison as the other
    ''' String members.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PruebaField As String

    ''' <summary>
    ''' A scalar Double that stays 0.0 when the payload omits it. No unit conversion or range check
    ''' is applied here.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private RecubBaseEnMField As Double

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private RecubColumnaEnMField As Double

    ''' <summary>
    ''' Stays 0 when the payload omits it. The class does not interpret the value; it only stores
    ''' and sends it.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ValorRedondeoBarrasField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ValorRedondeoEstribosField As Integer

    ''' <summary>
    ''' Raised synchronously on the thread that calls the setter. A handler that throws propagates
    ''' out of the setter after the field has already been assigned. The new value stays stored even
    ''' though the caller sees an exception.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Used by the serializer to carry undeclared members. It is not a DataMember and deliberately
    ''' raises no change event.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            ' Hands out the stored ExtensionDataObject itself. Assigning it to another record
            ' makes that record send the same unknown members, because the setter stores whatever
            ' it is given.
            Return Me.extensionDataField
        End Get
        Set(ByVal value As Global.System.Runtime.Serialization.ExtensionDataObject)
            ' Unlike every DataMember setter, this one assigns unconditionally, with no comparison
            ' and no event.
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' The deserializer assigns DataMember properties through these setters. A freshly created
    ''' instance has no subscribers, so no listener is notified while a payload is being read.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraDibujoX1() As Double()()
        Get
            ' Returns the stored array itself, not a copy. Callers share it, and element changes
            ' made through it are seen by every holder of this record.
            Return Me.BarraDibujoX1Field
        End Get
        Set(ByVal value As Double()())
            ' Array properties compare by reference. Reassigning the same instance raises nothing,
            ' even if its elements were changed in place. Assigning a new array with identical
            ' contents does raise. To notify after editing elements, assign a new array.
            If (Object.ReferenceEquals(Me.BarraDibujoX1Field, value) <> True) Then
                ' The field is assigned before the event is raised, so a handler that reads
                ' BarraDibujoX1 inside PropertyChanged already sees the new array.
                Me.BarraDibujoX1Field = value
                Me.RaisePropertyChanged("BarraDibujoX1")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraDibujoY1() As Double()()
        Get
            ' Returns the outer array, and its inner arrays are the same objects too. A caller
            ' that replaces BarraDibujoY1(0) changes this record without raising any event.
            Return Me.BarraDibujoY1Field
        End Get
        Set(ByVal value As Double()())
            ' The check and the assignment are not synchronized. Two threads that set different
            ' arrays at once can both pass the check, and both events may fire, while only the
            ' later assignment remains stored.
            If (Object.ReferenceEquals(Me.BarraDibujoY1Field, value) <> True) Then
                Me.BarraDibujoY1Field = value
                Me.RaisePropertyChanged("BarraDibujoY1")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraGrafismo() As Integer()()
        Get
            Return Me.BarraGrafismoField
        End Get
        Set(ByVal value As Integer()())
            ' Assigning Nothing over a filled array counts as a change and raises the event.
            ' Assigning Nothing again raises nothing, because two Nothing references are equal.
            If (Object.ReferenceEquals(Me.BarraGrafismoField, value) <> True) Then
                Me.BarraGrafismoField = value
                Me.RaisePropertyChanged("BarraGrafismo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraLado1ConGancho() As Integer()()
        Get
            Return Me.BarraLado1ConGanchoField
        End Get
        Set(ByVal value As Integer()())
            If (Object.ReferenceEquals(Me.BarraLado1ConGanchoField, value) <> True) Then
                Me.BarraLado1ConGanchoField = value
                Me.RaisePropertyChanged("BarraLado1ConGancho")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraLado2ConGancho() As Integer()()
        Get
            Return Me.BarraLado2ConGanchoField
        End Get
        Set(ByVal value As Integer()())
            If (Object.ReferenceEquals(Me.BarraLado2ConGanchoField, value) <> True) Then
                Me.BarraLado2ConGanchoField = value
                Me.RaisePropertyChanged("BarraLado2ConGancho")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BarraPosicion() As Integer()()
        Get
            Return Me.BarraPosicionField
        End Get
        Set(ByVal value As Integer()())
            If (Object.ReferenceEquals(Me.BarraPosicionField, value) <> True) Then
                ' A handler that assigns a different array to BarraPosicion re-enters this setter,
                ' so a nested event is raised before the outer call returns.
                Me.BarraPosicionField = value
                Me.RaisePropertyChanged("BarraPosicion")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseA3() As Integer()
        Get
            Return Me.BaseA3Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseA3Field, value) <> True) Then
                Me.BaseA3Field = value
                Me.RaisePropertyChanged("BaseA3")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseArmad1Cantidad() As Integer()
        Get
            ' Returns Nothing until something is assigned, so reading Length on the result of a
            ' fresh instance throws.
            Return Me.BaseArmad1CantidadField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseArmad1CantidadField, value) <> True) Then
                Me.BaseArmad1CantidadField = value
                Me.RaisePropertyChanged("BaseArmad1Cantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseArmad1Diametro() As Double()
        Get
            Return Me.BaseArmad1DiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.BaseArmad1DiametroField, value) <> True) Then
                Me.BaseArmad1DiametroField = value
                Me.RaisePropertyChanged("BaseArmad1Diametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseArmad2Cantidad() As Integer()
        Get
            Return Me.BaseArmad2CantidadField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseArmad2CantidadField, value) <> True) Then
                Me.BaseArmad2CantidadField = value
                Me.RaisePropertyChanged("BaseArmad2Cantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseArmad2Diametro() As Double()
        Get
            Return Me.BaseArmad2DiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.BaseArmad2DiametroField, value) <> True) Then
                Me.BaseArmad2DiametroField = value
                Me.RaisePropertyChanged("BaseArmad2Diametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseArmadLateralDiametro() As Double()
        Get
            Return Me.BaseArmadLateralDiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.BaseArmadLateralDiametroField, value) <> True) Then
                Me.BaseArmadLateralDiametroField = value
                Me.RaisePropertyChanged("BaseArmadLateralDiametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseArmadLateralSeparacion() As Integer()
        Get
            Return Me.BaseArmadLateralSeparacionField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseArmadLateralSeparacionField, value) <> True) Then
                Me.BaseArmadLateralSeparacionField = value
                Me.RaisePropertyChanged("BaseArmadLateralSeparacion")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseD() As Integer()
        Get
            Return Me.BaseDField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseDField, value) <> True) Then
                Me.BaseDField = value
                Me.RaisePropertyChanged("BaseD")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseLado1() As Integer()
        Get
            Return Me.BaseLado1Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseLado1Field, value) <> True) Then
                Me.BaseLado1Field = value
                Me.RaisePropertyChanged("BaseLado1")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BaseLado2() As Integer()
        Get
            Return Me.BaseLado2Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.BaseLado2Field, value) <> True) Then
                Me.BaseLado2Field = value
                Me.RaisePropertyChanged("BaseLado2")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BasesCantidadAImprimir() As Integer
        Get
            ' Integer is a value type, so the caller receives its own value. Unlike the array
            ' getters, changing the result never changes this record.
            Return Me.BasesCantidadAImprimirField
        End Get
        Set(ByVal value As Integer)
            ' Value-typed properties compare with Equals. Example: setting 3, then 3 again, stores
            ' once and raises one event.
            If (Me.BasesCantidadAImprimirField.Equals(value) <> True) Then
                Me.BasesCantidadAImprimirField = value
                Me.RaisePropertyChanged("BasesCantidadAImprimir")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BasesNombre() As String()
        Get
            Return Me.BasesNombreField
        End Get
        Set(ByVal value As String())
            ' Arrays of strings follow the same reference rule as the other arrays. Editing an
            ' element in place never notifies.
            If (Object.ReferenceEquals(Me.BasesNombreField, value) <> True) Then
                Me.BasesNombreField = value
                Me.RaisePropertyChanged("BasesNombre")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BloquesNombres() As String
        Get
            Return Me.BloquesNombresField
        End Get
        Set(ByVal value As String)
            ' Strings are compared by reference here, not by content. Assigning a different String
            ' instance with the same text still stores it and raises an event. Going from Nothing
            ' to any string, or back, counts as a change.
            If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> True) Then
                ' Literal strings are interned, so assigning the same literal twice stores it once
                ' and raises once. Text built at run time with the same content is a different
                ' instance, so it is stored again and raises again.
                Me.BloquesNombresField = value
                Me.RaisePropertyChanged("BloquesNombres")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadGrafismos() As Integer()
        Get
            Return Me.CantidadGrafismosField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.CantidadGrafismosField, value) <> True) Then
                Me.CantidadGrafismosField = value
                Me.RaisePropertyChanged("CantidadGrafismos")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadPosiciones() As Integer()
        Get
            Return Me.CantidadPosicionesField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.CantidadPosicionesField, value) <> True) Then
                Me.CantidadPosicionesField = value
                Me.RaisePropertyChanged("CantidadPosiciones")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadPosicionesGanchos() As Integer()
        Get
            Return Me.CantidadPosicionesGanchosField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.CantidadPosicionesGanchosField, value) <> True) Then
                Me.CantidadPosicionesGanchosField = value
                Me.RaisePropertyChanged("CantidadPosicionesGanchos")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CantidadPôsicionesEstribos() As Integer()
        Get
            Return Me.CantidadPôsicionesEstribosField
        End Get
        Set(ByVal value As Integer())
            ' The reference check is the same as for the other arrays. The accented name affects
            ' only the wire name and the event literal below.
            If (Object.ReferenceEquals(Me.CantidadPôsicionesEstribosField, value) <> True) Then
                Me.CantidadPôsicionesEstribosField = value
                ' The literal keeps the ô. A listener that compares PropertyName with the
                ' unaccented spelling never matches this event.
                Me.RaisePropertyChanged("CantidadPôsicionesEstribos")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEsquinaCantidad() As Integer()
        Get
            Return Me.ColumnaEsquinaCantidadField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.ColumnaEsquinaCantidadField, value) <> True) Then
                ' An empty array assigned over Nothing raises the event once. A second, separate
                ' empty array raises again, because the two are different instances.
                Me.ColumnaEsquinaCantidadField = value
                Me.RaisePropertyChanged("ColumnaEsquinaCantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEsquinaDiametro() As Double()
        Get
            Return Me.ColumnaEsquinaDiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.ColumnaEsquinaDiametroField, value) <> True) Then
                Me.ColumnaEsquinaDiametroField = value
                Me.RaisePropertyChanged("ColumnaEsquinaDiametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEstriboDiametro() As Double()
        Get
            Return Me.ColumnaEstriboDiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.ColumnaEstriboDiametroField, value) <> True) Then
                Me.ColumnaEstriboDiametroField = value
                Me.RaisePropertyChanged("ColumnaEstriboDiametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaEstriboSeparacion() As Integer()
        Get
            Return Me.ColumnaEstriboSeparacionField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.ColumnaEstriboSeparacionField, value) <> True) Then
                ' Accepts any instance, including arrays shared with other records. This class
                ' holds a reference, so later edits made through either holder are visible to
                ' both.
                Me.ColumnaEstriboSeparacionField = value
                Me.RaisePropertyChanged("ColumnaEstriboSeparacion")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado1() As Integer()
        Get
            Return Me.ColumnaLado1Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.ColumnaLado1Field, value) <> True) Then
                Me.ColumnaLado1Field = value
                Me.RaisePropertyChanged("ColumnaLado1")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado1Cantidad() As Integer()
        Get
            Return Me.ColumnaLado1CantidadField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.ColumnaLado1CantidadField, value) <> True) Then
                Me.ColumnaLado1CantidadField = value
                Me.RaisePropertyChanged("ColumnaLado1Cantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado1Diametro() As Double()
        Get
            Return Me.ColumnaLado1DiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.ColumnaLado1DiametroField, value) <> True) Then
                Me.ColumnaLado1DiametroField = value
                Me.RaisePropertyChanged("ColumnaLado1Diametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado2() As Integer()
        Get
            Return Me.ColumnaLado2Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.ColumnaLado2Field, value) <> True) Then
                Me.ColumnaLado2Field = value
                Me.RaisePropertyChanged("ColumnaLado2")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado2Cantidad() As Integer()
        Get
            Return Me.ColumnaLado2CantidadField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.ColumnaLado2CantidadField, value) <> True) Then
                Me.ColumnaLado2CantidadField = value
                Me.RaisePropertyChanged("ColumnaLado2Cantidad")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ColumnaLado2Diametro() As Double()
        Get
            Return Me.ColumnaLado2DiametroField
        End Get
        Set(ByVal value As Double())
            If (Object.ReferenceEquals(Me.ColumnaLado2DiametroField, value) <> True) Then
                Me.ColumnaLado2DiametroField = value
                Me.RaisePropertyChanged("ColumnaLado2Diametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ConsultaDetalleValues() As String
        Get
            Return Me.ConsultaDetalleValuesField
        End Get
        Set(ByVal value As String)
            ' Assigning String.Empty after Nothing raises the event, because Nothing and an empty
            ' String are different references.
            If (Object.ReferenceEquals(Me.ConsultaDetalleValuesField, value) <> True) Then
                Me.ConsultaDetalleValuesField = value
                Me.RaisePropertyChanged("ConsultaDetalleValues")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property DiametrosEmpalme() As Integer
        Get
            Return Me.DiametrosEmpalmeField
        End Get
        Set(ByVal value As Integer)
            ' Integer.Equals compares values. On a new instance the field already holds 0, so
            ' assigning 0 raises nothing, and assigning 5 then 5 raises exactly one event.
            If (Me.DiametrosEmpalmeField.Equals(value) <> True) Then
                Me.DiametrosEmpalmeField = value
                Me.RaisePropertyChanged("DiametrosEmpalme")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribadoPrincipalSoloPerimetral() As Boolean
        Get
            Return Me.EstribadoPrincipalSoloPerimetralField
        End Get
        Set(ByVal value As Boolean)
            ' On a new instance the field is False. The first assignment of False raises nothing,
            ' and the first True raises one event.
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboEnRomboLadoMayorMaximo() As Integer
        Get
            Return Me.EstriboEnRomboLadoMayorMaximoField
        End Get
        Set(ByVal value As Integer)
            ' The value is stored even if it is smaller than EstriboEnRomboLadoMenorMinimo. The
            ' comparison here involves only this property's own old value.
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstriboEnromboRelacionMaximaLados() As Double
        Get
            Return Me.EstriboEnromboRelacionMaximaLadosField
        End Get
        Set(ByVal value As Double)
            ' Double.Equals treats NaN as equal to NaN, so setting NaN twice raises one event. It
            ' also treats 0.0 as equal to -0.0, so switching the sign of zero neither stores the
            ' new value nor notifies. The field keeps its old sign.
            If (Me.EstriboEnromboRelacionMaximaLadosField.Equals(value) <> True) Then
                Me.EstriboEnromboRelacionMaximaLadosField = value
                Me.RaisePropertyChanged("EstriboEnromboRelacionMaximaLados")
            End If
        End Set
    End Property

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
            ' Zero and negative values are stored like any other Integer. The only condition is
            ' that the value differs from the one already held.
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosLadoMaximoEstribo() As Integer
        Get
            Return Me.EstribosSolapadosLadoMaximoEstriboField
        End Get
        Set(ByVal value As Integer)
            ' Each Integer setter in this class follows the same rule. Equal values are ignored,
            ' and any different value is stored, then announced.
            If (Me.EstribosSolapadosLadoMaximoEstriboField.Equals(value) <> True) Then
                Me.EstribosSolapadosLadoMaximoEstriboField = value
                Me.RaisePropertyChanged("EstribosSolapadosLadoMaximoEstribo")
            End If
        End Set
    End Property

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

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosRelacionMinimaLados() As Double
        Get
            Return Me.EstribosSolapadosRelacionMinimaLadosField
        End Get
        Set(ByVal value As Double)
            ' Same Double comparison rules apply: NaN repeats are ignored, and a zero of the other
            ' sign is not stored.
            If (Me.EstribosSolapadosRelacionMinimaLadosField.Equals(value) <> True) Then
                Me.EstribosSolapadosRelacionMinimaLadosField = value
                Me.RaisePropertyChanged("EstribosSolapadosRelacionMinimaLados")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosSolapeMaximo() As Integer
        Get
            Return Me.EstribosSolapadosSolapeMaximoField
        End Get
        Set(ByVal value As Integer)
            ' Setting this property raises only its own name. Listeners interested in
            ' EstribosSolapadosSolapeMinimo see nothing from this change.
            If (Me.EstribosSolapadosSolapeMaximoField.Equals(value) <> True) Then
                Me.EstribosSolapadosSolapeMaximoField = value
                Me.RaisePropertyChanged("EstribosSolapadosSolapeMaximo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstribosSolapadosSolapeMaximoPorcentual() As Double
        Get
            Return Me.EstribosSolapadosSolapeMaximoPorcentualField
        End Get
        Set(ByVal value As Double)
            ' Double.Equals compares exact values. After assigning 0.3, assigning 0.1 + 0.2 counts
            ' as a change, because that sum is 0.30000000000000004, so the event is raised.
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
            ' A path with the same text built at run time is a new String instance, so it is
            ' stored again and raises again.
            If (Object.ReferenceEquals(Me.ExcelDataFileNameField, value) <> True) Then
                Me.ExcelDataFileNameField = value
                Me.RaisePropertyChanged("ExcelDataFileName")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FusteH() As Integer()
        Get
            Return Me.FusteHField
        End Get
        Set(ByVal value As Integer())
            ' Replacing the whole array is the only way to get a notification for FusteH. Editing
            ' elements in place is silent.
            If (Object.ReferenceEquals(Me.FusteHField, value) <> True) Then
                Me.FusteHField = value
                Me.RaisePropertyChanged("FusteH")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FusteLado1() As Integer()
        Get
            Return Me.FusteLado1Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.FusteLado1Field, value) <> True) Then
                Me.FusteLado1Field = value
                Me.RaisePropertyChanged("FusteLado1")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FusteLado2() As Integer()
        Get
            Return Me.FusteLado2Field
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.FusteLado2Field, value) <> True) Then
                Me.FusteLado2Field = value
                Me.RaisePropertyChanged("FusteLado2")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LongitudGanchosBarras() As Integer
        Get
            Return Me.LongitudGanchosBarrasField
        End Get
        Set(ByVal value As Integer)
            ' Integer comparison by value. Assigning the current value, including the initial 0,
            ' stores nothing and raises nothing.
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LosaSubpresionEspesor() As Integer()
        Get
            Return Me.LosaSubpresionEspesorField
        End Get
        Set(ByVal value As Integer())
            ' Assigning an array that is also held by another property, or by another record, is
            ' allowed. Both then share one instance and see each other's element edits.
            If (Object.ReferenceEquals(Me.LosaSubpresionEspesorField, value) <> True) Then
                Me.LosaSubpresionEspesorField = value
                Me.RaisePropertyChanged("LosaSubpresionEspesor")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property MensajeError() As String
        Get
            Return Me.MensajeErrorField
        End Get
        Set(ByVal value As String)
            ' The setter stores any String, including Nothing and empty text. It raises only when
            ' the reference differs from the one already held.
            If (Object.ReferenceEquals(Me.MensajeErrorField, value) <> True) Then
                Me.MensajeErrorField = value
                Me.RaisePropertyChanged("MensajeError")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each jagged property here is independent of the others. Nothing ties the outer lengths of
    ''' these arrays together, so consumers indexing them in parallel must check lengths themselves.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionCantidad() As Integer()()
        Get
            ' Returns the outer array. Code that resizes an inner array must assign the new inner
            ' array back into the outer one, and even then no event is raised.
            Return Me.PosicionCantidadField
        End Get
        Set(ByVal value As Integer()())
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
        Set(ByVal value As Double()())
            ' Inner arrays of different lengths are stored as they are. The serializer writes each
            ' inner array with its own item count.
            If (Object.ReferenceEquals(Me.PosicionDiametroField, value) <> True) Then
                Me.PosicionDiametroField = value
                Me.RaisePropertyChanged("PosicionDiametro")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionEstribosModulo() As Integer()()
        Get
            Return Me.PosicionEstribosModuloField
        End Get
        Set(ByVal value As Integer()())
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
        Set(ByVal value As Integer()())
            ' Assigning a new outer array that reuses the old inner arrays still raises the event,
            ' because only the outer reference is compared.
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
        Set(ByVal value As Integer()())
            If (Object.ReferenceEquals(Me.PosicionEstribosSolapeOSeparacionField, value) <> True) Then
                Me.PosicionEstribosSolapeOSeparacionField = value
                Me.RaisePropertyChanged("PosicionEstribosSolapeOSeparacion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reference comparison applies only to the outer array. Replacing a middle or inner array in
    ''' place raises nothing.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PosicionLargos() As Integer()()()
        Get
            ' Returns the outer array. Writing PosicionLargos(i)(j)(k) changes this record in
            ' place, and every earlier reader holding the same reference sees the change.
            Return Me.PosicionLargosField
        End Get
        Set(ByVal value As Integer()()())
            ' A new outer array raises the event even if every middle and inner array in it is the
            ' same instance as before.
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
        Set(ByVal value As Integer()())
            ' Like the other Posicion setters, this compares only the outer reference. Its length
            ' is never checked against PosicionCantidad or PosicionSeparacion.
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
        Set(ByVal value As Integer()())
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
        Set(ByVal value As Integer()())
            If (Object.ReferenceEquals(Me.PosicionTipoBarraField, value) <> True) Then
                Me.PosicionTipoBarraField = value
                Me.RaisePropertyChanged("PosicionTipoBarra")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PrimeraPosicionBarrasColumnas() As Integer()
        Get
            Return Me.PrimeraPosicionBarrasColumnasField
        End Get
        Set(ByVal value As Integer())
            ' Nothing assigned over Nothing raises nothing. Assigning an array for the first time
            ' always raises once.
            If (Object.ReferenceEquals(Me.PrimeraPosicionBarrasColumnasField, value) <> True) Then
                Me.PrimeraPosicionBarrasColumnasField = value
                Me.RaisePropertyChanged("PrimeraPosicionBarrasColumnas")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PrimeraPosicionEstribosColumnas() As Integer()
        Get
            Return Me.PrimeraPosicionEstribosColumnasField
        End Get
        Set(ByVal value As Integer())
            If (Object.ReferenceEquals(Me.PrimeraPosicionEstribosColumnasField, value) <> True) Then
                Me.PrimeraPosicionEstribosColumnasField = value
                Me.RaisePropertyChanged("PrimeraPosicionEstribosColumnas")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compared with Equals like the other numbers. If the payload omits it, it stays 0.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ProyectoId() As Long
        Get
            ' Long is a value type, so the caller receives its own copy of the number. Changing it
            ' does not change this record.
            Return Me.ProyectoIdField
        End Get
        Set(ByVal value As Long)
            ' Long.Equals compares values. Assigning 0 to a new instance raises nothing, and
            ' assigning 42 twice raises once.
            If (Me.ProyectoIdField.Equals(value) <> True) Then
                Me.ProyectoIdField = value
                Me.RaisePropertyChanged("ProyectoId")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Prueba() As String
        Get
            Return Me.PruebaField
        End Get
        Set(ByVal value As String)
            ' Follows the same reference rule as the other String members. Equal text held in
            ' different instances still counts as a change.
            If (Object.ReferenceEquals(Me.PruebaField, value) <> True) Then
                Me.PruebaField = value
                Me.RaisePropertyChanged("Prueba")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Double compared with Equals. See the NaN and signed-zero rules above; a repeated value
    ''' raises nothing.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RecubBaseEnM() As Double
        Get
            Return Me.RecubBaseEnMField
        End Get
        Set(ByVal value As Double)
            If (Me.RecubBaseEnMField.Equals(value) <> True) Then
                Me.RecubBaseEnMField = value
                Me.RaisePropertyChanged("RecubBaseEnM")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property RecubColumnaEnM() As Double
        Get
            Return Me.RecubColumnaEnMField
        End Get
        Set(ByVal value As Double)
            ' An assigned value is stored exactly. A value such as 0.025 may print differently
            ' after arithmetic, but this setter compares it only with the stored bits.
            If (Me.RecubColumnaEnMField.Equals(value) <> True) Then
                Me.RecubColumnaEnMField = value
                Me.RaisePropertyChanged("RecubColumnaEnM")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ValorRedondeoBarras() As Integer
        Get
            Return Me.ValorRedondeoBarrasField
        End Get
        Set(ByVal value As Integer)
            ' Rounding is not applied here. The property stores the Integer and sends it
            ' unchanged.
            If (Me.ValorRedondeoBarrasField.Equals(value) <> True) Then
                Me.ValorRedondeoBarrasField = value
                Me.RaisePropertyChanged("ValorRedondeoBarras")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ValorRedondeoEstribos() As Integer
        Get
            Return Me.ValorRedondeoEstribosField
        End Get
        Set(ByVal value As Integer)
            If (Me.ValorRedondeoEstribosField.Equals(value) <> True) Then
                ' The last DataMember in both declaration and ordinal order. As in every setter,
                ' the field is written before the event, so a handler that reads the property sees
                ' the new value.
                Me.ValorRedondeoEstribosField = value
                Me.RaisePropertyChanged("ValorRedondeoEstribos")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Protected so a derived class can raise the event for its own properties. In VB, RaiseEvent
    ''' does nothing when no handler is subscribed, so setters work without listeners. Every setter
    ''' passes its property name as a string literal. Renaming a property without updating that
    ''' literal makes notifications carry the old name, and listeners bound by name stop updating.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' A new PropertyChangedEventArgs is created on each call. The sender is always this
        ' instance.
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
