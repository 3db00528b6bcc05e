Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class DadosEscolaService

        ''' <summary>Saves the school's NIF and its social security and CGA file codes (table Escola).</summary>
        Public Sub GravaDadosEscola(D As DTODadosEscolaInovarPessoal, LogUtilizador As String)
            ' The WHERE clause uses the school of the current user (UserHelper.IDDaEscola), not a
            ' value from D. Referencia_CGA goes to the CodigoCGA column: numeric text such as
            ' "123" is converted to 123, and any other text is passed as Nothing rather than
            ' failing the conversion.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET Nc = @nif, CodigoSS = @cs, NumeroSS = @ns, DescricaoSS = @ds, NumGuiaCGA = @g, CodigoCGA = @cc, DescricaoCGA = @dc, ReferenciaTransfCGA = @r WHERE PK_Escola = @e",
                  SQL.Parameter("nif", D.NIF_Escola), SQL.Parameter("cs", D.Codigo_SS), SQL.Parameter("ns", D.Numero_SS), SQL.Parameter("ds", D.Descricao_SS), SQL.Parameter("g", D.NumGuia_CGA),
                  SQL.Parameter("cc", If(IsNumeric(D.Referencia_CGA), CObj(CInt(D.Referencia_CGA)), Nothing)), SQL.Parameter("dc", D.Descricao_CGA), SQL.Parameter("r", D.Referencia_TransfCGA),
                  SQL.Parameter("e", Global.Pessoal.UserHelper.IDDaEscola))
        End Sub

    End Class

End Namespace
