Namespace Global.InovarServices.DALDTOs

    ''' <summary>A step of a staff member's pay position (table PessoalEscaloes): the step, index, pay and the dates of change.</summary>
    Public Class DTOEscaloesPessoal
        Public Property PK_PessoalEscalao As Integer
        Public Property FK_Escalao As Integer
        Public Property Escalao As String = ""
        Public Property Anos As Integer
        Public Property Indice As Integer
        Public Property Vencimento As Double
        Public Property DataAlteracao As String = ""
        Public Property DataMudanca As String = ""
        Public Property Posicao_Remuneratoria As String = ""

        Public Sub New()
        End Sub

        ''' <summary>The order of DadosIrsPosicaoRemuneratoria.GuardaEscaloes and JInsereData.</summary>
        Public Sub New(PK_PessoalEscalao As Integer, FK_Escalao As Integer, Escalao As String, Anos As Integer, Indice As Integer, Vencimento As Double, DataAlteracao As String, DataMudanca As String, Posicao_Remuneratoria As String)
            Me.PK_PessoalEscalao = PK_PessoalEscalao : Me.FK_Escalao = FK_Escalao : Me.Escalao = Escalao : Me.Anos = Anos : Me.Indice = Indice : Me.Vencimento = Vencimento : Me.DataAlteracao = DataAlteracao : Me.DataMudanca = DataMudanca : Me.Posicao_Remuneratoria = Posicao_Remuneratoria
        End Sub
    End Class

End Namespace
