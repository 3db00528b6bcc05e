Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' PE036, the listing of a deduction slip: a line per staff member (per funding source, unless JuntarFuncsADSE joins them)
        ''' with the amount of the deduction discounted from the month's salaries (Importancia). A PessoalDescontos key other
        ''' than 0 narrows it to that one entry (reposições).
        ''' </summary>
        Public Function ImprimirMapa036(IDEscola As Integer, Ano As Integer, Mes As Integer, FK_Desconto As Integer, JuntarFuncsADSE As Boolean, FKPessoalDesconto As Integer) As DataTable
            Dim Fonte = If(JuntarFuncsADSE, "", ", v.FonteFinanciamento")
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc AS NumProcesso, p.Nome, IFNULL(MAX(pd.NumBeneficiario), '') AS NumBeneficiario, " & If(JuntarFuncsADSE, "0", "v.FonteFinanciamento") & " AS FonteFinanciamento, " &
                         "SUM(vd.Incidencia) AS Incidencia, SUM(vd.Valor) AS Importancia FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "LEFT JOIN PessoalDescontos pd ON pd.Pk_PessoalDescontos = vd.FK_PessoalDesconto WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND vd.FK_Desconto = @d AND (@pd = 0 OR vd.FK_PessoalDesconto = @pd) " &
                         "GROUP BY p.PK_Pessoal, p.Numproc, p.Nome" & Fonte & " HAVING SUM(vd.Valor) <> 0 ORDER BY p.Nome" & Fonte,
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("d", FK_Desconto), SQL.Parameter("pd", FKPessoalDesconto))
        End Function

        ''' <summary>PE041, the CPME receipt listing: a line per staff member with the deduction's amount in the month, the funding sources joined.</summary>
        Public Function ImprimirMapa041(IDEscola As Integer, Ano As Integer, Mes As Integer, FK_Desconto As Integer, TipoDesconto As Integer) As DataTable
            Return ImprimirMapa036(IDEscola, Ano, Mes, FK_Desconto, True, 0)
        End Function

        ''' <summary>PE036 for IRS (deductions of type 5): per staff member, the tax withheld in the month per funding source (111, 123, 242), under income type A or H (TipoRendimento_IRS); SoTipoH keeps only type H.</summary>
        Public Function ImprimirMapa036_IRS(IDEscola As Integer, Ano As Integer, Mes As Integer, SoTipoH As Boolean) As DataTable
            Return MapaIRS(IDEscola, Ano, Mes, 5, SoTipoH)
        End Function

        ''' <summary>PE036 for the IRS withheld on social benefits (deductions of type 555), as ImprimirMapa036_IRS.</summary>
        Public Function ImprimirMapa036_IRSS(IDEscola As Integer, Ano As Integer, Mes As Integer) As DataTable
            Return MapaIRS(IDEscola, Ano, Mes, 555, False)
        End Function

        Private Shared Function MapaIRS(IDEscola As Integer, Ano As Integer, Mes As Integer, Tipo As Integer, SoTipoH As Boolean) As DataTable
            Dim Parte = Function(FF As String, H As Boolean) "SUM(IF(v.FonteFinanciamento = " & Val(FF) & " AND (IFNULL(p.TipoRendimento_IRS, '') = 'H') = " & H & ", vd.Valor, 0))"
            Dim FF111 = GLOBAL_.FFService.GetFF_111(Ano, ""), FF123 = GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), FF242 = GLOBAL_.FFService.GetFF_243(Ano, "")
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc AS NumProcesso, p.Nome, " & Parte(FF111, False) & " AS Valor111TipoA, " & Parte(FF123, False) & " AS Valor123TipoA, " & Parte(FF242, False) & " AS Valor242TipoA, " &
                         Parte(FF111, True) & " AS Valor111TipoH, " & Parte(FF123, True) & " AS Valor123TipoH, " & Parte(FF242, True) & " AS Valor242TipoH " &
                         "FROM Vencimentos v JOIN VencimentosDescontos vd ON vd.FK_Vencimento = v.PK_Vencimento JOIN Descontos d ON d.PK_Desconto = vd.FK_Desconto JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal " &
                         "WHERE v.FK_Escola = @e AND v.Ano = @a AND v.Mes = @m AND d.Tipo = @t AND (@h = 0 OR IFNULL(p.TipoRendimento_IRS, '') = 'H') GROUP BY p.PK_Pessoal, p.Numproc, p.Nome ORDER BY p.Nome",
                         SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("t", Tipo), SQL.Parameter("h", If(SoTipoH, 1, 0)))
        End Function

    End Class

End Namespace
