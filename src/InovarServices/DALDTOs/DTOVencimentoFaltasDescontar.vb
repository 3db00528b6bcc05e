Namespace Global.InovarServices.DALDTOs

    ''' <summary>One absence that an allowance discounts.</summary>
    Public Class DTOVencimentoFaltasDescontar

        ''' <summary>
        ''' FK_FaltaFuncionario points to the absence record; Tipo_Falta is its numeric type and
        ''' Nome_TipoFalta its text.
        ''' </summary>
        Public Property FK_FaltaFuncionario As Integer
        Public Property Data_Falta As String = ""
        Public Property Tipo_Falta As Integer
        Public Property Nome_TipoFalta As String = ""
        ''' <summary>
        ''' These are Doubles, so fractional days or periods fit.
        ''' </summary>
        Public Property Numero_Dias As Double
        Public Property Numero_Tempos As Double
        Public Property Descontar As Boolean

    End Class

End Namespace
