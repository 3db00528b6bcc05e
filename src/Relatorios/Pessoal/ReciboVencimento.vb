Namespace Global.Relatorios.Pessoal
    Public Class ReciboVencimento
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' The report name is fixed, and the whole Dados object is the data source.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = "Recibo de Vencimento"
            DataSource = dados
        End Sub

        ''' <summary>
        ''' Unlike the other reports' data, this Dados does not inherit DadosCabecalho. It declares
        ''' its own NomeEscola, ImgCabecalho and MoradaEscola, so shared header fields such as
        ''' DataImpresso are absent.
        ''' </summary>
        Public Class Dados
            Public Property NomeEscola As String
            Public Property ImgCabecalho As Image
            Public Property NIFEscola As String
            Public Property MoradaEscola As String
            Public Property AnoEconomico As String
            Public Property Mes As String
            Public Property NomeFunc As String
            Public Property NIF As String
            Public Property Indice As String
            Public Property LBIndiceOuNivel As String
            Public Property VencimentoBase As String
            Public Property Vencimento As String
            Public Property TotalReceber As String
            Public Property Observacoes As String
            Public Property Processo As String
            Public Property Horario As String
            Public Property CategoriaProfissional As String
            Public Property NIB As String
            Public Property SituacaoFiscal As String
            Public Property LstAbonosDescontos As List(Of Linha)

            ''' <summary>
            ''' Each Linha pairs one abono with one desconto, so a row can fill either side or both.
            ''' The amounts are Double, while the totals above are text.
            ''' </summary>
            Public Class Linha
                Public Property TipoAbono As String
                Public Property ValorAbono As Double
                Public Property TipoDesconto As String
                Public Property ValorDesconto As Double
            End Class
        End Class
    End Class
End Namespace
