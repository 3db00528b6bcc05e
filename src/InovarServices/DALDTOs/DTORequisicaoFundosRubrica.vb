Namespace Global.InovarServices.DALDTOs

    ''' <summary>One rubric line of a funds request: the amount asked per activity (190..957), its total, the payroll sheets' amount, the balances and the payment date (empty until paid).</summary>
    Public Class DTORequisicaoFundosRubrica
        Public Property PK_RequisicaoFundos_Rubrica As Integer
        Public Property FK_Rubrica As Integer
        Public Property FK_FolhasVencimentosDescricaoRubricas As Integer
        Public Property Sigla_Rubrica As String = ""
        Public Property Descricao_Rubrica As String = ""
        Public Property Abreviatura_Rubrica As String = ""
        Public Property Rubrica_Docente As Boolean
        Public Property Rubrica_Retroactivo As Boolean
        Public Property Valor_Activ190 As Double
        Public Property Valor_Activ191 As Double
        Public Property Valor_Activ192 As Double
        Public Property Valor_Activ197 As Double
        Public Property Valor_Activ198 As Double
        Public Property Valor_Activ199 As Double
        Public Property Valor_Activ519 As Double
        Public Property Valor_Activ957 As Double
        Public Property Valor_Total As Double
        Public Property Valor_Folhas As Double
        Public Property Saldo_Anterior As Double
        Public Property Saldo_Seguinte As Double
        Public Property Data_Pagamento As String = ""
    End Class

End Namespace
