Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>One absence of a staff member exported to the municipality: the day, the absence's code and name, and how much of the day (days, hours).</summary>
    Public Class DTOMunicipInfoPessoalAusencias
        Public Property NumeroMunicipio As String
        Public Property NIF As String
        Public Property Data As Date
        Public Property CodigoFalta As String
        Public Property Falta As String
        Public Property Dias As Decimal
        Public Property Horas As Decimal
    End Class

End Namespace
