Namespace Global.InovarServices.DALDTOs

    ''' <summary>An absence that discounts from a period of service (table PessoalTempoServicoFaltas): days and teaching times, and how much of each to discount.</summary>
    Public Class DTOPessoalTempoServFaltas
        Public Property PK_PessoalTempoServFaltas As Integer
        ''' <summary>
        ''' Links the absence to the PK_PessoalTempoServico of the period whose Lista_Faltas holds
        ''' it.
        ''' </summary>
        Public Property FK_PessoalTempoServico As Integer
        Public Property FK_Falta As Integer
        Public Property Nome_Falta As String = ""
        ''' <summary>
        ''' Days and teaching times are Doubles, so fractions such as half a day fit.
        ''' </summary>
        Public Property Dias_Falta As Double
        Public Property Tempos_Falta As Double
        ''' <summary>
        ''' The amounts to discount are stored separately from the amounts missed; nothing here caps
        ''' them at Dias_Falta or Tempos_Falta.
        ''' </summary>
        Public Property Descontar_Dias As Double
        Public Property Descontar_Tempos As Double

        ''' <summary>
        ''' An empty absence, with every number 0 and Nome_Falta "".
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(PK_PessoalTempoServFaltas As Integer, FK_PessoalTempoServico As Integer, FK_Falta As Integer, Nome_Falta As String,
                       Dias_Falta As Double, Tempos_Falta As Double, Descontar_Dias As Double, Descontar_Tempos As Double)
            ' Me. is required because the parameters share the properties' names; the arguments
            ' follow declaration order.
            Me.PK_PessoalTempoServFaltas = PK_PessoalTempoServFaltas : Me.FK_PessoalTempoServico = FK_PessoalTempoServico : Me.FK_Falta = FK_Falta
            Me.Nome_Falta = Nome_Falta : Me.Dias_Falta = Dias_Falta : Me.Tempos_Falta = Tempos_Falta
            Me.Descontar_Dias = Descontar_Dias : Me.Descontar_Tempos = Descontar_Tempos
        End Sub
    End Class

End Namespace
