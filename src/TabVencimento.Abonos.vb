' Lets a user open, by double-clicking a row of the abonos grid, the editing dialog that matches
' that allowance. The handler reads the DTO stored in the row's Tag and picks a dialog class by
' Tipo_Abono. For some types it narrows further by Codigo_Abono, by the selected year and month,
' or by the Angola school flag. It hands the dialog the matching DTO held by this control, the
' values from the year/month combos and the employee figures, and subscribes this control's
' handlers to the dialog's change events. Each dialog created inline is filled, locked when
' AnoMesBloqueado is set and shown modally, and its edits come back only through those events.
Imports RGPD.UI
Imports i9.SubSystems.Pessoal.UI.TabVencimentoUC
Imports InovarServices.DALDTOs
Imports i9.Services.Agendamento.DTO
Imports i9.Services.Agendamento
Imports i9.SingleSession.UI
Imports Telerik.Reporting
Imports i9.Services
Imports InovarServices
Imports i9.SubSystems.Pessoal.Recrutamento
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarDal

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Handles every double-click on DGAbonos and acts only on the row that is current, whichever
    ''' cell was hit. Each call builds a new dialog instance, so the AddHandler calls below never
    ''' stack on an earlier dialog.
    ''' </summary>
    Private Sub DGAbonos_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAbonos.CellDoubleClick
        ' Is and = share one precedence level and run left to right, so this reads (CurrentRow Is
        ' Nothing) = False and goes on only when a row is current; with no current row the handler
        ' does nothing.
        If DGAbonos.CurrentRow Is Nothing = False Then
            ' The row's Tag is assigned to a DTOVencimentoAbono with no explicit cast, so every
            ' row of this grid must carry that DTO in its Tag or the conversion fails here.
            Dim AbonoSelected As DTOVencimentoAbono = DGAbonos.CurrentRow.Tag
            ' The type is copied to an Integer and compared with the TipoAbono enum members below;
            ' a value that matches no Case falls through the Select and nothing opens.
            Dim Tipo_Abono As Integer = AbonoSelected.Tipo_Abono
            Select Case Tipo_Abono
                Case VencimentoDTO.TipoAbono.Borla
                ' Three types share one branch and are told apart only by the abono code, so
                ' adding a code for one of them also changes what the other two open.
                Case VencimentoDTO.TipoAbono.Contrato_EmpregoInsercao, VencimentoDTO.TipoAbono.FGA, VencimentoDTO.TipoAbono.Diversos
                    ' Codes are matched as exact strings: the first two pairs get dedicated
                    ' dialogs, and any other code under these three types opens the full
                    ' base-salary dialog.
                    Select Case AbonoSelected.Codigo_Abono
                        Case "ND560", "ND570"   ' Fundo de Garantia de abono em atrazo
                            ' Edits the Contrato_EmpregoInsercao part of VencRubricaPrincipal, not
                            ' a separate DTO, so changes land inside the main salary record that
                            ' JVencimentoBase also receives.
                            Dim j_ContratoEmpregoInsercao As New JDiversos_Abonos
                            ' Strips the "(Anos Anteriores)" marker so the dialog shows the plain
                            ' name, e.g. "Fundo (Anos Anteriores)" becomes "Fundo " with the space
                            ' before the marker kept; a name without the marker passes through
                            ' unchanged.
                            j_ContratoEmpregoInsercao.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                            j_ContratoEmpregoInsercao.DTOVencSimples = VencRubricaPrincipal.Contrato_EmpregoInsercao
                            ' Subscribed before PopulateForm, so a change event the dialog raises
                            ' while filling also reaches AlterouDadosRubricas.
                            AddHandler j_ContratoEmpregoInsercao.AlterouDados, AddressOf Me.AlterouDadosRubricas
                            j_ContratoEmpregoInsercao.PopulateForm(True)

                            ' BloqueiaDados is called after PopulateForm and before ShowDialog, so
                            ' the dialog is already locked when it appears for a blocked
                            ' year/month.
                            If AnoMesBloqueado Then
                                j_ContratoEmpregoInsercao.BloqueiaDados()
                            End If
                            ' ShowDialog is modal, so the handler returns only after the dialog
                            ' closes; any edit has by then been reported through AlterouDados.
                            j_ContratoEmpregoInsercao.ShowDialog()
                        Case "ND160", "ND170"
                            ' Works on the Pessoal_Limpeza part of VencRubricaPrincipal and,
                            ' unlike the case above, receives no abono name and uses the
                            ' parameterless PopulateForm.
                            Dim j_PessoalLimpeza As New JPessoalLimpeza
                            j_PessoalLimpeza.DTOVencPLimpeza = VencRubricaPrincipal.Pessoal_Limpeza
                            AddHandler j_PessoalLimpeza.AlterouDados, AddressOf Me.AlterouDadosRubricas
                            j_PessoalLimpeza.PopulateForm()

                            If AnoMesBloqueado Then
                                j_PessoalLimpeza.BloqueiaDados()
                            End If
                            j_PessoalLimpeza.ShowDialog()
                        Case Else
                            ' The general base-salary dialog gets the most context: the person
                            ' key, the docente flag, the SS flag, the schedule, index and salary
                            ' figures from VencDadosFunc, and the main, parental and sickness
                            ' DTOs.
                            Dim jVencimentoBase As New JVencimentoBase
                            jVencimentoBase.PKPessoal = FK_Pessoal
                            jVencimentoBase.PDocente = PessoalDocente
                            jVencimentoBase.DescontaSS = DescontaSS

                            jVencimentoBase.PHorario = VencDadosFunc.Horario_Semanal
                            jVencimentoBase.PHorarioCompleto = VencDadosFunc.Horario_Completo
                            jVencimentoBase.PIndice = VencDadosFunc.Indice_Vencimento
                            jVencimentoBase.PVencHorario = VencDadosFunc.Vencimento_Horario
                            jVencimentoBase.PVencimentoBase = VencDadosFunc.Vencimentos_Base
                            ' The same VencRubricaPrincipal, VencParentalidade and VencDoenca
                            ' objects are handed to other dialogs in this method (JParental
                            ' further down), so edits made in either dialog reach the shared
                            ' records this control holds.
                            jVencimentoBase.DTOVencRP = VencRubricaPrincipal
                            jVencimentoBase.DTOVencParental = VencParentalidade
                            jVencimentoBase.DTOVencDoen = VencDoenca
                            ' Year and month come straight from the combo SelectedValue, so they
                            ' follow whatever period is selected on screen when the row is
                            ' double-clicked.
                            jVencimentoBase.AnoVenc = Me.cmbAno.SelectedValue
                            jVencimentoBase.mesVenc = Me.cmbMes.SelectedValue
                            ' True whenever any salary-reduction rate is recorded: a rate of 0
                            ' gives False, while 3.5 or a negative value gives True.
                            jVencimentoBase.aplicouTaxaReducao = VencDadosFunc.Taxa_ReducaoSalarial <> 0
                            ' Three separate subscriptions: ordinary rubric changes go to
                            ' AlterouDadosRubricas, and the two obligation events go to their own
                            ' RubricaPrincipal handlers, so each kind of change is refreshed by
                            ' its matching routine.
                            AddHandler jVencimentoBase.AlterouDados, AddressOf Me.AlterouDadosRubricas
                            AddHandler jVencimentoBase.AlterouDadosObrigacoes, AddressOf Me.RubricaPrincipal_AltObrigatoriasFacultativas
                            AddHandler jVencimentoBase.AlterouDadosObrigacoesR, AddressOf Me.RubricaPrincipal_AltObrigatoriasFacultativasR

                            ' Filled from the whole VencDadosFunc and VencGeral objects after the
                            ' individual properties were set, so those properties are already in
                            ' place when PopulateForm runs.
                            jVencimentoBase.PopulateForm(VencDadosFunc, VencGeral)
                            If AnoMesBloqueado Then
                                jVencimentoBase.BloqueiaDados()
                            End If
                            jVencimentoBase.ShowDialog()
                    End Select
                Case VencimentoDTO.TipoAbono.Subsidio_Refeicao ' Subsidio de refeição
                    ' The meal-allowance dialog takes year, month, person and docente flag as
                    ' PopulateForm arguments instead of as properties.
                    Dim JSubsidioRefeicao As New JSubsidioRefeicao
                    JSubsidioRefeicao.DTOVencSubRef = VencSubRefeicao
                    AddHandler JSubsidioRefeicao.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JSubsidioRefeicao.PopulateForm(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, FK_Pessoal, PessoalDocente)
                    If AnoMesBloqueado Then JSubsidioRefeicao.BloqueiaDados()
                    JSubsidioRefeicao.ShowDialog()
                ' Both external-collaborator types open the same popup through AbrePopupSFN; no
                ' DTO or handler is set up in this method for them.
                Case VencimentoDTO.TipoAbono.ColaboradorTerceiros
                    AbrePopupSFN()
                Case VencimentoDTO.TipoAbono.Apoio_Exterior
                    AbrePopupSFN()
                Case VencimentoDTO.TipoAbono.assistencia_a_filhos
                    ' Which sickness window opens depends on the selected year, and for 2013 also
                    ' on the month, and only the Boolean passed to AbreJanelaDoenca changes: any
                    ' year before 2013 passes False and any year after passes True.
                    Select Case CInt(Me.cmbAno.SelectedValue)
                        Case Is < 2013
                            AbreJanelaDoenca(False)
                        Case 2013
                            ' Within 2013 a month value of 1, 21, 31 or 41 passes False and any
                            ' other value passes True; e.g. 2013 with month 5 gives True, 2012
                            ' with month 5 gives False.
                            Select Case CInt(Me.cmbMes.SelectedValue)
                                Case 1, 21, 31, 41
                                    AbreJanelaDoenca(False)
                                Case Else
                                    AbreJanelaDoenca(True)
                            End Select
                        Case Is > 2013
                            AbreJanelaDoenca(True)
                    End Select
                Case VencimentoDTO.TipoAbono.Horas_Extraordinarias
                    ' Overtime gets the civil year as a property and again as the last
                    ' PopulateForm argument, together with the hourly salary, full schedule, the
                    ' Angola processing type, month and person.
                    Dim JHorasExtraordinarias As New JHorasExtraordinarias
                    JHorasExtraordinarias.PDocente = PessoalDocente
                    JHorasExtraordinarias.AnoCivil = Me.cmbAno.SelectedValue
                    JHorasExtraordinarias.PHorario = VencDadosFunc.Horario_Semanal
                    JHorasExtraordinarias.PIndice = VencDadosFunc.Indice_Vencimento
                    JHorasExtraordinarias.DTOVencHoras = VencHorasExtra
                    AddHandler JHorasExtraordinarias.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JHorasExtraordinarias.PopulateForm(VencDadosFunc.Vencimento_Horario, VencDadosFunc.Horario_Completo, VencDadosFunc._TipoProcessamentoAngola, Me.cmbMes.SelectedValue, FK_Pessoal, Me.cmbAno.SelectedValue)
                    If AnoMesBloqueado Then JHorasExtraordinarias.BloqueiaDados()
                    JHorasExtraordinarias.ShowDialog()
                Case VencimentoDTO.TipoAbono.Falhas
                    ' Angola schools get their own dialog class for this allowance; both branches
                    ' edit the same VencAbonosFalhas DTO and report through the same handler.
                    If UserHelper.EscolaPortuguesaAngola Then
                        Dim JAbonoFalhasAngola As New JAbonoFalhasAngola
                        JAbonoFalhasAngola.anoVenc = Me.cmbAno.SelectedValue
                        JAbonoFalhasAngola.DTOVencFalhas = VencAbonosFalhas
                        AddHandler JAbonoFalhasAngola.AlterouDados, AddressOf Me.AlterouDadosRubricas
                        JAbonoFalhasAngola.PopulateForm()
                        If AnoMesBloqueado Then JAbonoFalhasAngola.BloqueiaDados()
                        JAbonoFalhasAngola.ShowDialog()
                    Else
                        Dim JAbonoFalhas As New JAbonoFalhas
                        JAbonoFalhas.anoVenc = Me.cmbAno.SelectedValue
                        JAbonoFalhas.DTOVencFalhas = VencAbonosFalhas
                        AddHandler JAbonoFalhas.AlterouDados, AddressOf Me.AlterouDadosRubricas
                        JAbonoFalhas.PopulateForm()
                        If AnoMesBloqueado Then JAbonoFalhas.BloqueiaDados()
                        JAbonoFalhas.ShowDialog()
                    End If
                Case VencimentoDTO.TipoAbono.Trab_Noct
                    Dim JtrabNoct As New JTrabalhoNoct
                    ' A blank or whitespace-only field becomes 0; other text is converted with
                    ' CDbl, which follows the current culture's number format, so the dialog gets
                    ' the value as typed on screen, not the stored DTO figure.
                    JtrabNoct.vencBase = If(Trim(Me.txtVencimentoBase.Text) = "", 0, CDbl(Me.txtVencimentoBase.Text))
                    ' Same blank-to-zero rule for the full schedule, also read from the visible
                    ' text box.
                    JtrabNoct.hCompleto = If(Trim(Me.txtHorarioCompleto.Text) = "", 0, CDbl(Me.txtHorarioCompleto.Text))
                    JtrabNoct.DTOVencTNoct = VencTrabalhoNoct
                    AddHandler JtrabNoct.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JtrabNoct.PopulateForm()
                    If AnoMesBloqueado Then JtrabNoct.BloqueiaDados()
                    JtrabNoct.ShowDialog()
                Case VencimentoDTO.TipoAbono.Indemnizacao_Funcoes
                    Dim JIndemnCessFuncoes As New JIndemnizacaoPorCessacaoFuncoes
                    JIndemnCessFuncoes.PVencBase = VencDadosFunc.Vencimento_Horario
                    JIndemnCessFuncoes.DTOVencCessacao = VencCessFuncoes
                    ' The only dialog here wired to AlterouDadosRubricasCessacao instead of
                    ' AlterouDadosRubricas, so its changes refresh through that separate routine.
                    AddHandler JIndemnCessFuncoes.AlterouDados, AddressOf Me.AlterouDadosRubricasCessacao
                    JIndemnCessFuncoes.PopulateForm(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue)
                    If AnoMesBloqueado Then JIndemnCessFuncoes.BloqueiaDados()
                    JIndemnCessFuncoes.ShowDialog()
                Case VencimentoDTO.TipoAbono.Ajuda_custo_pp
                    ' Reuses the generic JDiversos_Abonos dialog on the performance-bonus DTO;
                    ' many of the cases below differ only in which DTO they pass and in the
                    ' Boolean given to PopulateForm.
                    Dim JDiversos As New JDiversos_Abonos
                    JDiversos.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JDiversos.DTOVencSimples = VencPremioDesemp
                    AddHandler JDiversos.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    ' PopulateForm(True) is passed here and for the other-allowances, study grant,
                    ' family benefit, other pension, unemployment, Ajudas_Custo and internship
                    ' cases; the exam, residence, shift, schedule exemption, representation,
                    ' social organisation and technical collaborator cases pass False.
                    JDiversos.PopulateForm(True)
                    If AnoMesBloqueado Then JDiversos.BloqueiaDados()

                    JDiversos.ShowDialog()
                ' Abono_Eventual and Outros_Abonos share VencOutrosAbonos, so an edit opened from
                ' either row changes the same record.
                Case VencimentoDTO.TipoAbono.Abono_Eventual, VencimentoDTO.TipoAbono.Outros_Abonos
                    Dim JDiversos As New JDiversos_Abonos
                    JDiversos.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JDiversos.DTOVencSimples = VencOutrosAbonos
                    AddHandler JDiversos.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JDiversos.PopulateForm(True)
                    If AnoMesBloqueado Then JDiversos.BloqueiaDados()

                    JDiversos.ShowDialog()
                Case VencimentoDTO.TipoAbono.SubsidioFamiliar
                    Dim JSubsidioFamiliar As New JSubsidioFamiliar_Abonos
                    JSubsidioFamiliar.DTOVencSubF = VencSubFamiliar
                    AddHandler JSubsidioFamiliar.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    ' Family allowance receives the selected year and month as PopulateForm
                    ' arguments and no abono name.
                    JSubsidioFamiliar.PopulateForm(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue)
                    If AnoMesBloqueado Then JSubsidioFamiliar.BloqueiaDados()

                    JSubsidioFamiliar.ShowDialog()
                Case VencimentoDTO.TipoAbono.Bolsas_Estudo
                    Dim JBolsasEstudo As New JDiversos_Abonos
                    JBolsasEstudo.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JBolsasEstudo.DTOVencSimples = VencBolsaEstudo
                    AddHandler JBolsasEstudo.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JBolsasEstudo.PopulateForm(True)
                    If AnoMesBloqueado Then JBolsasEstudo.BloqueiaDados()
                    JBolsasEstudo.ShowDialog()
                Case VencimentoDTO.TipoAbono.Prestacoes_Familiares
                    Dim JPResta As New JDiversos_Abonos
                    JPResta.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JPResta.DTOVencSimples = VencPrestFamiliares
                    AddHandler JPResta.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JPResta.PopulateForm(True)
                    If AnoMesBloqueado Then JPResta.BloqueiaDados()
                    JPResta.ShowDialog()
                Case VencimentoDTO.TipoAbono.Outras_Pensoes
                    Dim JOPensoes As New JDiversos_Abonos
                    JOPensoes.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JOPensoes.DTOVencSimples = VencOutrasPensoes
                    AddHandler JOPensoes.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JOPensoes.PopulateForm(True)
                    If AnoMesBloqueado Then JOPensoes.BloqueiaDados()
                    JOPensoes.ShowDialog()
                Case VencimentoDTO.TipoAbono.dias_ferias_vencimento
                    ' The parental dialog is given both the abono list and the DGAbonos grid
                    ' itself besides the DTOs, so it can reach the grid rows directly and not only
                    ' through AlterouDados.
                    Dim JParental As New JParentalidade
                    JParental.AnoVencimento = cmbAno.SelectedValue
                    JParental.MesVencimento = cmbMes.SelectedValue
                    JParental.PKPessoal = FK_Pessoal
                    JParental.DTO_VencDoenca = VencDoenca
                    JParental.PVencBase = VencDadosFunc.Vencimento_Horario
                    JParental.PHorario = VencDadosFunc.Horario_Semanal
                    JParental.DTOVencParent = VencParentalidade
                    JParental.DTO_VencBase = VencRubricaPrincipal
                    JParental.LAbonos = VencAbonos
                    JParental.DG_Abonos = DGAbonos
                    AddHandler JParental.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    ' The source of funding selected in cmbFF is read at this moment and passed
                    ' with VencDadosFunc and the docente flag.
                    JParental.PopulateForm(VencDadosFunc, PessoalDocente, Me.cmbFF.SelectedValue)
                    If AnoMesBloqueado Then JParental.BloqueiaDados()
                    JParental.ShowDialog()
                Case VencimentoDTO.TipoAbono.Gratificacoes
                    ' The integer codes listed are passed as Lista_TipoGratifSupl to choose which
                    ' gratification/supplement kinds the shared dialog works with; code 3 also
                    ' appears in the Suplementos list, so it is offered under both rows.
                    Dim to_grat As New List(Of Integer)
                    to_grat.Add(2)
                    to_grat.Add(3)
                    to_grat.Add(4)
                    to_grat.Add(5)
                    to_grat.Add(8)
                    Dim jGrat As New JGratificacoesSuplementos
                    jGrat.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    jGrat.Lista_TipoGratifSupl = to_grat
                    jGrat.DTOVencGratifSupl = VencGratif
                    AddHandler jGrat.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    ' The fifth argument is False here and True only in the
                    ' Abono_Apoio_Extraordinario case; the sixth is True in every
                    ' JGratificacoesSuplementos call.
                    jGrat.PopulateForm(VencGeral, Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, PessoalDocente, False, True)
                    If AnoMesBloqueado Then jGrat.BloqueiaDados()
                    jGrat.ShowDialog()
                Case VencimentoDTO.TipoAbono.Suplementos
                    ' Suplementos uses the same dialog class as Gratificacoes with its own code
                    ' list and the VencSuplementos DTO, so the two rows edit separate records.
                    Dim to_sup As New List(Of Integer)
                    to_sup.Add(1)
                    to_sup.Add(3)
                    to_sup.Add(6)
                    to_sup.Add(7)
                    to_sup.Add(9)
                    Dim jSupl As New JGratificacoesSuplementos
                    jSupl.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    jSupl.Lista_TipoGratifSupl = to_sup
                    jSupl.DTOVencGratifSupl = VencSuplementos
                    AddHandler jSupl.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    jSupl.PopulateForm(VencGeral, Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, PessoalDocente, False, True)
                    If AnoMesBloqueado Then jSupl.BloqueiaDados()
                    jSupl.ShowDialog()
                Case VencimentoDTO.TipoAbono.AcidentesTrabalho
                    ' The work-accident dialog has its own class taking the full VencDadosFunc,
                    ' year, month and docente flag, though it writes into a simple-type DTO like
                    ' the generic ones.
                    Dim JAcidentes As New JAbonoAcidTrabalho
                    JAcidentes.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAcidentes.DTOVencSimples = VencAcidentes
                    AddHandler JAcidentes.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JAcidentes.PopulateForm(VencDadosFunc, Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, PessoalDocente)
                    If AnoMesBloqueado Then JAcidentes.BloqueiaDados()
                    JAcidentes.ShowDialog()
                Case VencimentoDTO.TipoAbono.Subsidio_Desemprego 'Subsidio de Desemprego"
                    Dim JSubsidioDesempr As New JDiversos_Abonos
                    JSubsidioDesempr.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JSubsidioDesempr.DTOVencSimples = VencSubsidioDesemprego
                    AddHandler JSubsidioDesempr.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JSubsidioDesempr.PopulateForm(True)
                    If AnoMesBloqueado Then JSubsidioDesempr.BloqueiaDados()
                    JSubsidioDesempr.ShowDialog()

                Case VencimentoDTO.TipoAbono.Ajudas_Custo
                    Dim JAjudasCusto As New JDiversos_Abonos
                    JAjudasCusto.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAjudasCusto.DTOVencSimples = VencAjudasCusto
                    AddHandler JAjudasCusto.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JAjudasCusto.PopulateForm(True)
                    If AnoMesBloqueado Then JAjudasCusto.BloqueiaDados()
                    JAjudasCusto.ShowDialog()
                Case VencimentoDTO.TipoAbono.Ajudas_Custo_Exame
                    Dim JAjudasCustoExam As New JDiversos_Abonos
                    JAjudasCustoExam.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAjudasCustoExam.DTOVencSimples = VencAjudasCustoExames
                    AddHandler JAjudasCustoExam.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    ' PopulateForm(False) is used from here down to ColaboradorTecnico, against
                    ' True in the earlier generic-dialog cases.
                    JAjudasCustoExam.PopulateForm(False)
                    If AnoMesBloqueado Then JAjudasCustoExam.BloqueiaDados()
                    JAjudasCustoExam.ShowDialog()
                Case VencimentoDTO.TipoAbono.Subsidio_Residencia
                    Dim JAjudasCustoResid As New JDiversos_Abonos
                    JAjudasCustoResid.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAjudasCustoResid.DTOVencSimples = VencSubResidencia
                    AddHandler JAjudasCustoResid.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JAjudasCustoResid.PopulateForm(False)
                    If AnoMesBloqueado Then JAjudasCustoResid.BloqueiaDados()
                    JAjudasCustoResid.ShowDialog()
                Case VencimentoDTO.TipoAbono.Subsidio_Turno
                    Dim JAjudasCustoTurno As New JDiversos_Abonos
                    JAjudasCustoTurno.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAjudasCustoTurno.DTOVencSimples = VencSubTurno
                    AddHandler JAjudasCustoTurno.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JAjudasCustoTurno.PopulateForm(False)
                    If AnoMesBloqueado Then JAjudasCustoTurno.BloqueiaDados()
                    JAjudasCustoTurno.ShowDialog()
                Case VencimentoDTO.TipoAbono.Isencao_Horario
                    Dim JAjudasCustoIsencao As New JDiversos_Abonos
                    JAjudasCustoIsencao.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAjudasCustoIsencao.DTOVencSimples = VencIsencaoHor
                    AddHandler JAjudasCustoIsencao.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JAjudasCustoIsencao.PopulateForm(False)
                    If AnoMesBloqueado Then JAjudasCustoIsencao.BloqueiaDados()
                    JAjudasCustoIsencao.ShowDialog()
                Case VencimentoDTO.TipoAbono.Representacao
                    Dim JAjudasCustoRepresent As New JDiversos_Abonos
                    JAjudasCustoRepresent.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JAjudasCustoRepresent.DTOVencSimples = VencRepresentacao
                    AddHandler JAjudasCustoRepresent.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JAjudasCustoRepresent.PopulateForm(False)
                    If AnoMesBloqueado Then JAjudasCustoRepresent.BloqueiaDados()
                    JAjudasCustoRepresent.ShowDialog()
                Case VencimentoDTO.TipoAbono.OrganizacoesSociais
                    Dim JOrgSocial As New JDiversos_Abonos
                    JOrgSocial.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JOrgSocial.DTOVencSimples = VencOrgSocial
                    AddHandler JOrgSocial.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JOrgSocial.PopulateForm(False)
                    If AnoMesBloqueado Then JOrgSocial.BloqueiaDados()
                    JOrgSocial.ShowDialog()
                Case VencimentoDTO.TipoAbono.ColaboradorTecnico
                    ' The variable name is reused from the case above, but each Case block has its
                    ' own scope and this one edits VencColaborTecn.
                    Dim JOrgSocial As New JDiversos_Abonos
                    JOrgSocial.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JOrgSocial.DTOVencSimples = VencColaborTecn
                    AddHandler JOrgSocial.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JOrgSocial.PopulateForm(False)
                    If AnoMesBloqueado Then JOrgSocial.BloqueiaDados()
                    JOrgSocial.ShowDialog()
                Case VencimentoDTO.TipoAbono.Abono_Apoio_Extraordinario
                    ' Six codes select the extraordinary-support kinds for the shared dialog, and
                    ' this is the only call that passes True as the fifth PopulateForm argument.
                    Dim to_sup As New List(Of Integer)
                    to_sup.Add(10)
                    to_sup.Add(11)
                    to_sup.Add(12)
                    to_sup.Add(14)
                    to_sup.Add(15)
                    to_sup.Add(16)
                    Dim jSupl As New JGratificacoesSuplementos
                    jSupl.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    jSupl.Lista_TipoGratifSupl = to_sup
                    jSupl.DTOVencGratifSupl = VencApoioExtraord
                    AddHandler jSupl.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    jSupl.PopulateForm(VencGeral, Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, PessoalDocente, True, True)
                    If AnoMesBloqueado Then jSupl.BloqueiaDados()
                    jSupl.ShowDialog()
                Case VencimentoDTO.TipoAbono.Acrescimo_Remuneratorio
                    Dim to_sup As New List(Of Integer)
                    ' A single code restricts the dialog to one kind, so the remuneration-increase
                    ' row edits only VencAcrescRemun entries of that kind.
                    to_sup.Add(13)
                    Dim jGrat As New JGratificacoesSuplementos
                    jGrat.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    jGrat.Lista_TipoGratifSupl = to_sup
                    jGrat.DTOVencGratifSupl = VencAcrescRemun
                    AddHandler jGrat.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    jGrat.PopulateForm(VencGeral, Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, PessoalDocente, False, True)
                    If AnoMesBloqueado Then jGrat.BloqueiaDados()
                    jGrat.ShowDialog()
                Case VencimentoDTO.TipoAbono.Generico
                    ' Angola schools use a dialog class that takes the docente flag in
                    ' PopulateForm; the other class takes only the Boolean.
                    If UserHelper.EscolaPortuguesaAngola Then
                        Dim JAbonosGenericos As New JAbonosGenericosCFaltas
                        JAbonosGenericos.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                        ' Both branches read the entry stored under key "46" of
                        ' VencAbonosGenericos, so the generic row always edits that single entry
                        ' regardless of its name.
                        JAbonosGenericos.DTOVenc = VencAbonosGenericos.Item("46") 'Abonos Genéricos 
                        AddHandler JAbonosGenericos.AlterouDados, AddressOf Me.AlterouDadosRubricas
                        JAbonosGenericos.PopulateForm(False, PessoalDocente)
                        If AnoMesBloqueado Then JAbonosGenericos.BloqueiaDados()
                        JAbonosGenericos.ShowDialog()
                    Else
                        Dim JAbonosGenericos As New JAbonosGenericos
                        JAbonosGenericos.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                        JAbonosGenericos.DTOVenc = VencAbonosGenericos.Item("46") 'Abonos Genéricos 
                        AddHandler JAbonosGenericos.AlterouDados, AddressOf Me.AlterouDadosRubricas
                        JAbonosGenericos.PopulateForm(False)
                        If AnoMesBloqueado Then JAbonosGenericos.BloqueiaDados()
                        JAbonosGenericos.ShowDialog()
                    End If
                Case VencimentoDTO.TipoAbono.Bolsas_Estagio
                    ' Internship grants use the generic dialog with PopulateForm(True), like study
                    ' grants, but on their own VencBolsaEstagio DTO.
                    Dim JBolsasEstagio As New JDiversos_Abonos
                    JBolsasEstagio.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    JBolsasEstagio.DTOVencSimples = VencBolsaEstagio
                    AddHandler JBolsasEstagio.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    JBolsasEstagio.PopulateForm(True)
                    If AnoMesBloqueado Then JBolsasEstagio.BloqueiaDados()
                    JBolsasEstagio.ShowDialog()
                Case VencimentoDTO.TipoAbono.AcrescimoProfOrientador
                    Dim to_sup As New List(Of Integer)
                    ' One code limits the dialog to the supervising-teacher increase kind, saved
                    ' in VencAcrescRemunProfOrient apart from the general increase above.
                    to_sup.Add(17)
                    Dim jGrat As New JGratificacoesSuplementos
                    jGrat.Nome_Abono = Replace(AbonoSelected.Nome_Abono, "(Anos Anteriores)", "")
                    jGrat.Lista_TipoGratifSupl = to_sup
                    jGrat.DTOVencGratifSupl = VencAcrescRemunProfOrient
                    AddHandler jGrat.AlterouDados, AddressOf Me.AlterouDadosRubricas
                    jGrat.PopulateForm(VencGeral, Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, PessoalDocente, False, True)
                    If AnoMesBloqueado Then jGrat.BloqueiaDados()
                    jGrat.ShowDialog()
            End Select
        End If
    End Sub

End Class
