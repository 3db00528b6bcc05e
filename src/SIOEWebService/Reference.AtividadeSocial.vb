' Declares serializable data-contract classes that the DataContractSerializer maps to and from XML
' elements in one contract namespace, with AtividadeSocial as the root. AtividadeSocial holds two
' strings plus single and array references to the other contract types. Each data member is a
' property over a private field. Its setter stores the value and raises PropertyChanged only when
' a reference or value comparison sees a change. Each class also keeps an ExtensionData slot, so
' that XML elements it does not know survive a read followed by a write.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.Web.Services

Namespace SIOEWebService
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://sioe.dgaep.gov.pt", Name:="AtividadeSocial")>  _
    Partial Public Class AtividadeSocial
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of runtime formatter serialization under the Serializable attribute. The data
        ''' contract serializer reaches this state only through the ExtensionData property, not
        ''' through this field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a runtime formatter stream that lacks this field still deserialize,
        ''' leaving the field Nothing. Every field below carries the same attribute for the same
        ''' reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodigoSIOEField As String
        
        ''' <summary>
        ''' Held as plain text with no parsing or format check in this class. Whatever string is
        ''' assigned is stored and sent exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataReferenciaField As String
        
        ''' <summary>
        ''' A Nothing reference is still written as an element marked nil, because the DataMember
        ''' attributes here leave EmitDefaultValue at its default of true.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PessoasAoServicoField As PessoasAoServico
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrabalhadoresNoEstrangeiroField As TrabalhadoresNoEstrangeiro
        
        ''' <summary>
        ''' Array fields are stored and returned by reference with no copy. A caller that edits an
        ''' element of the array it got back changes this object's data, and no PropertyChanged
        ''' event is raised.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostosTrabalhoPrevistosField() As PostosTrabalhoPrevistos
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostosTrabalhoNaoOcupadosField() As PostosTrabalhoNaoOcupados
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MudancaSituacaoTrabalhadoresField() As MudancaSituacaoTrabalhadores
        
        ''' <summary>
        ''' Holds a FiliacaoSindical instance, declared further down, as a single optional reference
        ''' rather than an array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FiliacaoSindicalField As FiliacaoSindical
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrabalhoSuplementarField As TrabalhoSuplementar
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrabalhadoresTemporariosField As TrabalhadoresTemporarios
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FluxoEntradasSaidasField As FluxoEntradasSaidas
        
        ''' <summary>
        ''' Like the other nested contract fields, this one starts as Nothing until a setter or
        ''' deserialization assigns it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DadosEconomicosEntidadeEmpregadoraField As DadosEconomicosEntidadeEmpregadora
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncargosPessoalField As EncargosPessoal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncargosFormacaoProfissionalField As EncargosFormacaoProfissional
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SegurancaESaudeField As SegurancaESaude
        
        ''' <summary>
        ''' The XML element name comes from the property name, because no DataMember Name is given.
        ''' Renaming the property therefore changes the element the other side must send and accept.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadoraField As EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadora
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadoraField As EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadora
        
        ''' <summary>
        ''' Repeating data is held as an array. A missing or nil element leaves Nothing here, not an
        ''' empty array, so readers must check for Nothing before taking a Length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PotencialMaximoAnualField() As PotencialMaximoAnual
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HorasNaoTrabalhadasField() As HorasNaoTrabalhadas
        
        ''' <summary>
        ''' Last field of the root contract. Its property carries the highest Order value in the
        ''' class, 19.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProcessosDisciplinaresField As ProcessosDisciplinares
        
        ''' <summary>
        ''' On read, the serializer puts into this object any elements it could not match to a data
        ''' member, and on write it emits them again. Content from a newer schema thus survives a
        ''' load, edit and send cycle. Setting it raises no PropertyChanged, and Browsable(false)
        ''' hides it from property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an Order are written first, sorted alphabetically: CodigoSIOE,
        ''' DataReferencia, PessoasAoServico, TrabalhadoresNoEstrangeiro. Members with Order 4
        ''' through 19 follow in ascending order. Adding an unordered member would place it inside
        ''' that alphabetical group and shift the elements after it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set
                ' The change test uses ReferenceEquals, not string equality. Assigning the same
                ' instance raises nothing, but assigning a different string instance with the same
                ' characters still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> true) Then
                    Me.CodigoSIOEField = value
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataReferencia() As String
            Get
                Return Me.DataReferenciaField
            End Get
            Set
                ' When the field is already Nothing and Nothing is assigned again, ReferenceEquals
                ' returns True, so no event fires.
                If (Object.ReferenceEquals(Me.DataReferenciaField, value) <> true) Then
                    Me.DataReferenciaField = value
                    Me.RaisePropertyChanged("DataReferencia")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PessoasAoServico() As PessoasAoServico
            Get
                Return Me.PessoasAoServicoField
            End Get
            Set
                ' Only replacing the whole nested object raises an event on this parent. Property
                ' changes inside the child raise events on the child alone, because the parent
                ' never subscribes to them.
                If (Object.ReferenceEquals(Me.PessoasAoServicoField, value) <> true) Then
                    Me.PessoasAoServicoField = value
                    Me.RaisePropertyChanged("PessoasAoServico")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TrabalhadoresNoEstrangeiro() As TrabalhadoresNoEstrangeiro
            Get
                Return Me.TrabalhadoresNoEstrangeiroField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TrabalhadoresNoEstrangeiroField, value) <> true) Then
                    Me.TrabalhadoresNoEstrangeiroField = value
                    Me.RaisePropertyChanged("TrabalhadoresNoEstrangeiro")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order only has to increase. The jump from the unordered group straight to 4 is allowed.
        ''' Changing these numbers reorders the XML elements, and a schema-validating peer may then
        ''' reject them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Property PostosTrabalhoPrevistos() As PostosTrabalhoPrevistos()
            Get
                Return Me.PostosTrabalhoPrevistosField
            End Get
            Set
                ' Assigning a new array with identical contents still counts as a change under
                ' reference comparison and raises the event. Resizing or editing the current array
                ' in place does not.
                If (Object.ReferenceEquals(Me.PostosTrabalhoPrevistosField, value) <> true) Then
                    Me.PostosTrabalhoPrevistosField = value
                    Me.RaisePropertyChanged("PostosTrabalhoPrevistos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Property PostosTrabalhoNaoOcupados() As PostosTrabalhoNaoOcupados()
            Get
                Return Me.PostosTrabalhoNaoOcupadosField
            End Get
            Set
                ' Same reference-based change test as the other array members, so subscribers
                ' learn only of whole-array replacement.
                If (Object.ReferenceEquals(Me.PostosTrabalhoNaoOcupadosField, value) <> true) Then
                    Me.PostosTrabalhoNaoOcupadosField = value
                    Me.RaisePropertyChanged("PostosTrabalhoNaoOcupados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Property MudancaSituacaoTrabalhadores() As MudancaSituacaoTrabalhadores()
            Get
                Return Me.MudancaSituacaoTrabalhadoresField
            End Get
            Set
                ' During deserialization these setters run on a freshly created instance that has
                ' no handlers yet, so no notifications reach anyone then.
                If (Object.ReferenceEquals(Me.MudancaSituacaoTrabalhadoresField, value) <> true) Then
                    Me.MudancaSituacaoTrabalhadoresField = value
                    Me.RaisePropertyChanged("MudancaSituacaoTrabalhadores")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Property FiliacaoSindical() As FiliacaoSindical
            Get
                Return Me.FiliacaoSindicalField
            End Get
            Set
                ' Raises under the name FiliacaoSindical. The string must match the property name
                ' exactly, or bound listeners will not refresh.
                If (Object.ReferenceEquals(Me.FiliacaoSindicalField, value) <> true) Then
                    Me.FiliacaoSindicalField = value
                    Me.RaisePropertyChanged("FiliacaoSindical")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public Property TrabalhoSuplementar() As TrabalhoSuplementar
            Get
                Return Me.TrabalhoSuplementarField
            End Get
            Set
                ' Reference comparison on a nested contract object. Two distinct instances holding
                ' equal data are still treated as different.
                If (Object.ReferenceEquals(Me.TrabalhoSuplementarField, value) <> true) Then
                    Me.TrabalhoSuplementarField = value
                    Me.RaisePropertyChanged("TrabalhoSuplementar")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public Property TrabalhadoresTemporarios() As TrabalhadoresTemporarios
            Get
                Return Me.TrabalhadoresTemporariosField
            End Get
            Set
                ' Order 9 places this element after TrabalhoSuplementar and before
                ' FluxoEntradasSaidas in the serialized sequence.
                If (Object.ReferenceEquals(Me.TrabalhadoresTemporariosField, value) <> true) Then
                    Me.TrabalhadoresTemporariosField = value
                    Me.RaisePropertyChanged("TrabalhadoresTemporarios")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public Property FluxoEntradasSaidas() As FluxoEntradasSaidas
            Get
                Return Me.FluxoEntradasSaidasField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FluxoEntradasSaidasField, value) <> true) Then
                    Me.FluxoEntradasSaidasField = value
                    Me.RaisePropertyChanged("FluxoEntradasSaidas")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No validation or normalisation happens here. The incoming reference is stored as is,
        ''' including Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
        Public Property DadosEconomicosEntidadeEmpregadora() As DadosEconomicosEntidadeEmpregadora
            Get
                Return Me.DadosEconomicosEntidadeEmpregadoraField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DadosEconomicosEntidadeEmpregadoraField, value) <> true) Then
                    Me.DadosEconomicosEntidadeEmpregadoraField = value
                    Me.RaisePropertyChanged("DadosEconomicosEntidadeEmpregadora")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
        Public Property EncargosPessoal() As EncargosPessoal
            Get
                Return Me.EncargosPessoalField
            End Get
            Set
                ' Follows the same pattern: compare by reference, store, then notify, in that
                ' order, so handlers reading the property see the new value.
                If (Object.ReferenceEquals(Me.EncargosPessoalField, value) <> true) Then
                    Me.EncargosPessoalField = value
                    Me.RaisePropertyChanged("EncargosPessoal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=13)>  _
        Public Property EncargosFormacaoProfissional() As EncargosFormacaoProfissional
            Get
                Return Me.EncargosFormacaoProfissionalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EncargosFormacaoProfissionalField, value) <> true) Then
                    Me.EncargosFormacaoProfissionalField = value
                    Me.RaisePropertyChanged("EncargosFormacaoProfissional")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=14)>  _
        Public Property SegurancaESaude() As SegurancaESaude
            Get
                Return Me.SegurancaESaudeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SegurancaESaudeField, value) <> true) Then
                    ' The event name passed here is a literal. Renaming the property without also
                    ' changing this string would leave listeners waiting on a name that is no
                    ' longer raised.
                    Me.SegurancaESaudeField = value
                    Me.RaisePropertyChanged("SegurancaESaude")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15)>  _
        Public Property EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadora() As EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadora
            Get
                Return Me.EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadoraField
            End Get
            Set
                ' Reference test on a long-named nested type. The same compare, store and notify
                ' order applies.
                If (Object.ReferenceEquals(Me.EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadoraField, value) <> true) Then
                    Me.EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadoraField = value
                    Me.RaisePropertyChanged("EncargosRegimesComplementaresProtecaoSocialAdministradosEntidadeEmpregadora")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=16)>  _
        Public Property EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadora() As EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadora
            Get
                Return Me.EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadoraField
            End Get
            Set
                ' Second long-named member, at Order 16. It is written after the Order 15 element,
                ' whose name differs only by one word.
                If (Object.ReferenceEquals(Me.EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadoraField, value) <> true) Then
                    Me.EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadoraField = value
                    Me.RaisePropertyChanged("EncargosRegimesComplementaresProtecaoSocialNaoAdministradosEntidadeEmpregadora")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=17)>  _
        Public Property PotencialMaximoAnual() As PotencialMaximoAnual()
            Get
                Return Me.PotencialMaximoAnualField
            End Get
            Set
                ' Array member at Order 17. It is replaced only by assigning a new array
                ' reference.
                If (Object.ReferenceEquals(Me.PotencialMaximoAnualField, value) <> true) Then
                    Me.PotencialMaximoAnualField = value
                    Me.RaisePropertyChanged("PotencialMaximoAnual")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=18)>  _
        Public Property HorasNaoTrabalhadas() As HorasNaoTrabalhadas()
            Get
                Return Me.HorasNaoTrabalhadasField
            End Get
            Set
                ' Order 18. Nothing in the array and an empty array are both stored without
                ' change, and they serialize differently: the first as a nil element, the second
                ' as an empty element.
                If (Object.ReferenceEquals(Me.HorasNaoTrabalhadasField, value) <> true) Then
                    Me.HorasNaoTrabalhadasField = value
                    Me.RaisePropertyChanged("HorasNaoTrabalhadas")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=19)>  _
        Public Property ProcessosDisciplinares() As ProcessosDisciplinares
            Get
                Return Me.ProcessosDisciplinaresField
            End Get
            Set
                ' Highest Order in the root. A member added later needs an Order above 19 to be
                ' written after this one.
                If (Object.ReferenceEquals(Me.ProcessosDisciplinaresField, value) <> true) Then
                    Me.ProcessosDisciplinaresField = value
                    Me.RaisePropertyChanged("ProcessosDisciplinares")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so other parts of this partial class or subclasses can raise notifications
        ''' too. The name is not checked against real properties, and an unknown name still reaches
        ''' handlers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means a handler removed on another thread
            ' between the test and the call cannot turn the invocation into a null call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the method simply returns.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread, after the field has been
                ' updated. An exception thrown in a handler propagates out of the property setter.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://sioe.dgaep.gov.pt", Name:="PessoasAoServico")>  _
    Partial Public Class PessoasAoServico
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the unmatched XML content for this nested contract, separately from the root's own
        ''' extension data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nullable(Of Long) lets Nothing mean the value was not supplied, distinct from 0. Nothing
        ''' is written as a nil element, and a missing element on read leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Em1JaneiroField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Em31DezembroField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MediaAnoField As System.Nullable(Of Long)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' All three members here lack an Order, so they are written in alphabetical order:
        ''' Em1Janeiro, Em31Dezembro, MediaAno. The character 1 sorts before 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Em1Janeiro() As System.Nullable(Of Long)
            Get
                Return Me.Em1JaneiroField
            End Get
            Set
                ' Nullable Equals compares values. Nothing to Nothing or 5 to 5 raises nothing,
                ' while Nothing to 0 raises the event because HasValue differs.
                If (Me.Em1JaneiroField.Equals(value) <> true) Then
                    Me.Em1JaneiroField = value
                    Me.RaisePropertyChanged("Em1Janeiro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Em31Dezembro() As System.Nullable(Of Long)
            Get
                Return Me.Em31DezembroField
            End Get
            Set
                If (Me.Em31DezembroField.Equals(value) <> true) Then
                    Me.Em31DezembroField = value
                    Me.RaisePropertyChanged("Em31Dezembro")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MediaAno is stored as supplied and is not computed from the two dated counts. A value
        ''' such as 12 is not checked against Em1Janeiro or Em31Dezembro.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MediaAno() As System.Nullable(Of Long)
            Get
                Return Me.MediaAnoField
            End Get
            Set
                If (Me.MediaAnoField.Equals(value) <> true) Then
                    Me.MediaAnoField = value
                    Me.RaisePropertyChanged("MediaAno")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each contract class declares its own event and helper. Subscribing to the root does not
        ''' deliver changes made in this object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Same local-copy guard as in the root: no handlers means no call.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://sioe.dgaep.gov.pt", Name:="TrabalhadoresNoEstrangeiro")>  _
    Partial Public Class TrabalhadoresNoEstrangeiro
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Per-instance slot for unknown elements, populated only when an instance is read by the
        ''' data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Negative numbers are representable and accepted, because Long is signed and no range
        ''' check exists here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrTrabalhadoresDeslocadosField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrDeslocacoesField As System.Nullable(Of Long)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unordered, so it is written before NrDeslocacoes, which has Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NrTrabalhadoresDeslocados() As System.Nullable(Of Long)
            Get
                Return Me.NrTrabalhadoresDeslocadosField
            End Get
            Set
                ' The two counts are independent. Nothing enforces any relation between them, so
                ' for example 3 workers and 0 trips is stored as given.
                If (Me.NrTrabalhadoresDeslocadosField.Equals(value) <> true) Then
                    Me.NrTrabalhadoresDeslocadosField = value
                    Me.RaisePropertyChanged("NrTrabalhadoresDeslocados")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property NrDeslocacoes() As System.Nullable(Of Long)
            Get
                Return Me.NrDeslocacoesField
            End Get
            Set
                ' Value equality on Nullable(Of Long). Assigning 7 over an existing 7 leaves the
                ' field untouched and silent.
                If (Me.NrDeslocacoesField.Equals(value) <> true) Then
                    Me.NrDeslocacoesField = value
                    Me.RaisePropertyChanged("NrDeslocacoes")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The helper body matches the other classes. A change to notification behaviour has to be
        ''' repeated in each class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://sioe.dgaep.gov.pt", Name:="FiliacaoSindical")>  _
    Partial Public Class FiliacaoSindical
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Extension data for this contract, round-tripped through the ExtensionData property like
        ''' the others.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unordered, so written first, followed by Em31Dezembro, Registado and Associacao at
        ''' Orders 1, 2 and 3.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Em31OutubroField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Em31DezembroField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Boolean, not nullable, so it cannot express "not supplied". A missing element on read
        ''' leaves False, and a value, True or False, is always written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistadoField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssociacaoField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Em31Outubro() As System.Nullable(Of Long)
            Get
                Return Me.Em31OutubroField
            End Get
            Set
                If (Me.Em31OutubroField.Equals(value) <> true) Then
                    Me.Em31OutubroField = value
                    Me.RaisePropertyChanged("Em31Outubro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Property Em31Dezembro() As System.Nullable(Of Long)
            Get
                Return Me.Em31DezembroField
            End Get
            Set
                ' Nullable value comparison again. Changing from 4 to Nothing raises the event,
                ' because HasValue changes.
                If (Me.Em31DezembroField.Equals(value) <> true) Then
                    Me.Em31DezembroField = value
                    Me.RaisePropertyChanged("Em31Dezembro")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Property Registado() As Boolean
            Get
                Return Me.RegistadoField
            End Get
            Set
                ' A new instance already holds False, so assigning False to it raises no event.
                ' Only a real flip notifies.
                If (Me.RegistadoField.Equals(value) <> true) Then
                    Me.RegistadoField = value
                    Me.RaisePropertyChanged("Registado")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Property Associacao() As String
            Get
                Return Me.AssociacaoField
            End Get
            Set
                ' Association text is compared by reference like the other strings. An equal but
                ' separate string instance still raises the event.
                If (Object.ReferenceEquals(Me.AssociacaoField, value) <> true) Then
                    Me.AssociacaoField = value
                    Me.RaisePropertyChanged("Associacao")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the hidden event field into a local before testing it, as the other classes
            ' do.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender passed to handlers is this FiliacaoSindical instance, not the root
                ' AtividadeSocial that may hold it.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
