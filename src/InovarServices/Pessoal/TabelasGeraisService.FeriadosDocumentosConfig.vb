Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>The holidays of a year.</summary>
        Public Function GetListaFeriados(Ano As Integer) As List(Of DALDTOs.DTOFeriado)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Feriado, DataFeriado, NomeFeriado FROM Feriados WHERE YEAR(DataFeriado) = @a ORDER BY DataFeriado", SQL.Parameter("@a", Ano)).Rows.Cast(Of DataRow).Select(
                Function(r) New DALDTOs.DTOFeriado With {.PK_Feriado = CInt(r(0)), ._DataFeriadoDate = CDate(r(1)), .Nome_Feriado = FaltasService.Txt(r, "NomeFeriado")}).ToList
        End Function

        ''' <summary>The kinds of staff documents; a new document is offered only the active ones.</summary>
        Public Function GetTipoCategoriaDocumentos(SoAtivos As Boolean) As List(Of DALDTOs.DTOTipoCategoriaDocumento)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_TipoCategoriaDocumento, CategoriaDocumento, Ativo FROM TipoCategoriaDocumento WHERE Ativo = 1 OR @todos ORDER BY CategoriaDocumento",
                         SQL.Parameter("todos", Not SoAtivos)).Rows.Cast(Of DataRow).Select(
                Function(r) New DALDTOs.DTOTipoCategoriaDocumento With {._PKTipoCategoriaDocumento = CInt(r(0)), ._CategoriaDocumento = CStr(r(1)), ._Ativo = CBool(r(2))}).ToList
        End Function

        ''' <summary>Saves a kind of document (a new one when its key is 0).</summary>
        Public Sub SaveTipoCategoriaDocumento(Tipo As DALDTOs.DTOTipoCategoriaDocumento)
            Dim p = {SQL.Parameter("pk", Tipo._PKTipoCategoriaDocumento), SQL.Parameter("c", Tipo._CategoriaDocumento), SQL.Parameter("a", Tipo._Ativo)}
            SQL.X(SQL.BdItem.Pessoal, If(Tipo._PKTipoCategoriaDocumento = 0, "INSERT INTO TipoCategoriaDocumento (CategoriaDocumento, Ativo) VALUES (@c, @a)",
                                         "UPDATE TipoCategoriaDocumento SET CategoriaDocumento = @c, Ativo = @a WHERE PK_TipoCategoriaDocumento = @pk"), p)
        End Sub

        ''' <summary>Whether the professional courses' lesson summaries carry their start and end hours (the default).</summary>
        Public Shared Function CheckProfissionalSumariosHoraInicioFim() As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(ProfissionalSumariosHoraInicioFim, 1) FROM Config WHERE Pk_Config = 1")
            Return dt.Rows.Count = 0 OrElse CBool(dt.Rows(0)(0))
        End Function

    End Class

End Namespace
