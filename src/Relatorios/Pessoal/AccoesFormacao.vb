Namespace Global.Relatorios.Pessoal
    Public Class AccoesFormacao
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' The report name is fixed, and the whole Dados object becomes the data source, so the
        ''' layout's fields read its properties, including the inherited header fields.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = "Acções de Formação"
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            Public Property NomeFunc As String
            Public Property LstDados As List(Of Linha)

            ''' <summary>
            ''' Each Linha is one training action. Every column is text except the Booleans Art8 and
            ''' Art9, so dates, hours and credits print exactly as the caller formatted them.
            ''' </summary>
            Public Class Linha
                Public Property Ano As String
                Public Property Creditos As String
                Public Property Horas As String
                Public Property Escalao As String
                Public Property HorasPorUtilizar As String
                Public Property NomeFormacao As String
                Public Property Instituicao As String
                Public Property Inicio As String
                Public Property Fim As String
                Public Property Art8 As Boolean
                Public Property Art9 As Boolean
                Public Property Classificacao As String
                Public Property Obs As String
            End Class
        End Class
    End Class
End Namespace
