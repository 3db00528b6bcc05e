Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' One line of a person's absence page: a notice, its record, or both. Dates are dd-MM-yyyy
    ''' text, "" while the step has not happened.
    ''' </summary>
    Public Class DTORegistoFaltasFuncionario
        Public Property PK_FaltaFuncionario As Integer
        Public Property FK_ComunicacaoFalta As Integer
        Public Property FK_Falta As Integer
        Public Property _FKPessoal As Integer
        Public Property Letra As String = ""
        Public Property NomeFalta As String = ""
        Public Property DataCriacao_Comunicacao As String = ""
        Public Property Data_Comunicacao As String = ""
        Public Property Data_Autorizacao As String = ""
        Public Property Tipo_Autorizacao As String = ""
        Public Property Observacoes_Autorizacao As String = ""
        Public Property Data_Falta As String = ""
        Public Property Tempos As Integer
        Public Property Falta_SegDia As Boolean
        Public Property Horas As Decimal
        Public Property Meio_Dia As Boolean
        Public Property Motivo_Falta As String = ""
        Public Property InformServicos As String = ""
        Public Property Data_Deferido As String = ""
        Public Property Deferido As Boolean
        Public Property Rectificar_RegistoFalta As Boolean
        ''' <summary>"N/A" without a record, "--" not deducted, "Sim" deducted from a salary.</summary>
        Public Property Descontou_Vencimento As String
        Public Property FK_ConvencaoMedico As Integer
        Public Property JustificacaoWeb As Boolean
        Public Property _ClassificacaoFaltaSigla As String = ""
        Public Property _ClassificacaoFaltaDescricao As String = ""
        Public Property _TemJustificacaoFalta As Boolean
        ''' <summary>The person's Docente: "S" teacher, "N" other staff (the lists to authorise and to rule on).</summary>
        Public Property Docente As String = ""
    End Class

End Namespace
