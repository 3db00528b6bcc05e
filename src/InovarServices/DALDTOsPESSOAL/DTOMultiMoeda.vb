Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A multi-currency school's month: the exchange rate, its date, and each salary's values in euros and in the other currency.</summary>
    Public Class DTOMultiMoeda

        Public Property _PKMultiMoeda As Integer
        Public Property _TaxaCambio As Double
        Public Property _DataTaxaCambio As Date
        Public Property _LinhasVencimento As New List(Of DTOMultiMoedaLinha)

    End Class

End Namespace
