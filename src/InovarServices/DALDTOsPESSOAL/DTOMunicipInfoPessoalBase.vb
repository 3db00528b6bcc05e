Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A staff member the school exports to the municipality (Pessoal.ExportarParaMunicipio), with the municipality's number.</summary>
    Public Class DTOMunicipInfoPessoalBase
        Public Property NumeroMunicipio As String
        Public Property NumProcesso As Integer
        Public Property Nome As String
        Public Property NIF As String
        Public Property Email As String
        Public Property Docente As Boolean
    End Class

End Namespace
