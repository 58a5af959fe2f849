' Carries a set of bar and slab data between a service and its clients as a WCF data contract:
' arrays such as BarraActiva, BarraTipo, DeltaX and Diametro, scalar counts, names and a project
' id, plus MensajeError for an error text. Each data member is a property backed by a private
' field, and its setter writes the field and raises PropertyChanged only when the value differs.
' RaisePropertyChanged is the single path that raises the event. ExtensionData holds members
' received from the wire that this contract does not declare, so they survive a read and re-send.
Option Strict On
Option Explicit On


Namespace PelneNia
    
    ''' <summary>
    ''' The DataContract Name and Namespace fix the wire identity, so renaming the class or moving
    ''' it to another namespace leaves the serialized form unchanged. Changing these two values
    ''' breaks matching with the other side. DebuggerStepThrough makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcLosasVigasCYPE", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcLosasVigasCYPE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of the binary formatter path that the
        ''' Serializable attribute enables. Only the data contract serializer fills and writes this
        ''' field, through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, and the
        ''' field is left at its default. The same holds for each field below. Array fields
        ''' therefore default to Nothing, so readers must check for Nothing before indexing.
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
        Private BarraTramoL1Field() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BloquesNombresField As String
        
        ''' <summary>
        ''' Nothing in the class ties CantidadBarras to the lengths of the Barra arrays, DeltaX,
        ''' Diametro or the other arrays. Any agreement between them is up to whoever fills the
        ''' object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasPorPosicionField() As Integer
        
        ''' <summary>
        ''' Independent of CantidadBarras. The class never compares the two counts or updates one
        ''' from the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CantidadBarrasProcesadasField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConsultaDetalleValuesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeltaXField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DiametroField() As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LosasCYPEField As Boolean
        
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
        Private PruebaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoElementoField As String
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids. Unlike the data members, its
        ''' setter raises no PropertyChanged, so binding to it gets no updates.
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
        ''' Because no DataMember here sets IsRequired, a message that omits a member leaves it at
        ''' its default instead of failing. This applies to every property below.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraActiva() As Boolean()
            Get
                Return Me.BarraActivaField
            End Get
            Set
                ' The check compares array references, not contents. Assigning a new array with
                ' the same elements still raises the event. Changing elements inside the existing
                ' array goes through the getter and raises nothing, so bound consumers miss
                ' in-place edits unless a new array is assigned.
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
        Public Property BarraTramoL1() As Integer()
            Get
                Return Me.BarraTramoL1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BarraTramoL1Field, value) <> true) Then
                    Me.BarraTramoL1Field = value
                    Me.RaisePropertyChanged("BarraTramoL1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BloquesNombres() As String
            Get
                Return Me.BloquesNombresField
            End Get
            Set
                ' For strings, ReferenceEquals compares instances, not text. Two distinct strings
                ' with equal text count as a change and raise the event, while the same instance
                ' assigned again raises nothing.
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
                ' Value-typed members compare with Equals, so the comparison is by value. For
                ' example, setting CantidadBarras to 5 when it already holds 5 raises no event,
                ' while setting it to 6 does.
                If (Me.CantidadBarrasField.Equals(value) <> true) Then
                    Me.CantidadBarrasField = value
                    Me.RaisePropertyChanged("CantidadBarras")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other arrays, only a new array reference assigned here counts as a change.
        ''' Elements written through the getter go unnoticed by listeners.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeltaX() As Double()
            Get
                Return Me.DeltaXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DeltaXField, value) <> true) Then
                    Me.DeltaXField = value
                    Me.RaisePropertyChanged("DeltaX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Diametro() As Double()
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
        ''' A Boolean flag compared with Equals, so setting the same value again raises no event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LosasCYPE() As Boolean
            Get
                Return Me.LosasCYPEField
            End Get
            Set
                If (Me.LosasCYPEField.Equals(value) <> true) Then
                    Me.LosasCYPEField = value
                    Me.RaisePropertyChanged("LosasCYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MensajeError() As String
            Get
                Return Me.MensajeErrorField
            End Get
            Set
                ' MensajeError travels as an ordinary optional member. The class attaches no
                ' meaning to it, so callers decide whether Nothing, an empty text or any other
                ' value signals success.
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
        
        ''' <summary>
        ''' ProyectoId is a Long, and an absent member deserializes to 0. The class cannot tell a
        ''' real 0 apart from a missing id.
        ''' </summary>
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
        ''' Listeners receive the property name only, not the old or new value. A handler that needs
        ''' the new value must read it back from the sender.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise change notifications for its own members.
        ''' Callers pass the property name as a plain string literal, so renaming a property without
        ''' updating its literal leaves bindings listening for a name that is never raised.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In Visual Basic, RaiseEvent does nothing when no handler is attached, so no null
            ' check is needed. Handlers run synchronously on the thread that calls the setter,
            ' including during deserialization if a handler is already attached.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
