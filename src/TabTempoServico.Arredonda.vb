Partial Class TabTempoServico

    ''' <summary>Rounds as the program's UtilService.Arredonda (the tab's day counts call it unqualified).</summary>
    Private Shared Function Arredonda(Valor As Double, CasasDecimais As Integer) As Double
        Return InovarServices.GLOBAL_.UtilService.Arredonda(Valor, CasasDecimais)
    End Function

End Class
