Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' A period of service in a staff member's biographical register (table PessoalTempoServico): school year,
    ''' school, dates, the days it counts or discounts for retirement, seniority, progression and competitions, bond,
    ''' group, timetable hours, evaluation, holidays, and the absences that discount from it (Lista_Faltas).
    ''' </summary>
    Public Class DTOPessoalTempoServico
        Public Property PK_PessoalTempoServico As Integer
        ''' <summary>
        ''' The year as a number and as text are held separately; nothing keeps AnoDescricao in step
        ''' with Ano.
        ''' </summary>
        Public Property Ano As Integer
        Public Property AnoDescricao As String = ""
        Public Property Escola As String = ""
        ''' <summary>
        ''' The dates are text and are not parsed here, so no day count below is worked out from
        ''' them.
        ''' </summary>
        Public Property DataInicio As String = ""
        Public Property DataFim As String = ""
        ''' <summary>
        ''' The day counts for retirement, seniority, progression and the two competition cases are
        ''' stored integers, filled by whoever builds the period.
        ''' </summary>
        Public Property Aposentacao As Integer
        Public Property Antiguidade As Integer
        Public Property Progressao As Integer
        Public Property ConcursoAntes As Integer
        Public Property ConcursoDepois As Integer
        Public Property Observacoes As String = ""
        ''' <summary>
        ''' Elapsed time and time to discount are stored values; they are computed neither from the
        ''' dates nor from Lista_Faltas in this class.
        ''' </summary>
        Public Property Tempo_Decorrido As Integer
        Public Property Tempo_Descontar As Integer
        Public Property Esta_Escola As Boolean
        ''' <summary>
        ''' The bond key travels with its abbreviation and name; changing FK_Vinculo does not update
        ''' the other two.
        ''' </summary>
        Public Property FK_Vinculo As Integer
        Public Property Abreviatura_Vinculo As String = ""
        Public Property Vinculo As String = ""
        Public Property Codigo_Grupo As String = ""
        ''' <summary>
        ''' Likewise, the group key, Codigo_Grupo and DescricaoGrupo are kept side by side;
        ''' Nome_Grupo reads DescricaoGrupo.
        ''' </summary>
        Public Property FK_Grupo As Integer
        Public Property DescricaoGrupo As String = ""
        Public Property Data_DR As String = ""
        ''' <summary>
        ''' Three timetable parts and the full timetable are separate Doubles; Horario_Completo is
        ''' not their sum here.
        ''' </summary>
        Public Property Horario_FF111 As Double
        Public Property Horario_FF242 As Double
        Public Property Horario_FF123 As Double
        Public Property Horario_Completo As Double
        Public Property FK_Avaliacao As Integer
        Public Property Descricao_Avaliacao As String = ""
        ''' <summary>
        ''' As New gives each instance its own empty list, so a freshly built period never has
        ''' Nothing here, although the setter still accepts Nothing.
        ''' </summary>
        Public Property Lista_Faltas As New List(Of DTOPessoalTempoServFaltas)
        ''' <summary>
        ''' The holiday figures granted, carried over, taken and lost to absences are stored, not
        ''' calculated from one another.
        ''' </summary>
        Public Property Ferias_Concedidas As Double
        Public Property Ferias_Acumuladas As Double
        Public Property Ferias_Gozadas As Double
        Public Property Ferias_Faltas As Double
        Public Property _MeiaJornada As Boolean
        Public Property _DocenteAEC As Boolean
        Public Property _NovoPostoTrabalho As Boolean
        Public Property _FaltasInjustDescFerias As Boolean
        Public Property _CodigoEscolaME As String = ""
        Public Property _FKCategoriaProfissional As Integer

        ''' <summary>The group's description under the name the register's grid reads.</summary>
        Public ReadOnly Property Nome_Grupo As String
            Get
                ' Reads DescricaoGrupo on each access, so Nome_Grupo follows any later change to
                ' it and cannot be set on its own.
                Return DescricaoGrupo
            End Get
        End Property

        ''' <summary>
        ''' An empty period: strings "", numbers 0, flags False and a new empty Lista_Faltas.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of JTempoServico's save.</summary>
        Public Sub New(PK_PessoalTempoServico As Integer, Ano As Integer, AnoDescricao As String, Escola As String, DataInicio As String, DataFim As String,
                       Aposentacao As Integer, Antiguidade As Integer, Progressao As Integer, ConcursoAntes As Integer, ConcursoDepois As Integer,
                       Observacoes As String, Tempo_Decorrido As Integer, Tempo_Descontar As Integer, Esta_Escola As Boolean, FK_Vinculo As Integer,
                       Abreviatura_Vinculo As String, Vinculo As String, Codigo_Grupo As String, FK_Grupo As Integer, DescricaoGrupo As String,
                       Data_DR As String, Horario_FF111 As Double, Horario_FF242 As Double, Horario_FF123 As Double, Horario_Completo As Double,
                       FK_Avaliacao As Integer, Descricao_Avaliacao As String, Lista_Faltas As List(Of DTOPessoalTempoServFaltas),
                       Ferias_Concedidas As Double, Ferias_Acumuladas As Double, Ferias_Gozadas As Double, Ferias_Faltas As Double,
                       MeiaJornada As Boolean, DocenteAEC As Boolean, NovoPostoTrabalho As Boolean, FaltasInjustDescFerias As Boolean,
                       CodigoEscolaME As String, FKCategoriaProfissional As Integer)
            ' Me. is required because the parameters share the properties' names; the argument
            ' order follows the declarations.
            Me.PK_PessoalTempoServico = PK_PessoalTempoServico : Me.Ano = Ano : Me.AnoDescricao = AnoDescricao : Me.Escola = Escola
            Me.DataInicio = DataInicio : Me.DataFim = DataFim : Me.Aposentacao = Aposentacao : Me.Antiguidade = Antiguidade
            Me.Progressao = Progressao : Me.ConcursoAntes = ConcursoAntes : Me.ConcursoDepois = ConcursoDepois : Me.Observacoes = Observacoes
            Me.Tempo_Decorrido = Tempo_Decorrido : Me.Tempo_Descontar = Tempo_Descontar : Me.Esta_Escola = Esta_Escola : Me.FK_Vinculo = FK_Vinculo
            Me.Abreviatura_Vinculo = Abreviatura_Vinculo : Me.Vinculo = Vinculo : Me.Codigo_Grupo = Codigo_Grupo : Me.FK_Grupo = FK_Grupo
            Me.DescricaoGrupo = DescricaoGrupo : Me.Data_DR = Data_DR : Me.Horario_FF111 = Horario_FF111 : Me.Horario_FF242 = Horario_FF242
            Me.Horario_FF123 = Horario_FF123 : Me.Horario_Completo = Horario_Completo : Me.FK_Avaliacao = FK_Avaliacao
            ' If(Lista_Faltas, New List) turns a Nothing argument into an empty list; a
            ' non-Nothing list is stored as the same reference, so changes the caller later makes
            ' to it show up here.
            Me.Descricao_Avaliacao = Descricao_Avaliacao : Me.Lista_Faltas = If(Lista_Faltas, New List(Of DTOPessoalTempoServFaltas))
            Me.Ferias_Concedidas = Ferias_Concedidas : Me.Ferias_Acumuladas = Ferias_Acumuladas : Me.Ferias_Gozadas = Ferias_Gozadas
            ' The underscore-prefixed properties differ from their parameter names and are
            ' assigned without Me.
            Me.Ferias_Faltas = Ferias_Faltas : _MeiaJornada = MeiaJornada : _DocenteAEC = DocenteAEC : _NovoPostoTrabalho = NovoPostoTrabalho
            _FaltasInjustDescFerias = FaltasInjustDescFerias : _CodigoEscolaME = CodigoEscolaME : _FKCategoriaProfissional = FKCategoriaProfissional
        End Sub
    End Class

End Namespace
