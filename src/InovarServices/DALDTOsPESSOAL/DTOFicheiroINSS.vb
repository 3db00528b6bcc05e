Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A school's INSS file of one payroll month: the employer's NISS and the lines.</summary>
    Public Class DTOFicheiroINSS
        Public Property _PKFicheiroINSS As Integer
        Public Property _NISSEntidade As String = ""
        Public Property _FicheiroINSSValores As New List(Of DTOLinhaFicheiroINSS)
    End Class

End Namespace
