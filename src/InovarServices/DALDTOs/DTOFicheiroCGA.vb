Namespace Global.InovarServices.DALDTOs

    ''' <summary>A school's CGA file of one payroll month and its lines (one per worker with a CGA quota).</summary>
    Public Class DTOFicheiroCGA
        Public Property PK_FicheiroCGA As Integer
        Public Property Ano_Ficheiro As Integer
        Public Property Mes_Ficheiro As Integer
        Public Property FicheiroCGA_Valores As New List(Of DTOLinhaFicheiroCGA)
    End Class

End Namespace
