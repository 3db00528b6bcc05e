Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The payroll totals the IGEFE funds request (Mod. RF3) carries: net pay and the deductions.</summary>
    Public Class ContabilidadePOCEService

        ''' <summary>
        ''' Euro totals for one month and funding source, filled only by the query below.
        ''' </summary>
        Public Class DtoIGEFETotaisReqFundosPessoal
            Public Property _Liquido As Double
            Public Property _IRS As Double
            Public Property _ADSE As Double
            Public Property _CGA As Double
            Public Property _SS As Double
            Public Property _OutrosDesc As Double
        End Class

        ''' <summary>The month's salaries of a funding source: net pay, IRS, ADSE, CGA and SS deductions, and the other deductions.</summary>
        Public Function GetTotaisLiqDesc_ReqFundos_Pessoal_IGEFE(Ano As Integer, Mes As Integer, FF As Integer) As DtoIGEFETotaisReqFundosPessoal
            ' Builds a subquery summing the deduction lines whose Descontos.Desconto equals Nome,
            ' aliased with that same name, so Desconto("IRS") yields a column read back as
            ' r("IRS").
            Dim Desconto = Function(Nome As String) "(SELECT IFNULL(SUM(x.Valor), 0) FROM VencimentosDescontos x JOIN Vencimentos w ON w.PK_Vencimento = x.FK_Vencimento JOIN Descontos d ON d.PK_Desconto = x.FK_Desconto " &
                                                    "WHERE w.Ano = @a AND w.Mes = @m AND w.FonteFinanciamento = @ff AND d.Desconto = '" & Nome & "') AS " & Nome
            ' Every column is a scalar subquery wrapped in IFNULL(…, 0), so the query returns one
            ' row with no nulls, even for a month without salaries.
            Dim r = SQL.Q(SQL.BdItem.Pessoal, "SELECT (SELECT IFNULL(SUM(TotalReceber), 0) FROM Vencimentos WHERE Ano = @a AND Mes = @m AND FonteFinanciamento = @ff) AS Liquido, " &
                          "(SELECT IFNULL(SUM(TotalDescontos), 0) FROM Vencimentos WHERE Ano = @a AND Mes = @m AND FonteFinanciamento = @ff) AS Descontos, " &
                          Desconto("IRS") & ", " & Desconto("ADSE") & ", " & Desconto("CGA") & ", " & Desconto("SS"),
                          SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)).Rows(0)
            Dim Dto As New DtoIGEFETotaisReqFundosPessoal With {._Liquido = CDbl(r("Liquido")), ._IRS = CDbl(r("IRS")), ._ADSE = CDbl(r("ADSE")), ._CGA = CDbl(r("CGA")), ._SS = CDbl(r("SS"))}
            ' Other deductions are the total deductions minus the four named ones, rounded to
            ' cents. For example, 1000 − 300 IRS − 35 ADSE − 110 CGA − 0 SS gives 555.
            Dto._OutrosDesc = Math.Round(CDbl(r("Descontos")) - Dto._IRS - Dto._ADSE - Dto._CGA - Dto._SS, 2)
            Return Dto
        End Function

    End Class

End Namespace
