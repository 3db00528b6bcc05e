Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' Data-update requests (TabAtualizacaoDados, ctrAtualizacaoDados): a staff member asks for changes of their record,
    ''' field by field, with documents; a reviewer accepts some or all (they are then written to the record) or refuses
    ''' the request with a reason. Tables PedidosAtualizacaoDados, PedidosAtualizacaoDadosDetalhe and (Imagens)
    ''' AnexosPedidoAtualizacaoDados.
    ''' </summary>
    Partial Public Class AtualizacaoDadosService

        ''' <summary>The kind of value a requested field holds.</summary>
        Public Enum TipodeCampoBD
            ''' <summary>
            ''' The enum value is stored as an integer in the TipoCampo column and cast back when
            ''' the fields are read, so Numero is 0 through TipoTexto as 5. Reordering or inserting
            ''' members changes the meaning of stored rows.
            ''' </summary>
            Numero
            valorDecimal
            SimNao
            String_
            Data_
            TipoTexto
        End Enum

        ''' <summary>A request: when it was submitted, whether it was handled (and when), the refusal reason, the notes.</summary>
        Public Class DtoAtualizacaoDados
            ''' <summary>
            ''' The request's key is filled from the stored row. It is what the detail rows and the
            ''' attachments point to.
            ''' </summary>
            Public Property _PKAtualizacaoDados As Integer
            Public Property _FKPessoal As Integer
            Public Property _DataSubmissao As Date
            ''' <summary>
            ''' Filled from the Tratado column. It marks that the request was handled, whether it
            ''' was accepted or refused.
            ''' </summary>
            Public Property _DadosForamAtualizados As Boolean
            ''' <summary>
            ''' Le fills this with Date.MinValue while the request has not been handled (DataTratado
            ''' is null).
            ''' </summary>
            Public Property _DataAtualizouDados As Date
            Public Property _MotivoRecusouPedido As String = ""
            Public Property _Observacoes As String = ""
        End Class

        ''' <summary>One field of a request: its label, the table and column the screen names, the record's key, the value before and the value asked.</summary>
        Public Class DtoAtualizaDadosDetail
            Public Property _PKDetalhe As Integer
            Public Property _DescricaoCampo As String = ""
            ''' <summary>
            ''' The table as named by the request screen. Only _CampoBD decides which Pessoal column
            ''' receives the value.
            ''' </summary>
            Public Property _TabelaBD As String = ""
            Public Property _CampoBD As String = ""
            Public Property _TipoCampo As TipodeCampoBD
            ''' <summary>
            ''' Stored with the field but never read when values are written; the record is found
            ''' through the request's FK_Pessoal.
            ''' </summary>
            Public Property _PKRegisto As Integer
            ''' <summary>
            ''' Both the initial and the requested value have five typed slots. Only the slot
            ''' matching _TipoCampo is compared in Mudou and written on acceptance; the others are
            ''' stored but ignored.
            ''' </summary>
            Public Property _ValorInicialTexto As String = ""
            Public Property _ValorInicialBit As Boolean
            Public Property _ValorInicialINT As Integer
            Public Property _ValorInicialFloat As Double
            Public Property _ValorInicialDate As Date
            Public Property _ValorTexto As String = ""
            Public Property _ValorBit As Boolean
            Public Property _ValorINT As Integer
            Public Property _ValorFloat As Double
            Public Property _ValorDate As Date
            Public Property _Aceite As Boolean

            ''' <summary>
            ''' Leaves every field at its default, with the texts "" and the type Numero, for
            ''' screens that fill the properties one by one.
            ''' </summary>
            Public Sub New()
            End Sub

            ''' <summary>
            ''' The argument order matches the column order read in
            ''' GetPedidoAtualizacaoDadosDetails.
            ''' </summary>
            Public Sub New(PKDetalhe As Integer, DescricaoCampo As String, TabelaBD As String, CampoBD As String, TipoCampo As TipodeCampoBD, PKRegisto As Integer,
                           ValorInicialTexto As String, ValorInicialBit As Boolean, ValorInicialINT As Integer, ValorInicialFloat As Double, ValorInicialDate As Date,
                           ValorTexto As String, ValorBit As Boolean, ValorINT As Integer, ValorFloat As Double, ValorDate As Date, Aceite As Boolean)
                _PKDetalhe = PKDetalhe : _DescricaoCampo = DescricaoCampo : _TabelaBD = TabelaBD : _CampoBD = CampoBD : _TipoCampo = TipoCampo
                _PKRegisto = PKRegisto : _ValorInicialTexto = ValorInicialTexto : _ValorInicialBit = ValorInicialBit : _ValorInicialINT = ValorInicialINT
                _ValorInicialFloat = ValorInicialFloat : _ValorInicialDate = ValorInicialDate : _ValorTexto = ValorTexto : _ValorBit = ValorBit
                _ValorINT = ValorINT : _ValorFloat = ValorFloat : _ValorDate = ValorDate : _Aceite = Aceite
            End Sub

            ''' <summary>True when the value asked differs from the value the record had.</summary>
            Friend ReadOnly Property Mudou As Boolean
                Get
                    ' String_ and TipoTexto both fall to Case Else, where Nothing and "" count as
                    ' equal. Dates compare only their date part, so a value that differs only in
                    ' time of day counts as unchanged.
                    Select Case _TipoCampo
                        Case TipodeCampoBD.Numero : Return _ValorINT <> _ValorInicialINT
                        Case TipodeCampoBD.valorDecimal : Return _ValorFloat <> _ValorInicialFloat
                        Case TipodeCampoBD.SimNao : Return _ValorBit <> _ValorInicialBit
                        Case TipodeCampoBD.Data_ : Return _ValorDate.Date <> _ValorInicialDate.Date
                        Case Else : Return If(_ValorTexto, "") <> If(_ValorInicialTexto, "")
                    End Select
                End Get
            End Property
        End Class

        ''' <summary>
        ''' The record's column for each (table, column) the request screens name; the family allowance, which they name in
        ''' PessoalSubsidioFamiliar, is kept in the record's own row.
        ''' </summary>
        Private Shared ReadOnly Colunas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"ID_EstadoCivil", "Id_EstadoCivil"}, {"FK_TipoIdentificacao", "FK_TipoIdentificacao"}, {"NumeroIdentificacao", "NumeroIdentificacao"},
            {"DATA_EMI", "Data_Emi"}, {"DATA_VAL", "Data_Val"}, {"ValidadeTipoIdentNaoAplica", "ValidadeTipoIdentNaoAplica"},
            {"Filiacao1", "_Filiacao1"}, {"Filiacao2", "_Filiacao2"}, {"MORADA", "Morada"}, {"ID_CodPostal", "Id_CodPostal"}, {"Distrito", "Distrito"},
            {"Concelho", "Concelho"}, {"Freguesia", "Freguesia"}, {"TELEF", "Telef"}, {"Telemovel", "Telemovel"}, {"EMAIL", "Email"},
            {"TelemovelInstitucional", "_TelemovelInstitucional"}, {"EmailInstitucional", "_EmailInstitucional"},
            {"RegCrim_Descricao", "_RegCriminalDescricao"}, {"RegCrim_Emissao", "_RegCriminalDataEmissao"}, {"RegCrim_Validade", "_RegCriminalDataValidade"},
            {"IBAN", "IBAN"}, {"SWIFT_BIC", "Codigo_SWIFT"}, {"DECDEF", "DeclaranteDeficiente"}, {"NUMTIT", "TitularesIRS"}, {"NUMFIL", "TotalDependentes"},
            {"NFILDEF", "DependentesDeficientes"}, {"TAXAIRS", "TaxaIRS"}, {"IsentoIRS", "Isento_IRS"}, {"TipoRendimentoIRS", "TipoRendimento_IRS"},
            {"RendimentoAgregado", "Rendimento_Agregado"}, {"RendimentoEscalao", "Rendimento_Escalao"}, {"Escalao", "Escalao_Subsidio"},
            {"RegimeMonoparental", "Regime_Monoparental"}, {"Gravidez", "Situacao_Gravidez"}}

        ''' <summary>
        ''' Maps one PedidosAtualizacaoDados row. Null DataTratado becomes Date.MinValue, and null
        ''' MotivoRecusa or Observacoes become "".
        ''' </summary>
        Private Shared Function Le(r As DataRow) As DtoAtualizacaoDados
            Return New DtoAtualizacaoDados With {._PKAtualizacaoDados = CInt(r("PK_PedidoAtualizacaoDados")), ._FKPessoal = CInt(r("FK_Pessoal")),
                ._DataSubmissao = CDate(r("DataSubmissao")), ._DadosForamAtualizados = CBool(r("Tratado")),
                ._DataAtualizouDados = If(IsDBNull(r("DataTratado")), Date.MinValue, CDate(r("DataTratado"))),
                ._MotivoRecusouPedido = If(IsDBNull(r("MotivoRecusa")), "", CStr(r("MotivoRecusa"))), ._Observacoes = If(IsDBNull(r("Observacoes")), "", CStr(r("Observacoes")))}
        End Function

        ''' <summary>The requests of a staff member (or the one with key PK), submitted since the date given, newest first.</summary>
        Public Function GetPedidoAtualizacaoDados(PK As Integer, FKPessoal As Integer, Desde As Date) As List(Of DtoAtualizacaoDados)
            ' A value of 0 in PK or FKPessoal switches that filter off, and Date.MinValue as Desde
            ' keeps all dates. For example, PK 0 and FKPessoal 12 list all of person 12's
            ' requests.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM PedidosAtualizacaoDados WHERE (@pk = 0 OR PK_PedidoAtualizacaoDados = @pk) AND (@p = 0 OR FK_Pessoal = @p) " &
                         "AND DataSubmissao >= @desde ORDER BY DataSubmissao DESC", SQL.Parameter("pk", PK), SQL.Parameter("p", FKPessoal), SQL.Parameter("desde", Desde)).
                Rows.Cast(Of DataRow).Select(AddressOf Le).ToList()
        End Function

        ''' <summary>
        ''' Submits a request: the fields whose value changed, the notes and the documents (general ones, those of training
        ''' actions by action, and the criminal record's). Returns the request's key.
        ''' </summary>
        Public Function SavePedidoAtualizacaoDados(PK As Integer, FKPessoal As Integer, Detalhes As List(Of DtoAtualizaDadosDetail), Observacoes As String,
                                                   Anexos As List(Of DTOAnexoFalta), AnexosCurriculos As Dictionary(Of Integer, DTOAnexoFalta), LogUtilizador As String,
                                                   MotivoRecusa As String, Tratado As Boolean, AnexoRegistoCriminal As DTOAnexoFalta) As Integer
            ' The header row goes first because LAST_INSERT_ID() in the same batch gives the key
            ' that every detail and attachment row below needs.
            Dim id = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO PedidosAtualizacaoDados (FK_Pessoal, DataSubmissao, Tratado, MotivoRecusa, Observacoes, Utilizador) " &
                                "VALUES (@p, NOW(), @t, @m, @o, @u); SELECT LAST_INSERT_ID();", SQL.Parameter("p", FKPessoal), SQL.Parameter("t", Tratado),
                                SQL.Parameter("m", MotivoRecusa), SQL.Parameter("o", Observacoes), SQL.Parameter("u", LogUtilizador)).Rows(0)(0))
            ' A missing list counts as empty. Only changed fields are stored, so a request with no
            ' changes still leaves its header row.
            For Each d In If(Detalhes, New List(Of DtoAtualizaDadosDetail)).Where(Function(x) x.Mudou)
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PedidosAtualizacaoDadosDetalhe (FK_PedidoAtualizacaoDados, DescricaoCampo, TabelaBD, CampoBD, TipoCampo, PKRegisto, " &
                      "ValorInicialTexto, ValorInicialBit, ValorInicialINT, ValorInicialFloat, ValorInicialDate, ValorTexto, ValorBit, ValorINT, ValorFloat, ValorDate) " &
                      "VALUES (@f, @d, @t, @c, @k, @r, @it, @ib, @ii, @if, @id, @vt, @vb, @vi, @vf, @vd)",
                      SQL.Parameter("f", id), SQL.Parameter("d", d._DescricaoCampo), SQL.Parameter("t", d._TabelaBD), SQL.Parameter("c", d._CampoBD),
                      SQL.Parameter("k", CInt(d._TipoCampo)), SQL.Parameter("r", d._PKRegisto), SQL.Parameter("it", d._ValorInicialTexto),
                      SQL.Parameter("ib", d._ValorInicialBit), SQL.Parameter("ii", d._ValorInicialINT), SQL.Parameter("if", d._ValorInicialFloat),
                      SQL.Parameter("id", d._ValorInicialDate), SQL.Parameter("vt", d._ValorTexto), SQL.Parameter("vb", d._ValorBit),
                      SQL.Parameter("vi", d._ValorINT), SQL.Parameter("vf", d._ValorFloat), SQL.Parameter("vd", d._ValorDate))
            Next
            ' General documents are stored with Tipo "" and FKRegisto 0. Anexos and
            ' GetAnexosPedidoAtualizacaoDados read them back by that empty Tipo.
            For Each a In If(Anexos, New List(Of DTOAnexoFalta))
                GravaAnexo(id, "", 0, a)
            Next
            ' The dictionary key is the training action's key, kept in FKRegisto. On acceptance it
            ' becomes FK_RegBioAccaoFormacao of the staff document.
            For Each kv In If(AnexosCurriculos, New Dictionary(Of Integer, DTOAnexoFalta))
                GravaAnexo(id, "AccaoFormacao", kv.Key, kv.Value)
            Next
            ' At most one criminal-record document is kept per submission, with FKRegisto 0.
            If AnexoRegistoCriminal IsNot Nothing Then GravaAnexo(id, "RegistoCriminal", 0, AnexoRegistoCriminal)
            Return id
        End Function

        ''' <summary>
        ''' Attachments go to the Imagens database, not Pessoal. The new key is written back into
        ''' the passed DTO's _PKAnexo.
        ''' </summary>
        Private Shared Sub GravaAnexo(FKPedido As Integer, Tipo As String, FKRegisto As Integer, a As DTOAnexoFalta)
            ' A missing DTO or one without content is skipped silently, so no row is created for
            ' it.
            If a Is Nothing OrElse a._Anexo Is Nothing Then Exit Sub
            a._PKAnexo = CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO AnexosPedidoAtualizacaoDados (FK_PedidoAtualizacaoDados, Tipo, FKRegisto, NomeAnexo, DescricaoAnexo, Anexo) " &
                                    "VALUES (@f, @t, @r, @n, @d, @a); SELECT LAST_INSERT_ID();", SQL.Parameter("f", FKPedido), SQL.Parameter("t", Tipo),
                                    SQL.Parameter("r", FKRegisto), SQL.Parameter("n", a._NomeAnexo), SQL.Parameter("d", a._DescricaoAnexo), SQL.Parameter("a", a._Anexo)).Rows(0)(0))
        End Sub

        ''' <summary>
        ''' Ordering by key returns documents in the order they were saved. A null description
        ''' becomes "", and content that is not a byte array becomes Nothing through TryCast.
        ''' </summary>
        Private Shared Function Anexos(FKPedido As Integer, Tipo As String) As List(Of DTOAnexoFalta)
            Return SQL.Q(SQL.BdItem.Imagens, "SELECT PK_AnexoPedido, NomeAnexo, DescricaoAnexo, Anexo FROM AnexosPedidoAtualizacaoDados WHERE FK_PedidoAtualizacaoDados = @f AND Tipo = @t ORDER BY PK_AnexoPedido",
                         SQL.Parameter("f", FKPedido), SQL.Parameter("t", Tipo)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOAnexoFalta(CInt(r(0)), CStr(r(1)), If(IsDBNull(r(2)), "", CStr(r(2))), TryCast(r(3), Byte()))).ToList()
        End Function

        ''' <summary>The request's documents: the general ones, and the criminal record's (Nothing when it has none).</summary>
        Public Function GetAnexosPedidoAtualizacaoDados(FKPedido As Integer) As Tuple(Of List(Of DTOAnexoFalta), DTOAnexoFalta)
            ' Item2 is the first criminal-record document by key, or Nothing when the request has
            ' none.
            Return Tuple.Create(Anexos(FKPedido, ""), Anexos(FKPedido, "RegistoCriminal").FirstOrDefault())
        End Function

        ''' <summary>The training actions' documents sent with the request.</summary>
        Public Function GetAnexosCurriculosAtualizacaoDados_ApenasConsulta(FKPedido As Integer) As List(Of DTOAnexoFalta)
            ' The DTOs returned here carry _PKAnexo, which SavePedidoAtualizacaoDados_Validacao
            ' needs to copy accepted training documents.
            Return Anexos(FKPedido, "AccaoFormacao")
        End Function

        ''' <summary>The fields of a request.</summary>
        Public Function GetPedidoAtualizacaoDadosDetails(FKPedido As Integer) As List(Of DtoAtualizaDadosDetail)
            ' The stored TipoCampo integer is cast back to TipodeCampoBD, so its meaning depends
            ' on the enum order.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM PedidosAtualizacaoDadosDetalhe WHERE FK_PedidoAtualizacaoDados = @f ORDER BY PK_PedidoAtualizacaoDadosDetalhe",
                         SQL.Parameter("f", FKPedido)).Rows.Cast(Of DataRow).Select(Function(r) New DtoAtualizaDadosDetail(
                    CInt(r("PK_PedidoAtualizacaoDadosDetalhe")), CStr(r("DescricaoCampo")), CStr(r("TabelaBD")), CStr(r("CampoBD")), CType(CInt(r("TipoCampo")), TipodeCampoBD),
                    CInt(r("PKRegisto")), CStr(r("ValorInicialTexto")), CBool(r("ValorInicialBit")), CInt(r("ValorInicialINT")), CDbl(r("ValorInicialFloat")),
                    CDate(r("ValorInicialDate")), CStr(r("ValorTexto")), CBool(r("ValorBit")), CInt(r("ValorINT")), CDbl(r("ValorFloat")), CDate(r("ValorDate")),
                    CBool(r("Aceite")))).ToList()
        End Function

        ''' <summary>
        ''' Handles a request: refused (with a reason), or accepted with the fields given (Nothing: all of them), whose values are
        ''' written to the staff record; the training documents and the criminal record's document accepted are kept with it.
        ''' </summary>
        Public Sub SavePedidoAtualizacaoDados_Validacao(FKPedido As Integer, Tratado As Boolean, Recusado As Boolean, MotivoRecusa As String,
                                                        Aceites As List(Of DtoAtualizaDadosDetail), AnexosFormacao As List(Of DTOAnexoFalta),
                                                        LogUtilizador As String, AnexoRegistoCriminal As DTOAnexoFalta)
            ' The header is updated first, even on refusal. DataTratado is always set to now, and
            ' the reason is stored only when Recusado is true, otherwise it is cleared to "".
            SQL.X(SQL.BdItem.Pessoal, "UPDATE PedidosAtualizacaoDados SET Tratado = @t, DataTratado = NOW(), MotivoRecusa = @m, UtilizadorTratou = @u WHERE PK_PedidoAtualizacaoDados = @f",
                  SQL.Parameter("t", Tratado), SQL.Parameter("m", If(Recusado, MotivoRecusa, "")), SQL.Parameter("u", LogUtilizador), SQL.Parameter("f", FKPedido))
            ' A refused request changes nothing in the staff record, its detail rows or its
            ' documents.
            If Recusado Then Exit Sub
            ' The request is reloaded only to learn FK_Pessoal. Date.MinValue lets the date filter
            ' pass, and Single requires exactly one request with that key.
            Dim pedido = GetPedidoAtualizacaoDados(FKPedido, 0, Date.MinValue).Single()
            ' With Nothing for Aceites, every stored field of the request is applied.
            For Each d In If(Aceites, GetPedidoAtualizacaoDadosDetails(FKPedido))
                Dim coluna As String = Nothing
                ' The lookup ignores case, for example "MORADA" gives "Morada". A field whose
                ' CampoBD is missing from Colunas is not written, not marked accepted and not
                ' logged.
                If Not Colunas.TryGetValue(d._CampoBD, coluna) Then Continue For
                Dim valor As Object
                ' Picks the typed slot matching the field's kind. String_ and TipoTexto both take
                ' the text value.
                Select Case d._TipoCampo
                    Case TipodeCampoBD.Numero : valor = d._ValorINT
                    Case TipodeCampoBD.valorDecimal : valor = d._ValorFloat
                    Case TipodeCampoBD.SimNao : valor = d._ValorBit
                    ' A year of 1900 or earlier, such as Date.MinValue's year 1 left by an emptied
                    ' date, writes NULL instead of a date.
                    Case TipodeCampoBD.Data_ : valor = If(d._ValorDate.Year <= 1900, CObj(DBNull.Value), d._ValorDate)
                    Case Else : valor = d._ValorTexto
                End Select
                ' The column name is concatenated into the statement in backticks. Only values
                ' from Colunas reach it, because unknown fields were skipped above.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET `" & coluna & "` = @v WHERE PK_Pessoal = @p", SQL.Parameter("v", valor), SQL.Parameter("p", pedido._FKPessoal))
                ' Acceptance is marked by CampoBD, so every detail row of this request naming the
                ' same column is marked.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE PedidosAtualizacaoDadosDetalhe SET Aceite = 1 WHERE FK_PedidoAtualizacaoDados = @f AND CampoBD = @c",
                      SQL.Parameter("f", FKPedido), SQL.Parameter("c", d._CampoBD))
                ' One change-log entry is written for each field applied, labelled with the
                ' field's description.
                Call New PessoalServiceNew().SaveAlteracaoIdentificacao(pedido._FKPessoal, "ATUALIZAÇÃO DE DADOS", d._DescricaoCampo, "Pedido aceite", LogUtilizador)
            Next
            ' Each document is copied inside the Imagens database by its attachment key, with Tipo
            ' restricting it to training attachments. FKRegisto becomes the training action's key.
            For Each a In If(AnexosFormacao, New List(Of DTOAnexoFalta))
                SQL.X(SQL.BdItem.Imagens, "INSERT INTO DocumentosPessoalAccaoFormacao (FK_RegBioAccaoFormacao, FK_Pessoal, NomeFicheiro, Descricao, Documento) " &
                      "SELECT FKRegisto, @p, NomeAnexo, DescricaoAnexo, Anexo FROM AnexosPedidoAtualizacaoDados WHERE PK_AnexoPedido = @a AND Tipo = 'AccaoFormacao'",
                      SQL.Parameter("p", pedido._FKPessoal), SQL.Parameter("a", a._PKAnexo))
            Next
            ' Uses the document passed in, not a stored attachment, and only when it has content.
            If AnexoRegistoCriminal IsNot Nothing AndAlso AnexoRegistoCriminal._Anexo IsNot Nothing Then
                ' The record's current criminal-record document key, or 0 when it has none, is
                ' handed to the save call below.
                Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(_FKAnexoRegistoCriminal, 0) FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", pedido._FKPessoal)).Rows(0)(0))
                Call New ImagensService().SaveAnexoPessoalRegistoCriminal(pk, pedido._FKPessoal, AnexoRegistoCriminal._NomeAnexo, AnexoRegistoCriminal._Anexo, LogUtilizador)
            End If
        End Sub

    End Class

End Namespace
