Namespace Global.Relatorios.Pessoal.DeclaracaoTempoServico
    Public Class Relatorio
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' Relatorio and Dados are sibling types in this namespace rather than nested ones. The
        ''' name is read from dados.Titulo, so dados must not be Nothing.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = dados.Titulo
            DataSource = dados
        End Sub
    End Class

    Public Class Dados
        Inherits DadosCabecalho
        Public Property FaxEscola As String
        Public Property Titulo As String
        Public Property NomeOrgaoGestao As String
        Public Property TipoOrgaoGestao As String
        Public Property NomeEstabelecimentoEnsino As String
        Public Property Texto2 As String
        Public Property Texto4 As String
        Public Property Texto5 As String
        Public Property Legenda As String
        ''' <summary>
        ''' Each Linha becomes one row of the table, and the rows are read through the same Dados
        ''' data source.
        ''' </summary>
        Public Property Linhas As List(Of Linha)

        Public Class Linha
            ''' <summary>
            ''' Ano, Inicio and Fim are text and print as given.
            ''' </summary>
            Public Property Ano As String
            Public Property Inicio As String
            Public Property Fim As String
            ''' <summary>
            ''' These counters are Short, so each holds at most 32767. NaoProf and Observacoes stay
            ''' text.
            ''' </summary>
            Public Property Antiguidade As Short
            Public Property Aposentacao As Short
            Public Property Progressao As Short
            Public Property Concurso As Short
            Public Property NaoProf As String
            Public Property Concedidas As Short
            Public Property Gozadas As Short
            Public Property Doenca As Short
            Public Property AssistFam As Short
            Public Property Injust As Short
            Public Property PerdaVenc As Short
            Public Property Observacoes As String
        End Class
    End Class
End Namespace
