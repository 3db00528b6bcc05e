Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>The service period of the year (school year for teachers, calendar year for the others) whose holidays are booked: the last one of that year.</summary>
        Public Function GetDadosFeriasParaMarcacao(FK_Pessoal As Integer, Ano As Integer) As DALDTOs.DTOPessoalTempoServico
            Return If(New PessoalService().DaListaPessoalTempoServico(FK_Pessoal, Global.Pessoal.UserHelper.EscolaEscolaContinente).LastOrDefault(Function(t) t.Ano = Ano),
                      New DALDTOs.DTOPessoalTempoServico)
        End Function

        ''' <summary>The holidays taken in the period, in minutes: a day is 420, half a day 210, hours as given.</summary>
        Public Function DaTotalFeriasGozadasMinutos(FK_Funcionario As Integer, Docente As Boolean, de As Date, ate As Date) As Integer
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(SUM(CASE WHEN COALESCE(ff.MeioDia, 0) = 1 THEN 210 WHEN COALESCE(ff.Horas, 0) > 0 THEN ff.Horas * 60 ELSE 420 END), 0) " &
                "FROM FaltasFuncionario ff WHERE ff.Id_Funcionario = @f AND ff.Data_Falta >= @de AND ff.Data_Falta < @ate AND ff.Id_Falta IN (SELECT Pk_Falta FROM Faltas WHERE Descr LIKE 'Férias%')",
                SQL.Parameter("f", FK_Funcionario), SQL.Parameter("de", de.Date), SQL.Parameter("ate", ate.Date.AddDays(1))).Rows(0)(0))
        End Function

    End Class

End Namespace
