''' <summary>The school's overtime arrears (VencimentosHorasExtraRetroativos): per person and month, the hours, what was paid and the arrears.</summary>
Public Class JRetroativoHExtraIGEFE
    Inherits JListaAuxilio

    Public Sub PopulateForm()
        Mostra("RETROATIVOS HORAS EXTRAORDINÁRIAS (IGEFE)", "Retroativos_HorasExtra.xls",
               "SELECT p.Numproc AS Processo, p.Nome, r.AnoRetroativo AS Ano, r.MesRetroativo AS Mes, r.NumHoras AS Horas, r.ValorRecebido AS Recebido, r.ValorRetroativo AS Retroativo, " &
               "r.AnoVencimento AS `Ano Venc.`, r.MesVencimento AS `Mês Venc.` FROM VencimentosHorasExtraRetroativos r JOIN Pessoal p ON p.PK_Pessoal = r.FK_Pessoal WHERE r.FK_Escola = @e ORDER BY p.Nome, r.AnoRetroativo, r.MesRetroativo",
               InovarMais.Core.SQL.Parameter("e", UserHelper.IDDaEscola))
    End Sub

End Class
