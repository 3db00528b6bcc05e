Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class SubsidioFamiliarService

        ''' <summary>The family-allowance brackets of the year (TabelaSubsidioFamiliar), by bracket.</summary>
        Public Function DaListaTabelaSubsidioFamiliar(Ano As Integer) As List(Of DTOTabelaSubsidioFamiliar)
            ' Columns are read by name from SELECT *, so the DTO does not depend on column order.
            ' Nome_Escalao is sorted as the database compares that column. Entre12e36Meses goes to
            ' the DTO's _Entre12e36Meses field.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM TabelaSubsidioFamiliar WHERE Ano = @a ORDER BY Nome_Escalao", SQL.Parameter("a", Ano)).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOTabelaSubsidioFamiliar With {.PK_TabelaSubFamiliar = CInt(r("Pk_TabelaSubsidioFamiliar")), .Nome_Escalao = VencimentosService.Texto(r("Nome_Escalao")),
                    .Limite_Inferior = VencimentosService.Numero(r("Limite_Inferior")), .Limite_Superior = VencimentosService.Numero(r("Limite_Superior")), .Ate12_Meses = VencimentosService.Numero(r("Ate12_Meses")),
                    ._Entre12e36Meses = VencimentosService.Numero(r("Entre12e36Meses")), .Maior12_Meses = VencimentosService.Numero(r("Maior12_Meses"))}).ToList()
        End Function

        ''' <summary>Saves a bracket's limits and amounts.</summary>
        Public Sub GravaTabelaSubsidioFamiliar(D As DTOTabelaSubsidioFamiliar, LogUtilizadorIP As String)
            ' Only the two limits and the three amounts change; Nome_Escalao and Ano stay as
            ' stored. A key that matches no row changes nothing.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaSubsidioFamiliar SET Limite_Inferior = @li, Limite_Superior = @ls, Ate12_Meses = @a12, Entre12e36Meses = @e, Maior12_Meses = @m12 WHERE Pk_TabelaSubsidioFamiliar = @pk",
                  SQL.Parameter("li", D.Limite_Inferior), SQL.Parameter("ls", D.Limite_Superior), SQL.Parameter("a12", D.Ate12_Meses), SQL.Parameter("e", D._Entre12e36Meses),
                  SQL.Parameter("m12", D.Maior12_Meses), SQL.Parameter("pk", D.PK_TabelaSubFamiliar))
        End Sub

    End Class

End Namespace
