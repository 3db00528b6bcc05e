Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ConfiguracoesService

        ''' <summary>The users of the school who give the final ruling on absences (manager flow).</summary>
        Public Function GetUtilizadoresDespachoFaltas(IDEscola As Integer) As List(Of DALDTOs.DTOUtilizadorDespachoFaltas)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Fk_Utilizador, Nome, EmailEnvioComunicacoes FROM UtilizadorDespachoFaltas WHERE Fk_Escola = @e OR Fk_Escola IS NULL",
                         SQL.Parameter("@e", IDEscola)).Rows.Cast(Of DataRow).Select(
                Function(r) New DALDTOs.DTOUtilizadorDespachoFaltas With {._FKUtilizador = FaltasService.Int(r, "Fk_Utilizador"), ._Nome = FaltasService.Txt(r, "Nome"),
                                                                         ._EmailEnvioComunicacoes = FaltasService.Txt(r, "EmailEnvioComunicacoes")}).ToList
        End Function

        ''' <summary>Whether the user is one of the school's dispatch users.</summary>
        Public Function CheckUtilizadoresPodeDespacharFaltas(IDEscola As Integer, PKUtilizador As Integer) As Boolean
            Return GetUtilizadoresDespachoFaltas(IDEscola).Any(Function(u) u._FKUtilizador = PKUtilizador)
        End Function

    End Class

End Namespace
