Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        Private Shared ReadOnly NomesMeses As String() = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}

        ''' <summary>The funding source 242 (own revenue).</summary>
        Public Shared Function GetFF242(Ano As Integer) As Integer
            Return 242
        End Function

        ''' <summary>The calendar month of a payroll month: months 1-12 are themselves; an additional month (21, 31, 41 for January ... ) is its last digit's month.</summary>
        Public Shared Function GetMesNormalDoMesAdicional(Mes As Integer) As Integer
            If Mes <= 12 Then Return Mes
            Return (Mes - 1) Mod 10 + 1
        End Function

        ''' <summary>True from June 2014, when the IRS withholding editor of the new model applies.</summary>
        Public Shared Function checkIRSAposJunho2014(Ano As Integer, Mes As Integer) As Boolean
            Return Ano > 2014 OrElse (Ano = 2014 AndAlso GetMesNormalDoMesAdicional(Mes) >= 6)
        End Function

        ''' <summary>The month's name ("Março"); an additional month is "Março (Adicional)". Abreviado gives the first three letters, Maiusculas upper case.</summary>
        Public Function DaNomeMesVencimento(Mes As Integer, Abreviado As Boolean, Maiusculas As Boolean) As String
            Dim normal = GetMesNormalDoMesAdicional(Mes)
            If normal < 1 OrElse normal > 12 Then Return ""
            Dim nome = NomesMeses(normal - 1)
            If Abreviado Then nome = nome.Substring(0, 3)
            If Mes > 12 Then nome &= " (Adicional)"
            Return If(Maiusculas, nome.ToUpper(), nome)
        End Function

        ''' <summary>The years the school has payroll months in, latest first.</summary>
        Public Function DaListaAnosParaFazerVencimento(IDEscola As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Ano FROM VencimentosMeses WHERE Fk_Escola = @escola ORDER BY Ano DESC", SQL.Parameter("escola", IDEscola)) _
                .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Ano"))).ToList()
        End Function

        ''' <summary>
        ''' The payroll months of a year with their names: the school's months of the year up to the
        ''' active one, and any month the person has a saved salary in.
        ''' </summary>
        Public Function DaListaMesesParaFazerVencimento(IDEscola As Integer, Ano As Integer, Optional MesActivo As Integer = 0, Optional FK_Pessoal As Integer = 0) As Dictionary(Of Integer, String)
            Dim anoActivo = DaAnoActivoVencimento(IDEscola)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Mes FROM VencimentosMeses WHERE Fk_Escola = @escola AND Ano = @ano UNION " &
                           "SELECT Mes FROM Vencimentos WHERE FK_Escola = @escola AND Ano = @ano AND FK_Pessoal = @pessoa ORDER BY Mes",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("ano", Ano), SQL.Parameter("pessoa", FK_Pessoal))
            Dim lista As New Dictionary(Of Integer, String)
            For Each r As DataRow In dt.Rows
                Dim mes = CInt(r("Mes"))
                If MesActivo > 0 AndAlso Ano = anoActivo AndAlso GetMesNormalDoMesAdicional(mes) > GetMesNormalDoMesAdicional(MesActivo) Then Continue For
                If Not lista.ContainsKey(mes) Then lista.Add(mes, DaNomeMesVencimento(mes, False, False))
            Next
            Return lista
        End Function

        ''' <summary>A month before the school's active payroll month is closed: its salaries can be seen but not changed.</summary>
        Public Function VerificaAnoMesBloqueado(IDEscola As Integer, Ano As Integer, Mes As Integer) As Boolean
            Dim anoActivo = DaAnoActivoVencimento(IDEscola), mesActivo = DaMesActivoVencimento(IDEscola)
            If anoActivo = 0 Then Return False
            Return Ano < anoActivo OrElse (Ano = anoActivo AndAlso GetMesNormalDoMesAdicional(Mes) < GetMesNormalDoMesAdicional(mesActivo))
        End Function

        ''' <summary>The key of the person's saved salary of a month and funding source; 0 when there is none.</summary>
        Public Function DaPKVencimento(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND FonteFinanciamento = @ff",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>True when the person has a saved salary of the month (of the funding source, when one is given).</summary>
        Public Function CheckVencimentoJaProcessado(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, Optional FonteFinanc As Integer = 0) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND (@ff = 0 OR FonteFinanciamento = @ff)",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc))
            Return CInt(dt.Rows(0)(0)) > 0
        End Function

        ''' <summary>The funding source of the person's saved salary of the month (the first when there are several); FF 111 when none is saved.</summary>
        Public Function DaFonteFinancGravadaVencimento(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer) As Integer
            Dim l = DaListaFFinancVencFuncionarioDoMes(IDEscola, FK_Pessoal, Ano, Mes)
            Return If(l.Count = 0, GLOBAL_.FFService.GetFF_111(Ano, ""), l(0))
        End Function

        ''' <summary>The funding sources of the person's saved salaries of the month.</summary>
        Public Function DaListaFFinancVencFuncionarioDoMes(IDEscola As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer) As List(Of Integer)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT FonteFinanciamento FROM Vencimentos WHERE FK_Escola = @escola AND FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes ORDER BY PK_Vencimento",
                         SQL.Parameter("escola", IDEscola), SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes)) _
                .Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
        End Function

        ''' <summary>The value or percentage the person's record gives for a deduction still in force in the month; 0 when it gives none.</summary>
        Public Function DaValorDoDescontoFuncionario(FK_Pessoal As Integer, FK_Desconto As Integer, Ano As Integer, Mes As Integer) As Double
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Valor_Percentagem FROM PessoalDescontos WHERE FK_Pessoal = @pessoa AND FK_Desconto = @desc AND (Data_Limite IS NULL OR Data_Limite >= @inicio) ORDER BY Pk_PessoalDescontos LIMIT 1",
                           SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("desc", FK_Desconto), SQL.Parameter("inicio", New Date(Ano, GetMesNormalDoMesAdicional(Mes), 1)))
            Return If(dt.Rows.Count = 0, 0, VencimentosService.Numero(dt.Rows(0)(0)))
        End Function

        ''' <summary>Every deduction of the Descontos table as a deduction line of value 0.</summary>
        Public Function DaListaTodosDescontos(EscolaMultiMoeda As Boolean) As List(Of DTOVencimentoDesconto)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos ORDER BY PK_Desconto", SQL.EmptyParam).Rows.Cast(Of DataRow)().Select(Function(r) VencimentosService.DescontoDaLinha(r)).ToList()
        End Function

        ''' <summary>The change history of the person's salary of a month and funding source, latest first.</summary>
        Public Function DaListaVencimentosLOG(FKVencimento As Integer, FK_Pessoal As Integer, Ano As Integer, Mes As Integer, FonteFinanc As Integer) As List(Of DTOVencimentoLog)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM VencimentosLOG WHERE FK_Pessoal = @pessoa AND Ano = @ano AND Mes = @mes AND (@ff = 0 OR FonteFinanciamento = @ff) ORDER BY DataLog DESC, PK_VencimentosLOG DESC",
                         SQL.Parameter("pessoa", FK_Pessoal), SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes), SQL.Parameter("ff", FonteFinanc)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTOVencimentoLog With {.Tipo_Log = CStr(r("TipoLog")), .Data_Log = CDate(r("DataLog")).ToString("dd-MM-yyyy HH:mm:ss"),
                                                              .Nome_Utilizador = VencimentosService.Texto(r("Utilizador")), .Endereco_IP = VencimentosService.Texto(r("EnderecoIP"))}).ToList()
        End Function

        ''' <summary>The key of the allowance rubric with an internal code (TabelaRubrica.CodigoInterno); 0 when there is none.</summary>
        Public Function DaIDRubricaPeloCodigoInterno(CodigoInterno As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_TabelaRubrica FROM TabelaRubrica WHERE CodigoInterno = @codigo LIMIT 1", SQL.Parameter("codigo", CodigoInterno))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The key of a saved salary's allowance line of a rubric; 0 when there is none.</summary>
        Public Function DaPKVencimentoAbono(FK_Abono As Integer, FK_Vencimento As Integer) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_VencimentoAbonos FROM VencimentosAbonos WHERE FK_Abono = @abono AND FK_Vencimento = @venc LIMIT 1",
                           SQL.Parameter("abono", FK_Abono), SQL.Parameter("venc", FK_Vencimento))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace
