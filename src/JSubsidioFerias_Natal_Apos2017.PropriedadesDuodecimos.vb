' Computes a subsidy total from form text fields: it reads other income, base salary, reduction
' rate and subsidised base, may recompute the rate and subsidised base depending on Tipo, then
' writes a total shaped by the year and month. anoVencimento and mesVencimento must be set before
' the call because they drive both the rate and the final total.
Imports InovarServices.GLOBAL_.UtilService
Imports InovarServices.Pessoal
Imports InovarServices.CalculaVencimentos.BaseService
Imports InovarServices.DALDTOs

Partial Public Class JSubsidioFerias_Natal_Apos2017
    Inherits InovarMais.Core.Web.FormBase

    <System.ComponentModel.Browsable(False)> _
    Public Property DTO_VencSFN As DTOVencSFN

    <System.ComponentModel.Browsable(False)> _
    Public Property PDocente As Boolean

    <System.ComponentModel.Browsable(False)> _
    Public Property PVencBase As Double

    <System.ComponentModel.Browsable(False)> _
    Public Property AplicouTaxa As Boolean

    <System.ComponentModel.Browsable(False)> _
    Public Property anoVencimento As Integer

    <System.ComponentModel.Browsable(False)> _
    Public Property mesVencimento As Integer

    Private Sub CalculaValorNatalDuodecimos(ByVal Tipo As String)

        Dim VenBase As Double = 0
        Dim TaxReducao As Double = 0
        Dim SubBase As Double = 0
        Dim TDuodecimo As Double = 0
        Dim OutrosRendimentos As Double = 0

        ' Empty or non-numeric fields leave the value at 0; numeric text converts implicitly to
        ' Double.
        If IsNumeric(txtOutrosRendimentosNatal.Text) Then
            OutrosRendimentos = txtOutrosRendimentosNatal.Text
        End If

        If IsNumeric(txtVencBaseNatal2013.Text) Then
            VenBase = txtVencBaseNatal2013.Text
        End If

        If IsNumeric(txtTaxaReducaoNatal.Text) Then
            TaxReducao = txtTaxaReducaoNatal.Text
        End If

        If IsNumeric(txtSubBaseNatal2.Text) Then
            SubBase = txtSubBaseNatal2.Text
        End If

        Select Case Tipo

            Case "VB" 'VencBase e Vencimento Base calculados

                'Como já não há descontos, a taxa de redução é 0%
                If _NaoTemDescontosParaTaxa = True Then
                    TaxReducao = 0
                Else
                    ' The rate is looked up from base plus other income for the set year and
                    ' month.
                    TaxReducao = sUtilVenc.CalculaValorPercentagemReducaoSalarial((VenBase + OutrosRendimentos), anoVencimento, mesVencimento)
                End If

                SubBase = sUtilVenc.AplicaTaxaAValor(VenBase, TaxReducao)

                ' _AguardaApos overrides any computed rate, so the base passes through unreduced.
                If _AguardaApos = True Then
                    TaxReducao = 0
                    SubBase = VenBase
                End If

                txtTaxaReducaoNatal.Text = TaxReducao
                txtSubBaseNatal2.Text = SubBase

            ' Keeps the rate as typed; any other Tipo skips both branches and uses the fields as
            ' read.
            Case "T" 'Taxa de Reducao Calculada
                SubBase = sUtilVenc.AplicaTaxaAValor(VenBase, TaxReducao)
                txtSubBaseNatal2.Text = SubBase

        End Select

        ' Half of one twelfth: SubBase 1200 gives 1200 / 12 * 0.5 = 50.
        TDuodecimo = Math.Round((SubBase / 12) * (1 / 2), 2)

        ' November 2017 adds half the unreduced base: VenBase 1200 at 0% gives 50 + 600 = 650.
        If anoVencimento = 2017 AndAlso mesVencimento = 11 Then
            TDuodecimo = Arredonda(TDuodecimo + (VenBase * (1 / 2)), 2)
        ElseIf anoVencimento >= 2018 Then
            ' From 2018 the total is the full base, ignoring rate and SubBase.
            TDuodecimo = VenBase

        End If

        txtTotal_N2013.Text = TDuodecimo

    End Sub

End Class
