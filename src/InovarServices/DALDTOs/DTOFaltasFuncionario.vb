Namespace Global.InovarServices.DALDTOs

    ''' <summary>One absence record (table FaltasFuncionario) with its medical justification (JustificacoesWeb).</summary>
    Public Class DTOFaltasFuncionario
        ''' <summary>
        ''' No string has an initializer, so the strings are Nothing until set.
        ''' </summary>
        Public Property PK_FaltaFuncionario As Integer
        Public Property FK_Funcionario As Integer
        Public Property FK_Falta As Integer
        Public Property Data_Falta As String
        ''' <summary>
        ''' Tempos is a whole count and Horas is a Decimal. Meio_Dia and Falta_SegDia are separate
        ''' flags for the same absence.
        ''' </summary>
        Public Property Tempos As Integer
        Public Property Falta_SegDia As Boolean
        Public Property Horas As Decimal
        Public Property Meio_Dia As Boolean
        Public Property Motivo_Falta As String
        Public Property FK_ConvencaoMedico As Integer
        Public Property Numero_Convencao As String
        Public Property Cedula_Medico As String
        Public Property _CentroSaudeCodigo As String
        Public Property _CentroSaudeDescricao As String
    End Class

End Namespace
