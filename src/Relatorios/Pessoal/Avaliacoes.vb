Namespace Global.Relatorios.Pessoal
    Public Class Avaliacoes
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' The report name is fixed, and the Dados object, header fields included, is the report's
        ''' data source.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = "Avaliações"
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            Public Property NomeFunc As String
            Public Property LstDados As List(Of Linha)

            ''' <summary>
            ''' All columns are text, so Data and Valor print exactly as the caller formatted them.
            ''' </summary>
            Public Class Linha
                Public Property AnoLetivo As String
                Public Property Data As String
                Public Property Indice As String
                Public Property Avaliacao As String
                Public Property Valor As String
                Public Property Mobiliza As String
            End Class
        End Class
    End Class
End Namespace
