Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesServiceNew

        ''' <summary>PE049: the birthdays of the staff in office in a month (0: the whole year), by month and day.</summary>
        Public Function ImprimirMapa049(Mes As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, p.Numproc AS Processo, p.Nome, IF(p.Docente = 'S', 'Docente', 'Não Docente') AS Categoria, " &
                         "DATE_FORMAT(p.DataNascimento, '%d-%m') AS Aniversario FROM Pessoal p WHERE p.DataNascimento IS NOT NULL AND " &
                         "(p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao > NOW()) AND (@m = 0 OR MONTH(p.DataNascimento) = @m) " &
                         "ORDER BY MONTH(p.DataNascimento), DAY(p.DataNascimento), p.Nome", SQL.Parameter("m", Mes))
        End Function

        ''' <summary>PE011: what the declaration says of each chosen staff member: identification, NIF, address with postal code (MISI list), category, teacher or not and group; by name.</summary>
        Public Function ImprimeMapaPE011(ListaFKPessoal As List(Of Integer)) As DataTable
            Dim pks = If(ListaFKPessoal Is Nothing OrElse ListaFKPessoal.Count = 0, "0", String.Join(",", ListaFKPessoal.Select(Function(pk) CInt(pk))))
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, CAST(IFNULL(p.Numproc, '') AS CHAR) AS Processo, IFNULL(p.Nome, '') AS Nome, IFNULL(t.Descricao, '') AS TipoIdentificacao, " &
                           "IFNULL(p.NumeroIdentificacao, '') AS NumeroIdentificacao, IFNULL(p.NumContribuinte, '') AS NIF, IFNULL(p.Morada, '') AS Morada, IFNULL(p.Id_CodPostal, 0) AS Id_CodPostal, " &
                           "IFNULL(k.Categoria, '') AS CategoriaProfissional, IFNULL(p.Docente, '') AS Docente, IFNULL(g.CodGrupo, '') AS Grupo FROM Pessoal p " &
                           "LEFT JOIN ME_TipoIdentificacao t ON t.PK_ME_TipoIdentificacao = p.FK_TipoIdentificacao LEFT JOIN CategoriasProfissionais k ON k.PK_Categoria = p.FK_CategoriaProfissional " &
                           "LEFT JOIN CodigosGrupo g ON g.PK_CodigoGrupo = p.FK_CodigoGrupo WHERE p.PK_Pessoal IN (" & pks & ") ORDER BY p.Nome")
            Dim Util As New GLOBAL_.UtilService
            For Each r As DataRow In dt.Rows
                Dim cp = Util.DaDadosCodigoPostal(CInt(r("Id_CodPostal")))
                If cp.CP4 <> "" Then r("Morada") = Trim(r("Morada") & ", " & cp.CP4 & "-" & cp.CP3 & " " & cp.Localidade)
            Next
            Return dt
        End Function

        ''' <summary>PE101: the ADM deductions of a month (funding source FF, 0 for all), as PE035, with the school's NIF as the paying entity; the school in Angola files them alike.</summary>
        Public Function ImprimirMapa101(IDEscola As Integer, Ano As Integer, Mes As Integer, FF As Integer, EscolaPortuguesaAngola As Boolean, NIFEscola As String) As DataTable
            Dim dt = ImpressoesService.RelacaoDescontos("ADM", IDEscola, Ano, Mes, FF, Nothing)
            dt.Columns.Add("NIFEntidade", GetType(String))
            For Each r As DataRow In dt.Rows
                r("NIFEntidade") = NIFEscola
            Next
            Return dt
        End Function

        ''' <summary>
        ''' PE013: for each chosen staff member, by name: the name, the identification number, its validity (dd-MM-yyyy, "" when
        ''' none or it does not expire) and the service periods as PE099 lists them. The region (EscolaContinente) does not change them.
        ''' </summary>
        Public Function ImprimeMapaPE013(ListaFKPessoal As List(Of Integer), EscolaContinente As Boolean) As List(Of Tuple(Of String, String, String, DataTable))
            Dim Periodos = ImpressoesService.TempoServico(ListaFKPessoal)
            Dim pks = If(ListaFKPessoal Is Nothing OrElse ListaFKPessoal.Count = 0, "0", String.Join(",", ListaFKPessoal.Select(Function(pk) CInt(pk))))
            Dim Lista As New List(Of Tuple(Of String, String, String, DataTable))
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, IFNULL(Nome, '') AS Nome, IFNULL(NumeroIdentificacao, '') AS BI, " &
                                              "IF(IFNULL(ValidadeTipoIdentNaoAplica, 0) = 1, '', IFNULL(DATE_FORMAT(Data_Val, '%d-%m-%Y'), '')) AS Validade FROM Pessoal WHERE PK_Pessoal IN (" & pks & ") ORDER BY Nome").Rows
                Periodos.DefaultView.RowFilter = "FKPessoal = " & CInt(r("PK_Pessoal"))
                Lista.Add(Tuple.Create(CStr(r("Nome")), CStr(r("BI")), CStr(r("Validade")), Periodos.DefaultView.ToTable()))
            Next
            Return Lista
        End Function

        ''' <summary>PE015: the teachers' career progressions of a civil year (steps they moved to in it): date of the step, step and index, date the pay takes effect; by name.</summary>
        Public Function ImprimeMapaPE015(AnoCivil As Integer) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal AS FKPessoal, CAST(IFNULL(p.Numproc, '') AS CHAR) AS Processo, IFNULL(p.Nome, '') AS Nome, " &
                         "DATE_FORMAT(e.DataAlteracao, '%d-%m-%Y') AS DataProgressao, IFNULL(e.Escalao, '') AS Escalao, CAST(IFNULL(e.Indice, '') AS CHAR) AS Indice, " &
                         "IFNULL(DATE_FORMAT(e.DataAlteracao, '%d-%m-%Y'), DATE_FORMAT(e.DataMudanca, '%d-%m-%Y')) AS DataRemuneracao " &
                         "FROM PessoalEscaloes e JOIN Pessoal p ON p.PK_Pessoal = e.IDFuncionario WHERE p.Docente = 'S' AND YEAR(e.DataAlteracao) = @a ORDER BY p.Nome, e.DataAlteracao",
                         SQL.Parameter("a", AnoCivil))
        End Function

    End Class

End Namespace
