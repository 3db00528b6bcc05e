' Recomputes the Christmas subsidy paid in twelfths from values typed into the form's text boxes,
' and writes the reduction rate, reduced base and monthly amount back into them. The year and
' month properties are passed to the rate lookup.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices.Pessoal

Partial Class JSubsidioFerias_Natal_AposSet2015
    Inherits InovarMais.Core.Web.FormBase

#Region "Propriedades"

    <Browsable(False)> Public Property DTO_VencSFN As DTOVencSFN
    <Browsable(False)> Public Property PDocente As Boolean
    <Browsable(False)> Public Property PVencBase As Double
    <Browsable(False)> Public Property AplicouTaxa As Boolean
    ''' <summary>
    ''' Used with mesVencimento only when Tipo is "VB", to pick the reduction rate.
    ''' </summary>
    <Browsable(False)> Public Property anoVencimento() As Int32
    <Browsable(False)> Public Property mesVencimento() As Int32
#End Region

#Region "Calculos Externos"


    ''' <summary>
    ''' "VB" recomputes both rate and reduced base, "T" recomputes only the reduced base from the
    ''' typed rate, and any other Tipo reuses the reduced base already in its box.
    ''' </summary>
    Private Sub CalculaValorNatalDuodecimos(ByVal Tipo As String)
        Dim ValorVencBase As Double = 0
        Dim PercentualTaxaReducaoNatal As Double = 0
        Dim ValorSubBaseNatal As Double = 0
        Dim ValorTotalNatal As Double = 0
        Dim ValorNatalOutrosNatal As Double = 0

        ' Non-numeric text leaves the value at 0, so a blank box counts as zero.
        If IsNumeric(Me.txtOutrosRendimentosNatal.Text) Then ValorNatalOutrosNatal = CDbl(Me.txtOutrosRendimentosNatal.Text)
        If IsNumeric(Me.txtVencBaseNatal2013.Text) Then ValorVencBase = CDbl(Me.txtVencBaseNatal2013.Text)
        If IsNumeric(Me.txtTaxaReducaoNatal.Text) Then PercentualTaxaReducaoNatal = CDbl(Me.txtTaxaReducaoNatal.Text)
        If IsNumeric(Me.txtSubBaseNatal2.Text) Then ValorSubBaseNatal = CDbl(Me.txtSubBaseNatal2.Text)

        Select Case Tipo
            Case "VB" 'Foi alterado o Vencimento Base, recalcula a taxa e assim...
                If _NaoTemDescontosParaTaxa Then
                    'Para ativos sem descontos facultativos as taxas não se aplicam
                    PercentualTaxaReducaoNatal = 0
                Else
                    ' The rate is looked up on base plus other income but is then applied to the
                    ' base alone.
                    PercentualTaxaReducaoNatal = sUtilVenc.CalculaValorPercentagemReducaoSalarial(ValorVencBase + ValorNatalOutrosNatal, anoVencimento, mesVencimento)
                End If
                ValorSubBaseNatal = sUtilVenc.AplicaTaxaAValor(ValorVencBase, PercentualTaxaReducaoNatal)
                ' Runs after the rate was applied and overrides it, leaving the base unreduced.
                If _AguardaApos Then
                    PercentualTaxaReducaoNatal = 0
                    ValorSubBaseNatal = ValorVencBase
                End If

                Me.txtTaxaReducaoNatal.Text = PercentualTaxaReducaoNatal
                Me.txtSubBaseNatal2.Text = ValorSubBaseNatal
            Case "T" 'Foi alterado um valor da Taxa então...
                ValorSubBaseNatal = sUtilVenc.AplicaTaxaAValor(ValorVencBase, PercentualTaxaReducaoNatal)
                Me.txtSubBaseNatal2.Text = ValorSubBaseNatal
            Case Else
        End Select

        ' One twelfth rounded to cents: a reduced base of 1000 gives 83.33.
        ValorTotalNatal = Math.Round(ValorSubBaseNatal / 12, 2)
        Me.txtTotal_N2013.Text = ValorTotalNatal
    End Sub
#End Region
End Class
