Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>What the program tells its clients' services about the school: the funds requests (RequisicaoFundos) of a year.</summary>
    Public Class InovarClientesPessoal

        ''' <summary>
        ''' Each instance is one row of RequisicaoFundos as handed to the clients' services.
        ''' </summary>
        Public Class ReqFundosEnviada
            Public Property PK_RequisicaoFundos As Integer
            Public Property Ano As Integer
            Public Property Mes As Integer
            Public Property Numero As Integer
            ''' <summary>
            ''' FF is the funding-source code as an integer, while FFService returns those codes as
            ''' strings.
            ''' </summary>
            Public Property FF As Integer
            Public Property Valor As Decimal
        End Class

        ''' <summary>The year's funds requests, by month and number.</summary>
        Public Function GetRequisicoesFundos(ano As Integer) As List(Of ReqFundosEnviada)
            ' Only the year filters the rows, so every request of that year is returned.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_RequisicaoFundos, Ano_Requisicao, Mes_Requisicao, Numero_Requisicao, FF_Requisicao, Valor_Requisicao FROM RequisicaoFundos WHERE Ano_Requisicao = @ano ORDER BY Mes_Requisicao, Numero_Requisicao",
                           SQL.Parameter("ano", ano))
            ' The key and the year are read without a NULL check, so both must be present. A NULL
            ' month, number, source or value becomes 0, so a 0 there means the field was empty.
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New ReqFundosEnviada With {
                .PK_RequisicaoFundos = CInt(r("PK_RequisicaoFundos")), .Ano = CInt(r("Ano_Requisicao")),
                .Mes = If(IsDBNull(r("Mes_Requisicao")), 0, CInt(r("Mes_Requisicao"))), .Numero = If(IsDBNull(r("Numero_Requisicao")), 0, CInt(r("Numero_Requisicao"))),
                .FF = If(IsDBNull(r("FF_Requisicao")), 0, CInt(r("FF_Requisicao"))), .Valor = If(IsDBNull(r("Valor_Requisicao")), 0D, CDec(r("Valor_Requisicao")))}).ToList()
        End Function

    End Class

End Namespace
