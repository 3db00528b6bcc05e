Namespace Global.InovarServices.DALDTOs

    ''' <summary>An absence type (table Faltas): code letter Fnn, description, ministry code, service-time deductions.</summary>
    Public Class DTOFaltas
        Public Property PK_Falta As Integer
        Public Property Letra As String
        Public Property Descricao As String
        Public Property Cod_ME As Integer
        Public Property Desconto_TempoServ As DTOFaltaDescontoTempoServ

        ''' <summary>The kinds of absence the salary screens deduct.</summary>
        Public Enum KTipoFalta
            Justificadas
            Injustificadas
            Greves
        End Enum

        Public Sub New()
        End Sub

        Public Sub New(PK_Falta As Integer, Letra As String, Descricao As String, Cod_ME As Integer, Desconto_TempoServ As DTOFaltaDescontoTempoServ)
            Me.PK_Falta = PK_Falta
            Me.Letra = Letra
            Me.Descricao = Descricao
            Me.Cod_ME = Cod_ME
            Me.Desconto_TempoServ = Desconto_TempoServ
        End Sub
    End Class

End Namespace
