Namespace Global.InovarServices.DALDTOs

    ''' <summary>One allowance line of a salary: its rubric, type and value (before and after the salary-reduction rate).</summary>
    Public Class DTOVencimentoAbono

        Public Property PK_VencimentoAbonos As Integer
        Public Property FK_Vencimento As Integer
        Public Property FK_Abono As Integer
        Public Property Tipo_Abono As Integer
        Public Property Codigo_Abono As String = ""
        Public Property Classificacao_Economica As String = ""
        Public Property Nome_Abono As String = ""
        Public Property Valor_Abono As Double
        Public Property Valor_AntesReducaoSalarial As Double
        Public Property _ValorMultiMoeda As Double

    End Class

End Namespace
