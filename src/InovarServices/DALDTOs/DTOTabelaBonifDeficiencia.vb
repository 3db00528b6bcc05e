Namespace Global.InovarServices.DALDTOs

    ''' <summary>A disability bonus of the family allowance of a school's year (TabelaBonificacoesDeficiencia): age group and amount.</summary>
    Public Class DTOTabelaBonifDeficiencia
        Public Property PK_TabelaBonifDef As Integer
        Public Property Descricao_Valor As String = ""
        Public Property Valor_Bonificacao As Double
    End Class

End Namespace
