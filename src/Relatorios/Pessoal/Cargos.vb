Namespace Global.Relatorios.Pessoal
    Public Class Cargos
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' As in the other fixed-name reports, the single Dados object, with its header fields and
        ''' LstDados, is the data source.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = "Cargos"
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            Public Property NomeFunc As String
            Public Property LstDados As List(Of Linha)

            ''' <summary>
            ''' Inicio, Termo, Horas and Reducao are text, so any date or hour arithmetic is done
            ''' before the rows are built.
            ''' </summary>
            Public Class Linha
                Public Property Ano As String
                Public Property Designacao As String
                Public Property Inicio As String
                Public Property Termo As String
                Public Property Horas As String
                Public Property Reducao As String
            End Class
        End Class
    End Class
End Namespace
