' Edits the severance figures of one DTOVencCessacaoFuncoes record in a dialog with three groups:
' holiday pay, contract compensation and rescission, the last with a separate IRS set. The caller
' sets DTOVencCessacao and PVencBase, then calls PopulateForm with the payroll year and month.
' PopulateForm copies the record into the text boxes and hidden fields and picks the contract
' formula for that period, and BloqueiaDados can then make the dialog read-only. Pressing Enter in
' an input box recomputes its dependent totals. The save button copies the numeric boxes back into
' the same record object, closes the form and raises AlterouDados.
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Math
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarServices.Presenter
Imports InovarServices.Presenter.PessoalPresenter
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared

Public Class JIndemnizacaoPorCessacaoFuncoes
    Inherits FormBase

#Region "Eventos"

    ''' <summary>
    ''' Raised only at the end of a successful save, after the form has been closed and disposed;
    ''' handlers get the new values from the record object they passed in, which has already been
    ''' updated.
    ''' </summary>
    Public Event AlterouDados()

#End Region

#Region "Variáveis"

    ''' <summary>
    ''' Record being edited; CmdGravar_Click writes into this same object rather than building a new
    ''' one.
    ''' </summary>
    Private _DTOVencCessacao As DTOVencCessacaoFuncoes
    ''' <summary>
    ''' Fallback monthly remuneration, used by PopulateForm only when the record holds zero, so it
    ''' has to be set before PopulateForm runs.
    ''' </summary>
    Private _PVencBase As Double
    ''' <summary>
    ''' Monthly remuneration behind both the holiday value (divided by 22) and the contract total;
    ''' no box edits it, and save writes it back to Remuneracao_Mes.
    ''' </summary>
    Private RemuneracaoDoMes As Double = 0
    ''' <summary>
    ''' Whole 30-day months and leftover days of the contract, recomputed only by the
    ''' months-and-days branch of CalculaTotalDiasContrato; otherwise they keep the values loaded
    ''' from the record, and save writes them back either way.
    ''' </summary>
    Private MesesContrato As Integer = 0
    Private DiasContrato As Integer = 0
    ''' <summary>
    ''' Days of compensation per month of service in the months-and-days rule: 2 above 180 contract
    ''' days, 3 otherwise.
    ''' </summary>
    Private DiasFormulaContrato As Double = 0
    ''' <summary>
    ''' Set by PopulateForm for payroll from July 2013 onwards; switches CalculaTotalDiasContrato to
    ''' the per-year rule.
    ''' </summary>
    Private UsarFormulaApos2013 As Boolean = False
    Private sUtilVenc As UtilVencimentosService = New UtilVencimentosService
    ''' <summary>
    ''' Payroll year from PopulateForm; chooses the 22- or 25-day holiday factor and is passed to
    ''' the contract value service.
    ''' </summary>
    Private _AnoVenc As Integer = 0
#End Region

#Region "Propriedades"

    <Browsable(False)> _
    Public Property DTOVencCessacao() As DTOVencCessacaoFuncoes
        Get
            Return _DTOVencCessacao
        End Get
        Set(ByVal value As DTOVencCessacaoFuncoes)
            _DTOVencCessacao = value
        End Set
    End Property

    <Browsable(False)> _
    Public Property PVencBase() As Double
        Get
            Return _PVencBase
        End Get
        Set(ByVal value As Double)
            _PVencBase = value
        End Set
    End Property

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Has to run after DTOVencCessacao and PVencBase are set: it attaches validators, copies the
    ''' record into boxes and fields, resolves the remuneration and chooses the contract rule for
    ''' the period.
    ''' </summary>
    Public Sub PopulateForm(ByVal AnoVenc As Integer, ByVal MesVenc As Integer)
        Me.Cursor = Cursors.WaitCursor

        _AnoVenc = AnoVenc

        ' From 2014 the holiday label shows the 22-day factor, matching the multiplier in
        ' CalculaTotalDiasFerias.
        If _AnoVenc >= 2014 Then
            lblDiasTrabalho.Text = "X 22 ) /365 = "
        End If

        ' Day counts take positive whole numbers; money and rate boxes accept signed decimals.
        txtNumDiasFerias.Validator = Utils.PositiveInteger()
        txtTotalFerias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRetroativosFerias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRetroativosFeriasR.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtNumDiasContrato.Validator = Utils.PositiveInteger()
        txtNumDiasUmAnoTrabalho.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtTotalDiasContrato.Validator = Utils.PositiveInteger()
        txtTotalContrato.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRetroactivosAno.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRetroactivosAnosAnteriores.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtRescisaoAnos.Validator = Utils.PositiveInteger()
        txtRescisaoMedia.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRescisaoRemunMedia.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRescisaoTotal.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtRescisaoAnosIRS.Validator = Utils.PositiveInteger()
        txtRescisaoMediaIRS.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRescisaoRemunMediaIRS.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRescisaoTotalIRS.Validator = Utils.PositiveAndNegativeDecimal_V2()

        ' With no record, the boxes keep their designer text and the hidden fields keep their zero
        ' defaults.
        If DTOVencCessacao IsNot Nothing Then
            txtNumDiasFerias.Text = DTOVencCessacao.Num_DiasFerias
            txtTotalDiasFerias.Text = DTOVencCessacao.Valor_DiasFerias
            Me.RemuneracaoDoMes = DTOVencCessacao.Remuneracao_Mes
            txtTotalFerias.Text = DTOVencCessacao.Total_Ferias
            txtRetroativosFerias.Text = DTOVencCessacao.Valor_RetroativoFerias
            txtRetroativosFeriasR.Text = DTOVencCessacao.Valor_RetroativoFeriasR

            txtNumDiasContrato.Text = DTOVencCessacao.Num_DiasContrato
            Me.DiasContrato = DTOVencCessacao.Dias_Contrato
            Me.MesesContrato = DTOVencCessacao.Meses_Contrato
            Me.DiasFormulaContrato = DTOVencCessacao.Dias_ContratoFormula
            txtNumDiasUmAnoTrabalho.Text = DTOVencCessacao._NumDiasPorUmAnoTrabalho
            txtTotalDiasContrato.Text = DTOVencCessacao.Total_DiasContrato
            txtTotalContrato.Text = DTOVencCessacao.Total_Contrato
            txtRetroactivosAno.Text = DTOVencCessacao.Valor_Retroactivo
            txtRetroactivosAnosAnteriores.Text = DTOVencCessacao.Valor_RetroactivoR

            txtRescisaoAnos.Text = DTOVencCessacao.Rescisao_Anos
            txtRescisaoMedia.Text = DTOVencCessacao.Rescisao_Percentagem
            txtRescisaoRemunMedia.Text = DTOVencCessacao.Rescisao_RemunMedia
            txtRescisaoTotal.Text = DTOVencCessacao.Rescisao_Total

            txtRescisaoAnosIRS.Text = DTOVencCessacao.Rescisao_AnosIRS
            txtRescisaoMediaIRS.Text = DTOVencCessacao.Rescisao_PercentagemIRS
            txtRescisaoRemunMediaIRS.Text = DTOVencCessacao.Rescisao_RemunMediaIRS
            txtRescisaoTotalIRS.Text = DTOVencCessacao.Rescisao_TotalIRS
        End If

        ' A zero remuneration is replaced by PVencBase; e.g. Remuneracao_Mes 0 and PVencBase 1100
        ' gives 1100, which save then writes into the record.
        If RemuneracaoDoMes = 0 Then
            RemuneracaoDoMes = PVencBase
        End If

        ' Puts the remuneration into the holiday formula label, the same division by 22 that
        ' CalculaValorFinalFerias performs.
        lbVencBaseFerias.Text = "X " & RemuneracaoDoMes & ") /22 = "


        Dim strTextoMeses As String = ""

        ' Only year and month pick the branch: any year before 2013 and January to June 2013 keep
        ' the months-and-days rule, while July 2013 and every later year show the per-year days
        ' box and turn on the per-year rule.
        Select Case AnoVenc
            Case Is < 2013
                strTextoMeses = MesesContrato & " Meses e " & DiasContrato & " Dias = "
            Case 2013
                If MesVenc >= 7 Then
                    strTextoMeses = "1 Ano =  __ __  Dias"
                    txtNumDiasUmAnoTrabalho.Visible = True
                    UsarFormulaApos2013 = True
                Else
                    strTextoMeses = MesesContrato & " Meses e " & DiasContrato & " Dias = "
                End If
            Case Is > 2013
                strTextoMeses = "1 Ano =  __ __  Dias"
                txtNumDiasUmAnoTrabalho.Visible = True
                UsarFormulaApos2013 = True
        End Select

        lbMesesDiasContrato.Text = strTextoMeses
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Makes the dialog read-only by disabling all three groups and hiding the save button, so the
    ''' record can no longer be changed from this form.
    ''' </summary>
    Public Sub BloqueiaDados()
        GBFerias.Enabled = False
        GBContrato.Enabled = False
        GBRescisao.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>
    ''' Copies each box into the record only when its text is numeric, so a cleared or invalid box
    ''' leaves the stored value as it was; remuneration and the contract months, days and rate come
    ''' from the fields and are always written. Totals are recalculated only on Enter, so whatever
    ''' the boxes hold at this moment is what gets stored.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        ' This check runs before the record is updated. When it fails, the record keeps its
        ' previous figures and the form stays open.
        Dim dblRescisaoTotalIRS As Double = Me.DTOVencCessacao.Rescisao_TotalIRS
        Dim dblRescisaoTotal As Double = Me.DTOVencCessacao.Rescisao_Total
        If IsNumeric(txtRescisaoTotalIRS.Text) Then dblRescisaoTotalIRS = txtRescisaoTotalIRS.Text
        If IsNumeric(txtRescisaoTotal.Text) Then dblRescisaoTotal = txtRescisaoTotal.Text
        ' Each total comes from its box when numeric, else from the record; e.g. an IRS total of
        ' 1500 with a rescission total of 0 is rejected, while both zero or both non-zero pass.
        If dblRescisaoTotalIRS <> 0 And dblRescisaoTotal = 0 Then
            Utils.MostraMessageBox("Validação", "Valor da Rescisão Inválido, não pode ser zero")
            Exit Sub
        End If

        If IsNumeric(txtNumDiasFerias.Text) Then
            Me.DTOVencCessacao.Num_DiasFerias = txtNumDiasFerias.Text
        End If
        If IsNumeric(txtTotalDiasFerias.Text) Then
            Me.DTOVencCessacao.Valor_DiasFerias = txtTotalDiasFerias.Text
        End If
        If IsNumeric(txtTotalFerias.Text) Then
            Me.DTOVencCessacao.Total_Ferias = txtTotalFerias.Text
        End If
        If IsNumeric(txtRetroativosFerias.Text) Then
            Me.DTOVencCessacao.Valor_RetroativoFerias = txtRetroativosFerias.Text
        End If
        If IsNumeric(txtRetroativosFeriasR.Text) Then
            Me.DTOVencCessacao.Valor_RetroativoFeriasR = txtRetroativosFeriasR.Text
        End If
        Me.DTOVencCessacao.Remuneracao_Mes = RemuneracaoDoMes

        If IsNumeric(txtNumDiasContrato.Text) Then
            Me.DTOVencCessacao.Num_DiasContrato = txtNumDiasContrato.Text
        End If
        Me.DTOVencCessacao.Meses_Contrato = MesesContrato
        Me.DTOVencCessacao.Dias_Contrato = DiasContrato
        Me.DTOVencCessacao.Dias_ContratoFormula = DiasFormulaContrato
        If IsNumeric(txtTotalDiasContrato.Text) Then
            Me.DTOVencCessacao.Total_DiasContrato = txtTotalDiasContrato.Text
        End If
        If IsNumeric(txtTotalContrato.Text) Then
            Me.DTOVencCessacao.Total_Contrato = txtTotalContrato.Text
        End If
        If IsNumeric(txtRetroactivosAno.Text) Then
            Me.DTOVencCessacao.Valor_Retroactivo = txtRetroactivosAno.Text
        End If
        If IsNumeric(txtRetroactivosAnosAnteriores.Text) Then
            Me.DTOVencCessacao.Valor_RetroactivoR = txtRetroactivosAnosAnteriores.Text
        End If
        If IsNumeric(txtNumDiasUmAnoTrabalho.Text) Then
            Me.DTOVencCessacao._NumDiasPorUmAnoTrabalho = txtNumDiasUmAnoTrabalho.Text
        End If

        If IsNumeric(txtRescisaoAnos.Text) Then
            Me.DTOVencCessacao.Rescisao_Anos = txtRescisaoAnos.Text
        End If
        If IsNumeric(txtRescisaoMedia.Text) Then
            Me.DTOVencCessacao.Rescisao_Percentagem = txtRescisaoMedia.Text
        End If
        If IsNumeric(txtRescisaoRemunMedia.Text) Then
            Me.DTOVencCessacao.Rescisao_RemunMedia = txtRescisaoRemunMedia.Text
        End If
        If IsNumeric(txtRescisaoTotal.Text) Then
            Me.DTOVencCessacao.Rescisao_Total = txtRescisaoTotal.Text
        End If

        If IsNumeric(txtRescisaoAnosIRS.Text) Then
            Me.DTOVencCessacao.Rescisao_AnosIRS = txtRescisaoAnosIRS.Text
        End If
        If IsNumeric(txtRescisaoMediaIRS.Text) Then
            Me.DTOVencCessacao.Rescisao_PercentagemIRS = txtRescisaoMediaIRS.Text
        End If
        If IsNumeric(txtRescisaoRemunMediaIRS.Text) Then
            Me.DTOVencCessacao.Rescisao_RemunMediaIRS = txtRescisaoRemunMediaIRS.Text
        End If
        If IsNumeric(txtRescisaoTotalIRS.Text) Then
            Me.DTOVencCessacao.Rescisao_TotalIRS = txtRescisaoTotalIRS.Text
        End If

        Me.Close()
        Me.Dispose()

        ' Raised last, after every field has been copied, so handlers see the complete set of new
        ' values.
        RaiseEvent AlterouDados()

    End Sub

    ''' <summary>
    ''' Turns worked days into holiday days in proportion to a year, 22 per 365 from 2014 and 25
    ''' before, always rounded up. E.g. 200 days in 2014 gives 4400/365 = 12.05, shown as 13; in
    ''' 2013 it gives 5000/365 = 13.7, shown as 14. It then refreshes the holiday value from the new
    ''' count.
    ''' </summary>
    Private Sub CalculaTotalDiasFerias()
        Dim intNumDias_ As Integer = 0
        Dim dblTotal As Double = 0

        ' Non-numeric input counts as zero, giving zero holiday days.
        If IsNumeric(txtNumDiasFerias.Text) Then
            intNumDias_ = txtNumDiasFerias.Text
        End If

        If _AnoVenc >= 2014 Then
            dblTotal = System.Math.Ceiling((intNumDias_ * 22) / 365)
        Else
            dblTotal = System.Math.Ceiling((intNumDias_ * 25) / 365)
        End If

        txtTotalDiasFerias.Text = dblTotal
        CalculaValorFinalFerias()

    End Sub

    ''' <summary>
    ''' Rescission total is years × percentage × average remuneration, rounded to two places; e.g. 3
    ''' × 1.5 × 1000 = 4500.00. Any non-numeric box counts as zero and makes the total zero, which
    ''' the save check rejects when the IRS total is non-zero.
    ''' </summary>
    Private Sub CalculaValorFinalRescisao()
        Dim intRescisaoAnos As Integer = 0
        Dim dblRescisaoMedia As Double = 0
        Dim intRescisaoRemunMedia As Double = 0

        ' Years is held as an Integer, so a decimal typed in the box is rounded to a whole number
        ' on conversion.
        If IsNumeric(txtRescisaoAnos.Text) Then
            intRescisaoAnos = txtRescisaoAnos.Text
        End If
        If IsNumeric(txtRescisaoMedia.Text) Then
            dblRescisaoMedia = txtRescisaoMedia.Text
        End If
        If IsNumeric(txtRescisaoRemunMedia.Text) Then
            intRescisaoRemunMedia = txtRescisaoRemunMedia.Text
        End If
        txtRescisaoTotal.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(intRescisaoAnos * dblRescisaoMedia * intRescisaoRemunMedia, 2))
    End Sub

    ''' <summary>
    ''' Same product as CalculaValorFinalRescisao over the IRS boxes; the two totals are computed
    ''' independently and are tied together only by the check in CmdGravar_Click.
    ''' </summary>
    Private Sub CalculaValorFinalRescisaoIRS()
        Dim intRescisaoAnosIRS As Integer = 0
        Dim dblRescisaoMediaIRS As Double = 0
        Dim intRescisaoRemunMediaIRS As Double = 0

        If IsNumeric(txtRescisaoAnosIRS.Text) Then
            intRescisaoAnosIRS = txtRescisaoAnosIRS.Text
        End If
        If IsNumeric(txtRescisaoMediaIRS.Text) Then
            dblRescisaoMediaIRS = txtRescisaoMediaIRS.Text
        End If
        If IsNumeric(txtRescisaoRemunMediaIRS.Text) Then
            intRescisaoRemunMediaIRS = txtRescisaoRemunMediaIRS.Text
        End If
        txtRescisaoTotalIRS.Text = Utils.FormatarTexto2CasaDecimais(Math.Round(intRescisaoAnosIRS * dblRescisaoMediaIRS * intRescisaoRemunMediaIRS, 2))
    End Sub

    ''' <summary>
    ''' Holiday value is holiday days × monthly remuneration / 22, rounded to two places through
    ''' Arredonda; e.g. 13 days at 1100 gives 650.00. The day count is read from its box, so a count
    ''' edited by hand is honoured.
    ''' </summary>
    Private Sub CalculaValorFinalFerias()
        Dim dblDiasFerias As Double = 0
        Dim dblValFerias As Double = 0

        If IsNumeric(txtTotalDiasFerias.Text) Then
            dblDiasFerias = txtTotalDiasFerias.Text
        End If

        dblValFerias = GLOBAL_.UtilService.Arredonda((dblDiasFerias * Me.RemuneracaoDoMes) / 22, 2)

        txtTotalFerias.Text = dblValFerias

    End Sub

    ''' <summary>
    ''' Computes compensation days from contract days with the rule chosen by UsarFormulaApos2013,
    ''' shows them in txtTotalDiasContrato and then chains into CalculaValorFinalContrato for the
    ''' money value.
    ''' </summary>
    Private Sub CalculaTotalDiasContrato()
        Dim intNumDiasContrato As Integer = 0
        Dim intDiasContrato As Integer = 0
        Dim intMesesContrato As Integer = 0
        Dim intMesesContratoDias As Integer = 0
        Dim dblTotalDAysContrato As Double = 0


        If IsNumeric(txtNumDiasContrato.Text) Then
            intNumDiasContrato = txtNumDiasContrato.Text
        End If

        ' Months-and-days rule: days split into 30-day months plus a remainder, each month earns
        ' DiasFormulaContrato days and the remainder earns a floored share. E.g. 200 days is 6
        ' months and 20 days at rate 2, floor(20×2/30) = 1, total 6×2+1 = 13; 150 days is 5 months
        ' and 0 days at rate 3, total 15.
        If Not UsarFormulaApos2013 Then
            intMesesContrato = Math.Floor(intNumDiasContrato / 30)

            If intNumDiasContrato >= 30 Then
                intDiasContrato = intNumDiasContrato Mod 30
            Else
                intDiasContrato = intNumDiasContrato
            End If

            If intNumDiasContrato > 180 Then ' regra 2 de 2 dias por cada mês de serviço para contratos superiores a 6 meses 
                Me.DiasFormulaContrato = 2
            Else
                Me.DiasFormulaContrato = 3
            End If

            ' Stored in the fields so the label below and the next save reflect this split.
            Me.DiasContrato = intDiasContrato
            Me.MesesContrato = intMesesContrato


            If intDiasContrato <> 0 Then
                intMesesContratoDias = Math.Floor((intDiasContrato * Me.DiasFormulaContrato) / 30)
            End If


            dblTotalDAysContrato = Math.Floor((intMesesContrato * Me.DiasFormulaContrato) + intMesesContratoDias)
            lbMesesDiasContrato.Text = Me.MesesContrato & " Meses e " & Me.DiasContrato & " Dias = "
        Else
            ' Per-year rule: 20 days per year of work is assumed when the box is not numeric, and
            ' the service turns contract days and that rate into the day total. This branch leaves
            ' the months, days, rate fields and the label untouched.
            Dim dblNumDiasUmAno As Double = 20

            If IsNumeric(txtNumDiasUmAnoTrabalho.Text) Then
                dblNumDiasUmAno = txtNumDiasUmAnoTrabalho.Text
            End If

            dblTotalDAysContrato = sUtilVenc.GetValorDiasCessacaoFuncoes(intNumDiasContrato, dblNumDiasUmAno)
        End If


        txtTotalDiasContrato.Text = dblTotalDAysContrato
        CalculaValorFinalContrato()
    End Sub

    ''' <summary>
    ''' Gets the money value of the contract compensation from the service, given total days,
    ''' contract days, remuneration, year and per-year days, and shows it with two decimals.
    ''' </summary>
    Private Sub CalculaValorFinalContrato()
        Dim dblTotalDiasContrato As Double = 0
        Dim dblContrato As Double = 0
        Dim intNumDias As Double = 0
        Dim intNumDiasUmAnoTrabalho As Integer = 0

        If IsNumeric(txtTotalDiasContrato.Text) Then
            dblTotalDiasContrato = txtTotalDiasContrato.Text
        End If
        If IsNumeric(txtNumDiasContrato.Text) Then
            intNumDias = txtNumDiasContrato.Text
        End If
        ' Unlike CalculaTotalDiasContrato, a non-numeric per-year box passes 0 here rather than
        ' 20, and the value is converted to a whole number.
        If IsNumeric(txtNumDiasUmAnoTrabalho.Text) Then
            intNumDiasUmAnoTrabalho = txtNumDiasUmAnoTrabalho.Text
        End If

        dblContrato = sUtilVenc.GetValorTotalFormulaCessacaoFuncoes(dblTotalDiasContrato, intNumDias, Me.RemuneracaoDoMes, _AnoVenc, intNumDiasUmAnoTrabalho)
        txtTotalContrato.Text = Utils.FormatarTexto2CasaDecimais(dblContrato)
    End Sub

    ''' <summary>
    ''' Enter in the worked-days box runs the whole holiday chain: holiday days, then holiday value.
    ''' </summary>
    Private Sub txtNumDiasFerias_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDiasFerias.EnterKeyDown
        CalculaTotalDiasFerias()
    End Sub

    ''' <summary>
    ''' Enter in contract days reruns the full contract chain, days then value.
    ''' </summary>
    Private Sub txtNumDiasContrato_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDiasContrato.EnterKeyDown
        CalculaTotalDiasContrato()
    End Sub

    ''' <summary>
    ''' Entering the computed holiday days by hand refreshes only the value, keeping the manual
    ''' count.
    ''' </summary>
    Private Sub txtTotalDiasFerias_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTotalDiasFerias.EnterKeyDown
        CalculaValorFinalFerias()
    End Sub

    ''' <summary>
    ''' Likewise, a hand-entered day total refreshes only the contract value.
    ''' </summary>
    Private Sub txtTotalDiasContrato_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTotalDiasContrato.EnterKeyDown
        CalculaValorFinalContrato()
    End Sub

    ''' <summary>
    ''' Each of the three rescission inputs recomputes the same total.
    ''' </summary>
    Private Sub txtRescisaoAnos_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRescisaoAnos.EnterKeyDown
        CalculaValorFinalRescisao()
    End Sub

    Private Sub txtRescisaoMedia_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRescisaoMedia.EnterKeyDown
        CalculaValorFinalRescisao()
    End Sub

    Private Sub txtRescisaoRemunMedia_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRescisaoRemunMedia.EnterKeyDown
        CalculaValorFinalRescisao()
    End Sub

    ''' <summary>
    ''' The IRS inputs recompute only the IRS total, leaving the other rescission total as it is.
    ''' </summary>
    Private Sub txtRescisaoAnosIRS_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRescisaoAnosIRS.EnterKeyDown
        CalculaValorFinalRescisaoIRS()
    End Sub

    Private Sub txtRescisaoMediaIRS_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRescisaoMediaIRS.EnterKeyDown
        CalculaValorFinalRescisaoIRS()
    End Sub

    Private Sub txtRescisaoRemunMediaIRS_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRescisaoRemunMediaIRS.EnterKeyDown
        CalculaValorFinalRescisaoIRS()
    End Sub

    ''' <summary>
    ''' Changing the per-year days reruns the contract days as well as the value, since both depend
    ''' on it.
    ''' </summary>
    Private Sub txtNumDiasUmAnoTrabalho_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDiasUmAnoTrabalho.EnterKeyDown
        CalculaTotalDiasContrato()
    End Sub

    ''' <summary>
    ''' Sends the PDF from the MISI_Util folder under the site's physical path as a download with a
    ''' readable file name; on failure the cursor is restored and the full exception text is shown.
    ''' </summary>
    Private Sub linkL_LinkClicked(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.LinkLabelLinkClickedEventArgs) Handles linkL.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim filePath As String = Utils.GetPhysicalWebPath(Me) & "MISI_Util\Alteracoes_codigo_do_trabalho.pdf"
            SendFile(filePath, "Alterações código do trabalho.pdf", DownloadContentType.Pdf)

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Erro", ex.ToString)
        End Try
    End Sub

#End Region

End Class
