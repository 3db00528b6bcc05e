Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class VencimentosAngolaService

        ''' <summary>
        ''' The month's salaries as they are paid (JPrimaveraAngola): a worker with an account in the school's currency (Pessoal._IBANMultiMoeda)
        ''' has the allowances, deductions and net pay at the month's exchange rate in that currency, the others in euros ("EUR").
        ''' </summary>
        Public Function GetVencimentosMultiMoedaLinhas(Ano As Integer, Mes As Integer, IDEscola As Integer, SiglaMoeda As String) As List(Of DTOMultiMoedaLinha)
            Dim taxa = New VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(IDEscola, Ano, Mes)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc, p.Nome, p.Docente, TRIM(COALESCE(p._IBANMultiMoeda, '')) <> '' AS OutraMoeda, SUM(v.TotalAbonos), SUM(v.TotalDescontos), SUM(v.TotalReceber) " &
                         "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m GROUP BY p.PK_Pessoal, p.Numproc, p.Nome, p.Docente, OutraMoeda ORDER BY p.Nome",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes)).AsEnumerable().
                Select(Function(r)
                           Dim f = If(CInt(r(3)) <> 0, taxa, 1.0)
                           Return New DTOMultiMoedaLinha With {._Processo = VencimentosService.Inteiro(r(0)), ._NomeFuncionario = VencimentosService.Texto(r(1)), ._Docente = VencimentosService.EDocente(r(2)),
                               ._SiglaMoeda = If(CInt(r(3)) <> 0, SiglaMoeda, "EUR"), ._ValorAbonoOutraMoeda = GLOBAL_.UtilService.Arredonda(VencimentosService.Numero(r(4)) * f, 2),
                               ._ValorDescontoOutraMoeda = GLOBAL_.UtilService.Arredonda(VencimentosService.Numero(r(5)) * f, 2), ._ValorVencimentoOutraMoeda = GLOBAL_.UtilService.Arredonda(VencimentosService.Numero(r(6)) * f, 2)}
                       End Function).ToList()
        End Function

    End Class

End Namespace
