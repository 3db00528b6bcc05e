Namespace Global.Relatorios.Pessoal
    Public Class ComunicacaoAusencia
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' Unlike the list reports, this Dados has no rows. The whole report prints one absence
        ''' from flat fields plus the inherited header.
        ''' </summary>
        Public Sub New(dados As Dados)
            Name = "Comunicação de Ausência"
            DataSource = dados
        End Sub

        Public Class Dados
            Inherits DadosCabecalho
            ''' <summary>
            ''' Every field is text, including AceiteNaoAceite and DocenteNaoDocente, so the caller
            ''' chooses the wording each one prints.
            ''' </summary>
            Public Property AceiteNaoAceite As String
            Public Property Artigo As String
            Public Property Categoria As String
            Public Property Data As String
            Public Property DataPedido As String
            Public Property DocenteNaoDocente As String
            Public Property FaltaTexto As String
            Public Property JustificacaoFaltas As String
            Public Property Motivo As String
            Public Property NomeFuncionario As String
            Public Property NumeroProcesso As String
            Public Property ObservacoesTipoFalta As String
        End Class
    End Class
End Namespace
