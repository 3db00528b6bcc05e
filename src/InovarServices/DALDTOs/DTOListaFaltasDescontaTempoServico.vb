Namespace Global.InovarServices.DALDTOs

    ''' <summary>The absences of a period of service by kind, with the days each discounts from seniority, retirement, competitions and progression.</summary>
    Public Class DTOListaFaltasDescontaTempoServico
        Public Property PK_Falta As Integer
        Public Property FK_PessoalTempoServico As Integer
        Public Property Descricao_Falta As String = ""
        Public Property Dias_Faltas As Double
        Public Property TemposHoras_Faltas As Double
        Public Property Descontar_Antiguidade As Double
        Public Property Descontar_Aposentacao As Double
        Public Property Descontar_Concurso As Double
        Public Property Descontar_Progressao As Double
    End Class

End Namespace
