Namespace Global.InovarServices.DALDTOs

    ''' <summary>A period of service in a staff member's biographical register (table PessoalTempoServico).</summary>
    Public Class DTOPessoalTempoServico
        Public Property PK_PessoalTempoServico As Integer
        Public Property Ano As Integer
        Public Property AnoDescricao As String = ""
        Public Property Escola As String = ""
        Public Property DataInicio As String = ""
        Public Property DataFim As String = ""
        Public Property Aposentacao As Integer
        Public Property Antiguidade As Integer
        Public Property Progressao As Integer
        Public Property ConcursoAntes As Integer
        Public Property ConcursoDepois As Integer
        Public Property Observacoes As String = ""
        Public Property Tempo_Decorrido As Integer
        Public Property Tempo_Descontar As Integer
        Public Property Esta_Escola As Boolean
        Public Property FK_Vinculo As Integer
        Public Property Abreviatura_Vinculo As String = ""
        Public Property Vinculo As String = ""
        Public Property Codigo_Grupo As String = ""
        Public Property FK_Grupo As Integer
        Public Property DescricaoGrupo As String = ""
        Public Property Data_DR As String = ""
        Public Property Horario_FF111 As Double
        Public Property Horario_FF242 As Double
        Public Property Horario_FF123 As Double
        Public Property Horario_Completo As Double
        Public Property Descricao_Avaliacao As String = ""
        Public Property Ferias_Concedidas As Double
        Public Property Ferias_Acumuladas As Double
        Public Property Ferias_Gozadas As Double
        Public Property Ferias_Faltas As Double
        Public Property _MeiaJornada As Boolean
        Public Property _DocenteAEC As Boolean
        Public Property _NovoPostoTrabalho As Boolean
        Public Property _FaltasInjustDescFerias As Boolean
        Public Property _CodigoEscolaME As String = ""
    End Class

End Namespace
