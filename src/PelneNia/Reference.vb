' Defines two data contracts that carry values to and from a WCF service, and a client that sends
' them. The client class forwards each call to the channel that ClientBase builds from
' configuration or from a binding and address. Calcular takes eight objects ByRef, so whatever the
' service sends back replaces the caller's variables. The property setters in both contract
' classes store a value and raise PropertyChanged only when it differs from the stored one.
' ExtensionData holds members the service sends that these classes don't declare, so they can be
' sent back unchanged.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace PelneNia
    
    ''' <summary>
    ''' DataContract fixes the wire name given in Name, so renaming this class leaves the contract
    ''' unchanged. Every DataMember below has no Name, so renaming a property changes its element
    ''' name on the wire. With no Order set, the data contract serializer writes members in
    ''' alphabetical order by name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcCambiosLosasVigasCYPE", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcCambiosLosasVigasCYPE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members of an incoming message that this class doesn't declare, so the data
        ''' contract serializer can write them back out. NonSerialized means formatter-based
        ''' serialization through the Serializable attribute drops this data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField affects only formatter-based deserialization: a stream that lacks this
        ''' field doesn't throw and leaves it at its default, Nothing for strings and arrays and 0
        ''' for numbers.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DimStylesNombresField As String
        
        ''' <summary>
        ''' A Double that is never set, or is absent from the message, reads as 0.0, so a caller
        ''' can't tell a missing scale from a zero one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EscalaDibujoField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EscalaImpresionField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NombreArchivoField As String
        
        ''' <summary>
        ''' Like the doubles, a ProyectoId absent from the message leaves 0, which looks the same as
        ''' an id of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoElementoField As String
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids. Unlike the other setters, this
        ''' one raises no PropertyChanged.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. If the field holds "A" and
                ' a separately built string "A" is assigned, the setter stores it and raises the
                ' event anyway. Assigning Nothing when the field is already Nothing raises
                ' nothing.
                If (Object.ReferenceEquals(Me.BloquesNombresField, value) <> true) Then
                    Me.BloquesNombresField = value
                    Me.RaisePropertyChanged("BloquesNombres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DimStylesNombres() As String
            Get
                Return Me.DimStylesNombresField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DimStylesNombresField, value) <> true) Then
                    Me.DimStylesNombresField = value
                    Me.RaisePropertyChanged("DimStylesNombres")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EscalaDibujo() As Double
            Get
                Return Me.EscalaDibujoField
            End Get
            Set
                ' Double.Equals differs from the = operator in two cases. NaN.Equals(NaN) is True,
                ' so a second NaN raises no event. 0.0.Equals(-0.0) is also True, so assigning
                ' -0.0 over 0.0 skips the assignment and the field keeps +0.0.
                If (Me.EscalaDibujoField.Equals(value) <> true) Then
                    Me.EscalaDibujoField = value
                    Me.RaisePropertyChanged("EscalaDibujo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EscalaImpresion() As Double
            Get
                Return Me.EscalaImpresionField
            End Get
            Set
                If (Me.EscalaImpresionField.Equals(value) <> true) Then
                    Me.EscalaImpresionField = value
                    Me.RaisePropertyChanged("EscalaImpresion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MensajeError() As String
            Get
                Return Me.MensajeErrorField
            End Get
            Set
                ' The service fills this string; a caller that watches PropertyChanged sees it
                ' only if a new string instance is assigned.
                If (Object.ReferenceEquals(Me.MensajeErrorField, value) <> true) Then
                    Me.MensajeErrorField = value
                    Me.RaisePropertyChanged("MensajeError")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NombreArchivo() As String
            Get
                Return Me.NombreArchivoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NombreArchivoField, value) <> true) Then
                    Me.NombreArchivoField = value
                    Me.RaisePropertyChanged("NombreArchivo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                Return Me.ProyectoIdField
            End Get
            Set
                ' Long.Equals compares by value, so the event fires only when the number actually
                ' changes, for example from 0 to 42.
                If (Me.ProyectoIdField.Equals(value) <> true) Then
                    Me.ProyectoIdField = value
                    Me.RaisePropertyChanged("ProyectoId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoElemento() As String
            Get
                Return Me.TipoElementoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoElementoField, value) <> true) Then
                    Me.TipoElementoField = value
                    Me.RaisePropertyChanged("TipoElemento")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so the setters can raise it
        ''' without checking first.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter passes its property name as a literal string, so renaming a property also
        ''' means changing that string, or listeners will receive the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same contract pattern as the class above, with array-valued members added. Nothing here
    ''' makes the arrays the same length or ties them to CantidadBarras. A receiver has to check
    ''' each array against the index it uses.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcCaltaNiaCAD", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcCaltaNiaCAD
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Round-trips undeclared incoming members through the data contract serializer only, as in
        ''' the class above.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The array fields default to Nothing, not to empty arrays, when absent from a formatter
        ''' stream or never set. Code that reads Length must allow for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraActivaField() As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraCantidadTramosField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraLargoTotalField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BarraTipoField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        ''' <summary>
        ''' CantidadBarras and CantidadBarrasProcesadas are plain counts stored apart from the
        ''' arrays. Setting one doesn't resize or check any array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasPorPosicionField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasProcesadasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeltaYField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametroField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InicioField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NombreArchivoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NombreBloqueAInsertarField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoElementoField As String
        
        ''' <summary>
        ''' Hidden from property grids, and set without raising PropertyChanged, as in the class
        ''' above.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraActiva() As Boolean()
            Get
                ' The getter returns the array the object holds, not a copy. A caller that changes
                ' an element changes this object's state directly.
                Return Me.BarraActivaField
            End Get
            Set
                ' ReferenceEquals on arrays only detects a different array instance. Setting
                ' BarraActiva(0) = True on the returned array bypasses the setter, so no event
                ' fires. Assigning the same array again also raises nothing. To notify listeners,
                ' assign a new array.
                If (Object.ReferenceEquals(Me.BarraActivaField, value) <> true) Then
                    Me.BarraActivaField = value
                    Me.RaisePropertyChanged("BarraActiva")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraCantidadTramos() As Integer()
            Get
                Return Me.BarraCantidadTramosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraCantidadTramosField, value) <> true) Then
                    Me.BarraCantidadTramosField = value
                    Me.RaisePropertyChanged("BarraCantidadTramos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraLargoTotal() As Double()
            Get
                Return Me.BarraLargoTotalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraLargoTotalField, value) <> true) Then
                    Me.BarraLargoTotalField = value
                    Me.RaisePropertyChanged("BarraLargoTotal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraTipo() As Integer()
            Get
                Return Me.BarraTipoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraTipoField, value) <> true) Then
                    Me.BarraTipoField = value
                    Me.RaisePropertyChanged("BarraTipo")
                End If
            End Set
        End Property
        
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
        Public Property CantidadBarras() As Integer
            Get
                Return Me.CantidadBarrasField
            End Get
            Set
                ' Integer.Equals compares values. Setting CantidadBarras from 3 to 3 raises
                ' nothing; setting it from 3 to 4 stores 4 and raises "CantidadBarras".
                If (Me.CantidadBarrasField.Equals(value) <> true) Then
                    Me.CantidadBarrasField = value
                    Me.RaisePropertyChanged("CantidadBarras")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadBarrasPorPosicion() As Integer()
            Get
                Return Me.CantidadBarrasPorPosicionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CantidadBarrasPorPosicionField, value) <> true) Then
                    Me.CantidadBarrasPorPosicionField = value
                    Me.RaisePropertyChanged("CantidadBarrasPorPosicion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadBarrasProcesadas() As Integer
            Get
                Return Me.CantidadBarrasProcesadasField
            End Get
            Set
                ' This count is stored the same way as CantidadBarras. The setter doesn't compare
                ' it with CantidadBarras, so a value above it is accepted.
                If (Me.CantidadBarrasProcesadasField.Equals(value) <> true) Then
                    Me.CantidadBarrasProcesadasField = value
                    Me.RaisePropertyChanged("CantidadBarrasProcesadas")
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
        Public Property DeltaY() As Double()
            Get
                Return Me.DeltaYField
            End Get
            Set
                ' Same reference rule as the other arrays: element edits to DeltaY bypass the
                ' setter and raise nothing.
                If (Object.ReferenceEquals(Me.DeltaYField, value) <> true) Then
                    Me.DeltaYField = value
                    Me.RaisePropertyChanged("DeltaY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Diametro() As Integer()
            Get
                Return Me.DiametroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DiametroField, value) <> true) Then
                    Me.DiametroField = value
                    Me.RaisePropertyChanged("Diametro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Inicio() As String
            Get
                Return Me.InicioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InicioField, value) <> true) Then
                    Me.InicioField = value
                    Me.RaisePropertyChanged("Inicio")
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
        Public Property NombreArchivo() As String
            Get
                Return Me.NombreArchivoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NombreArchivoField, value) <> true) Then
                    Me.NombreArchivoField = value
                    Me.RaisePropertyChanged("NombreArchivo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NombreBloqueAInsertar() As String()
            Get
                Return Me.NombreBloqueAInsertarField
            End Get
            Set
                ' NombreBloqueAInsertar and Posicion are string arrays whose elements may be
                ' Nothing. The setter checks only the array reference, never the contents.
                If (Object.ReferenceEquals(Me.NombreBloqueAInsertarField, value) <> true) Then
                    Me.NombreBloqueAInsertarField = value
                    Me.RaisePropertyChanged("NombreBloqueAInsertar")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Posicion() As String()
            Get
                Return Me.PosicionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionField, value) <> true) Then
                    Me.PosicionField = value
                    Me.RaisePropertyChanged("Posicion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                Return Me.ProyectoIdField
            End Get
            Set
                If (Me.ProyectoIdField.Equals(value) <> true) Then
                    Me.ProyectoIdField = value
                    Me.RaisePropertyChanged("ProyectoId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TipoElemento() As String
            Get
                Return Me.TipoElementoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoElementoField, value) <> true) Then
                    Me.TipoElementoField = value
                    Me.RaisePropertyChanged("TipoElemento")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each call builds a new PropertyChangedEventArgs carrying the given name. A handler
            ' that compares it with a property name must match the exact literal used in the
            ' setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' ClientBase opens a channel to ICaltaNiaws on first use, and each method forwards to it. The
    ''' client is a communication object: Close or Abort, inherited from ClientBase, release the
    ''' channel. After a failed call it may be Faulted, and a faulted client can't send again.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CaltaNiawsClient
        Inherits System.ServiceModel.ClientBase(Of ICaltaNiaws)
        Implements ICaltaNiaws
        
        ''' <summary>
        ''' Reads the endpoint for ICaltaNiaws from the application configuration. WCF throws
        ''' InvalidOperationException if there is no such endpoint, or more than one, without a name
        ''' to pick one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element with this name from the configuration, which avoids the
        ''' ambiguity when several endpoints share the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the binding and behaviors of the named configured endpoint, but sends to this
        ''' address instead of the configured one. The string must be a valid absolute URI, or
        ''' construction throws.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but takes an already built EndpointAddress, which can also
        ''' carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely in code, so no configuration entry is read. Both binding
        ''' and address must describe a service that uses this contract.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function Login(ByRef cDatosCliente As DatosCliente) As Boolean Implements ICaltaNiaws.Login
            ' Because the parameter is ByRef, the DatosCliente returned in the reply replaces the
            ' caller's variable. The Boolean is whatever the service returns. Transport and
            ' service faults reach the caller as exceptions from the channel, not as False.
            Return MyBase.Channel.Login(cDatosCliente)
        End Function
        
        ''' <summary>
        ''' Sends all eight objects and, because each is ByRef, replaces every caller variable with
        ''' the instance read from the reply. Objects the caller held before the call are not
        ''' updated in place. Handlers attached to their PropertyChanged never see the results;
        ''' reattach them to the returned instances.
        ''' </summary>
        Public Function Calcular(ByRef cDatosCliente As DatosCliente, ByRef cBasesAisladas As AcBasesAisladas, ByRef cBasesCantilever As AcBasesCantilever, ByRef cColumnas2005 As AcColumnas2005, ByRef cLosasVigasCYPE As AcLosasVigasCYPE, ByRef cSubmurales As AcSubmurales, ByRef cCambiosLosasVigasCYPE As AcCambiosLosasVigasCYPE, ByRef cPlanoCaltaNia As AcCaltaNiaCAD) As Boolean Implements ICaltaNiaws.Calcular
            ' Arguments are passed in the order the interface declares. A Nothing argument is sent
            ' as a null value, and what comes back for it depends on the service.
            Return MyBase.Channel.Calcular(cDatosCliente, cBasesAisladas, cBasesCantilever, cColumnas2005, cLosasVigasCYPE, cSubmurales, cCambiosLosasVigasCYPE, cPlanoCaltaNia)
        End Function
    End Class
End Namespace
