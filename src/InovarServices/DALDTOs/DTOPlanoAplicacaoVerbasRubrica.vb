Namespace Global.InovarServices.DALDTOs

    ''' <summary>One rubric line of a funds application plan: the month's charges and the amounts requested and spent so far in the year.</summary>
    Public Class DTOPlanoAplicacaoVerbasRubrica
        Public Property PK_PlanoAplicacaoVerbasRubrica As Integer
        Public Property FK_Rubrica As Integer
        Public Property Sigla_Rubrica As String = ""
        Public Property Descricao_Rubrica As String = ""
        Public Property Abreviatura_Rubrica As String = ""
        Public Property Rubrica_Docente As Boolean
        Public Property Rubrica_Retroactivo As Boolean
        Public Property Encargos_Mes As Double
        Public Property Requisitado_Acumulado As Double
        Public Property Dispendido_Acumulado As Double
    End Class

End Namespace
