' Defines six data-contract classes that the DataContractSerializer turns into XML elements in one
' shared namespace and reads back from them. Each class describes one section of a larger record.
' Every class follows the same pattern: a private backing field for each member, a public
' DataMember property whose setter stores a new value and raises PropertyChanged only when the
' value differs, and an ExtensionData slot that keeps unrecognised elements across a
' read-then-write round trip. EntidadeOrigem, ExercicioFuncoes and Remuneracoes also hold members
' of other types from this namespace, so those sections serialize as nested element trees. The
' classes share no state with each other.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SIOEWebService
    
    ''' <summary>
    ''' The serializer writes unordered members first, sorted by ordinal name, and then the ordered
    ''' ones by Order value. For this class that gives CodigoSIOE, MotivoAlteracao,
    ''' SituacaoEntidadeOrigem, then CategoriaProfissionalOrigem (3) and AntiguidadeCarreiraOrigem
    ''' (4). No member is required, so an empty element deserializes into an instance whose fields
    ''' are all Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EntidadeOrigem", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class EntidadeOrigem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of the Serializable (formatter) path. Only
        ''' the DataContractSerializer fills and replays this object, through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the formatter path accept a stream that lacks this field. This
        ''' matches the data-contract side, where the member is not marked IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MotivoAlteracaoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SituacaoEntidadeOrigemField As SituacaoEntidadeOrigem
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaProfissionalOrigemField As CategoriaProfissionalOrigem
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AntiguidadeCarreiraOrigemField As AntiguidadeCarreiraOrigem
        
        ''' <summary>
        ''' The serializer fills this with elements it does not recognise and writes them back out
        ''' on the next serialization, so data from a newer schema survives a round trip. The setter
        ''' raises no PropertyChanged, and Browsable(false) hides the property from property grids.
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
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning a different String
                ' instance with the same text still replaces the field and raises the event.
                ' Assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MotivoAlteracao() As String
            Get
                Return Me.MotivoAlteracaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoAlteracaoField, value) <> true) Then
                    Me.MotivoAlteracaoField = value
                    Me.RaisePropertyChanged("MotivoAlteracao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SituacaoEntidadeOrigem() As SituacaoEntidadeOrigem
            Get
                Return Me.SituacaoEntidadeOrigemField
            End Get
            Set
                ' Only a different reference counts as a change. Editing members of the object
                ' already stored here raises no PropertyChanged on this class; any notification
                ' must come from the nested object itself.
                If (Object.ReferenceEquals(Me.SituacaoEntidadeOrigemField, value) <> true) Then
                    Me.SituacaoEntidadeOrigemField = value
                    Me.RaisePropertyChanged("SituacaoEntidadeOrigem")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 and Order 4 place these two after the three unordered members, whatever their
        ''' names. Without the Order values, AntiguidadeCarreiraOrigem would sort first
        ''' alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property CategoriaProfissionalOrigem() As CategoriaProfissionalOrigem
            Get
                Return Me.CategoriaProfissionalOrigemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoriaProfissionalOrigemField, value) <> true) Then
                    Me.CategoriaProfissionalOrigemField = value
                    Me.RaisePropertyChanged("CategoriaProfissionalOrigem")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property AntiguidadeCarreiraOrigem() As AntiguidadeCarreiraOrigem
            Get
                Return Me.AntiguidadeCarreiraOrigemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AntiguidadeCarreiraOrigemField, value) <> true) Then
                    Me.AntiguidadeCarreiraOrigemField = value
                    Me.RaisePropertyChanged("AntiguidadeCarreiraOrigem")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised synchronously from the setter, after the backing field already holds the new
        ''' value, so handlers that read the property see the updated state.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work on instances nobody
        ''' observes. Being Protected, this lets a derived class signal changes under the same
        ''' property names.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The element order is CodigoSIOE, DataEntrada, MotivoEntrada (unordered, sorted by name),
    ''' then DataMudancaSituacao (3) through CategoriaProfissionalExercicioFuncoes (9). Six members
    ''' are IsRequired, and deserialization fails if any of those elements is absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ExercicioFuncoes", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class ExercicioFuncoes
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Fields without OptionalField correspond to the IsRequired members. On the formatter path
        ''' they are expected in every stream, just as the serializer demands the elements.
        ''' </summary>
        Private CodigoSIOEField As String
        
        Private DataEntradaField As Date
        
        Private MotivoEntradaField As String
        
        ''' <summary>
        ''' Date is a value type, so an unset change date holds Date.MinValue rather than Nothing.
        ''' Because EmitDefaultValue is left at its default, that MinValue is still written to the
        ''' XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataMudancaSituacaoField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TipoMudancaSituacaoField As String
        
        Private TipoContratoField As String
        
        Private DataInicioContratoField As Date
        
        Private CodigoSIOEUnidadeLocalField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SituacaoProfissionalExercicioFuncoesField As SituacaoProfissionalExercicioFuncoes
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoriaProfissionalExercicioFuncoesField As CategoriaProfissionalExercicioFuncoes
        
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
        ''' IsRequired applies only on reading. A CodigoSIOE left as Nothing is still written out,
        ''' as a nil element, rather than rejected when serializing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DataEntrada() As Date
            Get
                Return Me.DataEntradaField
            End Get
            Set
                ' DateTime.Equals compares ticks only, not Kind. Assigning the same instant with a
                ' different Kind (for example, Local instead of Utc) is treated as no change, so
                ' the stored Kind stays as it was and no event fires.
                If (Me.DataEntradaField.Equals(value) <> true) Then
                    Me.DataEntradaField = value
                    Me.RaisePropertyChanged("DataEntrada")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MotivoEntrada() As String
            Get
                Return Me.MotivoEntradaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MotivoEntradaField, value) <> true) Then
                    Me.MotivoEntradaField = value
                    Me.RaisePropertyChanged("MotivoEntrada")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional on reading, so a missing element leaves Date.MinValue. A caller cannot tell a
        ''' missing date from one explicitly set to MinValue.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property DataMudancaSituacao() As Date
            Get
                Return Me.DataMudancaSituacaoField
            End Get
            Set
                ' Same tick-only comparison as DataEntrada: only a change of instant updates the
                ' field.
                If (Me.DataMudancaSituacaoField.Equals(value) <> true) Then
                    Me.DataMudancaSituacaoField = value
                    Me.RaisePropertyChanged("DataMudancaSituacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property TipoMudancaSituacao() As String
            Get
                Return Me.TipoMudancaSituacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoMudancaSituacaoField, value) <> true) Then
                    Me.TipoMudancaSituacaoField = value
                    Me.RaisePropertyChanged("TipoMudancaSituacao")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and ordered. A reader that accepts only this sequence depends on Order 5
        ''' following TipoMudancaSituacao (4) and preceding DataInicioContrato (6).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property TipoContrato() As String
            Get
                Return Me.TipoContratoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TipoContratoField, value) <> true) Then
                    Me.TipoContratoField = value
                    Me.RaisePropertyChanged("TipoContrato")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property DataInicioContrato() As Date
            Get
                Return Me.DataInicioContratoField
            End Get
            Set
                If (Me.DataInicioContratoField.Equals(value) <> true) Then
                    Me.DataInicioContratoField = value
                    Me.RaisePropertyChanged("DataInicioContrato")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 7 keeps this required code after the contract dates and before the two optional
        ''' nested sections (8 and 9).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property CodigoSIOEUnidadeLocal() As String
            Get
                Return Me.CodigoSIOEUnidadeLocalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodigoSIOEUnidadeLocalField, value) <> true) Then
                    Me.CodigoSIOEUnidadeLocalField = value
                    Me.RaisePropertyChanged("CodigoSIOEUnidadeLocal")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional nested section. When it is Nothing, the serializer writes a nil element instead
        ''' of omitting it, because EmitDefaultValue is not turned off.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property SituacaoProfissionalExercicioFuncoes() As SituacaoProfissionalExercicioFuncoes
            Get
                Return Me.SituacaoProfissionalExercicioFuncoesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SituacaoProfissionalExercicioFuncoesField, value) <> true) Then
                    Me.SituacaoProfissionalExercicioFuncoesField = value
                    Me.RaisePropertyChanged("SituacaoProfissionalExercicioFuncoes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public Property CategoriaProfissionalExercicioFuncoes() As CategoriaProfissionalExercicioFuncoes
            Get
                Return Me.CategoriaProfissionalExercicioFuncoesField
            End Get
            Set
                ' A reference comparison again: replacing the section with a new object raises the
                ' event even if its contents match the old one.
                If (Object.ReferenceEquals(Me.CategoriaProfissionalExercicioFuncoesField, value) <> true) Then
                    Me.CategoriaProfissionalExercicioFuncoesField = value
                    Me.RaisePropertyChanged("CategoriaProfissionalExercicioFuncoes")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' No member has an Order, so all three are written in ordinal name order:
    ''' PosicionamentoRemuneratorio, then RegimeDuracaoTrabalho, then RemuneracaoMesReferencia.
    ''' "Reg" sorts before "Rem" because g comes before m. Renaming a member would therefore change
    ''' the XML sequence.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Remuneracoes", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class Remuneracoes
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All three fields are optional in both serialization paths, so an empty Remuneracoes
        ''' element deserializes without error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosicionamentoRemuneratorioField As PosicionamentoRemuneratorio
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegimeDuracaoTrabalhoField As RegimeDuracaoTrabalho
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemuneracaoMesReferenciaField As RemuneracaoMesReferencia
        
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
        Public Property PosicionamentoRemuneratorio() As PosicionamentoRemuneratorio
            Get
                Return Me.PosicionamentoRemuneratorioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosicionamentoRemuneratorioField, value) <> true) Then
                    Me.PosicionamentoRemuneratorioField = value
                    Me.RaisePropertyChanged("PosicionamentoRemuneratorio")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegimeDuracaoTrabalho() As RegimeDuracaoTrabalho
            Get
                Return Me.RegimeDuracaoTrabalhoField
            End Get
            Set
                ' The event fires only when the reference changes; setting the same object twice
                ' raises it once.
                If (Object.ReferenceEquals(Me.RegimeDuracaoTrabalhoField, value) <> true) Then
                    Me.RegimeDuracaoTrabalhoField = value
                    Me.RaisePropertyChanged("RegimeDuracaoTrabalho")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemuneracaoMesReferencia() As RemuneracaoMesReferencia
            Get
                Return Me.RemuneracaoMesReferenciaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RemuneracaoMesReferenciaField, value) <> true) Then
                    Me.RemuneracaoMesReferenciaField = value
                    Me.RaisePropertyChanged("RemuneracaoMesReferencia")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Distrito and Municipio carry no Order and come first by name. Freguesia, with Order 2, is
    ''' written last. All three are required, so an address missing any of them fails
    ''' deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DadosMorada", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class DadosMorada
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Plain strings with no OptionalField, matching the IsRequired data members below.
        ''' </summary>
        Private DistritoField As String
        
        Private MunicipioField As String
        
        Private FreguesiaField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Distrito() As String
            Get
                Return Me.DistritoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DistritoField, value) <> true) Then
                    Me.DistritoField = value
                    Me.RaisePropertyChanged("Distrito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Municipio() As String
            Get
                Return Me.MunicipioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MunicipioField, value) <> true) Then
                    Me.MunicipioField = value
                    Me.RaisePropertyChanged("Municipio")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 guarantees Freguesia follows the two unordered members. The value itself is
        ''' arbitrary; any Order of 0 or more would give the same result here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Freguesia() As String
            Get
                Return Me.FreguesiaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FreguesiaField, value) <> true) Then
                    Me.FreguesiaField = value
                    Me.RaisePropertyChanged("Freguesia")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Element order is GrauHabilitacao, then GrupoAreaTematica (unordered; "Grau" sorts before
    ''' "Grupo" because a precedes u), then DataObtencao (Order 2). DataObtencao is written last
    ''' even though its name would sort first.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="HabilitacoesLiterarias", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class HabilitacoesLiterarias
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private GrauHabilitacaoField As String
        
        ''' <summary>
        ''' The only optional member here. On the formatter path, OptionalField mirrors the absent
        ''' IsRequired flag.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GrupoAreaTematicaField As String
        
        ''' <summary>
        ''' A value-typed Date, so an instance built without setting it serializes Date.MinValue for
        ''' this required element.
        ''' </summary>
        Private DataObtencaoField As Date
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property GrauHabilitacao() As String
            Get
                Return Me.GrauHabilitacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GrauHabilitacaoField, value) <> true) Then
                    Me.GrauHabilitacaoField = value
                    Me.RaisePropertyChanged("GrauHabilitacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property GrupoAreaTematica() As String
            Get
                Return Me.GrupoAreaTematicaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GrupoAreaTematicaField, value) <> true) Then
                    Me.GrupoAreaTematicaField = value
                    Me.RaisePropertyChanged("GrupoAreaTematica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property DataObtencao() As Date
            Get
                Return Me.DataObtencaoField
            End Get
            Set
                ' Tick-only DateTime comparison: a value differing only in Kind is not stored.
                If (Me.DataObtencaoField.Equals(value) <> true) Then
                    Me.DataObtencaoField = value
                    Me.RaisePropertyChanged("DataObtencao")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Element order is RegimeAplicado (unordered, so first), then NumeroIdentificacao (1),
    ''' DeficienciaDoencaCronica (2) and GrauIncapacidade (3). The first three are required when
    ''' reading.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProtecaoSocial", [Namespace]:="https://sioe.dgaep.gov.pt"),  _
     System.SerializableAttribute()>  _
    Public Class ProtecaoSocial
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private RegimeAplicadoField As String
        
        Private NumeroIdentificacaoField As String
        
        ''' <summary>
        ''' Defaults to False. Because this member is required and always emitted, an untouched
        ''' instance sends an explicit False rather than leaving the element out.
        ''' </summary>
        Private DeficienciaDoenciaCronicaField As Boolean
        
        ''' <summary>
        ''' Single defaults to 0, so an unset incapacity degree and an explicit 0 produce the same
        ''' XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GrauIncapacidadeField As Single
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property RegimeAplicado() As String
            Get
                Return Me.RegimeAplicadoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegimeAplicadoField, value) <> true) Then
                    Me.RegimeAplicadoField = value
                    Me.RaisePropertyChanged("RegimeAplicado")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places this after RegimeAplicado, which has no Order and is therefore written
        ''' first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property NumeroIdentificacao() As String
            Get
                Return Me.NumeroIdentificacaoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NumeroIdentificacaoField, value) <> true) Then
                    Me.NumeroIdentificacaoField = value
                    Me.RaisePropertyChanged("NumeroIdentificacao")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property DeficienciaDoenciaCronica() As Boolean
            Get
                Return Me.DeficienciaDoenciaCronicaField
            End Get
            Set
                ' Boolean.Equals treats only an actual flip as a change, so setting True twice
                ' raises one event.
                If (Me.DeficienciaDoenciaCronicaField.Equals(value) <> true) Then
                    Me.DeficienciaDoenciaCronicaField = value
                    Me.RaisePropertyChanged("DeficienciaDoenciaCronica")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property GrauIncapacidade() As Single
            Get
                Return Me.GrauIncapacidadeField
            End Get
            Set
                ' Single.Equals treats NaN as equal to NaN and 0 as equal to -0. Assigning NaN
                ' twice raises once, and assigning -0 over 0 neither stores the new value nor
                ' raises.
                If (Me.GrauIncapacidadeField.Equals(value) <> true) Then
                    Me.GrauIncapacidadeField = value
                    Me.RaisePropertyChanged("GrauIncapacidade")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical to the helper in each class above: the name passed must match the property's
        ''' own name for bound listeners to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
