Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The report choosers' staff lists, over the staff record's DaListaPessoal.</summary>
    Partial Public Class PessoalService

        ''' <summary>
        ''' The staff (as DaListaPessoal: active or not, Tipo 1 teachers, 2 other staff, other all) whose processes the administrative
        ''' member PKPessoalAdministrativo handles (their FK_FuncionarioResponsavel), where the school shares the processes out.
        ''' </summary>
        Public Function DaListaPessoalParaAdministrativo(Ativo As Boolean, PKPessoalAdministrativo As Integer, Tipo As Integer) As List(Of DALDTOs.DTOListaPessoal)
            Dim seus = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal FROM Pessoal WHERE FK_FuncionarioResponsavel = @adm", SQL.Parameter("adm", PKPessoalAdministrativo)).
                Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
            Return DaListaPessoal(Ativo, Tipo).Where(Function(p) seus.Contains(p.PK_Pessoal)).ToList
        End Function

    End Class

End Namespace
