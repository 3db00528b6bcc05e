Imports InovarServices.DALDTOs

''' <summary>The IRS deduction editor opened with the user's access to it: the same editor.</summary>
Public Class JDescontosIRS_New
    Inherits JDescontosIRS

    Public Overloads Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal PKPessoal As Integer, ByVal Docente As Boolean, ByVal FF As Integer, ByVal confp As configuracaodeAcesso)
        PopulateForm(Ano, Mes, PKPessoal, Docente, FF)
    End Sub
End Class
