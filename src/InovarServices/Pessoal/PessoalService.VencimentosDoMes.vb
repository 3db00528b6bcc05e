Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>
        ''' The month's saved salaries for the payslip chooser: the row shows the process number
        ''' (Indice_Vencimento), the name and S/N for teaching staff (Nome_Vinculo); FK_Vinculo holds
        ''' the person and the Horario_FF* fields the salary's funding source, as the chooser filters them.
        ''' </summary>
        Public Function GetListaVencimentosPessoal(IDEscola As Integer, Ano As Integer, Mes As Integer) As List(Of DTOVencimentosDadosFunc)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, v.FK_Pessoal, v.FonteFinanciamento, p.Numproc, p.Nome, p.Docente FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "WHERE v.Ano = @a AND v.Mes = @m AND (@e = 0 OR v.FK_Escola = @e) ORDER BY p.Nome", SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("e", IDEscola)).Rows.Cast(Of DataRow)() _
                .Select(Function(r)
                            Dim ff = CInt(r("FonteFinanciamento"))
                            Return New DTOVencimentosDadosFunc With {.PK_Vencimento = CInt(r("PK_Vencimento")), .FK_Pessoal = CInt(r("FK_Pessoal")), .FK_Vinculo = CInt(r("FK_Pessoal")),
                                .Indice_Vencimento = VencimentosService.Inteiro(r("Numproc")), .Nome_Pessoal = VencimentosService.Texto(r("Nome")), .Nome_Vinculo = If(VencimentosService.EDocente(r("Docente")), "S", "N"),
                                .Fonte_Financiamento = ff, .Horario_FF111 = ff, .Horario_FF123 = ff, .Horario_FF242 = ff, .Ano_Vencimento = Ano, .Mes_Vencimento = Mes}
                        End Function).ToList()
        End Function

    End Class

End Namespace
