Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>True when the staff record marks the person as teaching staff (Pessoal.Docente "S").</summary>
        Public Function VerificaEDocente(FK_Pessoal As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Docente FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return dt.Rows.Count = 1 AndAlso VencimentosService.EDocente(dt.Rows(0)(0))
        End Function

        ''' <summary>True when the person pays social security (type 12 deduction) on the given date (dd-MM-yyyy).</summary>
        Public Function VerificaPessoaTemDescontoSS(FK_Pessoal As Integer, Data As String) As Boolean
            Return TemDesconto(FK_Pessoal, VencimentosService.TipoDescontoSS, Date.ParseExact(Data, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture))
        End Function

        ''' <summary>True when the person pays CGA (type 4 deduction) today.</summary>
        Public Function VerificaPessoaTemDescontoCGA(FK_Pessoal As Integer) As Boolean
            Return TemDesconto(FK_Pessoal, VencimentosService.TipoDescontoCGA, Date.Today)
        End Function

        Private Shared Function TemDesconto(FK_Pessoal As Integer, Tipo As Integer, Data As Date) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto " &
                           "WHERE pd.IDFuncionario = @pk AND d.Tipo = @tipo AND (pd.Data_Limite IS NULL OR pd.Data_Limite >= @data)",
                           SQL.Parameter("pk", FK_Pessoal), SQL.Parameter("tipo", Tipo), SQL.Parameter("data", Data))
            Return CInt(dt.Rows(0)(0)) > 0
        End Function

        ''' <summary>The person's beneficiary number for a deduction type (12 social security, 4 CGA, 3 ADSE); "" when the record gives none.</summary>
        Public Function DaNumeroSS_CGA_ADSE(FK_Pessoal As Integer, TipoDesconto As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT pd.NumBeneficiario FROM PessoalDescontos pd JOIN Descontos d ON d.PK_Desconto = pd.FK_Desconto " &
                           "WHERE pd.IDFuncionario = @pk AND d.Tipo = @tipo AND pd.NumBeneficiario IS NOT NULL ORDER BY pd.Pk_PessoalDescontos LIMIT 1",
                           SQL.Parameter("pk", FK_Pessoal), SQL.Parameter("tipo", TipoDesconto))
            Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>
        ''' True when the person's salary needs the biographical record's timetable: staff with a
        ''' link (Pessoal.Vinculo); someone without one is paid without it.
        ''' </summary>
        Public Function checkPrecisaRegBioParaVencimento(FK_Pessoal As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Vinculo FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return dt.Rows.Count = 1 AndAlso Not IsDBNull(dt.Rows(0)(0)) AndAlso CInt(dt.Rows(0)(0)) <> 0
        End Function

        ''' <summary>True when the staff record marks the person as awaiting retirement.</summary>
        Public Function checkPessoalAguardarAposentacao(FK_Pessoal As Integer) As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT AguardaAposentacao FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return dt.Rows.Count = 1 AndAlso VencimentosService.Inteiro(dt.Rows(0)(0)) <> 0
        End Function

        ''' <summary>The teaching staff whose process manager is the user (Pessoal.Fk_PessoalGestor); all teaching staff when the school does not assign salaries by manager.</summary>
        Public Function GetListaPKMeusFuncionariosDocentes(PKPessoalUtilizador As Integer, UsaGestaoProcessosVencimentos As Boolean) As List(Of Integer)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Docente FROM Pessoal" & If(UsaGestaoProcessosVencimentos, " WHERE Fk_PessoalGestor = @gestor", ""),
                           SQL.Parameter("gestor", PKPessoalUtilizador))
            Return dt.Rows.Cast(Of DataRow)().Where(Function(r) VencimentosService.EDocente(r("Docente"))).Select(Function(r) CInt(r("PK_Pessoal"))).ToList()
        End Function

        ''' <summary>The person's process number as text; "0" when there is none.</summary>
        Public Function GetNumProcessoFuncionario(FK_Pessoal As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Numproc FROM Pessoal WHERE PK_Pessoal = @pk", SQL.Parameter("pk", FK_Pessoal))
            Return If(dt.Rows.Count = 0, "0", CStr(VencimentosService.Inteiro(dt.Rows(0)(0))))
        End Function

        ''' <summary>
        ''' Saves what JConfigDescontos edits of a staff member's deduction (beneficiary number, way and
        ''' value, limit date dd-mm-aaaa, other currency); one the person does not have yet (key 0) is
        ''' added and takes its key. The other columns of the row stay as the staff record keeps them.
        ''' </summary>
        Public Sub GravaPessoalDescontos(D As DALDTOs.DTOPessoalDescontos, FK_Pessoal As Integer, Origem As String)
            Dim ps = {SQL.Parameter("pk", D.PK_PessoalDesconto), SQL.Parameter("p", FK_Pessoal), SQL.Parameter("d", D.FK_Desconto), SQL.Parameter("tipo", D.Tipo_Desconto),
                      SQL.Parameter("ab", D.AbreviaturaDesconto), SQL.Parameter("nb", D.NumBeneficiario), SQL.Parameter("vp", D.Tipo_ValorPercentagem), SQL.Parameter("v", D.Valor_Percentagem),
                      SQL.Parameter("lim", If(Trim(D.Data_Limite) = "", CType(Nothing, Object), GLOBAL_.UtilService.CDateMinha(D.Data_Limite))),
                      SQL.Parameter("rmm", D._RecebeMultiMoeda), SQL.Parameter("vmm", D._ValorMultiMoeda)}
            Const Valores = "NumBeneficiario = @nb, Tipo_ValorPercentagem = @vp, Valor_Percentagem = @v, Data_Limite = @lim, _RecebeMultiMoeda = @rmm, _ValorMultiMoeda = @vmm"
            If D.PK_PessoalDesconto = 0 Then
                D.PK_PessoalDesconto = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO PessoalDescontos SET IDFuncionario = @p, FK_Desconto = @d, Tipo_Desconto = @tipo, AbreviaturaDesconto = @ab, " & Valores &
                                                  "; SELECT LAST_INSERT_ID();", ps).Rows(0)(0))
            Else
                SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalDescontos SET " & Valores & " WHERE Pk_PessoalDescontos = @pk", ps)
            End If
        End Sub

    End Class

End Namespace
