Namespace Global.InovarDal.PessoalOrmModel

    ''' <summary>A worker's exit as SIOE's register of exits asks it (table SaidasTrabalhadorSIOE): month, NIF, dates, motive and sub-motive.</summary>
    Public Class SaidaTrabalhadorSIOE
        Public Property Id As Integer
        Public Property Ano As Integer
        Public Property Mes As Integer
        Public Property NIF As String = ""
        Public Property DataSaida As Date
        Public Property MotivoSaida As Integer
        Public Property SubMotivoSaida As Integer
        Public Property DataEntrada As Date?
        Public Property CodigoSIOE As String = ""
        Public Property Designacao As String = ""
    End Class

End Namespace
