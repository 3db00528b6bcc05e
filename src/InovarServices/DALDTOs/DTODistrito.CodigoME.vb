Namespace Global.InovarServices.DALDTOs

    Partial Public Class DTODistrito
        ''' <summary>The district's official two-digit code (Me_Distrito.Codigo); mainland districts are 01-18.</summary>
        Public Property Codigo_ME As String = ""
    End Class

End Namespace
