' Loads and shows one staff member's salary for a chosen year and month, and keeps the activity
' and funding-source combos in step with it. PreencheVencimento fetches the whole salary through
' ServicoVencimento and copies each part into form-level fields such as VencDadosFunc, VencAbonos
' and VencDescontos. It then writes totals and labels and calls the grid, rate and lock helpers,
' which read those fields, so it must run before any of them. Both combos are bound to DataTables
' with ID and Valor columns. VerificaValoresComboFF edits the funding table in place through
' cmbFF.DataSource, so PreencheComboFonteFinanc must have bound that table first.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices
Imports InovarServices.Pessoal

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' Builds the activity list for the year. Each row uses the same code as both ID and display
    ''' text, so the combo shows the raw code. The GetAtiv_* rows depend on the year, and row 191
    ''' also depends on the school NIF.
    ''' </summary>
    Private Sub PreencheComboActividade(ByVal Ano As Integer, ByVal Mes As Integer)

        ' The combo is unbound before Items.Clear, and the list is then rebuilt from a fresh table
        ' instead of being edited.
        cmbActividade.DataSource = Nothing
        cmbActividade.Items.Clear()
        Dim t = New DataTable
        With t
            .Columns.Add("ID", GetType(Integer))
            .Columns.Add("Valor", GetType(String))
            .Rows.Add(GLOBAL_.ActivService.GetAtiv_190(Ano), GLOBAL_.ActivService.GetAtiv_190(Ano))
            .Rows.Add(GLOBAL_.ActivService.GetAtiv_191(Ano, UserHelper.EscolaNIFEscola), GLOBAL_.ActivService.GetAtiv_191(Ano, UserHelper.EscolaNIFEscola))
            ' The literal 192 is offered only for years before 2025.
            If Ano < 2025 Then .Rows.Add(192, 192)
            .Rows.Add(GLOBAL_.ActivService.GetAtiv_197(Ano), GLOBAL_.ActivService.GetAtiv_197(Ano))
            .Rows.Add(GLOBAL_.ActivService.GetAtiv_198(Ano), GLOBAL_.ActivService.GetAtiv_198(Ano))
            .Rows.Add(GLOBAL_.ActivService.GetAtiv_199(Ano), GLOBAL_.ActivService.GetAtiv_199(Ano))

            ' The literal 957 is offered for every year.
            .Rows.Add(957, 957)

            ' 519 is added only for an additional month (Mes above 12) in 2026 whose normal
            ' equivalent is 8. For example, Ano 2026 with a Mes that GetMesNormalDoMesAdicional
            ' maps to 8 adds it, but Mes 8 itself does not.
            If Ano = 2026 AndAlso Mes > 12 AndAlso UtilVencimentosService.GetMesNormalDoMesAdicional(Mes) = 8 Then
                .Rows.Add(519, 519)
            End If

            .AcceptChanges()
        End With
        Gui.FillCombo(cmbActividade, t, "Valor", "ID")
        ' No activity stays selected until PreencheVencimento sets SelectedValue from the loaded
        ' salary.
        cmbActividade.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Builds the funding-source list, with one row for each source whose HorarioRegBioFF field is
    ''' nonzero, added in the order 111, 242, 123. Each row uses the same code as its ID and its
    ''' text.
    ''' </summary>
    Private Sub PreencheComboFonteFinanc(ByVal Ano As Integer, ByVal Mes As Integer)

        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()
        Dim tff = New DataTable
        tff.Columns.Add("ID", GetType(Integer))
        tff.Columns.Add("Valor", GetType(String))
        If HorarioRegBioFF111 <> 0 Then
            tff.Rows.Add(GLOBAL_.FFService.GetFF_111(Ano, ""), CStr(GLOBAL_.FFService.GetFF_111(Ano, "")))
        End If
        tff.AcceptChanges()
        If HorarioRegBioFF242 <> 0 Then
            tff.Rows.Add(UtilVencimentosService.GetFF242(Ano), CStr(UtilVencimentosService.GetFF242(Ano)))
            tff.AcceptChanges()
        End If
        If HorarioRegBioFF123 <> 0 Then
            tff.Rows.Add(GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), CStr(GLOBAL_.FFService.GetFF_123(Ano, Mes, "")))
        End If
        tff.AcceptChanges()

        ' se não existir nada porque não tem em que bater e não tem vinculo normal.. selecionar pela primeira opção para evitar cair em modo EDIT (não deve de acontecer nunca)
        If tff.Rows.Count = 0 AndAlso TemVinculoNormal = False Then
            ' Fallback: if no source qualified and there is no TemVinculoNormal, FF 111 is added
            ' so the combo is not left empty.
            tff.Rows.Add(GLOBAL_.FFService.GetFF_111(Ano, ""), CStr(GLOBAL_.FFService.GetFF_111(Ano, "")))
            tff.AcceptChanges()
        End If

        Gui.FillCombo(cmbFF, tff, "Valor", "ID")
        cmbFF.SelectedItem = Nothing
        ' Tag holds -1000 until PreencheVencimento copies the loaded salary's source into it.
        cmbFF.Tag = -1000
        ' Preselects the FF 111 code whether or not the rows above included it.
        cmbFF.SelectedValue = GLOBAL_.FFService.GetFF_111(Ano, "")

    End Sub

    ''' <summary>
    ''' Reshapes the rows of the funding table already bound to cmbFF for the selected year and
    ''' month. Editing the table in place makes the combo follow. The active month gets all three
    ''' sources, pruned by hours and by LstValidFFOption. Other months get exactly LstValidFFOption.
    ''' An empty list outside the active month leaves the table untouched.
    ''' </summary>
    Private Sub VerificaValoresComboFF()

        ' Nothing can be computed until both year and month are selected.
        If cmbMes.SelectedItem Is Nothing Or cmbAno.SelectedItem Is Nothing Then
            Exit Sub
        End If

        ' para ficarem na pool apenas as FF em que o vencimento mestre está activo .. PERIODO VENCIMENTO CONFIG
        Dim LstValidFFOption = ServicoUtilVenc.DaListaFFinancVencFuncionarioDoMes(UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue)

        ' FIX 11 Feb 2020 .. Se ainda for o mês activo do ano lectivo há que limpar a de 123 pois é exactamente oposta a FF 111 e inclusive tem de ser calculado em separado .. findo o mês vigente manda a hierarquia do ano lectivo
        If (CInt(cmbAno.SelectedValue) = UserHelper.VencimentosAnoActivo) And (CInt(cmbMes.SelectedValue) = UserHelper.VencimentosMesActivo) Then
            ' Active month: the table is reset to the sources 111, 123 and 242 before pruning.
            Dim Dt = CType(cmbFF.DataSource, DataTable)
            Dt.Clear()
            Dt.Rows.Add(GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, ""), CStr(GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "")))
            Dt.Rows.Add(GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), CStr(GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")))
            Dt.Rows.Add(UtilVencimentosService.GetFF242(cmbAno.SelectedValue), CStr(UtilVencimentosService.GetFF242(cmbAno.SelectedValue)))

            ' Rows are collected first and removed after the loop, because removing from Dt.Rows
            ' while the For Each enumerates it would break the enumeration.
            Dim RowsToRemoveList As List(Of DataRow) = New List(Of DataRow)
            For Each _r As DataRow In Dt.Rows
                ' algorith to remove rows that are not accepted ..
                Select Case True
                    ' A row is marked for removal only when its source has zero hours and is also
                    ' absent from LstValidFFOption. For example, FF 123 with HorarioRegBioFF123 =
                    ' 0 that is not in the list is marked, while the same source with hours above
                    ' 0 is kept even if it is not in the list.
                    Case CInt(_r("ID")) = GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "") And HorarioRegBioFF111 = 0 And Not LstValidFFOption.Contains(GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, ""))
                        RowsToRemoveList.Add(_r)
                    Case CInt(_r("ID")) = GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") And HorarioRegBioFF123 = 0 And Not LstValidFFOption.Contains(GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))
                        RowsToRemoveList.Add(_r)
                    Case CInt(_r("ID")) = UtilVencimentosService.GetFF242(cmbAno.SelectedValue) And (HorarioRegBioFF242 = 0) And Not LstValidFFOption.Contains(UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                        RowsToRemoveList.Add(_r)
                End Select

            Next

            ' The marked rows are removed only when TemVinculoNormal is true; otherwise all three
            ' sources stay.
            If TemVinculoNormal Then
                ' clean dt and make it match only pessoal fund fin options..(fonte 111 vs fonte 123 de teoricos)
                For f = 0 To RowsToRemoveList.Count - 1
                    Dt.Rows.Remove(RowsToRemoveList(f))
                Next
            End If

        ElseIf LstValidFFOption.Count = 0 Then
            ' Exit Sub leaves the whole method, so the 2023 top-up below is also skipped on this
            ' path.
            Exit Sub
        Else
            ' The table is replaced by the valid sources only, with ID and Valor equal.
            Dim Dt = CType(cmbFF.DataSource, DataTable)
            Dt.Clear()
            For f = 0 To LstValidFFOption.Count - 1
                Dt.Rows.Add(LstValidFFOption(f), LstValidFFOption(f))
            Next
        End If

        ' From 2023 on, any valid source not yet in the table is appended. For example, a list
        ' {111, N} where N is not one of the three fixed codes ends with N added after the fixed
        ' rows in the active month.
        If (CInt(cmbAno.SelectedValue) >= 2023) Then
            Dim Dt = CType(cmbFF.DataSource, DataTable)
            ' The lookup uses "id" while the column was created as "ID"; DataTable column names
            ' match without regard to case, so the same column is read.
            Dim CurDatatableListFFs As List(Of Integer) = InovarMais.Core.Extensions.Data.DataTables.ColumnAsList(Dt, "id")
            For Each _ff In LstValidFFOption
                If CurDatatableListFFs.Contains(_ff) = False Then
                    Dt.Rows.Add(_ff, _ff)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Blanks the grids, totals and observations when the period is locked and nothing has been
    ''' saved (PK_Vencimento 0), so figures that were calculated but never saved are not shown. It
    ''' is called after the grids are filled so that it can override them.
    ''' </summary>
    Private Sub CheckNaoMostraDadosVencimento()

        If (AnoMesBloqueado And VencDadosFunc.PK_Vencimento = 0) Then

            DGAbonos.Clear()
            DGDescontos.Clear()

            txtValorTotal_Abonos.Text = "0"
            txtValorTotal_Descontos.Text = "0"
            txtTotalReceber.Text = "0"
            txtObservacoes.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Chooses between offering the reduction button and showing the applied-rate label. Both are
    ''' hidden first so nothing stale remains, and neither is shown for years before 2011 or when no
    ''' year is selected. An unsaved salary, or a saved one with a stored rate of 0, gets a computed
    ''' rate and the button, unless the period is locked. A saved nonzero rate is only displayed.
    ''' For example, a rate of 0.035 is shown as 3.5 percent after Arredonda rounds it to 5 places.
    ''' </summary>
    Private Sub VerificaAplicacaoDaTaxa(ByVal IDVenc As Integer, ByVal TaxaJaGravada As Double)

        Dim TaxaReducaoSalarial As Double = 0
        Dim AnoLect As Integer = 0
        lbTaxaAplicada.Visible = False
        lbTaxaAplicada.Text = ""
        btAplicarTaxa.Visible = False

        If cmbAno.SelectedItem Is Nothing = True Then Exit Sub

        ' The year is taken from the combo's displayed text, converted implicitly to Integer.
        AnoLect = cmbAno.Text

        If (AnoLect >= 2011) Then
            If (IDVenc = 0) Then
                ' The rate is computed from the component fields assigned in PreencheVencimento,
                ' so it reflects the salary that was last loaded.
                TaxaReducaoSalarial = ServicoVencimento.DaTaxaReducaoVencimento(AnoLect, cmbMes.SelectedValue, VencAbonos, VencRubricaPrincipal, VencSFN, VencDoenca, VencCessFuncoes, True)

                If (TaxaReducaoSalarial <> 0 And Not AnoMesBloqueado) Then
                    btAplicarTaxa.Text = "Aplicar Redução de " & GLOBAL_.UtilService.Arredonda(TaxaReducaoSalarial * 100, 5) & "%"
                    btAplicarTaxa.Visible = True
                End If

            Else
                TaxaReducaoSalarial = TaxaJaGravada
                If (TaxaReducaoSalarial = 0) Then
                    TaxaReducaoSalarial = ServicoVencimento.DaTaxaReducaoVencimento(AnoLect, cmbMes.SelectedValue, VencAbonos, VencRubricaPrincipal, VencSFN, VencDoenca, VencCessFuncoes, True)

                    If (TaxaReducaoSalarial <> 0 And Not AnoMesBloqueado) Then
                        btAplicarTaxa.Text = "Aplicar Redução de " & GLOBAL_.UtilService.Arredonda(TaxaReducaoSalarial * 100, 5) & "%"
                        btAplicarTaxa.Visible = True
                    End If

                Else
                    lbTaxaAplicada.Text = "(Aplicado " & GLOBAL_.UtilService.Arredonda(TaxaReducaoSalarial * 100, 5) & "% de Red. Salarial)"
                    lbTaxaAplicada.Visible = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the allowance grid from VencAbonos. Most types are shown only when their value is
    ''' nonzero, but several types also stay visible at zero when related data makes them relevant.
    ''' </summary>
    Private Sub PreencheTabelaAbonos()

        ' Limpar os abonos
        DGAbonos.Clear()

        For Each _VencAbono In VencAbonos
            Dim BolAddRow = False

            Select Case _VencAbono.Tipo_Abono
                ' Type 1 is always shown, except when it is zero and a type 47 allowance with a
                ' positive value exists. For example, type 1 at 0 with type 47 at 120 is hidden.
                Case 1
                    BolAddRow = True
                    If _VencAbono.Valor_Abono = 0 Then
                        Dim JaExisteAbonoFerias = VencAbonos.Where(Function(x) x.Tipo_Abono = 47).FirstOrDefault
                        If JaExisteAbonoFerias IsNot Nothing AndAlso JaExisteAbonoFerias.Valor_Abono > 0 Then
                            BolAddRow = False
                        End If
                    End If
                ' Type 2 at zero is still shown when the meal subsidy has absence days and
                ' FK_Vinculo is not 7.
                Case 2
                    If (_VencAbono.Valor_Abono <> 0) Then
                        BolAddRow = True
                    ElseIf (VencSubRefeicao.Dias_Faltas > 0 And VencDadosFunc.FK_Vinculo <> 7) Then
                        BolAddRow = True
                    Else
                        BolAddRow = False
                    End If
                ' Type 4 at zero is still shown when there are sickness absences or a nonzero
                ' ValorDias_ZeroPerc.
                Case 4
                    'Se o valor é especificado a rubrica é consegida no vencimento, senão é calculado.
                    If (_VencAbono.Valor_Abono <> 0) Then
                        BolAddRow = True
                    ElseIf (VencDoenca.ListaFaltas_Doenca.Count > 0 OrElse VencDoenca.ValorDias_ZeroPerc <> 0) Then
                        BolAddRow = True
                    Else
                        BolAddRow = False
                    End If
                ' Type 5 at zero is still shown when VencHorasExtra reports values.
                Case 5
                    If (_VencAbono.Valor_Abono <> 0) Then
                        BolAddRow = True
                    ElseIf (VencHorasExtra.TemValores) Then
                        BolAddRow = True
                    Else
                        BolAddRow = False
                    End If
                ' Type 18 at zero is still shown when there are parenthood absences.
                Case 18
                    If (_VencAbono.Valor_Abono <> 0) Then
                        BolAddRow = True
                    ElseIf (VencParentalidade.Lista_Faltas.Count > 0) Then
                        BolAddRow = True
                    Else
                        BolAddRow = False
                    End If

                ' For Angola schools, type 38 is always shown when
                ' CheckVinculoQuadroContratoContinente accepts the vínculo. Otherwise, and for
                ' every other school, it is shown only when nonzero.
                Case 38
                    If UserHelper.EscolaPortuguesaAngola Then
                        Dim hasVinculoQuadroContratoContinente As Boolean = New PessoalAngolaService().CheckVinculoQuadroContratoContinente(VencGeral.Vencimentos_DadosFunc.FK_Vinculo)

                        If hasVinculoQuadroContratoContinente Then
                            BolAddRow = True
                        Else
                            BolAddRow = If(_VencAbono.Valor_Abono = 0, False, True)
                        End If
                    Else
                        BolAddRow = If(_VencAbono.Valor_Abono = 0, False, True)
                    End If

                Case Else
                    BolAddRow = If(_VencAbono.Valor_Abono = 0, False, True)
            End Select

            If BolAddRow Then
                ' Each grid row keeps the allowance object in its Tag.
                DGAbonos.Rows.Add(_VencAbono.Classificacao_Economica, _VencAbono.Nome_Abono, _VencAbono.Valor_AntesReducaoSalarial, _VencAbono.Valor_Abono)
                DGAbonos.LastRow.Tag = _VencAbono
            End If

        Next

        ' para não vir a opção aqui vazia apresentar somente a taxa apos abono
        If VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial = 0 Then
            ' With no salary reduction, the before-reduction column is hidden and the name column
            ' is widened from 175 to 230 to take its space.
            DGAbonos.Columns(2).Visible = False
            DGAbonos.Columns(1).Width = 230
        Else
            DGAbonos.Columns(2).Visible = True
            DGAbonos.Columns(1).Width = 175
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the deduction grid, with one row for every item in VencDescontos and no filtering
    ''' by value. Observations are appended to the abbreviation unless they are blank or the type is
    ''' 100.
    ''' </summary>
    Private Sub PreencheTabelaDescontos()

        ' Limpar os descontos
        DGDescontos.Clear()
        Dim nomeDescontoCompleto As String

        For Each _VencDesc In VencDescontos
            nomeDescontoCompleto = _VencDesc.Abreviatura_Desconto
            If (Trim(_VencDesc._ObservacoesVencDesconto) <> "" AndAlso _VencDesc.Tipo_Desconto <> 100) Then nomeDescontoCompleto = nomeDescontoCompleto & " " & _VencDesc._ObservacoesVencDesconto

            DGDescontos.Rows.Add(nomeDescontoCompleto, _VencDesc.Valor_Desconto)
            Dim LastDescRowAdded As DataGridViewRow = DGDescontos.LastRow
            LastDescRowAdded.Tag = _VencDesc

            ' Info Mestre Penhora
            With VencGeral.Vencimentos_DadosFunc
                ' Flags a type 9 deduction on an unsaved salary whose FF111 and FF242 hours are
                ' both positive. The warning is set on both visible cells.
                If (.PK_Vencimento = 0 AndAlso _VencDesc.Tipo_Desconto = 9 AndAlso .Horario_FF111 > 0.0 AndAlso .Horario_FF242 > 0) Then
                    LastDescRowAdded.DefaultCellStyle.BackColor = Color.Yellow
                    Dim StrDisclosure = "Atenção!" + vbCrLf + "Este docente/não docente recebe o vencimento desdobrado em mais do que uma fonte de financiamento. " + vbCrLf + "Por favor verifique o valor da penhora."
                    LastDescRowAdded.Cells(dgtTipoDesconto.Name).ToolTipText = StrDisclosure
                    LastDescRowAdded.Cells(dgtValorDesconto.Name).ToolTipText = StrDisclosure
                End If
            End With

        Next

    End Sub

    ''' <summary>
    ''' Loads the salary for the given period and funding source, and passes HorarioParaRecalculo
    ''' through to DaVencimentoFuncionario. Everything else on the tab is derived from the VencGeral
    ''' it returns.
    ''' </summary>
    Private Sub PreencheVencimento(ByVal Ano As Integer, ByVal Mes As Integer, ByVal FonteFinanc As Integer, ByVal HorarioParaRecalculo As Double)

        Cursor = Cursors.WaitCursor

        'Esconder avisos.
        pictAlerta.Visible = False

        'Variáveis herdadas
        ReportingHelper.Reporting_Vencimento_AnoSeleccionado = Ano
        ' The selected year and month are recorded in ReportingHelper for reporting.
        ReportingHelper.Reporting_Vencimento_MesSeleccionado = Mes

        ' Limpar Globais
        ListaOutrosDescontosPessoal = New PessoalService().GetListaPessoalDescontos_NaoNormais(FK_Pessoal)

        'Guarda Vencimento na Memória
        VencGeral = ServicoVencimento.DaVencimentoFuncionario(UserHelper.IDDaEscola, FK_Pessoal, Ano, Mes, FonteFinanc, Nothing, HorarioParaRecalculo, UserHelper.EscolaEscolaContinente, "PROCESSAMENTO NORMAL", _FKVencimentoJaGravado, UserHelper.LogUtilizadorIP, UserHelper.EscolaMultiMoeda, -1, UserHelper.EscolaPortuguesaAngola, Nothing, UserHelper.EscolaNIFEscola, UserHelper.EscolaPortuguesaCaboVerde)

        ' Caso não seja consultar Processados
        If VencGeral.Vencimentos_DadosFunc.PK_Vencimento = 0 Then
            ' Only for a salary not yet saved: income attributed to the other funding sources is
            ' computed and stored on the main rubric. A salary that has already been processed
            ' keeps its stored figures.
            Dim Outro_Rendimentos As Double = ServicoVencimento.GetValorOutrosRendimentosParaOutrasFF(UserHelper.IDDaEscola, FK_Pessoal, PessoalDocente,
                                                                                    FonteFinanc, VencGeral.Vencimentos_DadosFunc.Horario_FF111,
                                                                                    VencGeral.Vencimentos_DadosFunc.Horario_FF123, VencGeral.Vencimentos_DadosFunc.Horario_FF242,
                                                                                    Ano, Mes, UserHelper.EscolaEscolaContinente, VencGeral.Vencimentos_DadosFunc.Actividade_Vencimentos,
                                                                                    VencGeral.Vencimentos_DadosFunc.Vencimentos_Base, UserHelper.LogUtilizadorIP,
                                                                                    VencGeral.Vencimentos_DadosFunc.Vencimento_Horario, VencGeral.Vencimentos_DadosFunc.PK_Vencimento, UserHelper.EscolaMultiMoeda, UserHelper.EscolaPortuguesaAngola, UserHelper.EscolaNIFEscola, UserHelper.EscolaPortuguesaCaboVerde)

            ' A missing main rubric simply leaves the computed value unused.
            If VencGeral.Vencimento_RubricaPrincipal IsNot Nothing Then
                VencGeral.Vencimento_RubricaPrincipal.Rendimentos_OutraEscola = Outro_Rendimentos
            End If
        End If

        ' _FKVencimentoJaGravado is consumed by the load call above and is cleared so that the
        ' next load does not reuse it.
        _FKVencimentoJaGravado = Nothing

        ' Data de Criação
        Dim DataCriacao = ""
        ' Builds the first day of the period as dd-MM-yyyy; for example, Mes 3 and Ano 2024 give
        ' "01-03-2024". Additional months (Mes above 12) use their normal month from
        ' GetMesNormalDoMesAdicional.
        If Mes <= 12 Then
            DataCriacao = "01-" & If(Mes < 10, "0", "") & Mes & "-" & Ano
        Else
            Dim NormalMonthEquivalent = UtilVencimentosService.GetMesNormalDoMesAdicional(Mes)
            DataCriacao = "01-" & If(NormalMonthEquivalent < 10, "0", "") & NormalMonthEquivalent & "-" & Ano
        End If

        ' Globalizar informações Pessoal
        DescontaSS = ServicoPessoal.VerificaPessoaTemDescontoSS(FK_Pessoal, DataCriacao)
        ' These fields are the shared state that the grid, rate and lock helpers read, so they are
        ' all assigned before those helpers are called below.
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
        VencBolsaEstagio = VencGeral._VencimentoBolsaEstagio
        VencAcrescRemunProfOrient = VencGeral._VencAcrescRemunProfOrient

        txtVinculo.Text = VencDadosFunc.Nome_Vinculo
        txtIndice.Text = VencDadosFunc.Indice_Vencimento

        ' The combos follow the loaded salary, and cmbFF.Tag records the source that was loaded.
        cmbActividade.SelectedValue = VencDadosFunc.Actividade_Vencimentos
        cmbFF.SelectedValue = VencDadosFunc.Fonte_Financiamento
        cmbFF.Tag = cmbFF.SelectedValue

        txtVencimentoBase.Text = Utils.FormatarTexto2CasaDecimais(VencDadosFunc.Vencimentos_Base)
        txtHorario.Text = VencDadosFunc.Horario_Semanal
        txtHorarioCompleto.Text = VencDadosFunc.Horario_Completo
        txtVencimento.Text = Utils.FormatarTexto2CasaDecimais(VencDadosFunc.Vencimento_Horario)
        txtValorTotal_Abonos.Text = Utils.FormatarTexto2CasaDecimais(VencDadosFunc.Total_Abonos)
        txtValorTotal_Descontos.Text = Utils.FormatarTexto2CasaDecimais(VencDadosFunc.Total_Descontos)
        txtTotalReceber.Text = Utils.FormatarTexto2CasaDecimais(VencDadosFunc.Total_Receber)
        txtObservacoes.Text = VencDadosFunc.Observacoes_Vencimento

        ' PK Criação
        lbGravacao.ForeColor = Color.FromArgb(120, 173, 95)
        ' An empty Data_Processado shows "not processed" in red. A processed salary without an
        ' alteration number shows its creation date in the default green. Otherwise the label also
        ' shows the alteration number and date.
        If (VencDadosFunc.Data_Processado = "") Then
            lbGravacao.Text = "(Vencimento Não Processado)"
            lbGravacao.ForeColor = Color.Red
        ElseIf (VencDadosFunc.Numero_Alteracao = "") Then
            lbGravacao.Text = "(Criado em " & VencDadosFunc.Data_Processado & ")"
        Else
            lbGravacao.Text = "(Criado " & VencDadosFunc.Data_Processado & ". " & VencDadosFunc.Numero_Alteracao & "ª Alteração " & VencDadosFunc.Data_Alteracao & ")"
        End If

        ' The grids are filled before the lock check and the rate logic, which run after them.
        PreencheTabelaAbonos()
        PreencheTabelaDescontos()

        VerificaBloqueiaDados()
        VerificaAplicacaoDaTaxa(VencDadosFunc.PK_Vencimento, VencDadosFunc.Taxa_ReducaoSalarial)

        ' TotalDescontos Cálculo
        If IsNumeric(txtValorTotal_Abonos.Text) Then
            ' The starting totals are parsed back from the formatted text and kept only when that
            ' text is numeric.
            TotalAbonosInicial = CDbl(txtValorTotal_Abonos.Text)
        End If
        If IsNumeric(txtValorTotal_Descontos.Text) Then
            TotalDescontosInicial = CDbl(txtValorTotal_Descontos.Text)
        End If

        btRecalcularDescontos.BackColor = Color.White
        btRecalcularDescontos.ForeColor = Color.FromArgb(36, 152, 181)
        ' The recalculate button is reset to its default colours with Tag 0.
        btRecalcularDescontos.Tag = 0

        ' Dirty controll
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' Runs after the grids and totals are filled so that it can blank them.
        CheckNaoMostraDadosVencimento()

        btSetembro.Visible = CheckMostraBotaoSetembro2014

        If Ano >= 2023 Then
            ' From 2023 on, the alert shows when the index or base salary differs from the
            ' previous month. Non-teaching staff in November and December 2025 are excluded.
            Dim BolShowAlert As Boolean = New UtilVencimentosNew().CheckDiferencaIndice_Vencimento_MesAnterior(FK_Pessoal, Ano, Mes, VencDadosFunc.Indice_Vencimento, VencDadosFunc.Vencimentos_Base)
            If BolShowAlert Then
                ' we have a filter to desire for a defined month period of 2025 for non teachers
                If Ano = 2025 AndAlso Mes.IsIn({11, 12}) AndAlso PessoalDocente = False Then
                Else
                    pictAlerta.Visible = True
                    ToolTip1.SetToolTip(pictAlerta, "Indice e/ou Vencimento diferentes em relação ao mês anterior")
                End If
            End If
        End If

        ' Dirty controll
        dirtyWarning.SetOriginalWarningControlTemplate()

        lblIndice.Text = "Índice"
        ' From 2025 on, non-teaching staff see the label "Nível" instead of "Índice".
        If Ano >= 2025 AndAlso Not PessoalDocente Then
            lblIndice.Text = "Nível"
        End If

        ' The wait cursor set at the start is restored only here, at the end of the method.
        Cursor = Cursors.Default
    End Sub


End Class
