Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Namespace Global.InovarServices.Pessoal

    ''' <summary>Deductions of the Portuguese schools abroad (Angola, Cabo Verde): INSS, IRT and the Portuguese social contributions.</summary>
    Partial Public Class VencimentosAngolaService

        ''' <summary>INSS: the deduction's rate (Descontos.Taxa) on all the month's pay.</summary>
        Public Function CalculaDesconto_INSS(FK_Pessoal As Integer, FK_Desconto As Integer, FKPessoalDesconto As Integer, Abonos As List(Of DTOVencimentoAbono)) As DTOVencimentoDesconto
            Dim d = If(New VencimentosService().DaDesconto(FK_Desconto), New DTOVencimentoDesconto With {.FK_Desconto = FK_Desconto, .Tipo_Desconto = 80})
            Dim taxa = New UtilVencimentosService().DaTaxaDescontoDoDesconto(FK_Desconto)
            d._ValorIncidenciaDesconto = UtilService.Arredonda(Abonos.Sum(Function(a) a.Valor_Abono), 2)
            d.Valor_Desconto = UtilService.Arredonda(d._ValorIncidenciaDesconto * taxa / 100, 2)
            d._ObservacoesVencDesconto = "(" & taxa & "%)"
            Return d
        End Function

        ''' <summary>IRT: the withholding of the year's IRT table (TabelaIRS, table 100 in Angola, 101 in Cabo Verde) on all the month's pay.</summary>
        Public Function CalculaDesconto_IRT(IDEscola As Integer, Ano As Integer, Abonos As List(Of DTOVencimentoAbono), FK_Desconto As Integer, FK_Vinculo As Integer, EscolaCaboVerde As Boolean) As DTOVencimentoDesconto
            Dim d = If(New VencimentosService().DaDesconto(FK_Desconto), New DTOVencimentoDesconto With {.FK_Desconto = FK_Desconto, .Tipo_Desconto = 100})
            d._ValorIncidenciaDesconto = UtilService.Arredonda(Abonos.Sum(Function(a) a.Valor_Abono), 2)
            Dim r = New TabelasIRSService().CalculaRetencao(Ano, If(EscolaCaboVerde, 101, 100), d._ValorIncidenciaDesconto, 0)
            d.Valor_Desconto = r.Valor_Desconto
            d._ObservacoesVencDesconto = "Taxa " & UtilService.Arredonda(r.Taxa * 100, 2) & "%, parcela a abater " & r.Parcela_Abater
            Return d
        End Function

        ''' <summary>
        ''' A Portuguese social contribution (types 130, 140, 150) on the base pay (SFN excluded): the
        ''' worker's rate (DescontoVB) and the employer's (TaxaPT).
        ''' </summary>
        Public Function CalculaDesconto_ContribuicoesSociaisPortugal(Venc As DTOVencimento, IDEscola As Integer, Ano As Integer, Mes As Integer, Tipo As Integer, DescontoVB As Double, TaxaPT As Double) As DTOVencimentoDesconto
            Dim incidencia = UtilService.Arredonda(Venc.Vencimentos_Abonos.Where(Function(a) a.Tipo_Abono = VencimentoDTO.TipoAbono.Diversos).Sum(Function(a) a.Valor_Abono), 2)
            Dim d As New DTOVencimentoDesconto With {.Tipo_Desconto = Tipo, ._IncidenciaVBPT = incidencia, ._TaxaPT = TaxaPT}
            d.Valor_Desconto = UtilService.Arredonda(incidencia * DescontoVB, 2)
            d._DescontoVBPT = d.Valor_Desconto
            d._EntidadeVBPT = UtilService.Arredonda(incidencia * TaxaPT, 2)
            d._ObservacoesVencDesconto = "(" & UtilService.Arredonda(DescontoVB * 100, 3) & "%)"
            Return d
        End Function

    End Class

End Namespace
