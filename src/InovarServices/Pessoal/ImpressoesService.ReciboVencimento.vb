Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' The payslip (PE30) data of a person's saved salaries in a month: one table per salary
        ''' (funding source FF, all when 0), one row per allowance (TipoAbono/ValorAbono) or deduction (TipoDesconto/ValorDesconto), as PE30 reads them, the header fields
        ''' repeated on each row.
        ''' </summary>
        Public Function ImprimirMapa030(IDEscola As Integer, Ano As Integer, Mes As Integer, PKPessoal As Integer, FF As Integer, MultiMoeda As Boolean, MesTexto As String) As List(Of DataTable)
            ' Collects one table per matching saved salary, in the query's order.
            Dim l As New List(Of DataTable)
            ' A zero FF or IDEscola switches that filter off. Ordering by funding source fixes the
            ' order of the returned tables.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, p.Numproc, p.Nome, p.NumContribuinte, p.IBAN, p.NIB, p.NumeroSS_DescontaCGA, p.TipoRendimento_IRS, p.TaxaIRS, c.Categoria " &
                                           "FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal LEFT JOIN CategoriasProfissionais c ON c.PK_Categoria = p.FK_CategoriaProfissional " &
                                           "WHERE v.FK_Pessoal = @p AND v.Ano = @a AND v.Mes = @m AND (@ff = 0 OR v.FonteFinanciamento = @ff) AND (@e = 0 OR v.FK_Escola = @e) ORDER BY v.FonteFinanciamento",
                                           SQL.Parameter("p", PKPessoal), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF), SQL.Parameter("e", IDEscola)).Rows
                ' Each salary is reloaded by its key. The figures come from its saved data, while
                ' person and category text comes from the query row.
                Dim v = New VencimentosService().LeVencimentoGravado(CInt(r("PK_Vencimento")))
                Dim df = v.Vencimentos_DadosFunc
                Dim dt As New DataTable("PE030")
                For Each c In {"PKPessoal", "PKVencimento", "Processo", "Nome", "NIF", "NIB", "NISS", "Categoria", "Indice", "VencimentoBase", "Horario", "Vencimento", "TotalReceber", "SituacaoFiscal", "TxIRS", "Observacoes", "MesTexto", "FF", "Codigo", "TipoAbono", "ValorAbono", "TipoDesconto", "ValorDesconto"}
                    ' Only the two value columns are typed Double; all others take any object.
                    dt.Columns.Add(c, If(c = "ValorAbono" OrElse c = "ValorDesconto", GetType(Double), GetType(Object)))
                Next
                Dim t = Function(c As String) VencimentosService.Texto(r(c))
                ' The 18 header values follow the column order up to FF. The bank field shows
                ' IBAN, or NIB when IBAN is empty text.
                Dim cab As Object() = {df.FK_Pessoal, df.PK_Vencimento, t("Numproc"), t("Nome"), t("NumContribuinte"), If(t("IBAN") = "", t("NIB"), t("IBAN")), t("NumeroSS_DescontaCGA"), t("Categoria"),
                                       df.Indice_Vencimento, df.Vencimentos_Base, df.Horario_Semanal, df.Vencimento_Horario, df.Total_Receber, t("TipoRendimento_IRS"), t("TaxaIRS"), df.Observacoes_Vencimento, MesTexto, df.Fonte_Financiamento}
                For Each a In v.Vencimentos_Abonos
                    ' Each allowance row appends 5 values to the 18, giving the 23 columns, with
                    ' an empty deduction type and a 0.0 deduction value.
                    dt.Rows.Add(cab.Concat({a.Codigo_Abono, a.Nome_Abono, a.Valor_Abono, "", 0.0}).ToArray())
                Next
                For Each d In v.Vencimentos_Descontos
                    ' Deduction rows put FK_Desconto in Codigo and leave the allowance columns
                    ' empty. CObj makes the array infer Object.
                    dt.Rows.Add(cab.Concat({CObj(d.FK_Desconto), "", 0.0, d.Nome_Desconto, d.Valor_Desconto}).ToArray())
                Next
                ' A salary with neither allowances nor deductions still adds a table with no rows.
                l.Add(dt)
            Next
            Return l
        End Function

        ''' <summary>As ImprimirMapa030, with the family allowance (SFN) of each salary on a payslip of its own.</summary>
        Public Function ImprimirMapa030ComSeparacaoSFN(IDEscola As Integer, Ano As Integer, Mes As Integer, PKPessoal As Integer, FF As Integer, MultiMoeda As Boolean, MesTexto As String) As List(Of DataTable)
            Dim l As New List(Of DataTable)
            ' When no family allowance rubric is found, sfn is Nothing and no rows are moved.
            Dim sfn = New VencimentosService().DaRubrica(VencimentoDTO.TipoAbono.SubsidioFamiliar, False)
            For Each dt In ImprimirMapa030(IDEscola, Ano, Mes, PKPessoal, FF, MultiMoeda, MesTexto)
                ' Clone copies the columns but not the rows.
                Dim separa = dt.Clone()
                ' ToList takes the matches first, so removing rows cannot disturb the enumeration.
                For Each row In dt.Rows.Cast(Of DataRow)().Where(Function(x) sfn IsNot Nothing AndAlso Equals(x("Codigo"), sfn.Codigo_Abono)).ToList()
                    separa.ImportRow(row) : dt.Rows.Remove(row)
                Next
                l.Add(dt)
                ' The family allowance table follows its own salary's table only when it has rows.
                ' For example, two salaries with one family allowance give three tables.
                If separa.Rows.Count > 0 Then l.Add(separa)
            Next
            Return l
        End Function

    End Class

End Namespace
