Imports InovarServices.DALDTOs

''' <summary>Asks which non-teaching staff a report covers (the one chosen on the screen behind comes checked): the teachers' chooser over the non-teaching staff.</summary>
Public Class JEscolherFuncionariosND
    Inherits JEscolherFuncionariosD

    Shadows Event PodeImprimir(ByVal ListaPessoal As List(Of DTOListaPessoal))

    Public Sub New()
        Text = "Escolher Não Docentes"
        AddHandler MyBase.PodeImprimir, Sub(Lista As List(Of DTOListaPessoal), ImpWord As Boolean) RaiseEvent PodeImprimir(Lista)
    End Sub

    Public Overloads Sub PopulateForm(ByVal IdFuncionario As Integer)
        PopulateForm(IdFuncionario, False, 2)
    End Sub

End Class
