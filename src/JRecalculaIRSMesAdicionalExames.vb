' Shows the employees whose IRS on the exams item for an additional month was recalculated, lets
' the user tick which rows to save, and sends the ticked salary keys to the auxiliary service
' inside a background progress task. PopulateForm must run first, because it stores the school
' context and the two lists that both the grid and the save read. A save goes from the Gravar
' button through a yes/no confirmation to Ok, which runs GravaRecalculoIRS under the progress bar.
' TerminouGravacao then reports the outcome and either refills the grid with the remaining rows or
' closes the form. The background task passes errors to the completion handler through shared
' fields, not return values.
Imports InovarMais.Core.Extensions
Imports System.Linq
Imports Gizmox.WebGUI.Forms
Imports HLP_Utilizadores
Imports HLP_Coneccao
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarMais.Core.Shared

Public Class JRecalculaIRSMesAdicionalExames

    Inherits InovarMais.Core.Web.FormBase

    Private sAuxilios As New AuxiliosService()

    Private _IDEscola As Integer = 0
    Private _UtilizadorLOG As String = ""
    Private _NIFEscola As String = ""
    Private _EscolaContinente As Boolean = True
    Private _TratarDiasHorarioIncompleto As Boolean = True

    Private _LMesesSelecionados As List(Of DTOMesAdicionalDisponivel) = New List(Of DTOMesAdicionalDisponivel)
    ''' <summary>
    ''' PopulateForm replaces this with the caller's own list, so rows removed after a successful
    ''' save are also gone from the caller's list.
    ''' </summary>
    Private _LResultado As List(Of DTORecalculoIRSMesAdicional) = New List(Of DTORecalculoIRSMesAdicional)
    Private _LPKVencimentos As List(Of Integer) = New List(Of Integer)
    Private _LErrosValidacao As List(Of String) = New List(Of String)
    Private _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' While True, chkTodos_CheckedChanged does nothing, so refilling the grid cannot trigger the
    ''' tick-all loop.
    ''' </summary>
    Private Inicio As Boolean = True
    Private PBar As TaskBarEx.FrmProgressBar

    Public Sub PopulateForm(LMesesSelecionados As List(Of DTOMesAdicionalDisponivel), LResultado As List(Of DTORecalculoIRSMesAdicional))

        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _NIFEscola = UserHelper.EscolaNIFEscola
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        _LMesesSelecionados = LMesesSelecionados
        _LResultado = LResultado

        Me.Text = "RECALCULAR IRS (RUBRICA EXAMES - MÊS ADICIONAL)"

        PreencheGrid()

    End Sub

    Private Sub PreencheGrid()

        Me.Inicio = True
        Me.DGResultado.Clear

        For Each rec In _LResultado.OrderBy(Function(x) x.Nome)

            Me.DGResultado.Rows.Add(rec.Numero_Processo, rec.Nome, rec.Fonte_Financiamento, Utils.FormatarTexto2CasaDecimais(rec.IRS_Atual), Utils.FormatarTexto2CasaDecimais(rec.IRS_Recalculado), False)
            ' The row keeps its DTO so btnGravar_Click can later read PK_Vencimento from the
            ' ticked rows.
            Me.DGResultado.LastRow.Tag = rec

        Next

        Me.Inicio = False

    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged

        If Not Me.Inicio Then

            For Each Rw As DataGridViewRow In Me.DGResultado.Rows

                Rw.Cells(Me.dgtchkProcessar.Name).Value = Me.chkTodos.Checked

            Next

        End If

    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        If Me.DGResultado.Rows.Count = 0 Then Exit Sub

        ' Cleared so keys left over from an earlier save in the same form are not sent again.
        Me._LPKVencimentos.Clear()

        For Each Rw As DataGridViewRow In Me.DGResultado.Rows

            ' Every row starts unticked because PreencheGrid adds False in the last column.
            If CBool(Rw.Cells(Me.dgtchkProcessar.Name).Value) Then

                Dim Rec As DTORecalculoIRSMesAdicional = Rw.Tag
                Me._LPKVencimentos.Add(Rec.PK_Vencimento)

            End If

        Next

        If Me._LPKVencimentos.Count = 0 Then

            Utils.MostraMessageBox("Validação", "Não indicou nenhum processo a Processar")
            Exit Sub

        End If

        Dim Msg As MyYesOrNoMessageBox = New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular IRS (Rubrica Exames - mês adicional)", .ConteudoMensagem = "Gravar o IRS recalculado e recalcular as Folhas de Vencimento dos processos assinalados?"}
        ' Ok runs only when the user answers yes; otherwise nothing is saved.
        AddHandler Msg.BotaoSimClicked, AddressOf Ok
        Msg.ShowDialog()

    End Sub

    Private Sub Ok()

        Me._ErroBarraProgresso = ""

        ' The key includes the user's log string, so each user gets a separate progress task.
        Dim sKey As String = "RECAL_IRS_MESADIC_SAVE_" & Me._UtilizadorLOG

        Me.PBar = New TaskBarEx.FrmProgressBar(sKey, True)
        Me.PBar.SetTitle("Recalcular IRS (Rubrica Exames - mês adicional) - Gravar valores")
        ' The completion callback is registered before the task starts, so TerminouGravacao runs
        ' when GravaRecalculoIRS ends.
        Me.PBar.Terminou(AddressOf TerminouGravacao)

        Try
            Me.PBar.RunTask(AddressOf GravaRecalculoIRS)
        Catch ex As Exception
            Me._ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub GravaRecalculoIRS()

        Try

            Dim T As ProgressReporter = New ProgressReporter() With {.OnReportProgress = Sub(x, y, z) Me.PBar.ReportProgress(x, y, z)}
            T.OnSetMinMax = Sub(x, y) Me.PBar.SetMinMaxProgressBar(x, y)

            Dim Tpl As Tuple(Of List(Of DTORecalculoIRSMesAdicional), List(Of String)) = Me.sAuxilios.RecalculaIRSMesesAdicionais(Me._IDEscola, Me._LMesesSelecionados, Me._LPKVencimentos, True, Me._EscolaContinente, Me._TratarDiasHorarioIncompleto, Me._UtilizadorLOG, Me._NIFEscola, T)
            ' Item2 holds validation messages, and an empty list means the service saved the
            ' values.
            Me._LErrosValidacao = Tpl.Item2

            ' Rows are removed only on success, so after a rejected save the grid shows the same
            ' rows. Saving 2 ticked rows out of 5 leaves 3 rows to redraw.
            If Me._LErrosValidacao.Count = 0 Then

                For Each PKVenc As Integer In Me._LPKVencimentos
                    _LResultado.RemoveAll(Function(x) x.PK_Vencimento = PKVenc)
                Next

            End If

        Catch ex As Exception

            Me._ErroBarraProgresso = ex.ToString

        End Try

    End Sub

    Private Sub TerminouGravacao()

        ' An exception message takes precedence and is shown without the validation list.
        If Trim(Me._ErroBarraProgresso) <> "" Then

            Utils.OpenPopupErrosProgressBar(Me._ErroBarraProgresso, "ERROS")
            Exit Sub

        ElseIf Me._LErrosValidacao.Count > 0 Then

            Dim sMsg As String = "Não foi possível gravar (nada foi alterado) porque:" & UserHelper.BreakLine

            For i As Integer = 0 To Me._LErrosValidacao.Count - 1
                sMsg &= UserHelper.BreakLine & " - " & Me._LErrosValidacao.Item(i)
            Next

            Utils.MostraMessageBox("Validação de Dados", sMsg)
            Exit Sub

        End If

        Utils.MostraMessageBox("Recalcular IRS (Rubrica Exames - mês adicional)", "IRS gravado e Folhas de Vencimento recalculadas com sucesso.")

        ' The form closes once every row has been saved; otherwise the grid is rebuilt with the
        ' rows still pending.
        If Me._LResultado.Count = 0 Then
            Me.Close()
            Me.Dispose()
        Else
            Me.PreencheGrid()
        End If

    End Sub

End Class
