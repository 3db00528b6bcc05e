Namespace Global.InovarServices.DALDTOs

    ''' <summary>A performance-evaluation grade (table TabelaAvaliacaoDesempenho).</summary>
    Public Class DTOClassifAvaliacaoDesempenho
        Public Property PK_TabelaAvaliacaoDesempenho As Integer
        ''' <summary>
        ''' The grade is text and starts as "", so a grade that was never set reads as empty rather
        ''' than Nothing.
        ''' </summary>
        Public Property Nota_Avaliacao As String = ""
    End Class

End Namespace
