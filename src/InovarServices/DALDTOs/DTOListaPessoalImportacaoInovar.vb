Namespace Global.InovarServices.DALDTOs

    ''' <summary>One person of a transfer file offered for import: identity document, name, teacher or not, and the record itself.</summary>
    Public Class DTOListaPessoalImportacaoInovar
        Public Property _DocIdentificacao As String = ""
        Public Property _Nome As String = ""
        Public Property _Docente As String = ""
        Public Property _ImportarRegisto As InovarServices.Pessoal.TransferenciaDePessoal.RegistoPessoal
    End Class

End Namespace
