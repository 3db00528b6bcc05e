Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>Validation of staff requests (absences, holidays) and the consent to export a person to SIGA.</summary>
    Public Class AutorizarAprovarValidarService

        ''' <summary>
        ''' These codes are joined with commas and matched through FIND_IN_SET in
        ''' GetListaPedidosFeriasRecusados, so a code must not contain a comma.
        ''' </summary>
        Private Shared ReadOnly TiposFerias As String() = {"F56", "F55", "F94", "F51", "F52"}

        ''' <summary>A holiday request day that was refused.</summary>
        Public Class DtoPedidoFeriasRecusado
            ''' <summary>
            ''' Key of the ComunicacaoFalta row of the refused day.
            ''' </summary>
            Public Property _PKComunicacaoFalta As Integer
            Public Property _DiaFalta As Date
            ''' <summary>
            ''' Holds "code - description" of the absence type, built the same way as the lists of
            ''' types.
            ''' </summary>
            Public Property _TipoFalta As String
            Public Property _Observacoes As String
        End Class

        ''' <summary>The absence types a request may name (key, "code - description").</summary>
        Public Shared Function GetTiposDeFaltasPedidosAusencia() As List(Of DTOTipoFaltaPedidoAusencia)
            ' Types with a nonzero Antigas flag are excluded, and a null flag counts as 0. The
            ' description is "Letra - Descr", ordered by key.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_Falta, Letra, Descr FROM Faltas WHERE IFNULL(Antigas, 0) = 0 ORDER BY Pk_Falta").Rows.Cast(Of DataRow).Select(
                Function(r) New DTOTipoFaltaPedidoAusencia With {._PK = CInt(r(0)), ._Letra = FaltasService.Txt(r, "Letra"), ._Descricao = FaltasService.Txt(r, "Letra") & " - " & FaltasService.Txt(r, "Descr")}).ToList
        End Function

        ''' <summary>
        ''' The addresses to notify of a request: the school's list (EmailsEscola, separated by ; or ,)
        ''' and the e-mail of each user who validates that kind of request (holidays, absences,
        ''' justifications, data updates, process transfers).
        ''' </summary>
        Public Function GetEmailsParaEnvioNotificacao(EmailsEscola As String, Ferias As Boolean, Faltas As Boolean, Justificacoes As Boolean, AtualizacaoDados As Boolean, TransfProcessos As Boolean) As List(Of String)
            ' Splits on both ";" and ",", trims each address and drops empty ones. For example
            ' "a@x; b@y,," gives two addresses. Repeats within the school's list are kept.
            Dim lista = If(EmailsEscola, "").Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(e) e.Trim).Where(Function(e) e <> "").ToList
            ' Each flag enables one permission test. A user matching any enabled kind is included,
            ' and with every flag false no rows match.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Email FROM PermissoesExtraUtilizador x JOIN Pessoal p ON p.PK_Pessoal = x.Fk_Pessoal WHERE " &
                                           "(@a = 1 AND x.PodeValidarPedidoFerias = 1) OR (@b = 1 AND x.PodeValidarPedidoFaltas = 1) OR (@c = 1 AND x.PodeValidarJustifFaltas = 1) OR " &
                                           "(@d = 1 AND x.PodeValidarPedidoAtualizDados = 1) OR (@e = 1 AND x.PodeValidarPedidoTransfProc = 1)",
                                           SQL.Parameter("@a", Ferias), SQL.Parameter("@b", Faltas), SQL.Parameter("@c", Justificacoes), SQL.Parameter("@d", AtualizacaoDados), SQL.Parameter("@e", TransfProcessos)).Rows
                Dim email = Trim(FaltasService.Txt(r, "Email"))
                ' The comparison is case-sensitive, so the same address in different case is added
                ' twice.
                If email <> "" AndAlso Not lista.Contains(email) Then lista.Add(email)
            Next
            Return lista
        End Function

        ''' <summary>The person's holiday request days in the calendar year (for a teacher, the school year from September) that were refused.</summary>
        Public Function GetListaPedidosFeriasRecusados(AnoCivil As Integer, PKPessoal As Integer, Optional Docente As Boolean = False) As List(Of DtoPedidoFeriasRecusado)
            ' For a teacher, subtracting 8 months maps September–August onto the starting year. A
            ' day in March of year Y+1 becomes July of Y and so matches AnoCivil Y. 'N' marks a
            ' refused day.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT c.PK_ComunicacaoFalta, c.DiaFalta, f.Letra, f.Descr, c.ObservacoesAutorizacao FROM ComunicacaoFalta c JOIN Faltas f ON f.Pk_Falta = c.Fk_Falta " &
                         "WHERE c.Fk_Funcionario = @p AND YEAR(IF(@d = 1, DATE_SUB(c.DiaFalta, INTERVAL 8 MONTH), c.DiaFalta)) = @a AND c.Autorizacao = 'N' AND FIND_IN_SET(f.Letra, @l) > 0 ORDER BY c.DiaFalta",
                         SQL.Parameter("@p", PKPessoal), SQL.Parameter("@a", AnoCivil), SQL.Parameter("@d", Docente), SQL.Parameter("@l", String.Join(",", TiposFerias))).Rows.Cast(Of DataRow).Select(
                Function(r) New DtoPedidoFeriasRecusado With {._PKComunicacaoFalta = CInt(r(0)), ._DiaFalta = CDate(r(1)), ._TipoFalta = FaltasService.Txt(r, "Letra") & " - " & FaltasService.Txt(r, "Descr"),
                                                              ._Observacoes = FaltasService.Txt(r, "ObservacoesAutorizacao")}).ToList
        End Function

        ''' <summary>
        ''' Approves the days of an absence request: each is authorised with the type, periods or
        ''' hours and medical data chosen, and registered as an absence record (one group). Returns the
        ''' art. 102 warning when that limit is reached, else "".
        ''' </summary>
        Public Function AprovaAusencias(PKPessoal As Integer, Dias As List(Of DTOComunicacaoFaltas), FKFalta As Integer, ComponenteLetiva As Boolean, FKConvencao As Integer,
                                        NumConvencao As String, CedulaMedica As String, CentroSaudeCodigo As String, CentroSaudeDescricao As String, AceitaAnexo As Boolean,
                                        LogUtilizadorIP As String, Docente As Boolean, AnoLetivo As Integer, AnoCivil As Integer) As String
            Dim sF As New FaltasService
            ' All days of this approval share one new absence-record group, the last one plus 1.
            Dim grupoRegisto = sF.DaUltimoGrupoRegistoFalta() + 1
            ' The caller's DTOs are overwritten with the chosen type, medical data and component,
            ' and marked "A" for both authorisation and dispatch.
            For Each d In Dias
                d.FK_Falta = FKFalta
                d._ComponenteLetiva = ComponenteLetiva
                d.FK_Convencao = FKConvencao
                d.Num_Convencao = NumConvencao
                d.Cedula_Medico = CedulaMedica
                d._CentroSaudeCodigo = CentroSaudeCodigo
                d._CentroSaudeDescricao = CentroSaudeDescricao
                d.Autorizacao_Falta = "A"
                d.Despacho_Falta = "A"
                ' A day with _Grupo 0 has no communication group yet, so it takes the one after
                ' the last. Otherwise its own group is kept.
                Dim pk = sF.GravaComunicacaoFaltas(d, True, If(d._Grupo = 0, sF.DaUltimoGrupoComunicacao() + 1, d._Grupo), LogUtilizadorIP)
                ' Looks for an absence record already linked to this communication, so its key can
                ' be passed on instead of 0.
                Dim existente = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FaltaFuncionario FROM FaltasFuncionario WHERE Fk_ComunicacaoFalta = @c", SQL.Parameter("@c", pk))
                ' Uses Dia_Falta when set, else the day's date as "dd-MM-yyyy". The count of
                ' periods is passed only for teachers and is 0 otherwise.
                sF.GravaFaltasNormal(If(existente.Rows.Count > 0, CInt(existente.Rows(0)(0)), 0), PKPessoal, If(d.Dia_Falta, d._DiaFaltaDate.ToString("dd-MM-yyyy")), If(Docente, d.Tempos_Falta, 0),
                                     FKFalta, d.SegFalta_Dia, FKConvencao, NumConvencao, CedulaMedica, d.Meio_Dia, d.Horas_Falta, "", d.Motivo_Falta, pk, grupoRegisto, False,
                                     CentroSaudeCodigo, CentroSaudeDescricao, LogUtilizadorIP, ComponenteLetiva)
            Next
            ' Only F51 and F52 are checked against the art. 102 limit. The count test keeps Max
            ' from running on an empty list.
            If sF.DaIDFaltaPelaLetra({"F51", "F52"}.ToList).Contains(FKFalta) AndAlso Dias.Count > 0 Then
                ' Counting starts on 1 September of AnoLetivo for a teacher and on 1 January of
                ' AnoCivil otherwise, and ends at the latest approved day.
                Dim inicio = If(Docente, New Date(AnoLetivo, 9, 1), New Date(AnoCivil, 1, 1))
                Dim limite = New FaltasServiceNew().CheckFaltas102AtingiuLimite(PKPessoal, Docente, inicio, Dias.Max(Function(d) d._DiaFaltaDate))
                ' Item1 says the limit was reached, and Item2 is the warning text returned to the
                ' caller.
                If limite.Item1 Then Return limite.Item2
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Returns False when the person has no row.
        ''' </summary>
        Public Function Get_ExportaPessoalParaSIGA(PKPessoal As Integer) As Boolean
            Dim t = SQL.Q(SQL.BdItem.Pessoal, "SELECT ExportarParaSIGA FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("@p", PKPessoal))
            Return t.Rows.Count > 0 AndAlso FaltasService.Bool(t.Rows(0), "ExportarParaSIGA")
        End Function

        ''' <summary>
        ''' Writes the flag directly; LogUtilizadorIP is not used.
        ''' </summary>
        Public Sub Set_ExportaPessoalParaSiga(PKPessoal As Integer, Exporta As Boolean, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET ExportarParaSIGA = @e WHERE PK_Pessoal = @p", SQL.Parameter("@e", Exporta), SQL.Parameter("@p", PKPessoal))
        End Sub

    End Class

End Namespace
