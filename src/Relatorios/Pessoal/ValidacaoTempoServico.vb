Namespace Global.Relatorios.Pessoal
    Public Class ValidacaoTempoServico
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' The name comes from dados.TituloRelatorio, so one class prints under any title. A
        ''' Nothing dados throws NullReferenceException before DataSource is set.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = dados.TituloRelatorio
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            Public Property TituloRelatorio As String
            Public Property LstDados As List(Of Linha)

            ''' <summary>
            ''' AvalEscalaoAtual and AulasObsEscalAtual are Booleans. Every other column, dates
            ''' included, is text formatted by the caller.
            ''' </summary>
            Public Class Linha
                Public Property Processo As String
                Public Property Nome As String
                Public Property DataEfetivacao As String
                Public Property DataFPublica As String
                Public Property DataIngresso As String
                Public Property EscalaoData As String
                Public Property Escalao_Escalao As String
                Public Property HorasFormacao As String
                Public Property AvalEscalaoAtual As Boolean
                Public Property AulasObsEscalAtual As Boolean
                Public Property Congelamento1 As String
                Public Property Congelamento2 As String
                ''' <summary>
                ''' DiasTransitam is text, so any day count is computed before the row is built.
                ''' </summary>
                Public Property DiasTransitam As String
                Public Property Artigo As String
                Public Property DataProximaProgressao As String
            End Class
        End Class
    End Class
End Namespace
