Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' A teacher as the IGEFE platform validated them: step and its start date, the frozen-time recovery by year, and
    ''' whether the school edited the record after the validation (the validated fields then stay open).
    ''' </summary>
    Public Class DTOIGEFEValidacaoPessoa
        Public Property _NIF As String = ""
        Public Property _Nome As String = ""
        Public Property _Processo As Integer
        Public Property _Escalao As String = ""
        Public Property _DataInicioEscalao As String = ""
        Public Property _RegistoEditado As Boolean
        Public Property _Recuperacao As New List(Of DTOIGEFEValidacaoPessoaRecup)
    End Class

    ''' <summary>The frozen-time recovery of one year, with the reasons IGEFE gave.</summary>
    Public Class DTOIGEFEValidacaoPessoaRecup
        Public Property _Ano As Integer
        Public Property _DescricaoCodEstado As String = ""
        Public Property _Motivos As New List(Of DTOIGEFEValidacaoPessoaMotivo)
    End Class

    ''' <summary>A reason IGEFE gave for a recovery, with the value it suggests.</summary>
    Public Class DTOIGEFEValidacaoPessoaMotivo
        Public Property _Motivo As String = ""
        Public Property _ObservacaoMotivo As String = ""
        Public Property _ValorSugerido As String = ""
    End Class

End Namespace
