Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class ProgressaoCarreiraService

        ''' <summary>A December 2019 salary: the pay-position change item as saved and as recalculated now.</summary>
        Public Class DTOProgCarrVencDez
            Public _FKVencimento As Integer
            Public _Processo As Integer
            Public _Nome As String
            Public _FF As String
            Public _ValorGravado As Double
            Public _ValorRecalculado As Double
            Public _Valoralteracao As Double
        End Class

        ''' <summary>The staff chosen (key: PK_Pessoal) as new progression rows, with their pay position's values.</summary>
        Public Function GetFuncionariosParaProgressao(Pks As Dictionary(Of Integer, String), Ano As Integer, AnoLectivo As String) As List(Of DTOPessoalProgressaoCarreira)
            Return GetFuncionariosParaProgressao(0, Ano).Where(Function(x) Pks.ContainsKey(x._FKPessoal)).Select(Function(x) GenerateValores_Docente_NaoDocente(x._Docente, x._IndiceAtual, x._VencimentoBaseAtual, Ano, x._FKPessoal, Ano, x)).ToList()
        End Function

        ''' <summary>Pay values of a pay position: the new base pay (the table's pay of the position in the year; the one given where the table has none) and the table's pay at each unfreezing date.</summary>
        Public Function GenerateValores_Docente_NaoDocente(Docente As Boolean, Indice As Integer, Vencimento As Double, Ano As Integer, FK_Pessoal As Integer, AnoRB As String, Optional d As DTOPessoalProgressaoCarreira = Nothing) As DTOPessoalProgressaoCarreira
            Dim vs As New VencimentosService
            If d Is Nothing Then d = New DTOPessoalProgressaoCarreira With {._FKPessoal = FK_Pessoal, ._Docente = Docente}
            d._NovoIndice = Indice
            d._NovoVencimentoBase = vs.DaVencimentoBaseIndice(Ano, Docente, Indice)
            If d._NovoVencimentoBase = 0 Then d._NovoVencimentoBase = Vencimento
            d._ValorJaneiro2018 = vs.DaVencimentoBaseIndice(2018, Docente, Indice)
            d._ValorSetembro2018 = d._ValorJaneiro2018
            d._ValorMaio2019 = vs.DaVencimentoBaseIndice(2019, Docente, Indice)
            d._ValorDezembro2019 = d._ValorMaio2019
            Return d
        End Function

        ''' <summary>A full-time teacher's base pay for the pay position this year; the value given when the table has none.</summary>
        Public Function GetVencBaseDocente(Indice As Integer, Vencimento As Double) As Double
            Dim v = New VencimentosService().DaVencimentoBaseIndice(Now.Year, True, Indice)
            Return If(v > 0, v, Vencimento)
        End Function

        Public Function GetLogGravacao(IDEscola As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT DataGravacao, LogUser FROM ProgressaoCarreira WHERE IDEscola = @e ORDER BY DataGravacao DESC LIMIT 1", SQL.Parameter("e", IDEscola))
            Return If(dt.Rows.Count = 0, "", "Gravado em " & CDate(dt.Rows(0)(0)).ToString("dd-MM-yyyy HH:mm") & " por " & dt.Rows(0)(1).ToString())
        End Function

        Public Sub SaveProgressao(IDEscola As Integer, Lista As List(Of DTOPessoalProgressaoCarreira), LogUser As String)
            For Each d In Lista
                SQL.X(SQL.BdItem.Pessoal, "REPLACE INTO ProgressaoCarreira (IDEscola, FK_Pessoal, AtivoParaVencimento, NovoIndice, NovoVencimentoBase, NovaDataEscalao, DataGravacao, LogUser) VALUES (@e, @fk, @a, @i, @v, @d, NOW(), @l)",
                      SQL.Parameter("e", IDEscola), SQL.Parameter("fk", d._FKPessoal), SQL.Parameter("a", d._AtivoParaVencimento), SQL.Parameter("i", d._NovoIndice), SQL.Parameter("v", d._NovoVencimentoBase),
                      SQL.Parameter("d", If(IsDate(d._NovaDataEscalao), CType(CDate(d._NovaDataEscalao), Object), DBNull.Value)), SQL.Parameter("l", LogUser))
            Next
        End Sub

        Public Sub DeletePessoalProgressao(PKRegisto As Integer, LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM ProgressaoCarreira WHERE FK_Pessoal = @pk", SQL.Parameter("pk", PKRegisto))
        End Sub

        ''' <summary>The month's saved salaries of staff in progression: the base pay saved against the pay position's pay in the year.</summary>
        Public Function SimulateVencimentoDezembro2019(Mes As Integer, Ano As Integer, FonteFinanc As Integer, pg As ProgressReporter) As List(Of DTOProgCarrVencDez)
            Dim vs As New VencimentosService
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT v.PK_Vencimento, p.Numproc, p.Nome, v.FonteFinanciamento, v.VencimentoBase, v.Indice, p.Docente FROM Vencimentos v JOIN Pessoal p ON p.PK_Pessoal = v.FK_Pessoal JOIN ProgressaoCarreira pc ON pc.FK_Pessoal = v.FK_Pessoal WHERE v.Ano = @a AND v.Mes = @m",
                           SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            Dim l As New List(Of DTOProgCarrVencDez)
            For Each r As DataRow In dt.Rows
                Dim d As New DTOProgCarrVencDez With {._FKVencimento = CInt(r(0)), ._Processo = VencimentosService.Inteiro(r(1)), ._Nome = VencimentosService.Texto(r(2)), ._FF = r(3).ToString(), ._ValorGravado = CDbl(If(IsDBNull(r(4)), 0, r(4)))}
                d._ValorRecalculado = vs.DaVencimentoBaseIndice(Ano, VencimentosService.EDocente(r(6)), VencimentosService.Inteiro(r(5)))
                d._Valoralteracao = Math.Round(d._ValorRecalculado - d._ValorGravado, 2)
                If d._Valoralteracao <> 0 Then l.Add(d)
            Next
            Return l
        End Function

        ''' <summary>Sets the salary's base pay to the recalculated value.</summary>
        Public Sub UpdateVencimentoDezembro2019(d As DTOProgCarrVencDez, UtilizadorVenc As String, LogUser As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Vencimentos SET VencimentoBase = @v, DataAlteracao = NOW(), NumeroAlteracao = NumeroAlteracao + 1 WHERE PK_Vencimento = @pk", SQL.Parameter("v", d._ValorRecalculado), SQL.Parameter("pk", d._FKVencimento))
        End Sub

    End Class

End Namespace
