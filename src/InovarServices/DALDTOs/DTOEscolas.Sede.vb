Namespace Global.InovarServices.DALDTOs

    Partial Public Class DTOEscolas
        ''' <summary>"S"/"N" for a school (whether it heads its cluster); "AA" for the cluster itself.</summary>
        Public Property Sede As String = ""
    End Class

End Namespace
