Imports System.IO
Imports System.Xml.Linq
Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>A service period of a transferred record, with the absences that discount from it (row XML each).</summary>
    Public Class ObjPessoalTempoServico
        Public Property PessoalTempServicoXML As String = ""
        Public Property Faltas As New List(Of ObjPessoalTempoServicoFalta)

        Public Class ObjPessoalTempoServicoFalta
            Public Property PessoalTempServicoFaltaXML As String = ""
        End Class
    End Class

    ''' <summary>
    ''' The receiving side of a transfer: the records sent to this school (the transfer log rows of its MISI code, in the shared
    ''' database), the record they hold, this school's current record of the person, and the accepted parts written into it.
    ''' </summary>
    Partial Public Class TransferenciaDePessoal

        ''' <summary>The tables that travel with a record: table, column of the person, the record's part they belong to.</summary>
        Private Shared ReadOnly TabelasProcesso As String(,) = {
            {"PessoalEscaloes", "IDFuncionario", "Profissional"}, {"PessoalDescontos", "IDFuncionario", "Fiscal"}, {"PessoalDescendentes", "IDFuncionario", "Fiscal"},
            {"RegBioAccaoFormacao", "IDFuncionario", "Curriculo"}, {"PessoalHabilitacoes", "IDFuncionario", "Habilitacoes"}, {"PessoalEstagio", "IDFuncionario", "Estagios"},
            {"PessoalAvaliacaoDesempenho", "IDFuncionario", "AvalDesempenho"}, {"PessoalAulasObservadas", "IDFuncionario", "AulasObservadas"},
            {"PessoalTempoServico", "IDFuncionario", "TempoServico"}}

        ''' <summary>The columns of the staff row each part of the record holds.</summary>
        Private Shared ReadOnly ColunasPessoal As New Dictionary(Of String, String()) From {
            {"Identificacao", {"Id_EstadoCivil", "Fk_TipoIdentificacao", "NumeroIdentificacao", "Data_Emi", "Data_Val", "ValidadeTipoIdentNaoAplica", "Morada", "Id_CodPostal",
                               "Distrito", "Concelho", "Freguesia", "Telef", "Telemovel", "Email"}},
            {"Profissional", {"Vinculo", "FK_CategoriaProfissional", "FK_CodigoGrupo", "Indice", "Intervalo_RemunTransitorio", "Indice_RemunTransitorio", "Remuneracao_Transitoria",
                              "Data_RemuneracaoTransitoria"}},
            {"Fiscal", {"TipoRendimento_IRS", "TaxaIRS", "Isento_IRS", "TitularesIRS", "TotalDependentes", "DependentesDeficientes", "DeclaranteDeficiente", "NIB", "IBAN",
                        "Codigo_SWIFT", "NumeroSS_DescontaCGA", "DescontoEntidade_CGA", "DescontoEntidade_SS", "Rendimento_Agregado", "Rendimento_Escalao", "Escalao_Subsidio",
                        "Situacao_Gravidez", "Regime_Monoparental"}},
            {"TempoServico", {"_NumDias1P", "_NumDias2P", "_NumDiasTrans", "_NumDiasArt74", "_BeneficiaDL74", "_FormacaoB18002577F", "_CumpreModuloArt37ECD",
                              "_DiasRemanConcReposicao", "_DiasEmListaProg57Esc", "_DiasNaoUtilDescong", "_DataB18002577F"}}}

        ''' <summary>The record's tables beside its staff row, for the file sent: the rows of each person, the pay positions they name, and the documents when asked.</summary>
        Private Shared Sub JuntaTabelasProcesso(ds As DataSet, PK As Integer, ComDocumentos As Boolean)
            Dim junta = Sub(Nome As String, dt As DataTable)
                            dt.TableName = Nome
                            If ds.Tables.Contains(Nome) Then ds.Tables(Nome).Merge(dt) Else ds.Tables.Add(dt)
                        End Sub
            For i = 0 To TabelasProcesso.GetLength(0) - 1
                junta(TabelasProcesso(i, 0), SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM " & TabelasProcesso(i, 0) & " WHERE " & TabelasProcesso(i, 1) & " = @pk", SQL.Parameter("pk", PK)))
            Next
            junta("PessoalTempoServicoFaltas", SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM PessoalTempoServicoFaltas WHERE IDFuncionario = @pk", SQL.Parameter("pk", PK)))
            junta("PessoalAvalDesempenhoMobilizaEsc", SQL.Q(SQL.BdItem.Pessoal, "SELECT m.* FROM PessoalAvalDesempenhoMobilizaEsc m JOIN PessoalAvaliacaoDesempenho a " &
                                                                           "ON a.Pk_PessoalAvalDesempenho = m.Fk_PessoalAvalDesempenho WHERE a.IDFuncionario = @pk", SQL.Parameter("pk", PK)))
            junta("Escaloes", SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Escaloes WHERE Pk_Escalao IN (SELECT FK_Escalao FROM PessoalEscaloes WHERE IDFuncionario = @pk)", SQL.Parameter("pk", PK)))
            junta("DocumentosPessoal", SQL.Q(SQL.BdItem.Imagens, "SELECT * FROM DocumentosPessoal WHERE FK_Pessoal = @pk AND @docs", SQL.Parameter("pk", PK), SQL.Parameter("docs", ComDocumentos)))
        End Sub

        ''' <summary>One row as the XML the program's row classes read (FromXML): one element per column, xsi:nil for an empty one.</summary>
        Private Shared Function LinhaXML(r As DataRow) As String
            Dim xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
            Dim inv = Globalization.CultureInfo.InvariantCulture
            Return New XElement(r.Table.TableName, New XAttribute(XNamespace.Xmlns + "xsi", xsi.NamespaceName),
                r.Table.Columns.Cast(Of DataColumn).Select(Function(c) If(IsDBNull(r(c)), New XElement(c.ColumnName, New XAttribute(xsi + "nil", "true")),
                    New XElement(c.ColumnName, If(TypeOf r(c) Is Date, CDate(r(c)).ToString("yyyy-MM-ddTHH:mm:ss", inv), If(TypeOf r(c) Is Byte(), Convert.ToBase64String(CType(r(c), Byte())),
                        If(TypeOf r(c) Is IFormattable, CType(r(c), IFormattable).ToString(Nothing, inv), r(c).ToString()))))))).ToString()
        End Function

        ''' <summary>The XML of the rows of a table of the file whose column holds the value.</summary>
        Private Shared Function Linhas(ds As DataSet, Tabela As String, Coluna As String, Valor As Object) As List(Of String)
            If Not ds.Tables.Contains(Tabela) Then Return New List(Of String)
            Return ds.Tables(Tabela).Rows.Cast(Of DataRow).Where(Function(r) Not IsDBNull(r(Coluna)) AndAlso CStr(r(Coluna)) = CStr(Valor)).Select(AddressOf LinhaXML).ToList
        End Function

        ''' <summary>The record of one person of the file: the staff row and the rows of its tables, as row XML.</summary>
        Private Shared Function LeRegisto(ds As DataSet, r As DataRow) As RegistoPessoal
            Dim pk = r("PK_Pessoal")
            Dim reg As New RegistoPessoal With {.Dados = r}
            reg.Pessoal.PessoalXML = LinhaXML(r)
            reg.Pessoal.PessoalDocumentosXML = Linhas(ds, "DocumentosPessoal", "FK_Pessoal", pk)
            reg.PessoalEscalo.EscalaoXML = Linhas(ds, "PessoalEscaloes", "IDFuncionario", pk)
            If ds.Tables.Contains("Escaloes") Then reg.TabelaEscaloes.EscalaoXML = ds.Tables("Escaloes").Rows.Cast(Of DataRow).Select(AddressOf LinhaXML).ToList
            reg.PessoalDesconto.DescontoXML = Linhas(ds, "PessoalDescontos", "IDFuncionario", pk)
            reg.PessoalDescendente.DescendentesXML = Linhas(ds, "PessoalDescendentes", "IDFuncionario", pk)
            reg.PessoalAccaoFormacao.AccaoFormacaoXML = Linhas(ds, "RegBioAccaoFormacao", "IDFuncionario", pk)
            reg.PessoalHabilitaco.HabilXML = Linhas(ds, "PessoalHabilitacoes", "IDFuncionario", pk)
            reg.PessoalEstagio.EstagioXML = Linhas(ds, "PessoalEstagio", "IDFuncionario", pk)
            reg.PessoalAvalDesempenho.AvalDesempenhoXML = Linhas(ds, "PessoalAvaliacaoDesempenho", "IDFuncionario", pk)
            If ds.Tables.Contains("PessoalAvalDesempenhoMobilizaEsc") Then reg.PessoalAvalDesempenho.AvalDesempenhoMobilEscXML = ds.Tables("PessoalAvalDesempenhoMobilizaEsc").Rows.Cast(Of DataRow).Select(AddressOf LinhaXML).ToList
            reg.PessoalAulasObservadas.AulasObservadasXML = Linhas(ds, "PessoalAulasObservadas", "IDFuncionario", pk)
            If ds.Tables.Contains("PessoalTempoServico") Then
                For Each t In ds.Tables("PessoalTempoServico").Rows.Cast(Of DataRow).Where(Function(x) CStr(x("IDFuncionario")) = CStr(pk))
                    reg.Tempo.TServico.Add(New ObjPessoalTempoServico With {.PessoalTempServicoXML = LinhaXML(t), .Faltas = Linhas(ds, "PessoalTempoServicoFaltas", "FK_PessoalTempoServico", t("PK_PessoalTempoServico")).
                                                                             Select(Function(x) New ObjPessoalTempoServico.ObjPessoalTempoServicoFalta With {.PessoalTempServicoFaltaXML = x}).ToList})
                Next
            End If
            Return reg
        End Function

        ''' <summary>The records sent to this school (its MISI code) not yet taken in: key, sending school, name, observations, date.</summary>
        Public Function GetTransferenciasRecebidas(CodMISI As String) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK, NomeEscolaOrigem, Nome, Observacoes, Data FROM TransferenciasPessoal WHERE Enviado = 1 AND CodMISI = @c AND DataAceite IS NULL ORDER BY Data",
                         SQL.Parameter("c", CodMISI))
        End Function

        ''' <summary>The person of a received transfer (its file read) and the key of the record the sending school sent.</summary>
        Public Function LeProcessoRecebido(PKPedido As Integer) As Tuple(Of DTOListaPessoalImportacaoInovar, Integer)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Ficheiro, FK_Pessoal FROM TransferenciasPessoal WHERE PK = @pk", SQL.Parameter("pk", PKPedido))
            Dim f = Path.Combine(Path.GetTempPath(), "ExpInov_" & Guid.NewGuid().ToString("N") & ".zip")
            File.WriteAllBytes(f, CType(dt.Rows(0)("Ficheiro"), Byte()))
            Try
                Return Tuple.Create(DescompactaFicheiro(f, Path.GetTempPath()).First, CInt(dt.Rows(0)("FK_Pessoal")))
            Finally
                File.Delete(f)
            End Try
        End Function

        ''' <summary>This school's record of the person: same NIF or same identity document, other than the record that was sent; 0 when none.</summary>
        Public Function DaPessoalAtualTransferido(Registo As RegistoPessoal, PKEnviado As Integer) As Integer
            Dim nif = Campo(Registo.Dados, "NumContribuinte"), doc = Campo(Registo.Dados, "NumeroIdentificacao")
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE PK_Pessoal <> @env AND ((@nif <> '' AND NumContribuinte = @nif) OR (@doc <> '' AND NumeroIdentificacao = @doc)) ORDER BY PK_Pessoal DESC LIMIT 1",
                           SQL.Parameter("env", PKEnviado), SQL.Parameter("nif", nif), SQL.Parameter("doc", doc))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>A value of the file's XML as the column of the table takes it.</summary>
        Private Shared Function Valor(e As XElement, Tipo As Type) As Object
            If e.Attributes().Any(Function(a) a.Name.LocalName = "nil" AndAlso a.Value = "true") Then Return DBNull.Value
            If Tipo Is GetType(Byte()) Then Return Convert.FromBase64String(e.Value)
            If Tipo Is GetType(Boolean) OrElse Tipo Is GetType(SByte) Then Return If(e.Value = "True" OrElse e.Value = "true" OrElse e.Value = "1", 1, 0)
            If Tipo Is GetType(Date) Then Return Date.Parse(e.Value, Globalization.CultureInfo.InvariantCulture)
            Return e.Value
        End Function

        ''' <summary>Inserts the row of the XML into the table (its key left to the database; the given columns set) and returns the new key.</summary>
        Private Shared Function InsereLinha(Bd As SQL.BdItem, Tabela As String, Chave As String, Xml As String, Fixos As Dictionary(Of String, Object)) As Integer
            Dim colunas = SQL.Q(Bd, "SELECT * FROM " & Tabela & " LIMIT 0").Columns
            Dim vals As New Dictionary(Of String, Object)(Fixos, StringComparer.OrdinalIgnoreCase)
            For Each e In XElement.Parse(Xml).Elements()
                If colunas.Contains(e.Name.LocalName) AndAlso e.Name.LocalName <> Chave AndAlso Not vals.ContainsKey(e.Name.LocalName) Then vals(e.Name.LocalName) = Valor(e, colunas(e.Name.LocalName).DataType)
            Next
            Dim nomes = vals.Keys.ToList
            Return CInt(SQL.Q(Bd, "INSERT INTO " & Tabela & " (" & String.Join(", ", nomes.Select(Function(n) "`" & n & "`")) & ") VALUES (" & String.Join(", ", nomes.Select(Function(n, i) "@p" & i)) &
                              "); SELECT LAST_INSERT_ID();", nomes.Select(Function(n, i) SQL.Parameter("p" & i, vals(n))).ToArray).Rows(0)(0))
        End Function

        ''' <summary>
        ''' Takes in the parts of a received record the user accepted (Identificacao, Profissional, Fiscal, TempoServico, Curriculo,
        ''' Habilitacoes, Estagios, AvalDesempenho, AulasObservadas, Documentos): the staff row's columns of each part are set, and
        ''' each part's rows replace the current ones. With no current record (0) the person is added as a new process with the
        ''' whole record. The transfer is marked taken in; returns the record's key.
        ''' </summary>
        Public Function AceitaProcessoTransferido(PKPedido As Integer, PKPessoalAtual As Integer, Registo As RegistoPessoal, Partes As List(Of String), LogUser As String) As Integer
            Dim pk = PKPessoalAtual
            Dim pessoa = XElement.Parse(Registo.Pessoal.PessoalXML)
            If pk = 0 Then
                Partes = {"Identificacao", "Profissional", "Fiscal", "TempoServico", "Curriculo", "Habilitacoes", "Estagios", "AvalDesempenho", "AulasObservadas", "Documentos"}.ToList
                ' The sending school's user account and managers are not this school's.
                pk = InsereLinha(SQL.BdItem.Pessoal, "Pessoal", "PK_Pessoal", Registo.Pessoal.PessoalXML, New Dictionary(Of String, Object) From {
                                 {"Numproc", CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(MAX(Numproc), 0) + 1 FROM Pessoal").Rows(0)(0))},
                                 {"Fk_TabelaUtilizadores", DBNull.Value}, {"FK_FuncionarioResponsavel", DBNull.Value}, {"_FKFuncResponsavelVencimento", DBNull.Value}, {"Fk_PessoalGestor", DBNull.Value}})
            Else
                Dim colunas = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Pessoal LIMIT 0").Columns
                Dim sets = Partes.Where(Function(p) ColunasPessoal.ContainsKey(p)).SelectMany(Function(p) ColunasPessoal(p)).Where(Function(c) pessoa.Element(c) IsNot Nothing AndAlso colunas.Contains(c)).ToList
                If sets.Count > 0 Then
                    Dim ps = sets.Select(Function(c, i) SQL.Parameter("p" & i, Valor(pessoa.Element(c), colunas(c).DataType))).ToList
                    ps.Add(SQL.Parameter("pk", pk))
                    SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET " & String.Join(", ", sets.Select(Function(c, i) "`" & c & "` = @p" & i)) & " WHERE PK_Pessoal = @pk", ps.ToArray)
                End If
            End If
            Dim dono = New Dictionary(Of String, Object) From {{"IDFuncionario", pk}}
            Dim troca = Sub(Tabela As String, Lista As IEnumerable(Of String))
                            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM " & Tabela & " WHERE IDFuncionario = @pk", SQL.Parameter("pk", pk))
                            For Each linha In Lista
                                InsereLinha(SQL.BdItem.Pessoal, Tabela, XElement.Parse(linha).Elements().First.Name.LocalName, linha, dono)
                            Next
                        End Sub
            If Partes.Contains("Profissional") Then troca("PessoalEscaloes", Registo.PessoalEscalo.EscalaoXML)
            If Partes.Contains("Fiscal") Then troca("PessoalDescontos", Registo.PessoalDesconto.DescontoXML) : troca("PessoalDescendentes", Registo.PessoalDescendente.DescendentesXML)
            If Partes.Contains("Curriculo") Then troca("RegBioAccaoFormacao", Registo.PessoalAccaoFormacao.AccaoFormacaoXML)
            If Partes.Contains("Habilitacoes") Then troca("PessoalHabilitacoes", Registo.PessoalHabilitaco.HabilXML)
            If Partes.Contains("Estagios") Then troca("PessoalEstagio", Registo.PessoalEstagio.EstagioXML)
            If Partes.Contains("AulasObservadas") Then troca("PessoalAulasObservadas", Registo.PessoalAulasObservadas.AulasObservadasXML)
            If Partes.Contains("AvalDesempenho") Then
                SQL.X(SQL.BdItem.Pessoal, "DELETE m FROM PessoalAvalDesempenhoMobilizaEsc m JOIN PessoalAvaliacaoDesempenho a ON a.Pk_PessoalAvalDesempenho = m.Fk_PessoalAvalDesempenho WHERE a.IDFuncionario = @pk", SQL.Parameter("pk", pk))
                troca("PessoalAvaliacaoDesempenho", New List(Of String))
                For Each aval In Registo.PessoalAvalDesempenho.AvalDesempenhoXML
                    Dim antigo = XElement.Parse(aval).Element("Pk_PessoalAvalDesempenho").Value
                    Dim novo = InsereLinha(SQL.BdItem.Pessoal, "PessoalAvaliacaoDesempenho", "Pk_PessoalAvalDesempenho", aval, dono)
                    For Each m In Registo.PessoalAvalDesempenho.AvalDesempenhoMobilEscXML.Where(Function(y) XElement.Parse(y).Element("Fk_PessoalAvalDesempenho").Value = antigo)
                        InsereLinha(SQL.BdItem.Pessoal, "PessoalAvalDesempenhoMobilizaEsc", "Pk_PessoalAvalDesempenhoMobilizaEsc", m, New Dictionary(Of String, Object) From {{"Fk_PessoalAvalDesempenho", novo}})
                    Next
                Next
            End If
            If Partes.Contains("TempoServico") Then
                troca("PessoalTempoServicoFaltas", New List(Of String))
                troca("PessoalTempoServico", New List(Of String))
                For Each t In Registo.Tempo.TServico
                    Dim novo = InsereLinha(SQL.BdItem.Pessoal, "PessoalTempoServico", "PK_PessoalTempoServico", t.PessoalTempServicoXML, dono)
                    For Each f In t.Faltas
                        InsereLinha(SQL.BdItem.Pessoal, "PessoalTempoServicoFaltas", "PK_PessoalTempoServicoFaltas", f.PessoalTempServicoFaltaXML,
                                    New Dictionary(Of String, Object) From {{"IDFuncionario", pk}, {"FK_PessoalTempoServico", novo}})
                    Next
                Next
            End If
            If Partes.Contains("Documentos") Then
                For Each d In Registo.Pessoal.PessoalDocumentosXML
                    InsereLinha(SQL.BdItem.Imagens, "DocumentosPessoal", "Pk_DocumentoPessoal", d, New Dictionary(Of String, Object) From {{"FK_Pessoal", pk}, {"Utilizador", LogUser}})
                Next
            End If
            SQL.X(SQL.BdItem.Pessoal, "UPDATE TransferenciasPessoal SET DataAceite = NOW(), FK_PessoalRecebido = @p, LogUserAceite = @u WHERE PK = @pk",
                  SQL.Parameter("p", pk), SQL.Parameter("u", LogUser), SQL.Parameter("pk", PKPedido))
            Return pk
        End Function

    End Class

End Namespace
