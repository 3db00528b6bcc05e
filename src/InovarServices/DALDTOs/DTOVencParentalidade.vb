Namespace Global.InovarServices.DALDTOs

    ''' <summary>Parental-leave detail of a salary.</summary>
    Public Class DTOVencParentalidade

        ''' <summary>
        ''' Mes_Inicio is a month number. The three lists below start empty with the object, so rows
        ''' can be appended at once.
        ''' </summary>
        Public Property PK_VencimentoParentalidade As Integer
        Public Property Mes_Inicio As Integer
        Public Property Lista_Faltas As List(Of DTOVencimentoFaltasDescontar) = New List(Of DTOVencimentoFaltasDescontar)
        Public Property Parentalidade_Dias As List(Of DTOParentalidadeDias) = New List(Of DTOParentalidadeDias)
        Public Property Parentalidade_Meses As List(Of DTOParentalidadeMeses) = New List(Of DTOParentalidadeMeses)
        ''' <summary>
        ''' Total_Dias is a whole count, while the money figures are Doubles. The retroactives are
        ''' split between Retroactivo_Ano and Retroactivo_AnosAnteriores.
        ''' </summary>
        Public Property Total_Dias As Integer
        Public Property Total_ValorIliquido As Double
        Public Property ValorTotal_Meses As Double
        Public Property Valor_Subsidio As Double
        Public Property Retroactivo_Ano As Double
        Public Property Retroactivo_AnosAnteriores As Double

    End Class

End Namespace
