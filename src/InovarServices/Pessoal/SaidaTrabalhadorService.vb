Imports InovarMais.Core
Imports InovarDal.PessoalOrmModel

Namespace Global.InovarServices.Pessoal

    ''' <summary>The workers' exits sent to SIOE: the motives of a cessation, their sub-motives, and the exits saved per month.</summary>
    Public Class SaidaTrabalhadorService

        ''' <summary>A motive or sub-motive: its key and text.</summary>
        Public Class Opcao
            Public Property Id As Integer
            ''' <summary>
            ''' Starts as "" so an Opcao built without a text never holds Nothing.
            ''' </summary>
            Public Property Descricao As String = ""
        End Class

        ''' <summary>
        ''' Column 0 of the query becomes Id and column 1 becomes Descricao. Each query passed in
        ''' must therefore select the key first and the text second. CStr raises an exception on a
        ''' NULL text.
        ''' </summary>
        Private Shared Function Lista(Consulta As String, ParamArray p As MySqlConnector.MySqlParameter()) As List(Of Opcao)
            Return SQL.Q(SQL.BdItem.Pessoal, Consulta, p).Rows.Cast(Of DataRow).Select(Function(r) New Opcao With {.Id = CInt(r(0)), .Descricao = CStr(r(1))}).ToList
        End Function

        Public Class MotivoCessacao
            Public Shared Function GetMotivos() As List(Of Opcao)
                Return Lista("SELECT PK_MotivoCessacaoFuncoes, Motivo FROM MotivosCessacaoFuncoes ORDER BY PK_MotivoCessacaoFuncoes")
            End Function
        End Class

        ''' <summary>
        ''' Sub-motives are filtered by their parent motive's key. A motive with no sub-motives, or
        ''' an unknown key, gives an empty list.
        ''' </summary>
        Public Class SubMotivoCessacao
            Public Shared Function GetSubMotivos(IdMotivo As Integer) As List(Of Opcao)
                Return Lista("SELECT PK_SubMotivoCessacao, SubMotivo FROM SubMotivosCessacaoFuncoes WHERE FK_MotivoCessacaoFuncoes = @m ORDER BY PK_SubMotivoCessacao", SQL.Parameter("m", IdMotivo))
            End Function
        End Class

        ''' <summary>Saves the exit (a new one, or the one of its key).</summary>
        Public Shared Sub Save(Saida As SaidaTrabalhadorSIOE, LogUtilizadorIP As String)
            ' One parameter array feeds both the INSERT and the UPDATE. A DataEntrada of Nothing
            ' is replaced by DBNull, so the column is stored as NULL rather than failing the call.
            Dim p = {SQL.Parameter("id", Saida.Id), SQL.Parameter("a", Saida.Ano), SQL.Parameter("m", Saida.Mes), SQL.Parameter("nif", Saida.NIF), SQL.Parameter("ds", Saida.DataSaida),
                     SQL.Parameter("mo", Saida.MotivoSaida), SQL.Parameter("sm", Saida.SubMotivoSaida), SQL.Parameter("de", If(Saida.DataEntrada, CObj(DBNull.Value))),
                     SQL.Parameter("c", Saida.CodigoSIOE), SQL.Parameter("d", Saida.Designacao), SQL.Parameter("u", LogUtilizadorIP)}
            ' An Id of 0 marks an exit that has not been saved yet.
            If Saida.Id = 0 Then
                ' The generated key is not read back, so Saida.Id is still 0 after this call.
                ' Saving the same object again inserts another row.
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO SaidasTrabalhadorSIOE (Ano, Mes, NIF, DataSaida, MotivoSaida, SubMotivoSaida, DataEntrada, CodigoSIOE, Designacao, LogUser) " &
                      "VALUES (@a, @m, @nif, @ds, @mo, @sm, @de, @c, @d, @u)", p)
            Else
                ' Every column is rewritten, including LogUser, which ends up holding the latest
                ' user to save the exit.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE SaidasTrabalhadorSIOE SET Ano = @a, Mes = @m, NIF = @nif, DataSaida = @ds, MotivoSaida = @mo, SubMotivoSaida = @sm, DataEntrada = @de, " &
                      "CodigoSIOE = @c, Designacao = @d, LogUser = @u WHERE Id = @id", p)
            End If
        End Sub

    End Class

End Namespace
