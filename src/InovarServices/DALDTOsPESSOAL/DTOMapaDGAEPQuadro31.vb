Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>SIOE map 3: the month's pay of the staff of a category: base pay, holiday and Christmas subsidies, meal allowance, regular supplements, overtime, other supplements and hours.</summary>
    Public Class DTOMapaDGAEPQuadro31
        Public Property Nome_Categoria As String = ""
        Public Property Numero_Func As Integer
        Public Property Total_RemunBase As Double
        Public Property Total_SFN As Double
        Public Property Total_SubRefeicao As Double
        Public Property Total_SuplRemunRegul As Double
        Public Property Total_RemunTrabSupl As Double
        Public Property Total_OutrosSupl As Double
        Public Property Total_HorasRemun As Double
        Public Property Total_HorasSupl As Double
        Public Property Lista_Pessoal As New List(Of DALDTOs.DTODadosFuncIdentificacao)
    End Class

End Namespace
