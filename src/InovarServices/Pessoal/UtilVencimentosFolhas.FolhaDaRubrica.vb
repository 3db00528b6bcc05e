Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosFolhas

        ''' <summary>The payroll sheet a sheet rubric belongs to, with that rubric first; Nothing when there is none.</summary>
        Public Function GetDadosFolhasVencimentosDescricao(PK_FolhaVencDescrRubricas As Integer) As DALDTOs.DTOFolhaVencimentosDescricao
            Dim F = DaFolhaDescricao(GetPKFolhaVencimento(PK_FolhaVencDescrRubricas))
            If F Is Nothing Then Return Nothing
            F.FolhaVencDescr_Rubricas = F.FolhaVencDescr_Rubricas.OrderBy(Function(r) r.PK_FolhaVencDescrRubricas <> PK_FolhaVencDescrRubricas).ToList
            Return F
        End Function

        ''' <summary>The key of the payroll sheet a sheet rubric belongs to; 0 when there is none.</summary>
        Public Function GetPKFolhaVencimento(PK_FolhaVencDescrRubricas As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT FK_FolhaVencimentos FROM FolhasVencDescrRubricas WHERE PK_FolhaVencDescrRubricas = @r", SQL.Parameter("r", PK_FolhaVencDescrRubricas))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Inteiro(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace
