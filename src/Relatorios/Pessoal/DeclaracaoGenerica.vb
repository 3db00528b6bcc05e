Namespace Global.Relatorios.Pessoal
    Public Class DeclaracaoGenerica
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' The report name comes from dados.Titulo, so one class serves any declaration title. A
        ''' Nothing dados throws NullReferenceException here, before DataSource is set.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = dados.Titulo
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            Public Property NifEscola As String
            Public Property FaxEscola As String
            Public Property Titulo As String
            Public Property NomeResponsavel As String
            Public Property TipoResponsavel As String
            Public Property NomeFuncionario As String
            Public Property TipoIdentificacaoFuncionario As String
            Public Property NumeroIdentificacaoFuncionario As String
            Public Property NifFuncionario As String
            Public Property MoradaFuncionario As String
            Public Property CategoriaProfissionalFuncionario As String
            Public Property TextoEscola As String
            Public Property LocalidadeEscola As String
            Public Property DataExtenso As String
            ''' <summary>
            ''' SuprimeRodape is the only Boolean in Dados. Every other field, identification
            ''' numbers and dates included, is text the caller prepares.
            ''' </summary>
            Public Property SuprimeRodape As Boolean
        End Class
    End Class
End Namespace
