' Fills and locks the overtime-pay entry form, and works out the hourly overtime rates it stores
' in ValorHoraNL and ValorHoraL. Callers set the Browsable(False) properties (DTOVencHoras,
' PDocente, PHorario, AnoCivil, PIndice) first, because PopulateForm reads them. PopulateForm then
' keeps its arguments in form fields, attaches a decimal validator to every input box and copies
' saved values from the DTO. Finally it picks a rate formula by civil year, school type and
' whether the person is teaching staff. BloqueiaDados can be called afterwards to make the same
' boxes read-only and hide the save button.
Imports Recursos
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Partial Public Class JHorasExtraordinarias
    Inherits FormBase

#Region "Var"

    ''' <summary>
    ''' Holds the saved overtime record in the DTO_VencHoras field; when it is Nothing, PopulateForm
    ''' leaves the text boxes untouched.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property DTOVencHoras() As Global.InovarServices.DALDTOs.DTOVencHoraExtraordinaria
        Get
            Return DTO_VencHoras
        End Get
        Set(ByVal value As Global.InovarServices.DALDTOs.DTOVencHoraExtraordinaria)
            DTO_VencHoras = value
        End Set
    End Property

    ''' <summary>
    ''' Teaching-staff flag; it picks the Indice100 variant and the formula branch in PopulateForm.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property PDocente() As Boolean
        Get
            Return _PDocente
        End Get
        Set(ByVal value As Boolean)
            _PDocente = value
        End Set
    End Property
    ''' <summary>
    ''' Weekly working hours used as the divisor in the rate formulas; a value of 0 sends the
    ''' pre-2020 path down its separate no-hours branch.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property PHorario() As Double
        Get
            Return (_PHorario)
        End Get
        Set(ByVal value As Double)
            _PHorario = (value)
        End Set
    End Property

    ''' <summary>
    ''' Civil year; 2020 or later selects the newer rate calculation, earlier years use the
    ''' index-based one.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property AnoCivil() As Integer
        Get
            Return _AnoCivil
        End Get
        Set(ByVal value As Integer)
            _AnoCivil = value
        End Set
    End Property
    ''' <summary>
    ''' Pay index. In the pre-2020 path it is divided by 100 with VB's floating-point "/", so 150
    ''' gives 1.5 and not 1.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property PIndice() As Integer
        Get
            Return _PIndice
        End Get
        Set(ByVal value As Integer)
            _PIndice = value
        End Set
    End Property

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Loads the form and computes the hourly rates. VencimentoHorario is the monthly base that
    ''' feeds the (x*12)/(52*hours) formulas, and MesVenc is used for the exchange-rate lookup. The
    ''' cursor is set to wait at the start and put back at the end.
    ''' </summary>
    Public Sub PopulateForm(ByVal VencimentoHorario As Double, ByVal HorarioCompleto As Double, ByVal TipoProcessamentoAngola As String, ByVal MesVenc As Integer, ByVal FKPessoal As Integer, ByVal AnoVencimento As Integer)

        Me.Cursor = Cursors.WaitCursor

        _VencimentoHorario = VencimentoHorario
        _HorarioCompleto = HorarioCompleto
        _MesVenc = MesVenc
        _AnoVenc = AnoVencimento
        ' These fields keep the arguments for later use; _AnoVenc and _HorarioCompleto are passed
        ' on to the rate services below.
        _FKPessoal = FKPessoal

        'MULTI MOEDA

        If UserHelper.EscolaPortuguesaAngola Then
            ' For this school type, the two group boxes of each pair are re-captioned as the two
            ' payment locations instead of day/night.
            GBDiurnas.Text = " LUANDA "
            GBNoturnas.Text = " PORTUGAL "
            GBDiurnasAA.Text = " LUANDA "
            GBNoturnasAA.Text = " PORTUGAL "
        End If


        'Segurança

        txtValorFixo.Validator = Utils.PositiveAndNegativeDecimal_V2
        ' Every input box gets the same validator, which accepts positive and negative decimals. A
        ' box added to the form also needs an entry here, in the DTO copy below and in
        ' BloqueiaDados, or it will be left out of one of those steps.
        txtCoeficiente1Hora_Diurno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_1Hora_Diurno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal1Hora_Diurno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtCoeficiente2Hora_Diurno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_2Hora_Diurno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal2Hora_Diurno.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtCoeficiente1Hora_Nocturno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_1Hora_Nocturno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal1Hora_Nocturno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtCoeficiente2Hora_Nocturno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_2Hora_Nocturno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal2Hora_Nocturno.Validator = Utils.PositiveAndNegativeDecimal_V2

        'LETIVO
        txtHoras1D_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor1D_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHoras2D_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor2D_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHoras1N_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor1N_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHoras2N_L.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor2N_L.Validator = Utils.PositiveAndNegativeDecimal_V2

        'RETRO

        txtValorFixoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtCoeficiente1Hora_DiurnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_1Hora_DiurnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal1Hora_DiurnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtCoeficiente2Hora_DiurnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_2Hora_DiurnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal2Hora_DiurnoR.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtCoeficiente1Hora_NocturnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_1Hora_NocturnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal1Hora_NocturnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtCoeficiente2Hora_NocturnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumHoras_2Hora_NocturnoR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorTotal2Hora_NocturnoR.Validator = Utils.PositiveAndNegativeDecimal_V2

        'LETIVO
        txtHoras1D_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor1D_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHoras2D_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor2D_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHoras1N_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor1N_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHoras2N_LR.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValor2N_LR.Validator = Utils.PositiveAndNegativeDecimal_V2


        ' Copies the stored values into the boxes. The assignments rely on VB's implicit
        ' conversion of the DTO members to text.
        If Not DTOVencHoras Is Nothing Then

            'Segurança

            txtValorFixo.Text = DTOVencHoras.Valor_Fixo
            txtCoeficiente1Hora_Diurno.Text = DTOVencHoras.Coef1_D
            'LETIVO
            txtHoras1D_L.Text = DTOVencHoras._Horas1DL
            txtValor1D_L.Text = DTOVencHoras._Valor1DL
            txtHoras2D_L.Text = DTOVencHoras._Horas2DL
            txtValor2D_L.Text = DTOVencHoras._Valor2DL
            txtHoras1N_L.Text = DTOVencHoras._Horas1NL
            txtValor1N_L.Text = DTOVencHoras._Valor1NL
            txtHoras2N_L.Text = DTOVencHoras._Horas2NL
            txtValor2N_L.Text = DTOVencHoras._Valor2NL


            txtNumHoras_1Hora_Diurno.Text = DTOVencHoras.Hora1_D
            txtValorTotal1Hora_Diurno.Text = DTOVencHoras.Valor1_D
            txtCoeficiente2Hora_Diurno.Text = DTOVencHoras.Coef2_D
            txtNumHoras_2Hora_Diurno.Text = DTOVencHoras.Hora2_D
            txtValorTotal2Hora_Diurno.Text = DTOVencHoras.Valor2_D
            txtCoeficiente1Hora_Nocturno.Text = DTOVencHoras.Coef1_N
            txtNumHoras_1Hora_Nocturno.Text = DTOVencHoras.Hora1_N
            txtValorTotal1Hora_Nocturno.Text = DTOVencHoras.Valor1_N
            txtCoeficiente2Hora_Nocturno.Text = DTOVencHoras.Coef2_N
            txtNumHoras_2Hora_Nocturno.Text = DTOVencHoras.Hora2_N
            txtValorTotal2Hora_Nocturno.Text = DTOVencHoras.Valor2_N

            'RETRO

            txtValorFixoR.Text = DTOVencHoras.Valor_FixoR
            ' The fields ending in R mirror the set above for the retroactive section, box for
            ' box.
            txtCoeficiente1Hora_DiurnoR.Text = DTOVencHoras.Coef1_DR

            txtHoras1D_LR.Text = DTOVencHoras._Horas1DLR
            txtValor1D_LR.Text = DTOVencHoras._Valor1DLR
            txtHoras2D_LR.Text = DTOVencHoras._Horas2DLR
            txtValor2D_LR.Text = DTOVencHoras._Valor2DLR
            txtHoras1N_LR.Text = DTOVencHoras._Horas1NLR
            txtValor1N_LR.Text = DTOVencHoras._Valor1NLR
            txtHoras2N_LR.Text = DTOVencHoras._Horas2NLR
            txtValor2N_LR.Text = DTOVencHoras._Valor2NLR

            txtNumHoras_1Hora_DiurnoR.Text = DTOVencHoras.Hora1_DR
            txtValorTotal1Hora_DiurnoR.Text = DTOVencHoras.Valor1_DR
            txtCoeficiente2Hora_DiurnoR.Text = DTOVencHoras.Coef2_DR
            txtNumHoras_2Hora_DiurnoR.Text = DTOVencHoras.Hora2_DR
            txtValorTotal2Hora_DiurnoR.Text = DTOVencHoras.Valor2_DR
            txtCoeficiente1Hora_NocturnoR.Text = DTOVencHoras.Coef1_NR
            txtNumHoras_1Hora_NocturnoR.Text = DTOVencHoras.Hora1_NR
            txtValorTotal1Hora_NocturnoR.Text = DTOVencHoras.Valor1_NR
            txtCoeficiente2Hora_NocturnoR.Text = DTOVencHoras.Coef2_NR
            txtNumHoras_2Hora_NocturnoR.Text = DTOVencHoras.Hora2_NR
            txtValorTotal2Hora_NocturnoR.Text = DTOVencHoras.Valor2_NR

        End If

        ' Vamos buscar o Valor da Hora Extraordinaria
        ' Numa Existencia na tabela Escalao

        Dim DocenteFicha As Boolean = (New Global.InovarServices.Pessoal.PessoalServiceNew()).CheckDocente_1Ciclo(0, FKPessoal)

        ' From 2020 on, a rate is computed for every case. The hour count is taken from PHorario
        ' only in the multi-currency Mozambique, non-teaching branch.
        If AnoCivil >= 2020 Then
            Dim HorarioServicoHoras As Double = 35
            If UserHelper.EscolaMultiMoeda AndAlso UserHelper.Escola_PortuguesaMocambique AndAlso PDocente = False AndAlso PHorario > 0 Then
                HorarioServicoHoras = PHorario
                ' Hourly rate = monthly pay × 12 months / (52 weeks × weekly hours), rounded to 2
                ' places. For example, 1300 × 12 = 15600 and 15600 / (52 × 35) = 8.571…, which
                ' becomes 8.57. The same value is used for both rates.
                ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((_VencimentoHorario * 12) / (52 * HorarioServicoHoras), 2)
                ValorHoraL = ValorHoraNL
            Else
                ' The other cases delegate to the vencimentos service. The letivo rate also
                ' depends on the teaching check made from FKPessoal.
                ValorHoraNL = (New Global.InovarServices.Pessoal.UtilVencimentosNew).GetValorHora_HorasExtras_NaoLet(PHorario, _HorarioCompleto, _VencimentoHorario)
                ValorHoraL = (New Global.InovarServices.Pessoal.UtilVencimentosNew).GetValorHora_HorasExtras_Let(DocenteFicha, _VencimentoHorario, _AnoVenc, _HorarioCompleto)
                If UserHelper.EscolaPortuguesaAngola Then
                    ' Only in this processing mode is the non-letivo rate converted with the
                    ' school's exchange rate for AnoCivil and _MesVenc, then re-rounded.
                    ' ValorHoraL stays in the original currency.
                    If TipoProcessamentoAngola = "SoHorasExtrasPT" Then
                        Dim TaxaCambio As Double = New Global.InovarServices.Pessoal.VencimentoMultiMoedaService().GetTaxaCambioMultiMoeda(UserHelper.IDDaEscola, AnoCivil, _MesVenc)
                        ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda(ValorHoraNL * TaxaCambio, 2)
                    End If
                End If
            End If
        Else

            'Indice 100
            'Aqui perguntamos ao Servico do util de Vencimentos
            ' Se o Docente( Indice 100 Docente; Indice 100 Não Docente)
            Dim Indice100 As Double = ServUtilVenc.DaIndice100HorasExtras(AnoCivil, PDocente)
            Dim ValorResultante As Double = 0
            ' With an index value, the base is Indice100 × PIndice/100; for example, 1000 and 150
            ' give 1500. If the service returns 0, the base falls back to PIndice/100 alone.
            If Indice100 <> 0 Then
                ValorResultante = Global.InovarServices.GLOBAL_.UtilService.Arredonda(Indice100 * (PIndice / 100), 2)
            Else
                ValorResultante = Global.InovarServices.GLOBAL_.UtilService.Arredonda(PIndice / 100, 2)
            End If

            ' This guard keeps PHorario out of the denominator when it is 0; Double division by
            ' zero would give Infinity and not raise an error.
            If PHorario <> 0 Then

                If PDocente = True Then
                    ' Mainland schools use the service formulas even before 2020, so
                    ' ValorResultante is not used there.
                    If UserHelper.EscolaEscolaContinente Then
                        'Formula NOVA - CONTINENTE
                        ValorHoraNL = (New Global.InovarServices.Pessoal.UtilVencimentosNew).GetValorHora_HorasExtras_NaoLet(PHorario, _HorarioCompleto, _VencimentoHorario)
                        ValorHoraL = (New Global.InovarServices.Pessoal.UtilVencimentosNew).GetValorHora_HorasExtras_Let(DocenteFicha, _VencimentoHorario, _AnoVenc, _HorarioCompleto)
                    Else
                        ' NAO CONTINENTE
                        HorasDoc = ServUtilVenc.DaHorasHorario_HorasExtra(AnoCivil, True)
                        If HorasDoc <> 0 Then
                            ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((ValorResultante * 12) / (52 * (HorasDoc)), 2)
                        Else
                            ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((ValorResultante * 12) / (52 * PHorario), 2)
                        End If
                        ValorHoraL = ValorHoraNL
                    End If
                Else
                    ' In the non-teaching branches only ValorHoraNL is assigned, so ValorHoraL
                    ' keeps whatever value it held before the call.
                    If UserHelper.EscolaMultiMoeda Then
                        ' Multi-currency schools first try the year's non-teaching hours from the
                        ' service and fall back to PHorario when that is 0.
                        HorasNaoDoc = ServUtilVenc.DaHorasHorario_HorasExtra(AnoCivil, False)
                        If HorasNaoDoc <> 0 Then
                            ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((ValorResultante * 12) / (52 * (HorasNaoDoc)), 2)
                        Else
                            ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((ValorResultante * 12) / (52 * PHorario), 2)
                        End If
                    Else
                        ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((ValorResultante * 12) / (52 * PHorario), 2)
                    End If
                End If
            Else
                ' With no weekly hours, mainland schools still go through the service formulas,
                ' which receive PHorario as 0.
                If UserHelper.EscolaEscolaContinente Then
                    'Formula NOVA - CONTINENTE
                    ValorHoraNL = (New Global.InovarServices.Pessoal.UtilVencimentosNew).GetValorHora_HorasExtras_NaoLet(PHorario, _HorarioCompleto, _VencimentoHorario)
                    ValorHoraL = (New Global.InovarServices.Pessoal.UtilVencimentosNew).GetValorHora_HorasExtras_Let(DocenteFicha, _VencimentoHorario, _AnoVenc, _HorarioCompleto)
                Else
                    ' Without an hour count this gives a weekly amount rather than an hourly one:
                    ' 1300 × 12 / 52 = 300. Both rates take that value.
                    ValorHoraNL = Global.InovarServices.GLOBAL_.UtilService.Arredonda((ValorResultante * 12) / 52, 2)
                    ValorHoraL = ValorHoraNL
                End If
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Puts the form into read-only mode by disabling every box that PopulateForm validates or
    ''' fills.
    ''' </summary>
    Public Sub BloqueiaDados()
        'Segurança
        txtValorFixo.Enabled = False
        txtCoeficiente1Hora_Diurno.Enabled = False
        txtNumHoras_1Hora_Diurno.Enabled = False
        txtValorTotal1Hora_Diurno.Enabled = False
        txtCoeficiente2Hora_Diurno.Enabled = False
        txtNumHoras_2Hora_Diurno.Enabled = False
        txtValorTotal2Hora_Diurno.Enabled = False
        txtCoeficiente1Hora_Nocturno.Enabled = False
        txtNumHoras_1Hora_Nocturno.Enabled = False
        txtValorTotal1Hora_Nocturno.Enabled = False
        txtCoeficiente2Hora_Nocturno.Enabled = False
        txtNumHoras_2Hora_Nocturno.Enabled = False
        txtValorTotal2Hora_Nocturno.Enabled = False
        'LETIVO
        txtHoras1D_L.Enabled = False
        txtValor1D_L.Enabled = False
        txtHoras2D_L.Enabled = False
        txtValor2D_L.Enabled = False
        txtHoras1N_L.Enabled = False
        txtValor1N_L.Enabled = False
        txtHoras2N_L.Enabled = False
        txtValor2N_L.Enabled = False

        'RETRO
        txtValorFixoR.Enabled = False
        txtCoeficiente1Hora_DiurnoR.Enabled = False
        txtNumHoras_1Hora_DiurnoR.Enabled = False
        txtValorTotal1Hora_DiurnoR.Enabled = False
        txtCoeficiente2Hora_DiurnoR.Enabled = False
        txtNumHoras_2Hora_DiurnoR.Enabled = False
        txtValorTotal2Hora_DiurnoR.Enabled = False
        txtCoeficiente1Hora_NocturnoR.Enabled = False
        txtNumHoras_1Hora_NocturnoR.Enabled = False
        txtValorTotal1Hora_NocturnoR.Enabled = False
        txtCoeficiente2Hora_NocturnoR.Enabled = False
        txtNumHoras_2Hora_NocturnoR.Enabled = False
        txtValorTotal2Hora_NocturnoR.Enabled = False
        'LETIVO
        txtHoras1D_LR.Enabled = False
        txtValor1D_LR.Enabled = False
        txtHoras2D_LR.Enabled = False
        txtValor2D_LR.Enabled = False
        txtHoras1N_LR.Enabled = False
        txtValor1N_LR.Enabled = False
        txtHoras2N_LR.Enabled = False
        txtValor2N_LR.Enabled = False

        ' Hiding the save button means the disabled values cannot be submitted from this form.
        CmdGravar.Visible = False

        ' Records the locked state in the form-level flag.
        _Bloqueada = True

    End Sub

#End Region
#Region "Eventos"


#End Region

End Class
