Imports System.ServiceModel

Namespace SIOEPublicWebService

    ''' <summary>
    ''' Wire contract for the registry's answer about one entity. The service and its clients match
    ''' on the DataContract Name and Namespace, not on the VB class name. Changing either of them
    ''' stops replies from being read into this type. Serializable lets formatters that copy private
    ''' fields handle the type as well, so the private field names also belong to that form.
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
    System.Runtime.Serialization.DataContractAttribute(Name:="GetResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/SIOE.Plus.Web.FacedWS.DataModel.Re" & _
        "sponse"), _
    System.SerializableAttribute()> _
    Public Class GetResponse
        Inherits SIOEResponse

        ''' <summary>
        ''' Every field carries OptionalField, so a field-based stream that lacks it still loads and
        ''' leaves the field Nothing. DataMember sits on the properties, so the data contract
        ''' serializer reads and writes through the properties and uses their names as element
        ''' names. No Order is given, so base-class members come first and these follow in ordinal
        ''' alphabetical order. That is why CPR comes before Classe and CodigoOE before CodigoSIOE.
        ''' Renaming a property therefore moves its element as well as renaming it. No member is
        ''' IsRequired, so a missing element only leaves its field Nothing. A Nothing value is
        ''' written back out as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private AmbitoField As Ambito

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CAEField As CampoGenerico

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CPRField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClasseField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClasseCodeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CodigoOEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CodigoSIOEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ContactosField() As Contacto

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CorpoGovernamentalField() As CampoHistoricoOfCorpoGovernamentalbCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DatasField() As Data

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DesignacaoField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private EntidadesAgregadasField() As Entidade

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoAmbitoField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoCAEField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoCPRField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoCodigoOEField() As CampoHistoricoOflong

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoContactosField() As CampoHistoricoOfContactobCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoCorpoGovernamentalField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoDesignacaoField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoEntidadesAgregadasField() As CampoHistoricoOfEntidadebCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoLegislacaoField() As CampoHistoricoOfLegislacaobCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoLinksField() As CampoHistoricoOfLinkbCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoMapeamentosField() As CampoHistoricoOfMapeamentobCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoMembrosOrgaoDirecaoField() As MembroOrgao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoMembrosOrgaoFiscalizacaoField() As MembroOrgao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoMissaoField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoMoradasField() As CampoHistoricoOfMoradabCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoNIPCField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoNISSField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoNaturezaJuridicaField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoOrgaoDirecaoField() As CampoHistoricoOfOrgaoDirecaobCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoOrgaoFiscalizacaoField() As OrgaoFiscalizacao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoOrigemField() As CampoHistoricoOfOrigembCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoPlanosIgualdadeField() As CampoHistoricoOfPlanoIgualdadebCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoRecursosHumanosField() As CampoHistoricoOfRecursosHumanosbCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoSiglaField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoSituacoesAtividadeField() As CampoHistoricoOfSituacaoAtividadebCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoSubsetorContasNacionaisField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoTipoAutonomiaField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoTipoDependenciaField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoTipoUniversoField() As CampoHistoricoOfstring

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoUnidadesLocaisField() As CampoHistoricoOfEntidadebCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private HistoricoVinculacaoField() As CampoHistoricoOfVinculacaobCEzT6sd

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private LegislacaoField() As Legislacao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private LinksField() As Link

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MapeamentosField() As Mapeamento

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MembrosOrgaoDirecaoField() As MembroOrgao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MembrosOrgaoFiscalizacaoField() As MembroOrgao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MissaoField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private MoradaField As Morada

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private NIPCField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private NISSField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private NaturezaJuridicaField As CampoGenerico

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrgaoDirecaoField As OrgaoDirecao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrgaoFiscalizacaoField As OrgaoFiscalizacao

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private OrigensField() As Origem

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private PathField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private PlanosIgualdadeField() As PlanoIgualdade

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private RecursosHumanosField() As RecursosHumanos

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SiglaField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SituacaoAtividadeField As SituacaoAtividade

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SubsetorContasNacionaisField As ContasNacionais

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TipoAutonomiaField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TipoDependenciaField As CampoGenerico

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private TipoUniversoField As CampoGenerico

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private UnidadesLocaisField() As Entidade

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private VinculacaoField As Vinculacao

        '''<summary>
        '''Gets or sets the Ambito property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Ambito() As Ambito
            Get
                ' Nothing whenever the reply carried no Ambito element, so callers must check
                ' before dereferencing.
                Return Me.AmbitoField
            End Get
            Set(value As Ambito)
                ' This tests identity, not content. Setting the stored instance again does
                ' nothing. Setting Nothing when the field is already Nothing also does nothing,
                ' because two Nothings are the same reference. Any other instance, even one equal
                ' in content, replaces the field and raises the notice.
                If (Object.ReferenceEquals(Me.AmbitoField, value) <> True) Then
                    ' The value already has the declared type, so this CType converts nothing.
                    Me.AmbitoField = CType(value, Ambito)
                    ' The notice follows the assignment, so a handler that reads Ambito already
                    ' sees the new value. The name is a plain literal and must stay identical to
                    ' the property name. A misspelling still compiles and passes a name that no
                    ' property has.
                    Me.RaisePropertyChanged("Ambito")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the CAE property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CAE() As CampoGenerico
            Get
                Return Me.CAEField
            End Get
            Set(value As CampoGenerico)
                ' The serializer fills the object through this setter. On reading a reply,
                ' RaisePropertyChanged is called once for each CAE element that has a value. A nil
                ' element passes Nothing over a field that is still Nothing, and no notice is
                ' raised.
                If (Object.ReferenceEquals(Me.CAEField, value) <> True) Then
                    Me.CAEField = CType(value, CampoGenerico)
                    Me.RaisePropertyChanged("CAE")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the CPR property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CPR() As String
            Get
                Return Me.CPRField
            End Get
            Set(value As String)
                ' Strings are compared by reference too. Assigning an "A" built at run time over a
                ' stored "A" counts as a change and raises the notice, even though the text is the
                ' same.
                If (Object.ReferenceEquals(Me.CPRField, value) <> True) Then
                    Me.CPRField = CType(value, String)
                    Me.RaisePropertyChanged("CPR")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Classe property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Classe() As String
            Get
                Return Me.ClasseField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.ClasseField, value) <> True) Then
                    Me.ClasseField = CType(value, String)
                    Me.RaisePropertyChanged("Classe")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the ClasseCode property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClasseCode() As String
            Get
                Return Me.ClasseCodeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.ClasseCodeField, value) <> True) Then
                    Me.ClasseCodeField = CType(value, String)
                    Me.RaisePropertyChanged("ClasseCode")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the CodigoOE property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CodigoOE() As String
            Get
                Return Me.CodigoOEField
            End Get
            Set(value As String)
                ' Stored as text. Its history is kept as Long values.
                If (Object.ReferenceEquals(Me.CodigoOEField, value) <> True) Then
                    Me.CodigoOEField = CType(value, String)
                    Me.RaisePropertyChanged("CodigoOE")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the CodigoSIOE property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CodigoSIOE() As String
            Get
                Return Me.CodigoSIOEField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.CodigoSIOEField, value) <> True) Then
                    Me.CodigoSIOEField = CType(value, String)
                    Me.RaisePropertyChanged("CodigoSIOE")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Contactos property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Contactos() As Contacto()
            Get
                ' Returns the stored array itself, not a copy. A caller that edits its elements
                ' changes this response without any notice.
                Return Me.ContactosField
            End Get
            Set(value() As Contacto)
                ' For arrays the test is on the array object. Replacing one empty array with
                ' another empty array raises the notice. Writing into an element of the current
                ' array raises nothing, because this setter never runs.
                If (Object.ReferenceEquals(Me.ContactosField, value) <> True) Then
                    Me.ContactosField = CType(value, Contacto())
                    Me.RaisePropertyChanged("Contactos")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the CorpoGovernamental property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CorpoGovernamental() As CampoHistoricoOfCorpoGovernamentalbCEzT6sd()
            Get
                ' CorpoGovernamental is not one of the Historico properties, yet it is already
                ' typed as an array of history entries. Each element wraps a governing-body value
                ' rather than being one.
                Return Me.CorpoGovernamentalField
            End Get
            Set(value() As CampoHistoricoOfCorpoGovernamentalbCEzT6sd)
                If (Object.ReferenceEquals(Me.CorpoGovernamentalField, value) <> True) Then
                    Me.CorpoGovernamentalField = CType(value, CampoHistoricoOfCorpoGovernamentalbCEzT6sd())
                    Me.RaisePropertyChanged("CorpoGovernamental")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Datas property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Datas() As Data()
            Get
                Return Me.DatasField
            End Get
            Set(value() As Data)
                If (Object.ReferenceEquals(Me.DatasField, value) <> True) Then
                    Me.DatasField = CType(value, Data())
                    Me.RaisePropertyChanged("Datas")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Designacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Designacao() As String
            Get
                Return Me.DesignacaoField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DesignacaoField, value) <> True) Then
                    Me.DesignacaoField = CType(value, String)
                    Me.RaisePropertyChanged("Designacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the EntidadesAgregadas property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EntidadesAgregadas() As Entidade()
            Get
                Return Me.EntidadesAgregadasField
            End Get
            Set(value() As Entidade)
                If (Object.ReferenceEquals(Me.EntidadesAgregadasField, value) <> True) Then
                    Me.EntidadesAgregadasField = CType(value, Entidade())
                    Me.RaisePropertyChanged("EntidadesAgregadas")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoAmbito property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoAmbito() As CampoHistoricoOfstring()
            Get
                ' The history holds strings while Ambito is an Ambito object. The current value
                ' and its past values cannot be compared without mapping one onto the other.
                Return Me.HistoricoAmbitoField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoAmbitoField, value) <> True) Then
                    Me.HistoricoAmbitoField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoAmbito")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoCAE property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoCAE() As CampoHistoricoOfstring()
            Get
                ' Same split as for Ambito: the history holds strings, the current CAE a
                ' CampoGenerico.
                Return Me.HistoricoCAEField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoCAEField, value) <> True) Then
                    Me.HistoricoCAEField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoCAE")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoCPR property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoCPR() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoCPRField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoCPRField, value) <> True) Then
                    Me.HistoricoCPRField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoCPR")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoCodigoOE property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoCodigoOE() As CampoHistoricoOflong()
            Get
                ' These history entries are typed Long while CodigoOE is a String. Comparing
                ' current and past codes needs a conversion, and a code that is not all digits has
                ' no Long form.
                Return Me.HistoricoCodigoOEField
            End Get
            Set(value() As CampoHistoricoOflong)
                If (Object.ReferenceEquals(Me.HistoricoCodigoOEField, value) <> True) Then
                    Me.HistoricoCodigoOEField = CType(value, CampoHistoricoOflong())
                    Me.RaisePropertyChanged("HistoricoCodigoOE")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoContactos property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoContactos() As CampoHistoricoOfContactobCEzT6sd()
            Get
                Return Me.HistoricoContactosField
            End Get
            Set(value() As CampoHistoricoOfContactobCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoContactosField, value) <> True) Then
                    Me.HistoricoContactosField = CType(value, CampoHistoricoOfContactobCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoContactos")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoCorpoGovernamental property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoCorpoGovernamental() As CampoHistoricoOfstring()
            Get
                ' This history is held as strings, while CorpoGovernamental itself holds typed
                ' history entries. Entries from the two cannot be compared directly.
                Return Me.HistoricoCorpoGovernamentalField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoCorpoGovernamentalField, value) <> True) Then
                    Me.HistoricoCorpoGovernamentalField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoCorpoGovernamental")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoDesignacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoDesignacao() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoDesignacaoField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoDesignacaoField, value) <> True) Then
                    Me.HistoricoDesignacaoField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoDesignacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoEntidadesAgregadas property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoEntidadesAgregadas() As CampoHistoricoOfEntidadebCEzT6sd()
            Get
                Return Me.HistoricoEntidadesAgregadasField
            End Get
            Set(value() As CampoHistoricoOfEntidadebCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoEntidadesAgregadasField, value) <> True) Then
                    Me.HistoricoEntidadesAgregadasField = CType(value, CampoHistoricoOfEntidadebCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoEntidadesAgregadas")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoLegislacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoLegislacao() As CampoHistoricoOfLegislacaobCEzT6sd()
            Get
                Return Me.HistoricoLegislacaoField
            End Get
            Set(value() As CampoHistoricoOfLegislacaobCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoLegislacaoField, value) <> True) Then
                    Me.HistoricoLegislacaoField = CType(value, CampoHistoricoOfLegislacaobCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoLegislacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoLinks property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoLinks() As CampoHistoricoOfLinkbCEzT6sd()
            Get
                Return Me.HistoricoLinksField
            End Get
            Set(value() As CampoHistoricoOfLinkbCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoLinksField, value) <> True) Then
                    Me.HistoricoLinksField = CType(value, CampoHistoricoOfLinkbCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoLinks")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoMapeamentos property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoMapeamentos() As CampoHistoricoOfMapeamentobCEzT6sd()
            Get
                Return Me.HistoricoMapeamentosField
            End Get
            Set(value() As CampoHistoricoOfMapeamentobCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoMapeamentosField, value) <> True) Then
                    Me.HistoricoMapeamentosField = CType(value, CampoHistoricoOfMapeamentobCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoMapeamentos")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoMembrosOrgaoDirecao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoMembrosOrgaoDirecao() As MembroOrgao()
            Get
                ' Unlike most Historico properties, this is a plain MembroOrgao array, the same
                ' type as MembrosOrgaoDirecao. Only the property it sits in tells a past member
                ' from a current one.
                Return Me.HistoricoMembrosOrgaoDirecaoField
            End Get
            Set(value() As MembroOrgao)
                If (Object.ReferenceEquals(Me.HistoricoMembrosOrgaoDirecaoField, value) <> True) Then
                    Me.HistoricoMembrosOrgaoDirecaoField = CType(value, MembroOrgao())
                    Me.RaisePropertyChanged("HistoricoMembrosOrgaoDirecao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoMembrosOrgaoFiscalizacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoMembrosOrgaoFiscalizacao() As MembroOrgao()
            Get
                ' Same plain MembroOrgao type as MembrosOrgaoFiscalizacao. Keep the two properties
                ' apart when copying or merging.
                Return Me.HistoricoMembrosOrgaoFiscalizacaoField
            End Get
            Set(value() As MembroOrgao)
                If (Object.ReferenceEquals(Me.HistoricoMembrosOrgaoFiscalizacaoField, value) <> True) Then
                    Me.HistoricoMembrosOrgaoFiscalizacaoField = CType(value, MembroOrgao())
                    Me.RaisePropertyChanged("HistoricoMembrosOrgaoFiscalizacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoMissao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoMissao() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoMissaoField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoMissaoField, value) <> True) Then
                    Me.HistoricoMissaoField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoMissao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoMoradas property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoMoradas() As CampoHistoricoOfMoradabCEzT6sd()
            Get
                ' The history is a plural array of entries, while the current address in Morada is
                ' one object, not an array.
                Return Me.HistoricoMoradasField
            End Get
            Set(value() As CampoHistoricoOfMoradabCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoMoradasField, value) <> True) Then
                    Me.HistoricoMoradasField = CType(value, CampoHistoricoOfMoradabCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoMoradas")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoNIPC property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoNIPC() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoNIPCField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoNIPCField, value) <> True) Then
                    Me.HistoricoNIPCField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoNIPC")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoNISS property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoNISS() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoNISSField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoNISSField, value) <> True) Then
                    Me.HistoricoNISSField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoNISS")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoNaturezaJuridica property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoNaturezaJuridica() As CampoHistoricoOfstring()
            Get
                ' The history is strings; the current NaturezaJuridica is a CampoGenerico.
                Return Me.HistoricoNaturezaJuridicaField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoNaturezaJuridicaField, value) <> True) Then
                    Me.HistoricoNaturezaJuridicaField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoNaturezaJuridica")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoOrgaoDirecao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoOrgaoDirecao() As CampoHistoricoOfOrgaoDirecaobCEzT6sd()
            Get
                ' The entries wrap OrgaoDirecao values, unlike the plain array kept for the
                ' supervisory body.
                Return Me.HistoricoOrgaoDirecaoField
            End Get
            Set(value() As CampoHistoricoOfOrgaoDirecaobCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoOrgaoDirecaoField, value) <> True) Then
                    Me.HistoricoOrgaoDirecaoField = CType(value, CampoHistoricoOfOrgaoDirecaobCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoOrgaoDirecao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoOrgaoFiscalizacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoOrgaoFiscalizacao() As OrgaoFiscalizacao()
            Get
                ' Plain OrgaoFiscalizacao items, not history entries, while HistoricoOrgaoDirecao
                ' uses history entries. Code that walks every history the same way must handle
                ' this one separately.
                Return Me.HistoricoOrgaoFiscalizacaoField
            End Get
            Set(value() As OrgaoFiscalizacao)
                If (Object.ReferenceEquals(Me.HistoricoOrgaoFiscalizacaoField, value) <> True) Then
                    Me.HistoricoOrgaoFiscalizacaoField = CType(value, OrgaoFiscalizacao())
                    Me.RaisePropertyChanged("HistoricoOrgaoFiscalizacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoOrigem property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoOrigem() As CampoHistoricoOfOrigembCEzT6sd()
            Get
                ' The history is named in the singular while the current values are the Origens
                ' array.
                Return Me.HistoricoOrigemField
            End Get
            Set(value() As CampoHistoricoOfOrigembCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoOrigemField, value) <> True) Then
                    Me.HistoricoOrigemField = CType(value, CampoHistoricoOfOrigembCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoOrigem")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoPlanosIgualdade property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoPlanosIgualdade() As CampoHistoricoOfPlanoIgualdadebCEzT6sd()
            Get
                Return Me.HistoricoPlanosIgualdadeField
            End Get
            Set(value() As CampoHistoricoOfPlanoIgualdadebCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoPlanosIgualdadeField, value) <> True) Then
                    Me.HistoricoPlanosIgualdadeField = CType(value, CampoHistoricoOfPlanoIgualdadebCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoPlanosIgualdade")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoRecursosHumanos property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoRecursosHumanos() As CampoHistoricoOfRecursosHumanosbCEzT6sd()
            Get
                Return Me.HistoricoRecursosHumanosField
            End Get
            Set(value() As CampoHistoricoOfRecursosHumanosbCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoRecursosHumanosField, value) <> True) Then
                    Me.HistoricoRecursosHumanosField = CType(value, CampoHistoricoOfRecursosHumanosbCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoRecursosHumanos")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoSigla property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoSigla() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoSiglaField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoSiglaField, value) <> True) Then
                    Me.HistoricoSiglaField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoSigla")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoSituacoesAtividade property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoSituacoesAtividade() As CampoHistoricoOfSituacaoAtividadebCEzT6sd()
            Get
                ' A plural history against a single SituacaoAtividade value. The names differ by
                ' more than the Historico prefix, so searching for HistoricoSituacaoAtividade
                ' finds nothing.
                Return Me.HistoricoSituacoesAtividadeField
            End Get
            Set(value() As CampoHistoricoOfSituacaoAtividadebCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoSituacoesAtividadeField, value) <> True) Then
                    Me.HistoricoSituacoesAtividadeField = CType(value, CampoHistoricoOfSituacaoAtividadebCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoSituacoesAtividade")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoSubsetorContasNacionais property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoSubsetorContasNacionais() As CampoHistoricoOfstring()
            Get
                ' The history is strings; SubsetorContasNacionais holds a ContasNacionais object.
                Return Me.HistoricoSubsetorContasNacionaisField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoSubsetorContasNacionaisField, value) <> True) Then
                    Me.HistoricoSubsetorContasNacionaisField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoSubsetorContasNacionais")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoTipoAutonomia property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoTipoAutonomia() As CampoHistoricoOfstring()
            Get
                Return Me.HistoricoTipoAutonomiaField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoTipoAutonomiaField, value) <> True) Then
                    Me.HistoricoTipoAutonomiaField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoTipoAutonomia")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoTipoDependencia property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoTipoDependencia() As CampoHistoricoOfstring()
            Get
                ' The history is strings; the current TipoDependencia is a CampoGenerico.
                Return Me.HistoricoTipoDependenciaField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoTipoDependenciaField, value) <> True) Then
                    Me.HistoricoTipoDependenciaField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoTipoDependencia")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoTipoUniverso property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoTipoUniverso() As CampoHistoricoOfstring()
            Get
                ' The history is strings; the current TipoUniverso is a CampoGenerico.
                Return Me.HistoricoTipoUniversoField
            End Get
            Set(value() As CampoHistoricoOfstring)
                If (Object.ReferenceEquals(Me.HistoricoTipoUniversoField, value) <> True) Then
                    Me.HistoricoTipoUniversoField = CType(value, CampoHistoricoOfstring())
                    Me.RaisePropertyChanged("HistoricoTipoUniverso")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoUnidadesLocais property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoUnidadesLocais() As CampoHistoricoOfEntidadebCEzT6sd()
            Get
                ' Same entry type as HistoricoEntidadesAgregadas, so only the property name tells
                ' the two histories apart.
                Return Me.HistoricoUnidadesLocaisField
            End Get
            Set(value() As CampoHistoricoOfEntidadebCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoUnidadesLocaisField, value) <> True) Then
                    Me.HistoricoUnidadesLocaisField = CType(value, CampoHistoricoOfEntidadebCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoUnidadesLocais")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the HistoricoVinculacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property HistoricoVinculacao() As CampoHistoricoOfVinculacaobCEzT6sd()
            Get
                ' The history holds typed entries while Vinculacao holds one object.
                Return Me.HistoricoVinculacaoField
            End Get
            Set(value() As CampoHistoricoOfVinculacaobCEzT6sd)
                If (Object.ReferenceEquals(Me.HistoricoVinculacaoField, value) <> True) Then
                    Me.HistoricoVinculacaoField = CType(value, CampoHistoricoOfVinculacaobCEzT6sd())
                    Me.RaisePropertyChanged("HistoricoVinculacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Legislacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Legislacao() As Legislacao()
            Get
                Return Me.LegislacaoField
            End Get
            Set(value() As Legislacao)
                If (Object.ReferenceEquals(Me.LegislacaoField, value) <> True) Then
                    Me.LegislacaoField = CType(value, Legislacao())
                    Me.RaisePropertyChanged("Legislacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Links property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Links() As Link()
            Get
                Return Me.LinksField
            End Get
            Set(value() As Link)
                If (Object.ReferenceEquals(Me.LinksField, value) <> True) Then
                    Me.LinksField = CType(value, Link())
                    Me.RaisePropertyChanged("Links")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Mapeamentos property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Mapeamentos() As Mapeamento()
            Get
                Return Me.MapeamentosField
            End Get
            Set(value() As Mapeamento)
                If (Object.ReferenceEquals(Me.MapeamentosField, value) <> True) Then
                    Me.MapeamentosField = CType(value, Mapeamento())
                    Me.RaisePropertyChanged("Mapeamentos")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the MembrosOrgaoDirecao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MembrosOrgaoDirecao() As MembroOrgao()
            Get
                Return Me.MembrosOrgaoDirecaoField
            End Get
            Set(value() As MembroOrgao)
                If (Object.ReferenceEquals(Me.MembrosOrgaoDirecaoField, value) <> True) Then
                    Me.MembrosOrgaoDirecaoField = CType(value, MembroOrgao())
                    Me.RaisePropertyChanged("MembrosOrgaoDirecao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the MembrosOrgaoFiscalizacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property MembrosOrgaoFiscalizacao() As MembroOrgao()
            Get
                Return Me.MembrosOrgaoFiscalizacaoField
            End Get
            Set(value() As MembroOrgao)
                If (Object.ReferenceEquals(Me.MembrosOrgaoFiscalizacaoField, value) <> True) Then
                    Me.MembrosOrgaoFiscalizacaoField = CType(value, MembroOrgao())
                    Me.RaisePropertyChanged("MembrosOrgaoFiscalizacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Missao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Missao() As String
            Get
                Return Me.MissaoField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.MissaoField, value) <> True) Then
                    Me.MissaoField = CType(value, String)
                    Me.RaisePropertyChanged("Missao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Morada property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Morada() As Morada
            Get
                Return Me.MoradaField
            End Get
            Set(value As Morada)
                ' A single address. Earlier addresses live in HistoricoMoradas as history entries.
                If (Object.ReferenceEquals(Me.MoradaField, value) <> True) Then
                    Me.MoradaField = CType(value, Morada)
                    Me.RaisePropertyChanged("Morada")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the NIPC property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NIPC() As String
            Get
                Return Me.NIPCField
            End Get
            Set(value As String)
                ' Held as text with no format check here. Any string, including an empty one or
                ' Nothing, is stored exactly as given. The same holds for NISS and the other code
                ' properties.
                If (Object.ReferenceEquals(Me.NIPCField, value) <> True) Then
                    Me.NIPCField = CType(value, String)
                    Me.RaisePropertyChanged("NIPC")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the NISS property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NISS() As String
            Get
                Return Me.NISSField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.NISSField, value) <> True) Then
                    Me.NISSField = CType(value, String)
                    Me.RaisePropertyChanged("NISS")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the NaturezaJuridica property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NaturezaJuridica() As CampoGenerico
            Get
                Return Me.NaturezaJuridicaField
            End Get
            Set(value As CampoGenerico)
                If (Object.ReferenceEquals(Me.NaturezaJuridicaField, value) <> True) Then
                    Me.NaturezaJuridicaField = CType(value, CampoGenerico)
                    Me.RaisePropertyChanged("NaturezaJuridica")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the OrgaoDirecao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrgaoDirecao() As OrgaoDirecao
            Get
                Return Me.OrgaoDirecaoField
            End Get
            Set(value As OrgaoDirecao)
                If (Object.ReferenceEquals(Me.OrgaoDirecaoField, value) <> True) Then
                    Me.OrgaoDirecaoField = CType(value, OrgaoDirecao)
                    Me.RaisePropertyChanged("OrgaoDirecao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the OrgaoFiscalizacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrgaoFiscalizacao() As OrgaoFiscalizacao
            Get
                Return Me.OrgaoFiscalizacaoField
            End Get
            Set(value As OrgaoFiscalizacao)
                If (Object.ReferenceEquals(Me.OrgaoFiscalizacaoField, value) <> True) Then
                    Me.OrgaoFiscalizacaoField = CType(value, OrgaoFiscalizacao)
                    Me.RaisePropertyChanged("OrgaoFiscalizacao")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Origens property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Origens() As Origem()
            Get
                Return Me.OrigensField
            End Get
            Set(value() As Origem)
                If (Object.ReferenceEquals(Me.OrigensField, value) <> True) Then
                    Me.OrigensField = CType(value, Origem())
                    Me.RaisePropertyChanged("Origens")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Path property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Path() As String
            Get
                Return Me.PathField
            End Get
            Set(value As String)
                ' Stored as given. Nothing here checks or normalises the path.
                If (Object.ReferenceEquals(Me.PathField, value) <> True) Then
                    Me.PathField = CType(value, String)
                    Me.RaisePropertyChanged("Path")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the PlanosIgualdade property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property PlanosIgualdade() As PlanoIgualdade()
            Get
                Return Me.PlanosIgualdadeField
            End Get
            Set(value() As PlanoIgualdade)
                If (Object.ReferenceEquals(Me.PlanosIgualdadeField, value) <> True) Then
                    Me.PlanosIgualdadeField = CType(value, PlanoIgualdade())
                    Me.RaisePropertyChanged("PlanosIgualdade")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the RecursosHumanos property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property RecursosHumanos() As RecursosHumanos()
            Get
                Return Me.RecursosHumanosField
            End Get
            Set(value() As RecursosHumanos)
                If (Object.ReferenceEquals(Me.RecursosHumanosField, value) <> True) Then
                    Me.RecursosHumanosField = CType(value, RecursosHumanos())
                    Me.RaisePropertyChanged("RecursosHumanos")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Sigla property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Sigla() As String
            Get
                Return Me.SiglaField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.SiglaField, value) <> True) Then
                    Me.SiglaField = CType(value, String)
                    Me.RaisePropertyChanged("Sigla")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the SituacaoAtividade property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SituacaoAtividade() As SituacaoAtividade
            Get
                Return Me.SituacaoAtividadeField
            End Get
            Set(value As SituacaoAtividade)
                If (Object.ReferenceEquals(Me.SituacaoAtividadeField, value) <> True) Then
                    Me.SituacaoAtividadeField = CType(value, SituacaoAtividade)
                    Me.RaisePropertyChanged("SituacaoAtividade")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the SubsetorContasNacionais property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SubsetorContasNacionais() As ContasNacionais
            Get
                Return Me.SubsetorContasNacionaisField
            End Get
            Set(value As ContasNacionais)
                If (Object.ReferenceEquals(Me.SubsetorContasNacionaisField, value) <> True) Then
                    Me.SubsetorContasNacionaisField = CType(value, ContasNacionais)
                    Me.RaisePropertyChanged("SubsetorContasNacionais")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the TipoAutonomia property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TipoAutonomia() As String
            Get
                Return Me.TipoAutonomiaField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.TipoAutonomiaField, value) <> True) Then
                    Me.TipoAutonomiaField = CType(value, String)
                    Me.RaisePropertyChanged("TipoAutonomia")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the TipoDependencia property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TipoDependencia() As CampoGenerico
            Get
                Return Me.TipoDependenciaField
            End Get
            Set(value As CampoGenerico)
                If (Object.ReferenceEquals(Me.TipoDependenciaField, value) <> True) Then
                    Me.TipoDependenciaField = CType(value, CampoGenerico)
                    Me.RaisePropertyChanged("TipoDependencia")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the TipoUniverso property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TipoUniverso() As CampoGenerico
            Get
                Return Me.TipoUniversoField
            End Get
            Set(value As CampoGenerico)
                If (Object.ReferenceEquals(Me.TipoUniversoField, value) <> True) Then
                    Me.TipoUniversoField = CType(value, CampoGenerico)
                    Me.RaisePropertyChanged("TipoUniverso")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the UnidadesLocais property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UnidadesLocais() As Entidade()
            Get
                ' Same Entidade element type as EntidadesAgregadas. The two lists differ only in
                ' which property holds them.
                Return Me.UnidadesLocaisField
            End Get
            Set(value() As Entidade)
                If (Object.ReferenceEquals(Me.UnidadesLocaisField, value) <> True) Then
                    Me.UnidadesLocaisField = CType(value, Entidade())
                    Me.RaisePropertyChanged("UnidadesLocais")
                End If
            End Set
        End Property

        '''<summary>
        '''Gets or sets the Vinculacao property value holding the value to be serialized.
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Vinculacao() As Vinculacao
            Get
                Return Me.VinculacaoField
            End Get
            Set(value As Vinculacao)
                If (Object.ReferenceEquals(Me.VinculacaoField, value) <> True) Then
                    Me.VinculacaoField = CType(value, Vinculacao)
                    Me.RaisePropertyChanged("Vinculacao")
                End If
            End Set
        End Property

    End Class

End Namespace
