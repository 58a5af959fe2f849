Namespace QuaveTra
''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.SerializableAttribute(), _
 System.Runtime.Serialization.DataContractAttribute(Name:="DatosCliente", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA")> _
Public Class DatosCliente
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' This class is the customer, licence and message record exchanged with the remote service.
    ''' The contract name and namespace above must match the service's, or the members fail to bind,
    ''' and the debugger steps over these members. The NonSerialized mark keeps this field out of
    ''' the formatter used for Serializable types. Under data-contract serialization the field holds
    ''' members this class does not declare, so a record that is read and then sent back keeps them.
    ''' </summary>
    <NonSerialized()> _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' Because DataContract is present, the data-contract serializer uses only the members marked
    ''' DataMember, not these fields. OptionalField lets the formatter used for Serializable types
    ''' read streams that lack this field, leaving it Nothing, and every field below carries the
    ''' mark for the same reason. That formatter stores fields by name, so renaming a backing field
    ''' breaks streams it has already written.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ApellidoField As String

    ''' <summary>
    ''' Like every backing field here, it has no initializer. A record built with New starts with
    ''' Nothing in it. A record read by the data-contract serializer starts the same way, because
    ''' that serializer creates the object without running a constructor.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CelularField As String

    ''' <summary>
    ''' Each backing field is Private and is used only by its own property. That makes the setter
    ''' the one place where a change to the value is announced through PropertyChanged. Code inside
    ''' this class that assigns a field directly would change the value without any event.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CodigoVerificacionField As String

    ''' <summary>
    ''' ComputerName and ComputerName_Stored are kept in separate fields. No member reads one to
    ''' fill or check the other, so the code that sets them decides whether they agree.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ComputerNameField As String

    ''' <summary>
    ''' The underscore is part of the property name, and so it is also part of the wire name. The
    ''' serializer matches that name exactly, including letter case.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ComputerName_StoredField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ComputerUsernameField As String

    ''' <summary>
    ''' The text is not checked for form. Any string is accepted and stored, including an empty one.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EmailField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EmpresaEstudioField As String

    ''' <summary>
    ''' EstiloMensaje and EstiloMensajeIntentosFallidos relate to the Mensaje and TituloMensaje
    ''' members only through their names. The class holds them as unrelated strings and never sets
    ''' one from another.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstiloMensajeField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EstiloMensajeIntentosFallidosField As String

    ''' <summary>
    ''' The value is kept as a String, so the class parses nothing and checks no format. Whatever
    ''' text arrives is stored as it is and sent back the same way.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FechaDeAltaField As String

    ''' <summary>
    ''' HDSerialNumber, HDSerialNumber_Stored and HDSerialNumber_Stored2 are three independent
    ''' members. Setting one leaves the other two as they were, and the event it raises names only
    ''' the one that was set.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private HDSerialNumberField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private HDSerialNumber_StoredField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private HDSerialNumber_Stored2Field As String

    ''' <summary>
    ''' Habilitaciones and ModulosHabilitados are both plain strings. If their text has any inner
    ''' structure, such as a list, this class neither splits it nor validates it.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private HabilitacionesField As String

    ''' <summary>
    ''' The value is held as text rather than as an address type. No parsing happens, and any string
    ''' is stored as given.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private IPAddressField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private LogueoField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private MensajeField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private MensajeIntentosFallidosField As String

    ''' <summary>
    ''' A number missing from a message stays 0, so 0 cannot be told apart from an absent value. The
    ''' same holds for the other Integer fields below.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ModuloField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ModulosHabilitadosField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private NombreField As String

    ''' <summary>
    ''' The Integer fields accept any Int32 value, because no setter rejects negatives or large
    ''' numbers. Any limits have to be enforced by the code that fills or reads them.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private NumeroIntentosFallidosField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PaisField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PasswordField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ProcesoField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ProgramaField As String

    ''' <summary>
    ''' TelefonoOficina and Celular are separate strings with no shared format rule. Neither is
    ''' normalised when it is set.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TelefonoOficinaField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TipoDeCalculoField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TituloMensajeField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TituloMensajeIntentosFallidosField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private UserIdField As Integer

    ''' <summary>
    ''' Username and ComputerUsername live in different fields, and each raises its own event.
    ''' Setting one never changes the other.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private UsernameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private VersionAutoCADField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private VersionClienteField As String

    ''' <summary>
    ''' This property is hidden from property grids. It stays Nothing until a received message
    ''' carries members this class does not declare.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(False)> _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            ' For a record built locally with New, this returns Nothing. The field is filled only
            ' when the serializer or a caller assigns this property.
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            ' Unlike the data members, this setter raises no PropertyChanged, so bindings are not
            ' told when the unknown members are replaced. The data-contract serializer calls it
            ' while reading a message that carries members this class does not declare.
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' With no Name given, the wire name is the property name, so renaming the property changes the
    ''' contract. With no Order given, the data-contract serializer writes members in alphabetical
    ''' order, and the properties here are declared in that same order.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Apellido() As String
        Get
            ' The getter returns the stored reference as it is, with no substitution. It therefore
            ' yields Nothing when the message held a nil element or left the member out. A caller
            ' reading something like Apellido.Length must test for Nothing first.
            Return Me.ApellidoField
        End Get
        Set(ByVal value As String)
            ' The check compares references, not text. Assigning an equal string held in a
            ' different instance still stores it and raises the event; only the very same
            ' instance, or Nothing replacing Nothing, is skipped.
            If (Object.ReferenceEquals(Me.ApellidoField, value) = False) Then
                ' Strings cannot change once created, so storing the reference is enough. Later
                ' reassigning the caller's variable does not alter what is held here.
                Me.ApellidoField = value
                ' The event is raised after the field is assigned, so handlers that read the
                ' property see the new value.
                Me.RaisePropertyChanged("Apellido")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Without IsRequired, a message that omits this member leaves it Nothing instead of failing to
    ''' deserialize. Every member in this class follows the same rule.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Celular() As String
        Get
            Return Me.CelularField
        End Get
        Set(ByVal value As String)
            ' Nothing and an empty string are different references. With the field at Nothing,
            ' assigning Nothing raises nothing. Assigning an empty string stores it and raises the
            ' event.
            If (Object.ReferenceEquals(Me.CelularField, value) = False) Then
                Me.CelularField = value
                ' Each accepted assignment raises exactly one event. Setting several properties in
                ' a row raises one event per property, in the order they are set, with no
                ' batching.
                Me.RaisePropertyChanged("Celular")
            End If
        End Set
    End Property

    ''' <summary>
    ''' With EmitDefaultValue at its default, a member holding Nothing is still written, as an empty
    ''' nil element, rather than left out of the message.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CodigoVerificacion() As String
        Get
            Return Me.CodigoVerificacionField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.CodigoVerificacionField, value) = False) Then
                Me.CodigoVerificacionField = value
                ' Handlers run inside this call, before the setter returns. A handler that reads
                ' other properties sees only the ones already assigned. Code that sets several
                ' related members should expect handlers to observe the record partly filled in.
                Me.RaisePropertyChanged("CodigoVerificacion")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ComputerName() As String
        Get
            Return Me.ComputerNameField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.ComputerNameField, value) = False) Then
                ' The value is stored as given, with no trimming or case change. So "PC1" and "pc1
                ' " count as different values, and moving from one to the other raises the event.
                Me.ComputerNameField = value
                Me.RaisePropertyChanged("ComputerName")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ComputerName_Stored() As String
        Get
            Return Me.ComputerName_StoredField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.ComputerName_StoredField, value) = False) Then
                Me.ComputerName_StoredField = value
                Me.RaisePropertyChanged("ComputerName_Stored")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ComputerUsername() As String
        Get
            Return Me.ComputerUsernameField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.ComputerUsernameField, value) = False) Then
                Me.ComputerUsernameField = value
                Me.RaisePropertyChanged("ComputerUsername")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Email() As String
        Get
            Return Me.EmailField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.EmailField, value) = False) Then
                ' The property reads and writes only its own field and calls no other property.
                ' That makes the order in which callers set members irrelevant to the stored
                ' values.
                Me.EmailField = value
                Me.RaisePropertyChanged("Email")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EmpresaEstudio() As String
        Get
            Return Me.EmpresaEstudioField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.EmpresaEstudioField, value) = False) Then
                Me.EmpresaEstudioField = value
                Me.RaisePropertyChanged("EmpresaEstudio")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstiloMensaje() As String
        Get
            Return Me.EstiloMensajeField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.EstiloMensajeField, value) = False) Then
                ' Assigning the same string object a second time is skipped by the reference
                ' check. A handler that writes back the very value it was given therefore does not
                ' trigger itself again.
                Me.EstiloMensajeField = value
                Me.RaisePropertyChanged("EstiloMensaje")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EstiloMensajeIntentosFallidos() As String
        Get
            Return Me.EstiloMensajeIntentosFallidosField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.EstiloMensajeIntentosFallidosField, value) = False) Then
                Me.EstiloMensajeIntentosFallidosField = value
                Me.RaisePropertyChanged("EstiloMensajeIntentosFallidos")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FechaDeAlta() As String
        Get
            Return Me.FechaDeAltaField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.FechaDeAltaField, value) = False) Then
                Me.FechaDeAltaField = value
                Me.RaisePropertyChanged("FechaDeAlta")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property HDSerialNumber() As String
        Get
            Return Me.HDSerialNumberField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.HDSerialNumberField, value) = False) Then
                Me.HDSerialNumberField = value
                Me.RaisePropertyChanged("HDSerialNumber")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property HDSerialNumber_Stored() As String
        Get
            Return Me.HDSerialNumber_StoredField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.HDSerialNumber_StoredField, value) = False) Then
                ' Clearing the member by assigning Nothing counts as a change whenever the field
                ' held a string. It stores Nothing and raises the event like any other value.
                Me.HDSerialNumber_StoredField = value
                Me.RaisePropertyChanged("HDSerialNumber_Stored")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property HDSerialNumber_Stored2() As String
        Get
            Return Me.HDSerialNumber_Stored2Field
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.HDSerialNumber_Stored2Field, value) = False) Then
                Me.HDSerialNumber_Stored2Field = value
                Me.RaisePropertyChanged("HDSerialNumber_Stored2")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Habilitaciones() As String
        Get
            Return Me.HabilitacionesField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.HabilitacionesField, value) = False) Then
                Me.HabilitacionesField = value
                Me.RaisePropertyChanged("Habilitaciones")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property IPAddress() As String
        Get
            Return Me.IPAddressField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.IPAddressField, value) = False) Then
                ' When the data-contract serializer reads a message, it assigns each member
                ' through these setters, so the event is raised during reading as well. The object
                ' it creates has no handlers attached yet, so those raises reach nobody.
                Me.IPAddressField = value
                Me.RaisePropertyChanged("IPAddress")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Logueo() As String
        Get
            Return Me.LogueoField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.LogueoField, value) = False) Then
                Me.LogueoField = value
                Me.RaisePropertyChanged("Logueo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Mensaje() As String
        Get
            Return Me.MensajeField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.MensajeField, value) = False) Then
                ' Mensaje and MensajeIntentosFallidos are stored independently. Nothing here picks
                ' one over the other; that choice is left to the code that reads them.
                Me.MensajeField = value
                Me.RaisePropertyChanged("Mensaje")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property MensajeIntentosFallidos() As String
        Get
            Return Me.MensajeIntentosFallidosField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.MensajeIntentosFallidosField, value) = False) Then
                Me.MensajeIntentosFallidosField = value
                Me.RaisePropertyChanged("MensajeIntentosFallidos")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Modulo() As Integer
        Get
            Return Me.ModuloField
        End Get
        Set(ByVal value As Integer)
            ' Integers compare by value, so assigning the number already held raises no event,
            ' unlike the string setters.
            If (Me.ModuloField.Equals(value) = False) Then
                ' For example, with ModuloField at 3, assigning 3 returns without raising
                ' anything. Assigning 4 stores 4 and then raises PropertyChanged with the name
                ' "Modulo".
                Me.ModuloField = value
                Me.RaisePropertyChanged("Modulo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ModulosHabilitados() As String
        Get
            Return Me.ModulosHabilitadosField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.ModulosHabilitadosField, value) = False) Then
                Me.ModulosHabilitadosField = value
                Me.RaisePropertyChanged("ModulosHabilitados")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Nombre() As String
        Get
            Return Me.NombreField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.NombreField, value) = False) Then
                Me.NombreField = value
                Me.RaisePropertyChanged("Nombre")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NumeroIntentosFallidos() As Integer
        Get
            Return Me.NumeroIntentosFallidosField
        End Get
        Set(ByVal value As Integer)
            ' An increment such as rec.NumeroIntentosFallidos += 1 goes through the getter and
            ' then this setter as two separate calls. It raises one event for each increment.
            If (Me.NumeroIntentosFallidosField.Equals(value) = False) Then
                Me.NumeroIntentosFallidosField = value
                Me.RaisePropertyChanged("NumeroIntentosFallidos")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Pais() As String
        Get
            Return Me.PaisField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.PaisField, value) = False) Then
                Me.PaisField = value
                Me.RaisePropertyChanged("Pais")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Password() As String
        Get
            Return Me.PasswordField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.PasswordField, value) = False) Then
                Me.PasswordField = value
                Me.RaisePropertyChanged("Password")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Proceso() As Integer
        Get
            Return Me.ProcesoField
        End Get
        Set(ByVal value As Integer)
            ' Equals here is the Integer overload, which compares the two numbers directly. A new
            ' record at 0 that is assigned 0 raises nothing, and the first event comes with the
            ' first nonzero value.
            If (Me.ProcesoField.Equals(value) = False) Then
                Me.ProcesoField = value
                Me.RaisePropertyChanged("Proceso")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Programa() As String
        Get
            Return Me.ProgramaField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.ProgramaField, value) = False) Then
                Me.ProgramaField = value
                Me.RaisePropertyChanged("Programa")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TelefonoOficina() As String
        Get
            Return Me.TelefonoOficinaField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.TelefonoOficinaField, value) = False) Then
                Me.TelefonoOficinaField = value
                Me.RaisePropertyChanged("TelefonoOficina")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TipoDeCalculo() As String
        Get
            Return Me.TipoDeCalculoField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.TipoDeCalculoField, value) = False) Then
                Me.TipoDeCalculoField = value
                Me.RaisePropertyChanged("TipoDeCalculo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TituloMensaje() As String
        Get
            Return Me.TituloMensajeField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.TituloMensajeField, value) = False) Then
                Me.TituloMensajeField = value
                Me.RaisePropertyChanged("TituloMensaje")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TituloMensajeIntentosFallidos() As String
        Get
            Return Me.TituloMensajeIntentosFallidosField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.TituloMensajeIntentosFallidosField, value) = False) Then
                Me.TituloMensajeIntentosFallidosField = value
                Me.RaisePropertyChanged("TituloMensajeIntentosFallidos")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property UserId() As Integer
        Get
            Return Me.UserIdField
        End Get
        Set(ByVal value As Integer)
            If (Me.UserIdField.Equals(value) = False) Then
                ' The stored value is the number exactly as assigned. The setter does no checking
                ' or lookup of it.
                Me.UserIdField = value
                Me.RaisePropertyChanged("UserId")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Username() As String
        Get
            Return Me.UsernameField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.UsernameField, value) = False) Then
                Me.UsernameField = value
                Me.RaisePropertyChanged("Username")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property VersionAutoCAD() As String
        Get
            Return Me.VersionAutoCADField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.VersionAutoCADField, value) = False) Then
                ' VersionAutoCAD and VersionCliente are held as text, so no version comparison
                ' happens here. Compared as text, "10" sorts before "9", so any ordering needs
                ' callers to parse the values first.
                Me.VersionAutoCADField = value
                Me.RaisePropertyChanged("VersionAutoCAD")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property VersionCliente() As String
        Get
            Return Me.VersionClienteField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.VersionClienteField, value) = False) Then
                ' This is the last data member in alphabetical order. The contract's member list
                ' ends here, and extension data covers any members a message carries beyond these.
                Me.VersionClienteField = value
                Me.RaisePropertyChanged("VersionCliente")
            End If
        End Set
    End Property

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so the raise below needs no null check.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The name must spell the property exactly, because bound controls match on it, and a
    ''' mismatched string updates nothing. Each setter passes its own name as a literal, so renaming
    ''' a property means changing that string as well.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' A new arguments object is built on each call, and the sender is always this record, so
        ' one handler attached to many records can tell them apart by the sender. Handlers run
        ' synchronously, in the order they were attached. If one throws, the exception leaves
        ' through the setter after the field has already changed, and the handlers after it are
        ' not called.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class
End Namespace
