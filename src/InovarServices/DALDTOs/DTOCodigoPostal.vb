Namespace Global.InovarServices.DALDTOs

    ''' <summary>A postal code of the MISI list (T_Codigos_Postais): its key, the two parts and the locality.</summary>
    Public Class DTOCodigoPostal
        Public Property ID As Integer
        Public Property CP4 As String = ""
        Public Property CP3 As String = ""
        Public Property Localidade As String = ""
    End Class

End Namespace
