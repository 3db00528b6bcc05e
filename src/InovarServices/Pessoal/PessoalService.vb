Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>Staff records (Pessoal database) and their link to the program's users (Utilizadores database).</summary>
    Partial Public Class PessoalService

        ''' <summary>
        ''' The user with key pkUtilizador and the staff record linked to it through
        ''' Pessoal.Fk_TabelaUtilizadores (PK_Pessoal 0 and no name when none is); Nothing when there
        ''' is no such user.
        ''' </summary>
        Public Function VerificaUtilizadorJaAssociado(pkUtilizador As Integer, userName As String, nif As String) As DALDTOsPESSOAL.DTOUtilizadorAssociado
            If pkUtilizador <= 0 Then Return Nothing
            Dim dto As New DALDTOsPESSOAL.DTOUtilizadorAssociado With {.PK_Utilizador = pkUtilizador, .Nome_Utilizador = ""}
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Nome FROM Pessoal WHERE Fk_TabelaUtilizadores = @utilizador ORDER BY PK_Pessoal LIMIT 1",
                           SQL.Parameter("utilizador", pkUtilizador))
            If dt.Rows.Count = 1 Then
                dto.PK_Pessoal = CInt(dt.Rows(0)("PK_Pessoal"))
                If Not IsDBNull(dt.Rows(0)("Nome")) Then dto.Nome_Utilizador = CStr(dt.Rows(0)("Nome"))
            End If
            Return dto
        End Function

        ''' <summary>The user's name in the Utilizadores database (NomesUtilizadores); "" when it holds none.</summary>
        Public Function GetNomeUtilizador_BDUtilizadores(pkUtilizador As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Utilizadores, "SELECT Nome FROM NomesUtilizadores WHERE FK_Utilizador = @utilizador LIMIT 1",
                           SQL.Parameter("utilizador", pkUtilizador))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
            Return CStr(dt.Rows(0)(0))
        End Function

    End Class

End Namespace
