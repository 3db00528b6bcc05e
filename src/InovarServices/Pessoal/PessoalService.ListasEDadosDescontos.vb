Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>
        ''' The staff list of the payroll month: all, teaching (Tipo 1) or non-teaching (Tipo 2), active or inactive as the staff list has them
        ''' (DaListaPessoal), by process number, with the NIF and the ID document (Campo_Extra) that the list's search reads; the list marks
        ''' those with a saved salary of the month itself (ListaVencimentosProcessados).
        ''' </summary>
        Public Function DaListaPessoal_Vencimentos(Ativos As Boolean, Tipo As Integer, ListaVencimentosProcessados As List(Of Integer), Ano As Integer, Mes As Integer) As List(Of DTOListaPessoal)
            Return ListaPessoal("", Nothing, Tipo, Ativos)
        End Function

        ''' <summary>The same list restricted to the staff whose process manager is the user (Pessoal.Fk_PessoalGestor).</summary>
        Public Function DaListaPessoalParaAdministrativo_Vencimentos(Ativos As Boolean, PKPessoalUtilizador As Integer, Tipo As Integer, UsaGestaoProcessosVencimentos As Boolean) As List(Of DTOListaPessoal)
            Return ListaPessoal(" WHERE Fk_PessoalGestor = @gestor", PKPessoalUtilizador, Tipo, Ativos)
        End Function

        Private Shared Function ListaPessoal(Filtro As String, Gestor As Object, Tipo As Integer, Ativos As Boolean?) As List(Of DTOListaPessoal)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc, Nome, Docente, NumContribuinte, NumeroIdentificacao, (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE()) AS Ativo FROM Pessoal" &
                           Filtro & " ORDER BY Numproc, Nome", SQL.Parameter("gestor", Gestor))
            Dim lista As New List(Of DTOListaPessoal)
            For Each r As DataRow In dt.Rows
                Dim docente = VencimentosService.EDocente(r("Docente"))
                If (Tipo = 1 AndAlso Not docente) OrElse (Tipo = 2 AndAlso docente) OrElse (Ativos.HasValue AndAlso CBool(r("Ativo")) <> Ativos.Value) Then Continue For
                lista.Add(New DTOListaPessoal With {.PK_Pessoal = CInt(r("PK_Pessoal")), .NumProcesso = VencimentosService.Inteiro(r("Numproc")), .Nome = VencimentosService.Texto(r("Nome")),
                                                    .Docente = If(docente, "S", "N"), .NIF_Funcionario = VencimentosService.Texto(r("NumContribuinte")),
                                                    .Campo_Extra = VencimentosService.Texto(r("NumeroIdentificacao")), ._FuncionarioAtivo = CBool(r("Ativo"))})
            Next
            Return lista
        End Function

        ''' <summary>The person's deductions other than ADSE, CGA, IRS and social security, with their end date (dd-MM-yyyy, "" when none).</summary>
        Public Function GetListaPessoalDescontos_NaoNormais(FK_Pessoal As Integer) As List(Of DTOPessoalDescontos)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT pd.Pk_PessoalDescontos, pd.FK_Desconto, pd.Data_Limite, d.Tipo FROM PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto " &
                           "WHERE pd.IDFuncionario = @pk AND COALESCE(d.Tipo, 0) NOT IN (3, 33, 4, 5, 12) ORDER BY pd.Pk_PessoalDescontos", SQL.Parameter("pk", FK_Pessoal))
            Return dt.Rows.Cast(Of DataRow)().Select(Function(r) New DTOPessoalDescontos With {.PK_PessoalDesconto = CInt(r(0)), .FK_Desconto = CInt(r(1)), .FK_Pessoal = FK_Pessoal,
                .Data_Limite = If(IsDBNull(r(2)), "", CDate(r(2)).ToString("dd-MM-yyyy")), .Tipo_Desconto = VencimentosService.Inteiro(r(3))}).ToList()
        End Function

        ''' <summary>The one person as a staff-list line (empty when there is none).</summary>
        Public Function DaListaPessoalSoUmFuncionario(FK_Pessoal As Integer) As List(Of DTOListaPessoal)
            Return ListaPessoal(" WHERE PK_Pessoal = @gestor", FK_Pessoal, 0, Nothing)
        End Function

        ''' <summary>The person with a process number (PK_Pessoal 0 when there is none), with name.</summary>
        Public Function GetDadosIdentificacaoPessoal(Processo As String) As DTODadosFuncIdentificacao
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Nome FROM Pessoal WHERE Numproc = @processo LIMIT 1", SQL.Parameter("processo", Val(Processo)))
            Dim d As New DTODadosFuncIdentificacao
            If dt.Rows.Count = 1 Then
                d.PK_Pessoal = CInt(dt.Rows(0)(0)) : d.Nome = VencimentosService.Texto(dt.Rows(0)(1))
            End If
            Return d
        End Function

        ''' <summary>The employer's social security rate of the person: their own (DescontoEntidade_SS) or the social security deduction's.</summary>
        Public Function GetValorTaxaEntidadeSS(IDFuncionario As Integer) As Double
            Return VencimentosService.Numero(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE((SELECT DescontoEntidade_SS FROM Pessoal WHERE PK_Pessoal = @p), (SELECT TaxaEntidade FROM Descontos WHERE Tipo = 12 ORDER BY PK_Desconto LIMIT 1))",
                SQL.Parameter("p", IDFuncionario)).Rows(0)(0))
        End Function

        Public Sub ActualizaDataNascimentoFuncionario(IDFuncionario As Integer, Data As Date, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET DataNascimento = @d WHERE PK_Pessoal = @p", SQL.Parameter("d", Data), SQL.Parameter("p", IDFuncionario))
        End Sub

        ''' <summary>A person's beneficiary number of a deduction type (12 social security, 4 CGA, 3 ADSE, 80 INSS) in their deductions.</summary>
        Public Sub ActualizaNumeroSS_CGA_ADSE(IDFuncionario As Integer, TipoNumero As Integer, Numero As String, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto SET pd.NumBeneficiario = @n WHERE pd.IDFuncionario = @p AND d.Tipo = @t",
                  SQL.Parameter("n", Numero), SQL.Parameter("p", IDFuncionario), SQL.Parameter("t", TipoNumero))
        End Sub

        Public Function GetNIFPessoal(IDFuncionario As Integer) As String
            Return VencimentosService.Texto(SQL.Q(SQL.BdItem.Pessoal, "SELECT NumContribuinte FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", IDFuncionario)).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault())
        End Function

        Public Sub ActualizaNIFFuncionario(IDFuncionario As Integer, NIF As Integer, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET NumContribuinte = @n WHERE PK_Pessoal = @p", SQL.Parameter("n", CStr(NIF)), SQL.Parameter("p", IDFuncionario))
        End Sub

    End Class

    Partial Public Class TempoServicoService

        ''' <summary>The full-time hours and the hours on each funding source of the person's latest service-time record up to the year (all 0 when there is none).</summary>
        Public Function DaHorarioSemanalCompleto(FK_Pessoal As Integer, Docente As Boolean, Ano As Integer, Mes As Integer, Extra As String) As DTOPessoalTempoServico
            Dim h = New VencimentosService().DaHorario(FK_Pessoal, Ano)
            Return New DTOPessoalTempoServico With {.Horario_Completo = h(0), .Horario_FF111 = h(1), .Horario_FF123 = h(2), .Horario_FF242 = h(3)}
        End Function

    End Class

End Namespace
