Namespace Global.InovarServices.DALDTOs

    ''' <summary>A school of the MISI registry (Misi.EscolasMISI): its code, its cluster's code, name, whether it is the cluster's head school ("S"/"N") and its parish code.</summary>
    Public Class DTOEscola
        Public Property Cod_Escola As String = ""
        Public Property Agrup_ID As String = ""
        Public Property Nome As String = ""
        Public Property Sede As String = ""
        Public Property Freguesia As String = ""
    End Class

End Namespace
