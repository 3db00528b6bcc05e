Partial Public Class Utils

    ''' <summary>As VerificaDatasValidasAnoLectivo(Data, Inicio, Fim), telling the user when the date is outside the school year.</summary>
    Public Shared Function VerificaDatasValidasAnoLectivo(ByVal Formulario As Object, ByVal Data As Date, ByVal Inicio As Date, ByVal Fim As Date) As Boolean
        If VerificaDatasValidasAnoLectivo(Data, Inicio, Fim) Then Return True
        MostraMessageBox("Validação de Campos", "A data tem de estar entre " & Inicio.ToString("dd-MM-yyyy") & " e " & Fim.ToString("dd-MM-yyyy") & ".")
        Return False
    End Function

End Class
