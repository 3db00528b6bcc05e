''' <summary>
''' Gets staff members matching a filter from the external personnel service and maps each result to
''' a Funcionario.
''' </summary>
Public Class FuncionariosRepository
    Inherits SqlServerRepositoryBase

    Public Sub New()
    End Sub

    Public Function GetFuncionariosStartingWith(filter As String) As List(Of Funcionario)
        Dim toReturn As New List(Of Funcionario)
        Dim svc As New InovarServices.Pessoal.PessoalService()
        For Each v In svc.DaListaPessoalFiltroLetra(filter)
            ' CInt throws if the service's NIF value can't be converted to an integer.
            toReturn.Add(New Funcionario() With {.Nif = CInt(v.NIF_Funcionario), .Nome = v.Nome})
        Next
        Return toReturn
    End Function
End Class
