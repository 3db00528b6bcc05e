' Backs the save, delete and read-only display of one salary record (vencimento) for one person,
' chosen by year, month, funding source and activity. PopulateVencimentoParaConsulta locks the
' form onto an already computed record. The year and month handlers rebuild dependent combos and
' reload the record through PreencheVencimento. The save path runs VerificaDadosAntesDeGravar,
' then up to two yes/no prompts, then GravaDados, which reloads the record after saving;
' ApagaVencimento reloads the same way after deleting. The Inicio flag is shared by all these
' steps: while it is True the combo handlers do nothing, so combos can be filled from code without
' starting a reload.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.ValidacaoHelpers
Imports InovarServices.GLOBAL_
Imports Telerik.Reporting.Processing
Imports System.Drawing

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Shows a computed salary without allowing edits. Each combo is bound to a one-row table
    ''' holding only the given value, so the user cannot pick anything else. Save, delete and
    ''' adjustment buttons are hidden and the combos are disabled. Setting AnoMesBloqueado makes
    ''' btnApagar_Click exit at once, and _FKVencimentoJaGravado is reset to 0 because this record
    ''' was not saved from this screen.
    ''' </summary>
    Public Sub PopulateVencimentoParaConsulta(Ano As Integer, Mes As Integer, FF As Integer, DtoVencCalculado As InovarServices.DALDTOs.DTOVencimento)
        Cursor = Cursors.WaitCursor

        pictAlerta.Visible = False
        AnoMesBloqueado = True

        ' Stays True until the end of the method, so the SelectedValue assignments below do not
        ' run the cmbAno/cmbMes handlers.
        Inicio = True
        ' ANO
        Dim IDAno As Integer = Ano
        Dim VAno As Integer = Ano
        Dim dtAno As New DataTable
        dtAno.Columns.Add("ID", GetType(Integer))
        dtAno.Columns.Add("Valor", GetType(String))
        dtAno.Rows.Add(IDAno, VAno)
        dtAno.AcceptChanges()
        FillCombo(cmbAno, dtAno, "Valor", "ID")
        cmbAno.SelectedValue = IDAno

        ' MES
        Dim IDMes As Integer = Mes
        ' Month values above 12 are valid too; the SS block below converts them with
        ' GetMesNormalDoMesAdicional.
        Dim VMes As String = ServicoUtilVenc.DaNomeMesVencimento(Mes, False, False)
        Dim dtMes As New DataTable
        dtMes.Columns.Add("ID", GetType(Integer))
        dtMes.Columns.Add("Valor", GetType(String))
        dtMes.Rows.Add(IDMes, VMes)
        dtMes.AcceptChanges()
        FillCombo(cmbMes, dtMes, "Valor", "ID")
        cmbMes.SelectedValue = IDMes


        ' FONTE FINANC
        Dim IDFF As Integer = FF
        ' The integer converts implicitly to its text, so the funding source combo shows the bare
        ' number as its label.
        Dim VFF As String = FF
        Dim dtFF As New DataTable
        dtFF.Columns.Add("ID", GetType(Integer))
        dtFF.Columns.Add("Valor", GetType(String))
        dtFF.Rows.Add(IDFF, VFF)
        dtFF.AcceptChanges()
        FillCombo(cmbFF, dtFF, "Valor", "ID")
        cmbFF.SelectedValue = IDFF

        'ACTIVIDADE
        Dim IDActiv As Integer = DtoVencCalculado.Vencimentos_DadosFunc.Actividade_Vencimentos
        ' The activity also uses its number as its display text, because no name lookup is done in
        ' this mode.
        Dim VActiv As String = DtoVencCalculado.Vencimentos_DadosFunc.Actividade_Vencimentos
        Dim dtActiv As New DataTable
        dtActiv.Columns.Add("ID", GetType(Integer))
        dtActiv.Columns.Add("Valor", GetType(String))
        dtActiv.Rows.Add(IDActiv, VActiv)
        dtActiv.AcceptChanges()
        FillCombo(cmbActividade, dtActiv, "Valor", "ID")
        cmbActividade.SelectedValue = IDActiv

        btnGravar.Visible = False
        btNotasMensais.Visible = False
        btnApagar.Visible = False
        btRecalcularDescontos.Visible = False
        btNovoAbono.Visible = False
        btNovoDesconto.Visible = False
        btApagarDesconto.Visible = False

        txtHorario.ReadOnly = True
        txtHorarioCompleto.ReadOnly = True

        cmbActividade.Enabled = False
        cmbAno.Enabled = False
        cmbMes.Enabled = False
        cmbFF.Enabled = False

        ReportingHelper.Reporting_Vencimento_AnoSeleccionado = Ano
        ReportingHelper.Reporting_Vencimento_MesSeleccionado = Mes

        ' Loaded separately from the DTO because it depends only on FK_Pessoal, not on the chosen
        ' month.
        ListaOutrosDescontosPessoal = New InovarServices.Pessoal.PessoalService().GetListaPessoalDescontos_NaoNormais(FK_Pessoal)

        VencGeral = DtoVencCalculado
        _FKVencimentoJaGravado = 0


#Region "DESCONTOS SS"

        Dim _PesquisaDescontoSSComMes As String = ""
        ' Builds a dd-MM-yyyy style key for the first of the month. For example, Mes = 3 gives
        ' "01-03-" followed by the year, and Mes = 11 gives "01-11-" with no padding. A month
        ' above 12 is first mapped to its ordinary month.
        If Mes <= 12 Then
            _PesquisaDescontoSSComMes = "01-" & If(Mes < 10, "0", "") & Mes & "-" & Ano
        Else
            Dim MesNormal As Integer = InovarServices.Pessoal.UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)
            _PesquisaDescontoSSComMes = "01-" & If(MesNormal < 10, "0", "") & MesNormal & "-" & Ano
        End If

        DescontaSS = ServicoPessoal.VerificaPessoaTemDescontoSS(FK_Pessoal, _PesquisaDescontoSSComMes)
#End Region


        ' Every section of the DTO is copied into its own field so that the grid fillers and the
        ' save path work on the same objects that VencGeral holds.
        VencDadosFunc = VencGeral.Vencimentos_DadosFunc
        VencAbonos = VencGeral.Vencimentos_Abonos
        VencDescontos = VencGeral.Vencimentos_Descontos

        VencRubricaPrincipal = VencGeral.Vencimento_RubricaPrincipal
        VencSubRefeicao = VencGeral.Vencimento_SubRefeicao
        VencSFN = VencGeral.Vencimento_SFN
        VencDoenca = VencGeral.Vencimento_Doenca

        VencSubFamiliar = VencGeral.Vencimento_SubFamiliar
        VencHorasExtra = VencGeral.Vencimento_HorasExtra

        VencAbonosFalhas = VencGeral.Vencimento_AbonoFalhas
        VencTrabalhoNoct = VencGeral.Vencimento_TrabalhoNoct
        VencCessFuncoes = VencGeral.Vencimento_CessacaoFunc
        VencOutrosAbonos = VencGeral.Vencimento_OutrosAbonos
        VencBolsaEstudo = VencGeral.Vencimento_BolsaEstudo
        VencPrestFamiliares = VencGeral.Vencimento_PrestFamiliares
        VencOutrasPensoes = VencGeral.Vencimento_OutrasPensoes
        VencPremioDesemp = VencGeral.Vencimento_PremioDesemp
        VencGratif = VencGeral.Vencimento_Gratificacao
        VencSuplementos = VencGeral.Vencimento_Suplemento
        VencParentalidade = VencGeral.Vencimento_Parentalidade
        VencAcidentes = VencGeral.Vencimento_Acidentes

        VencSubsidioDesemprego = VencGeral._VencimentoSubDesemprego
        VencAjudasCusto = VencGeral._VencimentoAjudasCusto
        VencAjudasCustoExames = VencGeral._VencimentoAjudasCustoExames
        VencSubResidencia = VencGeral._VencimentoSubResidencia
        VencSubTurno = VencGeral._VencimentoSubTurno
        VencIsencaoHor = VencGeral._VencimentoSubIsencaoHor
        VencRepresentacao = VencGeral._VencimentoSubRepresentacao
        VencOrgSocial = VencGeral._VencimentoOrgaoSocial
        VencColaborTecn = VencGeral._VencimentoColaboracaoTecnica
        VencApoioExtraord = VencGeral._VencimentoApoioExtraord
        VencAcrescRemun = VencGeral._VencimentoAcrescRemun
        VencAbonosGenericos = VencGeral._VencimentoAbonosGenericos

        txtVinculo.Text = VencDadosFunc.Nome_Vinculo

        txtIndice.Text = VencDadosFunc.Indice_Vencimento

        ' Set again from VencDadosFunc, which is the same activity value already placed in the
        ' one-row table, so the selection does not change.
        cmbActividade.SelectedValue = VencDadosFunc.Actividade_Vencimentos

        cmbFF.SelectedValue = VencDadosFunc.Fonte_Financiamento

        ' Keeps the funding source in Tag; cmbMes_SelectedValueChanged writes the same Tag after
        ' choosing a source.
        cmbFF.Tag = cmbFF.SelectedValue

        txtVencimentoBase.Text = FormatarTexto2CasaDecimais(VencDadosFunc.Vencimentos_Base)

        txtHorario.Text = VencDadosFunc.Horario_Semanal

        txtHorarioCompleto.Text = VencDadosFunc.Horario_Completo
        txtVencimento.Text = FormatarTexto2CasaDecimais(VencDadosFunc.Vencimento_Horario)

        txtValorTotal_Abonos.Text = FormatarTexto2CasaDecimais(VencDadosFunc.Total_Abonos)

        txtValorTotal_Descontos.Text = FormatarTexto2CasaDecimais(VencDadosFunc.Total_Descontos)

        txtTotalReceber.Text = FormatarTexto2CasaDecimais(VencDadosFunc.Total_Receber)

        txtObservacoes.Text = VencDadosFunc.Observacoes_Vencimento

        ' Green shows a processed record; the unprocessed branch changes it to red. If
        ' Numero_Alteracao is "2", for example, the label reads "(Criado <Data_Processado>. 2ª
        ' Alteração <Data_Alteracao>)".
        lbGravacao.ForeColor = Color.FromArgb(120, 173, 95)
        If VencDadosFunc.Data_Processado = "" Then
            lbGravacao.Text = "(Vencimento Não Processado)"
            lbGravacao.ForeColor = Color.Red
        Else
            If VencDadosFunc.Numero_Alteracao = "" Then
                lbGravacao.Text = "(Criado em " & VencDadosFunc.Data_Processado & ")"
            Else
                lbGravacao.Text = "(Criado " & VencDadosFunc.Data_Processado & ". " & VencDadosFunc.Numero_Alteracao & "ª Alteração " & VencDadosFunc.Data_Alteracao & ")"
            End If


        End If

        ' The grids must be filled before the totals are captured below, so the captured values
        ' match what the grids show.
        PreencheTabelaAbonos()
        PreencheTabelaDescontos()
        If IsNumeric(txtValorTotal_Abonos.Text) Then

            ' These starting totals are compared in btnGravar_Click to find out whether the
            ' allowances changed while the deductions did not.
            TotalAbonosInicial = txtValorTotal_Abonos.Text
        End If
        If IsNumeric(txtValorTotal_Descontos.Text) Then
            TotalDescontosInicial = txtValorTotal_Descontos.Text
        End If
        lblIndice.Text = "Índice"
        ' Non-teaching staff see "Nível" instead of "Índice" only for years from the threshold in
        ' this test onward.
        If Ano >= 2025 Then
            If Not PessoalDocente Then
                lblIndice.Text = "Nível"
            End If
        End If
        Inicio = False

        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' When the user changes the year, every figure of the old record is cleared and the actions
    ''' are hidden, then the month and activity lists are rebuilt for the new year. No record is
    ''' loaded here; loading waits for a month choice.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedValueChanged
        If Not Inicio Then
            If Not cmbAno.SelectedItem Is Nothing Then


                lbGravacao.Text = ""
                txtHorario.Text = ""
                txtHorarioCompleto.Text = ""
                txtIndice.Text = ""
                txtObservacoes.Text = ""
                txtTotalReceber.Text = ""
                txtValorTotal_Abonos.Text = ""
                txtValorTotal_Descontos.Text = ""
                txtVencimento.Text = ""
                txtVencimentoBase.Text = ""
                txtVinculo.Text = ""
                lbTaxaAplicada.Text = ""

                ' CalculaVencComBaseFonteFinanc is lowered only while cmbFF is cleared from code,
                ' then raised again.
                cmbActividade.SelectedItem = Nothing
                CalculaVencComBaseFonteFinanc = False
                cmbFF.SelectedItem = Nothing
                CalculaVencComBaseFonteFinanc = True

                Clear(DGAbonos)
                Clear(DGDescontos)

                btNovoAbono.Visible = False
                btNovoDesconto.Visible = False
                btApagarDesconto.Visible = False
                btnApagar.Visible = False
                btnGravar.Visible = False
                btAplicarTaxa.Visible = False


                ' Raised so that refilling cmbMes and cmbActividade does not fire their handlers;
                ' 0 is passed as the month because none is chosen yet.
                Inicio = True

                PreencheComboMeses(cmbAno.SelectedValue)
                PreencheComboActividade(cmbAno.SelectedValue, 0)

                Inicio = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' Reloads the record when the month really changes. Tag holds the last month handled, so
    ''' selecting the same value again does nothing. An empty Tag converts to 0, so the first real
    ''' month always counts as a change.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio = False Then
            If Not cmbAno.SelectedItem Is Nothing Then
                If Not cmbMes.SelectedItem Is Nothing Then
                    If CType(cmbMes.Tag, Integer) <> CType(cmbMes.SelectedValue, Integer) Then

                        cmbMes.Tag = cmbMes.SelectedValue
                        PreencheComboActividade(cmbAno.SelectedValue, cmbMes.SelectedValue)

                        CalculaVencComBaseFonteFinanc = False
                        ' Asks for the funding source already saved for this person, year and
                        ' month, so that source is selected before the record is loaded.
                        Dim FF As Integer = ServicoUtilVenc.DaFonteFinancGravadaVencimento(UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue)

                        Me.VerificaValoresComboFF()

                        cmbFF.SelectedValue = FF

                        ' When the saved source is not in the list, the source from GetFF242 or
                        ' from GetFF_123 is used instead, but only when FindStringExact finds that
                        ' text at index 0. If the GetFF_123 test also passes, its value overrides
                        ' the first one.
                        If cmbFF.SelectedItem Is Nothing Then
                            If cmbFF.Items.Count <> 0 Then
                                If cmbFF.FindStringExact(InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue)) = 0 Then
                                    FF = InovarServices.Pessoal.UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                                End If
                                If cmbFF.FindStringExact(InovarServices.GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")) = 0 Then
                                    FF = InovarServices.GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                                End If
                            End If
                            cmbFF.SelectedValue = FF
                        End If


                        ' The Tag and the reload both use FF, the number that was decided, not the
                        ' combo's SelectedValue.
                        cmbFF.Tag = FF
                        CalculaVencComBaseFonteFinanc = True
                        PreencheVencimento(cmbAno.SelectedValue, cmbMes.SelectedValue, FF, -1.0)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects every problem into one message and shows it once. It returns True only when no
    ''' check added text. Non-numeric totals are treated as 0, so they reach the range checks
    ''' instead of failing on conversion.
    ''' </summary>
    Private Function VerificaDadosAntesDeGravar() As Boolean
        Dim ConteudoAviso As String = ""

        If cmbAno.SelectedItem Is Nothing Then
            ConteudoAviso = "Não indicou o Ano."
        End If

        If cmbMes.SelectedItem Is Nothing Then
            ConteudoAviso = ConteudoAviso & vbNewLine & "Não indicou o Mês."
        End If

        If cmbActividade.SelectedItem Is Nothing Then
            ConteudoAviso = ConteudoAviso & vbNewLine & "Não indicou a Actividade."
        End If

        If cmbFF.SelectedItem Is Nothing Then
            ConteudoAviso = ConteudoAviso & vbNewLine & "Não indicou a Fonte de Financiamento."
        End If

        ' A weekly schedule of 0, or text that is not a number, is rejected for teaching staff.
        If PessoalDocente Then
            'horario
            If VencDadosFunc.PK_Vencimento = 0 Then
                'como ainda não há um campo FK_Ano / FK_Mes, no novo modo de gravar, não valido novamente o Horario Semanal quando o vencimento já foi processado (e não alterado)

                Dim HorarioSemanal As Double = 0.0
                If IsNumeric(txtHorario.Text) Then
                    HorarioSemanal = txtHorario.Text
                End If
                If HorarioSemanal = 0.0 Then
                    ConteudoAviso = ConteudoAviso & vbNewLine & "O horário indicado não é valido."
                End If

            End If

        End If

        Dim TotalAbonos As Double = 0.0
        Dim TotalDescontos As Double = 0.0

        If IsNumeric(txtValorTotal_Abonos.Text) Then
            TotalAbonos = txtValorTotal_Abonos.Text
        End If
        If IsNumeric(txtValorTotal_Descontos.Text) Then
            TotalDescontos = txtValorTotal_Descontos.Text
        End If


        If TotalAbonos < 0 Then
            ConteudoAviso = ConteudoAviso & vbNewLine & "Total de Abonos inválido."
        End If

        ' A negative deductions total is allowed only for program administrators.
        If TotalDescontos < 0 Then
            If Not UserHelper.TipoUtilizadorProgramaAdministrador Then
                ConteudoAviso = ConteudoAviso & vbNewLine & "Total de Descontos inválido."
            End If
        End If


        ' For example, allowances of 1000 with deductions of 1200 are rejected here.
        If TotalDescontos > TotalAbonos Then
            ConteudoAviso = ConteudoAviso & vbNewLine & "Total de Abonos/Descontos inválido."
        End If

        ' All three combos must be selected before CInt and the service calls below can use their
        ' values.
        If Not cmbFF.SelectedItem Is Nothing And Not cmbAno.SelectedItem Is Nothing And Not cmbMes.SelectedItem Is Nothing Then
            ' For a new record where both schedule hours are nonzero and the chosen source is not
            ' the one from GetFF_111, saving is blocked until a record exists under that GetFF_111
            ' source for the same year and month.
            If VencDadosFunc.PK_Vencimento = 0 And VencDadosFunc.Horario_FF111 <> 0 And VencDadosFunc.Horario_FF242 <> 0 And CInt(cmbFF.SelectedValue) <> InovarServices.GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "") Then
                If ServicoUtilVenc.DaPKVencimento(UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, InovarServices.GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "")) = 0 Then
                    ConteudoAviso &= $"{vbNewLine}Tem que selecionar a Fonte de Financiamento principal ({InovarServices.GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "")})."
                End If
            End If
        End If

#Region "validacoes"


        ' From the threshold year onward, a positive allowance of type 18 is flagged when its
        ' parentalidade month list has more than 6 entries.
        If Not cmbAno.SelectedItem Is Nothing AndAlso (CInt(cmbAno.SelectedValue) >= 2_020) Then
            If VencAbonos.Exists(Function(x) x.Tipo_Abono = 18 AndAlso x.Valor_Abono > 0.0) Then
                If Not VencGeral.Vencimento_Parentalidade Is Nothing Then
                    If Not VencGeral.Vencimento_Parentalidade.Parentalidade_Meses Is Nothing Then
                        If VencGeral.Vencimento_Parentalidade.Parentalidade_Meses.Count > 6 Then
                            ConteudoAviso &= $"{vbNewLine}Verifique o abono de Parentalidade (mais do que 6 meses)."
                        End If
                    End If
                End If
            End If
        End If

#End Region

        Dim ValorSomaAbonos As Decimal
        Dim SomaV As Double = 0

        ' Adds up the allowance grid and rounds to 2 decimals so it can be compared with the
        ' allowances total box. For example, rows of 100.10 and 50.25 match a total of 150.35; a
        ' total of 150.30 produces the message.
        For Each linha As DataGridViewRow In DGAbonos.Rows
            SomaV = SomaV + CDbl(linha.Cells(dgtValorAbono.Name).Value)
        Next

        ValorSomaAbonos = InovarServices.GLOBAL_.UtilService.Arredonda(CDec(SomaV), 2)

        If CDec(TotalAbonos) <> ValorSomaAbonos Then
            ConteudoAviso = ConteudoAviso & vbNewLine & "Soma dos Abonos inválida."
        End If

        If Trim(ConteudoAviso) = "" Then
            Return True
        Else
            MostraMessageBox("Validação de Campos", ConteudoAviso)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Runs validation, then the access rule for the year, then a duplicate check for new records.
    ''' Only after that does saving start, either directly or through one or two confirmation
    ''' prompts. GravaDados is called from a prompt's yes handler, so answering no leaves the record
    ''' unsaved.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If VerificaDadosAntesDeGravar() Then


            ' Year 2027 can only be processed by Inovar program users.
            If CInt(cmbAno.SelectedValue) = 2027 AndAlso Not UserHelper.TipoUtilizadorProgramaInovar Then
                MostraMessageBox("Validações", "Ainda não é possivel processar 2027")
                Exit Sub
            End If


            If VencDadosFunc.PK_Vencimento = 0 Then

                ' A record with no key is refused if one already exists for the same person, year,
                ' month and funding source.
                If ServicoUtilVenc.CheckVencimentoJaProcessado(UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue) Then
                    MostraMessageBox("Validação de Campos", "Este vencimento já foi processado")
                    Exit Sub
                End If
            End If


            'GRAVAR VENCIMENTO
            If VencDadosFunc.PK_Vencimento <> 0 Then

                Dim TotalAbonos As Double = 0.0
                Dim TotalDescontos As Double = 0.0

                If IsNumeric(txtValorTotal_Abonos.Text) Then
                    TotalAbonos = txtValorTotal_Abonos.Text
                End If
                If IsNumeric(txtValorTotal_Descontos.Text) Then
                    TotalDescontos = txtValorTotal_Descontos.Text
                End If

                ' When allowances changed but deductions did not, and the recalculate button's Tag
                ' is not "0", the user must confirm before saving. Answering yes marks the record
                ' through GravouSemRecalcularDescontos.
                If TotalAbonos <> TotalAbonosInicial Then
                    If TotalDescontos = TotalDescontosInicial And CStr(btRecalcularDescontos.Tag) <> "0" Then

                        'MOSTRAR AVISO ANTES DE GRAVAR
                        Dim Conteudo As String = ""
                        Conteudo = "Atenção! Poderá não ter recalculado os Descontos." & vbNewLine & vbNewLine & "- Pretende continuar?"
                        Dim Notificacao As New MyYesOrNoMessageBox
                        Notificacao.TituloMensagem = "Gravar"
                        Notificacao.ConteudoMensagem = Conteudo
                        AddHandler Notificacao.BotaoSimClicked, AddressOf Me.GravouSemRecalcularDescontos
                        Notificacao.ShowDialog()
                    Else
                        ValidaRetroativosHorasExtraEGrava()
                    End If
                Else
                    ValidaRetroativosHorasExtraEGrava()
                End If
            Else
                'SE NÃO TEM PK VENCIMENTO, GRAVA DIRETAMENTE
                ValidaRetroativosHorasExtraEGrava()
            End If


            ' Logs the extra operation once for a saved record and clears the flag, so the next
            ' save does not log it again.
            If VencDadosFunc.PK_Vencimento <> 0 Then
                If _AplicouRetroativoSetembro2014 Then
                    ServicoVencimento.GravaVencimento_OperacoesExtra(VencDadosFunc.PK_Vencimento, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, "APLICOU RETROATIVO TAXA REDUCAO SETEMBRO 2014", UserHelper.LogUtilizadorIP)
                    _AplicouRetroativoSetembro2014 = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Sets _GravouSemRecalDescontos on the record before saving, so the stored record shows it was
    ''' saved after the warning.
    ''' </summary>
    Private Sub GravouSemRecalcularDescontos()
        VencDadosFunc._GravouSemRecalDescontos = True
        ValidaRetroativosHorasExtraEGrava()
    End Sub

    ''' <summary>Retroactive overtime (JHorasExtraRetroativos) is paid only through the overtime allowance; without it the save asks first.</summary>
    Private Sub ValidaRetroativosHorasExtraEGrava()
        ' The retroactive amounts are summed, so entries of 30 and -30 add up to zero and cause no
        ' prompt. A prompt appears only when the sum is nonzero and no overtime allowance with a
        ' nonzero value exists.
        If VencHorasExtra._LRetroativosMensais.Sum(Function(x) x._ValorRetroativo) <> 0 AndAlso Not VencAbonos.Exists(Function(x) x.Tipo_Abono = InovarServices.DALDTOs.VencimentoDTO.TipoAbono.Horas_Extraordinarias AndAlso x.Valor_Abono <> 0) Then
            Dim Notificacao As New MyYesOrNoMessageBox With {.TituloMensagem = "Gravar", .ConteudoMensagem = "Atenção! Os retroativos de horas extraordinárias não constam do vencimento." & vbNewLine & vbNewLine & "- Pretende continuar?"}
            AddHandler Notificacao.BotaoSimClicked, AddressOf GravaDados
            Notificacao.ShowDialog()
        Else
            GravaDados()
        End If
    End Sub

    ''' <summary>Saves the salary as shown (hours, observations, totals) and reloads it with its saved stamp.</summary>
    Private Sub GravaDados()
        ' Only the schedule, observations and the three totals are copied from the screen. All
        ' other sections are saved as they stand in VencGeral.
        If IsNumeric(txtHorario.Text) Then VencDadosFunc.Horario_Semanal = CDbl(txtHorario.Text)
        VencDadosFunc.Observacoes_Vencimento = txtObservacoes.Text
        VencDadosFunc.Total_Abonos = CDbl(txtValorTotal_Abonos.Text) : VencDadosFunc.Total_Descontos = CDbl(txtValorTotal_Descontos.Text) : VencDadosFunc.Total_Receber = CDbl(txtTotalReceber.Text)
        ' The key that comes back is stored in _FKVencimentoJaGravado, which ApagaVencimento and
        ' PopulateVencimentoParaConsulta reset to 0.
        _FKVencimentoJaGravado = ServicoVencimento.GravaVencimento(VencGeral, UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, cmbActividade.SelectedValue,
                                                                   Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.LogUtilizadorIP), UserHelper.LogUtilizadorIP)
        ' The unsaved-changes state is cleared and listeners are notified before the reload, so
        ' the reloaded values start clean.
        dirtyWarning.IsInEditMode = False
        RaiseEvent GravouVencimento()
        PreencheVencimento(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, -1.0)
    End Sub

    Private Sub btnApagar_Click(sender As Object, e As EventArgs) Handles btnApagar.Click
        ' Exits when no record is loaded, when the record has no key yet, or when the form is in
        ' read-only display mode.
        If VencDadosFunc Is Nothing OrElse VencDadosFunc.PK_Vencimento = 0 OrElse AnoMesBloqueado Then Exit Sub
        Dim Notificacao As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Vencimento", .ConteudoMensagem = "Apagar o vencimento de " & cmbMes.Text & " de " & cmbAno.Text & " (FF " & cmbFF.Text & ")?"}
        AddHandler Notificacao.BotaoSimClicked, AddressOf ApagaVencimento
        Notificacao.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes by key, then follows the same steps as GravaDados: clear the edit state, reset the
    ''' stored key, raise the event, and reload the same year, month and source.
    ''' </summary>
    Private Sub ApagaVencimento()
        ServicoVencimento.ApagaVencimento(VencDadosFunc.PK_Vencimento, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.LogUtilizadorIP), UserHelper.LogUtilizadorIP)
        dirtyWarning.IsInEditMode = False
        _FKVencimentoJaGravado = 0
        RaiseEvent ApagouVencimento()
        PreencheVencimento(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue, -1.0)
    End Sub

End Class
