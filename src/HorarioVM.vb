Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The timetable of a staff member for a week: the non-teaching staff's weekly timetable (PessoalHorarioNaoDocente), morning and afternoon.</summary>
Public Class HorarioVM

    ''' <summary>The periods of the week that begins on Monday, each on its day (DiaSemana 1 is Monday).</summary>
    Public Function CarregarHorarioFuncionario(PKPessoal As Integer, Monday As Date) As List(Of DTOHorarioDocenteConjunto)
        Dim Lista As New List(Of DTOHorarioDocenteConjunto)
        For Each r As DataRow In New PessoalServiceNew().DaHorarioPessoalNaoDocente(PKPessoal).Rows
            For Each Periodo In {Tuple.Create("Manhã", "EntradaManha", "SaidaManha"), Tuple.Create("Tarde", "EntradaTarde", "SaidaTarde")}
                Dim Inicio = If(IsDBNull(r(Periodo.Item2)), "", CStr(r(Periodo.Item2))), Termo = If(IsDBNull(r(Periodo.Item3)), "", CStr(r(Periodo.Item3)))
                If Inicio <> "" AndAlso Termo <> "" Then
                    Lista.Add(New DTOHorarioDocenteConjunto With {.Dia = Monday.AddDays(CInt(r("DiaSemana")) - 1), .HoraInicio = Inicio, .HoraTermo = Termo, .Disciplina = Periodo.Item1})
                End If
            Next
        Next
        Return Lista
    End Function

End Class
