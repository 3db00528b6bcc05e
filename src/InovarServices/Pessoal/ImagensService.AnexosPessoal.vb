Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The staff record's attachments in the Imagens database: qualification documents and the criminal record.</summary>
    Partial Public Class ImagensService

        ''' <summary>Fills the attachment of a qualification (key, file name, bytes); key 0 and no bytes when it has none.</summary>
        Public Sub GetAnexoPessoalHabilitacao(PK_PessoalHabilitacao As Integer, Anexo As DTOHabilitacoesPessoal.DTOPessoalHabilitacaoAnexo)
            ' LIMIT 1 reads a single attachment row for the qualification.
            ' GravaAnexoPessoalHabilitacao deletes all of a qualification's rows before inserting,
            ' so there is normally at most one.
            Dim dt = SQL.Q(SQL.BdItem.Imagens, "SELECT PK_AnexoPessoalHabilitacao, NomeFicheiro, Anexo FROM AnexosPessoalHabilitacao WHERE FK_PessoalHabilitacao = @h LIMIT 1",
                           SQL.Parameter("h", PK_PessoalHabilitacao))
            ' The DTO is reset before the lookup. A DTO reused from an earlier call then comes
            ' back as key 0, empty name and Nothing bytes when no row is found, not with the
            ' previous attachment's data.
            Anexo._PKAnexo = 0 : Anexo._NomeFicheiro = "" : Anexo._Anexo = Nothing
            If dt.Rows.Count = 0 Then Exit Sub
            ' The columns are read by position, in the SELECT's order: 0 key, 1 file name, 2 file
            ' bytes.
            Anexo._PKAnexo = CInt(dt.Rows(0)(0))
            Anexo._NomeFicheiro = CStr(dt.Rows(0)(1))
            Anexo._Anexo = CType(dt.Rows(0)(2), Byte())
        End Sub

        ''' <summary>Keeps the document uploaded for a qualification, in place of the one it had.</summary>
        Friend Sub GravaAnexoPessoalHabilitacao(PK_PessoalHabilitacao As Integer, IDFuncionario As Integer, Anexo As DTOHabilitacoesPessoal.DTOPessoalHabilitacaoAnexo)
            ' The old attachment goes first and the new one is inserted after, so the
            ' qualification ends with a single row. Each save gives it a new key.
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM AnexosPessoalHabilitacao WHERE FK_PessoalHabilitacao = @h", SQL.Parameter("h", PK_PessoalHabilitacao))
            ' LAST_INSERT_ID in the same batch returns the new row's key. It is written back into
            ' the DTO, so the caller holds the current key without reading it again.
            Anexo._PKAnexo = CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO AnexosPessoalHabilitacao (FK_PessoalHabilitacao, FK_Pessoal, NomeFicheiro, Anexo) VALUES (@h, @p, @n, @a); SELECT LAST_INSERT_ID();",
                                        SQL.Parameter("h", PK_PessoalHabilitacao), SQL.Parameter("p", IDFuncionario), SQL.Parameter("n", Anexo._NomeFicheiro),
                                        SQL.Parameter("a", Anexo._Anexo)).Rows(0)(0))
        End Sub

        Public Sub DeleteAnexoPessoalHabilitacao(PKAnexo As Integer, IDFuncionario As Integer, LogUtilizadorIP As String)
            ' The row is removed by its own key, not by qualification.
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM AnexosPessoalHabilitacao WHERE PK_AnexoPessoalHabilitacao = @pk", SQL.Parameter("pk", PKAnexo))
        End Sub

        ''' <summary>The criminal-record document: (key, file name, bytes); key 0 when there is none.</summary>
        Public Function GetAnexoPessoalRegistoCriminal(PKAnexo As Integer) As Tuple(Of Integer, String, Byte())
            Dim dt = SQL.Q(SQL.BdItem.Imagens, "SELECT PK_AnexoRegistoCriminal, NomeFicheiro, Anexo FROM AnexosRegistoCriminal WHERE PK_AnexoRegistoCriminal = @pk",
                           SQL.Parameter("pk", PKAnexo))
            ' A missing row gives the same "none" shape the Get methods use: key 0, empty name,
            ' Nothing bytes.
            If dt.Rows.Count = 0 Then Return Tuple.Create(0, "", CType(Nothing, Byte()))
            Return Tuple.Create(CInt(dt.Rows(0)(0)), CStr(dt.Rows(0)(1)), CType(dt.Rows(0)(2), Byte()))
        End Function

        ''' <summary>Keeps the staff member's criminal-record document, in place of the one with key PKAnexo (0: none); returns the new key.</summary>
        Public Function SaveAnexoPessoalRegistoCriminal(PKAnexo As Integer, IDFuncionario As Integer, NomeFicheiro As String, Anexo As Byte(), LogUtilizadorIP As String) As Integer
            If PKAnexo > 0 Then DeleteAnexoRegistoCriminal(PKAnexo, IDFuncionario, LogUtilizadorIP)
            Dim id = CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO AnexosRegistoCriminal (FK_Pessoal, NomeFicheiro, Anexo) VALUES (@p, @n, @a); SELECT LAST_INSERT_ID();",
                                SQL.Parameter("p", IDFuncionario), SQL.Parameter("n", NomeFicheiro), SQL.Parameter("a", Anexo)).Rows(0)(0))
            ' The link lives in the Pessoal database, while the file is in Imagens. These are two
            ' separate calls, and this one runs only after the insert has produced the key.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET _FKAnexoRegistoCriminal = @a WHERE PK_Pessoal = @p", SQL.Parameter("a", id), SQL.Parameter("p", IDFuncionario))
            Return id
        End Function

        Public Sub DeleteAnexoRegistoCriminal(PKAnexo As Integer, IDFuncionario As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM AnexosRegistoCriminal WHERE PK_AnexoRegistoCriminal = @pk", SQL.Parameter("pk", PKAnexo))
            ' The AND on the current link clears it only when the staff record still points at
            ' this attachment. Deleting an older attachment leaves a newer link in place.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET _FKAnexoRegistoCriminal = 0 WHERE PK_Pessoal = @p AND _FKAnexoRegistoCriminal = @a",
                  SQL.Parameter("a", PKAnexo), SQL.Parameter("p", IDFuncionario))
        End Sub

        ''' <summary>Deletes a document of a training action.</summary>
        Public Sub DeleteDocumentoPessoalAccaoFormacao(PK_DocumentoPessoal As Integer)
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM DocumentosPessoalAccaoFormacao WHERE PK_DocumentoPessoal = @pk", SQL.Parameter("pk", PK_DocumentoPessoal))
        End Sub

        ''' <summary>Fills the document of an observed lesson (key, file name, bytes); key 0 and no bytes when it has none.</summary>
        Public Sub GetAnexoPessoalAvaliacaoDesempAulasOBS(PK_PessoalAulaOBS As Integer, Anexo As DTOHabilitacoesPessoal.DTOPessoalHabilitacaoAnexo)
            ' Same pattern as GetAnexoPessoalHabilitacao, reusing the qualification DTO for the
            ' observed-lesson attachment.
            Dim dt = SQL.Q(SQL.BdItem.Imagens, "SELECT PK_AnexoPessoalAulasObs, NomeFicheiro, Anexo FROM AnexosPessoalAulasObs WHERE FK_PessoalAulaOBS = @a LIMIT 1",
                           SQL.Parameter("a", PK_PessoalAulaOBS))
            ' The reset comes before the empty check, so a DTO reused from an earlier call comes
            ' back with key 0, empty name and Nothing bytes when the lesson has no attachment.
            Anexo._PKAnexo = 0 : Anexo._NomeFicheiro = "" : Anexo._Anexo = Nothing
            If dt.Rows.Count = 0 Then Exit Sub
            Anexo._PKAnexo = CInt(dt.Rows(0)(0)) : Anexo._NomeFicheiro = CStr(dt.Rows(0)(1)) : Anexo._Anexo = CType(dt.Rows(0)(2), Byte())
        End Sub

        Public Sub DeleteAnexoPessoalAvaliacaoDesempAulasOBS(PKAnexo As Integer, IDFuncionario As Integer, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Imagens, "DELETE FROM AnexosPessoalAulasObs WHERE PK_AnexoPessoalAulasObs = @pk", SQL.Parameter("pk", PKAnexo))
        End Sub

    End Class

End Namespace
