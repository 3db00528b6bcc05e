Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A person's career progression: current and new pay position and base pay, the dates, and the pay values it was reckoned with in the salary months it touched.</summary>
    Public Class DTOPessoalProgressaoCarreira

        Public Property _PKRegisto As Integer
        Public Property _FKPessoal As Integer
        Public Property _NumProcesso As Integer
        Public Property _Nome As String = ""
        Public Property _Docente As Boolean
        Public Property _EstatutoCarreiraDocente As Boolean
        Public Property _AtivoParaVencimento As Boolean
        Public Property _IndiceAtual As Integer
        Public Property _VencimentoBaseAtual As Double
        Public Property _DataEscalaoAtual As String = ""
        Public Property _NovoIndice As Integer
        Public Property _NovoVencimentoBase As Double
        Public Property _NovaDataEscalao As String = ""
        Public Property _ValorAlteracaoParaVencimento As Double
        Public Property _ValorJaneiro2018 As Double
        Public Property _ValorSetembro2018 As Double
        Public Property _ValorMaio2019 As Double
        Public Property _ValorDezembro2019 As Double

    End Class

End Namespace
