Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosService

        ''' <summary>Whether the sheets replacing the employer's contributions of September 2014 were already made (sheets of October 2014 so described).</summary>
        Public Function CheckJaCriouFolhasReposicaoEntidadePatrSet2014() As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM FolhasVencimentos WHERE Ano = 2014 AND Mes = 10 AND Descricao LIKE 'Reposição Entidade Patronal%'").Rows(0)(0)) > 0
        End Function

    End Class

End Namespace
