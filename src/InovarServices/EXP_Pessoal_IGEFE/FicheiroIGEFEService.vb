Imports InovarMais.Core

Namespace Global.InovarServices.EXP_Pessoal_IGEFE

    ''' <summary>The school's GesEdu sign-in, which the direct send to IGEFE uses.</summary>
    Public Class FicheiroIGEFEService

        ''' <summary>(login, password) kept for the school; empty texts when none.</summary>
        Public Function GetDadosGesEdu() As Tuple(Of String, String)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT LoginGesEdu, SenhaGesEdu FROM Config WHERE Pk_Config = 1")
            If dt.Rows.Count = 0 Then Return Tuple.Create("", "")
            Return Tuple.Create(If(IsDBNull(dt.Rows(0)(0)), "", dt.Rows(0)(0).ToString), If(IsDBNull(dt.Rows(0)(1)), "", dt.Rows(0)(1).ToString))
        End Function

        Public Sub SaveDadosGesEdu(Login As String, Senha As String, UtilizadorLog As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Config SET LoginGesEdu = @l, SenhaGesEdu = @s WHERE Pk_Config = 1", SQL.Parameter("l", Login), SQL.Parameter("s", Senha))
        End Sub

    End Class

End Namespace
