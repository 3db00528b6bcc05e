' Handles the September 2014 retroactive adjustments on the salary tab and a travel-allowance
' recalculation export. The recalculation button starts a progress-bar task that fills a shared
' DataTable. A completion callback then shows either the errors collected in a shared string or
' downloads the table as Excel, so it relies on both fields having been reset and set by the
' earlier steps. MandouAplicarRetroativosSetembro2014 pushes each non-zero total into its rubric
' object, selects the matching grid row and re-runs the rubric recalculation. It then recomputes
' deductions and reports the rubrics it could not adjust.
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALPESSOAL
Imports InovarMais.Core
Imports InovarMais.Core.Csv
Imports InovarMais.Core.Util
Imports InovarMais.Core.Web.Shared
Imports InovarMais.Utilizadores
Imports InovarServices.GLOBAL_.UtilService
Imports Telerik.Reporting
Imports System.Data
Imports InovarServices.DALDTOs

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Parameterless signatures for notifications that a salary record was deleted or saved.
    ''' </summary>
    Public Delegate Sub ApagouVencimentoEventHandler()
    Public Delegate Sub GravouVencimentoEventHandler()

    ''' <summary>
    ''' Restyles the September button orange with white text on every call as a side effect. It then
    ''' returns True only when the selected year is 2024, the selected month is 12 and the user is
    ''' of the base program type.
    ''' </summary>
    Private Function CheckMostraBotaoSetembro2014() As Boolean
        btSetembro.BackColor = Color.Orange
        btSetembro.ForeColor = Color.White

        If CInt(cmbAno.SelectedValue) = 2024 AndAlso CInt(cmbMes.SelectedValue) = 12 AndAlso UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the September 2014 retroactive DTOs for the current employee. It fetches the
    ''' employee's 2014 salaries for the filter list {9, 29}, asks the service for a retroactive
    ''' record for each salary, and keeps only the results that are not Nothing.
    ''' </summary>
    Private Function GetDTOVencimentosSet2014() As List(Of InovarServices.Pessoal.DTOPessoalAuxiliosVencimentoSet2014)
        Me.Cursor = Cursors.WaitCursor

        Dim ServiceAuxilios As New InovarServices.Pessoal.AuxiliosService

        Dim DalPessoal As New InovarDal.DALPESSOAL.Pessoal(FK_Pessoal)

        Dim VencimentosDoFuncionario = ServiceAuxilios.GetVencimentosFuncionario(FK_Pessoal, 2014, {9, 29}.ToList())

        Dim ListaVencRetroativosSet2014 As New List(Of InovarServices.Pessoal.DTOPessoalAuxiliosVencimentoSet2014)
        For i As Integer = 0 To VencimentosDoFuncionario.Count - 1
            ' The leading 1, the employee's process number from the personnel DAL and the
            ' year/month pair 2014, 9 are the same on every iteration; only the salary item
            ' changes.
            Dim VencRetroativoSet2014 = ServiceAuxilios.GetVencimentoSetembro2014_Retroativos(1, FK_Pessoal, DalPessoal.Numproc, VencimentosDoFuncionario(i), 2014, 9)

            ' A salary with no retroactive record adds nothing, so the result can be shorter than
            ' the salary list or empty.
            If VencRetroativoSet2014 IsNot Nothing Then
                ListaVencRetroativosSet2014.Add(VencRetroativoSet2014)
            End If

        Next
        Me.Cursor = Cursors.Default

        Return ListaVencRetroativosSet2014
    End Function

    ''' <summary>
    ''' Resets the shared error text and result table first, so the completion callback does not
    ''' read data from a previous run. The progress-bar key joins a fixed task name with the user's
    ''' IP. Terminou registers AbreRecalculoDeslocacao to run when the task ends.
    ''' </summary>
    Private Sub btSetembro_Click(sender As Object, e As EventArgs) Handles btSetembro.Click
        _ErroBarraProgresso = ""

        _DTRecalculoReslocacao = New DataTable

        PBar = New TaskBarEx.FrmProgressBar("DESLOC_2024_12" & UserHelper.LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo Deslocações")
        PBar.Terminou(AddressOf AbreRecalculoDeslocacao)

        ' Exceptions raised by RunTask itself are stored in the shared error string that
        ' AbreRecalculoDeslocacao checks before exporting.
        Try
            PBar.RunTask(AddressOf RecalculaDeslocacao)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    ''' <summary>
    ''' Runs as the progress-bar task. A ProgressReporter forwards the service's progress and
    ''' min/max updates to PBar, and the service's result for year 2024, month 12 replaces the
    ''' shared table.
    ''' </summary>
    Private Sub RecalculaDeslocacao()
        _ErroBarraProgresso = ""

        Dim ProgressReporter = New InovarMais.Core.Shared.ProgressReporter()
        ProgressReporter.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        ProgressReporter.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)


        Dim sv = New InovarServices.Pessoal.AuxiliosServiceNew
        _DTRecalculoReslocacao = sv.GetVencimentosComApoioDeslocacao_Recalculo(2024, 12, ProgressReporter, False)
    End Sub

    ''' <summary>
    ''' Completion callback. The error check comes first because a failed task can leave behind the
    ''' empty table the click handler created. Non-blank error text opens the error popup instead of
    ''' the export, and an empty table only shows a warning.
    ''' </summary>
    Private Sub AbreRecalculoDeslocacao()
        If Not Trim(_ErroBarraProgresso) = "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")

            Exit Sub
        End If

        If _DTRecalculoReslocacao.Rows.Count = 0 Then
            MyMsg.W("Não existem vencimentos com este apoio.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        SendFile(_DTRecalculoReslocacao.ExportToNewByteArrayExcel, "Recalculo_Deslocacoes.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each of the five totals is applied on its own and only when non-zero; a zero total leaves
    ''' its rubric untouched and is not reported. A rubric that cannot take its amount is reverted
    ''' or skipped and its label goes into ListaRubricasSemAjuste, shown in one message at the end.
    ''' _AplicouRetroativoSetembro2014 is set before any work, so it is True even when nothing
    ''' changes.
    ''' </summary>
    Private Sub MandouAplicarRetroativosSetembro2014(TotalVencimento As Double, TotalDoenca As Double, TotalSFN As Double, TotalSuplementos As Double,
                                                     TotalGratificacoes As Double)

        Me.Cursor = Cursors.WaitCursor
        _AplicouRetroativoSetembro2014 = True

        Dim ListaRubricasSemAjuste = New List(Of String)

        If Not TotalVencimento = 0 Then

            ' Only the month-9 retroactive row is adjusted; without such a row the salary total is
            ' ignored and is not listed as unadjusted.
            Dim Retroativo = VencRubricaPrincipal.Tabela_Retroactivos.Find(Function(x) x.Mes_Retroactivo = 9)

            If Retroativo IsNot Nothing Then
                ' The row is filled with 18 days and the total before the check below, which is
                ' why the rejection branch must reset both fields.
                Retroativo.Previsto_Dias = 18
                Retroativo.Previsto_Total = TotalVencimento

                Dim ValorMensalRetroativo As Double = 0
                Dim IrsADescontar As Double = 0

                ' The month's retroactive is the sum of the planned total, the monthly and daily
                ' values and the schedule-change total, e.g. 100 + 20 + 5 + 0 = 125.
                ValorMensalRetroativo = Arredonda(Retroativo.Previsto_Total + Retroativo.Valor_Meses + Retroativo.Valor_Dias + Retroativo.Total_AlteracaoHorario, 2)

                ' If the retroactive would drive the amount to process below zero, the row is
                ' reverted and Vencimento is reported. For example, 125 against Valor_Processar of
                ' -200 gives -75 and is rejected.
                If ValorMensalRetroativo + VencRubricaPrincipal.Valor_Processar < 0 Then
                    ListaRubricasSemAjuste.Add(" » Vencimento")
                    Retroativo.Previsto_Dias = 0
                    Retroativo.Previsto_Total = 0
                Else
                    ' The IRS rate is looked up for 2014 on the month's salary plus the
                    ' retroactive. The tax is that base times the rate, rounded to whole units,
                    ' e.g. (1000 + 125) × 0.12 = 135.
                    Dim TaxaIrs = ServicoUtilVenc.DaTaxaIRSFuncionario(FK_Pessoal, False, 2014, Arredonda(Retroativo.Vencimento_Mes + ValorMensalRetroativo, 2))

                    IrsADescontar = Arredonda((Retroativo.Vencimento_Mes + ValorMensalRetroativo) * TaxaIrs, 0)

                    Retroativo.Total_RetroactivoMes = Arredonda(ValorMensalRetroativo, 2)

                    ' IRS fields are set only when both the retroactive and the month's salary are
                    ' non-zero. Otherwise they are zeroed, so no difference is added to the totals
                    ' below. IRS_Diferenca is what remains to withhold beyond what was already
                    ' discounted.
                    If (ValorMensalRetroativo <> 0 And Retroativo.Vencimento_Mes <> 0) Then
                        Retroativo.IRS_ADescontar = IrsADescontar
                        Retroativo.IRS_Diferenca = Arredonda(IrsADescontar - Retroativo.IRS_Descontado, 0)
                    Else
                        Retroativo.IRS_ADescontar = 0
                        Retroativo.IRS_Diferenca = 0
                    End If

                    Dim TotalRetroativos As Double = 0
                    Dim TotalIrsDiferenca As Double = 0

                    ' The totals are rebuilt from every retroactive row, not only month 9, so
                    ' other months' values stay included.
                    For Each Ret In VencRubricaPrincipal.Tabela_Retroactivos
                        TotalRetroativos += Ret.Total_RetroactivoMes
                        TotalIrsDiferenca += Ret.IRS_Diferenca
                    Next

                    VencRubricaPrincipal.Total_Retroactivos = Arredonda(TotalRetroativos, 2)
                    VencRubricaPrincipal.Total_DiferencaIRS = Arredonda(TotalIrsDiferenca, 2)

                    Dim TotalVenc As Double = Arredonda(VencRubricaPrincipal.Valor_Processar + VencRubricaPrincipal.Total_Retroactivos, 2)

                    Dim TotalRetroativoAnosAnteriores As Double = Arredonda(VencRubricaPrincipal.Total_AnosAnteriores, 2)
                    ' Only a positive previous-years total counts as present; zero or negative
                    ' gives False.
                    Dim TotalAnosRetroativosDiferente0 As Boolean = TotalRetroativoAnosAnteriores > 0

                    ' The first row whose abono code is in this list becomes the current cell
                    ' before AlterouDadosRubricas is called with the new total. If no row matches,
                    ' the current cell stays where it was.
                    For Each row As DataGridViewRow In DGAbonos.Rows
                        Dim x As DTOVencimentoAbono = row.Tag

                        If {"D10", "D30", "D50", "D70", "ND10", "ND50", "ND100", "ND120", "ND160"}.Contains(x.Codigo_Abono) Then
                            DGAbonos.CurrentCell = DGAbonos.Rows(row.Index).Cells(dgtRubrica.Name)

                            Exit For
                        End If
                    Next

                    AlterouDadosRubricas(TotalVenc, TotalAnosRetroativosDiferente0, TotalRetroativoAnosAnteriores, 0, 0)
                End If

            End If

        End If

        If Not TotalDoenca = 0 Then

            ' Sickness retroactives require a non-zero D190 or ND260 abono; without one the rubric
            ' is reported as not adjusted. The 18 days and the total are written first and
            ' reverted if the resulting current total is negative.
            If VencAbonos.Exists(Function(x) {"D190", "ND260"}.Contains(x.Codigo_Abono) AndAlso Not x.Valor_Abono = 0) Then
                VencDoenca._DiasRetroativoAno = 18
                VencDoenca._TotalRetroativoAno = TotalDoenca

                ' Current sickness total = total + retroactive − loss + recovery; e.g. 300 + 50 −
                ' 400 + 0 = −50 triggers the revert below.
                Dim TotalDoenca_Atual As Double = Arredonda(VencDoenca.Total_Doenca + VencDoenca._TotalRetroativoAno - VencDoenca.PerdaVenc_Total + VencDoenca.RecupVenc_Total, 2)
                Dim TotalRetroativoAnosAnteriores As Double = Arredonda(VencDoenca.Total_DoencaR - VencDoenca.PerdaVenc_TotalR + VencDoenca.RecupVenc_TotalR, 2)
                Dim TotalAnosRetroativosDiferente0 As Boolean = TotalRetroativoAnosAnteriores > 0

                If TotalDoenca_Atual < 0 Then
                    ListaRubricasSemAjuste.Add(" » Doença")
                    VencDoenca._DiasRetroativoAno = 0
                    VencDoenca._TotalRetroativoAno = 0
                Else
                    For Each row As DataGridViewRow In DGAbonos.Rows
                        Dim x As DTOVencimentoAbono = row.Tag

                        If x.Codigo_Abono = "D190" Or x.Codigo_Abono = "ND260" Then
                            DGAbonos.CurrentCell = DGAbonos.Rows(row.Index).Cells(dgtRubrica.Name)

                            Exit For
                        End If
                    Next

                    AlterouDadosRubricas(TotalDoenca_Atual, TotalAnosRetroativosDiferente0, TotalRetroativoAnosAnteriores, 0, 0)
                End If
            Else
                ListaRubricasSemAjuste.Add(" » Doença")
            End If
        End If

        If Not TotalSFN = 0 Then

            ' The Christmas subsidy accepts any of four codes and has no negative check or grid
            ' selection. Its update goes through SFN_AlterouDadosNatal with the current total and
            ' the previous-years total.
            If VencAbonos.Exists(Function(x) {"D620", "D170", "ND720", "ND210"}.Contains(x.Codigo_Abono) AndAlso Not x.Valor_Abono = 0) Then
                VencSFN.Dias_RN = 18
                VencSFN.Total_RN = TotalSFN

                Dim Total_AtualSFN As Double = Arredonda(VencSFN.Total_N + VencSFN.Total_RN, 2)
                Dim TotalRetroativoAnosAnteriores As Double = Arredonda(VencSFN.Total_RAntN, 2)
                Dim TotalAnosRetroativosDiferente0 As Boolean = TotalRetroativoAnosAnteriores > 0

                SFN_AlterouDadosNatal(Total_AtualSFN, TotalAnosRetroativosDiferente0, TotalRetroativoAnosAnteriores)
            Else
                ListaRubricasSemAjuste.Add(" » Subsídio de Natal")
            End If
        End If

        If Not TotalSuplementos = 0 Then

            ' Supplements here and gratuities (D110) below write the total into Valor_Fixo and
            ' pass the previous-years fixed value unrounded. There is no negative check, so any
            ' non-zero total is applied once the code exists.
            If VencAbonos.Exists(Function(x) {"D130"}.Contains(x.Codigo_Abono) AndAlso Not x.Valor_Abono = 0) Then
                VencSuplementos.Valor_Fixo = TotalSuplementos

                Dim TotalSup_Atual As Double = Arredonda(VencSuplementos.Valor_Abono + VencSuplementos.Valor_Fixo, 2)
                Dim TotalRetroativoAnosAnteriores As Double = VencSuplementos.Valor_FixoR
                Dim TotalAnosRetroativosDiferente0 As Boolean = TotalRetroativoAnosAnteriores > 0

                For Each row As DataGridViewRow In DGAbonos.Rows
                    Dim x As DTOVencimentoAbono = row.Tag

                    If x.Codigo_Abono = "D130" Then
                        DGAbonos.CurrentCell = DGAbonos.Rows(row.Index).Cells(dgtRubrica.Name)

                        Exit For
                    End If
                Next

                AlterouDadosRubricas(TotalSup_Atual, TotalAnosRetroativosDiferente0, TotalRetroativoAnosAnteriores, 0, 0)

            Else
                ListaRubricasSemAjuste.Add(" » Suplementos")
            End If
        End If

        If Not TotalGratificacoes = 0 Then

            If VencAbonos.Exists(Function(x) {"D110"}.Contains(x.Codigo_Abono) AndAlso Not x.Valor_Abono = 0) Then
                VencGratif.Valor_Fixo = TotalGratificacoes

                Dim TotalGratificacoes_Atual As Double = Arredonda(VencGratif.Valor_Abono + VencGratif.Valor_Fixo, 2)
                Dim TotalRetroativoAnosAnteriores As Double = VencGratif.Valor_FixoR
                Dim TotalAnosRetroativosDiferente0 As Boolean = TotalRetroativoAnosAnteriores > 0

                For Each row As DataGridViewRow In DGAbonos.Rows
                    Dim x As DTOVencimentoAbono = row.Tag

                    If x.Codigo_Abono = "D110" Then
                        DGAbonos.CurrentCell = DGAbonos.Rows(row.Index).Cells(dgtRubrica.Name)

                        Exit For
                    End If
                Next

                AlterouDadosRubricas(TotalGratificacoes_Atual, TotalAnosRetroativosDiferente0, TotalRetroativoAnosAnteriores, 0, 0)
            Else
                ListaRubricasSemAjuste.Add(" » Gratificações")
            End If
        End If

        ' After applying, the button switches to white with RGB(36, 152, 181) text, replacing the
        ' orange style set by CheckMostraBotaoSetembro2014.
        btSetembro.BackColor = Color.White
        btSetembro.ForeColor = Color.FromArgb(36, 152, 181)

        Me.Cursor = Cursors.Default
        ' Deductions are recomputed once, after all rubrics, so they reflect every retroactive
        ' applied above.
        RecalculaDescontos()

        ' Rubrics that were skipped or reverted are listed one per line under a single heading.
        If ListaRubricasSemAjuste.Count > 0 Then
            Dim msgNaoPossivelAlterar = "Não foi possivel efetuar alterações na(s) seguinte(s) rubrica(s) : " & vbCrLf & vbCrLf

            Utils.MostraMessageBox("Auxilio", msgNaoPossivelAlterar & String.Join(vbCrLf, ListaRubricasSemAjuste))
        End If
    End Sub

    ''' <summary>
    ''' Makes the save button the dirty-state warning target and registers this tab's controls, so
    ''' edits flag unsaved changes.
    ''' </summary>
    Private Sub TabVencimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.dirtyWarning.SetWarningControl(Me.btnGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    ''' <summary>
    ''' Shows the alert icon's tooltip text as a warning box, so the message can be read by clicking
    ''' as well as by hovering.
    ''' </summary>
    Private Sub pictAlerta_Click(sender As Object, e As EventArgs) Handles pictAlerta.Click
        MyMsg.W(ToolTip1.GetToolTip(pictAlerta))
    End Sub

    ''' <summary>
    ''' Opens the monthly notes list as a modal dialog, filtered to the "Abonos" category and this
    ''' employee only, with the state filter set to all notes.
    ''' </summary>
    Private Sub btNotasMensais_Click(sender As Object, e As EventArgs) Handles btNotasMensais.Click
        Dim frm As New JListarNotasMensais
        Dim dados As New InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados("Abonos", {FK_Pessoal}.ToList(), Nothing)
        dados.Estado = InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados.EstadoAtual.Todas
        frm.PopulateForm(dados)
        frm.ShowDialog()
    End Sub


End Class
