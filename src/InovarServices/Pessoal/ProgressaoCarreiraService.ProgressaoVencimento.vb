Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>Career progression as the payroll sees it: the staff whose pay position changes and what their salary becomes.</summary>
    Partial Public Class ProgressaoCarreiraService

        ''' <summary>
        ''' The staff with their pay position, its date in the record (PessoalEscaloes) and its pay in the year, and the pay position's value in January 2018 (the 2018 unfreezing);
        ''' with a school (IDEscola other than 0) only those of its progression list (ProgressaoCarreira), with what was saved for them.
        ''' </summary>
        Public Function GetFuncionariosParaProgressao(IDEscola As Integer, Ano As Integer) As List(Of DTOPessoalProgressaoCarreira)
            Dim vs As New VencimentosService
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT p.PK_Pessoal, p.Numproc, p.Nome, p.Docente, p.Indice, pc.FK_Pessoal AS PK, pc.AtivoParaVencimento, pc.NovoIndice, pc.NovoVencimentoBase, pc.NovaDataEscalao, " &
                         "(SELECT DATE_FORMAT(MAX(e.DataAlteracao), '%d-%m-%Y') FROM PessoalEscaloes e WHERE e.IDFuncionario = p.PK_Pessoal AND e.Indice = p.Indice) AS DataEscalao " &
                         "FROM Pessoal p LEFT JOIN ProgressaoCarreira pc ON pc.FK_Pessoal = p.PK_Pessoal WHERE p.Indice IS NOT NULL AND (@e = 0 OR pc.IDEscola = @e) ORDER BY p.Numproc", SQL.Parameter("e", IDEscola)).Rows.Cast(Of DataRow)() _
                .Select(Function(r)
                            Dim docente = VencimentosService.EDocente(r("Docente"))
                            Dim indice = VencimentosService.Inteiro(r("Indice"))
                            Dim d = New DTOPessoalProgressaoCarreira With {._PKRegisto = VencimentosService.Inteiro(r("PK")), ._FKPessoal = CInt(r("PK_Pessoal")), ._NumProcesso = VencimentosService.Inteiro(r("Numproc")),
                                ._Nome = VencimentosService.Texto(r("Nome")), ._Docente = docente, ._IndiceAtual = indice, ._DataEscalaoAtual = VencimentosService.Texto(r("DataEscalao")), ._AtivoParaVencimento = IsDBNull(r("PK")) OrElse CBool(r("AtivoParaVencimento")),
                                ._VencimentoBaseAtual = vs.DaVencimentoBaseIndice(Ano, docente, indice), ._ValorJaneiro2018 = vs.DaVencimentoBaseIndice(2018, docente, indice)}
                            If IsDBNull(r("PK")) Then Return d
                            d._NovaDataEscalao = If(IsDBNull(r("NovaDataEscalao")), "", CDate(r("NovaDataEscalao")).ToString("dd-MM-yyyy"))
                            Return GenerateValores_Docente_NaoDocente(docente, VencimentosService.Inteiro(r("NovoIndice")), VencimentosService.Numero(r("NovoVencimentoBase")), Ano, d._FKPessoal, Ano, d)
                        End Function).ToList()
        End Function

        ''' <summary>True for teaching staff under the teachers' career statute (ECD): teaching staff with a pay position.</summary>
        Public Function CheckPessoalProgrCarreira_ECD(FK_Pessoal As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Docente, Indice FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return dt.Rows.Count = 1 AndAlso VencimentosService.EDocente(dt.Rows(0)(0)) AndAlso Not IsDBNull(dt.Rows(0)(1))
        End Function

        ''' <summary>The person's progression for a salary month: the pay position and base pay the salary has, against the pay position's pay in the year.</summary>
        Public Function GetFuncionarioProgressaoParaVencimento(FK_Pessoal As Integer, Ano As Integer, Mes As Integer, DadosFunc As Object) As DTOPessoalProgressaoCarreira
            Dim l = GetFuncionariosParaProgressao(0, Ano).Where(Function(x) x._FKPessoal = FK_Pessoal).ToList()
            If l.Count = 0 Then Return New DTOPessoalProgressaoCarreira With {._FKPessoal = FK_Pessoal}
            Dim d = l(0)
            If DadosFunc IsNot Nothing Then d._ValorAlteracaoParaVencimento = GLOBAL_.UtilService.Arredonda(d._VencimentoBaseAtual - CDbl(DadosFunc.Vencimentos_Base), 2)
            Return d
        End Function

        ''' <summary>
        ''' Simulates a month's salaries with new base pays (by person): for each group ("Docentes"
        ''' for type 1, "Não Docentes" for type 2) and each person ("process - name"), the salary as
        ''' computed now and the salary with the new base pay.
        ''' </summary>
        Public Function SimulateRetroativosVencimento(Tipos As List(Of Integer), Ano As Integer, Mes As Integer, NovosValores As Dictionary(Of Integer, Double), NIFEscola As String) As Dictionary(Of String, Dictionary(Of String, List(Of DTOVencimento)))
            Dim vs As New VencimentosService
            Dim ff = GLOBAL_.FFService.GetFF_111(Ano, NIFEscola)
            Dim res As New Dictionary(Of String, Dictionary(Of String, List(Of DTOVencimento)))
            For Each t In Tipos
                res(If(t = 1, "Docentes", "Não Docentes")) = New Dictionary(Of String, List(Of DTOVencimento))
            Next
            For Each kv In NovosValores
                Dim p = SQL.Q(SQL.BdItem.Pessoal, "SELECT Numproc, Nome, Docente FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", kv.Key))
                If p.Rows.Count = 0 Then Continue For
                Dim grupo = If(VencimentosService.EDocente(p.Rows(0)("Docente")), "Docentes", "Não Docentes")
                If Not res.ContainsKey(grupo) Then Continue For
                Dim atual = vs.CalculaVencimento(kv.Key, Ano, Mes, ff, -1)
                Dim simulado = vs.CalculaVencimento(kv.Key, Ano, Mes, ff, -1)
                Dim df = simulado.Vencimentos_DadosFunc
                df.Vencimentos_Base = kv.Value
                df.Vencimento_Horario = VencimentosService.CalculaVencimentoHorario(kv.Value, df.Horario_Semanal, df.Horario_Completo)
                For Each a In simulado.Vencimentos_Abonos.Where(Function(x) x.Tipo_Abono = VencimentoDTO.TipoAbono.Diversos)
                    a.Valor_Abono = df.Vencimento_Horario
                Next
                vs.RecalculaDescontos(simulado)
                res(grupo)(VencimentosService.Inteiro(p.Rows(0)("Numproc")) & " - " & VencimentosService.Texto(p.Rows(0)("Nome"))) = New List(Of DTOVencimento) From {atual, simulado}
            Next
            Return res
        End Function

    End Class

End Namespace
