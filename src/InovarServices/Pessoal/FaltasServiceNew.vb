Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports MySqlConnector

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The manager flow's side of absences (notices with attachments, inbox, ruling into records),
    ''' the deleted absences, and the limit warnings each kind of absence has.
    ''' </summary>
    Partial Public Class FaltasServiceNew

        Private Shared Function P(nome As String, valor As Object) As MySqlParameter
            Return SQL.Parameter(nome, If(valor, DBNull.Value))
        End Function

        Private Shared Function Q(texto As String, ParamArray ps As MySqlParameter()) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, texto, ps)
        End Function

        Private Shared Function X(texto As String, ParamArray ps As MySqlParameter()) As Integer
            Return SQL.X(SQL.BdItem.Pessoal, texto, ps)
        End Function

        ''' <summary>A deleted notice or record, as JFaltasApagadas lists it: Nome_Pessoal under "Falta", Pessoal_Docente under "Dia da Falta", Estado_Autorizacao under "Dia Apagou".</summary>
        Public Class DTOFaltaApagada
            Public Property Nome_Pessoal As String
            Public Property Pessoal_Docente As String
            ''' <summary>"IP»user" of the deletion (the columns "IP" and "Utilizador").</summary>
            Public Property Abrevitura_Autorizacao As String
            Public Property Estado_Autorizacao As String
            Public Property Data_Falta As String
        End Class

#Region "Notices"
        ''' <summary>A notice of the person, or a new one (PK 0) for them, pending.</summary>
        Public Function GetComunicacaoFalta(PKComunicacaoFalta As Integer, PKPessoal As Integer) As DTOComunicacaoFaltas
            Dim dto = If(PKComunicacaoFalta = 0, Nothing, New FaltasService().LeDadosComunicacaoFaltas(PKComunicacaoFalta))
            If dto Is Nothing Then
                dto = New DTOComunicacaoFaltas With {.FK_Funcionario = PKPessoal, .Dia_Falta = Date.Today.ToString("dd-MM-yyyy"), ._DiaFaltaDate = Date.Today,
                                                     .NumDias_Falta = 1, .Autorizacao_Falta = "P", .Despacho_Falta = "P", .Tipo_Falta = "0",
                                                     .TemposLectivos_Falta = New DTOComunicacaoFaltasTempos(0, 0, False, False, False, False, False, False, False)}
            End If
            Return dto
        End Function

        ''' <summary>Fills a new notice from an absence record it is to justify (day, type, periods or hours, medical data).</summary>
        Public Sub SetComunicacaoFaltaPeloRegistoFalta(dto As DTOComunicacaoFaltas, FKRegistoFaltaFuncionario As Integer)
            Dim f = New FaltasService().GetFaltaFuncionario(FKRegistoFaltaFuncionario)
            If dto Is Nothing OrElse f Is Nothing Then Exit Sub
            dto.FK_Funcionario = f.FK_Funcionario
            dto.Dia_Falta = f.Data_Falta
            dto._DiaFaltaDate = CDate(FaltasService.LeData(f.Data_Falta))
            dto.FK_Falta = f.FK_Falta
            dto.Tipo_Falta = CStr(f.FK_Falta)
            dto.Tempos_Falta = f.Tempos
            dto.SegFalta_Dia = f.Falta_SegDia
            dto.Horas_Falta = f.Horas
            dto.Meio_Dia = f.Meio_Dia
            dto.NumDias_Falta = If(f.Tempos = 0 AndAlso f.Horas = 0 AndAlso Not f.Meio_Dia, 1, 0)
            dto.Motivo_Falta = f.Motivo_Falta
            dto.FK_Convencao = f.FK_ConvencaoMedico
            dto.Num_Convencao = f.Numero_Convencao
            dto.Cedula_Medico = f.Cedula_Medico
            dto._CentroSaudeCodigo = f._CentroSaudeCodigo
            dto._CentroSaudeDescricao = f._CentroSaudeDescricao
        End Sub

        ''' <summary>Links an absence record to the notice that justifies it.</summary>
        Public Sub SetFkComunicacaoFaltaNoRegistoFalta(PKComunicacaoFalta As Integer, FKRegistoFaltaFuncionario As Integer, LogUtilizadorIP As String)
            X("UPDATE FaltasFuncionario SET Fk_ComunicacaoFalta = @c, Log = @log WHERE PK_FaltaFuncionario = @f",
              P("@c", PKComunicacaoFalta), P("@f", FKRegistoFaltaFuncionario), P("@log", Left(LogUtilizadorIP, 255)))
        End Sub

        ''' <summary>The notice's attachment, or an empty one.</summary>
        Public Function GetAnexoJustificacaoFalta_Comunicacao(PKComunicacaoFalta As Integer) As DTOAnexoFalta
            Dim t = Q("SELECT * FROM AnexoFalta WHERE Fk_ComunicacaoFalta = @c ORDER BY PK_AnexoFalta DESC LIMIT 1", P("@c", PKComunicacaoFalta))
            If t.Rows.Count = 0 Then Return New DTOAnexoFalta(0, "", "", Nothing)
            Dim r = t.Rows(0)
            Return New DTOAnexoFalta(CInt(r("PK_AnexoFalta")), FaltasService.Txt(r, "NomeAnexo"), FaltasService.Txt(r, "DescricaoAnexo"), If(IsDBNull(r("Anexo")), Nothing, CType(r("Anexo"), Byte())))
        End Function

        ''' <summary>Which of these notices have an attachment.</summary>
        Public Function GetAnexoJustificacaoFalta_Comunicacao(PKsComunicacaoFalta As List(Of Integer)) As List(Of Integer)
            Return PKsComunicacaoFalta.Where(Function(pk) pk <> 0 AndAlso CInt(Q("SELECT COUNT(*) FROM AnexoFalta WHERE Fk_ComunicacaoFalta = @c", P("@c", pk)).Rows(0)(0)) > 0).Distinct.ToList
        End Function

        Public Sub SaveAnexoJustificacaoFalta_Comunicacao(dto As DTOAnexoFalta, PKComunicacaoFalta As Integer, LogUtilizadorIP As String)
            X("DELETE FROM AnexoFalta WHERE Fk_ComunicacaoFalta = @c", P("@c", PKComunicacaoFalta))
            X("INSERT INTO AnexoFalta (Fk_ComunicacaoFalta, NomeAnexo, DescricaoAnexo, Anexo) VALUES (@c, @n, @d, @a)",
              P("@c", PKComunicacaoFalta), P("@n", dto._NomeAnexo), P("@d", dto._DescricaoAnexo), P("@a", dto._Anexo))
        End Sub

        Public Sub DeleteAnexoJustificacaoFalta_Comunicacao(dto As DTOAnexoFalta, LogUtilizadorIP As String)
            X("DELETE FROM AnexoFalta WHERE PK_AnexoFalta = @pk", P("@pk", dto._PKAnexo))
        End Sub

        ''' <summary>
        ''' The inbox of a manager (notices of the people they manage waiting for analysis) or, with
        ''' ParaDespacho, of a director (notices analysed and waiting for a ruling): person's key,
        ''' name, process number and the notice.
        ''' </summary>
        Public Function GetComunicacoesFaltasPara_(DataDe As Date, DataAte As Date, ParaDespacho As Boolean, PKPessoalUtilizador As Integer) As List(Of Tuple(Of Integer, String, String, DTOComunicacaoFaltas))
            Dim lista As New List(Of Tuple(Of Integer, String, String, DTOComunicacaoFaltas))
            Dim onde = If(ParaDespacho, "c.Autorizacao = 'A' AND IFNULL(c.Despacho, 'P') = 'P'",
                                        "IFNULL(c.Autorizacao, 'P') = 'P' AND (p.Fk_PessoalGestor = @u OR @u = 0)")
            For Each r As DataRow In Q("SELECT c.*, p.Nome AS NomePessoal, p.Numproc FROM ComunicacaoFalta c JOIN Pessoal p ON p.PK_Pessoal = c.Fk_Funcionario " &
                                       "WHERE DATE(c.DiaFalta) BETWEEN @i AND @f AND " & onde & " ORDER BY c.DiaFalta", P("@i", DataDe.Date), P("@f", DataAte.Date), P("@u", PKPessoalUtilizador)).Rows
                lista.Add(Tuple.Create(CInt(r("Fk_Funcionario")), FaltasService.Txt(r, "NomePessoal"), CStr(FaltasService.Int(r, "Numproc")), FaltasService.Comunicacao(r)))
            Next
            Return lista
        End Function

        ''' <summary>
        ''' A granted notice becomes absence records, granted today: each day of the list gets one,
        ''' linked to its notice, in one group, with the notice's type, periods or hours and medical data.
        ''' </summary>
        Public Sub GravaFaltasNormal_PeloGrupoComunicacao(PKsComunicacaoFalta As List(Of Integer), PKPessoal As Integer, Docente As Boolean, LogUtilizadorIP As String)
            Dim sF As New FaltasService
            Dim grupo = sF.DaUltimoGrupoRegistoFalta() + 1
            For Each pk In PKsComunicacaoFalta
                Dim c = sF.LeDadosComunicacaoFaltas(pk)
                If c Is Nothing Then Continue For
                Dim existente = Q("SELECT PK_FaltaFuncionario FROM FaltasFuncionario WHERE Fk_ComunicacaoFalta = @c", P("@c", pk))
                Dim id = If(existente.Rows.Count > 0, CInt(existente.Rows(0)(0)), 0)
                sF.GravaFaltasNormal(id, PKPessoal, c.Dia_Falta, If(Docente, c.Tempos_Falta, 0), c.FK_Falta, c.SegFalta_Dia, c.FK_Convencao, c.Num_Convencao, c.Cedula_Medico,
                                     c.Meio_Dia, c.Horas_Falta, Date.Today.ToString("dd-MM-yyyy"), c.Motivo_Falta, pk, grupo, False, c._CentroSaudeCodigo, c._CentroSaudeDescricao, LogUtilizadorIP, c._ComponenteLetiva)
            Next
        End Sub
#End Region

#Region "Lists"
        ''' <summary>The absence types with these codes, in the order given.</summary>
        Public Function GetListaFaltasPelaLetra(Letras As List(Of String)) As List(Of DTOFaltas)
            Dim lista As New List(Of DTOFaltas)
            For Each l In Letras
                Dim f = New FaltasService().GetDadosFalta(l)
                If f IsNot Nothing Then lista.Add(f)
            Next
            Return lista
        End Function

        ''' <summary>The absences of the person (0: everyone) deleted whose day falls between the dates.</summary>
        Public Function GetFaltasApagadas(PKPessoal As Integer, DataInicio As Date, DataFim As Date) As List(Of DTOFaltaApagada)
            Dim lista As New List(Of DTOFaltaApagada)
            For Each r As DataRow In Q("SELECT a.*, f.Letra, f.Descr FROM FaltasApagadas a " &
                                       "LEFT JOIN Faltas f ON f.Pk_Falta = a.Fk_Falta WHERE (@p = 0 OR a.Fk_Funcionario = @p) AND DATE(a.DataFalta) BETWEEN @i AND @f ORDER BY a.DataFalta",
                                       P("@p", PKPessoal), P("@i", DataInicio.Date), P("@f", DataFim.Date)).Rows
                Dim log = FaltasService.Txt(r, "Log"), ip = If(log.EndsWith(")") AndAlso log.Contains(" ("), log.Substring(log.LastIndexOf(" (")), "")
                lista.Add(New DTOFaltaApagada With {
                    .Nome_Pessoal = If(IsDBNull(r("Letra")), "", r("Letra") & " - " & FaltasService.Txt(r, "Descr")), .Pessoal_Docente = FaltasService.DiaTxt(r, "DataFalta"),
                    .Abrevitura_Autorizacao = ip.Trim(" "c, "("c, ")"c) & "»" & log.Substring(0, log.Length - ip.Length),
                    .Estado_Autorizacao = CDate(r("DataApagada")).ToString("dd-MM-yyyy HH:mm"), .Data_Falta = FaltasService.DiaTxt(r, "DataFalta")})
            Next
            Return lista
        End Function
#End Region

#Region "Limits"
        ''' <summary>The days-worth of the person's records of these types between two dates: a whole day 1, a half day 0.5, periods or hours by 7 a day.</summary>
        Private Shared Function DiasDeFalta(PKPessoal As Integer, Letras As String(), DataInicio As Date, DataFim As Date) As Decimal
            Dim total As Decimal = 0
            For Each r As DataRow In Q("SELECT f.Tempo, f.Horas, f.MeioDia FROM FaltasFuncionario f JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                                       "WHERE f.Id_Funcionario = @p AND DATE(f.Data_Falta) BETWEEN @i AND @f AND FIND_IN_SET(t.Letra, @l) > 0",
                                       P("@p", PKPessoal), P("@i", DataInicio.Date), P("@f", DataFim.Date), P("@l", String.Join(",", Letras))).Rows
                total += HorasDoRegisto(r) / 7D
            Next
            Return total
        End Function

        Private Shared Function HorasDoRegisto(r As DataRow) As Decimal
            If FaltasService.Dec(r, "Horas") > 0 Then Return FaltasService.Dec(r, "Horas")
            If FaltasService.Int(r, "Tempo") > 0 Then Return FaltasService.Int(r, "Tempo")
            If FaltasService.Bool(r, "MeioDia") Then Return 3.5D
            Return 7D
        End Function

        Private Shared Function Limite(total As Decimal, maximo As Decimal, unidade As String, codigos As String, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Return Tuple.Create(total >= maximo, String.Format("Entre {0:dd-MM-yyyy} e {1:dd-MM-yyyy} tem {2:0.##} {3} de faltas {4}; o limite é {5:0.##}.", DataInicio, DataFim, total, unidade, codigos, maximo))
        End Function

        ''' <summary>Art. 102 (F51, F52): 7 days a year.</summary>
        Public Function CheckFaltas102AtingiuLimite(PKPessoal As Integer, Docente As Boolean, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Return Limite(DiasDeFalta(PKPessoal, {"F51", "F52"}, DataInicio, DataFim), 7, "dias", "artº.102", DataInicio, DataFim)
        End Function

        ''' <summary>Sickness (F1, F8, F9, F10, F11, F19): from 60 days in the year the medical board is to be asked.</summary>
        Public Function CheckFaltasDoencaPedirJuntaMedica(PKPessoal As Integer, DataInicioAno As Date, DataInicioFalta As Date, DataFimFalta As Date) As Tuple(Of Boolean, String)
            Return Limite(DiasDeFalta(PKPessoal, {"F1", "F8", "F9", "F10", "F11", "F19"}, DataInicioAno, DataFimFalta) + CDec((DataFimFalta.Date - DataInicioFalta.Date).TotalDays + 1), 60, "dias", "por doença", DataInicioAno, DataFimFalta)
        End Function

        ''' <summary>F12: from 60 days in the year the medical board is to be asked.</summary>
        Public Function CheckFaltasF12AtingiuLimite(PKPessoal As Integer, DataInicioAno As Date, DataInicioFalta As Date, DataFimFalta As Date) As Tuple(Of Boolean, String)
            Return Limite(DiasDeFalta(PKPessoal, {"F12"}, DataInicioAno, DataFimFalta) + CDec((DataFimFalta.Date - DataInicioFalta.Date).TotalDays + 1), 60, "dias", "F12", DataInicioAno, DataFimFalta)
        End Function

        ''' <summary>Union meetings (F48): 15 hours a year.</summary>
        Public Function CheckFaltasF48AtingiuLimite(PKPessoal As Integer, Docente As Boolean, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Return Limite(DiasDeFalta(PKPessoal, {"F48"}, DataInicio, DataFim) * 7, 15, "horas", "F48", DataInicio, DataFim)
        End Function

        ''' <summary>Union delegate (F49): 12 hours a month.</summary>
        Public Function CheckFaltasF49AtingiuLimite(PKPessoal As Integer, Docente As Boolean, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Dim inicioMes = New Date(DataFim.Year, DataFim.Month, 1)
            Return Limite(DiasDeFalta(PKPessoal, {"F49"}, inicioMes, DataFim) * 7, 12, "horas", "F49", inicioMes, DataFim)
        End Function

        ''' <summary>Union leader (F50): 4 days a month.</summary>
        Public Function CheckFaltasF50AtingiuLimite(PKPessoal As Integer, Docente As Boolean, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Dim inicioMes = New Date(DataFim.Year, DataFim.Month, 1)
            Return Limite(DiasDeFalta(PKPessoal, {"F50"}, inicioMes, DataFim), 4, "dias", "F50", inicioMes, DataFim)
        End Function

        ''' <summary>Self-declared sickness (F123): twice a year (each time one group of days).</summary>
        Public Function CheckFaltasF123AtingiuLimite(PKPessoal As Integer, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Dim vezes = CInt(Q("SELECT COUNT(DISTINCT IFNULL(f.Grupo, f.PK_FaltaFuncionario)) FROM FaltasFuncionario f JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                               "WHERE f.Id_Funcionario = @p AND DATE(f.Data_Falta) BETWEEN @i AND @f AND t.Letra = 'F123'", P("@p", PKPessoal), P("@i", DataInicio.Date), P("@f", DataFim.Date)).Rows(0)(0))
            Return Limite(vezes, 2, "vezes", "F123", DataInicio, DataFim)
        End Function

        ''' <summary>Endometriosis / adenomyosis (F129): 3 days a month.</summary>
        Public Function CheckFaltasF129AtingiuLimite(PKPessoal As Integer, DataInicio As Date, DataFim As Date) As Tuple(Of Boolean, String)
            Return Limite(DiasDeFalta(PKPessoal, {"F129"}, DataInicio, DataFim), 3, "dias", "F129", DataInicio, DataFim)
        End Function
#End Region

    End Class

End Namespace
