Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>
    ''' A staff member's overtime hours set for a month (PessoalHorasExtra), first and second hour,
    ''' day and night: in the teaching component (_L, and _LR for the previous year) and outside it
    ''' (H_D/H_N, and _AA for the previous year). A key of 0 is a person with none set yet.
    ''' </summary>
    Public Class DTOConfHorasExtraPessoal
        Public Property Pk_PessoalHorasExtra As Integer
        Public Property Fk_Pessoal As Integer
        Public Property Mes As Integer
        Public Property Horas1H_D As Double
        Public Property Horas2H_D As Double
        Public Property Horas1H_N As Double
        Public Property Horas2H_N As Double
        Public Property Horas1H_D_AA As Double
        Public Property Horas2H_D_AA As Double
        Public Property Horas1H_N_AA As Double
        Public Property Horas2H_N_AA As Double
        Public Property Nome As String = ""
        Public Property Processo As Integer
        Public Property Horas1D_L As Double
        Public Property Horas2D_L As Double
        Public Property Horas1N_L As Double
        Public Property Horas2N_L As Double
        Public Property Horas1D_LR As Double
        Public Property Horas2D_LR As Double
        Public Property Horas1N_LR As Double
        Public Property Horas2N_LR As Double

        ''' <summary>In the order CtrConfHorasExtra passes them for a new line.</summary>
        Public Sub New(Pk As Integer, FkPessoal As Integer, Mes As Integer, H1D As Double, H2D As Double, H1N As Double, H2N As Double,
                       H1D_AA As Double, H2D_AA As Double, H1N_AA As Double, H2N_AA As Double, Nome As String, Processo As Integer,
                       H1D_L As Double, H2D_L As Double, H1N_L As Double, H2N_L As Double, H1D_LR As Double, H2D_LR As Double, H1N_LR As Double, H2N_LR As Double)
            Pk_PessoalHorasExtra = Pk : Fk_Pessoal = FkPessoal : Me.Mes = Mes : Horas1H_D = H1D : Horas2H_D = H2D : Horas1H_N = H1N : Horas2H_N = H2N
            Horas1H_D_AA = H1D_AA : Horas2H_D_AA = H2D_AA : Horas1H_N_AA = H1N_AA : Horas2H_N_AA = H2N_AA : Me.Nome = Nome : Me.Processo = Processo
            Horas1D_L = H1D_L : Horas2D_L = H2D_L : Horas1N_L = H1N_L : Horas2N_L = H2N_L : Horas1D_LR = H1D_LR : Horas2D_LR = H2D_LR : Horas1N_LR = H1N_LR : Horas2N_LR = H2N_LR
        End Sub

        ''' <summary>The sixteen hour values, in the order of the constructor.</summary>
        Friend Function Horas() As Double()
            Return {Horas1H_D, Horas2H_D, Horas1H_N, Horas2H_N, Horas1H_D_AA, Horas2H_D_AA, Horas1H_N_AA, Horas2H_N_AA,
                    Horas1D_L, Horas2D_L, Horas1N_L, Horas2N_L, Horas1D_LR, Horas2D_LR, Horas1N_LR, Horas2N_LR}
        End Function

        ''' <summary>Some hour is set.</summary>
        Public ReadOnly Property TemHoras As Boolean
            Get
                Return Horas().Any(Function(h) h <> 0)
            End Get
        End Property
    End Class

End Namespace
