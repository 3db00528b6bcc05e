Imports InovarServices.DALDTOs

''' <summary>The sick-leave allowance editor of the model from September 2015: the same editor, opened for the person.</summary>
Public Class JDoencaNovo
    Inherits JDoenca

    Public Overloads Sub PopulateForm(ByVal PKPessoal As Integer, ByVal DadosFunc As DTOVencimentosDadosFunc)
        PopulateForm()
    End Sub
End Class
