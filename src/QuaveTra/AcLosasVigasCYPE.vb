' Carries a set of values between a client and a service as a data contract, with both
' array-valued and scalar members, and tells listeners when any of them changes. Each public
' property wraps a private backing field and, when its setter sees a different value, assigns the
' field and then calls RaisePropertyChanged, which raises PropertyChanged with the property name.
' Arrays and strings count as different when the reference differs, while Integer, Long and
' Boolean values are compared by value. ExtensionData keeps members the serializer did not
' recognise so that they survive a round trip. No setter validates lengths, ranges or nulls.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace QuaveTra
    
    ''' <summary>
    ''' The DataContract attribute fixes the contract name and XML namespace independently of the
    ''' class, so renaming the class does not change the wire format, but changing either string
    ''' does. DebuggerStepThrough makes the debugger step over these accessors. Serializable allows
    ''' the same type to go through the classic runtime formatters as well as the data contract
    ''' serializer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AcLosasVigasCYPE", [Namespace]:="http://schemas.datacontract.org/2004/07/WcfService_PRUEBA"),  _
     System.SerializableAttribute()>  _
    Public Class AcLosasVigasCYPE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field is excluded from Serializable-style serialization. It is still filled and
        ''' written by the data contract serializer through IExtensibleDataObject, so unknown
        ''' elements received from the other side are kept and sent back unchanged.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField on this field and on each of the following ones lets a Serializable-style
        ''' stream that lacks the field deserialize without error, leaving the field at its default:
        ''' Nothing for arrays and strings, and zero or False for value types.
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
        ''' Nothing in this class ties this count to the length of any array member. For example,
        ''' CantidadBarras can be 3 while BarraActiva holds 5 elements, and neither setter objects.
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
        ''' Browsable(False) hides this member from property grids. Its setter raises no change
        ''' event because it is plumbing for the serializer, not data the user edits.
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
        ''' Each DataMember without an explicit Name is serialized under its property name, so
        ''' renaming a property changes the element name on the wire. By default the data contract
        ''' serializer orders members alphabetically, which matches the order in which these fields
        ''' are declared.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BarraActiva() As Boolean()
            Get
                Return Me.BarraActivaField
            End Get
            Set
                ' The comparison is by reference, so changing an element in place, as in
                ' BarraActiva(0) = True, raises no event. To notify listeners, assign a new array,
                ' even one with identical contents, because a new array always differs by
                ' reference.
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
                ' Strings are also compared by reference here. Assigning an equal string that is a
                ' separate instance still raises PropertyChanged, while reassigning the same
                ' instance, or Nothing when the field is already Nothing, does not.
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
                ' For value types the check uses Equals, so setting 4 when the field already holds
                ' 4 is a no-op, while setting 5 assigns the field and raises one event.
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
                ' As with the other scalar members, nothing relates this value to CantidadBarras.
                ' A processed count larger than the total is accepted without complaint.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LosasCYPE() As Boolean
            Get
                Return Me.LosasCYPEField
            End Get
            Set
                ' Boolean values are compared with Equals, so only an actual flip between True and
                ' False notifies listeners.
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
                ' This member is an ordinary data member like the others. Setting it does not
                ' change any other field or raise any event beyond its own name.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProyectoId() As Long
            Get
                Return Me.ProyectoIdField
            End Get
            Set
                ' This is the only Long member. Comparison is by value, exactly as for the Integer
                ' members.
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
        ''' Declared through Implements, so a binding framework that subscribes via
        ''' INotifyPropertyChanged receives the same notifications as code that subscribes directly
        ''' through AddHandler.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this only after assigning its field, so a handler that reads the
        ''' property back sees the new value. Because the method is Protected, a derived class can
        ''' raise notifications for its own properties with the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In Visual Basic, RaiseEvent does nothing when no handler is attached, so no null
            ' check is needed. The sender is always this instance, and the name passed in is the
            ' literal that each setter supplies, so renaming a property also requires updating its
            ' string.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
