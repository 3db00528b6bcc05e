Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class DadosEscolaService

        ''' <summary>The school's NIF, Social Security, CGA and DGT file codes (table Escola).</summary>
        Public Function DaDadosEscola(IDEscola As Integer) As DTODadosEscolaInovarPessoal
            ' An empty DTO is returned when the school row does not exist.
            Dim d As New DTODadosEscolaInovarPessoal
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nc, CodigoSS, NumeroSS, DescricaoSS, NumGuiaCGA, CodigoCGA, DescricaoCGA, ReferenciaTransfCGA, " &
                           "FicheiroDGT_Codigo, FicheiroDGT_Balcao, FicheiroDGT_ContaEmissora FROM Escola WHERE PK_Escola = @e", SQL.Parameter("e", IDEscola))
            If dt.Rows.Count = 0 Then Return d
            ' T reads column i of the single row and maps NULL to "". The indexes follow the
            ' SELECT list, so the order of that list and of this mapping must change together.
            Dim T = Function(i As Integer) If(IsDBNull(dt.Rows(0)(i)), "", dt.Rows(0)(i).ToString)
            ' Referencia_CGA takes column CodigoCGA (index 5), the same column GravaDadosEscola
            ' writes from that property.
            Return New DTODadosEscolaInovarPessoal With {.NIF_Escola = T(0), .Codigo_SS = T(1), .Numero_SS = T(2), .Descricao_SS = T(3), .NumGuia_CGA = T(4),
                .Referencia_CGA = T(5), .Descricao_CGA = T(6), .Referencia_TransfCGA = T(7), .FicheiroDGT_Codigo = T(8), .FicheiroDGT_Balcao = T(9), .FicheiroDGT_ContaEmissora = T(10)}
        End Function

        ''' <summary>
        ''' Writes only the DGT file code and leaves the branch and issuing account as they were.
        ''' </summary>
        Public Sub SaveDadosEscolaFicheiroDGT(IDEscola As Integer, Codigo As String, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET FicheiroDGT_Codigo = @c WHERE PK_Escola = @e", SQL.Parameter("c", Codigo), SQL.Parameter("e", IDEscola))
        End Sub

        ''' <summary>
        ''' Writes the code, branch and issuing account together.
        ''' </summary>
        Public Sub SaveDadosEscolaFicheiroDGT(IDEscola As Integer, Codigo As String, Balcao As String, ContaEmissora As String, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET FicheiroDGT_Codigo = @c, FicheiroDGT_Balcao = @b, FicheiroDGT_ContaEmissora = @ce WHERE PK_Escola = @e",
                  SQL.Parameter("c", Codigo), SQL.Parameter("b", Balcao), SQL.Parameter("ce", ContaEmissora), SQL.Parameter("e", IDEscola))
        End Sub

    End Class

End Namespace
