' Runs payroll recalculations from a user control, each behind a TaskBarEx progress form, and
' shows the results in dialog forms. Each action follows the same chain: an Abre* method resets
' _ErroBarraProgresso and creates PBar with a key ending in _LogUtilizadorIP. It hands a result
' handler to Terminou and then starts a worker through RunTask. The worker fills a list field that
' the handler reads. The handler shows the error popup if _ErroBarraProgresso holds text,
' otherwise it opens the result form. PBar, the error text and the list fields are shared class
' state used across these steps.
Imports System.Web
Imports TaskBarEx
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL

Partial Public Class MenuAuxilios
    Inherits InovarMais.Core.Web.UserControlBase

    Private Sub AbreProgress_RecalculoCGA()

        ' Cleared first so that an error left from an earlier run does not stop this run's results
        ' form from opening.
        _ErroBarraProgresso = ""

        PBar = New TaskBarEx.FrmProgressBar("RECALCCGA_" & _LogUtilizadorIP, True)

        PBar.SetTitle("Recalcular CGA")
        ' The handler is registered before RunTask starts the worker.
        PBar.Terminou(AddressOf AbreJanela_RecalcCGA)

        Try
            ' Exceptions thrown by RunTask itself are stored as text for AbreJanela_RecalcCGA to
            ' show, not rethrown.
            PBar.RunTask(AddressOf Recalcula_CGA)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub Recalcula_CGA()

        Dim reporter As New ProgressReporter

        ' Bridges the service's progress callbacks to the shared PBar, so the service never
        ' touches the form directly.
        reporter.OnReportProgress = Sub(Xw, Yw, Zw) PBar.ReportProgress(Xw, Yw, Zw)
        reporter.OnSetMinMax = Sub(Xw, Yw) PBar.SetMinMaxProgressBar(Xw, Yw)

        ' The result is kept in _LdtoVencimentosRecalcularCGA until the handler passes it to the
        ' form. The year 2023 and month 5 are fixed here and repeated in PopulateForm.
        _LdtoVencimentosRecalcularCGA = New InovarServices.Pessoal.AuxiliosServiceNew().Recalcula_CGA(_IDEscola, 2023, 5, reporter, False, New List(Of Integer), "", "Aux.CGA_052023_V2", "")

    End Sub

    Private Sub AbreJanela_RecalcCGA()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Dim Frm As New JRecalculaVencCGA

        ' Uses the same 2023 and 5 that the worker passed to the service.
        Frm.PopulateForm(2023, 5, _LdtoVencimentosRecalcularCGA)

        Frm.ShowDialog()

    End Sub

    Private Sub btRetroSRJunho2023_Click(sender As Object, e As EventArgs) Handles btRetroSRJunho2023.Click

        ' Empties the shared list before the run; the worker then replaces it with the service's
        ' result.
        _LdtoVencimentosRecalcular.Clear()

        AbreProgressRetro_SubRefeicao_Jan_Jun2023()

    End Sub

    Private Sub AbreProgressRetro_SubRefeicao_Jan_Jun2023()

        _ErroBarraProgresso = ""

        PBar = New TaskBarEx.FrmProgressBar("RETRO_SUBREF_JAN_2026" & _LogUtilizadorIP, True)

        PBar.SetTitle("Retroativo Subsidio Refeição (Janeiro 2026)")
        PBar.Terminou(AddressOf AbreJanelaRetro_SubRefeicao_Jan_Jun_2023)

        Try
            PBar.RunTask(AddressOf Retro_SubRefeicao_Jan_Jun_2023)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub Retro_SubRefeicao_Jan_Jun_2023()

        Dim reporter As New ProgressReporter

        reporter.OnReportProgress = Sub(Xw, Yw, Zw) PBar.ReportProgress(Xw, Yw, Zw)
        reporter.OnSetMinMax = Sub(Xw, Yw) PBar.SetMinMaxProgressBar(Xw, Yw)


        ' The handler below builds its own copy of this literal and passes it to the form.
        Dim Path As String = "Aux Retro Sub Ref - Jan_2026"

        ' Called with year 2026 and the values 1 and 2.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().GetLista_RetroativoSubRefeicao(_IDEscola, 2026, 1, 2, Path, reporter)

    End Sub

    Private Sub AbreJanelaRetro_SubRefeicao_Jan_Jun_2023()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Dim Path As String = "Aux Retro Sub Ref - Jan_2026"

        Dim Frm As New JRetroativoSubRef

        ' Passes 2026 and 2 together with the list the worker filled, plus an upper-cased title.
        Frm.PopulateForm(2026, 2, _LdtoVencimentosRecalcular, UCase("Retroativo Sub. Refeição (janeiro 2026)"), Path)

        Frm.ShowDialog()

    End Sub

    Private Sub btFeriasConcedidasRetif_Click(sender As Object, e As EventArgs) Handles btFeriasConcedidasRetif.Click

        Me.Cursor = Cursors.WaitCursor
        Try

        ' Empties the previous list; the next line assigns the service's list in its place.
        _LdtoRetifFeriaTempos.Clear()

        ' The second argument is the first four characters of the school-year text taken as an
        ' integer.
        _LdtoRetifFeriaTempos = New PessoalServiceNew().GetPessoalParaRecalcTempServFerias(UserHelper.AnoCivilPrograma, CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)))

        ' Keeps only records whose _Docente is True; if none remain, the message is shown and no
        ' progress form opens.
        _LdtoRetifFeriaTempos.RemoveAll(Function(x) x._Docente = False)

        If _LdtoRetifFeriaTempos.Count > 0 Then
            AbreProgressFeriasRetifTempos()
        Else
            ' Reset before the message box so the wait cursor does not stay up while it shows;
            ' Finally resets it again.
            Me.Cursor = Cursors.Default
            MyMsg.W("Não existem registos para verificar." & vbNewLine & _
                    "Só são analisados registos que ainda não tenham data de termo (no registo biográfico) e que ainda não tenham sido sujeitos a correção atravês do auxílio.")
        End If
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub AbreProgressFeriasRetifTempos()

        _ErroBarraProgresso = ""

        PBar = New TaskBarEx.FrmProgressBar("RecalTemServFeriasRet" & _LogUtilizadorIP, True)

        PBar.SetTitle("RECALCULAR FÉRIAS CONCEDIDAS (Retif.)")
        PBar.Terminou(AddressOf MostraResultadosFeriasRetifTempos)

        Try
            PBar.RunTask(AddressOf RecalculaFeriasRetifTempos)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub
    ''' <summary>
    ''' Unlike the other workers, this one loops in the control itself and records any exception in
    ''' _ErroBarraProgresso for the handler.
    ''' </summary>
    Private Sub RecalculaFeriasRetifTempos()
        Try
            Dim QtdReg As Integer = _LdtoRetifFeriaTempos.Count

            If Not PBar Is Nothing Then
                ' The range runs from 1 to count+1 while Counter runs from 1 to count. With 3
                ' records the reports are 1, 2 and 3 against a maximum of 4.
                PBar.SetMinMaxProgressBar(1, QtdReg + 1)
            End If

            Dim Counter As Integer = 1

            Dim BSTempos As New TempoServicoService

            For Each Lrt As DTOTempoServicoRecalcFerias In _LdtoRetifFeriaTempos

                If Not PBar Is Nothing Then
                    ' The label shows the record's number, name and position, for example "(2 de
                    ' 3)".
                    PBar.ReportProgress(Counter, "", Lrt._NumProcesso & " - " & Lrt._Nome & " (" & Counter & " de " & QtdReg & ")")
                End If

                'Recalculos de Férias
                BSTempos.RecalculaFeriasTempoServico(Lrt)

                Counter += 1
            Next

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Runs whether the loop finished or failed.
            SetAsyncTaskAsFinished()
        End Try

    End Sub

    Private Sub MostraResultadosFeriasRetifTempos()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        ' If the worker failed, the handler has already left at the error check above.
        If _LdtoRetifFeriaTempos.Count = 0 Then
            Utils.MostraMessageBox("Aviso", "Não existem diferenças")
            Exit Sub
        End If

        'retirar os registos onde nao há diferenças
        _LdtoRetifFeriaTempos.RemoveAll(Function(x) x._FeriasFaltasAtual = x._FeriasFaltasRecalc)

        If _LdtoRetifFeriaTempos.Count = 0 Then
            Utils.MostraMessageBox("Aviso", "Não existem diferenças")
            Exit Sub
        End If

        'Segue com o ecran dos resultados para correção das datas
        Dim Frm As New JRecalculaTempoServFerias_Retif

        Frm.PopulateForm(_LdtoRetifFeriaTempos)

        Frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the form directly, with no progress bar or background task.
    ''' </summary>
    Private Sub btIGEFEHorasExtras_Click(sender As Object, e As EventArgs) Handles btIGEFEHorasExtras.Click

        Dim Frm As New JRetroativoHExtraIGEFE

        Frm.PopulateForm()

        Frm.ShowDialog()
    End Sub

    Private Sub btRecalcularVencParaRetroativos_Click(sender As Object, e As EventArgs) Handles btRecalcularVencParaRetroativos.Click

        _LdtoVencimentosRecalcular.Clear()
        AbreProgressRecalculo_VencRetroativos()

    End Sub

    Private Sub AbreProgressRecalculo_VencRetroativos()

        _ErroBarraProgresso = ""

        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_RETRO" & _LogUtilizadorIP, True)

        PBar.SetTitle("Recalculo Vencimentos - Retroativos")
        PBar.Terminou(AddressOf AbreJanelaRecalcularVenc_Retro)

        Try
            PBar.RunTask(AddressOf RecalculaVencimentos_Retro)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub RecalculaVencimentos_Retro()

        Dim reporter As New ProgressReporter

        reporter.OnReportProgress = Sub(Xw, Yw, Zw) PBar.ReportProgress(Xw, Yw, Zw)
        reporter.OnSetMinMax = Sub(Xw, Yw) PBar.SetMinMaxProgressBar(Xw, Yw)


        Dim Path As String

        Path = "Aux Recal VENC Retro Janeiro 2026_V2"


        ' Fixed to 2026, 1, 1 and 2, a 0.15 value and the Path above. The result replaces
        ' _LdtoVencimentosRecalcular for the handler.
        _LdtoVencimentosRecalcular = New InovarServices.Pessoal.AuxiliosServiceNew().Validar_RecalVenc_DL26B(_IDEscola, 2026, 1, 1, 2, "", True, True, Path, reporter, New List(Of Integer), 0, False, 0.15, True)

    End Sub

    Private Sub AbreJanelaRecalcularVenc_Retro()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Dim Frm As New JRecalculaVencimentosFixo

        ' Shows the result list with the fixed 2026 and 2, a title and a short label.
        Frm.PopulateForm(2026, 2, _LdtoVencimentosRecalcular, UCase("Recalcular Vencimentos - Janeiro 2026"), "Rec. Venc. Jan. 2026")

        Frm.ShowDialog()

    End Sub

End Class
