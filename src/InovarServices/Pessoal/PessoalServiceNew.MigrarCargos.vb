Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The posts held by someone in the school year (e.g. "2023/24"), one per post (JMigrarCargos' list of posts).</summary>
        Public Function GetListaCargosDoAno(AnoLetivo As String) As List(Of DTOCargosDocente)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT c.FK_Cargo, COALESCE(s.CodCargo, MAX(c.Cod_Cargo), '') AS CodCargo, COALESCE(s.DescricaoEscola, MAX(c.Nome_Cargo), '') AS Descricao, " &
                         "COALESCE(s.RegistoManual, 0) AS Manual FROM PessoalCargos c LEFT JOIN CargosSituacaoDocente s ON s.PKCargoSitucaoPD = c.FK_Cargo " &
                         "WHERE c.Ano_Lectivo = @a GROUP BY c.FK_Cargo, s.CodCargo, s.DescricaoEscola, s.RegistoManual ORDER BY Descricao", SQL.Parameter("a", If(AnoLetivo, ""))).
                Rows.Cast(Of DataRow)().Select(Function(r) New DTOCargosDocente(CInt(r("FK_Cargo")), CStr(r("CodCargo")), CStr(r("Descricao")), CStr(r("Descricao")), CBool(r("Manual")), False)).ToList()
        End Function

        ''' <summary>Who held the post in the school year, with its hours and reduction, ordered by name (JMigrarCargos' grid, which shows each one's process number and name from Ano_Civil and Ano_Lectivo).</summary>
        Public Function GetListaPessoalCargosDoAno(AnoLetivo As String, PKCargo As Integer) As List(Of DTOPessoalCargos)
            Dim l = PessoalService.LeListaOnde(Of DTOPessoalCargos)("PessoalCargos", "PK_PessoalCargo", "PK_PessoalCargo",
                        "Ano_Lectivo = @a AND FK_Cargo = @c", New Object() {"a", If(AnoLetivo, ""), "c", PKCargo})
            Dim nomes = SQL.Q(SQL.BdItem.Pessoal, "SELECT c.PK_PessoalCargo, c.IDFuncionario, COALESCE(p.Nome, '') AS Nome, COALESCE(p.Numproc, 0) AS Numproc FROM PessoalCargos c JOIN Pessoal p ON p.PK_Pessoal = c.IDFuncionario " &
                              "WHERE c.Ano_Lectivo = @a AND c.FK_Cargo = @c", SQL.Parameter("a", If(AnoLetivo, "")), SQL.Parameter("c", PKCargo)).Rows.Cast(Of DataRow)().
                              ToDictionary(Function(r) CInt(r("PK_PessoalCargo")), Function(r) Tuple.Create(CInt(r("IDFuncionario")), CStr(r("Nome")), CInt(r("Numproc"))))
            Dim comPessoa = l.Where(Function(x) nomes.ContainsKey(x.PK_PessoalCargo)).ToList()
            comPessoa.ForEach(Sub(x)
                                  x.FK_Pessoal = nomes(x.PK_PessoalCargo).Item1
                                  x.Ano_Civil = nomes(x.PK_PessoalCargo).Item3
                                  x.Ano_Lectivo = nomes(x.PK_PessoalCargo).Item2
                              End Sub)
            Return comPessoa.OrderBy(Function(x) x.Ano_Lectivo).ToList()
        End Function

        ''' <summary>Of the given staff, those who already hold the post in the school year.</summary>
        Public Function CheckCargoJaExisteAnoLetivoPessoal(PKsPessoal As List(Of Integer), PKCargo As Integer, AnoLetivo As String) As List(Of Integer)
            If PKsPessoal Is Nothing OrElse PKsPessoal.Count = 0 Then Return New List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT IDFuncionario FROM PessoalCargos WHERE FK_Cargo = @c AND Ano_Lectivo = @a", SQL.Parameter("c", PKCargo), SQL.Parameter("a", If(AnoLetivo, ""))).
                Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).Where(Function(id) PKsPessoal.Contains(id)).ToList()
        End Function

        ''' <summary>
        ''' Gives each listed holder the post again in the new school year (1 September to 31 August), with the hours and reduction
        ''' given; those who already hold it that year are skipped.
        ''' </summary>
        Public Sub MigrateCargosDocentesAnoLetivo(Lista As List(Of DTOPessoalCargos), PKCargo As Integer, AnoLetivo As Integer, AnoLetivoTexto As String, LogUtilizadorIP As String)
            If Lista Is Nothing Then Return
            Dim ja = CheckCargoJaExisteAnoLetivoPessoal(Lista.Select(Function(x) x.FK_Pessoal).Distinct().ToList(), PKCargo, AnoLetivoTexto)
            For Each c In Lista.Where(Function(x) Not ja.Contains(x.FK_Pessoal))
                SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO PessoalCargos (IDFuncionario, FK_Cargo, CargoSituacao, PKCargoSitucaoPD, Nome_Cargo, Cod_Cargo, CodCargo, Ano_Lectivo, Ano_Civil, " &
                      "Data_Inicio, Data_Termo, Num_Horas, Reducao_CL) VALUES (@p, @c, @cs, @pd, @n, @cod, @cod2, @a, @ac, @i, @t, @h, @r)",
                      SQL.Parameter("p", c.FK_Pessoal), SQL.Parameter("c", PKCargo), SQL.Parameter("cs", c.CargoSituacao), SQL.Parameter("pd", c.PKCargoSitucaoPD),
                      SQL.Parameter("n", c.Nome_Cargo), SQL.Parameter("cod", c.Cod_Cargo), SQL.Parameter("cod2", c.CodCargo), SQL.Parameter("a", AnoLetivoTexto),
                      SQL.Parameter("ac", AnoLetivo), SQL.Parameter("i", New Date(AnoLetivo, 9, 1)), SQL.Parameter("t", New Date(AnoLetivo + 1, 8, 31)),
                      SQL.Parameter("h", c.Num_Horas), SQL.Parameter("r", c.Reducao_CL))
            Next
        End Sub

    End Class

End Namespace
