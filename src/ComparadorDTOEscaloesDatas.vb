Imports InovarServices.DALDTOs

''' <summary>Orders the steps of a pay position by their change date (dd-MM-yyyy), oldest first; a step with no valid date comes first.</summary>
Public Class ComparadorDTOEscaloesDatas
    Implements IComparer(Of DTOEscaloesPessoal)

    Private Shared Function Data(e As DTOEscaloesPessoal) As Date
        Dim d As Date
        If e Is Nothing OrElse Not Date.TryParseExact(Trim(e.DataAlteracao), {"dd-MM-yyyy", "d-M-yyyy", "dd/MM/yyyy"},
                                                     Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return Date.MinValue
        Return d
    End Function

    Public Function Compare(x As DTOEscaloesPessoal, y As DTOEscaloesPessoal) As Integer Implements IComparer(Of DTOEscaloesPessoal).Compare
        Return Data(x).CompareTo(Data(y))
    End Function

End Class
