' Holds the holiday and Christmas subsidy form's events and designer-hidden properties, and
' computes the Christmas value from the form's text boxes. CalculaValorNatalDuodecimos reads other
' income, base salary and reduction rate, then either derives the rate for the year and month in
' anoVencimento and mesVencimento ("VB") or uses the typed rate ("T"), and writes the result into
' txtTotal_N2013.
Partial Public Class JSubsidioFerias_Natal_Apos2018
    Inherits InovarMais.Core.Web.FormBase

#Region "Eventos"
    Public Event AlterouDadosFerias As AlterouDadosFeriasEventHandler
    Public Event AlterouDadosNatal As AlterouDadosNatalEventHandler
    Public Event AlteracoesObrigatoriasFacultativas As AlteracoesObrigatoriasFacultativasEventHandler
    Public Event AlteracoesObrigatoriasFacultativasR As AlteracoesObrigatoriasFacultativasREventHandler
    Public Event AlteracoesObrigatoriasFacultativasRApos2019 As AlteracoesObrigatoriasFacultativasRApos2019EventHandler
#End Region

#Region "Propriedades"

    ''' <summary>
    ''' Browsable(False) keeps these properties out of the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
        Public Property DTO_VencSFN As InovarServices.DALDTOs.DTOVencSFN

    <System.ComponentModel.Browsable(False)> _
      Public Property PDocente As Boolean


    <System.ComponentModel.Browsable(False)> _
    Public Property AplicouTaxa As Boolean

    <System.ComponentModel.Browsable(False)> _
    Public Property anoVencimento As Integer

    <System.ComponentModel.Browsable(False)> _
    Public Property mesVencimento As Integer

    ''' <summary>
    ''' Tipo is matched only against "VB" and "T"; any other value skips the rate step and leaves
    ''' valorAplicadoTaxa at 0.
    ''' </summary>
    Private Sub CalculaValorNatalDuodecimos(ByVal Tipo As String)
        'Valores de entrada
        Dim vencBase As Double = 0
        Dim taxa As Double = 0
        Dim valorAplicadoTaxa As Double = 0
        Dim vencBaseComTaxa As Double = 0

        Dim ValorDesconto As Double = 0


        'Ler valores de entrada
        If IsNumeric(Me.txtOutrosRendimentosNatal.Text) Then
            ValorDesconto = CDbl(Me.txtOutrosRendimentosNatal.Text)
        End If

        If IsNumeric(Me.txtVencBaseNatal2013.Text) Then
            vencBase = CDbl(Me.txtVencBaseNatal2013.Text)
        End If

        If IsNumeric(Me.txtTaxaReducaoNatal.Text) Then
            taxa = CDbl(Me.txtTaxaReducaoNatal.Text)
        End If
        Select Case Tipo
            Case "VB" 'Calculo a partir do vencimento base

                'calcula taxa de redução com base no ano e mes do vencimento!
                If _NaoTemDescontosParaTaxa Then
                    'trabalhador não tem descontos, redução salarial é 0!
                    taxa = 0
                Else
                    ' The rate is looked up from base plus other income, but is then applied to
                    ' the base alone.
                    taxa = sUtilVenc.CalculaValorPercentagemReducaoSalarial(vencBase + ValorDesconto, anoVencimento, mesVencimento)
                End If

                valorAplicadoTaxa = sUtilVenc.AplicaTaxaAValor(vencBase, taxa)

                ' _AguardaApos overrides the lookup, so the rate becomes 0 and the base passes
                ' through unchanged.
                If _AguardaApos Then
                    taxa = 0
                    valorAplicadoTaxa = vencBase
                End If

                ' Writing the rate back lets a later "T" call read the same rate.
                Me.txtTaxaReducaoNatal.Text = taxa

            Case "T" 'Calculo a partir da taxa
                ' Unlike "VB", other income is included in the value the rate is applied to.
                valorAplicadoTaxa = sUtilVenc.AplicaTaxaAValor(vencBase + ValorDesconto, taxa)
        End Select

        vencBaseComTaxa = Math.Round((valorAplicadoTaxa / 12) * 0.5, 2)
        vencBaseComTaxa = vencBase
        'Atribuição dos valores
        Me.txtTotal_N2013.Text = vencBaseComTaxa
    End Sub

#End Region

End Class
