Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ConfiguracoesService

        ''' <summary>The users of the school who give the final ruling on absences (manager flow).</summary>
        Public Function GetUtilizadoresDespachoFaltas(IDEscola As Integer) As List(Of DALDTOs.DTOUtilizadorDespachoFaltas)
            ' Rows whose Fk_Escola is NULL are returned for every school, alongside the rows of
            ' IDEscola itself.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Fk_Utilizador, Nome, EmailEnvioComunicacoes FROM UtilizadorDespachoFaltas WHERE Fk_Escola = @e OR Fk_Escola IS NULL",
                         SQL.Parameter("@e", IDEscola)).Rows.Cast(Of DataRow).Select(
                Function(r) New DALDTOs.DTOUtilizadorDespachoFaltas With {._FKUtilizador = FaltasService.Int(r, "Fk_Utilizador"), ._Nome = FaltasService.Txt(r, "Nome"),
                                                                         ._EmailEnvioComunicacoes = FaltasService.Txt(r, "EmailEnvioComunicacoes")}).ToList
        End Function

        ''' <summary>Whether the user is one of the school's dispatch users.</summary>
        Public Function CheckUtilizadoresPodeDespacharFaltas(IDEscola As Integer, PKUtilizador As Integer) As Boolean
            ' Queries the full list again on each call and matches on Fk_Utilizador. A user listed
            ' with no school therefore passes for any IDEscola.
            Return GetUtilizadoresDespachoFaltas(IDEscola).Any(Function(u) u._FKUtilizador = PKUtilizador)
        End Function

        ''' <summary>The process-number prefixes of the teachers and of the non-teaching staff exported to SIGE 3.0.</summary>
        Public Function GetPrefixoProcessoExportarSige() As Tuple(Of String, String)
            ' The prefixes are read only from the Config row with key 1, whatever the school.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PrefixoProcessoSigeD, PrefixoProcessoSigeND FROM Config WHERE Pk_Config = 1")
            ' With no such row, both prefixes come back as empty text.
            If dt.Rows.Count = 0 Then Return Tuple.Create("", "")
            Return Tuple.Create(FaltasService.Txt(dt.Rows(0), "PrefixoProcessoSigeD"), FaltasService.Txt(dt.Rows(0), "PrefixoProcessoSigeND"))
        End Function

        ''' <summary>
        ''' The UPDATE changes only an existing Config row 1. Without that row nothing is stored and
        ''' no row is created.
        ''' </summary>
        Public Sub SavePrefixoProcessoExportarSige(PrefixoD As String, PrefixoND As String, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET PrefixoProcessoSigeD = @d, PrefixoProcessoSigeND = @nd WHERE Pk_Config = 1", SQL.Parameter("d", Trim(PrefixoD)), SQL.Parameter("nd", Trim(PrefixoND)))
        End Sub

    End Class

End Namespace
