' Edits one retroactive salary-adjustment record in a dialog. The caller sets the properties and
' then calls PopulateForm, which stores the surrounding payroll context, attaches validators,
' loads the index-100 amount and copies DTOVencRetro into the text boxes. Enter-key handlers
' recompute the derived boxes from what is currently typed: index difference, month and day retro
' totals, schedule-change totals and the forecast total. Saving copies every box back into
' DTOVencRetro, sums the retroactive amount, works out IRS by one of two routes chosen by year and
' retro month, then closes and raises AlterouDados. From 2024 on, the position-change amount comes
' from a child dialog whose result triggers the save itself.
Imports System.ComponentModel

''' <summary>
''' Keeps no data of its own beyond the fields below. Each calculation reads the text boxes, so
''' results depend on what is on screen when Enter is pressed, not on the DTO.
''' </summary>
Public Class JRetroactivosVencimentosBase
    Inherits InovarMais.Core.Web.FormBase


#Region "Variáveis"

    'Servico e DTOs
    Dim ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    ''' <summary>
    ''' Amount for index 100 for AnoVenc and PDocente. It stays 0 until PopulateForm loads it, and
    ''' the pre-2020 branch of GetValorIndice depends on it.
    ''' </summary>
    Dim Ind100Valor As Double = 0
    Dim sVencFaltas As New InovarServices.Pessoal.UtilVencimentosFaltasService


    'Impolentações
    Private _DTOVencRetro As InovarServices.DALDTOs.DTOVencBaseRetroactivo
    Private _PKPessoal As Integer
    Private _PIndice As Integer
    Private _PDocente As Boolean
    Private _PNumHoras As Double
    Private _PVencimento As Double
    Private _PVencimentoBase As Double
    Private _PHorarioCompleto As Double
    Private _AnoVenc As Integer

    'Dicionários
    Private _DTVencRP As InovarServices.DALDTOs.DTOVencRubricaPrincipal = Nothing
    ''' <summary>
    ''' Month of the payslip being processed. It is passed on to the IRS service and to the child
    ''' dialog, and the 2024 branch of CheckNovaJanelaRetroAltPosRemun tests it.
    ''' </summary>
    Private _MesVencimento As Integer = 0
    Private _MesRetroativo As Integer = 0

    'Eventos
    Public Event AlterouDados(AtualizaTodasLinhasRetroativos As Boolean)
    ''' <summary>
    ''' Only CriouRetroativosAltPosRemun sets this, so AlterouDados reports True only after the
    ''' position-change dialog has spread retroactives across the year.
    ''' </summary>
    Dim _AtualizaTodasLinhasRetroativos As Boolean = False
    Dim _JanelaBloqueada As Boolean = False
    Dim _DescontaSS As Boolean = False
    ''' <summary>
    ''' Payslip DTO, read only to find the discount with Tipo_Desconto 5 and its taxable base for
    ''' retroactive IRS, and the hourly rate.
    ''' </summary>
    Dim _DTVenc As InovarServices.DALDTOs.DTOVencimento

#End Region

#Region "Propriedades"

    ''' <summary>
    ''' These properties must be set before PopulateForm runs. AnoVenc, PDocente and PKPessoal feed
    ''' the index lookup during population, and Browsable(False) keeps them out of the designer's
    ''' property grid.
    ''' </summary>
    <Browsable(False)>
    Public Property DTOVencRetro() As InovarServices.DALDTOs.DTOVencBaseRetroactivo
        Get
            Return _DTOVencRetro
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOVencBaseRetroactivo)
            _DTOVencRetro = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PKPessoal() As Integer
        Get
            Return _PKPessoal
        End Get
        Set(ByVal value As Integer)
            _PKPessoal = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PIndice() As Integer
        Get
            Return _PIndice
        End Get
        Set(ByVal value As Integer)
            _PIndice = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PDocente() As Boolean
        Get
            Return _PDocente
        End Get
        Set(ByVal value As Boolean)
            _PDocente = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PNumHoras() As Double
        Get
            Return _PNumHoras
        End Get
        Set(ByVal value As Double)
            _PNumHoras = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PVencimento() As Double
        Get
            Return _PVencimento
        End Get
        Set(ByVal value As Double)
            _PVencimento = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PVencimentoBase() As Double
        Get
            Return _PVencimentoBase
        End Get
        Set(ByVal value As Double)
            _PVencimentoBase = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PHorarioCompleto() As Double
        Get
            Return _PHorarioCompleto
        End Get
        Set(ByVal value As Double)
            _PHorarioCompleto = value
        End Set
    End Property

    ''' <summary>
    ''' Year of the payslip. It selects the index-value method (2020 cut-off), the IRS route and
    ''' whether the position-change box becomes read-only (2024 onward).
    ''' </summary>
    <Browsable(False)>
    Public Property AnoVenc() As Integer
        Get
            Return _AnoVenc
        End Get
        Set(ByVal value As Integer)
            _AnoVenc = value
        End Set
    End Property

#End Region

#Region "Rotinas"

    ''' <summary>
    ''' A non-numeric box counts as 0. Example: 1500.50 current minus 1400.25 previous gives 100.25,
    ''' rounded to two decimals.
    ''' </summary>
    Private Sub CalculaDiferencaIndices()
        Dim ValorAnterior As Double = 0
        Dim ValorActual As Double = 0

        If IsNumeric(txtValorIndiceAnterior.Text) Then ValorAnterior = CDbl(txtValorIndiceAnterior.Text)

        If IsNumeric(txtValorIndiceActual.Text) Then ValorActual = CDbl(txtValorIndiceActual.Text)

        txtDiferenca.Text = InovarServices.GLOBAL_.UtilService.Arredonda(ValorActual - ValorAnterior, 2)

    End Sub

    ''' <summary>
    ''' Meses True fills the month total, False the day total; days are valued as a 30-day fraction
    ''' of the monthly difference. Example for a non-teacher: difference 100 with 3 months gives
    ''' 300, and 15 days gives 100/30*15 = 50.
    ''' </summary>
    Private Sub CalculaRetroactivoMudancaIndices(ByVal Meses As Boolean)

        Dim DiferencaIndice As Double = 0
        Dim Meses_Total As Integer = 0
        Dim Dias_Total As Integer = 0
        Dim HorarioCompleto As Double = PHorarioCompleto

        ' A zero full schedule would divide by zero below, so it falls back to 1, which leaves the
        ' value unscaled.
        If HorarioCompleto = 0 Then HorarioCompleto = 1

        If IsNumeric(txtRetroactivosMeses.Text) Then Meses_Total = CInt(txtRetroactivosMeses.Text)

        If IsNumeric(txtRetroactivosDias.Text) Then Dias_Total = CInt(txtRetroactivosDias.Text)

        If IsNumeric(txtDiferenca.Text) Then DiferencaIndice = CDbl(txtDiferenca.Text)

        Dim EhDocente As Boolean = False

        ' Teacher status is re-read from the personnel record here instead of taken from PDocente.
        ' It requires Docente "S" and a Vinculo of 3, 4 or 8.
        Dim PessoalDAL As New InovarDal.DALPESSOAL.Pessoal(PKPessoal)
        If Trim(PessoalDAL.Docente) = "S" Then
            If PessoalDAL.VinculoHasValue Then
                Select Case PessoalDAL.Vinculo
                    Case 3, 4, 8
                        EhDocente = True

                End Select
            End If
        End If
        ' Teachers get the rounded value pro-rated by hours. Example: 300 with PNumHoras 11 and
        ' HorarioCompleto 22 gives 300*11/22 = 150.
        If EhDocente Then
            Dim _valorRetro As Double = 0
            If Meses Then
                _valorRetro = InovarServices.GLOBAL_.UtilService.Arredonda(Meses_Total * DiferencaIndice, 2)
                txtTotalRetroactivosMeses.Text = InovarServices.GLOBAL_.UtilService.Arredonda((_valorRetro * PNumHoras) / HorarioCompleto, 2)
            Else
                _valorRetro = InovarServices.GLOBAL_.UtilService.Arredonda(DiferencaIndice / 30 * Dias_Total, 2)
                txtTotalRetroactivosDias.Text = InovarServices.GLOBAL_.UtilService.Arredonda((_valorRetro * PNumHoras) / HorarioCompleto, 2)
            End If
        Else
            If Meses Then
                txtTotalRetroactivosMeses.Text = InovarServices.GLOBAL_.UtilService.Arredonda(Meses_Total * DiferencaIndice, 2)
            Else
                txtTotalRetroactivosDias.Text = InovarServices.GLOBAL_.UtilService.Arredonda(DiferencaIndice / 30 * Dias_Total, 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only the side named by Anterior. The other side's value is read back from its
    ''' box, so the difference uses whatever that box already holds. Example: PVencimentoBase 1200
    ''' with 11 of 22 hours gives 600.
    ''' </summary>
    Private Sub CalculaValoresHorario(ByVal Anterior As Boolean)
        Dim Horas As Double = 0
        Dim HorarioCompleto As Double = 0
        If Anterior Then
            If IsNumeric(txtNumeroHorasAnteriores.Text) Then Horas = CDbl(txtNumeroHorasAnteriores.Text)

            If IsNumeric(txtHorarioCompleto_Anterior.Text) Then HorarioCompleto = CDbl(txtHorarioCompleto_Anterior.Text)

            If HorarioCompleto = 0 Then HorarioCompleto = 1

            txtHorasAnteriores.Text = InovarServices.GLOBAL_.UtilService.Arredonda((PVencimentoBase * Horas / HorarioCompleto), 2)

        Else
            If IsNumeric(txtNumeroHorasActuais.Text) Then Horas = CDbl(txtNumeroHorasActuais.Text)

            If IsNumeric(txtHorarioCompleto_Actual.Text) Then HorarioCompleto = CDbl(txtHorarioCompleto_Actual.Text)

            If HorarioCompleto = 0 Then HorarioCompleto = 1

            txtValorHorasActuais.Text = InovarServices.GLOBAL_.UtilService.Arredonda((PVencimentoBase * Horas / HorarioCompleto), 2)

        End If

        Dim ValorAnterior As Double = 0
        Dim ValorActual As Double = 0

        If IsNumeric(txtHorasAnteriores.Text) Then ValorAnterior = CDbl(txtHorasAnteriores.Text)

        If IsNumeric(txtValorHorasActuais.Text) Then ValorActual = CDbl(txtValorHorasActuais.Text)

        ' The difference then feeds CalculaTotalHorario, so changing hours or schedule updates the
        ' schedule-change total in one step.
        txtDiferencaVencimento.Text = InovarServices.GLOBAL_.UtilService.Arredonda(ValorActual - ValorAnterior, 2)

        CalculaTotalHorario()

    End Sub

    ''' <summary>
    ''' Values the salary difference per day over 30 days. Example: 10 days at a difference of 60
    ''' gives 10*(60/30) = 20.
    ''' </summary>
    Private Sub CalculaTotalHorario()
        Dim Dias As Integer = 0
        Dim Diferenca_venc As Double = 0

        If IsNumeric(txtNumeroDias.Text) Then Dias = CInt(txtNumeroDias.Text)

        If IsNumeric(txtDiferencaVencimento.Text) Then Diferenca_venc = CDbl(txtDiferencaVencimento.Text)

        txtTotalAlteracaoHorario.Text = InovarServices.GLOBAL_.UtilService.Arredonda(Dias * (Diferenca_venc / 30), 2)

    End Sub

    ''' <summary>
    ''' The valuation is delegated to the sick-leave deduction routine with PVencimento, the months,
    ''' the days, a fixed 0 and PNumHoras. CInt rounds the hours to an integer before the call.
    ''' </summary>
    Private Sub CalculaTotalPrevisto()
        Dim Dias As Integer = 0
        Dim Meses As Integer = 0

        If IsNumeric(txtPrevistoMeses.Text) Then Meses = CInt(txtPrevistoMeses.Text)
        If IsNumeric(txtPRevistoDias.Text) Then Dias = CInt(txtPRevistoDias.Text)

        Dim Total As Double = sVencFaltas.CalculaValorLinhaDescontoDoenca(PVencimento, Meses, Dias, 0, CInt(PNumHoras))

        txtPrevistoTotal.Text = Utils.FormatarTexto2CasaDecimais(Total)

    End Sub

    ''' <summary>
    ''' Must run once after the properties are set and before the dialog is shown. It stores the
    ''' context the save and the child dialog need later, then fills the boxes from DTOVencRetro
    ''' when one was given.
    ''' </summary>
    Public Sub PopulateForm(ByVal DTVencRP As InovarServices.DALDTOs.DTOVencRubricaPrincipal, ByVal MesVencimento As Integer, ByVal MesRetroativo As Integer, ByVal BloqueiaDados As Boolean, ByVal DescontaSS As Boolean, ByVal DTVenc As InovarServices.DALDTOs.DTOVencimento)
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _DTVencRP = DTVencRP
        _MesVencimento = MesVencimento
        _MesRetroativo = MesRetroativo
        _JanelaBloqueada = BloqueiaDados
        _DescontaSS = DescontaSS
        _DTVenc = DTVenc

        ' Integer-only validators go on counts (months, days, hours, indices). The signed-decimal
        ' validator goes on amounts that may be negative.
        txtValorFixo.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtPrevistoMeses.Validator = Utils.PositiveInteger
        txtPRevistoDias.Validator = Utils.PositiveInteger
        txtPrevistoTotal.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtIndiceAnterior.Validator = Utils.PositiveInteger
        txtValorIndiceAnterior.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtIndiceValorActual.Validator = Utils.PositiveInteger
        txtValorIndiceActual.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDiferenca.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRetroactivosMeses.Validator = Utils.PositiveInteger
        txtTotalRetroactivosMeses.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRetroactivosDias.Validator = Utils.PositiveInteger
        txtTotalRetroactivosDias.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumeroHorasAnteriores.Validator = Utils.PositiveInteger
        txtHorarioCompleto_Anterior.Validator = Utils.PositiveInteger
        txtHorasAnteriores.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumeroHorasActuais.Validator = Utils.PositiveInteger
        txtHorarioCompleto_Actual.Validator = Utils.PositiveInteger
        txtValorHorasActuais.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumeroDias.Validator = Utils.PositiveInteger
        txtDiferencaVencimento.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtTotalAlteracaoHorario.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtAlterPosRemun.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' Loaded before the DTO is copied in, so the index handlers work as soon as the user
        ' presses Enter.
        Ind100Valor = ServicoUtilVenc.DaIndice100Vencimentos(AnoVenc, PDocente)

        ' With no DTO the boxes stay empty and no sign checkbox is ticked.
        If DTOVencRetro IsNot Nothing Then
            If DTOVencRetro.Sinal_Positivo Then
                ckbValorAcrescentar.Checked = True
            Else
                ckbValordeduzir.Checked = True
            End If

            txtValorFixo.Text = DTOVencRetro.Valor_Fixo

            txtPrevistoMeses.Text = DTOVencRetro.Previsto_Meses
            txtPRevistoDias.Text = DTOVencRetro.Previsto_Dias
            txtPrevistoTotal.Text = DTOVencRetro.Previsto_Total

            txtIndiceAnterior.Text = DTOVencRetro.Indice_Anterior
            txtValorIndiceAnterior.Text = DTOVencRetro.Valor_IndiceAnterior
            txtIndiceValorActual.Text = DTOVencRetro.Indice_Actual
            txtValorIndiceActual.Text = DTOVencRetro.Valor_IndiceActual
            txtDiferenca.Text = DTOVencRetro.Diferenca_Indices

            txtRetroactivosMeses.Text = DTOVencRetro.Meses_Retroactivo
            txtDataretroactivosMeses.Text = DTOVencRetro.Data_Meses
            txtTotalRetroactivosMeses.Text = DTOVencRetro.Valor_Meses

            txtRetroactivosDias.Text = DTOVencRetro.Dias_Retroactivo
            txtDataRetroactivosDias.Text = DTOVencRetro.Data_Dias
            txtTotalRetroactivosDias.Text = DTOVencRetro.Valor_Dias

            txtNumeroHorasAnteriores.Text = DTOVencRetro.Horas_Anteriores
            txtHorarioCompleto_Anterior.Text = DTOVencRetro.Horario_Anterior
            txtHorasAnteriores.Text = DTOVencRetro.Valor_HorasAnterior
            txtNumeroHorasActuais.Text = DTOVencRetro.Horas_Actuais
            txtHorarioCompleto_Actual.Text = DTOVencRetro.Horario_Actual
            txtValorHorasActuais.Text = DTOVencRetro.Valor_HorasActual
            txtNumeroDias.Text = DTOVencRetro.Dias_Horario
            txtDataEfeito.Text = DTOVencRetro.Data_Horario
            txtDiferencaVencimento.Text = DTOVencRetro.Diferenca_Horario
            txtTotalAlteracaoHorario.Text = DTOVencRetro.Total_AlteracaoHorario

            txtAlterPosRemun.Text = DTOVencRetro._ValorAltPosicRemuneratoria
        End If

        ' Hiding the save button is what keeps a locked window from writing back. The group boxes
        ' are only disabled for display.
        If BloqueiaDados Then
            CmdGravar.Visible = False
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
        End If

        ' When the position-change dialog applies, the amount can only be changed through it,
        ' opened by clicking the box.
        If CheckNovaJanelaRetroAltPosRemun() Then
            txtAlterPosRemun.ReadOnly = True
        End If

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' The two sign checkboxes are kept exclusive by unticking the other one. Both may still be
    ''' unticked, and saving then treats the value as positive.
    ''' </summary>
    Private Sub ckbValorAcrescentar_CheckedChanged(sender As Object, e As EventArgs) Handles ckbValorAcrescentar.CheckedChanged
        If ckbValorAcrescentar.Checked Then ckbValordeduzir.Checked = False
    End Sub

    Private Sub ckbValordeduzir_CheckedChanged(sender As Object, e As EventArgs) Handles ckbValordeduzir.CheckedChanged
        If ckbValordeduzir.Checked Then ckbValorAcrescentar.Checked = False
    End Sub

    ''' <summary>
    ''' From 2020 the amount comes from the personnel service for this person and index. Before that
    ''' it is index/100 times the index-100 amount. Example: index 200 with 1000 gives 2000.
    ''' </summary>
    Private Function GetValorIndice(ByVal Indice As Integer, ByVal Ind100V As Double) As Double
        Dim Valor As Double = 0

        If AnoVenc >= 2020 Then
            Dim sPessoal = New InovarServices.Pessoal.PessoalServiceNew
            Valor = sPessoal.GetVencimentoPeloIndice(PKPessoal, PDocente, Indice)
        Else
            Valor = InovarServices.GLOBAL_.UtilService.Arredonda(Indice * 0.01 * Ind100V, 2)

            ' Exact Double comparison on the rounded result. Four specific computed amounts are
            ' lowered by one cent; any other value passes unchanged.
            Select Case Valor
                Case 1988.36
                    Valor = 1988.35
                Case 2234.62
                    Valor = 2234.61
                Case 3101.11
                    Valor = 3101.1
                Case 3374.73
                    Valor = 3374.72

            End Select
        End If

        Return Valor
    End Function

    ''' <summary>
    ''' A non-numeric index is looked up as 0. The difference is refreshed right away so the retro
    ''' totals can be recomputed from it.
    ''' </summary>
    Private Sub txtIndiceAnterior_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtIndiceAnterior.EnterKeyDown
        Dim Indice As Integer = 0
        If IsNumeric(txtIndiceAnterior.Text) Then
            Indice = CInt(txtIndiceAnterior.Text)
        End If

        txtValorIndiceAnterior.Text = GetValorIndice(Indice, Ind100Valor)
        CalculaDiferencaIndices()
    End Sub

    Private Sub txtIndiceValorActual_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtIndiceValorActual.EnterKeyDown
        Dim Indice As Integer = 0
        If IsNumeric(txtIndiceValorActual.Text) Then
            Indice = CInt(txtIndiceValorActual.Text)
        End If

        txtValorIndiceActual.Text = GetValorIndice(Indice, Ind100Valor)
        CalculaDiferencaIndices()
    End Sub

    ''' <summary>
    ''' The retro totals are not recomputed when the index changes; the user has to press Enter in
    ''' the months or days box.
    ''' </summary>
    Private Sub txtRetroactivosMeses_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRetroactivosMeses.EnterKeyDown
        CalculaRetroactivoMudancaIndices(True)
    End Sub

    Private Sub txtRetroactivosDias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRetroactivosDias.EnterKeyDown
        CalculaRetroactivoMudancaIndices(False)
    End Sub

    Private Sub txtNumeroHorasAnteriores_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroHorasAnteriores.EnterKeyDown
        CalculaValoresHorario(True)
    End Sub

    Private Sub txtNumeroHorasActuais_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroHorasActuais.EnterKeyDown
        CalculaValoresHorario(False)
    End Sub

    Private Sub txtHorarioCompleto_Anterior_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHorarioCompleto_Anterior.EnterKeyDown
        CalculaValoresHorario(True)
    End Sub

    Private Sub txtHorarioCompleto_Actual_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHorarioCompleto_Actual.EnterKeyDown
        CalculaValoresHorario(False)
    End Sub

    Private Sub txtNumeroDias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroDias.EnterKeyDown
        CalculaTotalHorario()
    End Sub

    Private Sub txtDiferencaVencimento_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDiferencaVencimento.EnterKeyDown
        CalculaTotalHorario()
    End Sub

    ''' <summary>
    ''' Copies the boxes back into DTOVencRetro. A numeric field is only overwritten when its box
    ''' parses, so a blank box keeps the DTO's earlier value. Date fields are always overwritten and
    ''' become "" when not a valid date.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim Positivo As Boolean = True
        Dim Data_Meses As String = ""
        Dim Data_Dias As String = ""
        Dim Data_Efeito As String = ""

        If ckbValordeduzir.Checked Then Positivo = False

        If IsDate(txtDataretroactivosMeses.Text) Then Data_Meses = txtDataretroactivosMeses.Text
        If IsDate(txtDataRetroactivosDias.Text) Then Data_Dias = txtDataRetroactivosDias.Text
        If IsDate(txtDataEfeito.Text) Then Data_Efeito = txtDataEfeito.Text

        DTOVencRetro.Sinal_Positivo = Positivo

        If IsNumeric(txtValorFixo.Text) Then DTOVencRetro.Valor_Fixo = CDbl(txtValorFixo.Text)

        If IsNumeric(txtPrevistoMeses.Text) Then DTOVencRetro.Previsto_Meses = CInt(txtPrevistoMeses.Text)
        If IsNumeric(txtPRevistoDias.Text) Then DTOVencRetro.Previsto_Dias = CInt(txtPRevistoDias.Text)
        If IsNumeric(txtPrevistoTotal.Text) Then DTOVencRetro.Previsto_Total = CDbl(txtPrevistoTotal.Text)

        If IsNumeric(txtIndiceAnterior.Text) Then DTOVencRetro.Indice_Anterior = CInt(txtIndiceAnterior.Text)
        If IsNumeric(txtValorIndiceAnterior.Text) Then DTOVencRetro.Valor_IndiceAnterior = CDbl(txtValorIndiceAnterior.Text)
        If IsNumeric(txtIndiceValorActual.Text) Then DTOVencRetro.Indice_Actual = CInt(txtIndiceValorActual.Text)
        If IsNumeric(txtValorIndiceActual.Text) Then DTOVencRetro.Valor_IndiceActual = CDbl(txtValorIndiceActual.Text)
        If IsNumeric(txtDiferenca.Text) Then DTOVencRetro.Diferenca_Indices = CDbl(txtDiferenca.Text)

        If IsNumeric(txtRetroactivosMeses.Text) Then DTOVencRetro.Meses_Retroactivo = CInt(txtRetroactivosMeses.Text)
        DTOVencRetro.Data_Meses = Data_Meses
        If IsNumeric(txtTotalRetroactivosMeses.Text) Then DTOVencRetro.Valor_Meses = CDbl(txtTotalRetroactivosMeses.Text)

        If IsNumeric(txtRetroactivosDias.Text) Then DTOVencRetro.Dias_Retroactivo = CInt(txtRetroactivosDias.Text)
        DTOVencRetro.Data_Dias = Data_Dias
        If IsNumeric(txtTotalRetroactivosDias.Text) Then DTOVencRetro.Valor_Dias = CDbl(txtTotalRetroactivosDias.Text)

        If IsNumeric(txtNumeroHorasAnteriores.Text) Then DTOVencRetro.Horas_Anteriores = CDbl(txtNumeroHorasAnteriores.Text)
        If IsNumeric(txtHorarioCompleto_Anterior.Text) Then DTOVencRetro.Horario_Anterior = CDbl(txtHorarioCompleto_Anterior.Text)
        If IsNumeric(txtHorasAnteriores.Text) Then DTOVencRetro.Valor_HorasAnterior = CDbl(txtHorasAnteriores.Text)
        If IsNumeric(txtNumeroHorasActuais.Text) Then DTOVencRetro.Horas_Actuais = CDbl(txtNumeroHorasActuais.Text)
        If IsNumeric(txtHorarioCompleto_Actual.Text) Then DTOVencRetro.Horario_Actual = CDbl(txtHorarioCompleto_Actual.Text)
        If IsNumeric(txtValorHorasActuais.Text) Then DTOVencRetro.Valor_HorasActual = CDbl(txtValorHorasActuais.Text)
        If IsNumeric(txtNumeroDias.Text) Then DTOVencRetro.Dias_Horario = CInt(txtNumeroDias.Text)
        DTOVencRetro.Data_Horario = Data_Efeito
        If IsNumeric(txtDiferencaVencimento.Text) Then DTOVencRetro.Diferenca_Horario = CDbl(txtDiferencaVencimento.Text)
        If IsNumeric(txtTotalAlteracaoHorario.Text) Then DTOVencRetro.Total_AlteracaoHorario = CDbl(txtTotalAlteracaoHorario.Text)


        If IsNumeric(txtAlterPosRemun.Text) Then DTOVencRetro._ValorAltPosicRemuneratoria = CDbl(txtAlterPosRemun.Text)

        'Total IRS diferenca
        Dim RetroactivoMes As Double = 0

        ' The month's retroactive total is the sum of the forecast, month, day, schedule and
        ' position-change parts, and the fixed value is then added or subtracted by the sign.
        ' Example: 50+300+0+20+0 = 370, and deducting a fixed 30 gives 340.
        RetroactivoMes = InovarServices.GLOBAL_.UtilService.Arredonda(DTOVencRetro.Previsto_Total + DTOVencRetro.Valor_Meses + DTOVencRetro.Valor_Dias + DTOVencRetro.Total_AlteracaoHorario + DTOVencRetro._ValorAltPosicRemuneratoria, 2)

        If Positivo Then
            RetroactivoMes += DTOVencRetro.Valor_Fixo
        Else
            RetroactivoMes -= DTOVencRetro.Valor_Fixo
        End If


        'Calculo do IRS
        Dim TaxaIRS As Double = DTOVencRetro._TaxaIRSAplicadaRetroativo

        Dim ValorIRSMes As Double = 0
        Dim IRS_Diferenca_Mes_atualizado As Double = 0
        ' The service call returns a tuple: Item1 is the rate, Item2 the IRS amount, and Item3
        ' marks that Item2 is already the difference itself.
        If InovarServices.Pessoal.UtilVencimentosService.checkIRSAposJunho2023(AnoVenc, DTOVencRetro.Mes_Retroactivo) Then


            Dim _TributavelCalculoIRSRetroativos As Double = 0
            ' The taxable base for retroactive IRS is taken from the first discount with
            ' Tipo_Desconto 5. It stays 0 when there is no such discount or it has no IRS detail.
            Dim desconto = _DTVenc.Vencimentos_Descontos.FirstOrDefault(Function(x) x.Tipo_Desconto = 5)
            If desconto IsNot Nothing Then
                If desconto.DTO_DescIRS IsNot Nothing Then
                    _TributavelCalculoIRSRetroativos = desconto.DTO_DescIRS._TributavelCalculoIRSRetroativos
                End If
            End If


            Dim cc As Tuple(Of Double, Double, Boolean) = New InovarServices.Pessoal.TabelasIRSService().GetValorIRSParaRetroativoVencimento(PKPessoal, _AnoVenc, DTOVencRetro.Vencimento_Mes + RetroactivoMes, _MesVencimento, DTOVencRetro.Mes_Retroactivo, UserHelper.TipoTaxaIRSRetroativos, _TributavelCalculoIRSRetroativos, RetroactivoMes)

            ValorIRSMes = cc.Item2
            TaxaIRS = cc.Item1

            'IRS Anterior ( IRS ja descontado - podem haver adicionar/diminuir vencimento contrario)
            If cc.Item3 Then
                ValorIRSMes = 0
                IRS_Diferenca_Mes_atualizado = cc.Item2
            Else
                ' Otherwise the difference is the new IRS for the month minus the IRS already
                ' withheld on it.
                IRS_Diferenca_Mes_atualizado = ValorIRSMes - DTOVencRetro.IRS_Descontado
            End If
        Else
            ' Legacy route: the rate is looked up on the month's salary plus the retro amount, and
            ' IRS is rounded to whole units. Example: (1000+340)*0.1 = 134, minus 100 already
            ' withheld gives a difference of 34.
            Dim TaxaIRS_ As Double = ServicoUtilVenc.DaTaxaIRSFuncionario(PKPessoal, False, AnoVenc, InovarServices.GLOBAL_.UtilService.Arredonda(DTOVencRetro.Vencimento_Mes + RetroactivoMes, 2))

            ValorIRSMes = InovarServices.GLOBAL_.UtilService.Arredonda((DTOVencRetro.Vencimento_Mes + RetroactivoMes) * TaxaIRS_, 0)
            IRS_Diferenca_Mes_atualizado = ValorIRSMes - DTOVencRetro.IRS_Descontado
        End If


        DTOVencRetro.Total_RetroactivoMes = InovarServices.GLOBAL_.UtilService.Arredonda(RetroactivoMes, 2)

        ' No retro amount means nothing to withhold. With no salary in the month, a negative retro
        ' also yields zero IRS and zero difference, so no refund is produced.
        If RetroactivoMes <> 0 Then
            If DTOVencRetro.Vencimento_Mes <> 0 Then
                'Se houver remuneração no mês GRAVAR IRS A DESCONTAR NOVO TOTAL DO MES MENOS O QUE TINHA DESCONTADO
                DTOVencRetro.IRS_ADescontar = ValorIRSMes
                DTOVencRetro.IRS_Diferenca = InovarServices.GLOBAL_.UtilService.Arredonda(IRS_Diferenca_Mes_atualizado, 0)
            Else
                If RetroactivoMes >= 0 Then
                    DTOVencRetro.IRS_ADescontar = ValorIRSMes
                    DTOVencRetro.IRS_Diferenca = InovarServices.GLOBAL_.UtilService.Arredonda(IRS_Diferenca_Mes_atualizado, 0)
                Else
                    DTOVencRetro.IRS_ADescontar = 0
                    DTOVencRetro.IRS_Diferenca = 0
                End If

            End If
        Else
            DTOVencRetro.IRS_ADescontar = 0
            DTOVencRetro.IRS_Diferenca = 0
        End If

        DTOVencRetro._TaxaIRSAplicadaRetroativo = TaxaIRS

        ' The dialog closes and is disposed before AlterouDados is raised. Handlers should read
        ' the result from DTOVencRetro, not from this form's controls.
        Close()
        Dispose()
        RaiseEvent AlterouDados(_AtualizaTodasLinhasRetroativos)
    End Sub

    Private Sub txtPrevistoMeses_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPrevistoMeses.EnterKeyDown
        CalculaTotalPrevisto()
    End Sub

    Private Sub txtPRevistoDias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPRevistoDias.EnterKeyDown
        CalculaTotalPrevisto()
    End Sub

    ''' <summary>
    ''' Only opens the position-change dialog where CheckNovaJanelaRetroAltPosRemun allows it. In
    ''' earlier years the box is typed directly.
    ''' </summary>
    Private Sub txtAlterPosRemun_Click(sender As Object, e As EventArgs) Handles txtAlterPosRemun.Click
        If CheckNovaJanelaRetroAltPosRemun() Then
            AbreJanelaRetroAltPosRemun()
        End If
    End Sub

    ''' <summary>
    ''' Handler for the child dialog's AlterouDados. It shows the returned amount and flags that
    ''' every retro line must be refreshed. It then has the service apply the position-change
    ''' retroactives across the year's months on _DTVencRP.
    ''' </summary>
    Private Sub CriouRetroativosAltPosRemun(ValorR As Double)
        txtAlterPosRemun.Text = Utils.FormatarTexto2CasaDecimais(ValorR)
        _AtualizaTodasLinhasRetroativos = True


        Dim _TributavelCalculoIRSRetroativos As Double = 0
        Dim desconto = _DTVenc.Vencimentos_Descontos.FirstOrDefault(Function(x) x.Tipo_Desconto = 5)
        If desconto IsNot Nothing Then
            If desconto.DTO_DescIRS IsNot Nothing Then
                _TributavelCalculoIRSRetroativos = desconto.DTO_DescIRS._TributavelCalculoIRSRetroativos
            End If
        End If

        Dim sVenc As New InovarServices.Pessoal.VencimentosServiceNew2

        sVenc.ApplyRetroativoAltPosRemu_MesesDoAno(_DTVencRP,
                                                   _DTVencRP._LRetroativosAltPosRemun,
                                                   PKPessoal,
                                                   AnoVenc,
                                                   UserHelper.TipoTaxaIRSRetroativos,
                                                   _DTVenc.Vencimentos_DadosFunc.Vencimento_Horario,
                                                   _TributavelCalculoIRSRetroativos,
                                                   _MesVencimento)

        'gravar alterações (e consequentemente o IRS)
        CmdGravar.PerformClick()
    End Sub

    ''' <summary>
    ''' Passes the current fixed value and the lock state so the child works from the same figures,
    ''' and shows it modally so its result comes back before this form continues.
    ''' </summary>
    Private Sub AbreJanelaRetroAltPosRemun()
        Dim diag As New JVencBaseRetroAlpPosRemun
        AddHandler diag.AlterouDados, AddressOf CriouRetroativosAltPosRemun
        diag.PopulateForm(_DTVencRP, _DTVencRP._LRetroativosAltPosRemun, PKPessoal, AnoVenc, _MesVencimento, PVencimentoBase, False, _MesRetroativo, _JanelaBloqueada, PIndice, False, _DescontaSS, GetValorFixo, _PDocente)

        diag.ShowDialog()
    End Sub

    ''' <summary>
    ''' True for any year after 2024 and for 2024 unless _MesVencimento is 1, 21 or 31; false for
    ''' every earlier year.
    ''' </summary>
    Private Function CheckNovaJanelaRetroAltPosRemun() As Boolean
        Dim res As Boolean

        If AnoVenc = 2024 Then
            If {1, 21, 31}.Contains(_MesVencimento) Then
                res = False
            Else
                res = True

            End If
        ElseIf AnoVenc > 2024 Then
            res = True
        Else
            res = False
        End If

        Return res
    End Function

    ''' <summary>
    ''' Reads the fixed value from the box, not the DTO, so unsaved edits reach the child dialog. A
    ''' non-numeric box gives 0.
    ''' </summary>
    Private Function GetValorFixo() As Double
        Dim ValorFixo As Double = 0

        If IsNumeric(txtValorFixo.Text) Then ValorFixo = CDbl(txtValorFixo.Text)

        Return ValorFixo
    End Function


#End Region

End Class
