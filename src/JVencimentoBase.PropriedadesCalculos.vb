' Partial form class that stores the salary context (record objects, staff key, year and month,
' hour-based values) and recomputes the amounts shown in its text boxes and grids. The absence and
' retroactive grids are filled from the tables of DTOVencRP, and each row's Tag holds the record
' it shows. Row edits write into that record, then DaValorTotais_e_Valorprocessar sums the absence
' values and works out the amount to process. Those totals are read from
' DTOVencRP.Tabela_TipoFaltas rather than from the grid, so edits made through a row Tag reach
' them only when the Tag holds the list's own record.
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Partial Public Class JVencimentoBase
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Every property here is a plain wrapper over its backing field, and Browsable(False) keeps it
    ''' out of the designer's property grid; the calculation methods below read these values, so
    ''' they must be set before any recalculation runs.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property DTOVencParental() As DTOVencParentalidade
        Get
            Return _DTOVencParental
        End Get
        Set(ByVal value As DTOVencParentalidade)
            _DTOVencParental = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property DTOVencRP() As DTOVencRubricaPrincipal
        Get
            Return _DTOVencRP
        End Get
        Set(ByVal value As DTOVencRubricaPrincipal)
            _DTOVencRP = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property DTOVencDoen() As DTOVencDoenca
        Get
            Return _DTOVencDoen
        End Get
        Set(ByVal value As DTOVencDoenca)
            _DTOVencDoen = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property PKPessoal() As Integer
        Get
            Return _PKPessoal
        End Get
        Set(ByVal value As Integer)
            _PKPessoal = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property PDocente() As Boolean
        Get
            Return _PDocente
        End Get
        Set(ByVal value As Boolean)
            _PDocente = value
        End Set
    End Property

    ''' <summary>
    ''' Hour-based salary figure: DaValorTotais_e_Valorprocessar passes it to the processing
    ''' calculation and uses it as the base from which a nonzero illness adjustment is subtracted.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property PVencHorario() As Double
        Get
            Return _PVencHorario
        End Get
        Set(ByVal value As Double)
            _PVencHorario = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property PVencimentoBase() As Double
        Get
            Return _PVencimentoBase
        End Get
        Set(ByVal value As Double)
            _PVencimentoBase = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to the processing calculation through CInt, so a fractional value is rounded to a
    ''' whole number at that point.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property PHorario() As Double
        Get
            Return _PHorario
        End Get
        Set(ByVal value As Double)
            _PHorario = value
        End Set
    End Property

    ''' <summary>
    ''' Used as the hour value when discounting absences; CalculaValoresFaltasDescontar replaces a
    ''' zero here with 1 before use.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property PHorarioCompleto() As Double
        Get
            Return _PHorarioCompleto
        End Get
        Set(ByVal value As Double)
            _PHorarioCompleto = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property PIndice() As Integer
        Get
            Return _PIndice
        End Get
        Set(ByVal value As Integer)
            _PIndice = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property AnoVenc() As Integer
        Get
            Return _AnoVenc
        End Get
        Set(ByVal value As Integer)
            _AnoVenc = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property mesVenc() As Integer
        Get
            Return _mesVenc
        End Get
        Set(ByVal value As Integer)
            _mesVenc = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property DescontaSS() As Boolean
        Get
            Return _DescontaSS
        End Get
        Set(ByVal value As Boolean)
            _DescontaSS = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property aplicouTaxaReducao() As Boolean
        Get
            Return _aplicouTaxaReducao
        End Get
        Set(ByVal value As Boolean)
            _aplicouTaxaReducao = value
        End Set
    End Property

    ''' <summary>
    ''' Meses selects which subtotal is rebuilt: True gives months times monthly value, False gives
    ''' days times daily value. The other subtotal box is left as it is, and the grand total is then
    ''' refreshed from both boxes.
    ''' </summary>
    Private Sub CalculaValoresRetroactivosAnoAnterior(ByVal Meses As Boolean)
        Dim TotalMeses, TotalDias As Integer
        Dim ValorMes, ValorDia As Double
        TotalDias = 0
        TotalMeses = 0
        ValorDia = 0F
        ValorMes = 0F

        ' A field that is not numeric counts as zero, so a blank box gives a zero product instead
        ' of an error.
        If IsNumeric(txtNumeroMeses.Text) Then
            ' CInt rounds a decimal entry to the nearest whole number, with halves going to the
            ' even number: "2.5" becomes 2 and "3.5" becomes 4.
            TotalMeses = CInt(txtNumeroMeses.Text)
        End If

        If IsNumeric(txtNumeroDias.Text) Then
            TotalDias = CInt(txtNumeroDias.Text)
        End If

        If IsNumeric(txtValorMes.Text) Then
            ValorMes = CDbl(txtValorMes.Text)
        End If

        If IsNumeric(txtValorDias.Text) Then
            ValorDia = CDbl(txtValorDias.Text)
        End If

        If Meses = True Then
            ' Example: 3 months at 150.456 gives 451.368, which is rounded and shown as 451.37.
            Me.txtTotalMeses.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda((TotalMeses * ValorMes), 2))
        Else
            Me.txtTotalDias.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda((TotalDias * ValorDia), 2))
        End If

        CalculaTotalRetroactivosAnoAnterior()
    End Sub
    ''' <summary>
    ''' Adds the two subtotal boxes by parsing their text back, so their formatted text must stay
    ''' readable by IsNumeric and CDbl; an empty or non-numeric box counts as zero.
    ''' </summary>
    Private Sub CalculaTotalRetroactivosAnoAnterior()
        Dim TotalMeses, TotalDias As Double
        TotalDias = 0
        TotalMeses = 0

        If IsNumeric(txtTotalMeses.Text) Then
            TotalMeses = CDbl(txtTotalMeses.Text)
        End If

        If IsNumeric(txtTotalDias.Text) Then
            TotalDias = CDbl(txtTotalDias.Text)
        End If

        txtTotalRetroactivosAnosEconomicoaAnteriores.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda((TotalMeses + TotalDias), 2))
    End Sub
    ''' <summary>
    ''' Months times monthly value for post-approval changes, rounded to 2 decimals; a non-numeric
    ''' input counts as zero.
    ''' </summary>
    Private Sub CalculaValoresAltPosRemunAA()
        Dim Meses As Integer
        Dim ValorMes As Double
        Meses = 0
        ValorMes = 0F

        If IsNumeric(txtNMesesAltPosRemunAA.Text) Then
            Meses = CInt(txtNMesesAltPosRemunAA.Text)
        End If

        If IsNumeric(txtValorMesAltPosRemunAA.Text) Then
            ValorMes = CDbl(txtValorMesAltPosRemunAA.Text)
        End If

        Me.txtAlteracoesObrigFacultR.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda((Meses * ValorMes), 2))
    End Sub
    'TOTAIS & VALOR A PROCESSAR
    Private Sub DaValorTotais_e_Valorprocessar()
        ' DiffTotal_a_Alt has no explicit start value; as a local Double it starts at zero, which
        ' the sum below depends on.
        Dim ValorTotal, ValorMensal, ValorProcessar, DiffTotal_a_Alt, ValorAlteracoes, ValorProcessarAlt As Double
        ValorTotal = 0F
        ValorProcessar = 0F
        ValorMensal = 0F
        ValorAlteracoes = 0F

        If IsNumeric(txtVencimento.Text) Then
            ValorMensal = CDbl(txtVencimento.Text)
        End If

        If IsNumeric(txtAlteracoesObrigFacult.Text) Then
            ValorAlteracoes = CDbl(txtAlteracoesObrigFacult.Text)
        End If

        'para os descontos iremos sempre retirar o abono nos faltas pois se for dd o ficheiro n tb n importa pois n altera nada visto n termos a coluna aki mas para o processar iremos retirar para estar preparado caso seja prog mais tarde
        For Each TipoFalta As DTOVencBaseTipoFalta In Me.DTOVencRP.Tabela_TipoFaltas
            ValorTotal += TipoFalta.Valor_Total
            DiffTotal_a_Alt += TipoFalta.Valor_TotalAlteracoes
        Next

        Dim ValorMensalAux As Double = ValorMensal
        ' The illness adjustment comes from the service using the staff key, year, month and the
        ' illness and employee records.
        Dim Abono As Double = New InovarServices.Pessoal.VencimentosServiceNew() _
                              .GetAlteracaoVencimentoValorDoenca(Me.PKPessoal, Me.AnoVenc, Me.mesVenc, Me.DTOVencDoen, Me._DtoDFunc, Nothing)

        If Abono <> 0 Then
            ' When an adjustment exists, the monthly base becomes PVencHorario minus the
            ' adjustment; txtVencimento is not used here. Example: 1200 minus 200 gives 1000.
            ValorMensalAux = PVencHorario - Abono
        End If


        ' The summed absence total and the adjusted monthly base go to the processing calculation
        ' together with the illness and main-item records.
        ValorProcessar = ServicoVencFalt.CalculaValorProcessarVencBaseComFaltasDoenca(AnoVenc, mesVenc, Me.DescontaSS, PVencHorario, CInt(PHorario), ValorMensalAux, ValorTotal, 0, Me.DTOVencDoen, Me.DTOVencRP, Nothing, True)


        ''---ALTERAÇOES PÓS-APROVAÇAO DO ORÇAMENTO, REDUÇÃO
        ValorProcessarAlt = UtilService.Arredonda((ValorAlteracoes - DiffTotal_a_Alt), 2)

        ' Negative results are clamped. Example: changes of 120.00 minus absence changes of 150.00
        ' would give -30.00, so 0 is shown instead.
        If ValorProcessarAlt < 0 Then
            ValorProcessarAlt = 0F
        End If

        ' Parental leave is deducted only when a parental record has been set.
        If Me.DTOVencParental Is Nothing = False Then

            Dim TotalParental As Double = 0

            'se o vencimento tiver descontos
            'imos descontar parentalidade
            For Each Dia As DTOParentalidadeDias In Me.DTOVencParental.Parentalidade_Dias
                ' Entries with zero days add nothing, even if they carry a value.
                If Dia.Numero_Dias = 0 Then Continue For
                TotalParental += Dia.Valor_Vencimento
            Next

            If UserHelper.EscolaMultiMoeda Then
                'Com noção de disponibilizar 1 dia de licença de parentalidade num mês e enquadramento em faltas a dias úteis mensais poderá acontecer a situação geral de no processamento do vencimento ir pagar o dito dia de parentalidade. Caso não seja exista desconto de faltas esta situação não dará origem a vencimento processar sem pagamento da parentalidade.
                Dim Service As New InovarServices.Pessoal.VencimentosServiceNew2

                ' In the multi-currency setup the service check can cancel the parental deduction,
                ' so the amount to process is left unreduced.
                If Service.CheckParentalidadeDoenca_MultiMoeda(Me.DTOVencParental, Me.DTOVencRP, Nothing) Then
                    TotalParental = 0
                End If
            End If

            ValorProcessar -= TotalParental
            ' Example: 900 to process minus 950 parental gives -50, which is clamped to 0.
            If ValorProcessar < 0 Then
                ValorProcessar = 0
            End If

        End If


        ' These totals are formatted as they are and are not rounded first, unlike the amount for
        ' changes.
        txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(ValorTotal)
        txtValorProcessar.Text = Utils.FormatarTexto2CasaDecimais(ValorProcessar)

        txtValorTotalAlteracoes.Text = Utils.FormatarTexto2CasaDecimais(DiffTotal_a_Alt)
        txtValorProcessarAlteracoes.Text = Utils.FormatarTexto2CasaDecimais(ValorProcessarAlt)
    End Sub
    ''' <summary>
    ''' Valor is the base amount used in the discount; VVencimento picks whether each row's result
    ''' goes to the salary column (True) or the changes column (False). Every row is expected to
    ''' carry in its Tag the record set by PreencheGridFaltas.
    ''' </summary>
    Private Sub CalculaValoresFaltasDescontar(ByVal Valor As Double, ByVal VVencimento As Boolean)

        Dim Total, ValorHora, tempos As Double
        Dim Dias As Integer
        Total = 0F
        ValorHora = Me.PHorarioCompleto
        Dim Horas As Double = 0F
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        If IsNumeric(txtNumDiasTrabalho.Text) Then
            ' The days-worked box feeds the Horas argument of the discount calculation; a
            ' non-numeric entry counts as zero.
            Horas = CDbl(txtNumDiasTrabalho.Text)
        End If

        If ValorHora = 0.0 Then ValorHora = 1

        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGFaltasDescontar.Rows
            Dim C As DTOVencBaseTipoFalta = r.Tag
            Dias = C.Numero_Dias
            tempos = C.Numero_Tempos
            ' Total is replaced for each row, not added up; the grand sums are built afterwards by
            ' DaValorTotais_e_Valorprocessar.
            Total = sUtilVenc.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(C.Tipo_Falta, Horas, Valor, Dias, tempos, ValorHora, Me.PDocente, Me.AnoVenc, Me.mesVenc)

            'assistencia familiar
            If C.Tipo_Falta = eTipoFalta.AssistenciaFamiliar5dias Then
                If VVencimento Then
                    C._ValorParcial = Total
                    Total = UtilService.Arredonda(Total - C._ValorAssistFamiliar, 2)
                Else
                    C._ValorAlteracoesParcial = Total
                    Total = UtilService.Arredonda(Total - C._ValorAlteracoesAssistFamiliar, 2)
                End If
            End If

            ' Only the selected column is changed, in both the record and the grid cell; the other
            ' column keeps its earlier value.
            If VVencimento Then
                C.Valor_Total = Total
                r.Cells(dgtValor.Name).Value = Total
                r.Tag = C
            Else
                C.Valor_TotalAlteracoes = Total
                r.Cells(dgtValorAlt.Name).Value = Total
                r.Tag = C
            End If
        Next
        ' Totals are recomputed once, after every row has been updated.
        DaValorTotais_e_Valorprocessar()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    Private Sub PreencheGridFaltas()
        ' Clears the grid first, so calling this again does not add duplicate rows.
        DGFaltasDescontar.Clear()

        For Each TipoFalta As DTOVencBaseTipoFalta In Me.DTOVencRP.Tabela_TipoFaltas
            ' The values are given in the grid's column order: name, days, time units, salary
            ' value and changes value.
            DGFaltasDescontar.Rows.Add(TipoFalta.Nome_TipoFalta, TipoFalta.Numero_Dias, TipoFalta.Numero_Tempos, TipoFalta.Valor_Total, TipoFalta.Valor_TotalAlteracoes)
            ' The record is attached to the row so that edit handlers can find and update it.
            DGFaltasDescontar.LastRow.Tag = TipoFalta
        Next
    End Sub
    Private Sub PreencheGridRetroactivos()
        Me.DGRetroactivosCorrenteAno.Clear()

        Dim TipoTaxaIrs As String = ""

        ' Tooltip text is found only when the IRS rate-type setting is on, the stored type is
        ' positive, the dictionary contains it, and it is 2 or 3; otherwise it stays empty and no
        ' tooltip or "n/a" is applied.
        If Me._AplicaConfigTipoTaxaIRS = True Then

            If Me._DTOVencRP._TipoTaxaAplicadaIRSRetroativos > 0 Then
                If Me._DictTipos.ContainsKey(Me._DTOVencRP._TipoTaxaAplicadaIRSRetroativos) Then
                    Select Case Me._DTOVencRP._TipoTaxaAplicadaIRSRetroativos

                        Case 2, 3
                            TipoTaxaIrs = Me._DictTipos(Me._DTOVencRP._TipoTaxaAplicadaIRSRetroativos)

                    End Select
                End If
            End If

        End If

        For Each Reg As DTOVencBaseRetroactivo In Me.DTOVencRP.Tabela_Retroactivos
            Dim IRS As String = Utils.FormatarTexto2CasaDecimais(Reg.IRS_ADescontar)
            ' A zero IRS amount is shown as "n/a" only when a rate-type text was found above; in
            ' every other case it shows 0.00.
            If Me._AplicaConfigTipoTaxaIRS = True AndAlso
               TipoTaxaIrs <> "" AndAlso
               Reg.IRS_ADescontar = 0 Then

                IRS = "n/a"
            End If

            ' The "+" value fills a fixed column between the retroactive total and the IRS already
            ' deducted.
            Me.DGRetroactivosCorrenteAno.Rows.Add(Utils.DaNomeMes(Reg.Mes_Retroactivo, True), Reg.Vencimento_Mes, Reg.Total_RetroactivoMes, "+", Reg.IRS_Descontado, IRS, Reg.IRS_Diferenca)

            Dim dataGridViewRow As Gizmox.WebGUI.Forms.DataGridViewRow = Me.DGRetroactivosCorrenteAno.LastRow

            If Me._AplicaConfigTipoTaxaIRS = True AndAlso
               TipoTaxaIrs <> "" Then

                dataGridViewRow.Cells(dgtA_Descontar.Name).ToolTipText = TipoTaxaIrs
            End If

            dataGridViewRow.Tag = Reg
        Next
    End Sub
    ''' <summary>
    ''' Applies edited days, time units and values to the current row's record and cells, then
    ''' recomputes totals; a current row must exist.
    ''' </summary>
    Private Sub ActualizaRegistoTipoFaltas(ByVal Dias As Integer, ByVal Tempos As Double, ByVal Valor As Double, ByVal ValorAlteracoes As Double)
        Dim RT As Gizmox.WebGUI.Forms.DataGridViewRow = Me.DGFaltasDescontar.CurrentRow
        Dim C As DTOVencBaseTipoFalta = RT.Tag

        C.Numero_Dias = Dias
        C.Numero_Tempos = Tempos
        C.Valor_Total = Valor
        C.Valor_TotalAlteracoes = ValorAlteracoes

        RT.Cells(dgtDias.Name).Value = Dias
        RT.Cells(dgtTempos.Name).Value = Tempos
        RT.Cells(dgtValor.Name).Value = Valor
        RT.Cells(dgtValorAlt.Name).Value = ValorAlteracoes

        RT.Tag = C
        DaValorTotais_e_Valorprocessar()
    End Sub
    ''' <summary>
    ''' Like ActualizaRegistoTipoFaltas, but it also stores the breakdown into partial, family
    ''' assistance, family assistance DL14D and parental parts. CalculaValoresFaltasDescontar later
    ''' takes the family-assistance values off its totals. The parental part receives days and
    ''' values but no time units.
    ''' </summary>
    Private Sub ActualizaRegistoTipoFaltas_FJ(ByVal DiasParcial As Integer, ByVal TemposParcial As Double, ByVal ValorParcial As Double, ByVal ValorAlteracoesParcial As Double, ByVal DiasAssistFamiliar As Integer, ByVal TemposAssistFamiliar As Double, ByVal ValorAssistFamiliar As Double, ByVal ValorAlteracoesAssistFamiliar As Double, ByVal DiasAssistFamiliar_DL14D As Integer, ByVal TemposAssistFamiliar_DL14D As Double, ByVal ValorAssistFamiliar_DL14D As Double, ByVal ValorAlteracoesAssistFamiliar_DL14D As Double, ByVal DiasParentalidadeParcial As Integer, ByVal ValorParentalidadeParcial As Double, ByVal ValorAlteracoesParentalidadeParcial As Double, ByVal Dias As Integer, ByVal Tempos As Double, ByVal Valor As Double, ByVal ValorAlteracoes As Double)
        Dim RT As Gizmox.WebGUI.Forms.DataGridViewRow = Me.DGFaltasDescontar.CurrentRow
        Dim C As DTOVencBaseTipoFalta = RT.Tag


        C._NumeroDiasParcial = DiasParcial
        C._NumeroDiasAssistFamiliar = DiasAssistFamiliar
        C._NumeroDiasAssistFamiliar_DL14D = DiasAssistFamiliar_DL14D
        C._NumeroDiasParentTempParcial = DiasParentalidadeParcial

        C.Numero_Dias = Dias

        C._NumeroTemposParcial = TemposParcial
        C._NumeroTemposAssistFamiliar = TemposAssistFamiliar
        C._NumeroTemposAssistFamiliar_DL14D = TemposAssistFamiliar_DL14D
        C.Numero_Tempos = Tempos

        C._ValorParcial = ValorParcial
        C._ValorAssistFamiliar = ValorAssistFamiliar
        C._ValorAssistFamiliar_DL14D = ValorAssistFamiliar_DL14D
        C._ValorParentTempParcial = ValorParentalidadeParcial

        C.Valor_Total = Valor

        C._ValorAlteracoesParcial = ValorAlteracoesParcial
        C._ValorAlteracoesAssistFamiliar = ValorAlteracoesAssistFamiliar
        C._ValorAlteracoesAssistFamiliar_DL14D = ValorAlteracoesAssistFamiliar_DL14D
        C._ValorAlteracoesParentTempParcial = ValorAlteracoesParentalidadeParcial

        C.Valor_TotalAlteracoes = ValorAlteracoes

        RT.Cells(dgtDias.Name).Value = Dias
        RT.Cells(dgtTempos.Name).Value = Tempos
        RT.Cells(dgtValor.Name).Value = Valor
        RT.Cells(dgtValorAlt.Name).Value = ValorAlteracoes

        RT.Tag = C
        DaValorTotais_e_Valorprocessar()
    End Sub
    Private Sub ActualizaRegistoRetroactivo(ByVal AtualizaTodasLinhasRetroativos As Boolean)

        ' Marks the form as having unsaved changes: the save button turns red and the flag is set,
        ' even when all rows are refreshed.
        Me.CmdGravar.BackColor = System.Drawing.Color.Red
        _TemAlteracoes = True

        If AtualizaTodasLinhasRetroativos = True Then
            ' Refreshing all rows is handed to ActualizaRegistosRetroactivos, and the single-row
            ' update below is skipped.
            ActualizaRegistosRetroactivos()
            Return
        End If

        Dim locNotElemRow As Gizmox.WebGUI.Forms.DataGridViewRow = Me.DGRetroactivosCorrenteAno.CurrentRow
        Dim locNotElem As DTOVencBaseRetroactivo = locNotElemRow.Tag

        Dim IRS As String = Utils.FormatarTexto2CasaDecimais(locNotElem.IRS_ADescontar)

        ' Here the "n/a" rule checks only that the setting is on and the type is 2 or 3; it does
        ' not do the dictionary lookup that PreencheGridRetroactivos does.
        If Me._AplicaConfigTipoTaxaIRS = True AndAlso
           New Integer() {2, 3}.Contains(Me._DTOVencRP._TipoTaxaAplicadaIRSRetroativos) AndAlso
           locNotElem.IRS_ADescontar = 0 Then

            IRS = "n/a"
        End If

        locNotElemRow.Cells(dgtRetroactivos.Name).Value = locNotElem.Total_RetroactivoMes
        locNotElemRow.Cells(dgtA_Descontar.Name).Value = IRS
        locNotElemRow.Cells(dgtDiferenca.Name).Value = locNotElem.IRS_Diferenca

        Dim TRet As Double = 0F
        Dim DiffTotalDiff As Double = 0F
        ' Totals are rebuilt from every record in the retroactive table, not only from the edited
        ' row.
        For Each Reg As DTOVencBaseRetroactivo In Me.DTOVencRP.Tabela_Retroactivos
            TRet += Reg.Total_RetroactivoMes
            DiffTotalDiff += Reg.IRS_Diferenca
        Next

        txtRetroactivos.Text = UtilService.Arredonda(TRet, 2)
        txtTotalDiferenca.Text = UtilService.Arredonda(DiffTotalDiff, 2)

    End Sub
End Class
