Namespace Global.Relatorios.Pessoal
    Public Class MapaProgressao
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' The report name is fixed. The Dados object, with AnoLetivo and FaxEscola alongside the
        ''' inherited header, is the data source.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = "Mapa de Progressão"
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            Public Property FaxEscola As String
            Public Property AnoLetivo As String
            Public Property Linhas As List(Of Linha)

            ''' <summary>
            ''' All six columns are text, so dates print as the caller formatted them.
            ''' </summary>
            Public Class Linha
                Public Property Processo As String
                Public Property Nome As String
                Public Property DataProgressao As String
                Public Property Escalao As String
                Public Property Indice As String
                Public Property DataEfeitosRemuneratorios As String
            End Class
        End Class
    End Class
End Namespace
