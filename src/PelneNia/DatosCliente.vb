Option Strict On
Option Explicit On


Namespace PelneNia
    
    ''' <summary>
    ''' Data contract for the customer record. The contract name and namespace must match the
    ''' service's schema exactly. If either differs, the serializer will not map incoming elements
    ''' to this type. Members are written in the serializer's ordering rules, not in the order they
    ''' appear in this file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DatosCliente", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class DatosCliente
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any elements the service sends that this class has no member for, so they go back
        ''' out unchanged on the next call. It is excluded from binary serialization through
        ''' SerializableAttribute, so those extra elements are lost if the record is persisted that
        ''' way.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a payload that lacks this field and
        ''' leave it at its default. Each field below carries it for the same reason, so adding a
        ''' field here does not break reading older payloads.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApellidoField As String
        
        ''' <summary>
        ''' The data contract serializer fills this field by calling the Celular property setter,
        ''' because DataMember sits on the property and not on the field. Deserialization therefore
        ''' runs the same compare-and-notify code as any caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CelularField As String
        
        ''' <summary>
        ''' Renaming a backing field leaves the data contract unchanged, since the contract follows
        ''' the property names. It does change the name that binary serialization writes, and
        ''' because the field is OptionalField, an older binary payload would leave it Nothing
        ''' rather than fail.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoVerificacionField As String
        
        ''' <summary>
        ''' ComputerName comes before ComputerName_Stored because it is a prefix of that name.
        ''' ComputerName_Stored comes before ComputerUsername because, in ordinal comparison, 'N'
        ''' sorts before 'U'. The declaration order here happens to match the order the serializer
        ''' writes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ComputerNameField As String
        
        ''' <summary>
        ''' The underscore is a legal XML name character, so the element on the wire is named
        ''' ComputerName_Stored exactly as the property is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ComputerName_StoredField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ComputerUsernameField As String
        
        ''' <summary>
        ''' Email comes before EmpresaEstudio because, after the shared "Em", 'a' sorts before 'p'.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmpresaEstudioField As String
        
        ''' <summary>
        ''' EstiloMensaje is a prefix of EstiloMensajeIntentosFallidos, so it is written first. The
        ''' two are separate fields with no link in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstiloMensajeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EstiloMensajeIntentosFallidosField As String
        
        ''' <summary>
        ''' FechaDeAlta is a String, so whatever text arrives is kept as it is. No date parsing or
        ''' format check happens anywhere in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FechaDeAltaField As String
        
        ''' <summary>
        ''' HDSerialNumber comes before Habilitaciones only under ordinal comparison: 'D' (0x44) is
        ''' lower than 'a' (0x61). A culture-aware, case-insensitive sort would reverse the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HDSerialNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HDSerialNumber_StoredField As String
        
        ''' <summary>
        ''' HDSerialNumber_Stored is a prefix of HDSerialNumber_Stored2, so the Stored2 element
        ''' follows it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HDSerialNumber_Stored2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HabilitacionesField As String
        
        ''' <summary>
        ''' IPAddress is held as plain text, and nothing here checks that it parses as an address.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IPAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LogueoField As String
        
        ''' <summary>
        ''' Mensaje, then MensajeIntentosFallidos, then Modulo: the prefix rule orders the first
        ''' two, and 'e' before 'o' orders the third.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeIntentosFallidosField As String
        
        ''' <summary>
        ''' Integer members default to 0 when the element is absent from the message, because
        ''' DataMember is not marked IsRequired. A value of 0 therefore cannot be told apart from
        ''' "not sent". The same applies to NumeroIntentosFallidos, Proceso and UserId.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModuloField As Integer
        
        ''' <summary>
        ''' ModulosHabilitados follows Modulo because Modulo is its prefix. One is a String and the
        ''' other an Integer, and nothing in this class keeps them consistent with each other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModulosHabilitadosField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NombreField As String
        
        ''' <summary>
        ''' NumeroIntentosFallidos can hold any Int32 value, including negatives. This class never
        ''' increments or bounds it, so every change comes from a caller or from the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumeroIntentosFallidosField As Integer
        
        ''' <summary>
        ''' Pais comes before Password because, after "Pa", 'i' sorts before 's'.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaisField As String
        
        ''' <summary>
        ''' Unlike extensionDataField, this field carries no NonSerialized attribute, so binary
        ''' serialization writes it along with the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProcesoField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProgramaField As String
        
        ''' <summary>
        ''' TelefonoOficina, TipoDeCalculo, TituloMensaje: 'e' sorts before 'i', and then "Tip"
        ''' sorts before "Tit" because 'p' comes before 't'.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TelefonoOficinaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoDeCalculoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TituloMensajeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TituloMensajeIntentosFallidosField As String
        
        ''' <summary>
        ''' UserId comes before Username because, after "User", 'I' (0x49) is lower than 'n' (0x6E).
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIdField As Integer
        
        ''' <summary>
        ''' Username and ComputerUsername are independent fields. Setting one neither changes nor
        ''' notifies the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        ''' <summary>
        ''' VersionAutoCAD comes before VersionCliente because 'A' sorts before 'C'.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionAutoCADField As String
        
        ''' <summary>
        ''' This is last in ordinal order, so its element is the final one written for the record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionClienteField As String
        
        ''' <summary>
        ''' Hidden from property grids, since it is serializer bookkeeping rather than customer
        ''' data.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' This returns the stored object itself, not a copy. On a record created with New
                ' and never assigned, it is Nothing.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data members, this setter raises no PropertyChanged. Bound controls
                ' are not told when it is replaced.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name argument, the wire element name is the property name. Renaming any
        ''' DataMember property changes the contract and stops it matching the service. String
        ''' members left out of a message stay Nothing, not an empty string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Apellido() As String
            Get
                ' No trimming or normalizing happens. The getter returns exactly the reference
                ' last stored, or Nothing.
                Return Me.ApellidoField
            End Get
            Set
                ' This is a reference comparison, not a content comparison. Assigning an equal
                ' string that is a different instance counts as a change and raises the event.
                ' Assigning Nothing over Nothing does not. Every string property below follows
                ' this rule.
                If (Object.ReferenceEquals(Me.ApellidoField, value) <> true) Then
                    Me.ApellidoField = value
                    ' The name passed here must match the property name exactly. Binding code that
                    ' listens by name will not refresh on a mismatch.
                    Me.RaisePropertyChanged("Apellido")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order, IsRequired or EmitDefaultValue arguments, the defaults apply. A Nothing
        ''' string is still written, as a nil element, and an Integer 0 is written as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Celular() As String
            Get
                Return Me.CelularField
            End Get
            Set
                ' Worked case: the field holds "x" and Nothing is assigned. ReferenceEquals gives
                ' False, the If is taken, the field becomes Nothing, and "Celular" is raised once.
                If (Object.ReferenceEquals(Me.CelularField, value) <> true) Then
                    Me.CelularField = value
                    Me.RaisePropertyChanged("Celular")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoVerificacion() As String
            Get
                Return Me.CodigoVerificacionField
            End Get
            Set
                ' String literals are interned. Assigning the literal "A" twice passes the same
                ' reference, so the second assignment raises nothing.
                If (Object.ReferenceEquals(Me.CodigoVerificacionField, value) <> true) Then
                    Me.CodigoVerificacionField = value
                    Me.RaisePropertyChanged("CodigoVerificacion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ComputerName() As String
            Get
                Return Me.ComputerNameField
            End Get
            Set
                ' A string built at runtime, for example by concatenating two variables, is a new
                ' instance even when its text equals the stored one. That assignment raises
                ' "ComputerName" again.
                If (Object.ReferenceEquals(Me.ComputerNameField, value) <> true) Then
                    Me.ComputerNameField = value
                    Me.RaisePropertyChanged("ComputerName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ComputerName_Stored() As String
            Get
                Return Me.ComputerName_StoredField
            End Get
            Set
                ' This setter touches only ComputerName_StoredField. A handler that compares it
                ' with ComputerName has to listen for both names.
                If (Object.ReferenceEquals(Me.ComputerName_StoredField, value) <> true) Then
                    Me.ComputerName_StoredField = value
                    Me.RaisePropertyChanged("ComputerName_Stored")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ComputerUsername() As String
            Get
                Return Me.ComputerUsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ComputerUsernameField, value) <> true) Then
                    Me.ComputerUsernameField = value
                    Me.RaisePropertyChanged("ComputerUsername")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                ' No format check is made. Any text, an empty string or Nothing is stored and
                ' later serialized unchanged.
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmpresaEstudio() As String
            Get
                Return Me.EmpresaEstudioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmpresaEstudioField, value) <> true) Then
                    Me.EmpresaEstudioField = value
                    Me.RaisePropertyChanged("EmpresaEstudio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstiloMensaje() As String
            Get
                Return Me.EstiloMensajeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EstiloMensajeField, value) <> true) Then
                    Me.EstiloMensajeField = value
                    Me.RaisePropertyChanged("EstiloMensaje")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EstiloMensajeIntentosFallidos() As String
            Get
                Return Me.EstiloMensajeIntentosFallidosField
            End Get
            Set
                ' The compiler does not check this literal against the property name. A typo still
                ' compiles, and listeners keyed on "EstiloMensajeIntentosFallidos" would simply
                ' never fire.
                If (Object.ReferenceEquals(Me.EstiloMensajeIntentosFallidosField, value) <> true) Then
                    Me.EstiloMensajeIntentosFallidosField = value
                    Me.RaisePropertyChanged("EstiloMensajeIntentosFallidos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FechaDeAlta() As String
            Get
                Return Me.FechaDeAltaField
            End Get
            Set
                ' Because the value is not parsed, text that is not a date is stored here and sent
                ' back unchanged.
                If (Object.ReferenceEquals(Me.FechaDeAltaField, value) <> true) Then
                    Me.FechaDeAltaField = value
                    Me.RaisePropertyChanged("FechaDeAlta")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HDSerialNumber() As String
            Get
                Return Me.HDSerialNumberField
            End Get
            Set
                ' HDSerialNumber and its two _Stored variants are three independent fields. Each
                ' setter raises only its own name, so a listener that needs all three must react
                ' to each name separately.
                If (Object.ReferenceEquals(Me.HDSerialNumberField, value) <> true) Then
                    Me.HDSerialNumberField = value
                    Me.RaisePropertyChanged("HDSerialNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HDSerialNumber_Stored() As String
            Get
                Return Me.HDSerialNumber_StoredField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HDSerialNumber_StoredField, value) <> true) Then
                    Me.HDSerialNumber_StoredField = value
                    Me.RaisePropertyChanged("HDSerialNumber_Stored")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HDSerialNumber_Stored2() As String
            Get
                Return Me.HDSerialNumber_Stored2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.HDSerialNumber_Stored2Field, value) <> true) Then
                    Me.HDSerialNumber_Stored2Field = value
                    Me.RaisePropertyChanged("HDSerialNumber_Stored2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Habilitaciones() As String
            Get
                Return Me.HabilitacionesField
            End Get
            Set
                ' Only a change of reference raises "Habilitaciones". Replacing the text with an
                ' identical runtime-built copy still raises it.
                If (Object.ReferenceEquals(Me.HabilitacionesField, value) <> true) Then
                    Me.HabilitacionesField = value
                    Me.RaisePropertyChanged("Habilitaciones")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IPAddress() As String
            Get
                Return Me.IPAddressField
            End Get
            Set
                ' Assigning an empty string over Nothing counts as a change, because the two
                ' references differ.
                If (Object.ReferenceEquals(Me.IPAddressField, value) <> true) Then
                    Me.IPAddressField = value
                    Me.RaisePropertyChanged("IPAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Logueo() As String
            Get
                Return Me.LogueoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LogueoField, value) <> true) Then
                    Me.LogueoField = value
                    Me.RaisePropertyChanged("Logueo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Mensaje() As String
            Get
                Return Me.MensajeField
            End Get
            Set
                ' Mensaje and TituloMensaje are set separately. Two assignments raise two events,
                ' one per name, in the order the caller makes them.
                If (Object.ReferenceEquals(Me.MensajeField, value) <> true) Then
                    Me.MensajeField = value
                    Me.RaisePropertyChanged("Mensaje")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MensajeIntentosFallidos() As String
            Get
                Return Me.MensajeIntentosFallidosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MensajeIntentosFallidosField, value) <> true) Then
                    Me.MensajeIntentosFallidosField = value
                    Me.RaisePropertyChanged("MensajeIntentosFallidos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Modulo() As Integer
            Get
                ' This returns 0 both when the message sent 0 and when the element was missing.
                Return Me.ModuloField
            End Get
            Set
                ' Integer properties compare by value. Assigning the same number again raises no
                ' event.
                If (Me.ModuloField.Equals(value) <> true) Then
                    Me.ModuloField = value
                    Me.RaisePropertyChanged("Modulo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModulosHabilitados() As String
            Get
                Return Me.ModulosHabilitadosField
            End Get
            Set
                ' Changing Modulo does not raise "ModulosHabilitados", nor the other way round.
                ' Each setter reports only its own property.
                If (Object.ReferenceEquals(Me.ModulosHabilitadosField, value) <> true) Then
                    Me.ModulosHabilitadosField = value
                    Me.RaisePropertyChanged("ModulosHabilitados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Nombre() As String
            Get
                Return Me.NombreField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NombreField, value) <> true) Then
                    Me.NombreField = value
                    Me.RaisePropertyChanged("Nombre")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumeroIntentosFallidos() As Integer
            Get
                Return Me.NumeroIntentosFallidosField
            End Get
            Set
                ' Worked case: on a new record the field is 0, so assigning 0 finds Equals true
                ' and raises nothing. Assigning 3 then raises "NumeroIntentosFallidos" once, and
                ' assigning 3 again raises nothing.
                If (Me.NumeroIntentosFallidosField.Equals(value) <> true) Then
                    Me.NumeroIntentosFallidosField = value
                    Me.RaisePropertyChanged("NumeroIntentosFallidos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Pais() As String
            Get
                Return Me.PaisField
            End Get
            Set
                ' Pais takes any string. Nothing here restricts it to a list of values.
                If (Object.ReferenceEquals(Me.PaisField, value) <> true) Then
                    Me.PaisField = value
                    Me.RaisePropertyChanged("Pais")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and serialized like every other string member, so it travels in each message that
        ''' carries this record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                ' A handler receives only the name "Password". To see the new text it reads this
                ' property, which returns the stored string as it is.
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Proceso() As Integer
            Get
                Return Me.ProcesoField
            End Get
            Set
                ' Worked case: the field holds 2 and 5 is assigned. Equals gives False, the field
                ' becomes 5, and "Proceso" is raised. A second assignment of 5 is skipped.
                If (Me.ProcesoField.Equals(value) <> true) Then
                    Me.ProcesoField = value
                    Me.RaisePropertyChanged("Proceso")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Programa() As String
            Get
                Return Me.ProgramaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProgramaField, value) <> true) Then
                    Me.ProgramaField = value
                    Me.RaisePropertyChanged("Programa")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TelefonoOficina() As String
            Get
                Return Me.TelefonoOficinaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TelefonoOficinaField, value) <> true) Then
                    Me.TelefonoOficinaField = value
                    Me.RaisePropertyChanged("TelefonoOficina")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoDeCalculo() As String
            Get
                Return Me.TipoDeCalculoField
            End Get
            Set
                ' TipoDeCalculo is free text, so callers that branch on it must handle values they
                ' do not expect, including Nothing.
                If (Object.ReferenceEquals(Me.TipoDeCalculoField, value) <> true) Then
                    Me.TipoDeCalculoField = value
                    Me.RaisePropertyChanged("TipoDeCalculo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TituloMensaje() As String
            Get
                Return Me.TituloMensajeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TituloMensajeField, value) <> true) Then
                    Me.TituloMensajeField = value
                    Me.RaisePropertyChanged("TituloMensaje")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TituloMensajeIntentosFallidos() As String
            Get
                Return Me.TituloMensajeIntentosFallidosField
            End Get
            Set
                ' The event name here has to match the full property name, including the
                ' IntentosFallidos suffix. The shorter "TituloMensaje" belongs to a different
                ' property.
                If (Object.ReferenceEquals(Me.TituloMensajeIntentosFallidosField, value) <> true) Then
                    Me.TituloMensajeIntentosFallidosField = value
                    Me.RaisePropertyChanged("TituloMensajeIntentosFallidos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserId() As Integer
            Get
                Return Me.UserIdField
            End Get
            Set
                ' There is no range check. Negative numbers are stored as given, and 0 cannot be
                ' told apart from an absent UserId.
                If (Me.UserIdField.Equals(value) <> true) Then
                    Me.UserIdField = value
                    Me.RaisePropertyChanged("UserId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                ' Assigning Nothing after a value clears the field and raises "Username".
                ' Assigning Nothing again raises nothing.
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VersionAutoCAD() As String
            Get
                Return Me.VersionAutoCADField
            End Get
            Set
                ' VersionAutoCAD and VersionCliente are independent strings, and no comparison or
                ' ordering between them is enforced here.
                If (Object.ReferenceEquals(Me.VersionAutoCADField, value) <> true) Then
                    Me.VersionAutoCADField = value
                    Me.RaisePropertyChanged("VersionAutoCAD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VersionCliente() As String
            Get
                Return Me.VersionClienteField
            End Get
            Set
                ' This is the last data setter. Like the others, it compares, assigns, then
                ' notifies.
                If (Object.ReferenceEquals(Me.VersionClienteField, value) <> true) Then
                    Me.VersionClienteField = value
                    ' Each call to RaisePropertyChanged builds a new PropertyChangedEventArgs
                    ' carrying this name, so handlers should not rely on receiving the same args
                    ' instance twice.
                    Me.RaisePropertyChanged("VersionCliente")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on the thread that performs the assignment. When a setter is
        ''' called off the UI thread, Windows Forms bindings receive the notification on that same
        ''' thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every data setter calls this only after the backing field has been updated. Handlers
        ''' therefore read the new value. Keep that order if a setter is changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters are cheap on a
            ' record nobody observes. A record produced by the data contract serializer has no
            ' handlers attached while its members are being filled in, so deserialization itself
            ' raises no notifications.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
