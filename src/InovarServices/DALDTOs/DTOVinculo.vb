Namespace Global.InovarServices.DALDTOs

    ''' <summary>A bond (vínculo) of staff to the school (table Me_Acesso), with its MISI code and description.</summary>
    Public Class DTOVinculo
        Public Property PK_Vinculo As Integer
        Public Property Vinculo As String = ""
        Public Property Abreviatura As String = ""
        Public Property _CodigoMISI As Integer
        Public Property _DescricaoMISI As String = ""
    End Class

End Namespace
