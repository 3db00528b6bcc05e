Namespace Global.InovarServices.DALDTOs

    ''' <summary>The professional situation of a staff record (DadosIrsPosicaoRemuneratoria): category, bond, group, situation, pay position.</summary>
    Public Class DTODadosFuncSitProfissional
        ''' <summary>
        ''' The integer keys and codes start at 0, and every string property starts as "", so an
        ''' instance built with the parameterless constructor reads back empty strings rather than
        ''' Nothing. All dates in this class are kept as strings, and nothing here parses or checks
        ''' their format.
        ''' </summary>
        Public Property FK_CategoriaProfissional As Integer
        Public Property FK_Provimento As Integer
        Public Property CodigoProvimento_ME As String = ""
        Public Property FK_CodigoGrupo As Integer
        ''' <summary>
        ''' The music and dance group codes are separate integers, stored next to FK_CodigoGrupo
        ''' rather than taking its place.
        ''' </summary>
        Public Property CodigoGrupo_Musica As Integer
        Public Property CodigoGrupo_Danca As Integer
        Public Property FK_Situacao As Integer
        Public Property Situacao As String = ""
        Public Property FK_EscolaLecciona As Integer
        Public Property EscolaExerce_Agrupamento As Boolean
        Public Property DataEntradaEscola As String = ""
        Public Property Data_EntradaFuncaoPublica As String = ""
        Public Property FK_Vinculo As Integer
        ''' <summary>
        ''' The underscore-prefixed properties are ordinary public auto-properties. In the full
        ''' constructor they are set without Me., because their parameter names drop the underscore
        ''' and so never hide them.
        ''' </summary>
        Public Property _VinculoEntidadeME As Integer
        Public Property Data_InicioContrato As String = ""
        Public Property Data_TermoContrato As String = ""
        Public Property Escalao As String = ""
        Public Property Indice As Integer
        Public Property Intervalo_RemunTransitorio As Integer
        Public Property Indice_RemunTransitorio As Integer
        ''' <summary>
        ''' This pay amount is a Double and is stored exactly as given. The interval, index and date
        ''' beside it are kept separately, and none of them is computed from the others here.
        ''' </summary>
        Public Property Remuneracao_Transitoria As Double
        Public Property Data_RemuneracaoTransitoria As String = ""
        Public Property Acumulacao_Funcoes As String = ""
        ''' <summary>
        ''' This flag is kept apart from the substitute's tax number, name and start and end strings
        ''' below it. Nothing in this class makes those fields depend on the flag.
        ''' </summary>
        Public Property Substituicao_Temporaria As Boolean
        Public Property NIF_Substituicao As String = ""
        Public Property NomeDocente_Substituicao As String = ""
        Public Property Inicio_Substituicao As String = ""
        Public Property Fim_Substituicao As String = ""
        Public Property _AnosPermanenciaEscalao As Integer
        Public Property _ProfessorTitular As Boolean
        Public Property _FKQZPNovo As Integer
        Public Property _DataIngressoCarreira As String = ""
        Public Property _DataProximaProgressao As String = ""
        Public Property _DocenteContrAposAposent As Boolean
        Public Property _DataReposicaoDefinitivo As String = ""
        Public Property _EscalaoReposicaoDefinitivo As String = ""
        Public Property _EstagioProfInstituicao As String = ""
        ''' <summary>
        ''' This starts as an empty list for the parameterless constructor. The full constructor
        ''' stores the caller's list object itself, so later changes to that list show here, and a
        ''' Nothing argument leaves this property as Nothing.
        ''' </summary>
        Public Property _ProfessorEstagiario As New List(Of DTODadosFuncSitPEstagiario)
        Public Property _IdMotivoAlteracaoEntidadeOrigem As Integer
        Public Property _IdMotivoEntradaEntidadeExercicioFuncoes As Integer
        Public Property _IdTipoMudancaSituacao As Integer

        ''' <summary>A trainee teacher supervised by this teacher.</summary>
        Public Class DTODadosFuncSitPEstagiario
            ''' <summary>
            ''' Each trainee entry holds a staff key, a supervisor name and a semester number.
            ''' </summary>
            Public Property _PKPessoalProfEstagiario As Integer
            Public Property _Orientador As String = ""
            Public Property _Semestre As Integer

            ''' <summary>
            ''' This leaves the defaults in place: 0, "" and 0.
            ''' </summary>
            Public Sub New()
            End Sub

            Public Sub New(PKPessoalProfEstagiario As Integer, Orientador As String, Semestre As Integer)
                ' None of these parameter names is the same as a property name, so the assignments
                ' need no Me.
                _PKPessoalProfEstagiario = PKPessoalProfEstagiario : _Orientador = Orientador : _Semestre = Semestre
            End Sub
        End Class

        ''' <summary>
        ''' This leaves every field at its default and _ProfessorEstagiario as an empty list.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of DadosIrsPosicaoRemuneratoria.SaveDadosIRS.</summary>
        Public Sub New(FK_CategoriaProfissional As Integer, FK_Provimento As Integer, CodigoProvimento_ME As String, FK_CodigoGrupo As Integer,
                       CodigoGrupo_Musica As Integer, CodigoGrupo_Danca As Integer, FK_Situacao As Integer, Situacao As String, FK_EscolaLecciona As Integer,
                       EscolaExerce_Agrupamento As Boolean, DataEntradaEscola As String, Data_EntradaFuncaoPublica As String, FK_Vinculo As Integer,
                       VinculoEntidadeME As Integer, Data_InicioContrato As String, Data_TermoContrato As String, Escalao As String, Indice As Integer,
                       Intervalo_RemunTransitorio As Integer, Indice_RemunTransitorio As Integer, Remuneracao_Transitoria As Double,
                       Data_RemuneracaoTransitoria As String, Acumulacao_Funcoes As String, Substituicao_Temporaria As Boolean, NIF_Substituicao As String,
                       NomeDocente_Substituicao As String, Inicio_Substituicao As String, Fim_Substituicao As String, AnosPermanenciaEscalao As Integer,
                       ProfessorTitular As Boolean, FKQZPNovo As Integer, DataIngressoCarreira As String, DataProximaProgressao As String,
                       DocenteContrAposAposent As Boolean, DataReposicaoDefinitivo As String, EscalaoReposicaoDefinitivo As String,
                       EstagioProfInstituicao As String, ProfessorEstagiario As List(Of DTODadosFuncSitPEstagiario), IdMotivoAlteracaoEntidadeOrigem As Integer,
                       IdMotivoEntradaEntidadeExercicioFuncoes As Integer, IdTipoMudancaSituacao As Integer)
            ' Me. is required here. VB names are case-insensitive, so each parameter hides the
            ' property of the same name, and without Me. each line would assign the parameter to
            ' itself and leave the property at its default.
            Me.FK_CategoriaProfissional = FK_CategoriaProfissional : Me.FK_Provimento = FK_Provimento : Me.CodigoProvimento_ME = CodigoProvimento_ME
            Me.FK_CodigoGrupo = FK_CodigoGrupo : Me.CodigoGrupo_Musica = CodigoGrupo_Musica : Me.CodigoGrupo_Danca = CodigoGrupo_Danca
            Me.FK_Situacao = FK_Situacao : Me.Situacao = Situacao : Me.FK_EscolaLecciona = FK_EscolaLecciona
            Me.EscolaExerce_Agrupamento = EscolaExerce_Agrupamento : Me.DataEntradaEscola = DataEntradaEscola
            ' _VinculoEntidadeME is set without Me., because its parameter has no underscore.
            Me.Data_EntradaFuncaoPublica = Data_EntradaFuncaoPublica : Me.FK_Vinculo = FK_Vinculo : _VinculoEntidadeME = VinculoEntidadeME
            Me.Data_InicioContrato = Data_InicioContrato : Me.Data_TermoContrato = Data_TermoContrato : Me.Escalao = Escalao : Me.Indice = Indice
            Me.Intervalo_RemunTransitorio = Intervalo_RemunTransitorio : Me.Indice_RemunTransitorio = Indice_RemunTransitorio
            Me.Remuneracao_Transitoria = Remuneracao_Transitoria : Me.Data_RemuneracaoTransitoria = Data_RemuneracaoTransitoria
            Me.Acumulacao_Funcoes = Acumulacao_Funcoes : Me.Substituicao_Temporaria = Substituicao_Temporaria : Me.NIF_Substituicao = NIF_Substituicao
            Me.NomeDocente_Substituicao = NomeDocente_Substituicao : Me.Inicio_Substituicao = Inicio_Substituicao : Me.Fim_Substituicao = Fim_Substituicao
            _AnosPermanenciaEscalao = AnosPermanenciaEscalao : _ProfessorTitular = ProfessorTitular : _FKQZPNovo = FKQZPNovo
            _DataIngressoCarreira = DataIngressoCarreira : _DataProximaProgressao = DataProximaProgressao : _DocenteContrAposAposent = DocenteContrAposAposent
            _DataReposicaoDefinitivo = DataReposicaoDefinitivo : _EscalaoReposicaoDefinitivo = EscalaoReposicaoDefinitivo
            ' This assigns the list reference, not a copy, so the caller and this object share one
            ' list.
            _EstagioProfInstituicao = EstagioProfInstituicao : _ProfessorEstagiario = ProfessorEstagiario
            _IdMotivoAlteracaoEntidadeOrigem = IdMotivoAlteracaoEntidadeOrigem : _IdMotivoEntradaEntidadeExercicioFuncoes = IdMotivoEntradaEntidadeExercicioFuncoes
            _IdTipoMudancaSituacao = IdTipoMudancaSituacao
        End Sub
    End Class

End Namespace
