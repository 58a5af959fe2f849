' Defines the client side of a WCF service: two data-contract classes that carry project, drawing
' and bar data, and a proxy that forwards Login and Calcular calls over a channel. Callers fill
' the data objects and pass them ByRef to the proxy. The channel serializes them with the
' DataContractSerializer and sends them. It then replaces the caller's variables with the objects
' deserialized from the reply. Each setter on the data classes raises PropertyChanged only when
' the stored value differs. Elements that a class does not recognise are kept in ExtensionData, so
' they survive a round trip through this client.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace QuaveTra
    
    ''' <summary>
    ''' The Name and Namespace given in the DataContract attribute decide how the service matches
    ''' this type on the wire, so changing either breaks the exchange, while renaming the VB class
    ''' alone does not. SerializableAttribute also lets the classic formatters persist it, and they
    ''' write the private fields rather than the properties. DebuggerStepThrough makes the debugger
    ''' step over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcCambiosLosasVigasCYPE", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcCambiosLosasVigasCYPE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of field-based serialization. Only the
        ''' DataContractSerializer fills this field and reads it back, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField applies only to the classic formatters: a stream that lacks this field
        ''' still loads and leaves it Nothing. The same holds for every field marked this way below,
        ''' and numeric fields fall back to 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DimStylesNombresField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EscalaDibujoField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EscalaImpresionField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NombreArchivoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProyectoIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoElementoField As String
        
        ''' <summary>
        ''' When the DataContractSerializer reads elements that match no DataMember, it stores them
        ''' here and writes them out again on the next send. That is why a newer service's extra
        ''' data is not lost. BrowsableAttribute(false) hides the property from property grids. The
        ''' setter raises no change event.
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
        ''' No Order or IsRequired is given, so members go on the wire in alphabetical order by
        ''' name, and a missing element leaves the field at its default. The attribute sits on the
        ''' property, so deserialization goes through these setters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                ' The test is on identity, not text. Two separate strings that both read the same
                ' still count as a change and raise the event. Assigning Nothing over Nothing
                ' raises nothing.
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
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. So setting
                ' NaN twice, or changing 0.0 to -0.0, stores nothing new and raises no event. Any
                ' other numeric difference, even 1.0 to 1.0000001, does raise it.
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
                ' Stored independently of EscalaDibujo. Nothing here derives one scale from the
                ' other or checks that either is positive.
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
                ' Follows the same identity rule as the other string setters. Nothing in this
                ' class ever writes MensajeError itself; it holds only what a caller or the
                ' deserialized reply puts there.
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
                ' Long.Equals compares by value, so setting 5 when 5 is already stored is silent,
                ' and any other value raises ProyectoId.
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
        ''' Handlers are not part of the data contract, so a deserialized instance starts with no
        ''' subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. Otherwise handlers run
        ''' synchronously on the setter's thread, after the field is updated and before the setter
        ''' returns. The name is a literal string, so renaming a property without its string leaves
        ''' listeners hearing the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Shares the contract namespace with AcCambiosLosasVigasCYPE. Both must match what the service
    ''' declares for the Calcular call to bind them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcCaltaNiaCAD", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcCaltaNiaCAD
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The Barra fields below, together with Diametro, DeltaY, Posicion, NombreBloqueAInsertar
        ''' and CantidadBarrasPorPosicion, are held as separate arrays. Nothing in this class checks
        ''' that they share a length or that any length matches CantidadBarras.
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
        ''' A plain count that is stored as sent. No array length is computed from it or compared
        ''' with it here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasPorPosicionField() As Integer
        
        ''' <summary>
        ''' A second count kept apart from CantidadBarras. This class does not relate the two or
        ''' bound one by the other.
        ''' </summary>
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
        ''' The getter hands out the stored array itself, so callers can change elements in place.
        ''' The setter compares references only: after BarraActiva(0) = False no event fires,
        ''' because no new array was assigned. Assigning a different array raises the event even
        ''' when its contents are identical.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraActiva() As Boolean()
            Get
                Return Me.BarraActivaField
            End Get
            Set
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
        
        ''' <summary>
        ''' Integer.Equals compares by value, so the event fires only when the count actually
        ''' changes, for example from 3 to 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CantidadBarras() As Integer
            Get
                Return Me.CantidadBarrasField
            End Get
            Set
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
        
        ''' <summary>
        ''' The identity rule applies here too, so element values are never compared. Replacing
        ''' DeltaY with a copy that holds the same numbers still raises DeltaY.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeltaY() As Double()
            Get
                Return Me.DeltaYField
            End Get
            Set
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
        
        ''' <summary>
        ''' Inicio is a single string, unlike Posicion, which is an array. Neither is parsed or
        ''' validated in this class.
        ''' </summary>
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
        
        ''' <summary>
        ''' An array element may be Nothing. The DataContractSerializer carries it as a nil element,
        ''' and the array length is kept across the round trip.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NombreBloqueAInsertar() As String()
            Get
                Return Me.NombreBloqueAInsertarField
            End Get
            Set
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
        
        ''' <summary>
        ''' Each data class declares its own copy of this helper rather than sharing a base class.
        ''' That makes it Protected to subclasses only.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' WCF proxy for ICaltaNiaws. Once a call faults, the underlying channel is unusable. Such an
    ''' instance should be aborted and replaced rather than reused.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CaltaNiawsClient
        Inherits System.ServiceModel.ClientBase(Of DimCirsoc201.QuaveTra.ICaltaNiaws)
        Implements DimCirsoc201.QuaveTra.ICaltaNiaws
        
        ''' <summary>
        ''' This reads the client endpoint for ICaltaNiaws from the application configuration. It
        ''' throws if the configuration has no endpoint for the contract, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The name selects one endpoint element for this contract from configuration. If no
        ''' element has that name, construction throws before any call is made.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string is turned into an EndpointAddress. It replaces the address from the named
        ''' configuration element but keeps that element's binding and behaviours.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous overload, but it takes an address already built by the caller,
        ''' which can also carry an identity or headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Reads no configuration at all. The binding given here must match the one the service
        ''' exposes, or the first call fails.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Reading MyBase.Channel opens the proxy on first use. The call blocks until the reply
        ''' arrives or the binding's send timeout expires. Because the contract takes DatosCliente
        ''' ByRef, the caller's variable is replaced by the instance deserialized from the reply, so
        ''' handlers attached to the old instance do not follow it.
        ''' </summary>
        Public Function Login(ByRef cDatosCliente As DimCirsoc201.QuaveTra.DatosCliente) As Boolean Implements DimCirsoc201.QuaveTra.ICaltaNiaws.Login
            Return MyBase.Channel.Login(cDatosCliente)
        End Function
        
        ''' <summary>
        ''' The eight objects are passed positionally, in the contract's order. Swapping two of the
        ''' same type would go unnoticed at compile time. All eight are in/out: after a successful
        ''' call, each caller variable points to a fresh object from the reply. Faults,
        ''' communication errors and timeouts propagate as exceptions and leave the variables
        ''' unchanged.
        ''' </summary>
        Public Function Calcular(ByRef cDatosCliente As DimCirsoc201.QuaveTra.DatosCliente, ByRef cBasesAisladas As DimCirsoc201.QuaveTra.AcBasesAisladas, ByRef cBasesCantilever As DimCirsoc201.QuaveTra.AcBasesCantilever, ByRef cColumnas2005 As DimCirsoc201.QuaveTra.AcColumnas2005, ByRef cLosasVigasCYPE As DimCirsoc201.QuaveTra.AcLosasVigasCYPE, ByRef cSubmurales As DimCirsoc201.QuaveTra.AcSubmurales, ByRef cCambiosLosasVigasCYPE As DimCirsoc201.QuaveTra.AcCambiosLosasVigasCYPE, ByRef cPlanoCaltaNia As DimCirsoc201.QuaveTra.AcCaltaNiaCAD) As Boolean Implements DimCirsoc201.QuaveTra.ICaltaNiaws.Calcular
            Return MyBase.Channel.Calcular(cDatosCliente, cBasesAisladas, cBasesCantilever, cColumnas2005, cLosasVigasCYPE, cSubmurales, cCambiosLosasVigasCYPE, cPlanoCaltaNia)
        End Function
    End Class
End Namespace
