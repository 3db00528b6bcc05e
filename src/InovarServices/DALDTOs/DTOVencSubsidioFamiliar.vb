Namespace Global.InovarServices.DALDTOs

    ''' <summary>Family allowance of a salary.</summary>
    Public Class DTOVencSubsidioFamiliar

        ''' <summary>
        ''' The bracket name starts empty. Children are counted as integers per group, and each
        ''' group has its own Double value.
        ''' </summary>
        Public Property Escalao_Abono As String = ""
        Public Property Filhos_Menor12Meses As Integer
        Public Property Filhos_Maior12Meses As Integer
        Public Property Filhos_Maior12Menor36 As Integer
        Public Property Filhos_Def As Integer
        Public Property Valor_FilhosMenor12 As Double
        Public Property Valor_FilhosMaior12 As Double
        Public Property Valor_Maior12Menor36 As Double
        Public Property Valor_FilhosDef As Double
        ''' <summary>
        ''' The pregnancy, single-parent and additional amounts sit outside the per-child counts.
        ''' The retroactives are split into the current year and earlier years.
        ''' </summary>
        Public Property Valor_Gravidez As Double
        Public Property Valor_RegimeMonoparental As Double
        Public Property Montante_Adicional As Double
        Public Property Retroactivo_Ano As Double
        Public Property Retroactivo_AnosAnteriores As Double

    End Class

End Namespace
