Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImagensService

        ''' <summary>A staff member's documents (Imagens.DocumentosPessoal), newest first.</summary>
        Public Function GetDocumentosPessoal(FK_Pessoal As Integer) As List(Of DTODocumentoPessoal)
            ' DBNull becomes "" and every other value becomes its string form, so DataDocumento
            ' also reaches the DTO as text.
            Dim t = Function(v As Object) If(IsDBNull(v), "", CStr(v))
            ' The descending key gives newest first by insertion. The staff key comes from the
            ' argument, not from column 1. A null category becomes 0, and a null Documento becomes
            ' Nothing through TryCast.
            Return SQL.Q(SQL.BdItem.Imagens, "SELECT Pk_DocumentoPessoal, FK_Pessoal, DataDocumento, Entidade, Descricao, Documento, Titulo, NomeFicheiro, FK_TipoCategoriaDocumento, RGPD " &
                         "FROM DocumentosPessoal WHERE FK_Pessoal = @p ORDER BY Pk_DocumentoPessoal DESC", SQL.Parameter("p", FK_Pessoal)).Rows.Cast(Of DataRow)() _
                .Select(Function(r) New DTODocumentoPessoal(CInt(r(0)), FK_Pessoal, t(r(2)), t(r(3)), t(r(4)), TryCast(r(5), Byte()), t(r(6)), t(r(7)),
                                                            If(IsDBNull(r(8)), 0, CInt(r(8))), "", CBool(r(9)))).ToList()
        End Function

        ''' <summary>Saves the document: a new one when its key is 0 (the key is then set), else the one with its key.</summary>
        Public Sub SaveDocumentoPessoal(Doc As DTODocumentoPessoal, LogUtilizadorIP As String)
            ' One parameter set serves both statements. The INSERT does not use @pk, and the
            ' UPDATE does not use @p, so an update never moves a document to another staff member.
            Dim p = {SQL.Parameter("pk", Doc.PK_DocumentoPessoal), SQL.Parameter("p", Doc.FK_Pessoal), SQL.Parameter("data", Doc.Data_Documento), SQL.Parameter("ent", Doc.Entidade_Doc),
                     SQL.Parameter("desc", Doc.Descricao_Ficheiro), SQL.Parameter("doc", Doc.Documento_Anexo), SQL.Parameter("tit", Doc.Titulo), SQL.Parameter("nome", Doc.Nome_Ficheiro),
                     SQL.Parameter("tipo", Doc._FKTipoCategoriaDocumento), SQL.Parameter("rgpd", Doc._RGPD), SQL.Parameter("user", LogUtilizadorIP)}
            If Doc.PK_DocumentoPessoal = 0 Then
                ' The new key from LAST_INSERT_ID is stored in Doc. Saving the same object again
                ' therefore takes the UPDATE branch instead of inserting a duplicate.
                Doc.PK_DocumentoPessoal = CInt(SQL.Q(SQL.BdItem.Imagens, "INSERT INTO DocumentosPessoal (FK_Pessoal, DataDocumento, Entidade, Descricao, Documento, Titulo, NomeFicheiro, FK_TipoCategoriaDocumento, RGPD, Utilizador) " &
                                                    "VALUES (@p, @data, @ent, @desc, @doc, @tit, @nome, @tipo, @rgpd, @user); SELECT LAST_INSERT_ID()", p).Rows(0)(0))
            Else
                SQL.X(SQL.BdItem.Imagens, "UPDATE DocumentosPessoal SET DataDocumento = @data, Entidade = @ent, Descricao = @desc, Documento = @doc, Titulo = @tit, NomeFicheiro = @nome, " &
                      "FK_TipoCategoriaDocumento = @tipo, RGPD = @rgpd, Utilizador = @user WHERE Pk_DocumentoPessoal = @pk", p)
            End If
        End Sub

    End Class

End Namespace
