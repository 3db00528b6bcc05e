Namespace Global.InovarServices.DALDTOs

    ''' <summary>A payroll sheet of a funds request as the output-file screens list it (the screens declare the list and read no member of it).</summary>
    Public Class DTOFolhaVencReqFundosParaFicheiros
    End Class

End Namespace
