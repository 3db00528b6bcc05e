Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports MySqlConnector

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' Absences over the Pessoal database: notices (ComunicacaoFalta, one row a day, days of one
    ''' notice share a Grupo), their authorisation (P pending, A authorised, N not), records
    ''' (FaltasFuncionario, days registered together share a Grupo), rulings, the absence types and
    ''' their deductions. Dates travel as dd-MM-yyyy text, "" while a step has not happened.
    ''' </summary>
    Partial Public Class FaltasService

#Region "Helpers"
        ''' <summary>
        ''' Wraps a name and value as a parameter, turning Nothing into DBNull.Value so the column
        ''' receives SQL NULL. Callers use this to store NULL by passing Nothing, as in If(x = 0,
        ''' Nothing, CObj(x)). A boxed 0 or an empty string is not Nothing, so those values are sent
        ''' as they are.
        ''' </summary>
        Private Shared Function P(nome As String, valor As Object) As MySqlParameter
            Return SQL.Parameter(nome, If(valor, DBNull.Value))
        End Function

        ''' <summary>
        ''' Every read in the class goes through here. It hands the text and parameters to SQL.Q
        ''' together with the Pessoal database item, so every table named in this class is looked up
        ''' in that database.
        ''' </summary>
        Private Shared Function Q(texto As String, ParamArray ps As MySqlParameter()) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, texto, ps)
        End Function

        ''' <summary>
        ''' Every write in the class goes through here, against the Pessoal database item. No caller
        ''' in this class uses the Integer returned from SQL.X.
        ''' </summary>
        Private Shared Function X(texto As String, ParamArray ps As MySqlParameter()) As Integer
            Return SQL.X(SQL.BdItem.Pessoal, texto, ps)
        End Function

        ''' <summary>
        ''' Returns the first column of the first row, or Nothing when there is no row or that value
        ''' is NULL. An aggregate such as MAX over an empty table returns one NULL row, so callers
        ''' wrap it as If(Um(...), default). COUNT(*) always returns a number, so callers convert it
        ''' with CInt directly.
        ''' </summary>
        Private Shared Function Um(texto As String, ParamArray ps As MySqlParameter()) As Object
            Dim t = Q(texto, ps)
            If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return Nothing
            Return t.Rows(0)(0)
        End Function

        ''' <summary>
        ''' These readers return a default ("" here, 0, 0D or False below) when the column is
        ''' missing or NULL. The column check lets Linha read rows from SqlComunicacoes and
        ''' SqlRegistos alike, although the two queries return different column sets. An absent
        ''' column gives the default instead of an exception.
        ''' </summary>
        Friend Shared Function Txt(r As DataRow, col As String) As String
            If Not r.Table.Columns.Contains(col) OrElse IsDBNull(r(col)) Then Return ""
            Return CStr(r(col))
        End Function

        ''' <summary>
        ''' Same rule as Txt: a missing or NULL column gives 0, so 0 doubles as "no key" throughout
        ''' the class.
        ''' </summary>
        Friend Shared Function Int(r As DataRow, col As String) As Integer
            If Not r.Table.Columns.Contains(col) OrElse IsDBNull(r(col)) Then Return 0
            Return CInt(r(col))
        End Function

        ''' <summary>
        ''' Same rule: a missing or NULL column gives 0D.
        ''' </summary>
        Friend Shared Function Dec(r As DataRow, col As String) As Decimal
            If Not r.Table.Columns.Contains(col) OrElse IsDBNull(r(col)) Then Return 0D
            Return CDec(r(col))
        End Function

        ''' <summary>
        ''' Same rule: a missing or NULL column gives False.
        ''' </summary>
        Friend Shared Function Bool(r As DataRow, col As String) As Boolean
            If Not r.Table.Columns.Contains(col) OrElse IsDBNull(r(col)) Then Return False
            Return CBool(r(col))
        End Function

        ''' <summary>A date column as dd-MM-yyyy, "" when empty.</summary>
        Friend Shared Function DiaTxt(r As DataRow, col As String) As String
            ' CDate needs a date value in the column. The output uses the same dd-MM-yyyy text
            ' that LeData reads back first.
            If Not r.Table.Columns.Contains(col) OrElse IsDBNull(r(col)) Then Return ""
            Return CDate(r(col)).ToString("dd-MM-yyyy")
        End Function

        ''' <summary>
        ''' The exact formats are tried in order with the invariant culture, so "7-3-yyyy"-style
        ''' text with single digits is accepted through d-M-yyyy. Only when none of them matches
        ''' does it fall back to Date.TryParse with the current culture. The result is a boxed Date
        ''' or Nothing. P turns Nothing into NULL, and If(LeData(...), fallback) can pick another
        ''' value.
        ''' </summary>
        Friend Shared Function LeData(texto As String) As Object
            Dim d As Date
            If Date.TryParseExact(Trim(texto), {"dd-MM-yyyy", "d-M-yyyy", "dd/MM/yyyy", "d/M/yyyy", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            If Date.TryParse(texto, d) Then Return d
            Return Nothing
        End Function

        ''' <summary>
        ''' Appends a history row stamped with the server's NOW(). The text is "texto - log" cut to
        ''' 500 characters. An unused key is stored as 0, not NULL, because P only maps Nothing to
        ''' NULL. GetLogFaltaFuncionario depends on this when it skips 0 keys.
        ''' </summary>
        Private Shared Sub Regista(fkComunicacao As Integer, fkFalta As Integer, texto As String, log As String)
            X("INSERT INTO FaltasLog (Fk_ComunicacaoFalta, Fk_FaltaFuncionario, Data, Texto) VALUES (@c, @f, NOW(), @t)",
              P("@c", fkComunicacao), P("@f", fkFalta), P("@t", Left(texto & " - " & log, 500)))
        End Sub
#End Region

#Region "Absence page"
        ''' <summary>
        ''' Each notice is outer-joined to its records. A notice never registered still appears,
        ''' with NULL record columns, and a notice with several records yields one row per record.
        ''' Record columns whose names clash with notice columns are aliased (FHoras, FMeioDia,
        ''' FClassif) so Linha can tell them apart. The trailing space lets callers append WHERE or
        ''' JOIN text directly.
        ''' </summary>
        Private Const SqlComunicacoes As String =
            "SELECT c.*, f.PK_FaltaFuncionario, f.Id_Falta, f.Data_Falta, f.Tempo, f.FaltaSegDia, f.Horas AS FHoras, f.MeioDia AS FMeioDia, " &
            "f.Deferido, f.DataDeferido, f.InformServicos, f.RectificarRegistoFalta, f.DescontouVencimento, f.Motivo, f.Fk_ClassificacaoFalta AS FClassif, f.Id_Funcionario " &
            "FROM ComunicacaoFalta c LEFT JOIN FaltasFuncionario f ON f.Fk_ComunicacaoFalta = c.PK_ComunicacaoFalta "
        ''' <summary>
        ''' Has the same record columns as SqlComunicacoes but covers records alone.
        ''' PK_ComunicacaoFalta is NULL, so Linha sets FK_ComunicacaoFalta to 0. Callers that need
        ''' the real link replace the exact text "NULL AS PK_ComunicacaoFalta", so that text must
        ''' not change.
        ''' </summary>
        Private Const SqlRegistos As String =
            "SELECT NULL AS PK_ComunicacaoFalta, f.PK_FaltaFuncionario, f.Id_Falta, f.Data_Falta, f.Tempo, f.FaltaSegDia, f.Horas AS FHoras, f.MeioDia AS FMeioDia, " &
            "f.Deferido, f.DataDeferido, f.InformServicos, f.RectificarRegistoFalta, f.DescontouVencimento, f.Motivo, f.Fk_ClassificacaoFalta AS FClassif, f.Id_Funcionario " &
            "FROM FaltasFuncionario f "

        ''' <summary>One line of the page from a row of SqlComunicacoes or SqlRegistos.</summary>
        Private Shared Function Linha(r As DataRow) As DTORegistoFaltasFuncionario
            ' When PK_FaltaFuncionario is non-zero, the day, periods, second absence, hours and
            ' half day come from the record, otherwise from the notice columns. For a notice never
            ' registered, Data_Falta comes from DiaFalta, Tempos from Tempos, and
            ' Descontou_Vencimento is "N/A". For a record with DescontouVencimento 0 it is "--",
            ' and with 1 it is "Sim". The person and type fall back from the record's Id_ columns
            ' to the notice's Fk_ columns.
            Dim d As New DTORegistoFaltasFuncionario With {
                .FK_ComunicacaoFalta = Int(r, "PK_ComunicacaoFalta"),
                .PK_FaltaFuncionario = Int(r, "PK_FaltaFuncionario"),
                ._FKPessoal = If(Int(r, "Id_Funcionario") <> 0, Int(r, "Id_Funcionario"), Int(r, "Fk_Funcionario")),
                .FK_Falta = If(Int(r, "Id_Falta") <> 0, Int(r, "Id_Falta"), Int(r, "Fk_Falta")),
                .DataCriacao_Comunicacao = DiaTxt(r, "DataCriacao"),
                .Data_Comunicacao = DiaTxt(r, "DiaFalta"),
                .Tipo_Autorizacao = Txt(r, "Autorizacao"),
                .Observacoes_Autorizacao = Txt(r, "ObservacoesAutorizacao"),
                .Data_Falta = If(Int(r, "PK_FaltaFuncionario") <> 0, DiaTxt(r, "Data_Falta"), DiaTxt(r, "DiaFalta")),
                .Tempos = If(Int(r, "PK_FaltaFuncionario") <> 0, Int(r, "Tempo"), Int(r, "Tempos")),
                .Falta_SegDia = If(Int(r, "PK_FaltaFuncionario") <> 0, Bool(r, "FaltaSegDia"), Bool(r, "SegFaltaDia")),
                .Horas = If(Int(r, "PK_FaltaFuncionario") <> 0, Dec(r, "FHoras"), Dec(r, "Horas")),
                .Meio_Dia = If(Int(r, "PK_FaltaFuncionario") <> 0, Bool(r, "FMeioDia"), Bool(r, "MeioDia")),
                .Motivo_Falta = If(Txt(r, "Observacoes") <> "", Txt(r, "Observacoes"), Txt(r, "Motivo")),
                .InformServicos = Txt(r, "InformServicos"),
                .Docente = Txt(r, "Docente"),
                .Data_Deferido = DiaTxt(r, "DataDeferido"),
                .Deferido = Bool(r, "Deferido"),
                .Rectificar_RegistoFalta = Bool(r, "RectificarRegistoFalta"),
                .Descontou_Vencimento = If(Int(r, "PK_FaltaFuncionario") = 0, "N/A", If(Bool(r, "DescontouVencimento"), "Sim", "--"))}
            ' A pending notice has no authorisation date yet.
            If d.Tipo_Autorizacao <> "P" Then d.Data_Autorizacao = DiaTxt(r, "DataAutorizacao")
            ' One query per line fetches the type's code. NomeFalta becomes "Letra - Descr", for
            ' example "F12 - " followed by the description. Letra and NomeFalta stay unset when
            ' the key matches no type.
            If d.FK_Falta <> 0 Then
                Dim t = Q("SELECT Letra, Descr FROM Faltas WHERE Pk_Falta = @id", P("@id", d.FK_Falta))
                If t.Rows.Count > 0 Then
                    d.Letra = Txt(t.Rows(0), "Letra")
                    d.NomeFalta = Txt(t.Rows(0), "Letra") & " - " & Txt(t.Rows(0), "Descr")
                End If
            End If
            ' The record's classification (FClassif) takes precedence. Otherwise the notice's
            ' Fk_ClassificacaoFalta, which arrives through c.*, is used. Rows from SqlRegistos
            ' have neither column when unclassified, so nothing is looked up.
            Dim classif = If(Int(r, "FClassif") <> 0, Int(r, "FClassif"), Int(r, "Fk_ClassificacaoFalta"))
            If classif <> 0 Then
                Dim t = Q("SELECT Sigla, Descricao FROM ClassificacaoFalta WHERE PK_ClassificacaoFalta = @id", P("@id", classif))
                If t.Rows.Count > 0 Then
                    d._ClassificacaoFaltaSigla = Txt(t.Rows(0), "Sigla")
                    d._ClassificacaoFaltaDescricao = Txt(t.Rows(0), "Descricao")
                End If
            End If
            ' Only lines with a record get medical and justification data. JustificacaoWeb is true
            ' when a JustificacoesWeb row exists, and the convention is read from the first such
            ' row. _TemJustificacaoFalta counts the written justifications, which
            ' SaveJustificacaoFalta keeps to one per record.
            If d.PK_FaltaFuncionario <> 0 Then
                Dim jw = Q("SELECT Convencao FROM JustificacoesWeb WHERE Id_FaltaFuncionario = @f", P("@f", d.PK_FaltaFuncionario))
                d.JustificacaoWeb = jw.Rows.Count > 0
                If jw.Rows.Count > 0 Then d.FK_ConvencaoMedico = Int(jw.Rows(0), "Convencao")
                d._TemJustificacaoFalta = CInt(Um("SELECT COUNT(*) FROM JustificacaoFalta WHERE Fk_FaltaFuncionario = @f", P("@f", d.PK_FaltaFuncionario))) > 0
            End If
            Return d
        End Function

        ''' <summary>
        ''' A person's notices (with their record, if any) and the records made without a notice,
        ''' between two dates, by day.
        ''' </summary>
        Public Function DaRegistosFaltasFuncionario(PKPessoal As Integer, DataInicio As Date, DataFim As Date) As List(Of DTORegistoFaltasFuncionario)
            ' Notices come first, then records that have no notice. Both queries filter on the
            ' .Date of each bound.
            Dim lista As New List(Of DTORegistoFaltasFuncionario)
            For Each r As DataRow In Q(SqlComunicacoes & "WHERE c.Fk_Funcionario = @p AND c.DiaFalta BETWEEN @i AND @f", P("@p", PKPessoal), P("@i", DataInicio.Date), P("@f", DataFim.Date)).Rows
                lista.Add(Linha(r))
            Next
            ' Records linked to a notice are excluded here because they arrived through the first
            ' query joined to their notice. A linked record therefore appears once, on its
            ' notice's line.
            For Each r As DataRow In Q(SqlRegistos & "WHERE f.Id_Funcionario = @p AND f.Data_Falta BETWEEN @i AND @f AND IFNULL(f.Fk_ComunicacaoFalta, 0) = 0", P("@p", PKPessoal), P("@i", DataInicio.Date), P("@f", DataFim.Date)).Rows
                lista.Add(Linha(r))
            Next
            ' Sorts by the parsed day and then by record key. On the same day, a notice with no
            ' record (key 0) comes before records. Lines whose date text cannot be read give a
            ' Nothing key, which sorts first.
            Return lista.OrderBy(Function(x) LeData(x.Data_Falta)).ThenBy(Function(x) x.PK_FaltaFuncionario).ToList
        End Function

        ''' <summary>The records registered together with idFaltaFuncionario (same person and Grupo).</summary>
        Public Function DaRegistosFaltasFuncionarioMesmoGrupo(idFaltaFuncionario As Integer) As List(Of DTORegistoFaltasFuncionario)
            ' The replacement exposes each record's notice key. The self-join fetches the given
            ' record as g. The OR keeps that record even when its Grupo is NULL, because NULL =
            ' NULL is not true in SQL. An unknown key returns an empty list.
            Dim lista As New List(Of DTORegistoFaltasFuncionario)
            For Each r As DataRow In Q(SqlRegistos.Replace("NULL AS PK_ComunicacaoFalta", "f.Fk_ComunicacaoFalta AS PK_ComunicacaoFalta") &
                    "JOIN FaltasFuncionario g ON g.PK_FaltaFuncionario = @id WHERE f.Id_Funcionario = g.Id_Funcionario AND (f.Grupo = g.Grupo OR f.PK_FaltaFuncionario = g.PK_FaltaFuncionario) ORDER BY f.Data_Falta",
                    P("@id", idFaltaFuncionario)).Rows
                lista.Add(Linha(r))
            Next
            Return lista
        End Function

        ''' <summary>Creation and change history of a notice and its record.</summary>
        Public Function GetLogFaltaFuncionario(idComunicacaoFalta As Integer, idFaltaFuncionario As Integer) As String
            ' Each key guard (@c <> 0, @f <> 0) makes a 0 key match nothing. Without it, a 0 would
            ' match every log row that Regista wrote with 0 in that key. Lines read "dd-MM-yyyy
            ' HH:mm text", are ordered by time and then by insertion, and are joined by CRLF; with
            ' no rows the result is "".
            Dim linhas As New List(Of String)
            For Each r As DataRow In Q("SELECT Data, Texto FROM FaltasLog WHERE (@c <> 0 AND Fk_ComunicacaoFalta = @c) OR (@f <> 0 AND Fk_FaltaFuncionario = @f) ORDER BY Data, PK_FaltasLog",
                                       P("@c", idComunicacaoFalta), P("@f", idFaltaFuncionario)).Rows
                linhas.Add(CDate(r("Data")).ToString("dd-MM-yyyy HH:mm") & " " & Txt(r, "Texto"))
            Next
            Return String.Join(vbCrLf, linhas)
        End Function
#End Region

#Region "Notices"
        ''' <summary>
        ''' Saves one notice row per date, all in a new group: periods or days (teachers) or hours and
        ''' half day (non-teaching staff), the reason, and the state (P waits for the executive, A is
        ''' already authorised).
        ''' </summary>
        Public Function GravaComunicacaoFaltas(PKPessoal As Integer, Datas As List(Of Date), NumeroTempos As Integer, Tempos As DTOComunicacaoFaltasTempos,
                                               SegundaFaltaDia As Boolean, Motivo As String, Horas As Decimal, MeioDia As Boolean, Estado As String,
                                               LogUtilizadorIP As String) As List(Of Integer)
            ' Delegates with no lessons, plan not handed and no receiver (0).
            Return GravaComunicacaoFaltas(PKPessoal, Datas, NumeroTempos, Tempos, SegundaFaltaDia, Motivo, Horas, MeioDia, Estado, Nothing, False, 0, LogUtilizadorIP)
        End Function

        ''' <summary>As above, with the lessons missed and whether (and to whom) the lesson plan was handed.</summary>
        Public Function GravaComunicacaoFaltas(PKPessoal As Integer, Datas As List(Of Date), NumeroTempos As Integer, Tempos As DTOComunicacaoFaltasTempos,
                                               SegundaFaltaDia As Boolean, Motivo As String, Horas As Decimal, MeioDia As Boolean, Estado As String,
                                               Disciplinas As List(Of DTOComunicacaoFaltaDisciplina), EntregouPlano As Boolean, PKPessoalRecebeuPlano As Integer,
                                               LogUtilizadorIP As String) As List(Of Integer)
            ' The group number is read once before the loop, so every date of this call shares it.
            ' For example, if the highest notice group is 41, all new rows get 42.
            Dim grupo = DaUltimoGrupoComunicacao() + 1
            Dim ids As New List(Of Integer)
            For Each d In Datas
                ' NumDias_Falta is 1 only for a whole day: no periods, no second absence, no hours
                ' and no half day. Any partial detail makes it 0.
                Dim dto As New DTOComunicacaoFaltas With {
                    .FK_Funcionario = PKPessoal, .Dia_Falta = d.ToString("dd-MM-yyyy"), ._DiaFaltaDate = d.Date,
                    .NumDias_Falta = If(NumeroTempos = 0 AndAlso Not SegundaFaltaDia AndAlso Horas = 0 AndAlso Not MeioDia, 1, 0),
                    .Tempos_Falta = NumeroTempos, .TemposLectivos_Falta = Tempos, .SegFalta_Dia = SegundaFaltaDia,
                    .Motivo_Falta = Motivo, .Horas_Falta = Horas, .Meio_Dia = MeioDia, .Autorizacao_Falta = Estado,
                    .Entregou_Plano = EntregouPlano, ._FKDocenteRecebeuPlano = PKPessoalRecebeuPlano}
                ' The new DTO has PK 0, so the overload below inserts a row and returns its key.
                Dim id = GravaComunicacaoFaltas(dto, False, grupo, LogUtilizadorIP)
                ' Lessons are copied onto every day's notice: 3 dates with 2 lessons give 6 rows.
                ' Fk_PessoalPlano comes from the call's receiver argument, not from the lesson
                ' object.
                If Disciplinas IsNot Nothing Then
                    For Each disc In Disciplinas
                        X("INSERT INTO ComunicacaoFaltaDisciplina (Fk_ComunicacaoFalta, TurmaDisciplina, TurmaAno, TurmaNome, HoraInicio, HoraFim, Fk_PessoalPlano) VALUES (@c, @d, @a, @n, @i, @f, @p)",
                          P("@c", id), P("@d", disc._TurmaDisciplina), P("@a", disc._TurmaAno), P("@n", disc._TurmaNome), P("@i", disc._HoraInicio), P("@f", disc._HoraFim), P("@p", PKPessoalRecebeuPlano))
                    Next
                End If
                ' Keys are returned in the order of Datas.
                ids.Add(id)
            Next
            Return ids
        End Function

        ''' <summary>
        ''' Creates (PK 0) or updates one notice row from the DTO, in the group given. Returns its
        ''' key. A notice saved as authorised (A) gets today's authorisation date.
        ''' </summary>
        Public Function GravaComunicacaoFaltas(dto As DTOComunicacaoFaltas, Actualiza As Boolean, Grupo As Integer, LogUtilizadorIP As String) As Integer
            ' The dd-MM-yyyy text wins. _DiaFaltaDate is used only when that text cannot be read.
            Dim dia = If(LeData(dto.Dia_Falta), dto._DiaFaltaDate)
            ' With no period object, all seven period flags are written as False.
            Dim t = If(dto.TemposLectivos_Falta, New DTOComunicacaoFaltasTempos(0, 0, False, False, False, False, False, False, False))
            ' Each parameter is built once and shared by the INSERT and UPDATE below. An empty
            ' authorisation or ruling is stored as P. The authorisation date is today only for A
            ' or N, otherwise NULL. A convention or classification of 0 becomes NULL, and the log
            ' text is cut to 255 characters.
            Dim ps = New List(Of MySqlParameter) From {
                P("@pk", dto.PK_ComunicacaoFalta), P("@func", dto.FK_Funcionario), P("@falta", TipoDaComunicacao(dto)), P("@grupo", Grupo),
                P("@aut", If(dto.Autorizacao_Falta = "", "P", dto.Autorizacao_Falta)), P("@dataaut", If(dto.Autorizacao_Falta = "A" OrElse dto.Autorizacao_Falta = "N", CObj(Date.Today), Nothing)),
                P("@obsaut", dto._ObservacoesAutorizacao), P("@dia", dia), P("@tempos", dto.Tempos_Falta), P("@seg", dto.SegFalta_Dia), P("@dias", dto.NumDias_Falta),
                P("@obs", dto.Motivo_Falta), P("@plano", dto.Entregou_Plano), P("@horas", dto.Horas_Falta), P("@meio", dto.Meio_Dia),
                P("@t1", t.Falta_1Tempo), P("@t2", t.Falta_2Tempo), P("@t3", t.Falta_3Tempo), P("@t4", t.Falta_4Tempo), P("@t5", t.Falta_5Tempo), P("@t6", t.Falta_6Tempo), P("@t7", t.Falta_7Tempo),
                P("@desp", If(dto.Despacho_Falta = "", "P", dto.Despacho_Falta)), P("@obsdesp", dto.Observacoes_Falta),
                P("@conv", If(dto.FK_Convencao = 0, Nothing, CObj(dto.FK_Convencao))), P("@numconv", dto.Num_Convencao), P("@ced", dto.Cedula_Medico),
                P("@cscod", dto._CentroSaudeCodigo), P("@csdesc", dto._CentroSaudeDescricao), P("@classif", If(dto._FKClassificacaoFalta = 0, Nothing, CObj(dto._FKClassificacaoFalta))),
                P("@letiva", dto._ComponenteLetiva), P("@log", Left(LogUtilizadorIP, 255))}
            ' PK 0 means a new row. DataCriacao is set only here, with the server's NOW().
            If dto.PK_ComunicacaoFalta = 0 Then
                X("INSERT INTO ComunicacaoFalta (Fk_Funcionario, Fk_Falta, Grupo, DataCriacao, Autorizacao, DataAutorizacao, ObservacoesAutorizacao, DiaFalta, Tempos, SegFaltaDia, NumDias, Observacoes, EntregouPlano, Horas, MeioDia, " &
                  "T1, T2, T3, T4, T5, T6, T7, Despacho, ObservacoesDespacho, Fk_Convencao, NumConvencao, CedulaMedico, CentroSaudeCodigo, CentroSaudeDescricao, Fk_ClassificacaoFalta, ComponenteLetiva, Log) VALUES " &
                  "(@func, @falta, @grupo, NOW(), @aut, @dataaut, @obsaut, @dia, @tempos, @seg, @dias, @obs, @plano, @horas, @meio, @t1, @t2, @t3, @t4, @t5, @t6, @t7, @desp, @obsdesp, @conv, @numconv, @ced, @cscod, @csdesc, @classif, @letiva, @log)", ps.ToArray)
                ' The new key is read back as the person's highest notice key.
                ' GravaComunicacaoFaltas (list form) and the lesson rows depend on this value.
                dto.PK_ComunicacaoFalta = CInt(Um("SELECT MAX(PK_ComunicacaoFalta) FROM ComunicacaoFalta WHERE Fk_Funcionario = @p", P("@p", dto.FK_Funcionario)))
                Regista(dto.PK_ComunicacaoFalta, 0, "Comunicação criada", LogUtilizadorIP)
            Else
                ' IFNULL keeps an authorisation date already stored, so re-saving an authorised
                ' notice does not move that date. A notice first saved as A or N now gets today.
                ' DataCriacao and DataDespacho are not touched here.
                X("UPDATE ComunicacaoFalta SET Fk_Funcionario = @func, Fk_Falta = @falta, Grupo = @grupo, Autorizacao = @aut, DataAutorizacao = IFNULL(DataAutorizacao, @dataaut), ObservacoesAutorizacao = @obsaut, " &
                  "DiaFalta = @dia, Tempos = @tempos, SegFaltaDia = @seg, NumDias = @dias, Observacoes = @obs, EntregouPlano = @plano, Horas = @horas, MeioDia = @meio, " &
                  "T1 = @t1, T2 = @t2, T3 = @t3, T4 = @t4, T5 = @t5, T6 = @t6, T7 = @t7, Despacho = @desp, ObservacoesDespacho = @obsdesp, Fk_Convencao = @conv, NumConvencao = @numconv, " &
                  "CedulaMedico = @ced, CentroSaudeCodigo = @cscod, CentroSaudeDescricao = @csdesc, Fk_ClassificacaoFalta = @classif, ComponenteLetiva = @letiva, Log = @log WHERE PK_ComunicacaoFalta = @pk", ps.ToArray)
                Regista(dto.PK_ComunicacaoFalta, 0, "Comunicação alterada", LogUtilizadorIP)
            End If
            Return dto.PK_ComunicacaoFalta
        End Function

        ''' <summary>
        ''' Writes the analysis or ruling of a notice into every day of its group. Returns each day's
        ''' key with its date.
        ''' </summary>
        Public Function GravaComunicacaoFaltasDoGrupo(dto As DTOComunicacaoFaltas, AnaliseGestor As Boolean, LogUtilizadorIP As String, Despacho As Boolean) As Dictionary(Of Integer, Date)
            ' The notice's group, or 0 when the row is missing or its Grupo is NULL.
            Dim grupo = CInt(If(Um("SELECT Grupo FROM ComunicacaoFalta WHERE PK_ComunicacaoFalta = @pk", P("@pk", dto.PK_ComunicacaoFalta)), 0))
            Dim dias As New Dictionary(Of Integer, Date)
            ' Selects the notice itself plus every day of the same group and person. The @g <> 0
            ' guard keeps a 0 group from pulling in other rows with Grupo 0. Keys are primary
            ' keys, so Add never sees a duplicate.
            For Each r As DataRow In Q("SELECT PK_ComunicacaoFalta, DiaFalta FROM ComunicacaoFalta WHERE PK_ComunicacaoFalta = @pk OR (@g <> 0 AND Grupo = @g AND Fk_Funcionario = @p) ORDER BY DiaFalta",
                                       P("@pk", dto.PK_ComunicacaoFalta), P("@g", grupo), P("@p", dto.FK_Funcionario)).Rows
                dias.Add(CInt(r(0)), CDate(r(1)).Date)
            Next
            For Each pk In dias.Keys
                ' Only shared fields are written, so each day keeps its own date, periods and
                ' hours. Pending (P) clears the authorisation date, otherwise an existing date is
                ' kept or today is set. DataDespacho, unlike the authorisation date, is reset to
                ' today on every save whose ruling is not P.
                X("UPDATE ComunicacaoFalta SET Fk_Falta = @falta, Autorizacao = @aut, DataAutorizacao = IF(@aut = 'P', NULL, IFNULL(DataAutorizacao, CURDATE())), ObservacoesAutorizacao = @obsaut, " &
                  "Despacho = @desp, DataDespacho = IF(@desp = 'P', NULL, CURDATE()), ObservacoesDespacho = @obsdesp, Fk_Convencao = @conv, NumConvencao = @numconv, CedulaMedico = @ced, " &
                  "CentroSaudeCodigo = @cscod, CentroSaudeDescricao = @csdesc, Fk_ClassificacaoFalta = @classif, ComponenteLetiva = @letiva, EntregouPlano = @plano, Log = @log WHERE PK_ComunicacaoFalta = @pk",
                  P("@pk", pk), P("@falta", TipoDaComunicacao(dto)), P("@aut", If(dto.Autorizacao_Falta = "", "P", dto.Autorizacao_Falta)), P("@obsaut", dto._ObservacoesAutorizacao),
                  P("@desp", If(dto.Despacho_Falta = "", "P", dto.Despacho_Falta)), P("@obsdesp", dto.Observacoes_Falta), P("@conv", If(dto.FK_Convencao = 0, Nothing, CObj(dto.FK_Convencao))),
                  P("@numconv", dto.Num_Convencao), P("@ced", dto.Cedula_Medico), P("@cscod", dto._CentroSaudeCodigo), P("@csdesc", dto._CentroSaudeDescricao),
                  P("@classif", If(dto._FKClassificacaoFalta = 0, Nothing, CObj(dto._FKClassificacaoFalta))), P("@letiva", dto._ComponenteLetiva), P("@plano", dto.Entregou_Plano), P("@log", Left(LogUtilizadorIP, 255)))
                ' The log text puts the ruling first, for example "Despacho D", then the manager
                ' analysis, then a plain change.
                Regista(pk, 0, If(Despacho, "Despacho " & dto.Despacho_Falta, If(AnaliseGestor, "Análise do gestor", "Comunicação alterada")), LogUtilizadorIP)
            Next
            Return dias
        End Function

        ''' <summary>The notice's absence type: FK_Falta, or the key the request screens keep as text in Tipo_Falta; Nothing for none ("Outra").</summary>
        Private Shared Function TipoDaComunicacao(dto As DTOComunicacaoFaltas) As Object
            ' For example, FK_Falta 0 with Tipo_Falta "12" gives 12. Tipo_Falta "Outra" or "0"
            ' gives Nothing, which P stores as NULL.
            If dto.FK_Falta <> 0 Then Return dto.FK_Falta
            Dim k As Integer
            If Integer.TryParse(dto.Tipo_Falta, k) AndAlso k <> 0 Then Return k
            Return Nothing
        End Function

        ''' <summary>One notice row, or Nothing.</summary>
        Public Function LeDadosComunicacaoFaltas(idComunicacaoFalta As Integer) As DTOComunicacaoFaltas
            ' The notice is matched by key only, whoever owns it.
            Dim t = Q("SELECT * FROM ComunicacaoFalta WHERE PK_ComunicacaoFalta = @pk", P("@pk", idComunicacaoFalta))
            If t.Rows.Count = 0 Then Return Nothing
            Return Comunicacao(t.Rows(0))
        End Function

        ''' <summary>
        ''' A NULL DiaFalta becomes Date.MinValue. Tipo_Falta is filled with CStr of Fk_Falta, so
        ''' "0" when there is none; TipoDaComunicacao maps "0" back to Nothing when the DTO is saved
        ''' again. Grupo is set after construction through the With block.
        ''' </summary>
        Friend Shared Function Comunicacao(r As DataRow) As DTOComunicacaoFaltas
            Dim dia = If(IsDBNull(r("DiaFalta")), Date.MinValue, CDate(r("DiaFalta")))
            Return New DTOComunicacaoFaltas(Int(r, "PK_ComunicacaoFalta"), Int(r, "Fk_Funcionario"), Txt(r, "Observacoes"), Txt(r, "ObservacoesDespacho"),
                DiaTxt(r, "DiaFalta"), Int(r, "NumDias"), Int(r, "Tempos"),
                New DTOComunicacaoFaltasTempos(0, Int(r, "PK_ComunicacaoFalta"), Bool(r, "T1"), Bool(r, "T2"), Bool(r, "T3"), Bool(r, "T4"), Bool(r, "T5"), Bool(r, "T6"), Bool(r, "T7")),
                Bool(r, "SegFaltaDia"), Dec(r, "Horas"), Bool(r, "MeioDia"), DiaTxt(r, "DataCriacao"), Bool(r, "EntregouPlano"), Int(r, "Fk_Falta"),
                CStr(Int(r, "Fk_Falta")), Int(r, "Fk_Convencao"), Txt(r, "NumConvencao"), Txt(r, "Autorizacao"), Txt(r, "Despacho"), Txt(r, "CedulaMedico"),
                DiaTxt(r, "DataDespacho"), Bool(r, "ComponenteLetiva"), 0, Int(r, "Fk_ClassificacaoFalta"), Txt(r, "CentroSaudeCodigo"), Txt(r, "CentroSaudeDescricao"),
                Txt(r, "ObservacoesAutorizacao"), "", dia) With {._Grupo = Int(r, "Grupo")}
        End Function

        ''' <summary>True when the person already has a notice, not refused, on that day.</summary>
        Public Function VerificaJaExisteMarcacaoComunicadoDiaFuncionario(PKPessoal As Integer, Dia As Date, Optional IgnoraRecusadas As Boolean = False) As Boolean
            ' A NULL authorisation counts as pending. Only N is excluded unless IgnoraRecusadas is
            ' set, which also excludes a ruling of I. The Boolean parameter compares as 0 or 1 in
            ' @i = 0.
            Return CInt(Um("SELECT COUNT(*) FROM ComunicacaoFalta WHERE Fk_Funcionario = @p AND DATE(DiaFalta) = @d AND IFNULL(Autorizacao, 'P') <> 'N' AND (@i = 0 OR IFNULL(Despacho, 'P') <> 'I')",
                           P("@p", PKPessoal), P("@d", Dia.Date), P("@i", IgnoraRecusadas))) > 0
        End Function

        ''' <summary>The executive's answer to a notice: A authorised, N not; with observations.</summary>
        Public Sub SaveAutorizacaoFaltas(idComunicacaoFalta As Integer, Autorizado As Boolean, LeuRegulamento As Boolean, Observacoes As String, LogUtilizadorIP As String)
            ' Unlike the group save, this overwrites the authorisation date with today on every
            ' call and touches only this one row, not the other days of its group.
            X("UPDATE ComunicacaoFalta SET Autorizacao = @a, DataAutorizacao = CURDATE(), ObservacoesAutorizacao = @o, LeuRegulamento = @l, Log = @log WHERE PK_ComunicacaoFalta = @pk",
              P("@a", If(Autorizado, "A", "N")), P("@o", Observacoes), P("@l", LeuRegulamento), P("@log", Left(LogUtilizadorIP, 255)), P("@pk", idComunicacaoFalta))
            Regista(idComunicacaoFalta, 0, If(Autorizado, "Autorizada", "Não autorizada"), LogUtilizadorIP)
        End Sub

        ''' <summary>The notices still waiting for authorisation between two dates.</summary>
        Public Function GetFaltasFuncionarioPorAutorizar(DataInicio As Date, DataFim As Date, AnoCivil As Integer) As List(Of DTORegistoFaltasFuncionario)
            ' The text replacement adds Docente. The Pessoal join is an outer join, so a notice
            ' whose person has no staff row still appears, as 'N'. A NULL authorisation counts as
            ' pending.
            Return Q(SqlComunicacoes.Replace("SELECT c.*", "SELECT c.*, IFNULL(p.Docente, 'N') AS Docente") & "LEFT JOIN Pessoal p ON p.PK_Pessoal = c.Fk_Funcionario WHERE IFNULL(c.Autorizacao, 'P') = 'P' AND DATE(c.DiaFalta) BETWEEN @i AND @f ORDER BY c.DiaFalta",
                     P("@i", DataInicio.Date), P("@f", DataFim.Date)).Rows.Cast(Of DataRow).Select(Function(r) Linha(r)).ToList
        End Function

        ''' <summary>Deletes a notice (and its lessons and attachments); the day is kept in FaltasApagadas.</summary>
        Public Sub ApagaComunicacaoFalta(idComunicacaoFalta As Integer, LogUtilizadorIP As String)
            ' The day is archived before anything is deleted, since the source row is gone
            ' afterwards. An unknown key archives nothing and the later steps change nothing.
            X("INSERT INTO FaltasApagadas (Fk_Funcionario, Fk_Falta, DataFalta, Tempos, Horas, Motivo, DataApagada, Log) " &
              "SELECT Fk_Funcionario, Fk_Falta, DiaFalta, Tempos, Horas, Observacoes, NOW(), @log FROM ComunicacaoFalta WHERE PK_ComunicacaoFalta = @pk",
              P("@pk", idComunicacaoFalta), P("@log", Left("Comunicação apagada - " & LogUtilizadorIP, 255)))
            ' Records of the notice are kept but unlinked. From then on
            ' DaRegistosFaltasFuncionario lists them among the records without a notice.
            X("UPDATE FaltasFuncionario SET Fk_ComunicacaoFalta = NULL WHERE Fk_ComunicacaoFalta = @pk", P("@pk", idComunicacaoFalta))
            ' Child rows are removed before the notice row itself.
            X("DELETE FROM ComunicacaoFaltaDisciplina WHERE Fk_ComunicacaoFalta = @pk", P("@pk", idComunicacaoFalta))
            X("DELETE FROM AnexoFalta WHERE Fk_ComunicacaoFalta = @pk", P("@pk", idComunicacaoFalta))
            X("DELETE FROM ComunicacaoFalta WHERE PK_ComunicacaoFalta = @pk", P("@pk", idComunicacaoFalta))
            ' The log keeps the deleted key, so GetLogFaltaFuncionario can still show this
            ' notice's history.
            Regista(idComunicacaoFalta, 0, "Comunicação apagada", LogUtilizadorIP)
        End Sub

        Public Sub ApagaComunicacaoFaltaDisciplinas(PKComunicacaoFaltaDisciplina As Integer)
            X("DELETE FROM ComunicacaoFaltaDisciplina WHERE PK_ComunicacaoFaltaDisciplina = @pk", P("@pk", PKComunicacaoFaltaDisciplina))
        End Sub

        ''' <summary>
        ''' The lessons of one notice.
        ''' </summary>
        Public Function GetComunicacaoFaltasDisciplina_PelaComunicacao(idComunicacaoFalta As Integer) As List(Of DTOComunicacaoFaltaDisciplina)
            Return Disciplinas("Fk_ComunicacaoFalta = @id", idComunicacaoFalta)
        End Function

        ''' <summary>
        ''' Matches the lessons of the record's notice, or lessons tied to the record directly. For
        ''' a record without a notice the subquery gives NULL, so only the second condition can
        ''' match.
        ''' </summary>
        Public Function GetComunicacaoFaltasDisciplina_PelaFalta(idFaltaFuncionario As Integer) As List(Of DTOComunicacaoFaltaDisciplina)
            Return Disciplinas("Fk_ComunicacaoFalta = (SELECT Fk_ComunicacaoFalta FROM FaltasFuncionario WHERE PK_FaltaFuncionario = @id) OR Fk_FaltaFuncionario = @id", idFaltaFuncionario)
        End Function

        Private Function Disciplinas(onde As String, id As Integer) As List(Of DTOComunicacaoFaltaDisciplina)
            Dim lista As New List(Of DTOComunicacaoFaltaDisciplina)
            For Each r As DataRow In Q("SELECT d.*, p.Nome FROM ComunicacaoFaltaDisciplina d LEFT JOIN Pessoal p ON p.PK_Pessoal = d.Fk_PessoalPlano WHERE " & onde, P("@id", id)).Rows
                lista.Add(New DTOComunicacaoFaltaDisciplina(Int(r, "PK_ComunicacaoFaltaDisciplina"), Txt(r, "TurmaDisciplina"), Txt(r, "TurmaAno"), Txt(r, "TurmaNome"),
                                                            Txt(r, "HoraInicio"), Txt(r, "HoraFim"), Int(r, "Fk_PessoalPlano")) With {._NomeDocenteRecebeuPlano = Txt(r, "Nome")})
            Next
            Return lista
        End Function

        ''' <summary>The group number the last notice got.</summary>
        Public Function DaUltimoGrupoComunicacao() As Integer
            ' With no notices, MAX gives NULL, Um returns Nothing and this returns 0, so the first
            ' group made is 1.
            Return CInt(If(Um("SELECT MAX(Grupo) FROM ComunicacaoFalta"), 0))
        End Function
#End Region

#Region "Records"
        ''' <summary>The group number the last registration got.</summary>
        Public Function DaUltimoGrupoRegistoFalta() As Integer
            ' Same rule over records: an empty table gives 0, and the first group made is 1.
            Return CInt(If(Um("SELECT MAX(Grupo) FROM FaltasFuncionario"), 0))
        End Function

        ''' <summary>
        ''' The group for records made from a notice: the group other days of the same notice were
        ''' registered in, or a new one.
        ''' </summary>
        Public Function DaGrupoRegistoFaltasPelaComunicacao(idComunicacaoFalta As Integer) As Integer
            ' Looks through every day of the notice's group and person for records already made.
            ' With two days of one notice and the first registered in record group 15, registering
            ' the second returns 15. MAX is NULL when none exist, so a new group is made.
            Dim g = Um("SELECT MAX(f.Grupo) FROM FaltasFuncionario f JOIN ComunicacaoFalta c ON c.PK_ComunicacaoFalta = f.Fk_ComunicacaoFalta " &
                       "JOIN ComunicacaoFalta o ON o.PK_ComunicacaoFalta = @c WHERE c.Grupo = o.Grupo AND c.Fk_Funcionario = o.Fk_Funcionario", P("@c", idComunicacaoFalta))
            If g IsNot Nothing Then Return CInt(g)
            Return DaUltimoGrupoRegistoFalta() + 1
        End Function

        ''' <summary>
        ''' Creates (idFaltaFuncionario 0) or updates one absence record with its medical data, linked
        ''' to its notice; returns its key.
        ''' </summary>
        Public Function GravaFaltasNormal(idFaltaFuncionario As Integer, PKPessoal As Integer, DataFalta As String, Tempos As Integer, IDFalta As Integer,
                                          SegundaFaltaDia As Boolean, IDConvencao As Integer, NumConvencao As String, CedulaMedico As String, MeioDia As Boolean,
                                          Horas As Decimal, DataDeferido As String, Motivo As String, idComunicacaoFalta As Integer, Grupo As Integer,
                                          DescontouVencimento As Boolean, CentroSaudeCodigo As String, CentroSaudeDescricao As String,
                                          LogUtilizadorIP As String, ComponenteLetiva As Boolean) As Integer
            ' Unreadable day text is stored as NULL, an empty ruling date as NULL, and a notice
            ' key of 0 as NULL. The same array serves the INSERT and the UPDATE.
            Dim ps = {P("@id", idFaltaFuncionario), P("@p", PKPessoal), P("@d", LeData(DataFalta)), P("@t", Tempos), P("@f", IDFalta), P("@s", SegundaFaltaDia),
                      P("@m", MeioDia), P("@h", Horas), P("@dd", If(DataDeferido = "", Nothing, LeData(DataDeferido))), P("@mot", Motivo),
                      P("@c", If(idComunicacaoFalta = 0, Nothing, CObj(idComunicacaoFalta))), P("@g", Grupo), P("@v", DescontouVencimento), P("@l", ComponenteLetiva), P("@log", Left(LogUtilizadorIP, 255))}
            ' DescontouVencimento is written only on creation. The UPDATE below leaves it
            ' unchanged, and MarcaDescontouVencimento handles it later.
            If idFaltaFuncionario = 0 Then
                ' A record made with a ruling date (a notice granted in the manager flow) is granted.
                X("INSERT INTO FaltasFuncionario (Id_Funcionario, Id_Falta, Data_Falta, Tempo, FaltaSegDia, MeioDia, Horas, DataDeferido, Deferido, Motivo, Fk_ComunicacaoFalta, Grupo, DescontouVencimento, FaltaComponenteLetiva, DataCriacao, Log) " &
                  "VALUES (@p, @f, @d, @t, @s, @m, @h, @dd, IF(@dd IS NULL, NULL, 1), @mot, @c, @g, @v, @l, NOW(), @log)", ps)
                ' The new key is read back as the person's highest record key, and is used for the
                ' log and the medical row.
                idFaltaFuncionario = CInt(Um("SELECT MAX(PK_FaltaFuncionario) FROM FaltasFuncionario WHERE Id_Funcionario = @p", P("@p", PKPessoal)))
                Regista(idComunicacaoFalta, idFaltaFuncionario, "Falta registada", LogUtilizadorIP)
            Else
                ' A record sent back for rectification, once corrected, waits for a new ruling.
                X("UPDATE FaltasFuncionario SET Id_Funcionario = @p, Id_Falta = @f, Data_Falta = @d, Tempo = @t, FaltaSegDia = @s, MeioDia = @m, Horas = @h, " &
                  "DataDeferido = IF(RectificarRegistoFalta = 1, NULL, @dd), Deferido = IF(RectificarRegistoFalta = 1, NULL, Deferido), Motivo = @mot, " &
                  "Fk_ComunicacaoFalta = @c, Grupo = @g, FaltaComponenteLetiva = @l, RectificarRegistoFalta = 0, Log = @log WHERE PK_FaltaFuncionario = @id", ps)
                Regista(idComunicacaoFalta, idFaltaFuncionario, "Falta alterada", LogUtilizadorIP)
            End If
            ' Runs on both paths, so a record's medical data always matches the latest call.
            GravaJustificacaoWeb(idFaltaFuncionario, IDConvencao, NumConvencao, CedulaMedico, CentroSaudeCodigo, CentroSaudeDescricao)
            Return idFaltaFuncionario
        End Function

        ''' <summary>
        ''' Registers one record a day from DataInicio to DataFim in a new group: working-day types
        ''' skip weekends and holidays. The records made are added to Registos; returns the first key.
        ''' </summary>
        Public Function GravaFaltasEntraDatas(DataInicio As Date, DataFim As Date, PKPessoal As Integer, IDFalta As Integer, IDConvencao As Integer,
                                              NumConvencao As String, CedulaMedico As String, Registos As List(Of DTOFaltasFuncionario), DescontouVencimento As Boolean,
                                              DataDeferido As String, Motivo As String, idComunicacaoFalta As Integer, MeioDia As Boolean, LogUtilizadorIP As String,
                                              ComponenteLetiva As Boolean, CentroSaudeCodigo As String, CentroSaudeDescricao As String) As Integer
            ' Days registered from a notice join that notice's record group. Otherwise a new group
            ' is taken once and shared by every day in the range.
            Dim grupo = If(idComunicacaoFalta <> 0, DaGrupoRegistoFaltasPelaComunicacao(idComunicacaoFalta), DaUltimoGrupoRegistoFalta() + 1)
            ' The type's working-day setting is read once for the whole range.
            Dim uteis = FaltaDeDiasUteis(IDFalta)
            Dim primeiro = 0
            Dim d = DataInicio.Date
            While d <= DataFim.Date
                ' With a working-day type, a range from a Friday to the next Monday records only
                ' Friday and Monday; a calendar type records all four days. A holiday is checked
                ' with a query for each candidate day.
                If Not uteis OrElse (d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday AndAlso Not VerificaDataEFeriado(d)) Then
                    ' Each day is a whole-day record: 0 periods, 0 hours, no second absence.
                    ' MeioDia applies to every day as given.
                    Dim id = GravaFaltasNormal(0, PKPessoal, d.ToString("dd-MM-yyyy"), 0, IDFalta, False, IDConvencao, NumConvencao, CedulaMedico, MeioDia, 0, DataDeferido, Motivo,
                                               idComunicacaoFalta, grupo, DescontouVencimento, CentroSaudeCodigo, CentroSaudeDescricao, LogUtilizadorIP, ComponenteLetiva)
                    ' Returns 0 when no day qualified, for example a range of only a weekend or a
                    ' DataFim before DataInicio.
                    If primeiro = 0 Then primeiro = id
                    ' The saved row is read back so Registos holds what the database stored.
                    If Registos IsNot Nothing Then Registos.Add(GetFaltaFuncionario(id))
                End If
                d = d.AddDays(1)
            End While
            Return primeiro
        End Function

        Private Sub GravaJustificacaoWeb(idFaltaFuncionario As Integer, IDConvencao As Integer, NumConvencao As String, CedulaMedico As String, CentroSaudeCodigo As String, CentroSaudeDescricao As String)
            ' The medical row is deleted and re-inserted. Clearing the convention, note number and
            ' doctor therefore removes it, and a health centre given alone does not create one.
            X("DELETE FROM JustificacoesWeb WHERE Id_FaltaFuncionario = @f", P("@f", idFaltaFuncionario))
            If IDConvencao <> 0 OrElse Trim(NumConvencao) <> "" OrElse Trim(CedulaMedico) <> "" Then
                X("INSERT INTO JustificacoesWeb (Id_FaltaFuncionario, Convencao, NumConvencao, CedulaMedico, CentroSaudeCodigo, CentroSaudeDescricao) VALUES (@f, @c, @n, @m, @cc, @cd)",
                  P("@f", idFaltaFuncionario), P("@c", IDConvencao), P("@n", NumConvencao), P("@m", CedulaMedico), P("@cc", CentroSaudeCodigo), P("@cd", CentroSaudeDescricao))
            End If
        End Sub

        ''' <summary>One record with its medical data, or Nothing.</summary>
        Public Function GetFaltaFuncionario(idFaltaFuncionario As Integer) As DTOFaltasFuncionario
            ' The medical data is outer-joined, so a record without it gets 0 and "" in those
            ' fields.
            Dim t = Q("SELECT f.*, j.Convencao, j.NumConvencao, j.CedulaMedico, j.CentroSaudeCodigo, j.CentroSaudeDescricao FROM FaltasFuncionario f " &
                      "LEFT JOIN JustificacoesWeb j ON j.Id_FaltaFuncionario = f.PK_FaltaFuncionario WHERE f.PK_FaltaFuncionario = @f", P("@f", idFaltaFuncionario))
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Return New DTOFaltasFuncionario With {
                .PK_FaltaFuncionario = Int(r, "PK_FaltaFuncionario"), .FK_Funcionario = Int(r, "Id_Funcionario"), .FK_Falta = Int(r, "Id_Falta"), .Data_Falta = DiaTxt(r, "Data_Falta"),
                .Tempos = Int(r, "Tempo"), .Falta_SegDia = Bool(r, "FaltaSegDia"), .Horas = Dec(r, "Horas"), .Meio_Dia = Bool(r, "MeioDia"), .Motivo_Falta = Txt(r, "Motivo"),
                .FK_ConvencaoMedico = Int(r, "Convencao"), .Numero_Convencao = Txt(r, "NumConvencao"), .Cedula_Medico = Txt(r, "CedulaMedico"),
                ._CentroSaudeCodigo = Txt(r, "CentroSaudeCodigo"), ._CentroSaudeDescricao = Txt(r, "CentroSaudeDescricao")}
        End Function

        ''' <summary>
        ''' Whether a single day may take one more absence: 0 free; 1 the day holds only partial
        ''' absences (periods, hours, half day) and this one fits beside them; 2 a second absence of the
        ''' day beside one; 4 the day is taken.
        ''' </summary>
        Public Function VerificaPodeGravarFaltaNoDia(PKPessoal As Integer, Dia As Date, Docente As Boolean, Tempos As Integer, SegundaFaltaDia As Boolean, Horas As Decimal, MeioDia As Boolean) As Integer
            ' Every record the person has that day, whatever its type or ruling.
            Dim dia_ = Q("SELECT Tempo, FaltaSegDia, Horas, MeioDia FROM FaltasFuncionario WHERE Id_Funcionario = @p AND DATE(Data_Falta) = @d", P("@p", PKPessoal), P("@d", Dia.Date))
            If dia_.Rows.Count = 0 Then Return 0
            ' Teachers: with one record that is not itself a second absence, a second-absence
            ' request gives 2. Periods fit when every record has periods and the sum stays within
            ' 7. For example, 3 + 2 existing plus 2 gives 1, and plus 3 gives 4. A whole-day
            ' record (Tempo 0) fails the All test.
            If Docente Then
                If SegundaFaltaDia AndAlso dia_.Rows.Count = 1 AndAlso Not Bool(dia_.Rows(0), "FaltaSegDia") Then Return 2
                Dim total = dia_.Rows.Cast(Of DataRow).Sum(Function(r) Int(r, "Tempo"))
                If Tempos > 0 AndAlso dia_.Rows.Cast(Of DataRow).All(Function(r) Int(r, "Tempo") > 0) AndAlso total + Tempos <= 7 Then Return 1
            ElseIf Horas > 0 OrElse MeioDia Then
                If dia_.Rows.Cast(Of DataRow).All(Function(r) Dec(r, "Horas") > 0 OrElse Bool(r, "MeioDia")) Then Return 1
            End If
            ' Anything else, including a whole-day request on a day that already has a record, is
            ' taken.
            Return 4
        End Function

        ''' <summary>The days between two dates on which the person already has an absence record.</summary>
        Public Function VerificaJaExistemFaltasMarcadas(PKPessoal As Integer, DataInicio As Date, DataFim As Date) As List(Of Date)
            ' One Date per day, however many records fall on it, ascending.
            Return Q("SELECT DISTINCT DATE(Data_Falta) FROM FaltasFuncionario WHERE Id_Funcionario = @p AND DATE(Data_Falta) BETWEEN @i AND @f ORDER BY 1",
                     P("@p", PKPessoal), P("@i", DataInicio.Date), P("@f", DataFim.Date)).Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToList
        End Function

        ''' <summary>
        ''' The last day of an absence of NumDias days from DataInicio: working days for working-day
        ''' types (weekends and holidays skipped), calendar days otherwise.
        ''' </summary>
        Public Function DaDataFimMarcacaoFaltas(DataInicio As Date, NumDias As Integer, IDFalta As Integer, CalendarioAnoLectivo As Boolean) As Date
            ' A NumDias of 1 or less returns the start day. Calendar types add NumDias - 1, so 3
            ' days from a Monday ends on Wednesday.
            If NumDias <= 1 Then Return DataInicio.Date
            If Not FaltaDeDiasUteis(IDFalta) Then Return DataInicio.Date.AddDays(NumDias - 1)
            Dim d = DataInicio.Date
            Dim contados = 0
            Do
                ' The start day counts only if it is a working day. From a Friday, 3 working days
                ' with no holidays are Friday, Monday and Tuesday, giving Tuesday. Starting on a
                ' Saturday, counting begins on Monday.
                If d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday AndAlso Not VerificaDataEFeriado(d) Then contados += 1
                If contados = NumDias Then Return d
                d = d.AddDays(1)
            Loop
        End Function

        Public Function FaltaDeDiasUteis(IDFalta As Integer) As Boolean
            ' An unknown type or a NULL setting gives False, which means calendar days.
            ' GravaFaltaDescontaVencimento can change this setting.
            Return CBool(If(Um("SELECT DiasUteis FROM Faltas WHERE Pk_Falta = @f", P("@f", IDFalta)), False))
        End Function

        Public Function VerificaDataEFeriado(Dia As Date) As Boolean
            ' A holiday is a Feriados row with exactly that date.
            Return CInt(Um("SELECT COUNT(*) FROM Feriados WHERE DataFeriado = @d", P("@d", Dia.Date))) > 0
        End Function

        ''' <summary>How many other records of idFaltaFuncionario's group are still without a ruling.</summary>
        Public Function DaTotalFaltasComGrupoRegistoSemDataDeferimento(idFaltaFuncionario As Integer) As Integer
            ' The given record is excluded. A record whose Grupo is NULL matches nothing, since
            ' NULL = NULL is not true, so the result is 0.
            Return CInt(Um("SELECT COUNT(*) FROM FaltasFuncionario f JOIN FaltasFuncionario g ON g.PK_FaltaFuncionario = @id " &
                           "WHERE f.Id_Funcionario = g.Id_Funcionario AND f.Grupo = g.Grupo AND f.PK_FaltaFuncionario <> g.PK_FaltaFuncionario AND f.DataDeferido IS NULL",
                           P("@id", idFaltaFuncionario)))
        End Function

        ''' <summary>One ruling for every record listed: granted or refused, or sent back for rectification.</summary>
        Public Sub DespachaListaFaltas(ListaIDFaltasFunc As List(Of Integer), Deferido As Boolean, Observacoes As String, RectificarFaltas As Boolean, LogUtilizadorIP As String)
            ' Every listed record gets today's ruling date, even when it is sent back for
            ' rectification, and Deferido is stored false in that case. The observations go to
            ' InformServicos, which GetObservacoesDespachoFaltaRetificar reads back. A later
            ' GravaFaltasNormal clears this date for a rectified record.
            For Each id In ListaIDFaltasFunc
                X("UPDATE FaltasFuncionario SET Deferido = @d, DataDeferido = CURDATE(), InformServicos = @o, RectificarRegistoFalta = @r, Log = @log WHERE PK_FaltaFuncionario = @id",
                  P("@d", Deferido AndAlso Not RectificarFaltas), P("@o", Observacoes), P("@r", RectificarFaltas), P("@log", Left(LogUtilizadorIP, 255)), P("@id", id))
                Regista(0, id, If(RectificarFaltas, "Rectificar", If(Deferido, "Deferida", "Indeferida")), LogUtilizadorIP)
            Next
        End Sub

        ''' <summary>Marks (or clears) the records as deducted from a salary.</summary>
        Public Sub MarcaDescontouVencimento(ListaIDFaltasFunc As List(Of Integer), Descontou As Boolean, LogUtilizadorIP As String)
            ' Each record is updated and logged on its own. An empty list does nothing.
            For Each id In ListaIDFaltasFunc
                X("UPDATE FaltasFuncionario SET DescontouVencimento = @v, Log = @log WHERE PK_FaltaFuncionario = @id", P("@v", Descontou), P("@log", Left(LogUtilizadorIP, 255)), P("@id", id))
                Regista(0, id, If(Descontou, "Descontou no vencimento", "Não descontou no vencimento"), LogUtilizadorIP)
            Next
        End Sub

        ''' <summary>Deletes one record of the person; it is kept in FaltasApagadas.</summary>
        Public Sub ApagaFaltaFuncionario(PKPessoal As Integer, idFaltaFuncionario As Integer, LogUtilizadorIP As String)
            ' The archive and the record delete are limited to a record owned by PKPessoal. The
            ' archive runs first, while the row still exists.
            X("INSERT INTO FaltasApagadas (Fk_Funcionario, Fk_Falta, DataFalta, Tempos, Horas, Motivo, DataApagada, Log) " &
              "SELECT Id_Funcionario, Id_Falta, Data_Falta, Tempo, Horas, Motivo, NOW(), @log FROM FaltasFuncionario WHERE PK_FaltaFuncionario = @id AND Id_Funcionario = @p",
              P("@id", idFaltaFuncionario), P("@p", PKPessoal), P("@log", Left("Falta apagada - " & LogUtilizadorIP, 255)))
            ' Child rows of the record are deleted before the record itself.
            X("DELETE FROM JustificacoesWeb WHERE Id_FaltaFuncionario = @id", P("@id", idFaltaFuncionario))
            X("DELETE FROM JustificacaoFalta WHERE Fk_FaltaFuncionario = @id", P("@id", idFaltaFuncionario))
            X("DELETE FROM FaltasFuncionario WHERE PK_FaltaFuncionario = @id AND Id_Funcionario = @p", P("@id", idFaltaFuncionario), P("@p", PKPessoal))
            Regista(0, idFaltaFuncionario, "Falta apagada", LogUtilizadorIP)
        End Sub

        ''' <summary>Saves the written justification of a record (one per record).</summary>
        Public Sub SaveJustificacaoFalta(dto As DTOJustificacaoFalta, LogUtilizadorIP As String)
            ' Delete then insert keeps one justification per record, with a new key each time.
            ' Attachments with key 0 are added. Attachments already stored are neither changed nor
            ' removed here.
            X("DELETE FROM JustificacaoFalta WHERE Fk_FaltaFuncionario = @f", P("@f", dto._FKFaltaFuncionario))
            X("INSERT INTO JustificacaoFalta (Fk_FaltaFuncionario, Justificacao) VALUES (@f, @j)", P("@f", dto._FKFaltaFuncionario), P("@j", dto._Justificacao))
            For Each a In dto._ListaAnexos
                If a._PKAnexo = 0 Then
                    X("INSERT INTO AnexoFalta (Fk_FaltaFuncionario, NomeAnexo, DescricaoAnexo, Anexo) VALUES (@f, @n, @d, @a)",
                      P("@f", dto._FKFaltaFuncionario), P("@n", a._NomeAnexo), P("@d", a._DescricaoAnexo), P("@a", a._Anexo))
                End If
            Next
            Regista(0, dto._FKFaltaFuncionario, "Justificação gravada", LogUtilizadorIP)
        End Sub

        Public Function GetJustificacaoFalta(idFaltaFuncionario As Integer) As DTOJustificacaoFalta
            ' Always returns a DTO. With no justification row, _PKJustificacaoFalta stays unset
            ' and only the attachments found are listed.
            Dim dto As New DTOJustificacaoFalta With {._FKFaltaFuncionario = idFaltaFuncionario}
            Dim t = Q("SELECT PK_JustificacaoFalta, Justificacao FROM JustificacaoFalta WHERE Fk_FaltaFuncionario = @f", P("@f", idFaltaFuncionario))
            If t.Rows.Count > 0 Then
                dto._PKJustificacaoFalta = Int(t.Rows(0), "PK_JustificacaoFalta")
                dto._Justificacao = Txt(t.Rows(0), "Justificacao")
            End If
            For Each r As DataRow In Q("SELECT * FROM AnexoFalta WHERE Fk_FaltaFuncionario = @f", P("@f", idFaltaFuncionario)).Rows
                ' A NULL attachment body becomes Nothing instead of an empty array.
                dto._ListaAnexos.Add(New DTOAnexoFalta(Int(r, "PK_AnexoFalta"), Txt(r, "NomeAnexo"), Txt(r, "DescricaoAnexo"), If(IsDBNull(r("Anexo")), Nothing, CType(r("Anexo"), Byte()))))
            Next
            Return dto
        End Function

        ''' <summary>The observations of the ruling that sent a record back for rectification.</summary>
        Public Function GetObservacoesDespachoFaltaRetificar(idFaltaFuncionario As Integer) As String
            ' Returns "" when the record is not flagged for rectification or does not exist.
            Return CStr(If(Um("SELECT InformServicos FROM FaltasFuncionario WHERE PK_FaltaFuncionario = @f AND RectificarRegistoFalta = 1", P("@f", idFaltaFuncionario)), ""))
        End Function
#End Region

#Region "Rulings and classification"
        ''' <summary>The records without a ruling between two dates, of teachers (Docente "S") or of the other staff ("N").</summary>
        Public Function GetFaltasFuncionarioPorDespachar(DataInicio As Date, DataFim As Date, Docente As String) As List(Of DTORegistoFaltasFuncionario)
            ' "Without a ruling" means DataDeferido is NULL. The staff join is an inner join here,
            ' so records of people without a staff row are left out, and a NULL Docente counts as
            ' 'N'.
            Return Q(SqlRegistos.Replace("NULL AS PK_ComunicacaoFalta", "f.Fk_ComunicacaoFalta AS PK_ComunicacaoFalta, IFNULL(p.Docente, 'N') AS Docente") &
                     "JOIN Pessoal p ON p.PK_Pessoal = f.Id_Funcionario WHERE f.DataDeferido IS NULL AND DATE(f.Data_Falta) BETWEEN @i AND @f AND IFNULL(p.Docente, 'N') = @d ORDER BY f.Data_Falta",
                     P("@i", DataInicio.Date), P("@f", DataFim.Date), P("@d", Docente)).Rows.Cast(Of DataRow).Select(Function(r) Linha(r)).ToList
        End Function

        ''' <summary>The ruling on one record: granted, refused or to rectify, with observations.</summary>
        Public Sub SaveDespachoFalta(idFaltaFuncionario As Integer, Deferido As Boolean, Indeferido As Boolean, Rectificar As Boolean, Observacoes As String, LogUtilizadorIP As String)
            ' Indeferido wins over Deferido: both true gives a refusal. Rectificar is passed
            ' through unchanged.
            DespachaListaFaltas(New List(Of Integer) From {idFaltaFuncionario}, Deferido AndAlso Not Indeferido, Observacoes, Rectificar, LogUtilizadorIP)
        End Sub

        ''' <summary>The classifications of teachers' absences (key, order, initials, description).</summary>
        Public Function GetDataTableClassificaoFaltas() As DataTable
            ' The rows come sorted by Ordem.
            Return Q("SELECT PK_ClassificacaoFalta, Ordem, Sigla, Descricao FROM ClassificacaoFalta ORDER BY Ordem")
        End Function

        Public Function GetNomeClassificacaoFalta(idClassificacao As Integer) As String
            ' Returns "" for an unknown classification.
            Return CStr(If(Um("SELECT Descricao FROM ClassificacaoFalta WHERE PK_ClassificacaoFalta = @c", P("@c", idClassificacao)), ""))
        End Function

        ''' <summary>The absence type a classification registers (0 when it names none).</summary>
        Public Function GetIDFaltaPelaClassificaoFalta(idClassificacao As Integer) As Integer
            ' A NULL Fk_Falta or an unknown classification gives 0.
            Return CInt(If(Um("SELECT Fk_Falta FROM ClassificacaoFalta WHERE PK_ClassificacaoFalta = @c", P("@c", idClassificacao)), 0))
        End Function

        ''' <summary>The notice an absence record came from, or Nothing.</summary>
        Public Function GetComunicaoFalta(idFaltaFuncionario As Integer) As DTOComunicacaoFaltas
            ' Nothing when the record does not exist or has no notice. Otherwise the result comes
            ' from LeDadosComunicacaoFaltas, which can itself return Nothing.
            Dim c = Um("SELECT Fk_ComunicacaoFalta FROM FaltasFuncionario WHERE PK_FaltaFuncionario = @f", P("@f", idFaltaFuncionario))
            Return If(c Is Nothing, Nothing, LeDadosComunicacaoFaltas(CInt(c)))
        End Function

        ''' <summary>
        ''' Teachers' notices between two dates not classified yet, with their record and lessons;
        ''' with a cycle director (PKPessoalDirCiclo) only of the teachers they manage.
        ''' </summary>
        Public Function GetListaFaltasPorClassificar(DataInicio As Date, DataFim As Date, PKPessoalDirCiclo As Integer) As List(Of DTOFaltasPorClassificar)
            ' "Not classified" means Fk_ClassificacaoFalta is NULL. A PKPessoalDirCiclo of 0 lists
            ' every teacher.
            Dim lista As New List(Of DTOFaltasPorClassificar)
            For Each r As DataRow In Q("SELECT c.*, p.Nome AS NomePessoal, p.Numproc FROM ComunicacaoFalta c JOIN Pessoal p ON p.PK_Pessoal = c.Fk_Funcionario " &
                                       "WHERE p.Docente = 'S' AND c.Fk_ClassificacaoFalta IS NULL AND DATE(c.DiaFalta) BETWEEN @i AND @f AND (@d = 0 OR p.Fk_PessoalGestor = @d) ORDER BY c.DiaFalta",
                                       P("@i", DataInicio.Date), P("@f", DataFim.Date), P("@d", PKPessoalDirCiclo)).Rows
                Dim pk = Int(r, "PK_ComunicacaoFalta")
                Dim dto As New DTOFaltasPorClassificar With {._FKPessoal = Int(r, "Fk_Funcionario"), ._NomeFuncionario = Txt(r, "NomePessoal"), ._NumeroProcesso = Int(r, "Numproc"),
                                                             ._FKComunicacaoFalta = pk, ._dtoComunicacaoFalta = Comunicacao(r),
                                                             ._ldtoComunicacaoFaltaDisciplinas = GetComunicacaoFaltasDisciplina_PelaComunicacao(pk)}
                ' Several queries run per notice. When the notice has several records, only the
                ' first row returned becomes the DTO's record.
                Dim reg = Q(SqlRegistos.Replace("NULL AS PK_ComunicacaoFalta", "f.Fk_ComunicacaoFalta AS PK_ComunicacaoFalta") & "WHERE f.Fk_ComunicacaoFalta = @c", P("@c", pk))
                If reg.Rows.Count > 0 Then
                    dto._dtoFaltaFuncionario = Linha(reg.Rows(0))
                    dto._FKFaltaFuncionario = dto._dtoFaltaFuncionario.PK_FaltaFuncionario
                End If
                lista.Add(dto)
            Next
            Return lista
        End Function

        ''' <summary>
        ''' Classifies a teacher's notice: the notice keeps the classification and the record of the
        ''' absence (created when missing) gets the type, day, periods, reason and medical data.
        ''' </summary>
        Public Sub SaveClassificacaoRegistoFalta(FKPessoal As Integer, idFaltaFuncionario As Integer, idComunicacaoFalta As Integer, idClassificacao As Integer, IDFalta As Integer,
                                                 DataFalta As Date, Tempos As Integer, Motivo As String, IDConvencao As Integer, NumConvencao As String, CedulaMedico As String,
                                                 CentroSaudeCodigo As String, CentroSaudeDescricao As String, LogUtilizadorIP As String)
            ' The notice is classified first. A type of 0 is stored as NULL.
            If idComunicacaoFalta <> 0 Then
                X("UPDATE ComunicacaoFalta SET Fk_ClassificacaoFalta = @c, Fk_Falta = @f, Log = @log WHERE PK_ComunicacaoFalta = @pk",
                  P("@c", idClassificacao), P("@f", If(IDFalta = 0, Nothing, CObj(IDFalta))), P("@log", Left(LogUtilizadorIP, 255)), P("@pk", idComunicacaoFalta))
            End If
            ' The record joins the record group of its notice's days, or a new group when there is
            ' no notice.
            Dim grupo = If(idComunicacaoFalta <> 0, DaGrupoRegistoFaltasPelaComunicacao(idComunicacaoFalta), DaUltimoGrupoRegistoFalta() + 1)
            ' Passing idFaltaFuncionario 0 creates the record. The empty ruling date also empties
            ' DataDeferido of an existing record through the UPDATE in GravaFaltasNormal. Half
            ' day, hours and second absence are reset to their defaults.
            Dim id = GravaFaltasNormal(idFaltaFuncionario, FKPessoal, DataFalta.ToString("dd-MM-yyyy"), Tempos, IDFalta, False, IDConvencao, NumConvencao, CedulaMedico, False, 0, "",
                                       Motivo, idComunicacaoFalta, grupo, False, CentroSaudeCodigo, CentroSaudeDescricao, LogUtilizadorIP, False)
            ' Written with the key returned above, so a record created just now is also
            ' classified.
            X("UPDATE FaltasFuncionario SET Fk_ClassificacaoFalta = @c WHERE PK_FaltaFuncionario = @id", P("@c", idClassificacao), P("@id", id))
        End Sub
#End Region

#Region "Absence types"
        ''' <summary>The keys of the absence types with these code letters (Fnn).</summary>
        Public Function DaIDFaltaPelaLetra(Letras As List(Of String)) As List(Of Integer)
            ' Codes with no matching type are skipped, so the list can be shorter than Letras.
            ' Order is kept.
            Dim lista As New List(Of Integer)
            For Each l In Letras
                Dim id = DaIDFaltaPelaLetra(l)
                If id <> 0 Then lista.Add(id)
            Next
            Return lista
        End Function

        Public Function DaIDFaltaPelaLetra(Letra As String) As Integer
            ' The code is trimmed before matching. 0 when no type has it.
            Return CInt(If(Um("SELECT Pk_Falta FROM Faltas WHERE Letra = @l", P("@l", Trim(Letra))), 0))
        End Function

        ''' <summary>The number of an absence type's code (12 for F12).</summary>
        Public Function DaLetraFaltaNumeroPeloID(IDFalta As Integer) As Integer
            ' Mid from position 2 drops the first character: "F12" gives 12. An unknown type or a
            ' non-numeric rest gives 0.
            Dim letra = CStr(If(Um("SELECT Letra FROM Faltas WHERE Pk_Falta = @f", P("@f", IDFalta)), ""))
            Dim n As Integer
            Integer.TryParse(Mid(letra, 2), n)
            Return n
        End Function

        Public Function GetDadosFalta(Letra As String) As DTOFaltas
            ' Matches Letra exactly, without trimming, and returns Nothing when no type has it.
            Dim t = Q("SELECT * FROM Faltas WHERE Letra = @l", P("@l", Letra))
            If t.Rows.Count = 0 Then Return Nothing
            Return New DTOFaltas With {.PK_Falta = Int(t.Rows(0), "Pk_Falta"), .Letra = Txt(t.Rows(0), "Letra"), .Descricao = Txt(t.Rows(0), "Descr"), .Cod_ME = Int(t.Rows(0), "CodME")}
        End Function

        ''' <summary>Which service-time counts the absence type reduces (none when it has no row).</summary>
        Public Function VerificaTipoDescontoFalta(IDFalta As Integer) As DTOFaltaDescontoTempoServ
            ' Loads the DAL row by its Fk_Falta column. When it reports IsNew, every flag is False
            ' with key 0.
            Dim r As New InovarDal.DALPESSOAL.FaltasDescontaTempoServico(InovarDal.DALPESSOAL.FaltasDescontaTempoServico.Columns.Fk_Falta, IDFalta)
            If r.IsNew Then Return New DTOFaltaDescontoTempoServ(0, IDFalta, False, False, False, False, False, False, False)
            Return New DTOFaltaDescontoTempoServ(r.Pk_FaltaDescontaTempoServico, IDFalta, r.Antig30Mais, r.AntigTotal, r.Prog30Mais, r.ProgTotal, r.Conc30Mais, r.ConcTotal, r.AposentTotal)
        End Function

        ''' <summary>The absence types of the records between two dates.</summary>
        Public Function GetListaFaltasEntreDatas(DataInicio As Date, DataFim As Date) As List(Of DTOFaltas)
            ' Each type used by any record in the range, listed once, by key.
            Return Tipos("SELECT DISTINCT t.* FROM Faltas t JOIN FaltasFuncionario f ON f.Id_Falta = t.Pk_Falta WHERE DATE(f.Data_Falta) BETWEEN @i AND @f ORDER BY t.Pk_Falta",
                         P("@i", DataInicio.Date), P("@f", DataFim.Date))
        End Function

        ''' <summary>
        ''' The absence types of the month's records of teachers (Docente) or of the other staff.
        ''' FKEscola is not applied: the staff record holds no school of service yet.
        ''' </summary>
        Public Function GetListaFaltasDoMes(AnoCivil As Integer, Mes As Integer, Docente As Boolean, FKEscola As Integer) As List(Of DTOFaltas)
            ' The comparison (IFNULL(p.Docente, 'N') = 'S') = @d matches a true or false
            ' parameter, so Docente False lists the types of everyone who is not 'S'.
            Return Tipos("SELECT DISTINCT t.* FROM Faltas t JOIN FaltasFuncionario f ON f.Id_Falta = t.Pk_Falta JOIN Pessoal p ON p.PK_Pessoal = f.Id_Funcionario " &
                         "WHERE YEAR(f.Data_Falta) = @a AND MONTH(f.Data_Falta) = @m AND (IFNULL(p.Docente, 'N') = 'S') = @d ORDER BY t.CodME, t.Pk_Falta",
                         P("@a", AnoCivil), P("@m", Mes), P("@d", Docente))
        End Function

        ''' <summary>The ministry codes of the holiday absence types (F56, F55, F94, F51, F52).</summary>
        Public Function GetListaFaltasFerias() As List(Of Integer)
            ' Types without a CodME are left out. The query sets no order.
            Return Q("SELECT CodME FROM Faltas WHERE Letra IN ('F56', 'F55', 'F94', 'F51', 'F52') AND CodME IS NOT NULL").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        End Function

        Private Function Tipos(texto As String, ParamArray ps As MySqlParameter()) As List(Of DTOFaltas)
            ' Shared by the listings above. The last constructor argument is always Nothing.
            Return Q(texto, ps).Rows.Cast(Of DataRow).Select(Function(r) New DTOFaltas(Int(r, "Pk_Falta"), Txt(r, "Letra"), Txt(r, "Descr"), Int(r, "CodME"), Nothing)).ToList
        End Function

        ''' <summary>Every notice between two dates, for the Excel listing: day, person, periods/hours, reason, authorisation and record.</summary>
        Public Function GetListagemComunicacaoFaltasCSJB(DataInicio As Date, DataFim As Date) As DataTable
            ' One row per notice and linked record. A pending or NULL authorisation shows "--",
            ' and a notice without a record shows an empty Falta.
            Return Q("SELECT DATE_FORMAT(c.DiaFalta, '%d-%m-%Y') AS Dia, p.Numproc AS Processo, p.Nome, IFNULL(c.Tempos, 0) AS Tempos, IFNULL(c.Horas, 0) AS Horas, " &
                     "IF(IFNULL(c.MeioDia, 0) = 1, 'Sim', 'Não') AS MeioDia, IFNULL(c.Observacoes, '') AS Motivo, " &
                     "CASE c.Autorizacao WHEN 'A' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '--' END AS Autorizada, IFNULL(CONCAT(t.Letra, ' - ', t.Descr), '') AS Falta " &
                     "FROM ComunicacaoFalta c JOIN Pessoal p ON p.PK_Pessoal = c.Fk_Funcionario LEFT JOIN FaltasFuncionario f ON f.Fk_ComunicacaoFalta = c.PK_ComunicacaoFalta " &
                     "LEFT JOIN Faltas t ON t.Pk_Falta = f.Id_Falta WHERE DATE(c.DiaFalta) BETWEEN @i AND @f ORDER BY c.DiaFalta, p.Nome",
                     P("@i", DataInicio.Date), P("@f", DataFim.Date))
        End Function

        ''' <summary>Whether the type needs a sick note (medical convention, note number, doctor).</summary>
        Public Function FaltaComConvencaoMedica(IDFalta As Integer) As Boolean
            ' An unknown type or a NULL setting gives False.
            Return CBool(If(Um("SELECT ComConvencaoMedica FROM Faltas WHERE Pk_Falta = @f", P("@f", IDFalta)), False))
        End Function

        ''' <summary>The keys of the types not offered to teachers (Docente) or to non-teaching staff.</summary>
        Public Function GetListFaltasNaoMostra(Optional Docente As Boolean = True) As List(Of Integer)
            ' The column name is picked from two fixed texts by the Boolean, not taken from input.
            Return Q("SELECT Pk_Falta FROM Faltas WHERE " & If(Docente, "NaoMostraDocente", "NaoMostraNaoDocente") & " = 1").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        End Function

        ''' <summary>A teacher misses at most the 7 lesson periods (T1..T7) of a day.</summary>
        Public Function CheckTemposValidadosParaFalta(Tempos As Integer, IDFalta As Integer, PKPessoal As Integer, AnoLectivo As Integer) As Boolean
            ' Only the range 0 to 7 inclusive is checked: 8 gives False.
            Return Tempos >= 0 AndAlso Tempos <= 7
        End Function

        Public Function DaNumeroConvencaoMedica(IDConvencao As Integer) As String
            ' Returns "" for an unknown convention.
            Return CStr(If(Um("SELECT NumConvencao FROM ConvencoesMedicos WHERE PK_Convencao = @c", P("@c", IDConvencao)), ""))
        End Function

        ''' <summary>A convention of the national health service needs the health centre's code and name.</summary>
        Public Function CheckCentroSaudeValidoPelaConvencao(IDConvencao As Integer, CodigoCS As String, DescricaoCS As String) As Boolean
            ' A convention that does not require a health centre, or an unknown one, gives True.
            ' Otherwise both the trimmed code and the trimmed name must be non-empty.
            If Not CBool(If(Um("SELECT ExigeCentroSaude FROM ConvencoesMedicos WHERE PK_Convencao = @c", P("@c", IDConvencao)), False)) Then Return True
            Return Trim(CodigoCS) <> "" AndAlso Trim(DescricaoCS) <> ""
        End Function

        Public Function DaUltimoCodigoFalta() As Integer
            ' The highest number after each code's first character. Codes without a number count
            ' as 0, so F12, F7 and FX give 12, and an empty table gives 0.
            Return Q("SELECT Letra FROM Faltas").Rows.Cast(Of DataRow).Select(Function(r) If(Integer.TryParse(Mid(Txt(r, "Letra"), 2), Nothing), CInt(Mid(Txt(r, "Letra"), 2)), 0)).DefaultIfEmpty(0).Max
        End Function

        ''' <summary>True when another type (not IDFalta) already has this description.</summary>
        Public Function VerificaJaExisteDescricaoFalta(IDFalta As Integer, Descricao As String) As Boolean
            ' The description is trimmed. Passing 0 for a new type compares against every type.
            Return CInt(Um("SELECT COUNT(*) FROM Faltas WHERE Descr = @d AND Pk_Falta <> @f", P("@d", Trim(Descricao)), P("@f", IDFalta))) > 0
        End Function

        ''' <summary>True when another type (not IDFalta) already has this code.</summary>
        Public Function VerificaJaExisteLetraFalta(IDFalta As Integer, Codigo As String) As Boolean
            ' Same check for the code, trimmed.
            Return CInt(Um("SELECT COUNT(*) FROM Faltas WHERE Letra = @l AND Pk_Falta <> @f", P("@l", Trim(Codigo)), P("@f", IDFalta))) > 0
        End Function

        ''' <summary>Saves which service-time counts an absence type reduces (one row a type).</summary>
        Public Sub GravaFaltaDescontoTempoServico(dto As DTOFaltaDescontoTempoServ, LogUtilizadorIP As String)
            ' The DAL object is opened by the DTO's key, every flag is copied onto it, and it is
            ' saved with the log text.
            Dim r As New InovarDal.DALPESSOAL.FaltasDescontaTempoServico(dto.PK_FaltaDescontaTempoServico)
            r.Fk_Falta = dto.FK_Falta
            r.Antig30Mais = dto.Antig_30Mais
            r.AntigTotal = dto.Antig_Total
            r.Prog30Mais = dto.Prog_30Mais
            r.ProgTotal = dto.Prog_Total
            r.Conc30Mais = dto.Conc_30Mais
            r.ConcTotal = dto.Conc_Total
            r.AposentTotal = dto.Apos_Total
            r.Save(LogUtilizadorIP)
        End Sub

        ''' <summary>Every absence type with what it deducts from pay (no row yet: nothing).</summary>
        Public Function DaListaFaltasDescontaVencimento(IDEscola As Integer) As List(Of DTOFaltasDescontaVencimento)
            Dim lista As New List(Of DTOFaltasDescontaVencimento)
            ' The deduction table is outer-joined, so every type appears. A type without a
            ' deduction row has key 0 and every flag False.
            For Each r As DataRow In Q("SELECT f.Pk_Falta, f.Letra, f.Descr, f.DiasUteis, v.* FROM Faltas f LEFT JOIN Faltas_Desconta_Vencimento v ON v.Fk_Falta = f.Pk_Falta ORDER BY f.Pk_Falta").Rows
                lista.Add(New DTOFaltasDescontaVencimento With {
                    .PK_FaltaDescontaVenc = Int(r, "Pk_FaltaDescontaVenc"), .FK_Falta = Int(r, "Pk_Falta"), .Cod_Falta = Txt(r, "Letra"), .Nome_Falta = Txt(r, "Descr"), ._FaltaDiasUteis = Bool(r, "DiasUteis"),
                    .RC_SubRefeicao = Bool(r, "Rc_SubRef"), .RC_Vencimento = Bool(r, "Rc_Vencimento"), .RC_Doenca = Bool(r, "Rc_Doenca"), .RC_Parentalidade = Bool(r, "Rc_Parentalidade"),
                    .RC_ParentalidadeTipoTaxa = Int(r, "Rc_ParentalidadeTipoTaxa"), .RC_Injustificada = Bool(r, "Rc_Injustificada"), .RC_CGA = Bool(r, "Rc_Cga"),
                    .RSS_SubRefeicao = Bool(r, "Rss_SubRef"), .RSS_Vencimento = Bool(r, "Rss_Vencimento"), .RSS_Doenca = Bool(r, "Rss_Doenca"), .RSS_Parentalidade = Bool(r, "Rss_Parentalidade"),
                    .RSS_ParentalidadeTipoTaxa = Int(r, "Rss_ParentalidadeTipoTaxa"), .RSS_Injustificada = Bool(r, "Rss_Injustificada"), .RSS_SS = Bool(r, "Rss_Ss")})
            Next
            Return lista
        End Function

        ''' <summary>Saves what an absence type deducts from pay; with GravaDiasUteis also whether it counts working days.</summary>
        Public Sub GravaFaltaDescontaVencimento(dto As DTOFaltasDescontaVencimento, LogUtilizadorIP As String, GravaDiasUteis As Boolean)
            ' The parameter names skip @f, which carries the type key. The same array serves the
            ' INSERT and the UPDATE.
            Dim ps = {P("@f", dto.FK_Falta), P("@a", dto.RC_SubRefeicao), P("@b", dto.RC_Vencimento), P("@c", dto.RC_Doenca), P("@d", dto.RC_Parentalidade), P("@e", dto.RC_ParentalidadeTipoTaxa),
                      P("@g", dto.RC_Injustificada), P("@h", dto.RC_CGA), P("@i", dto.RSS_SubRefeicao), P("@j", dto.RSS_Vencimento), P("@k", dto.RSS_Doenca), P("@l", dto.RSS_Parentalidade),
                      P("@m", dto.RSS_ParentalidadeTipoTaxa), P("@n", dto.RSS_Injustificada), P("@o", dto.RSS_SS)}
            ' One deduction row per type: it is inserted when missing, otherwise updated by
            ' Fk_Falta. After the insert, the new key is read back into the DTO.
            If CInt(Um("SELECT COUNT(*) FROM Faltas_Desconta_Vencimento WHERE Fk_Falta = @f", P("@f", dto.FK_Falta))) = 0 Then
                X("INSERT INTO Faltas_Desconta_Vencimento (Fk_Falta, Rc_SubRef, Rc_Vencimento, Rc_Doenca, Rc_Parentalidade, Rc_ParentalidadeTipoTaxa, Rc_Injustificada, Rc_Cga, " &
                  "Rss_SubRef, Rss_Vencimento, Rss_Doenca, Rss_Parentalidade, Rss_ParentalidadeTipoTaxa, Rss_Injustificada, Rss_Ss) VALUES (@f, @a, @b, @c, @d, @e, @g, @h, @i, @j, @k, @l, @m, @n, @o)", ps)
                dto.PK_FaltaDescontaVenc = CInt(Um("SELECT Pk_FaltaDescontaVenc FROM Faltas_Desconta_Vencimento WHERE Fk_Falta = @f", P("@f", dto.FK_Falta)))
            Else
                X("UPDATE Faltas_Desconta_Vencimento SET Rc_SubRef = @a, Rc_Vencimento = @b, Rc_Doenca = @c, Rc_Parentalidade = @d, Rc_ParentalidadeTipoTaxa = @e, Rc_Injustificada = @g, Rc_Cga = @h, " &
                  "Rss_SubRef = @i, Rss_Vencimento = @j, Rss_Doenca = @k, Rss_Parentalidade = @l, Rss_ParentalidadeTipoTaxa = @m, Rss_Injustificada = @n, Rss_Ss = @o WHERE Fk_Falta = @f", ps)
            End If
            ' Changing DiasUteis changes FaltaDeDiasUteis, and with it how GravaFaltasEntraDatas
            ' and DaDataFimMarcacaoFaltas count days.
            If GravaDiasUteis Then X("UPDATE Faltas SET DiasUteis = @u WHERE Pk_Falta = @f", P("@u", dto._FaltaDiasUteis), P("@f", dto.FK_Falta))
        End Sub
#End Region

#Region "E-mail"
        ''' <summary>
        ''' E-mails a notice to the addresses given (separated by ; or ,) through the school's SMTP
        ''' server: who, which days; ParaDespacho tells the dispatch users it awaits their ruling,
        ''' Retificar sends it back to the manager with ObservacoesRetificar, ApenasJustificacao
        ''' marks a justification of an absence already registered.
        ''' </summary>
        Public Sub EnviaEmailComunicacaoFaltas(PKPessoal As Integer, Datas As List(Of Date), EmailsPara As String, NomeEscola As String, ServidorSMTP As String,
                                               LoginSMTP As String, PasswordSMTP As String, PortaSMTP As String, SSL As Boolean, EmailEscola As String,
                                               LogUtilizadorIP As String, NomeAmigavel As String, ParaDespacho As Boolean, Retificar As Boolean,
                                               ObservacoesRetificar As String, ApenasJustificacao As Boolean, ResponderPara As String)
            ' The subject takes the first that applies: rectify, dispatch, justification,
            ' otherwise a plain notice. Only rectification sends observations.
            Dim assunto = If(Retificar, "Falta para retificar", If(ParaDespacho, "Falta para despacho", If(ApenasJustificacao, "Justificação de falta", "Comunicação de falta")))
            EnviaEmail(PKPessoal, Datas, EmailsPara, NomeEscola, ServidorSMTP, LoginSMTP, PasswordSMTP, PortaSMTP, SSL, EmailEscola, NomeAmigavel, assunto,
                       If(Retificar, ObservacoesRetificar, ""), ResponderPara)
        End Sub

        ''' <summary>Sends "assunto - person" with the days and observations to the addresses (separated by ; or ,).</summary>
        Friend Sub EnviaEmail(PKPessoal As Integer, Datas As List(Of Date), EmailsPara As String, NomeEscola As String, ServidorSMTP As String,
                              LoginSMTP As String, PasswordSMTP As String, PortaSMTP As String, SSL As Boolean, EmailEscola As String,
                              NomeAmigavel As String, Assunto As String, Observacoes As String, ResponderPara As String)
            ' Splits on ";" and ",", trims, and drops empty parts, so two addresses with a stray
            ' separator give two recipients. With no recipients, nothing is queried or sent.
            Dim destinos = If(EmailsPara, "").Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(e) e.Trim).Where(Function(e) e <> "").ToList
            If destinos.Count = 0 Then Exit Sub
            Dim pes = Q("SELECT Nome FROM Pessoal WHERE PK_Pessoal = @p", P("@p", PKPessoal))
            ' " - " is appended even when the person is not found, followed by an empty name.
            Assunto &= " - " & If(pes.Rows.Count > 0, Txt(pes.Rows(0), "Nome"), "")
            Dim corpo As New Text.StringBuilder
            corpo.AppendLine(NomeEscola)
            corpo.AppendLine()
            corpo.AppendLine(Assunto)
            ' The days follow the order of Datas, as dd-MM-yyyy joined by ", ".
            If Datas IsNot Nothing AndAlso Datas.Count > 0 Then corpo.AppendLine("Dia(s): " & String.Join(", ", Datas.Select(Function(d) d.ToString("dd-MM-yyyy"))))
            If Trim(Observacoes) <> "" Then corpo.AppendLine("Observações: " & Observacoes)
            ' Using disposes the message and the client once the send returns or fails.
            Using msg As New Net.Mail.MailMessage()
                ' The display name is NomeAmigavel, or the school name when that is blank.
                msg.From = New Net.Mail.MailAddress(EmailEscola, If(Trim(NomeAmigavel) <> "", NomeAmigavel, NomeEscola))
                For Each d In destinos
                    msg.To.Add(d)
                Next
                If Trim(ResponderPara) <> "" Then msg.ReplyToList.Add(ResponderPara)
                msg.Subject = Assunto
                msg.Body = corpo.ToString
                msg.BodyEncoding = Text.Encoding.UTF8
                Dim porta As Integer
                ' A port that is unreadable, zero or negative falls back to 25.
                Using cliente As New Net.Mail.SmtpClient With {.Port = If(Integer.TryParse(PortaSMTP, porta) AndAlso porta > 0, porta, 25), .EnableSsl = SSL}
                    ' A blank server leaves Host at SmtpClient's default, and blank login text
                    ' leaves Credentials unset.
                    If Trim(ServidorSMTP) <> "" Then cliente.Host = Trim(ServidorSMTP)
                    If Trim(LoginSMTP) <> "" Then cliente.Credentials = New Net.NetworkCredential(LoginSMTP, PasswordSMTP)
                    ' With the setting PastaEmails the message is written to that folder (.eml) instead of going to the server.
                    Dim pasta = Configuration.ConfigurationManager.AppSettings("PastaEmails")
                    If Not String.IsNullOrEmpty(pasta) Then
                        cliente.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
                        ' The folder is created when missing. A relative path resolves against the
                        ' process's current directory.
                        cliente.PickupDirectoryLocation = IO.Directory.CreateDirectory(IO.Path.GetFullPath(pasta)).FullName
                    End If
                    ' A failure while sending raises an exception to the caller, and nothing is
                    ' written to FaltasLog.
                    cliente.Send(msg)
                End Using
            End Using
        End Sub
#End Region

    End Class

End Namespace
