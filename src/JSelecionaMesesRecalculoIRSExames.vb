' Lets the user tick additional months from a grid, confirm them, and recalculate IRS for salaries
' already processed in those months. PopulateForm reads the school and user settings and fills the
' grid. btnAplicar gathers the ticked months and asks for confirmation. A Yes answer reaches Ok,
' which runs CalculaRecalculoIRS in the background behind a progress bar. When that task ends,
' AbreJanelaResultado shows the errors, a "nothing found" message, or the results window. These
' steps pass their data through _LMesesSelecionados, _LResultado and _ErroBarraProgresso.
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOsPESSOAL
Imports TaskBarEx

Public Class JSelecionaMesesRecalculoIRSExames

    Private sAuxilios As New InovarServices.Pessoal.AuxiliosService

#Region "Parâmetros do Utilizador"
    Private _IDEscola As Integer = 0
    Private _UtilizadorLOG As String = ""
    Private _NIFEscola As String = ""
    Private _EscolaContinente As Boolean = True
    Private _TratarDiasHorarioIncompleto As Boolean = True
#End Region

#Region "Variáveis Globais"
    Private _LMesesAdicionais As New List(Of DTOMesAdicionalDisponivel)
    Private _LMesesSelecionados As New List(Of DTOMesAdicionalDisponivel)
    Private _LResultado As New List(Of DTORecalculoIRSMesAdicional)
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Stays True while the grid is being filled, so chkTodos_CheckedChanged does nothing during
    ''' that time.
    ''' </summary>
    Private Inicio As Boolean = True
#End Region

#Region "Barra de Progresso"
    Private PBar As FrmProgressBar

#End Region

#Region "Populate"
    Public Sub PopulateForm(ByVal LMesesAdicionais As List(Of DTOMesAdicionalDisponivel))
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _NIFEscola = UserHelper.EscolaNIFEscola
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        _LMesesAdicionais = LMesesAdicionais
        Me.Text = "RECALCULAR IRS (RUBRICA EXAMES - MÊS ADICIONAL)"

        PreencheGrid()
    End Sub

    Private Sub PreencheGrid()
        Inicio = True
        DGMeses.Clear()
        For Each Mes As DTOMesAdicionalDisponivel In _LMesesAdicionais
            DGMeses.Rows.Add(Mes.Descricao, False)
            ' The row's Tag holds the month DTO, so btnAplicar can read it straight back from each
            ' ticked row.
            DGMeses.LastRow.Tag = Mes
        Next

        Inicio = False
    End Sub
#End Region

#Region "Seleccionar/Limpar todos"
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        ' After loading, toggling chkTodos sets every row to the same state and overrides any
        ' ticks the user made one by one.
        If Not Inicio Then
            For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGMeses.Rows
                Row.Cells(dgtChkSelecionar.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

#End Region

#Region "Aplicar"
    Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles btnAplicar.Click
        If DGMeses.Rows.Count = 0 Then Exit Sub
        Dim MesesAdic As String
        Dim Msg As String

        ' The list is cleared first, so repeated clicks on Aplicar never collect the same month
        ' twice.
        _LMesesSelecionados.Clear()
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGMeses.Rows
            ' The cell holds an Object that starts as False and is converted to Boolean here.
            If Row.Cells(dgtChkSelecionar.Name).Value Then
                _LMesesSelecionados.Add(Row.Tag)
            End If
        Next

        If _LMesesSelecionados.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum mês adicional para recalcular")
            Exit Sub
        End If

        ' For example, months described as "A" and "B" give "A, B" in the confirmation text.
        MesesAdic = String.Join(", ", _LMesesSelecionados.Select(Function(m) m.Descricao))

        Msg = "Vai calcular o IRS dos vencimentos já processados nos seguintes meses adicionais:" & vbCrLf & vbCrLf &
        " - " & MesesAdic & vbCrLf & vbCrLf &
        "De seguida, poderá selecionar os processos que pretende efetivamente processar." & vbCrLf & vbCrLf &
        "Deseja continuar?"

        Dim MYes As New MyYesOrNoMessageBox()
        MYes.TituloMensagem = "Recalcular IRS (Rubrica Exames - mês adicional)"
        MYes.ConteudoMensagem = Msg
        ' Ok runs only on Yes; any other answer leaves the form open with its selection unchanged.
        AddHandler MYes.BotaoSimClicked, AddressOf Ok
        MYes.ShowDialog()
    End Sub

    Private Sub Ok()
        _ErroBarraProgresso = ""

        PBar = New FrmProgressBar("RECAL_IRS_MESADIC_" & _UtilizadorLOG, True)
        PBar.SetTitle("Recalcular IRS (Rubrica Exames - mês adicional) - Calcular valores")
        ' The completion callback is registered before RunTask, so AbreJanelaResultado runs when
        ' the calculation ends.
        PBar.Terminou(AddressOf AbreJanelaResultado)

        Try
            PBar.RunTask(AddressOf CalculaRecalculoIRS)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    Private Sub CalculaRecalculoIRS()
        Try
            Dim pr = New ProgressReporter()
            ' Forwards the service's progress and range updates to the bar.
            pr.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
            pr.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)

            ' Only the first tuple item is kept. The empty integer list and False are passed as
            ' they stand.
            Dim vResultado = sAuxilios.RecalculaIRSMesesAdicionais(_IDEscola, _LMesesSelecionados, New List(Of Integer), False, _EscolaContinente, _TratarDiasHorarioIncompleto, _UtilizadorLOG, _NIFEscola, pr)
            _LResultado = vResultado.Item1

        Catch ex As Exception
            ' The exception is stored rather than thrown, so the completion callback can show it.
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    Private Sub AbreJanelaResultado()
        ' Errors take priority. In that case the form stays open and the user can try again.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        ElseIf _LResultado.Count = 0 Then
            Utils.MostraMessageBox("Recalcular IRS (Rubrica Exames - mês adicional)", "Não foram encontradas diferenças de IRS a corrigir nos meses selecionados.")
            Me.Close()
            Me.Dispose()
        Else
            Dim JResultado As New JRecalculaIRSMesAdicionalExames()
            ' This form is closed and disposed before the results dialog opens, and the selected
            ' months and results are handed to it.
            JResultado.PopulateForm(_LMesesSelecionados, _LResultado)
            Me.Close()
            Me.Dispose()
            JResultado.ShowDialog()
        End If
    End Sub
#End Region

End Class
