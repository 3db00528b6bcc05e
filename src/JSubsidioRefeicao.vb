Imports System.ComponentModel
Imports InovarMais.Core.Web

Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs

Public Class JSubsidioRefeicao
    Inherits FormBase
    ''' <summary>
    ''' Values the caller receives when the form is validated. The two multi-currency amounts are 0
    ''' unless the school and the record are multi-currency.
    ''' </summary>
    Public Event AlterouDados(ValorAbono As Double, TemRetroactivo As Boolean, ValorRetroactivo As Double, ValorMultiMoeda As Double, RetroativoMultiMoeda As Double) 'Evento para informar a JListaAbonos que houve alterações

    Dim SubRefeicaoDoAno As Double = 0  'Variável para guardar o valor do Sub. Refeição do ano
    Dim SubRefeicaoAnoAnterior As Double = 0 'Variável para guardar o valor do Sub. Refeição do Ano Anterior
    Dim SubRefeicaoDoAnoParaFaltas As Double = 0 'Variável para guardar o valor do Sub. Refeição do Ano para Faltas
    ''' <summary>
    ''' Passed on to the absence list so that it opens locked too.
    ''' </summary>
    Dim JanelaBloqueada As Boolean = False 'Variável para guardar se a janela está bloqueada ou não
    Dim AbonoMultiM As Boolean = False
    Dim ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Dim DTO_VencSubRef As DTOVencSubsidioRefeicao 'Variável para conter as informações do Subsídio Refeição do vencimento
    Private _AnoVencimento As Integer = 0 'Variável para guardar o ano escolhido
    Private _MesVencimento As Integer = 0 'Variával para guardar o mês escolhido
    Private _PKPessoal As Integer = 0 'Variável para guardar a PK do Pessoal.

    <Browsable(False)> _
    Public Property DTOVencSubRef() As DTOVencSubsidioRefeicao
        Get
            Return DTO_VencSubRef
        End Get
        Set(value As DTOVencSubsidioRefeicao)
            DTO_VencSubRef = value
        End Set
    End Property

    'Rotina para preencher o form
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal PKPessoal As Integer, ByVal Docente As Boolean)

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _AnoVencimento = Ano
        _MesVencimento = Mes
        _PKPessoal = PKPessoal

        txtNumDias.Validator = Utils.PositiveInteger
        txtValorTotalDias.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumDias_ComPerda.Validator = Utils.PositiveInteger
        txtValorTotalDias_ComPerda.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtTotalPerda.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtNumDias_CorrenteAno.Validator = Utils.PositiveInteger
        txtValorNumDias_CorrenteAno.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtValorActual.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorAnterior.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDiferenca.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtActualizacaoDias.Validator = Utils.PositiveInteger
        txtActualizacaoTotal.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtNumDias_AnosAnteriores.Validator = Utils.PositiveInteger
        txtValorNumDias_AnosAnteriores.Validator = Utils.PositiveAndNegativeDecimal_V2

        Dim ValorDiaMultiMoeda As Double = 0
        ' DTOVencSubRef must be set before this call; without it the daily value stays 0 and every
        ' field stays empty.
        If Not DTO_VencSubRef Is Nothing Then
            ValorDiaMultiMoeda = DTO_VencSubRef._ValorDiarioMultiMoeda
        End If

        If UserHelper.EscolaMultiMoeda AndAlso ValorDiaMultiMoeda > 0 Then
            AbonoMultiM = True
        End If

        If UserHelper.EscolaPortuguesaAngola Then

            If Docente Then
                ' Teachers divide the daily value by 22 and other staff by 30, to 2 decimals. A
                ' value of 110 gives 5.00 for a teacher and 3.67 for other staff.
                SubRefeicaoDoAno = InovarServices.GLOBAL_.UtilService.Arredonda(ValorDiaMultiMoeda / 22, 2)
            Else
                SubRefeicaoDoAno = InovarServices.GLOBAL_.UtilService.Arredonda(ValorDiaMultiMoeda / 30, 2)
            End If
        Else
            SubRefeicaoDoAno = ServicoUtilVenc.DaValorSubsidioRefeicao(UserHelper.IDDaEscola, _AnoVencimento, _MesVencimento, ValorDiaMultiMoeda, UserHelper.EscolaMultiMoeda)
            SubRefeicaoDoAnoParaFaltas = SubRefeicaoDoAno
            ' Only for January and August 2017 is the absence rate fixed and different from the
            ' yearly rate; other months use the yearly rate.
            Select Case _AnoVencimento
                Case 2017
                    Select Case _MesVencimento
                        Case 1
                            SubRefeicaoDoAnoParaFaltas = 4.27
                        Case 8
                            SubRefeicaoDoAnoParaFaltas = 4.77
                    End Select
            End Select
        End If

        ' Runs after the 2017 overrides, so a multi-currency school with a daily value uses the
        ' yearly rate for absences in every month. In the Angola branch this is the only place the
        ' absence rate gets set; otherwise it stays 0 and absences are valued at 0.
        If UserHelper.EscolaMultiMoeda AndAlso ValorDiaMultiMoeda <> 0 Then
            SubRefeicaoDoAnoParaFaltas = SubRefeicaoDoAno
        End If

        ' Earlier-year back pay always uses December of the previous year, whatever month is being
        ' paid.
        SubRefeicaoAnoAnterior = ServicoUtilVenc.DaValorSubsidioRefeicao(UserHelper.IDDaEscola, _AnoVencimento - 1, 12, ValorDiaMultiMoeda, UserHelper.EscolaMultiMoeda)

        'Preencher os dados na janela
        If Not DTO_VencSubRef Is Nothing Then
            txtNumDias.Text = DTO_VencSubRef.Dias_Uteis
            txtValorTotalDias.Text = DTO_VencSubRef.ValorTotal_Dias
            txtNumDias_ComPerda.Text = DTO_VencSubRef.Dias_Faltas
            txtValorTotalDias_ComPerda.Text = DTO_VencSubRef.ValorTotal_Faltas
            txtTotalPerda.Text = DTO_VencSubRef.ValorDias_MenosFaltas

            txtNumDias_CorrenteAno.Text = DTO_VencSubRef.DiasR_CorrenteAno
            txtValorNumDias_CorrenteAno.Text = DTO_VencSubRef.TotalR_CorrenteAno

            txtValorActual.Text = DTO_VencSubRef.Actualizacao_ValorActual
            txtValorAnterior.Text = DTO_VencSubRef.Actualizacao_ValorAnterior
            txtDiferenca.Text = DTO_VencSubRef.Actualizacao_Diferenca
            txtActualizacaoDias.Text = DTO_VencSubRef.Actualizacao_Dias
            txtActualizacaoTotal.Text = DTO_VencSubRef.Actualizacao_Total

            txtNumDias_AnosAnteriores.Text = DTO_VencSubRef.DiasR_AnosAnteriores
            txtValorNumDias_AnosAnteriores.Text = DTO_VencSubRef.ValorR_AnosAnteriores
        End If

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    'Rotina para bloquear os dados de acesso à janela
    Public Sub BloqueiaDados()

        JanelaBloqueada = True

        'Bloquear o Nº Dias que têm o valor do subs. refeição
        txtNumDias.Enabled = False
        txtValorTotalDias.Enabled = False

        'Bloquear o Nº Dias que estão com perda e o valor
        txtNumDias_ComPerda.ReadOnly = True
        txtValorTotalDias_ComPerda.Enabled = False
        txtTotalPerda.Enabled = False

        'Bloquear os dados do Retroactivo do corrente ano
        txtNumDias_CorrenteAno.Enabled = False
        txtValorNumDias_CorrenteAno.Enabled = False

        'Bloquear os dados da actualização
        txtValorActual.Enabled = False
        txtValorAnterior.Enabled = False
        txtDiferenca.Enabled = False
        txtActualizacaoDias.Enabled = False
        txtActualizacaoTotal.Enabled = False

        'Bloquear os dados do retroactivo dos anos anteriores
        txtNumDias_AnosAnteriores.Enabled = False
        txtValorNumDias_AnosAnteriores.Enabled = False

        'Esconder o botão de gravar
        CmdGravar.Visible = False

    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim ValorAbono As Double = 0 'Variável para conter o valor de abono
        Dim TemRetro As Boolean = False 'Variável para conter se tem retroactivo
        Dim ValorRetroactivos As Double = 0 'Variável para conter o valor dos retroactivos
        Dim ValorMultimoeda As Double = 0
        Dim RetroativoMultiMoeda As Double = 0

        'Passar os valores para o DTO
        If IsNumeric(txtNumDias.Text) Then DTO_VencSubRef.Dias_Uteis = txtNumDias.Text
        If IsNumeric(txtValorTotalDias.Text) Then DTO_VencSubRef.ValorTotal_Dias = txtValorTotalDias.Text
        If IsNumeric(txtNumDias_ComPerda.Text) Then DTO_VencSubRef.Dias_Faltas = txtNumDias_ComPerda.Text
        If IsNumeric(txtValorTotalDias_ComPerda.Text) Then DTO_VencSubRef.ValorTotal_Faltas = txtValorTotalDias_ComPerda.Text
        If IsNumeric(txtTotalPerda.Text) Then DTO_VencSubRef.ValorDias_MenosFaltas = txtTotalPerda.Text


        If IsNumeric(txtNumDias_CorrenteAno.Text) Then DTO_VencSubRef.DiasR_CorrenteAno = txtNumDias_CorrenteAno.Text
        If IsNumeric(txtValorNumDias_CorrenteAno.Text) Then DTO_VencSubRef.TotalR_CorrenteAno = txtValorNumDias_CorrenteAno.Text

        If IsNumeric(txtValorActual.Text) Then DTO_VencSubRef.Actualizacao_ValorActual = txtValorActual.Text
        If IsNumeric(txtValorAnterior.Text) Then DTO_VencSubRef.Actualizacao_ValorAnterior = txtValorAnterior.Text
        If IsNumeric(txtDiferenca.Text) Then DTO_VencSubRef.Actualizacao_Diferenca = txtDiferenca.Text
        If IsNumeric(txtActualizacaoDias.Text) Then DTO_VencSubRef.Actualizacao_Dias = txtActualizacaoDias.Text
        If IsNumeric(txtActualizacaoTotal.Text) Then DTO_VencSubRef.Actualizacao_Total = txtActualizacaoTotal.Text

        If IsNumeric(txtNumDias_AnosAnteriores.Text) Then DTO_VencSubRef.DiasR_AnosAnteriores = txtNumDias_AnosAnteriores.Text
        If IsNumeric(txtValorNumDias_AnosAnteriores.Text) Then DTO_VencSubRef.ValorR_AnosAnteriores = txtValorNumDias_AnosAnteriores.Text

        ' The allowance is net days plus current-year back pay plus the update total; earlier-year
        ' back pay is reported apart. For example, 100.00 + 10.50 + 2.25 = 112.75.
        ValorAbono = UtilService.Arredonda(DTO_VencSubRef.ValorDias_MenosFaltas + DTO_VencSubRef.TotalR_CorrenteAno + DTO_VencSubRef.Actualizacao_Total, 2)

        ValorRetroactivos = DTO_VencSubRef.ValorR_AnosAnteriores
        ' Only a positive amount counts as back pay; a negative one is still passed on, but with
        ' the flag false.
        TemRetro = (ValorRetroactivos > 0)

        ' AbonoMultiM is set only in PopulateForm, so without that call both converted amounts go
        ' out as 0.
        If UserHelper.EscolaMultiMoeda AndAlso AbonoMultiM Then
            Dim ServicoMultiMoeda As New InovarServices.Pessoal.VencimentoMultiMoedaService()
            Dim TCamb = ServicoMultiMoeda.GetTaxaCambioMultiMoeda(UserHelper.IDDaEscola, _AnoVencimento, _MesVencimento)

            ' Converted amounts are rounded to whole units, for example 112.75 × 120 = 13530.
            ValorMultimoeda = UtilService.Arredonda(ValorAbono * TCamb, 0)
            RetroativoMultiMoeda = UtilService.Arredonda(ValorRetroactivos * TCamb, 0)
        End If

        Me.Close()
        Me.Dispose()

        ' Raised after Close and Dispose, so handlers must use the arguments and not the form's
        ' controls.
        RaiseEvent AlterouDados(ValorAbono, TemRetro, ValorRetroactivos, ValorMultimoeda, RetroativoMultiMoeda)


    End Sub

    'Sub para calcular o total do retroactivo baseado no valor dos dias..
    Private Sub CalculaTotalRetro(ByVal Retroactivo As Boolean)

        Dim NumDias As Integer = 0

        'Verificar se é para retroactivo
        If Retroactivo Then
            'Verificar se o número de dias está preenchido com um valor válido
            If IsNumeric(txtNumDias_AnosAnteriores.Text) Then NumDias = txtNumDias_AnosAnteriores.Text
            ' Earlier years use last year's December rate. For example, 3 days × 4.50 = 13.50.
            txtValorNumDias_AnosAnteriores.Text = UtilService.Arredonda(NumDias * SubRefeicaoAnoAnterior, 2)
            Exit Sub
        Else
            'Verificar se o número de dias está preenchido com um valor válido
            If IsNumeric(txtNumDias_CorrenteAno.Text) Then NumDias = txtNumDias_CorrenteAno.Text
            ' The current year uses this month's rate.
            txtValorNumDias_CorrenteAno.Text = UtilService.Arredonda(NumDias * SubRefeicaoDoAno, 2)
        End If

    End Sub

    'Subrotina para calcular o valor total do mês já com os dias faltas descontados .
    Private Sub CalculaValorDiasMenosFaltas()

        Dim ValorDias As Double = 0
        Dim ValorFaltas As Double = 0

        If IsNumeric(txtValorTotalDias.Text) Then ValorDias = txtValorTotalDias.Text
        If IsNumeric(txtValorTotalDias_ComPerda.Text) Then ValorFaltas = txtValorTotalDias_ComPerda.Text

        ' This can come out negative when the absence value exceeds the days value; its validator
        ' accepts negatives.
        txtTotalPerda.Text = UtilService.Arredonda(ValorDias - ValorFaltas, 2)

    End Sub

    Private Sub txtNumDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias.EnterKeyDown

        Dim NumDias As Integer = 0

        'Verificar se o número de dias está preenchido com um valor válido
        If IsNumeric(txtNumDias.Text) Then NumDias = txtNumDias.Text
        ' Overwrites any value typed by hand with days × rate, then refreshes the net total.
        txtValorTotalDias.Text = UtilService.Arredonda(NumDias * SubRefeicaoDoAno, 2)

        CalculaValorDiasMenosFaltas()

    End Sub

    Private Sub txtNumDias_ComPerda_DoubleClick(sender As Object, e As EventArgs) Handles txtNumDias_ComPerda.DoubleClick
        'Subrotina para lançar o pedido de lista de faltas para desconto

        Dim FrmFaltas As New JFaltasSubRefeicao
        'Popular com os dados das faltas
        FrmFaltas.DTOFaltas = DTO_VencSubRef.Lista_Faltas
        AddHandler FrmFaltas.AlterouDados, AddressOf AlterouDiasFaltas
        'Preencher o form
        FrmFaltas.PopulateForm()

        ' A locked window also opens the absence list locked.
        If JanelaBloqueada Then FrmFaltas.BloqueiaDados()

        FrmFaltas.ShowDialog()

    End Sub

    Private Sub AlterouDiasFaltas(ByVal DT As List(Of DALDTOs.DTOVencimentoFaltasDescontar), ByVal TotalDias As Integer)

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        txtNumDias_ComPerda.Text = TotalDias
        DTO_VencSubRef.Lista_Faltas = DT
        ' Absences are valued at the absence rate, which can differ from the yearly rate.
        txtValorTotalDias_ComPerda.Text = UtilService.Arredonda(TotalDias * SubRefeicaoDoAnoParaFaltas, 2)

        CalculaValorDiasMenosFaltas()
        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub txtNumDias_ComPerda_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_ComPerda.EnterKeyDown

        Dim NumDias As Integer = 0

        'Verificar se o número de dias está preenchido com um valor válido
        If IsNumeric(txtNumDias_ComPerda.Text) Then NumDias = txtNumDias_ComPerda.Text
        ' Uses the same absence rate as the list window, so both ways of entering days give the
        ' same value.
        txtValorTotalDias_ComPerda.Text = UtilService.Arredonda(NumDias * SubRefeicaoDoAnoParaFaltas, 2)

        CalculaValorDiasMenosFaltas()

    End Sub

    Private Sub txtActualizacaoDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtActualizacaoDias.EnterKeyDown

        Dim NumDias As Integer = 0
        Dim Diferenca As Double = 0

        'Verificar se o número de dias está preenchido com um valor válido
        If IsNumeric(txtActualizacaoDias.Text) Then NumDias = txtActualizacaoDias.Text
        'Verificar se o valor da diferença está preenchido com um valor válido
        If IsNumeric(txtDiferenca.Text) Then Diferenca = txtDiferenca.Text
        ' The difference is taken as entered and is not worked out from the current and previous
        ' values. For example, 10 days × 0.25 = 2.50.
        txtActualizacaoTotal.Text = UtilService.Arredonda(NumDias * Diferenca, 2)

    End Sub

    Private Sub txtNumDias_CorrenteAno_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_CorrenteAno.EnterKeyDown

        CalculaTotalRetro(False)

    End Sub

    Private Sub txtNumDias_AnosAnteriores_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDias_AnosAnteriores.EnterKeyDown

        CalculaTotalRetro(True)    'Executar o mesmo código com informação de que é valor retroactivo

    End Sub

    Private Sub txtValorTotalDias_ComPerda_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorTotalDias_ComPerda.EnterKeyDown

        CalculaValorDiasMenosFaltas()

    End Sub

    Private Sub txtValorTotalDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorTotalDias.EnterKeyDown

        CalculaValorDiasMenosFaltas()

    End Sub


End Class
