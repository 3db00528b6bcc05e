Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>The holidays of a year.</summary>
        Public Function GetListaFeriados(Ano As Integer) As List(Of DALDTOs.DTOFeriado)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Feriado, DataFeriado, NomeFeriado FROM Feriados WHERE YEAR(DataFeriado) = @a ORDER BY DataFeriado", SQL.Parameter("@a", Ano)).Rows.Cast(Of DataRow).Select(
                Function(r) New DALDTOs.DTOFeriado With {.PK_Feriado = CInt(r(0)), ._DataFeriadoDate = CDate(r(1)), .Nome_Feriado = FaltasService.Txt(r, "NomeFeriado")}).ToList
        End Function

    End Class

End Namespace
