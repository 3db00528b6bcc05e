Namespace Global.InovarServices.DALDTOs

    ''' <summary>Orders schools by name, as the placement lists show them.</summary>
    Public Class ComparadorDTOEscolas
        Implements IComparer(Of DTOEscolas)

        Public Function Compare(x As DTOEscolas, y As DTOEscolas) As Integer Implements IComparer(Of DTOEscolas).Compare
            Return String.Compare(x.Nome, y.Nome, StringComparison.CurrentCultureIgnoreCase)
        End Function

    End Class

End Namespace
