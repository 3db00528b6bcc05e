Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalAngolaService

        ''' <summary>
        ''' How a staff member of a multi-currency school is paid (TabFiscal): all in the local currency (the stored default
        ''' ""), part in euros, only overtime in euros, or all in euros; the euro kinds take a separate euro base pay.
        ''' </summary>
        Public Function GetTiposVencimentoMultimoeda() As Dictionary(Of String, String)
            Return New Dictionary(Of String, String) From {{"", "Moeda local"}, {"MultimoedaPT", "Multimoeda (moeda local e PT)"},
                                                           {"SoHorasExtrasPT", "Só horas extraordinárias em PT"}, {"SoPT", "Só PT"}}
        End Function

    End Class

End Namespace
