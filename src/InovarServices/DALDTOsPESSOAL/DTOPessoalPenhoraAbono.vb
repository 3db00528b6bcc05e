Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A group of allowances (by economic classification) and whether a garnishment is discounted from it.</summary>
    Public Class DTOPessoalPenhoraAbono
        Public Property _ClassifGrupoAbono As String = ""
        Public Property _DescricaoGrupoAbono As String = ""
        Public Property _DescontaPenhora As Boolean
    End Class

End Namespace
