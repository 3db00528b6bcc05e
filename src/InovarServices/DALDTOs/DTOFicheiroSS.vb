Namespace Global.InovarServices.DALDTOs

    ''' <summary>A school's social security file of one payroll month: its saved lines (one per worker, nature and reference month).</summary>
    Public Class DTOFicheiroSS
        Public Property PK_FicheiroSS As Integer
        Public Property Ano_Ficheiro As Integer
        Public Property Mes_Ficheiro As Integer
        Public Property FicheiroSS_Valores As New List(Of DTOLinhaFicheiroSS)
    End Class

End Namespace
