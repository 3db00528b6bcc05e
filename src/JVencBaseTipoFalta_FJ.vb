' Shows and edits the salary-deduction figures for one absence type, then reports the edited
' figures back through the AlterouDados event. The caller sets the properties, may call
' BloqueiaDados, and calls PopulateForm, which loads a DTOVencBaseTipoFalta into the text boxes.
' Pressing Enter in a days or tempos field recomputes the matching amount through a vencimentos
' service. Every such recalculation ends in CalculaValorFinal, which derives the two total amount
' fields from the partial amounts. The save button reads every field back, closes and disposes the
' form, then raises AlterouDados. The absences button opens JFaltasRubricaPrincipal, whose day and
' tempo totals feed back into the days and tempos fields.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices
Imports InovarServices.Data
Imports Pessoal.Globais
Imports InovarMais.Core.Web.Font_Awesome
Imports InovarMais.Core.Web
Imports System.Drawing

Public Class JVencBaseTipoFalta_FJ
    Inherits InovarMais.Core.Web.FormBase
#Region "Eventos"
    ''' <summary>
    ''' Carries 19 values in four groups: partial; family assistance; family assistance DL14D;
    ''' partial parentalidade, which has no tempos value. The form totals come last. Handlers must
    ''' rely on these arguments, because the form is already closed and disposed when the event is
    ''' raised.
    ''' </summary>
    Public Event AlterouDados(ByVal DiasParcial As Integer, ByVal TemposParcial As Double, ByVal ValorParcial As Double, ByVal ValorAlteracoesParcial As Double, ByVal DiasAssistFamiliar As Integer, ByVal TemposAssistFamiliar As Double, ByVal ValorAssistFamiliar As Double, ByVal ValorAlteracoesAssistFamiliar As Double, ByVal DiasAssistFamiliar_DL14D As Integer, ByVal TemposAssistFamiliar_DL14D As Double, ByVal ValorAssistFamiliar_DL14D As Double, ByVal ValorAlteracoesAssistFamiliar_DL14D As Double, ByVal DiasParentalidadeParcial As Integer, ByVal ValorParentalidadeParcial As Double, ByVal ValorAlteracoesParentalidadeParcial As Double, ByVal Dias As Integer, ByVal Tempos As Double, ByVal Valor As Double, ByVal ValorAlteracoes As Double)
#End Region
#Region "Variáveis"
    ''' <summary>
    ''' Shared by both calls in CalculaValores. The three family and parentalidade calculations each
    ''' create their own UtilVencimentosFaltasService instead.
    ''' </summary>
    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    ''' <summary>
    ''' Set only by BloqueiaDados. It is read in btFaltas_Click so that the detail form opens locked
    ''' as well.
    ''' </summary>
    Private JanelaBloqueada As Boolean = False
    Private __AnoVenc As Integer = 0
    Private __MesVenc As Integer = 0
    ''' <summary>
    ''' Stored by PopulateForm. When True, CmdGravar_Click refuses to save a non-zero total tempos
    ''' value.
    ''' </summary>
    Private _VerificaTemposFaltasInjustificadasCGA As Boolean = False
#End Region
#Region "Propriedades"
    ''' <summary>
    ''' Year passed to every service calculation. It stays 0 unless the caller sets it before the
    ''' first recalculation.
    ''' </summary>
    Public Property _AnoVenc() As Integer
        Get
            Return __AnoVenc
        End Get
        Set(ByVal value As Integer)
            __AnoVenc = value
        End Set
    End Property

    ''' <summary>
    ''' Month passed only to CalculaValorDescontoFaltasDiasTemposRubricaPrincipal. The family and
    ''' parentalidade calculations receive only the year.
    ''' </summary>
    Public Property _MesVenc() As Integer
        Get
            Return __MesVenc
        End Get
        Set(ByVal value As Integer)
            __MesVenc = value
        End Set
    End Property

    Private _TipoFalta As Integer
    ''' <summary>
    ''' Browsable(False) hides this property from the designer property grid. The value is passed as
    ''' the first argument of the rubrica principal calculation.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property TipoFalta() As Integer
        Get
            Return _TipoFalta
        End Get
        Set(ByVal value As Integer)
            _TipoFalta = value
        End Set
    End Property
    Private _NomeTipoFalta As String
    ''' <summary>
    ''' Shown as the group box caption in PopulateForm and passed to the detail form as its absence
    ''' name.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property NomeTipoFalta() As String
        Get
            Return _NomeTipoFalta
        End Get
        Set(ByVal value As String)
            _NomeTipoFalta = value
        End Set
    End Property
    Private _PDocente As Boolean
    ''' <summary>
    ''' Read in PopulateForm to pick the tempos validator and labels, so it must be set before that
    ''' call. It is also passed to the calculation and to the detail form.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property PDocente() As Boolean
        Get
            Return _PDocente
        End Get
        Set(ByVal value As Boolean)
            _PDocente = value
        End Set
    End Property
    Private _PVencBase As Double
    ''' <summary>
    ''' Base amount used for the partial amount and for all three family and parentalidade amounts.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property PVencBase() As Double
        Get
            Return _PVencBase
        End Get
        Set(ByVal value As Double)
            _PVencBase = value
        End Set
    End Property

    Private _DiasVBase As Double
    ''' <summary>
    ''' Passed unchanged to both rubrica principal calculations in CalculaValores.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property DiasVBase() As Double
        Get
            Return _DiasVBase
        End Get
        Set(ByVal value As Double)
            _DiasVBase = value
        End Set
    End Property

    Private _PHorarioCompleto As Double
    ''' <summary>
    ''' A value of 0 is replaced by 1 in CalculaValores before it reaches the service.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property PHorarioCompleto() As Double
        Get
            Return _PHorarioCompleto
        End Get
        Set(ByVal value As Double)
            _PHorarioCompleto = value
        End Set
    End Property
    Private _PVAlteracoes As Double
    ''' <summary>
    ''' Base for the alteracoes amount in CalculaValores. When it is 0, PopulateForm makes every
    ''' alteracoes field read-only.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property PVAlteracoes() As Double
        Get
            Return _PVAlteracoes
        End Get
        Set(ByVal value As Double)
            _PVAlteracoes = value
        End Set
    End Property
    Private _DTOFaltas As List(Of DTOVencimentoFaltasDescontar)
    ''' <summary>
    ''' Must be non-null before PopulateForm, because PopulateForm reads Count.
    ''' ActualizaDiasTemposFaltas replaces it with the list returned by the detail form.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property DTOFaltas() As List(Of DTOVencimentoFaltasDescontar)
        Get
            Return _DTOFaltas
        End Get
        Set(ByVal value As List(Of DTOVencimentoFaltasDescontar))
            _DTOFaltas = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Derives each total as the partial value minus the three deducted sub-amounts, clamped at
    ''' zero. Any field that is not numeric counts as 0. Example: partial 100.00, family 30.00,
    ''' DL14D 20.00, parentalidade 10.00 gives 40.00. If the sub-amounts add up to 120.00, the
    ''' result is -20 and becomes 0.
    ''' </summary>
    Private Sub CalculaValorFinal()
        Dim Vlr As Double = 0
        Dim VlrAlt As Double = 0
        Dim VlrAux As Double = 0
        Dim VlrAltAux As Double = 0
        Dim VlrAuxFamily As Double = 0
        Dim VlrAuxFamily_DL14D As Double = 0
        Dim VlrAltAuxFamily As Double = 0
        Dim VlrAltAuxFamily_DL14D As Double = 0
        Dim VlrAuxParent As Double = 0
        Dim VlrAuxAltParent As Double = 0
        If IsNumeric(txtValorParcial.Text) Then
            Vlr = CDbl(txtValorParcial.Text)
        End If
        If IsNumeric(txtValorAssistFamiliar.Text) Then
            VlrAuxFamily = CDbl(txtValorAssistFamiliar.Text)
        End If
        If IsNumeric(txtValorAssistFamiliar_DL14D.Text) Then
            VlrAuxFamily_DL14D = CDbl(txtValorAssistFamiliar_DL14D.Text)
        End If
        If IsNumeric(txtValorAlteracoesParcial.Text) Then
            VlrAlt = CDbl(txtValorAlteracoesParcial.Text)
        End If
        If IsNumeric(txtValorAlteracoesAssistFamiliar.Text) Then
            VlrAltAuxFamily = CDbl(txtValorAlteracoesAssistFamiliar.Text)
        End If
        If IsNumeric(txtValorAlteracoesAssistFamiliar_DL14D.Text) Then
            VlrAltAuxFamily_DL14D = CDbl(txtValorAlteracoesAssistFamiliar_DL14D.Text)
        End If

        If IsNumeric(txtValorParentalidadeParcial.Text) Then
            VlrAuxParent = CDbl(txtValorParentalidadeParcial.Text)
        End If
        If IsNumeric(txtValorAlteracoesParentParcial.Text) Then
            VlrAuxAltParent = CDbl(txtValorAlteracoesParentParcial.Text)
        End If
        ' The clamp is applied to the value returned by Arredonda, not to the raw difference.
        VlrAux = GLOBAL_.UtilService.Arredonda(Vlr - VlrAuxFamily - VlrAuxFamily_DL14D - VlrAuxParent, 2)
        If VlrAux < 0 Then
            VlrAux = 0
        End If
        ' The alteracoes total follows the same formula using the alteracoes fields, independently
        ' of the main total.
        VlrAltAux = GLOBAL_.UtilService.Arredonda(VlrAlt - VlrAltAuxFamily - VlrAltAuxFamily_DL14D - VlrAuxAltParent, 2)
        If VlrAltAux < 0 Then
            VlrAltAux = 0
        End If

        ' Overwrites both total amount fields, so a total typed by hand is lost on the next
        ' recalculation of any group.
        txtValor.Text = FormatarTexto2CasaDecimais((VlrAux))
        txtValorAlteracoes.Text = FormatarTexto2CasaDecimais((VlrAltAux))
    End Sub

    ''' <summary>
    ''' Computes the partial amount and the partial alteracoes amount with the same service call.
    ''' The two calls differ only in the base, PVencBase versus PVAlteracoes, and both use the
    ''' partial days and tempos. Non-numeric days or tempos are sent as 0.
    ''' </summary>
    Private Sub CalculaValores()
        Dim HorarioPercentual As Double = PHorarioCompleto
        Dim NumeroDias As Integer = 0
        Dim NumeroTempos As Double = 0
        Dim ValDT As Double = 0
        Dim ValDTA As Double = 0
        ' Keeps a zero percentage from reaching the service. The value is only replaced locally;
        ' the property itself is not changed.
        If HorarioPercentual = 0 Then
            HorarioPercentual = 1
        End If
        If IsNumeric(txtDiasParcial.Text) Then
            NumeroDias = CInt(txtDiasParcial.Text)
        End If
        If IsNumeric(txtTemposParcial.Text) Then
            NumeroTempos = CDbl(txtTemposParcial.Text)
        End If
        ' Uses the partial days and tempos fields only. The total days and tempos fields never
        ' feed this calculation.
        ValDT = ServicoUtilVenc.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(TipoFalta, DiasVBase, PVencBase, NumeroDias, NumeroTempos, HorarioPercentual, PDocente, _AnoVenc, _MesVenc)
        ValDTA = ServicoUtilVenc.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(TipoFalta, DiasVBase, PVAlteracoes, NumeroDias, NumeroTempos, HorarioPercentual, PDocente, _AnoVenc, _MesVenc)
        txtValorParcial.Text = FormatarTexto2CasaDecimais(ValDT)
        txtValorAlteracoesParcial.Text = FormatarTexto2CasaDecimais(ValDTA)
        CalculaValorFinal()
    End Sub

    ''' <summary>
    ''' Recomputes the family assistance amount from its days field, PVencBase and the year only.
    ''' The matching alteracoes amount is reset to 0 on every call, whatever PVAlteracoes holds.
    ''' </summary>
    Private Sub CalculaValoresAssistFamiliar()
        Dim FamilyDays As Integer = 0
        Dim FamilyAmount As Double = 0
        Dim _VencUtilFamily As InovarServices.Pessoal.UtilVencimentosFaltasService = New InovarServices.Pessoal.UtilVencimentosFaltasService
        If IsNumeric(txtDiasAssistFamiliar.Text) Then
            FamilyDays = CInt(txtDiasAssistFamiliar.Text)
        End If
        ' A non-numeric days field is sent as 0 days.
        FamilyAmount = _VencUtilFamily.GetValorTotalFaltasAssistFamiliar_DL102020(FamilyDays, PVencBase, _AnoVenc)

        txtValorAssistFamiliar.Text = FormatarTexto2CasaDecimais(FamilyAmount)
        txtValorAlteracoesAssistFamiliar.Text = FormatarTexto2CasaDecimais(0)
        CalculaValorFinal()
    End Sub

    ''' <summary>
    ''' Same flow as CalculaValoresAssistFamiliar, but uses the DL14D days field and service method.
    ''' It also resets the DL14D alteracoes amount to 0.
    ''' </summary>
    Private Sub CalculaValoresAssistFamiliar_DL14D()
        Dim FamilyDays As Integer = 0
        Dim FamilyAmount As Double = 0
        Dim _VencUtilFamily As InovarServices.Pessoal.UtilVencimentosFaltasService = New InovarServices.Pessoal.UtilVencimentosFaltasService
        If IsNumeric(txtDiasAssistFamiliar_DL14D.Text) Then
            FamilyDays = CInt(txtDiasAssistFamiliar_DL14D.Text)
        End If
        ' Only the days, PVencBase and the year reach the service; tempos and month are not
        ' passed.
        FamilyAmount = _VencUtilFamily.GetValorTotalFaltasAssistFamiliar_DL142021(FamilyDays, PVencBase, _AnoVenc)

        txtValorAssistFamiliar_DL14D.Text = FormatarTexto2CasaDecimais(FamilyAmount)
        txtValorAlteracoesAssistFamiliar_DL14D.Text = FormatarTexto2CasaDecimais(0)
        CalculaValorFinal()
    End Sub


    ''' <summary>
    ''' Same flow for partial parentalidade: days, PVencBase and year in, and the alteracoes amount
    ''' reset to 0.
    ''' </summary>
    Private Sub CalculaValoresParentParcial()
        Dim FamilyDays As Integer = 0
        Dim FamilyAmount As Double = 0
        Dim _VencUtilFamily As InovarServices.Pessoal.UtilVencimentosFaltasService = New InovarServices.Pessoal.UtilVencimentosFaltasService
        If IsNumeric(txtDiasParentalidadeParcia.Text) Then
            FamilyDays = CInt(txtDiasParentalidadeParcia.Text)
        End If
        FamilyAmount = _VencUtilFamily.GetValorTotalFaltasLicParentalComplAlargada(FamilyDays, PVencBase, _AnoVenc)

        txtValorParentalidadeParcial.Text = FormatarTexto2CasaDecimais(FamilyAmount)
        txtValorAlteracoesParentParcial.Text = FormatarTexto2CasaDecimais(0)
        CalculaValorFinal()
    End Sub

    ''' <summary>
    ''' Loads the DTO as stored and runs no calculation, so the displayed totals are the DTO totals
    ''' until the user presses Enter in a days or tempos field. PDocente, NomeTipoFalta,
    ''' PVAlteracoes and DTOFaltas must be set before this call, because it reads them.
    ''' </summary>
    Public Sub PopulateForm(ByVal Dto As DTOVencBaseTipoFalta, ByVal VerificaTemposFaltasInjustificadasCGA As Boolean)
        Me.Cursor = Cursors.WaitCursor
        _VerificaTemposFaltasInjustificadasCGA = VerificaTemposFaltasInjustificadasCGA
        txtDiasParcial.Validator = PositiveInteger()
        txtDiasAssistFamiliar.Validator = PositiveInteger()
        txtDiasAssistFamiliar_DL14D.Validator = PositiveInteger()
        txtDias.Validator = PositiveInteger()
        ' For teaching staff, tempos are whole counts. Otherwise they are hours, which may be
        ' fractional or negative, and the labels change to "Horas".
        If PDocente Then
            txtTemposParcial.Validator = PositiveInteger()
            txtTempos.Validator = PositiveInteger()
        Else
            txtTemposParcial.Validator = PositiveAndNegativeDecimal_V2()
            txtTempos.Validator = PositiveAndNegativeDecimal_V2()
        End If
        txtValorParcial.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAssistFamiliar.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAssistFamiliar_DL14D.Validator = PositiveAndNegativeDecimal_V2()
        txtValor.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAlteracoesParcial.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAlteracoesAssistFamiliar.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAlteracoesAssistFamiliar_DL14D.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAlteracoes.Validator = PositiveAndNegativeDecimal_V2()

        txtDiasParentalidadeParcia.Validator = PositiveInteger()
        txtValorParentalidadeParcial.Validator = PositiveAndNegativeDecimal_V2()
        txtValorAlteracoesParentParcial.Validator = PositiveAndNegativeDecimal_V2()

        If Not PDocente Then
            lbTemposParcial.Text = "Horas"
            lbTempos.Text = "Horas"
        End If
        ' The spaces pad the absence name inside the group box caption.
        GB.Text = " " & NomeTipoFalta & " "
        ' Parcial
        txtDiasParcial.Text = Dto._NumeroDiasParcial
        txtDiasAssistFamiliar.Text = Dto._NumeroDiasAssistFamiliar
        txtDiasAssistFamiliar_DL14D.Text = Dto._NumeroDiasAssistFamiliar_DL14D
        ' Total
        txtDias.Text = Dto.Numero_Dias
        ' Parcial
        txtTemposParcial.Text = Dto._NumeroTemposParcial
        ' Total
        txtTempos.Text = Dto.Numero_Tempos
        ' Parcial
        txtValorParcial.Text = Dto._ValorParcial
        txtValorAssistFamiliar.Text = Dto._ValorAssistFamiliar
        txtValorAssistFamiliar_DL14D.Text = Dto._ValorAssistFamiliar_DL14D
        ' Total
        txtValor.Text = Dto.Valor_Total
        ' Parcial
        txtValorAlteracoesParcial.Text = Dto._ValorAlteracoesParcial
        txtValorAlteracoesAssistFamiliar.Text = Dto._ValorAlteracoesAssistFamiliar
        txtValorAlteracoesAssistFamiliar_DL14D.Text = Dto._ValorAlteracoesAssistFamiliar_DL14D

        txtDiasParentalidadeParcia.Text = Dto._NumeroDiasParentTempParcial
        txtValorParentalidadeParcial.Text = Dto._ValorParentTempParcial
        txtValorAlteracoesParentParcial.Text = Dto._ValorAlteracoesParentTempParcial
        ' Total
        txtValorAlteracoes.Text = Dto.Valor_TotalAlteracoes
        ' With no alteracoes base, the alteracoes fields cannot be edited. Recalculations still
        ' write into them: 0 from the family and parentalidade groups, and the service result from
        ' CalculaValores.
        If PVAlteracoes = 0 Then
            txtValorAlteracoesParcial.ReadOnly = True
            txtValorAlteracoesAssistFamiliar.ReadOnly = True
            txtValorAlteracoesAssistFamiliar_DL14D.ReadOnly = True
            txtValorAlteracoesParentParcial.ReadOnly = True
            txtValorAlteracoes.ReadOnly = True
        End If
        ' The detail button appears only when there are absence records to show.
        btFaltas.Visible = (DTOFaltas.Count > 0)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables every value field and hides the save button, so AlterouDados cannot be raised from
    ''' a locked form. btFaltas stays usable; the flag makes the detail form open locked too.
    ''' </summary>
    Public Sub BloqueiaDados()
        JanelaBloqueada = True
        ' Parcial
        txtDiasParcial.Enabled = False
        txtDiasAssistFamiliar.Enabled = False
        txtDiasAssistFamiliar_DL14D.Enabled = False
        ' Total
        txtDias.Enabled = False
        ' Parcial
        txtTemposParcial.Enabled = False
        ' Total
        txtTempos.Enabled = False
        ' Parcial
        txtValorParcial.Enabled = False
        txtValorAssistFamiliar.Enabled = False
        txtValorAssistFamiliar_DL14D.Enabled = False
        ' Total
        txtValor.Enabled = False
        ' Parcial
        txtValorAlteracoesParcial.Enabled = False
        txtValorAlteracoesAssistFamiliar.Enabled = False
        txtValorAlteracoesAssistFamiliar_DL14D.Enabled = False

        txtDiasParentalidadeParcia.Enabled = False
        txtValorParentalidadeParcial.Enabled = False
        txtValorAlteracoesParentParcial.Enabled = False

        ' Total
        txtValorAlteracoes.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>
    ''' Parses every field, using 0 for any text that is not numeric. It then rejects the save if
    ''' the CGA rule applies, and finally raises AlterouDados with all 19 values.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        ' Variáveis Parciais
        Dim NumDiasParcial As Integer = 0
        Dim NumTemposParcial As Double = 0.0
        Dim ValorParcial As Double = 0.0
        Dim ValorAlteracoesParcia As Double = 0.0

        Dim NumDiasAssistFamiliar As Integer = 0
        ' No field holds these two tempos values, so they are always raised as 0.
        Dim NumTemposAssistFamiliar As Double = 0
        Dim ValorAssistFamiliar As Double = 0.0
        Dim ValorAlteracoesAssistFamiliar As Double = 0.0

        Dim NumDiasAssistFamiliar_DL14D As Integer = 0
        Dim NumTemposAssistFamiliar_DL14D As Double = 0
        Dim ValorAssistFamiliar_DL14D As Double = 0.0
        Dim ValorAlteracoesAssistFamiliar_DL14D As Double = 0.0


        Dim NumDiasParentalidadeParcial As Integer = 0
        Dim ValorParentalidadeParcial As Double = 0.0
        Dim ValorAlteracoesParentalidadeParcial As Double = 0.0

        ' Variáveis Total
        Dim NumDias As Integer = 0
        Dim NumTempos As Double = 0.0
        Dim Valor As Double = 0.0
        Dim ValorAlteracoes As Double = 0.0

        If IsNumeric(Me.txtDiasParcial.Text) Then
            NumDiasParcial = CInt(txtDiasParcial.Text)
        End If
        If IsNumeric(txtDiasAssistFamiliar.Text) Then
            NumDiasAssistFamiliar = CInt(txtDiasAssistFamiliar.Text)
        End If
        If IsNumeric(txtDiasAssistFamiliar_DL14D.Text) Then
            NumDiasAssistFamiliar_DL14D = CInt(txtDiasAssistFamiliar_DL14D.Text)
        End If
        If IsNumeric(txtDiasParentalidadeParcia.Text) Then
            NumDiasParentalidadeParcial = CInt(txtDiasParentalidadeParcia.Text)
        End If
        If IsNumeric(Me.txtDias.Text) Then
            NumDias = CInt(txtDias.Text)
        End If
        If IsNumeric(Me.txtTemposParcial.Text) Then
            NumTemposParcial = CDbl(txtTemposParcial.Text)
        End If
        If IsNumeric(Me.txtTempos.Text) Then
            NumTempos = CDbl(txtTempos.Text)
        End If
        ' Only the total tempos value is checked. A non-zero partial tempos still passes. On
        ' rejection the form stays open and no event is raised.
        If _VerificaTemposFaltasInjustificadasCGA AndAlso NumTempos <> 0 Then
            MostraMessageBox("Validação", "Não é possivel descontar Tempos para Faltas Injustificadas (CGA)")
            Exit Sub
        End If
        If IsNumeric(Me.txtValorParcial.Text) Then
            ValorParcial = CDbl(txtValorParcial.Text)
        End If
        If IsNumeric(Me.txtValorAssistFamiliar.Text) Then
            ValorAssistFamiliar = CDbl(txtValorAssistFamiliar.Text)
        End If
        If IsNumeric(Me.txtValorAssistFamiliar_DL14D.Text) Then
            ValorAssistFamiliar_DL14D = CDbl(txtValorAssistFamiliar_DL14D.Text)
        End If
        If IsNumeric(Me.txtValorParentalidadeParcial.Text) Then
            ValorParentalidadeParcial = CDbl(txtValorParentalidadeParcial.Text)
        End If

        If IsNumeric(Me.txtValor.Text) Then
            Valor = CDbl(txtValor.Text)
        End If
        If IsNumeric(Me.txtValorAlteracoesParcial.Text) Then
            ValorAlteracoesParcia = CDbl(txtValorAlteracoesParcial.Text)
        End If
        If IsNumeric(Me.txtValorAlteracoesAssistFamiliar.Text) Then
            ValorAlteracoesAssistFamiliar = CDbl(txtValorAlteracoesAssistFamiliar.Text)
        End If
        If IsNumeric(Me.txtValorAlteracoesAssistFamiliar_DL14D.Text) Then
            ValorAlteracoesAssistFamiliar_DL14D = CDbl(txtValorAlteracoesAssistFamiliar_DL14D.Text)
        End If

        If IsNumeric(Me.txtValorAlteracoesParentParcial.Text) Then
            ValorAlteracoesParentalidadeParcial = CDbl(txtValorAlteracoesParentParcial.Text)
        End If
        If IsNumeric(Me.txtValorAlteracoes.Text) Then
            ValorAlteracoes = CDbl(txtValorAlteracoes.Text)
        End If
        ' Closing and disposing happen before RaiseEvent, so handlers run after the window is
        ' gone.
        Me.Close()
        Me.Dispose()
        RaiseEvent AlterouDados(NumDiasParcial, NumTemposParcial, ValorParcial, ValorAlteracoesParcia, NumDiasAssistFamiliar, NumTemposAssistFamiliar, ValorAssistFamiliar, ValorAlteracoesAssistFamiliar, NumDiasAssistFamiliar_DL14D, NumTemposAssistFamiliar_DL14D, ValorAssistFamiliar_DL14D, ValorAlteracoesAssistFamiliar_DL14D, NumDiasParentalidadeParcial, ValorParentalidadeParcial, ValorAlteracoesParentalidadeParcial, NumDias, NumTempos, Valor, ValorAlteracoes)
    End Sub

    ''' <summary>
    ''' Enter in a days field is the only trigger for recalculating its amount. Editing an amount
    ''' field directly does not refresh the totals.
    ''' </summary>
    Private Sub txtDiasAssistFamiliar_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDiasAssistFamiliar.EnterKeyDown
        CalculaValoresAssistFamiliar()
    End Sub
    Private Sub txtDiasAssistFamiliar_DL14D_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDiasAssistFamiliar_DL14D.EnterKeyDown
        CalculaValoresAssistFamiliar_DL14D()
    End Sub
    ''' <summary>
    ''' Enter in either the partial days or the partial tempos field recalculates the same pair of
    ''' partial amounts.
    ''' </summary>
    Private Sub txtDiasParcial_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDiasParcial.EnterKeyDown
        CalculaValores()
    End Sub

    Private Sub txtTemposParcial_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTemposParcial.EnterKeyDown
        CalculaValores()
    End Sub

    ''' <summary>
    ''' Opens the absence detail dialog for this type. The block state is applied before
    ''' PopulateForm, and the handler is attached before ShowDialog so the detail form's
    ''' AlterouDados reaches ActualizaDiasTemposFaltas.
    ''' </summary>
    Private Sub btFaltas_Click(sender As Object, e As EventArgs) Handles btFaltas.Click
        Dim F As New JFaltasRubricaPrincipal
        F.NomeFalta = NomeTipoFalta
        F.PDocente = PDocente
        F.DTOFaltas = DTOFaltas
        If JanelaBloqueada Then
            F.BloqueiaDados()
        End If
        AddHandler F.AlterouDados, AddressOf ActualizaDiasTemposFaltas
        F.PopulateForm()
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies the detail totals into both the partial and total days and tempos fields, then
    ''' recalculates. Because TotalTempos is an Integer, fractional hours cannot come back through
    ''' this path.
    ''' </summary>
    Private Sub ActualizaDiasTemposFaltas(ByVal DTOF As List(Of DTOVencimentoFaltasDescontar), ByVal TotalDias As Integer, ByVal TotalTempos As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' Variável NumDiasParcial
        txtDiasParcial.Text = TotalDias
        ' Variável NumDias
        txtDias.Text = TotalDias
        ' Variável NumTemposParcial
        txtTemposParcial.Text = TotalTempos
        ' Variável NumTempos
        txtTempos.Text = TotalTempos
        ' Reads the partial fields just written and also refreshes the totals through
        ' CalculaValorFinal. It does not read DTOFaltas, so replacing the list afterwards does not
        ' affect the calculation.
        CalculaValores()
        DTOFaltas = DTOF
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enter in the parentalidade days field recalculates only that group and then the totals.
    ''' </summary>
    Private Sub txtDiasParentalidadeParcia_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDiasParentalidadeParcia.EnterKeyDown
        CalculaValoresParentParcial()
    End Sub
End Class
