Namespace Global.InovarServices.DALDTOs

    ''' <summary>The school's data for the payroll files: NIF, Social Security and CGA codes, and the DGT transfer file's codes.</summary>
    Public Class DTODadosEscolaInovarPessoal
        Public Property NIF_Escola As String = ""
        Public Property Codigo_SS As String = ""
        Public Property Numero_SS As String = ""
        Public Property Descricao_SS As String = ""
        Public Property NumGuia_CGA As String = ""
        Public Property Referencia_CGA As String = ""
        Public Property Descricao_CGA As String = ""
        Public Property Referencia_TransfCGA As String = ""
        Public Property FicheiroDGT_Codigo As String = ""
        Public Property FicheiroDGT_Balcao As String = ""
        Public Property FicheiroDGT_ContaEmissora As String = ""
    End Class

End Namespace
