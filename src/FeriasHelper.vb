''' <summary>
''' Helper para formatação de férias em horas.
''' </summary>
Public Class FeriasHelper

    ''' <summary>
    ''' Formata férias em HH:MM para exibição: "X dias e meio", "X dias", "X horas", "X minutos", etc.
    ''' </summary>
    ''' <param name="totalMinutos">Total de minutos de férias</param>
    ''' <returns>String formatada (ex: "1 dia e meio", "20 dias", "8 dias e 5 horas")</returns>
    Public Shared Function FormataDiasHoras(totalMinutos As Integer) As String
        ' One day is a 7-hour working day, 420 minutes, so 210 minutes is half a day.
        Dim DIA = 7 * 60 '7 horas

        ' Example: 3570 minutes is 8 days with 210 left, giving "8 dias e meio". 3660 minutes is 8
        ' days with 300 left, giving "8 dias e 5 horas".
        Dim dias As Integer = totalMinutos \ DIA
        Dim minutosRestantes As Integer = totalMinutos Mod DIA

        ' Caso especial: meio dia
        If minutosRestantes = 210 Then
            If dias > 0 Then
                Return dias & If(dias = 1, " dia", " dias") & " e meio"
            Else
                Return "Meio dia"
            End If
        End If

        Dim horas As Integer = minutosRestantes \ 60
        Dim minutos As Integer = minutosRestantes Mod 60

        Dim partes As New List(Of String)
        If dias > 0 Then partes.Add(dias & If(dias = 1, " dia", " dias"))

        If horas > 0 AndAlso minutos = 0 Then
            partes.Add(horas & If(horas = 1, " hora", " horas"))
        ElseIf horas = 0 AndAlso minutos > 0 Then
            partes.Add(minutos & " minutos")
        ElseIf horas > 0 AndAlso minutos > 0 Then
            partes.Add(horas & If(horas = 1, " hora", " horas") & If(minutos = 30, " e meia", " e " & minutos & " minutos"))
        End If

        ' Reached when both the day count and the remainder are zero, e.g. 0 minutes.
        If partes.Count = 0 Then Return "0 dias"
        Return String.Join(" e ", partes)
    End Function

    ''' <summary>
    ''' Retorna "excedeu" se o total é negativo, "falta" se resta apenas um dia, meio dia, uma hora ou um minuto, caso contrário "faltam".
    ''' </summary>
    Public Shared Function GetVerboFaltar(totalMinutos As Integer) As String
        ' Negative totals are reported as exceeded before any day arithmetic, so the values below
        ' are never negative.
        If totalMinutos < 0 Then
            Return "excedeu"
        End If

        ' Verifica se é apenas um dia (7 horas)
        Dim DIA = 7 * 60
        Dim TotalAbs = Math.Abs(totalMinutos)
        Dim dias As Integer = TotalAbs \ DIA
        Dim minutosRestantes As Integer = TotalAbs Mod DIA
        Dim horas As Integer = minutosRestantes \ 60
        Dim minutos As Integer = minutosRestantes Mod 60

        ' Any total from 420 to 839 minutes counts as one day and takes the singular, e.g. 500
        ' minutes.
        If dias = 1 Then
            Return "falta"
        ElseIf dias = 0 AndAlso minutosRestantes = 210 Then ' Meio dia (3h30) é tratado como 0.5 dias
            Return "falta"
        ElseIf dias = 0 AndAlso horas = 1 AndAlso minutos = 0 Then
            Return "falta"
        ElseIf dias = 0 AndAlso horas = 0 AndAlso minutos = 1 Then
            Return "falta"
        End If

        ' Every other non-negative total takes the plural, including 0 and 120 minutes.
        Return "faltam"
    End Function
End Class
