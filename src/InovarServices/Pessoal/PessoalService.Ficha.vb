Imports System.Globalization
Imports System.Reflection
Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The staff record: the one-to-one parts (identification, fiscal, professional, timetable, cessation,
    ''' family allowance, kit) are columns of the table Pessoal, named as the DTO properties (or as the data
    ''' layer names them); the lists are rows of their own tables keyed to the record by IDFuncionario.
    ''' Dates travel as dd-MM-yyyy text and are kept as DATETIME.
    ''' </summary>
    Partial Public Class PessoalService

#Region "Staff list and checks"

        ''' <summary>The staff, active (no cessation date, or one still to come) or inactive; Tipo 1 teachers, 2 non-teaching, other all.</summary>
        Public Function DaListaPessoal(Ativo As Boolean, Tipo As Integer) As List(Of DTOListaPessoal)
            ' Category filter: a @tipo outside 1 and 2 disables it, 1 keeps Docente 'S' and 2
            ' keeps 'N'. Active means no cessation date or one on or after the database server's
            ' current date. The same expression is returned as Ativo and compared with @ativo, so
            ' a cessation today still counts as active.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT PK_Pessoal, Numproc, Nome, Docente, NumContribuinte, NumeroIdentificacao, Email, _EmailInstitucional, " &
                "(Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE()) AS Ativo FROM Pessoal " &
                "WHERE (@tipo NOT IN (1, 2) OR Docente = IF(@tipo = 1, 'S', 'N')) " &
                "AND (Data_CessacaoFuncao IS NULL OR Data_CessacaoFuncao >= CURDATE()) = @ativo ORDER BY Nome",
                SQL.Parameter("tipo", Tipo), SQL.Parameter("ativo", Ativo))
            Dim Lista As New List(Of DTOListaPessoal)
            For Each r As DataRow In dt.Rows
                ' A NULL process number becomes the text "0"; the ID card number goes into
                ' Campo_Extra.
                Lista.Add(New DTOListaPessoal With {.PK_Pessoal = CInt(r("PK_Pessoal")), .NumProcesso = Texto(r("Numproc"), "0"),
                          .Nome = Texto(r("Nome")), .Docente = Texto(r("Docente")), .NIF_Funcionario = Texto(r("NumContribuinte")),
                          .Campo_Extra = Texto(r("NumeroIdentificacao")), .E_Mail = Texto(r("Email")),
                          ._EmailInstitucional = Texto(r("_EmailInstitucional")), ._FuncionarioAtivo = CBool(r("Ativo"))})
            Next
            Return Lista
        End Function

        ''' <summary>The highest process number in use, 0 when there is none.</summary>
        Public Function DaUltimoNumeroProcesso() As Integer
            ' COALESCE turns an empty table's NULL maximum into 0.
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(MAX(Numproc), 0) FROM Pessoal").Rows(0)(0))
        End Function

        ''' <summary>
        ''' True when another record (of the same category, when MesmoTipo) has this name; a namesake whose NIF
        ''' differs from a given NIF is another person and does not count.
        ''' </summary>
        Public Function VerificaNomeJaExiste(IDFuncionario As Integer, Nome As String, NIF As String, Tipo As String, MesmoTipo As Boolean) As Boolean
            ' Matches another record (PK_Pessoal <> @id) with the same trimmed name; with
            ' MesmoTipo, only Docente = Tipo counts. NIF rule: a blank NIF given makes every
            ' namesake count; otherwise only namesakes whose NIF is blank or equal count. For
            ' example, NIF 123 against a namesake with 456 gives False, and against one with no
            ' NIF gives True.
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT 1 FROM Pessoal WHERE PK_Pessoal <> @id AND TRIM(Nome) = TRIM(@nome) AND (NOT @mesmo OR Docente = @tipo) " &
                "AND (COALESCE(@nif, '') = '' OR COALESCE(NumContribuinte, '') IN ('', @nif)) LIMIT 1",
                SQL.Parameter("id", IDFuncionario), SQL.Parameter("nome", Nome), SQL.Parameter("mesmo", MesmoTipo),
                SQL.Parameter("tipo", Tipo), SQL.Parameter("nif", NIF)).Rows.Count > 0
        End Function

        ''' <summary>The records (other than this one; of the same category when MesmoTipo) that hold this ID number, as "Proc. N - Nome".</summary>
        Public Function VerificaBIJaExiste(IDFuncionario As Integer, NumeroIdentificacao As String, Docente As String, MesmoTipo As Boolean) As List(Of String)
            ' Both sides are trimmed before comparing; the list is empty when no other record
            ' holds the number.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal,
                "SELECT Numproc, Nome FROM Pessoal WHERE PK_Pessoal <> @id AND TRIM(NumeroIdentificacao) = TRIM(@num) AND (NOT @mesmo OR Docente = @doc) ORDER BY Numproc",
                SQL.Parameter("id", IDFuncionario), SQL.Parameter("num", NumeroIdentificacao), SQL.Parameter("mesmo", MesmoTipo), SQL.Parameter("doc", Docente))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) "Proc. " & Texto(r("Numproc")) & " - " & Texto(r("Nome"))).ToList()
        End Function

        ''' <summary>True when another record (of category Tipo when MesmoTipo) has this NIF.</summary>
        Public Function VerificaNIFJaExiste(IDFuncionario As Integer, NIF As String, Tipo As String, MesmoTipo As Boolean) As Boolean
            ' Both NIFs are trimmed; a record whose NumContribuinte is NULL never matches.
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT 1 FROM Pessoal WHERE PK_Pessoal <> @id AND TRIM(NumContribuinte) = TRIM(@nif) AND (NOT @mesmo OR Docente = @tipo) LIMIT 1",
                SQL.Parameter("id", IDFuncionario), SQL.Parameter("nif", CStr(NIF)), SQL.Parameter("mesmo", MesmoTipo), SQL.Parameter("tipo", Tipo)).Rows.Count > 0
        End Function

        ''' <summary>True when the program user with this key exists.</summary>
        Public Function CheckPkUtilizadorExiste(PKUtilizador As Integer) As Boolean
            ' Reads the users database, not the Pessoal one.
            Return SQL.Q(SQL.BdItem.Utilizadores, "SELECT 1 FROM Utilizador WHERE PK_Utilizador = @pk",
                         SQL.Parameter("pk", PKUtilizador)).Rows.Count > 0
        End Function

        ''' <summary>Switches the record's category (Docente "S"/"N") and notes who did it.</summary>
        Public Sub UpdateDocenteToNaoDocente_NaoDocenteToDocente(IDFuncionario As Integer, Docente As String, UtilizadorAlterou As String)
            ' Writes only the category and the name of who changed it.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Docente = @doc, UtilizadorAlterouDocente = @quem WHERE PK_Pessoal = @id",
                  SQL.Parameter("doc", Docente), SQL.Parameter("quem", UtilizadorAlterou), SQL.Parameter("id", IDFuncionario))
        End Sub

        ''' <summary>The program's users that no staff record is linked to yet: key, login and name.</summary>
        Public Function DaListaUtilizadoresSemFicha() As DataTable
            ' The linked user keys come from the Pessoal database and the users from another, so
            ' the exclusion is done in memory rather than by a join.
            Dim ligados = SQL.Q(SQL.BdItem.Pessoal, "SELECT DISTINCT Fk_TabelaUtilizadores FROM Pessoal WHERE Fk_TabelaUtilizadores > 0").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
            Dim dt = SQL.Q(SQL.BdItem.Utilizadores, "SELECT u.PK_Utilizador, u.Login, COALESCE(n.Nome, '') AS Nome FROM Utilizador u " &
                           "LEFT JOIN NomesUtilizadores n ON n.FK_Utilizador = u.PK_Utilizador ORDER BY u.Login")
            ' ToList first copies the rows to remove, because removing from dt.Rows while
            ' enumerating it would throw.
            For Each r In dt.Rows.Cast(Of DataRow).Where(Function(x) ligados.Contains(CInt(x("PK_Utilizador")))).ToList()
                dt.Rows.Remove(r)
            Next
            Return dt
        End Function

        ''' <summary>Links the staff record to a program user (Pessoal.Fk_TabelaUtilizadores).</summary>
        Public Sub AssociaUtilizador(IDFuncionario As Integer, PKUtilizador As Integer)
            ' Overwrites any previous link and does not check whether the user is already linked
            ' to another record.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET Fk_TabelaUtilizadores = @utilizador WHERE PK_Pessoal = @id",
                  SQL.Parameter("utilizador", PKUtilizador), SQL.Parameter("id", IDFuncionario))
        End Sub

        ''' <summary>The pay table of a professional category (-10: the teaching career): each step with its index, length in years and the pay of its index in the year's table (TabelaIndices), as the payroll reads it.</summary>
        Public Function DaTabelaEscaloes(IDCategoria As Integer) As List(Of DTOEscaloesPessoal)
            ' A category pays as teaching when it is -10 or when CategoriasProfissionais marks it
            ' Docente; that flag selects the pay table.
            Dim docente = IDCategoria = -10 OrElse SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM CategoriasProfissionais WHERE PK_Categoria = @categoria AND Docente", SQL.Parameter("categoria", IDCategoria)).Rows.Count > 0
            Dim vs As New VencimentosService
            ' Steps come ordered by index, with NULL years and index read as 0. Each step's pay is
            ' looked up for the current calendar year (Now.Year).
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_Escalao, Escalao, COALESCE(Anos, 0), COALESCE(Indice, 0) FROM Escaloes " &
                         "WHERE FK_CategoriaProfissional = @categoria ORDER BY Indice", SQL.Parameter("categoria", IDCategoria)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOEscaloesPessoal With {.FK_Escalao = CInt(r(0)), .Escalao = Texto(r(1)), .Anos = CInt(r(2)), .Indice = CInt(r(3)),
                                                                .Vencimento = vs.DaVencimentoBaseIndice(Now.Year, docente, CInt(r(3)))}).ToList()
        End Function

#End Region

#Region "Reading and saving the record"

        ''' <summary>The whole record of one staff member; blank parts for an unknown key.</summary>
        Public Function LeDadosFuncionarioIdentificacao(IDFuncionario As Integer, AnoCivil As Integer) As DTOLeFuncionario
            ' For an unknown key, the new DTO is returned as constructed, with none of its parts
            ' filled from a row.
            Dim dto As New DTOLeFuncionario
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", IDFuncionario))
            If dt.Rows.Count = 0 Then Return dto
            Dim r = dt.Rows(0)
            ' Each one-to-one part is filled from the same Pessoal row by matching property names
            ' to columns (see Le).
            Le(r, dto.DTO_DadosFuncIdentificacao) : Le(r, dto.DTO_DadosFuncFiscaisBancarios) : Le(r, dto.DTO_DadosFuncSitProfissional)
            Le(r, dto.DTO_DadosFuncActivProfissional) : Le(r, dto.DTO_DadosFuncCessacaoFuncoes) : Le(r, dto.DTO_DadosFuncSubFamiliar)
            Le(r, dto._DtoMaterialEscola) : Le(r, dto._DTOPessoalTempoServRecuperacao)
            ' The week-day meal-allowance part is always a new object, filled from the same row.
            ' Le skips nested objects, so this part needs its own call.
            dto.DTO_DadosFuncFiscaisBancarios.DTO_SubRefDiasSemana = New DTOPessoalDiasSemanaSubRef
            Le(r, dto.DTO_DadosFuncFiscaisBancarios.DTO_SubRefDiasSemana)
            ' These parts live in the Pessoal row itself, so their keys are the staff key;
            ' GravaPessoal removes these key names again before writing.
            dto._DtoMaterialEscola._FKPessoal = IDFuncionario
            dto.DTO_DadosFuncSubFamiliar.PK_PessoalSubsidioFamiliar = IDFuncionario
            ' The trainee-teacher periods are the only list loaded here, ordered by their key; the
            ' other lists are read by their own methods below.
            dto.DTO_DadosFuncSitProfissional._ProfessorEstagiario = LeLista(Of DTODadosFuncSitProfissional.DTODadosFuncSitPEstagiario)("PessoalProfEstagiario", "PK_PessoalProfEstagiario", "_PKPessoalProfEstagiario", IDFuncionario, "PK_PessoalProfEstagiario")
            Return dto
        End Function

        ''' <summary>
        ''' Saves the record: a new one (PK_Pessoal 0) is inserted, an existing one updated. Each list given is the
        ''' record's whole list: its rows are inserted (key 0) or updated and the record's other rows deleted; a list
        ''' passed as Nothing is left as it is. Returns the record's key.
        ''' </summary>
        Public Function GravaPessoal(Identificacao As DTODadosFuncIdentificacao, Habilitacoes As List(Of DTOHabilitacoesPessoal),
                                     Estagios As List(Of DTOEstagiosPessoal), SitProfissional As DTODadosFuncSitProfissional,
                                     Escaloes As List(Of DTOEscaloesPessoal), ActivProfissional As DTODadosFuncActivProfissional,
                                     Cargos As List(Of DTOPessoalCargos), FiscaisBancarios As DTODadosFuncFiscaisBancarios,
                                     Descontos As List(Of DTOPessoalDescontos), Cessacao As DTODadosFuncCessacaoFuncoes,
                                     TempoServico As List(Of DTOPessoalTempoServico), AccoesFormacao As List(Of DTOPessoalAccaoFormacao),
                                     Descendentes As List(Of DTOPessoalDescendentes), SubsidioFamiliar As DTOPessoalSubsidioFamiliar,
                                     MaterialEscola As DTOPessoalMaterialEscola, LogUtilizadorIP As String,
                                     AvalDesempenho As List(Of DTOPessoalAvalDesempenho), TempoServRecuperacao As DTOPessoalTempoServRecuperacao,
                                     AulasObservadas As List(Of DTOPessoalAvalDesempAulasObs)) As Integer
            ' Case-insensitive, so the removals below match whatever case the properties use.
            Dim valores As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            ' Merges the one-to-one parts into one set of column values; a property name repeated
            ' in two parts keeps the value of the later part in this list.
            For Each parte As Object In New Object() {Identificacao, FiscaisBancarios, If(FiscaisBancarios Is Nothing, Nothing, FiscaisBancarios.DTO_SubRefDiasSemana),
                                                      SitProfissional, ActivProfissional, Cessacao, SubsidioFamiliar, MaterialEscola, TempoServRecuperacao}
                If parte IsNot Nothing Then Junta(parte, valores)
            Next
            ' Drops the parts' own key properties so they are never written as Pessoal columns;
            ' Grava itself skips the staff key column.
            For Each k In {"PK_Pessoal", "_FKPessoal", "_PKPessoalMaterialEscola", "PK_PessoalDiasSemanaSubRef", "PK_PessoalTempoServRecuperacao", "PK_PessoalSubsidioFamiliar"}
                valores.Remove(k)
            Next
            ' A saved record keeps its user: the link has its own writers (AssociaUtilizador, the Ligação screen), and the record's tabs hand 0.
            If Identificacao.PK_Pessoal <> 0 Then valores.Remove("FK_TabelaUtilizadores")
            ' UltimaAlteracao receives the user/IP text on every save.
            valores("UltimaAlteracao") = LogUtilizadorIP
            ' Identificacao must not be Nothing: its key chooses insert (0) or update. The key
            ' returned is written back so the caller sees a new record's key.
            Dim id = Grava("Pessoal", "PK_Pessoal", Identificacao.PK_Pessoal, valores)
            Identificacao.PK_Pessoal = id
            ' Lists are saved after the record so that a new record's key exists for them;
            ' GravaLista writes each new row key back into its item.
            GravaLista("PessoalHabilitacoes", "Pk_PessoalHabilitacoes", "PK_PessoalHabilitacao", id, Habilitacoes)
            ' Sends only qualifications carrying attachment content with a key ≤ 0, after
            ' GravaLista has set their keys.
            For Each h In If(Habilitacoes, New List(Of DTOHabilitacoesPessoal)).Where(Function(x) x._Anexo IsNot Nothing AndAlso x._Anexo._Anexo IsNot Nothing AndAlso x._Anexo._PKAnexo <= 0)
                Call New ImagensService().GravaAnexoPessoalHabilitacao(h.PK_PessoalHabilitacao, id, h._Anexo)
            Next
            GravaLista("PessoalEstagio", "Pk_PessoalEstagio", "PK_PessoalEstagio", id, Estagios)
            ' The trainee list travels inside SitProfissional, so without it that list is left as
            ' it is.
            If SitProfissional IsNot Nothing Then GravaLista("PessoalProfEstagiario", "PK_PessoalProfEstagiario", "_PKPessoalProfEstagiario", id, SitProfissional._ProfessorEstagiario)
            GravaLista("PessoalEscaloes", "Pk_PessoalEscaloes", "PK_PessoalEscalao", id, Escaloes)
            GravaLista("PessoalCargos", "PK_PessoalCargo", "PK_PessoalCargo", id, Cargos)
            GravaLista("PessoalDescontos", "Pk_PessoalDescontos", "PK_PessoalDesconto", id, Descontos)
            GravaLista("PessoalTempoServico", "PK_PessoalTempoServico", "PK_PessoalTempoServico", id, TempoServico)
            GravaLista("RegBioAccaoFormacao", "Pk_RegBioAccaoFormacao", "PK_RegBioAccaoFormacao", id, AccoesFormacao)
            ' Hours and documents need the action's key, so they are saved after GravaLista has
            ' set it; a Nothing list saves none.
            For Each a In If(AccoesFormacao, New List(Of DTOPessoalAccaoFormacao))
                GravaHorasEDocumentosAccaoFormacao(a, id)
            Next
            GravaLista("PessoalDescendentes", "Pk_PessoalDescendentes", "PK_PessoalDescendentes", id, Descendentes)
            GravaLista("PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", "_PKPessoalAvalDesempenho", id, AvalDesempenho)
            ' Receives the evaluation list after its keys have been set, or Nothing when that list
            ' was not passed.
            PessoalServiceNew.GravaMobilizaEscalao(AvalDesempenho)
            GravaLista("PessoalAulasObservadas", "Pk_PessoalAulasObservada", "_PKPessoalAulaOBS", id, AulasObservadas)
            Return id
        End Function

        Public Function DaListaHabilitacoesPessoal(IDFuncionario As Integer) As List(Of DTOHabilitacoesPessoal)
            ' Ordered by completion date, then by key.
            Dim l = LeLista(Of DTOHabilitacoesPessoal)("PessoalHabilitacoes", "Pk_PessoalHabilitacoes", "PK_PessoalHabilitacao", IDFuncionario, "DataConclusao")
            ' Attachments are not read with the list; each item gets a new placeholder attachment
            ' object.
            l.ForEach(Sub(h) h._Anexo = New DTOHabilitacoesPessoal.DTOPessoalHabilitacaoAnexo(-1, "", Nothing))
            Return l
        End Function

        Public Function DaListaEstagiosPessoal(IDFuncionario As Integer) As List(Of DTOEstagiosPessoal)
            Return LeLista(Of DTOEstagiosPessoal)("PessoalEstagio", "Pk_PessoalEstagio", "PK_PessoalEstagio", IDFuncionario, "Conclusao")
        End Function

        ''' <summary>The steps the staff member went through, oldest change first (the category is the record's own).</summary>
        Public Function DaListaEscaloesPessoalExistente(IDFuncionario As Integer, FKCategoriaProfissional As Integer) As List(Of DTOEscaloesPessoal)
            ' Ordered by DataAlteracao, then by key; only the staff key filters the rows.
            Return LeLista(Of DTOEscaloesPessoal)("PessoalEscaloes", "Pk_PessoalEscaloes", "PK_PessoalEscalao", IDFuncionario, "DataAlteracao")
        End Function

        ''' <summary>The deductions of the staff member; only those still in force (no end date, or one to come) when SoEmVigor.</summary>
        Public Function DaListaPessoalDescontos(IDFuncionario As Integer, SoEmVigor As Boolean) As List(Of DTOPessoalDescontos)
            Dim l = LeLista(Of DTOPessoalDescontos)("PessoalDescontos", "Pk_PessoalDescontos", "PK_PessoalDesconto", IDFuncionario, "Pk_PessoalDescontos")
            ' A blank or unreadable end date keeps the deduction. One ending today still counts as
            ' in force, because only dates before today are removed.
            If SoEmVigor Then l.RemoveAll(Function(d) ParseData(d.Data_Limite).HasValue AndAlso ParseData(d.Data_Limite).Value < Date.Today)
            Return l
        End Function

        ''' <summary>The training actions, each with the hours it counts per step and its documents.</summary>
        Public Function DaListaPessoalAccaoFormacao(IDFuncionario As Integer) As List(Of DTOPessoalAccaoFormacao)
            Dim l = LeLista(Of DTOPessoalAccaoFormacao)("RegBioAccaoFormacao", "Pk_RegBioAccaoFormacao", "PK_RegBioAccaoFormacao", IDFuncionario, "Ano")
            For Each a In l
                ' Runs one query per action for its hours per step, ordered by step.
                a._ListaEscaloes = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_PessoalAcaoFormacaoHorasEscalao, Escalao, Horas FROM PessoalAcaoFormacaoHorasEscalao WHERE FK_RegBioAccaoFormacao = @a ORDER BY Escalao",
                                         SQL.Parameter("a", a.PK_RegBioAccaoFormacao)).Rows.Cast(Of DataRow).
                    Select(Function(r) New DTOPessoalAcaoFormHorasEscalao(CInt(r(0)), Texto(r(1)), CDbl(r(2)))).ToList()
                ' Documents come from the images database with their content; a non-binary value
                ' becomes Nothing through TryCast.
                a.Anexos_AccaoFormacao = SQL.Q(SQL.BdItem.Imagens, "SELECT PK_DocumentoPessoal, NomeFicheiro, Descricao, Documento FROM DocumentosPessoalAccaoFormacao WHERE FK_RegBioAccaoFormacao = @a",
                                               SQL.Parameter("a", a.PK_RegBioAccaoFormacao)).Rows.Cast(Of DataRow).
                    Select(Function(r) New DTODocumentoPessoalAccaoFormacao(CInt(r(0)), IDFuncionario, a.PK_RegBioAccaoFormacao, TryCast(r(3), Byte()), Texto(r(1)), Texto(r(2)))).ToList()
            Next
            Return l
        End Function

        ''' <summary>Saves a training action's hours per step (new or changed) and its new documents.</summary>
        Private Shared Sub GravaHorasEDocumentosAccaoFormacao(a As DTOPessoalAccaoFormacao, IDFuncionario As Integer)
            ' Each step row is inserted when its key is 0 and updated otherwise; the key returned
            ' is written back into the item.
            For Each e In If(a._ListaEscaloes, New List(Of DTOPessoalAcaoFormHorasEscalao))
                Dim v As New Dictionary(Of String, Object) From {{"FK_RegBioAccaoFormacao", a.PK_RegBioAccaoFormacao}, {"Escalao", e._Escalao}, {"Horas", e._Horas}}
                e._PKPessoalAcaoFormacaoHorasEscalao = Grava("PessoalAcaoFormacaoHorasEscalao", "PK_PessoalAcaoFormacaoHorasEscalao", e._PKPessoalAcaoFormacaoHorasEscalao, v)
            Next
            ' Only new documents (key 0) with content are inserted, and saved ones are not
            ' rewritten. LAST_INSERT_ID in the same command returns the new key.
            For Each d In If(a.Anexos_AccaoFormacao, New List(Of DTODocumentoPessoalAccaoFormacao)).Where(Function(x) x.PK_DocumentoPessoal = 0 AndAlso x.Documento_Anexo IsNot Nothing)
                d.PK_DocumentoPessoal = CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO DocumentosPessoalAccaoFormacao (FK_RegBioAccaoFormacao, FK_Pessoal, NomeFicheiro, Descricao, Documento) " &
                                                   "VALUES (@a, @p, @n, @d, @b); SELECT LAST_INSERT_ID();", SQL.Parameter("a", a.PK_RegBioAccaoFormacao), SQL.Parameter("p", IDFuncionario),
                                                   SQL.Parameter("n", d.Nome_Ficheiro), SQL.Parameter("d", d.Descricao_Ficheiro), SQL.Parameter("b", d.Documento_Anexo)).Rows(0)(0))
            Next
        End Sub

        Public Function DaListaPessoalDescendentes(IDFuncionario As Integer) As List(Of DTOPessoalDescendentes)
            ' Ordered by date of birth, then by key.
            Return LeLista(Of DTOPessoalDescendentes)("PessoalDescendentes", "Pk_PessoalDescendentes", "PK_PessoalDescendentes", IDFuncionario, "Data_Nascimento")
        End Function

#End Region

#Region "Rows and DTOs"

        ''' <summary>DTO properties whose column has the data layer's name, where the table has no column of the property's own name (PessoalTempoServico keeps FK_Vinculo and Vinculo apart).</summary>
        Private Shared ReadOnly NomesColunas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"NumProc", "Numproc"}, {"FK_EstadoCivil", "Id_EstadoCivil"}, {"DataEmissaoIdentificacao", "Data_Emi"},
            {"DataValidadeIdentificacao", "Data_Val"}, {"FK_CodigoPostal", "Id_CodPostal"}, {"FK_Distrito", "Distrito"},
            {"FK_Concelho", "Concelho"}, {"FK_Freguesia", "Freguesia"}, {"Telefone", "Telef"}, {"E_Mail", "Email"},
            {"_ExportarMunicipio", "ExportarParaMunicipio"}, {"_NumeroFuncMunicipio", "NumeroFuncionarioMunicipio"}, {"FK_Vinculo", "Vinculo"}}

        ''' <summary>
        ''' Holds the column types per table name, shared by every instance and kept for the life of
        ''' the process; Colunas fills it.
        ''' </summary>
        Private Shared ReadOnly TiposColunas As New Dictionary(Of String, Dictionary(Of String, Type))(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' A property keeps its own name when the table has that column. Otherwise NomesColunas
        ''' gives the data layer's name, e.g. E_Mail → Email. Failing both, the name comes back
        ''' unchanged and callers skip it as an unknown column.
        ''' </summary>
        Private Shared Function Coluna(Propriedade As String, Tem As Func(Of String, Boolean)) As String
            Dim c As String = Nothing
            Return If(Not Tem(Propriedade) AndAlso NomesColunas.TryGetValue(Propriedade, c), c, Propriedade)
        End Function

        ''' <summary>
        ''' Keeps only public, read-write, non-indexed instance properties of simple types, nullable
        ''' ones included. Lists and nested DTOs are left out, which is why the sub-objects are read
        ''' and saved by separate calls.
        ''' </summary>
        Private Shared Function Propriedades(t As Type) As IEnumerable(Of PropertyInfo)
            Return t.GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(
                Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso
                    Simples(If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)))
        End Function

        ''' <summary>
        ''' Enums are not primitive, so enum properties are not mapped; Integer, Double, Boolean and
        ''' the like are.
        ''' </summary>
        Private Shared Function Simples(t As Type) As Boolean
            Return t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Decimal)
        End Function

        ''' <summary>The columns of a table and their types, read once.</summary>
        Private Shared Function Colunas(Tabela As String) As Dictionary(Of String, Type)
            ' The lock lets concurrent callers share the cache; only the first call per table pays
            ' for the schema query.
            SyncLock TiposColunas
                If Not TiposColunas.ContainsKey(Tabela) Then
                    ' LIMIT 0 returns no rows, only the column names and types; the table name
                    ' sits in backticks in the SQL text.
                    Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM `" & Tabela & "` LIMIT 0")
                    TiposColunas(Tabela) = dt.Columns.Cast(Of DataColumn).ToDictionary(Function(c) c.ColumnName, Function(c) c.DataType, StringComparer.OrdinalIgnoreCase)
                End If
                Return TiposColunas(Tabela)
            End SyncLock
        End Function

        ''' <summary>
        ''' Copies every simple property into valores, overwriting any entry of the same name
        ''' already there.
        ''' </summary>
        Private Shared Sub Junta(dto As Object, valores As Dictionary(Of String, Object))
            For Each p In Propriedades(dto.GetType())
                valores(p.Name) = p.GetValue(dto)
            Next
        End Sub

        ''' <summary>Inserts (Chave 0) or updates one row from the values whose column the table has; returns the row's key.</summary>
        Private Shared Function Grava(Tabela As String, ColunaChave As String, Chave As Integer, valores As Dictionary(Of String, Object)) As Integer
            Dim cols = Colunas(Tabela)
            Dim nomes As New List(Of String), pars As New List(Of MySqlConnector.MySqlParameter)
            For Each kv In valores
                Dim c = Coluna(kv.Key, AddressOf cols.ContainsKey)
                ' Skips values with no column in the table, the key column (never written) and a
                ' column already filled, so each column receives one value.
                If Not cols.ContainsKey(c) OrElse String.Equals(c, ColunaChave, StringComparison.OrdinalIgnoreCase) OrElse nomes.Contains(c) Then Continue For
                Dim v As Object = kv.Value
                ' Date columns take text values through ParseData, so "05-03-2024" becomes 5 March
                ' 2024; blank or unreadable text is written as NULL.
                If cols(c) Is GetType(Date) AndAlso Not TypeOf v Is Date Then
                    Dim d = ParseData(If(v, "").ToString())
                    v = If(d.HasValue, CObj(d.Value), DBNull.Value)
                End If
                nomes.Add(c)
                ' Parameters are named p0, p1… in the same order as nomes, which both statements
                ' below rely on.
                pars.Add(SQL.Parameter("p" & pars.Count, v))
            Next
            ' Chave 0 inserts and returns LAST_INSERT_ID from the same command; any other key
            ' updates that row and returns the key as given.
            If Chave = 0 Then
                Dim sqlText = "INSERT INTO `" & Tabela & "` (" & String.Join(", ", nomes.Select(Function(n) "`" & n & "`")) & ") VALUES (" &
                              String.Join(", ", Enumerable.Range(0, nomes.Count).Select(Function(i) "@p" & i)) & "); SELECT LAST_INSERT_ID();"
                Return CInt(SQL.Q(SQL.BdItem.Pessoal, sqlText, pars.ToArray()).Rows(0)(0))
            End If
            pars.Add(SQL.Parameter("chave", Chave))
            SQL.X(SQL.BdItem.Pessoal, "UPDATE `" & Tabela & "` SET " & String.Join(", ", Enumerable.Range(0, nomes.Count).Select(Function(i) "`" & nomes(i) & "` = @p" & i)) &
                  " WHERE `" & ColunaChave & "` = @chave", pars.ToArray())
            Return Chave
        End Function

        ''' <summary>The rows of a list table that belong to the record @id: by IDFuncionario, or FK_Pessoal where the table has it (the payroll's rows).</summary>
        Private Shared Function DoFuncionario(Tabela As String) As String
            ' Tables with an FK_Pessoal column match on either owner column, so rows carrying the
            ' staff key only in FK_Pessoal are included.
            Return If(Colunas(Tabela).ContainsKey("FK_Pessoal"), "(IDFuncionario = @id OR FK_Pessoal = @id)", "IDFuncionario = @id")
        End Function

        Private Shared Sub GravaLista(Of T)(Tabela As String, ColunaChave As String, PropriedadeChave As String, IDFuncionario As Integer, Lista As List(Of T))
            ' Nothing leaves the table alone, unlike an empty list, which deletes all of the
            ' record's rows.
            If Lista Is Nothing Then Exit Sub
            ' Seeded with 0 so the NOT IN list is never empty: an empty Lista gives NOT IN (0) and
            ' removes every row of the record.
            Dim guardadas As New List(Of Integer) From {0}
            For Each item In Lista
                Dim valores As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                Junta(item, valores)
                ' Both owner columns are set; Grava drops the one the table lacks.
                valores("IDFuncionario") = IDFuncionario
                valores("FK_Pessoal") = IDFuncionario
                Dim pk = GetType(T).GetProperty(PropriedadeChave)
                ' Inserts or updates by the item's key, then writes the key back into the item so
                ' callers and the delete below see it.
                pk.SetValue(item, Grava(Tabela, ColunaChave, CInt(pk.GetValue(item)), valores))
                guardadas.Add(CInt(pk.GetValue(item)))
            Next
            ' Deletes the record's rows that were not part of this save.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM `" & Tabela & "` WHERE " & DoFuncionario(Tabela) & " AND `" & ColunaChave & "` NOT IN (" & String.Join(", ", guardadas) & ")",
                  SQL.Parameter("id", IDFuncionario))
        End Sub

        Friend Shared Function LeLista(Of T As New)(Tabela As String, ColunaChave As String, PropriedadeChave As String, IDFuncionario As Integer, Ordem As String) As List(Of T)
            ' Ordem and the table name go into the SQL text; rows are sorted by Ordem, then by
            ' key.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM `" & Tabela & "` WHERE " & DoFuncionario(Tabela) & " ORDER BY `" & Ordem & "`, `" & ColunaChave & "`",
                           SQL.Parameter("id", IDFuncionario))
            Dim l As New List(Of T)
            For Each r As DataRow In dt.Rows
                Dim item As New T
                Le(r, item)
                ' The key is set explicitly because its column name can differ from the property's
                ' (e.g. Pk_PessoalHabilitacoes vs PK_PessoalHabilitacao), which Le cannot match.
                GetType(T).GetProperty(PropriedadeChave).SetValue(item, CInt(r(ColunaChave)))
                l.Add(item)
            Next
            Return l
        End Function

        ''' <summary>Like LeLista, for the rows matching a condition whose parameters come as name, value pairs.</summary>
        Friend Shared Function LeListaOnde(Of T As New)(Tabela As String, ColunaChave As String, PropriedadeChave As String, Condicao As String, Parametros As Object()) As List(Of T)
            Dim ps As New List(Of MySqlConnector.MySqlParameter)
            ' Parametros is a flat list of name, value pairs: {"a", 1, "b", 2} gives @a = 1 and @b
            ' = 2. A trailing odd element is ignored.
            For i = 0 To Parametros.Length - 2 Step 2
                ps.Add(SQL.Parameter(CStr(Parametros(i)), Parametros(i + 1)))
            Next
            ' Condicao goes into the SQL text as given; rows come ordered by key.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM `" & Tabela & "` WHERE " & Condicao & " ORDER BY `" & ColunaChave & "`", ps.ToArray())
            Dim l As New List(Of T)
            For Each r As DataRow In dt.Rows
                Dim item As New T
                Le(r, item)
                GetType(T).GetProperty(PropriedadeChave).SetValue(item, CInt(r(ColunaChave)))
                l.Add(item)
            Next
            Return l
        End Function

        ''' <summary>Fills the DTO's properties from the row's columns of the same name; dates become dd-MM-yyyy text.</summary>
        Private Shared Sub Le(r As DataRow, dto As Object)
            For Each p In Propriedades(dto.GetType())
                Dim c = Coluna(p.Name, AddressOf r.Table.Columns.Contains)
                ' Missing columns and NULLs leave the property at its current value.
                If Not r.Table.Columns.Contains(c) OrElse IsDBNull(r(c)) Then Continue For
                Dim v As Object = r(c)
                ' Dates bound for text properties become dd-MM-yyyy, the form ParseData reads back
                ' when saving.
                If TypeOf v Is Date AndAlso p.PropertyType Is GetType(String) Then
                    v = CDate(v).ToString("dd-MM-yyyy", CultureInfo.InvariantCulture)
                Else
                    ' Other values are converted to the property's type (the underlying type for
                    ' nullable ones) with invariant culture; a conversion that cannot be made
                    ' throws.
                    v = Convert.ChangeType(v, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType), CultureInfo.InvariantCulture)
                End If
                p.SetValue(dto, v)
            Next
        End Sub

        ''' <summary>
        ''' Accepts day-first forms with - or /, padded or not, plus ISO yyyy-MM-dd and two
        ''' day-first forms with seconds. Matching is exact, so 2024-3-5 is refused.
        ''' </summary>
        Private Shared ReadOnly FormatosData As String() = {"dd-MM-yyyy", "d-M-yyyy", "dd/MM/yyyy", "d/M/yyyy", "yyyy-MM-dd", "dd-MM-yyyy HH:mm:ss", "dd/MM/yyyy HH:mm:ss"}

        ''' <summary>A day-first date; Nothing for blank or invalid text.</summary>
        Private Shared Function ParseData(Texto As String) As Date?
            Dim d As Date
            ' The text is trimmed first; VB's Trim returns "" for Nothing, which then fails to
            ' parse and gives Nothing.
            If Date.TryParseExact(Trim(Texto), FormatosData, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Private Shared Function Texto(v As Object, Optional Vazio As String = "") As String
            ' Nothing and DBNull give Vazio, which defaults to "".
            Return If(IsDBNull(v) OrElse v Is Nothing, Vazio, v.ToString())
        End Function

#End Region

    End Class

End Namespace
